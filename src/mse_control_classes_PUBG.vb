''' <summary>
''' The control shows four class icons in fixed rows, each with a clickable label beside it. Hover
''' and selected glows are drawn behind the icons. The chosen class is raised through Class_Click.
''' </summary>
Public Class mse_control_classes_PUBG
    Const CS_DROPSHADOW As Integer = &H20000

    'backbround image
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing

    ''' <summary>
    ''' Public so the owner can supply them. OnPaint draws all four before the icons, so a missing
    ''' corner ends that paint before any icon is drawn.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' The left and top corners sit 6 pixels in from the edge. The right and bottom corners sit 14
    ''' pixels in plus their own size.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14

    'position classes
    Dim _selectedImageClass As Image = Nothing
    Dim _hoverImageClass As Image = Nothing
    ''' <summary>
    ''' Both start at 24, the Assault row, so the initial selected glow lines up with the initially
    ''' selected label.
    ''' </summary>
    Dim _selectedPointClass_y As Integer = 24
    Dim _hoverPointClass_y As Integer = 24



    ''' <summary>
    ''' The label holding the current selection. Handlers compare senders to it by reference to skip
    ''' hover and click work for it.
    ''' </summary>
    Dim SelectedClass As mseLabel
    Dim HoverClass As mseLabel

    'classes
    Dim _mse_control_ImageAssault As Image = Nothing
    Dim _mse_control_ImageAssault_Shadow As Image = Nothing
    Dim _mse_control_ImageMedic As Image = Nothing
    Dim _mse_control_ImageMedic_Shadow As Image = Nothing
    Dim _mse_control_ImageSupport As Image = Nothing
    Dim _mse_control_ImageSupport_Shadow As Image = Nothing
    Dim _mse_control_ImageSniper As Image = Nothing
    Dim _mse_control_ImageSniper_Shadow As Image = Nothing

    Dim _mse_control_ImageAssault_Selected As Image = Nothing
    Dim _mse_control_ImageMedic_Selected As Image = Nothing
    Dim _mse_control_ImageSupport_Selected As Image = Nothing
    Dim _mse_control_ImageSniper_Selected As Image = Nothing

    ''' <summary>
    ''' Every icon and glow is drawn at x 36, left of the labels at x 67. The row y values below are
    ''' fixed and must track the label positions set in the designer.
    ''' </summary>
    Dim _imagesclasses_x As Integer = 36

    Dim _imagesclasses_y_assult As Integer = 24
    Dim _imagesclasses_y_medic As Integer = 62
    Dim _imagesclasses_y_support As Integer = 105
    Dim _imagesclasses_y_sniper As Integer = 153

    ''' <summary>
    ''' Raised only when a label other than the current selection is clicked. It carries that
    ''' label's entry from mse_classes.
    ''' </summary>
    Public Event Class_Click(_class As MseService.msePUBGClassDto)

    ''' <summary>
    ''' Adds an extra extended window style to the parameters the base class builds, so every window
    ''' handle created for this control carries it.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim forProp As CreateParams = MyBase.CreateParams
            forProp.ExStyle = (forProp.ExStyle Or &H2000000)
            Return forProp
        End Get
    End Property
    Public Sub New()
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control_classes()

    End Sub
    ''' <summary>
    ''' Starts with lblAssault as the selection, matching the designer, which gives only that label
    ''' the DarkRed glow and 12-point font that the click handler applies to a selected label.
    ''' </summary>
    Private Sub Init_mse_control_classes()
        Try
            Me.BackColor = Color.Transparent
            SelectedClass = lblAssault
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Loads only the background. The provider is disposed at once, while the fetched image stays
    ''' in the field for OnPaint.
    ''' </summary>
    Private Sub SetSkinImages()
        Try

            Dim mse_provider As New Mse_LocalDB.mse_SkinProvider

            _mse_control_Background = mse_provider.GetBackGround(Mse_LocalDB.mse_BackGround.PUBG)

            mse_provider.Dispose()
            mse_provider = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Needs mse_classes set first and ParentForm to be mse_Main_1024. Otherwise the cast throws,
    ''' the empty Catch swallows it, and no icons load.
    ''' </summary>
    Public Sub SetClassImages()
        Dim mse_provider As Mse_LocalDB.mse_SkinProvider = Nothing
        Try
            mse_provider = New Mse_LocalDB.mse_SkinProvider
            Dim colorSelected As Integer = 180
            ' The hover glow is tinted with the user's first settings entry, Skin_LightColor. The
            ' selected glow uses the fixed 180, so the same provider call yields two different
            ' looks.
            Dim colorHover As Integer = DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor

            Dim assult_size As Size = New Size(48, 48)
            Dim shadow_Size As Size = New Size(48, 48)
            ' Entries are read by fixed position 0 to 3 (Assault, Medic, Support, Sniper). The
            ' mouse and click handlers use this same order, so the list must hold four classes in
            ' it.
            If _mse_classes.Count > 0 Then
                'standard shadowblack
                _mse_control_ImageAssault = mse_provider.GetClassImage(_mse_classes(0).Mse_image, assult_size)
                _mse_control_ImageAssault_Shadow = mse_provider.GetClassImageShadow(_mse_classes(0).Mse_image, colorHover, shadow_Size)

                _mse_control_ImageMedic = mse_provider.GetClassImage(_mse_classes(1).Mse_image, assult_size)
                _mse_control_ImageMedic_Shadow = mse_provider.GetClassImageShadow(_mse_classes(1).Mse_image, colorHover, shadow_Size)

                _mse_control_ImageSupport = mse_provider.GetClassImage(_mse_classes(2).Mse_image, assult_size)
                _mse_control_ImageSupport_Shadow = mse_provider.GetClassImageShadow(_mse_classes(2).Mse_image, colorHover, shadow_Size)

                _mse_control_ImageSniper = mse_provider.GetClassImage(_mse_classes(3).Mse_image, assult_size)
                _mse_control_ImageSniper_Shadow = mse_provider.GetClassImageShadow(_mse_classes(3).Mse_image, colorHover, shadow_Size)

                'SELECTED IMAGES
                _mse_control_ImageAssault_Selected = mse_provider.GetClassImageShadow(_mse_classes(0).Mse_image, colorSelected, shadow_Size)
                _mse_control_ImageMedic_Selected = mse_provider.GetClassImageShadow(_mse_classes(1).Mse_image, colorSelected, shadow_Size)
                _mse_control_ImageSupport_Selected = mse_provider.GetClassImageShadow(_mse_classes(2).Mse_image, colorSelected, shadow_Size)
                _mse_control_ImageSniper_Selected = mse_provider.GetClassImageShadow(_mse_classes(3).Mse_image, colorSelected, shadow_Size)

            End If
            ' The selected glow follows the selected label, whose row _selectedPointClass_y already
            ' holds. This sits outside the If, so with an empty list it assigns Nothing.
            _selectedImageClass = SelectedImage(SelectedClass)
            mse_provider.Dispose()
            mse_provider = Nothing
        Catch ex As Exception

        Finally
            If mse_provider IsNot Nothing Then
                mse_provider.Dispose()
                mse_provider = Nothing
            End If
        End Try
    End Sub
    ''' <summary>The selected glow of a class label.</summary>
    Private Function SelectedImage(_label As Object) As Image
        Select Case _label.Name
            Case lblAssault.Name
                Return _mse_control_ImageAssault_Selected
            Case lblMedic.Name
                Return _mse_control_ImageMedic_Selected
            Case lblSupport.Name
                Return _mse_control_ImageSupport_Selected
            Case lblSniper.Name
                Return _mse_control_ImageSniper_Selected
        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' Draw order is background, corners, selected glow, hover glow, then icons, so glows sit
    ''' behind the 48x48 icons they outline. Example: with a 185-wide background and a 20x20
    ''' top-right corner, that corner lands at x 185-20-14 = 151, y 6.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim gr As Graphics = e.Graphics
            gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            gr.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            ' The background is drawn at its own pixel size from the origin, not stretched to the
            ' control.
            Dim ctrlRectangle As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            gr.DrawImage(_mse_control_Background, ctrlRectangle)

            'top left
            gr.DrawImage(_mse_TopLeft_Corner, _
                         ctrlRectangle.Left + _marginCorner_small, ctrlRectangle.Top + _marginCorner_small, _
                         _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)

            'top right
            gr.DrawImage(_mse_TopRight_Corner, _
                        ctrlRectangle.Right - _mse_TopRight_Corner.Width - _marginCorner_large, ctrlRectangle.Top + _marginCorner_small, _
                        _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)

            'bottom left
            gr.DrawImage(_mse_BottomLeft_Corner, _
                         ctrlRectangle.Left + _marginCorner_small, ctrlRectangle.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _
                         _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)

            'bottom right
            gr.DrawImage(_mse_BottomRight_Corner, _
                        ctrlRectangle.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, ctrlRectangle.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _
                        _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)

            If _selectedImageClass IsNot Nothing Then
                gr.DrawImage(_selectedImageClass, _imagesclasses_x, _selectedPointClass_y)
            End If

            If _hoverImageClass IsNot Nothing Then
                gr.DrawImage(_hoverImageClass, _imagesclasses_x, _hoverPointClass_y)
            End If

            'draw classes
            gr.DrawImage(_mse_control_ImageAssault, _imagesclasses_x, _imagesclasses_y_assult)
            gr.DrawImage(_mse_control_ImageMedic, _imagesclasses_x, _imagesclasses_y_medic)
            gr.DrawImage(_mse_control_ImageSupport, _imagesclasses_x, _imagesclasses_y_support)
            gr.DrawImage(_mse_control_ImageSniper, _imagesclasses_x, _imagesclasses_y_sniper)
        Catch ex As Exception

        Finally
            ' Runs in Finally, so Paint subscribers still fire even when a missing image aborts
            ' the custom drawing.
            MyBase.OnPaint(e)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads only the background and repaints. Class icons come from SetClassImages.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            Me.Invalidate()
        Catch ex As Exception

        End Try
        
    End Sub

    Dim _mse_classes As MseService.ArrayOfMsePUBGClassDto
    ''' <summary>
    ''' A plain store. Setting it neither reloads icons nor repaints, so SetClassImages has to be
    ''' called after assigning it.
    ''' </summary>
    Public Property mse_classes As MseService.ArrayOfMsePUBGClassDto
        Get
            Return _mse_classes
        End Get
        Set(value As MseService.ArrayOfMsePUBGClassDto)
            _mse_classes = value
        End Set
    End Property

    ''' <summary>
    ''' The key pulsed by the last hover, kept so MouseLeave unpulses the same key.
    ''' </summary>
    Dim _hk As mseKeyboard_Key = Nothing

#Region "others"
    ''' <summary>
    ''' The Parent must be mse_main_Configure_PUBG. The class's profile is found by Class_Id, and
    ''' the keyboard key whose code equals the profile's Class_Key is pulsed.
    ''' </summary>
    Private Sub lblAssault_MouseEnter(sender As Object, e As EventArgs) Handles lblAssault.MouseEnter, lblMedic.MouseEnter, lblSupport.MouseEnter, lblSniper.MouseEnter
        Try
            Dim _class As MseService.msePUBGClassDto = Nothing

            ' Late-bound Name comparison. The designer sets each label's Name to its field name,
            ' so this maps the sender to its row and class index.
            Select Case sender.name

                Case lblAssault.Name
                    _hoverImageClass = _mse_control_ImageAssault_Shadow
                    _hoverPointClass_y = _imagesclasses_y_assult
                    _class = _mse_classes(0)

                Case lblMedic.Name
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
                With DirectCast(Me.Parent, mse_main_Configure_PUBG).Mse_control_Keyboard1
                    Dim profile As MseService.msePUBGProfileDto = DirectCast(Me.Parent, mse_main_Configure_PUBG)._msePUBGProfiles.Where(Function(q) q.Class_Id = _class.Id).Select(Function(q) q).FirstOrDefault
                    _hk = .HighLightedKey.Where(Function(c) CType(c.msekeyCode, Integer) = profile.Class_Key).FirstOrDefault

                    .PulseKey(_hk)
                End With

            End If


            ' The selected label still pulses its key above, but keeps its DarkRed glow and plays
            ' no hover sound.
            If sender Is SelectedClass Then
                _hoverImageClass = Nothing
                Me.Invalidate()
                Exit Sub
            End If
            CType(sender, mseLabel).GlowColor = Color.RoyalBlue
            HoverClass = sender
            Me.Invalidate()
            ' The sound plays only when the first user settings entry has Sound_Interface enabled.
            If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblAssault_MouseLeave(sender As Object, e As EventArgs) Handles lblAssault.MouseLeave, lblMedic.MouseLeave, lblSupport.MouseLeave, lblSniper.MouseLeave

        Try
            ' The selected label keeps its DarkRed glow. Only other labels drop back to the
            ' LightSteelBlue set in the designer.
            If sender IsNot SelectedClass Then

                CType(sender, mseLabel).GlowColor = Color.LightSteelBlue
                _hoverImageClass = Nothing
                HoverClass = Nothing
                Me.Invalidate()

            End If

            ' The key is unpulsed whether or not the label was selected, matching MouseEnter,
            ' which pulses for every label.
            If _hk IsNot Nothing Then
                With DirectCast(Me.Parent, mse_main_Configure_PUBG).Mse_control_Keyboard1
                    .unPulseKey(_hk)
                End With
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_classes_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ''' <summary>
            ''' METODO PER ANABOLIZZANTE!
            ''' </summary>
            Dim doubleBufferPropertyInfo As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                ' Each label gets its own Try, so one failure does not stop the rest from being
                ' set.
                Try
                    doubleBufferPropertyInfo.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "click"

    Private Sub lblAssault_Click(sender As Object, e As EventArgs) Handles lblAssault.Click, lblMedic.Click, lblSupport.Click, lblSniper.Click
        Try


            ' Clicks are ignored until the parent reports that its loadout animation has finished.
            If Not DirectCast(Me.Parent, mse_main_Configure_PUBG).endAnimationShow_loadout Then Exit Sub

            ' Re-clicking the current selection raises no event and plays no sound.
            If sender Is SelectedClass Then Exit Sub

            ' The old selection reverts to the unselected look from the designer: LightSteelBlue
            ' glow and a 10-point font.
            SelectedClass.GlowColor = Color.LightSteelBlue
                SelectedClass.Font = New Font(SelectedClass.Font.Name, 10)

                CType(sender, mseLabel).GlowColor = Color.DarkRed
                ' SelectedClass still refers to the previous label here. Only its font name is
                ' reused, which all four labels share.
                CType(sender, mseLabel).Font = New Font(SelectedClass.Font.Name, 12)
                SelectedClass = sender
            ' Declared without a type, so it is Object and is converted late when passed to
            ' Class_Click.
            Dim _class = Nothing
                Select Case sender.name

                    Case lblAssault.Name
                        _selectedPointClass_y = _imagesclasses_y_assult
                        _class = _mse_classes(0)

                    Case lblMedic.Name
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

                ' The hover glow is cleared because the clicked label now shows its selected glow
                ' in the same row.
                _hoverImageClass = Nothing
                HoverClass = Nothing
                Me.Invalidate()
            If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)

            ' Raised last, after the visuals and sound, so handlers see the new selection already
            ' in place.
            RaiseEvent Class_Click(_class)

        Catch ex As Exception

        End Try
    End Sub

#End Region


End Class
