''' <summary>
''' Keeps two sets of display state: SelectedClass with _selectedImageClass and
''' _selectedPointClass_y for the chosen role, and HoverClass with _hoverImageClass and
''' _hoverPointClass_y for the role under the pointer. The label handlers set them, and OnPaint
''' draws the matching halos behind the four icons.
''' </summary>
Public Class mse_control_classes_BF4

#Region " Declaration "
    'GUI
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corner insets used by OnPaint: the small one from the top and left edges, the large one from
    ''' the right and bottom edges.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14

    Private _selectedImageClass As Image = Nothing
    Private _hoverImageClass As Image = Nothing
    ''' <summary>
    ''' Both start at 26, the Assault row, to match the default selection made in
    ''' Init_mse_control_classes.
    ''' </summary>
    Private _selectedPointClass_y As Integer = 26
    Private _hoverPointClass_y As Integer = 26

    Private SelectedClass As mseLabel
    Private HoverClass As mseLabel

    ''' <summary>
    ''' Index mapping used everywhere: _mse_classes(0) is Assault, (1) Medic (shown by lblEngineer),
    ''' (2) Support, (3) Sniper.
    ''' </summary>
    Private _mse_control_ImageAssault As Image = Nothing
    Private _mse_control_ImageAssault_Shadow As Image = Nothing
    Private _mse_control_ImageMedic As Image = Nothing
    Private _mse_control_ImageMedic_Shadow As Image = Nothing
    Private _mse_control_ImageSupport As Image = Nothing
    Private _mse_control_ImageSupport_Shadow As Image = Nothing
    Private _mse_control_ImageSniper As Image = Nothing
    Private _mse_control_ImageSniper_Shadow As Image = Nothing
    Private _mse_control_ImageAssault_Selected As Image = Nothing
    Private _mse_control_ImageMedic_Selected As Image = Nothing
    Private _mse_control_ImageSupport_Selected As Image = Nothing
    Private _mse_control_ImageSniper_Selected As Image = Nothing

    ''' <summary>
    ''' The y values equal the designer tops of lblAssault, lblEngineer, lblSupport and lblSniper
    ''' (26, 70, 114, 158), so each icon lines up with its label; x 34 places the icons left of the
    ''' labels at 67.
    ''' </summary>
    Private _imagesclasses_x As Integer = 34
    Private _imagesclasses_y_assult As Integer = 26
    Private _imagesclasses_y_medic As Integer = 70
    Private _imagesclasses_y_support As Integer = 114
    Private _imagesclasses_y_sniper As Integer = 158
    ''' <summary>
    ''' Raised only by a click that changes the selection, carrying the chosen class DTO.
    ''' </summary>
    Public Event Class_Click(ByVal _class As MseService.mseBF4ClassDto)
    Private Const CS_DROPSHADOW = &H20000
#End Region

#Region " Constructor "
    ''' <summary>
    ''' InitializeComponent must run first because Init_mse_control_classes reads lblAssault.
    ''' </summary>
    Public Sub New()

        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or
                    ControlStyles.OptimizedDoubleBuffer, True)
        Me.UpdateStyles()
        Init_mse_control_classes()
    End Sub
#End Region

#Region " Overrides "
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

#End Region

