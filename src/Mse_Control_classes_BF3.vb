Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports DORMELIO.MseService
Imports Mse_LocalDB
Imports Mse_LocalDB.mse_ExternLib

''' <summary>
''' A user control that draws a skinned background, four corner images and a column of class icons,
''' and pairs each icon with the mseLabel beside it. Both use the same y values (26, 70, 114, 158).
''' Hover and selection are kept in two sets of fields: an image plus a y position. OnPaint reads
''' these fields, and the mouse handlers change them and then call Invalidate.
''' </summary>
Public Class mse_control_classes_BF3


    Public Event Class_Click(_class As mseBF3ClassDto)
    Const CS_DROPSHADOW As Integer = &H20000
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing

    ''' <summary>
    ''' Public so the owner can assign them. OnPaint draws all four with no Nothing check, so all
    ''' must be set before the first paint.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' The small margin offsets the left and top edges of the corners; the large margin offsets the
    ''' right and bottom edges.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14

    ''' <summary>
    ''' The selected and hover glows are an image plus a y position. OnPaint draws each at
    ''' _imagesclasses_x + 1 and its y + 1, behind the icon.
    ''' </summary>
    Dim _selectedImageClass As Image = Nothing
    Dim _hoverImageClass As Image = Nothing
    Dim _selectedPointClass_y As Integer = 26
    Dim _hoverPointClass_y As Integer = 26

    ''' <summary>
    ''' SelectedClass is never Nothing after construction, because the click handler reads its font
    ''' and glow without a check.
    ''' </summary>
    Dim SelectedClass As mseLabel
    Dim HoverClass As mseLabel

    Dim _mse_control_ImageAssault As Image = Nothing
    Dim _mse_control_ImageAssault_Shadow As Image = Nothing
    ''' <summary>
    ''' The Medic images belong to lblEngineer. Index 1 of the class list feeds both.
    ''' </summary>
    Dim _mse_control_ImageMedic As Image = Nothing
    Dim _mse_control_ImageMedic_Shadow As Image = Nothing
    Dim _mse_control_ImageSupport As Image = Nothing
    Dim _mse_control_ImageSupport_Shadow As Image = Nothing
    Dim _mse_control_ImageSniper As Image = Nothing
    Dim _mse_control_ImageSniper_Shadow As Image = Nothing

    ''' <summary>
    ''' These are built from the same class images as the shadows, but with a fixed alpha of 180
    ''' instead of the user's skin setting.
    ''' </summary>
    Dim _mse_control_ImageAssault_Selected As Image = Nothing
    Dim _mse_control_ImageMedic_Selected As Image = Nothing
    Dim _mse_control_ImageSupport_Selected As Image = Nothing
    Dim _mse_control_ImageSniper_Selected As Image = Nothing

    ''' <summary>
    ''' Each y matches the y of the matching label's Location, so an icon sits 33 pixels left of its
    ''' label (67 - 34).
    ''' </summary>
    Dim _imagesclasses_x As Integer = 34
    Dim _imagesclasses_y_assult As Integer = 26
    Dim _imagesclasses_y_medic As Integer = 70
    Dim _imagesclasses_y_support As Integer = 114
    Dim _imagesclasses_y_sniper As Integer = 158


    ''' <summary>
    ''' InitializeComponent must run first, because Init_mse_control_classes assigns lblAssault,
    ''' which only exists after it.
    ''' </summary>
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        SetStyle(ControlStyles.ResizeRedraw Or
          ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
        UpdateStyles()


        Init_mse_control_classes()

    End Sub
    Private Sub Init_mse_control_classes()
        Try

            Me.BackColor = Color.Transparent

            ' This matches the designer, which gives lblAssault the DarkRed glow and the 12-point
            ' font that the click handler gives a selected label.
            SelectedClass = lblAssault

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only InitClientValues calls this. The control draws the background at the image's own size,
    ''' not the control's size.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim my_Mse_SkinProvider_ As New mse_SkinProvider

            _mse_control_Background = my_Mse_SkinProvider_.GetBackGround(mse_BackGround.mse_menu_background)

            my_Mse_SkinProvider_.Dispose()
            my_Mse_SkinProvider_ = Nothing

            Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Call this after mse_classes is set and once the control sits on its form, since it reads
    ''' user settings through ParentForm. Any failure is swallowed and leaves the remaining images
    ''' as Nothing.
    ''' </summary>
    Public Sub SetClassImages()
        Dim my_Mse_SkinProvider_ As mse_SkinProvider = Nothing
        Try
            my_Mse_SkinProvider_ = New mse_SkinProvider

            Dim shadow_alpha_override_selected As Integer = 180
            ' The hover shadow's alpha comes from the first user-settings entry, so the hover glow
            ' follows the skin's light setting.
            Dim shadow_alpha As Integer = DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor
            Dim classesImageSize As Size = New Size(24, 24)
            Dim classesImageShadowSize As Size = New Size(26, 26)

            ' Indexes 0 to 3 are read without a bounds check. With fewer than four classes, the
            ' exception stops loading midway, and the images set before it are kept.
            If (_mse_classes.Count > 0) Then
                _mse_control_ImageAssault = my_Mse_SkinProvider_.GetClassImage(_mse_classes(0).mse_image, classesImageSize)
                _mse_control_ImageAssault_Shadow = my_Mse_SkinProvider_.GetClassImageShadow(_mse_classes(0).mse_image, shadow_alpha, classesImageShadowSize)

                _mse_control_ImageMedic = my_Mse_SkinProvider_.GetClassImage(_mse_classes(1).mse_image, classesImageSize)
                _mse_control_ImageMedic_Shadow = my_Mse_SkinProvider_.GetClassImageShadow(_mse_classes(1).mse_image, shadow_alpha, classesImageShadowSize)

                _mse_control_ImageSupport = my_Mse_SkinProvider_.GetClassImage(_mse_classes(2).mse_image, classesImageSize)
                _mse_control_ImageSupport_Shadow = my_Mse_SkinProvider_.GetClassImageShadow(_mse_classes(2).mse_image, shadow_alpha, classesImageShadowSize)

                _mse_control_ImageSniper = my_Mse_SkinProvider_.GetClassImage(_mse_classes(3).mse_image, classesImageSize)
                _mse_control_ImageSniper_Shadow = my_Mse_SkinProvider_.GetClassImageShadow(_mse_classes(3).mse_image, shadow_alpha, classesImageShadowSize)

                '_selected
                _mse_control_ImageAssault_Selected = my_Mse_SkinProvider_.GetClassImageShadow(_mse_classes(0).mse_image, shadow_alpha_override_selected, classesImageShadowSize)
                _mse_control_ImageMedic_Selected = my_Mse_SkinProvider_.GetClassImageShadow(_mse_classes(1).mse_image, shadow_alpha_override_selected, classesImageShadowSize)
                _mse_control_ImageSupport_Selected = my_Mse_SkinProvider_.GetClassImageShadow(_mse_classes(2).mse_image, shadow_alpha_override_selected, classesImageShadowSize)
                _mse_control_ImageSniper_Selected = my_Mse_SkinProvider_.GetClassImageShadow(_mse_classes(3).mse_image, shadow_alpha_override_selected, classesImageShadowSize)
            End If

            ' The selected glow follows the selected label, whose row _selectedPointClass_y already
            ' holds.
            _selectedImageClass = SelectedImage(SelectedClass)

            my_Mse_SkinProvider_.Dispose()
            my_Mse_SkinProvider_ = Nothing


        Catch ex As Exception
            If my_Mse_SkinProvider_ IsNot Nothing Then my_Mse_SkinProvider_.Dispose()
        End Try
    End Sub
    ''' <summary>The selected glow of a class label.</summary>
    Private Function SelectedImage(_label As Object) As Image
        Select Case _label.Name
            Case lblAssault.Name
                Return _mse_control_ImageAssault_Selected
            Case lblEngineer.Name
                Return _mse_control_ImageMedic_Selected
            Case lblSupport.Name
                Return _mse_control_ImageSupport_Selected
            Case lblSniper.Name
                Return _mse_control_ImageSniper_Selected
        End Select
        Return Nothing
    End Function
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try

            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            ' The background image's size drives the rectangle. With a 185-wide background and a
            ' 20-wide corner, the top-right corner lands at x = 185 - 20 - 14 = 151, y = 6.
            Dim _controlRectangle As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            g.DrawImage(_mse_control_Background, _controlRectangle)

            g.DrawImage(_mse_TopLeft_Corner,
                        _controlRectangle.Left + _marginCorner_small,
                        _controlRectangle.Top + _marginCorner_small,
                        _mse_TopLeft_Corner.Width,
                        _mse_TopLeft_Corner.Height)

            g.DrawImage(_mse_TopRight_Corner,
                        _controlRectangle.Right - _mse_TopRight_Corner.Width - _marginCorner_large,
                        _controlRectangle.Top + _marginCorner_small,
                        _mse_TopRight_Corner.Width,
                        _mse_TopRight_Corner.Height)

            '--------------------------------------------------------------------------
            g.DrawImage(_mse_BottomLeft_Corner,
                        _controlRectangle.Left + _marginCorner_small,
                        _controlRectangle.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large,
                        _mse_BottomLeft_Corner.Width,
                        _mse_BottomLeft_Corner.Height)

            g.DrawImage(_mse_BottomRight_Corner,
                        _controlRectangle.Right - _mse_BottomRight_Corner.Width - _marginCorner_large,
                        _controlRectangle.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large,
                        _mse_BottomRight_Corner.Width,
                        _mse_BottomRight_Corner.Height)


            ' The glows are drawn before the icons so that each icon covers its 26-pixel glow,
            ' leaving a rim around the 24-pixel icon. Selected is drawn before hover.
            If (_selectedImageClass IsNot Nothing) Then g.DrawImage(_selectedImageClass, _imagesclasses_x + 1, _selectedPointClass_y + 1)
            If (_hoverImageClass IsNot Nothing) Then g.DrawImage(_hoverImageClass, _imagesclasses_x + 1, _hoverPointClass_y + 1)

            ' These have no Nothing check. If SetClassImages has not run, the first call throws,
            ' and the catch skips every icon.
            g.DrawImage(_mse_control_ImageAssault, _imagesclasses_x, _imagesclasses_y_assult)
            g.DrawImage(_mse_control_ImageMedic, _imagesclasses_x, _imagesclasses_y_medic)
            g.DrawImage(_mse_control_ImageSupport, _imagesclasses_x, _imagesclasses_y_support)
            g.DrawImage(_mse_control_ImageSniper, _imagesclasses_x, _imagesclasses_y_sniper)


        Catch ex As Exception
        Finally
            ' In Finally, so the base painting still happens when a skin image is missing and
            ' drawing stops early.
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' The public entry point for loading the background. It repaints after the skin is applied.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The auto-property's hidden backing field, _mse_classes, is what the other methods index.
    ''' Order 0 to 3 is Assault, Engineer/Medic, Support, Sniper.
    ''' </summary>
    Public Property mse_classes As ArrayOfMseBF3ClassDto

    ''' <summary>
    ''' One handler serves all four labels. It picks the class from the sender's Name through a
    ''' late-bound lookup.
    ''' </summary>
    Private Sub lblAssault_MouseEnter(sender As Object, e As EventArgs) Handles lblSniper.MouseEnter,
                                                                                lblSupport.MouseEnter,
                                                                                lblEngineer.MouseEnter,
                                                                                lblAssault.MouseEnter
        Try

            Dim _class As mseBF3ClassDto = Nothing

            Select Case sender.name

                Case lblAssault.Name
                    _hoverImageClass = _mse_control_ImageAssault_Shadow
                    _hoverPointClass_y = _imagesclasses_y_assult
                    _class = _mse_classes(0)
                Case lblEngineer.Name
                    _hoverImageClass = _mse_control_ImageMedic_Shadow
                    _hoverPointClass_y = _imagesclasses_y_medic
                    _class = _mse_classes(1)
                Case lblSupport.Name
                    _hoverImageClass = _mse_control_ImageSupport_Shadow
                    _hoverPointClass_y = _imagesclasses_y_support
                    _class = _mse_classes(2)
                Case lblSniper.Name
                    _hoverImageClass = _mse_control_ImageSniper_Shadow
                    _hoverPointClass_y = _imagesclasses_y_sniper
                    _class = _mse_classes(3)

            End Select

            ' The parent must be mse_main_Configure_BF3. The class's profile gives its key, and
            ' the matching key on the parent's keyboard is pulsed.
            If (_class IsNot Nothing) Then

                With DirectCast(Parent, mse_main_Configure_BF3).Mse_control_Keyboard1

                    ' With no profile for the class, reading Class_Key throws, and the glow and
                    ' sound below are skipped.
                    Dim profile = (From _hh In DirectCast(Parent, mse_main_Configure_BF3)._mseBF3Profiles
                                   Where _hh.Class_Id = _class.Id
                                   Select _hh).FirstOrDefault()

                    ' Stored in the field so that MouseLeave can stop the same key's pulse.
                    Me._hk = (From _k In .HighLightedKey
                              Where _k.msekeyCode = profile.Class_Key).FirstOrDefault()


                    .PulseKey(Me._hk)
                End With

            End If

            ' Hovering the selected label changes no glow and plays no sound, so its DarkRed state
            ' stays.
            If (Not sender Is SelectedClass) Then
                DirectCast(sender, mseLabel).GlowColor = Color.RoyalBlue
                HoverClass = DirectCast(sender, mseLabel)

                Invalidate()
                If (DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface) Then AudioProvider.Sound.PlayResource("hover", False)

            Else
                _hoverImageClass = Nothing
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Holds the key pulsed by the latest MouseEnter. It is not cleared after unPulseKey.
    ''' </summary>
    Dim _hk As mseKeyboard_Key
    Private Sub lblAssault_MouseLeave(sender As Object, e As EventArgs) Handles lblSniper.MouseLeave,
                                                                                lblSupport.MouseLeave,
                                                                                lblEngineer.MouseLeave,
                                                                                lblAssault.MouseLeave
        Try

            ' The selected label keeps its DarkRed glow. Only a non-selected label returns to the
            ' designer's LightSteelBlue.
            If (Not sender Is SelectedClass) Then
                DirectCast(sender, mseLabel).GlowColor = Color.LightSteelBlue

                _hoverImageClass = Nothing
                HoverClass = Nothing

                Invalidate()

            End If

            If Not _hk Is Nothing Then
                With DirectCast(Parent, mse_main_Configure_BF3).Mse_control_Keyboard1
                    .unPulseKey(Me._hk)
                End With
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The labels' DoubleBuffered property is protected, so it is set through reflection. The inner
    ''' Try lets one failing control leave the rest set.
    ''' </summary>
    Private Sub mse_control_classes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Dim dbp = GetType(Control).GetProperty("DoubleBuffered",
                                                   Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each control As Control In Me.Controls
                Try
                    dbp.SetValue(control, True, Nothing)
                Catch ex As Exception
                End Try
            Next

        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' Adds an extended window style bit to the base parameters each time the window handle
            ' is created.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Private Sub lblAssault_Click(sender As Object, e As EventArgs) Handles lblSniper.Click,
                                                                            lblSupport.Click,
                                                                            lblEngineer.Click,
                                                                            lblAssault.Click
        Try

            ' Clicks are ignored until the parent's loadout animation reports that it has
            ' finished.
            If (Not DirectCast(Parent, mse_main_Configure_BF3).endAnimationShow_loadout) Then Exit Sub

            ' Clicking the already selected label does nothing: no event and no sound.
            If (Not sender Is SelectedClass) Then

                ' The old selection is reset to the 10-point unselected look before SelectedClass
                ' is replaced.
                SelectedClass.GlowColor = Color.LightSteelBlue
                SelectedClass.Font = New Font(SelectedClass.Font.Name, 10.0!)

                DirectCast(sender, mseLabel).GlowColor = Color.DarkRed
                ' The font name still comes from the previous label, since SelectedClass is
                ' reassigned on the next line. All four labels share one font.
                DirectCast(sender, mseLabel).Font = New Font(SelectedClass.Font.Name, 12.0!)

                SelectedClass = DirectCast(sender, mseLabel)

                Dim _class As Object = Nothing

                Select Case sender.name

                    Case lblAssault.Name

                        _selectedPointClass_y = _imagesclasses_y_assult

                        _class = _mse_classes(0)

                    Case lblEngineer.Name

                        _selectedPointClass_y = _imagesclasses_y_medic

                        _class = _mse_classes(1)

                    Case lblSupport.Name

                        _selectedPointClass_y = _imagesclasses_y_support

                        _class = _mse_classes(2)

                    Case lblSniper.Name

                        _selectedPointClass_y = _imagesclasses_y_sniper

                        _class = _mse_classes(3)

                End Select
                _selectedImageClass = SelectedImage(sender)

                ' The clicked label is now selected, so MouseLeave will not clear its hover. It is
                ' cleared here instead.
                _hoverImageClass = Nothing
                HoverClass = Nothing

                Invalidate()

                If (DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface) Then AudioProvider.Sound.PlayResource("click", False)
                ' The event is raised with the class from the same index used for the images. A
                ' name outside the four cases sends Nothing.
                RaiseEvent Class_Click(_class)

            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