#Region " Private Functions "
    Private Sub Init_mse_control_classes()
        Try
            'GUI
            Me.BackColor = Color.Transparent
            ' Assault is the default selection, matching its designer styling of 12 pt font and a
            ' DarkRed glow.
            SelectedClass = lblAssault

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads only the background image; the class icons come from SetClassImages.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim skinprovider = New Mse_LocalDB.mse_SkinProvider
            _mse_control_Background = skinprovider.GetBackGround(Mse_LocalDB.mse_BackGround.BF4_Classe)
            skinprovider.Dispose()
            skinprovider = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Requires ParentForm to be an mse_Main_1024 and mse_classes to hold four entries in the order
    ''' above. Each icon is built at 24x24, and its halos at 26x26 so they show around the icon.
    ''' </summary>
    Public Sub SetClassImages()
        Try
            Dim skinprovider = New Mse_LocalDB.mse_SkinProvider
            ' Selected halos use the fixed 180 value; hover halos use the user's Skin_LightColor
            ' setting.
            Dim colorSelected As Integer = 180
            Dim colorHover As Integer = DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor
            Dim size_classbg As Size = New Size(24, 24)
            Dim size_ShadowClass As Size = New Size(26, 26)
            ' With an empty list every icon stays Nothing, so OnPaint stops at the first icon
            ' draw.
            If _mse_classes.Count > 0 Then
                _mse_control_ImageAssault = skinprovider.GetClassImage(_mse_classes(0).mse_image, size_classbg)
                _mse_control_ImageAssault_Shadow = skinprovider.GetClassImageShadow(_mse_classes(0).mse_image, colorHover, size_ShadowClass)

                _mse_control_ImageMedic = skinprovider.GetClassImage(_mse_classes(1).mse_image, size_classbg)
                _mse_control_ImageMedic_Shadow = skinprovider.GetClassImageShadow(_mse_classes(1).mse_image, colorHover, size_ShadowClass)

                _mse_control_ImageSupport = skinprovider.GetClassImage(_mse_classes(2).mse_image, size_classbg)
                _mse_control_ImageSupport_Shadow = skinprovider.GetClassImageShadow(_mse_classes(2).mse_image, colorHover, size_ShadowClass)

                _mse_control_ImageSniper = skinprovider.GetClassImage(_mse_classes(3).mse_image, size_classbg)
                _mse_control_ImageSniper_Shadow = skinprovider.GetClassImageShadow(_mse_classes(3).mse_image, colorHover, size_ShadowClass)

                _mse_control_ImageAssault_Selected = skinprovider.GetClassImageShadow(_mse_classes(0).mse_image, colorSelected, size_ShadowClass)
                _mse_control_ImageMedic_Selected = skinprovider.GetClassImageShadow(_mse_classes(1).mse_image, colorSelected, size_ShadowClass)
                _mse_control_ImageSupport_Selected = skinprovider.GetClassImageShadow(_mse_classes(2).mse_image, colorSelected, size_ShadowClass)
                _mse_control_ImageSniper_Selected = skinprovider.GetClassImageShadow(_mse_classes(3).mse_image, colorSelected, size_ShadowClass)
            End If

            ' The selected halo follows the selected label, whose row _selectedPointClass_y already
            ' holds.
            _selectedImageClass = SelectedImage(SelectedClass)
            skinprovider.Dispose()
            skinprovider = Nothing
        Catch ex As Exception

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
    ''' <summary>
    ''' Until InitClientValues has loaded the background, the Nothing image throws inside the Try
    ''' and only MyBase.OnPaint runs.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            With g
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                ' The canvas takes the background's size, not the control's. For a 185x230
                ' background and 10x10 corners, the corners land at (6,6), (161,6), (6,206) and
                ' (161,206).
                Dim canvas As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
                .DrawImage(_mse_control_Background, canvas)
                .DrawImage(_mse_TopLeft_Corner, canvas.Left + _marginCorner_small, canvas.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
                .DrawImage(_mse_TopRight_Corner, canvas.Right - _mse_TopRight_Corner.Width - _marginCorner_large, canvas.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
                .DrawImage(_mse_BottomLeft_Corner, canvas.Left + _marginCorner_small, canvas.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
                .DrawImage(_mse_BottomRight_Corner, canvas.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, canvas.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)

                ' Halos are drawn before the icons and shifted by 1 pixel, so each 24x24 icon sits
                ' over its 26x26 halo. The hover halo is drawn after the selected one, so it wins
                ' if they overlap.
                If _selectedImageClass IsNot Nothing Then .DrawImage(_selectedImageClass, _imagesclasses_x + 1, _selectedPointClass_y + 1)
                If _hoverImageClass IsNot Nothing Then .DrawImage(_hoverImageClass, _imagesclasses_x + 1, _hoverPointClass_y + 1)

                .DrawImage(_mse_control_ImageAssault, _imagesclasses_x, _imagesclasses_y_assult)
                .DrawImage(_mse_control_ImageMedic, _imagesclasses_x, _imagesclasses_y_medic)
                .DrawImage(_mse_control_ImageSupport, _imagesclasses_x, _imagesclasses_y_support)
                .DrawImage(_mse_control_ImageSniper, _imagesclasses_x, _imagesclasses_y_sniper)
            End With

        Catch ex As Exception
        Finally
            ' In Finally so the base paint and Paint handlers run even when drawing fails.
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region


#Region " Public Function "
    ''' <summary>
    ''' Refreshes the background only; SetClassImages has to be called separately for the icons.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Auto-property whose backing field _mse_classes is what the handlers index.
    ''' </summary>
    Public Property mse_classes As MseService.ArrayOfMseBF4ClassDto
    ''' <summary>
    ''' Key pulsed by the last hover, kept so MouseLeave can stop the same key.
    ''' </summary>
    Private _hk As mseKeyboard_Key = Nothing
    ''' <summary>
    ''' Shared by all four labels. It picks the hover halo and row from the sender, and it pulses
    ''' the keyboard key bound to that role even when the role is already selected.
    ''' </summary>
    Private Sub lblAssault_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAssault.MouseEnter, lblEngineer.MouseEnter, lblSniper.MouseEnter, lblSupport.MouseEnter
        Try
            Dim _class As MseService.mseBF4ClassDto = Nothing
            ' Late-bound name lookup; a sender that matches no label leaves _class Nothing, so no
            ' key is pulsed.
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
            If _class IsNot Nothing Then
                ' Finds the parent's profile for this class, then the highlighted key whose code
                ' equals that profile's Class_Key. FirstOrDefault leaves _hk Nothing when no key
                ' matches.
                With DirectCast(Parent(), mse_main_Configure_BF4).Mse_control_Keyboard1
                    Dim bf4Profile = (From p In DirectCast(Parent(), mse_main_Configure_BF4)._mseBF4Profiles Where p.Class_Id = _class.Id Select p).FirstOrDefault
                    _hk = Nothing
                    If bf4Profile IsNot Nothing Then
                        _hk = (From k In .HighLightedKey Where CInt(k.msekeyCode) = bf4Profile.Class_Key).FirstOrDefault
                        .PulseKey(_hk)
                    End If
                End With
            End If
            ' The selected label keeps its DarkRed glow and plays no hover sound.
            If Not sender Is SelectedClass Then
                DirectCast(sender, mseLabel).GlowColor = Color.RoyalBlue
                HoverClass = DirectCast(sender, mseLabel)
                Invalidate()
                If DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            Else
                _hoverImageClass = Nothing
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores the glow and hover halo only for unselected labels, but always stops the pulse
    ''' started on enter.
    ''' </summary>
    Private Sub lblAssault_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAssault.MouseLeave, lblEngineer.MouseLeave, lblSniper.MouseLeave, lblSupport.MouseLeave
        Try

            If Not sender Is SelectedClass Then
                DirectCast(sender, mseLabel).GlowColor = Color.LightSteelBlue
                _hoverImageClass = Nothing
                HoverClass = Nothing
                Invalidate()
            End If
            If _hk IsNot Nothing Then
                With DirectCast(Parent(), mse_main_Configure_BF4).Mse_control_Keyboard1
                    .unPulseKey(_hk)
                End With
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the protected DoubleBuffered property on each child label through reflection, since it
    ''' can't be set from outside those controls.
    ''' </summary>
    Private Sub mse_control_classes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim doubleBufferPropertyInfo As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                ' The inner Try lets one failing control be skipped without stopping the rest.
                Try
                    doubleBufferPropertyInfo.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Changes the selection: swaps the glow and font size between the old and new labels, moves
    ''' the selected halo and notifies the host.
    ''' </summary>
    Private Sub lblAssault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAssault.Click, lblEngineer.Click, lblSniper.Click, lblSupport.Click
        Try
            ' Clicks are ignored until the parent reports that its loadout animation has ended.
            If DirectCast(Parent(), mse_main_Configure_BF4).endAnimationShow_loadout = False Then Exit Sub
            If Not sender Is SelectedClass Then
                SelectedClass.GlowColor = Color.LightSteelBlue
                ' Returns the old label to the 10 pt, LightSteelBlue style that the designer gives
                ' unselected labels.
                SelectedClass.Font = New Font(SelectedClass.Font.Name, 10)
                DirectCast(sender, mseLabel).GlowColor = Color.DarkRed
                ' SelectedClass still refers to the old label here; only its font family is
                ' reused, at 12 pt.
                DirectCast(sender, mseLabel).Font = New Font(SelectedClass.Font.Name, 12)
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


                ' Clears hover state because the clicked label is now selected and its halo
                ' replaces the hover halo.
                _hoverImageClass = Nothing
                HoverClass = Nothing
                Invalidate()
                If DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)

                ' Raised last, after the visuals and sound, with the DTO at the index matching the
                ' clicked label.
                RaiseEvent Class_Click(_class)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region


End Class
