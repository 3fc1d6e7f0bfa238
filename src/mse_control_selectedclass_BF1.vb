Imports Mse_LocalDB

''' <summary>
''' Shows and edits one class's settings within a selected profile. LoadClass copies the profile's
''' key, colour value, colour state and two text flags into the child controls and fetches the class
''' icon, while _loading stops those assignments from revealing the save button. User edits show the
''' save button, and SaveClass or a key change sends the whole profile to the web service; on
''' success the parent configure screen reloads its data and keyboard. Hovering over the panel
''' pulses the matching key on the parent's keyboard. The parent must be a mse_main_Configure_BF1 on
''' a mse_Main_1024 form, and selectedProfile and selectedclass must be set before Load, or the
''' swallowed exceptions leave the panel empty.
''' </summary>
Public Class mse_control_selectedclass_BF1

    ''' <summary>
    ''' The class icon is 28x28 and its shadow pair below is 30x30. SetClassImage fills all four,
    ''' and OnPaint draws them only when this one is set.
    ''' </summary>
    Private _mse_class_Image As Image = Nothing
    Private _mse_class_ImageBW As Image = Nothing
    Private _mse_class_Image_Shadow As Image = Nothing
    Private _mse_class_Image_ShadowBW As Image = Nothing
    ''' <summary>
    ''' OnPaint draws the icon shadow and the icon at this same point, so the larger shadow reaches
    ''' two pixels further right and down than the icon.
    ''' </summary>
    Private _mse_class_point As New Point(76, 4)
    ''' <summary>
    ''' OnPaint sizes its whole drawing rectangle from this background. Until SetSkinImages has run,
    ''' the paint attempt fails, the exception is swallowed, and only the base painting happens.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    ''' <summary>
    ''' When True, OnPaint draws the coloured shadow, otherwise the black one. It is public and is
    ''' not set anywhere in this class.
    ''' </summary>
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' The four corner images are public and are never assigned within this class. OnPaint draws
    ''' all four, so each must be non-null for the icon to be drawn after them.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Top and left edges use the small inset, right and bottom the large one. For example, a
    ''' 10-wide top-right corner on a 285-wide background is drawn at x = 285 - 10 - 14 = 261.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private Const CS_DROPSHADOW = 131072
    Private _selectedProfile As MseService.mseBF1ProfileDto
    Private _selectedclass As MseService.mseBF1ClassDto
    ''' <summary>
    ''' True while LoadClass fills the controls, so the change handlers can tell programmatic values
    ''' from user edits.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' The keyboard key pulsed on hover, kept so MouseLeave and capture start can un-pulse that
    ''' same key.
    ''' </summary>
    Private _hk As mseKeyboard_Key = Nothing
    ''' <summary>
    ''' Makes the pulse and hover sound happen once per visit. MouseLeave clears it only when the
    ''' cursor is really outside.
    ''' </summary>
    Private _hover As Boolean = False
    ''' <summary>
    ''' The save button's designer text, shown again after a successful save.
    ''' </summary>
    Private _saveText As String = Nothing

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' Adds an extended window style bit to the base parameters every time the handle is
            ' created.
            cp.ExStyle = cp.ExStyle Or 33554432
            Return cp
        End Get
    End Property


    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        Init_mse_control_classes()

    End Sub

    Private Sub Init_mse_control_classes()
        Try
            Me.BackColor = Color.Transparent

            button_save.Visible = False
            _saveText = button_save.Text

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads the background and both shadows from a fresh skin provider. The coloured shadow is
    ''' tinted with the light colour from the user's first settings entry, then faded by an opacity
    ''' filter at 0.2. The helpers are disposed before the repaint.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim skin As New mse_SkinProvider

            Dim filter As New OpacityFilter
            filter.opacityvalue = 0.2

            _mse_control_Background = skin.GetBackGround(mse_BackGround.controlmain)
            _mse_control_ShadowBlack = skin.GetSkinSelectedClassShadowBlack
            ' Needs ParentForm to be a mse_Main_1024 with at least one settings entry. Otherwise
            ' the exception leaves this shadow unchanged, although the two images above are
            ' already replaced.
            _mse_control_ShadowColor = filter.ExecuteFilter(skin.GetSkinSelectedClassShadowColor(DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            filter.Dispose()
            filter = Nothing
            skin.Dispose()
            skin = Nothing

            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Layers are drawn back to front: shadow, background, corners, icon shadow, icon. A disabled
    ''' control uses the grayscale copies. Finally still runs the base paint after any failure.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                Dim rect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

                If _mse_lightON = True Then
                    .DrawImage(_mse_control_ShadowColor, rect)
                Else
                    .DrawImage(_mse_control_ShadowBlack, rect)
                End If

                .DrawImage(_mse_control_Background, rect)

                .DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
                .DrawImage(_mse_TopRight_Corner, rect.Right - _mse_TopRight_Corner.Width - _marginCorner_large, rect.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
                .DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
                .DrawImage(_mse_BottomRight_Corner, rect.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, rect.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)
                If _mse_class_Image IsNot Nothing Then
                    If Enabled = True Then
                        .DrawImage(_mse_class_Image_Shadow, _mse_class_point.X, _mse_class_point.Y)
                        .DrawImage(_mse_class_Image, _mse_class_point.X, _mse_class_point.Y)
                    Else
                        .DrawImage(_mse_class_Image_ShadowBW, _mse_class_point.X, _mse_class_point.Y)
                        .DrawImage(_mse_class_ImageBW, _mse_class_point.X, _mse_class_point.Y)
                    End If
                End If

            End With
        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Public step for the owner once the control sits on its form, because the skin colour is read
    ''' through ParentForm.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()

            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the icon and its tinted shadow from the class's image field. Grayscale copies are
    ''' made for the disabled look.
    ''' </summary>
    Private Sub SetClassImage()
        Try
            Dim skin As New mse_SkinProvider
            Dim bw As New BlackWhiteFilter

            Dim size28 As New Size(28, 28)
            Dim size30 As New Size(30, 30)

            _mse_class_Image = skin.GetClassImage(_selectedclass.mse_image, size28)
            _mse_class_ImageBW = bw.MakeGrayscale(_mse_class_Image)

            _mse_class_Image_Shadow = skin.GetClassImageShadow(_selectedclass.mse_image, DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor, size30)
            _mse_class_Image_ShadowBW = bw.MakeGrayscale(_mse_class_Image_Shadow)

            bw.Dispose()
            skin.Dispose()
            bw = Nothing
            skin = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Public Property selectedProfile As MseService.mseBF1ProfileDto
        Get
            Return _selectedProfile
        End Get
        Set(value As MseService.mseBF1ProfileDto)
            _selectedProfile = value
        End Set
    End Property

    Public Property selectedclass As MseService.mseBF1ClassDto
        Get
            Return _selectedclass
        End Get
        Set(value As MseService.mseBF1ClassDto)
            _selectedclass = value
        End Set
    End Property

    ''' <summary>
    ''' DoubleBuffered is protected on Control, so reflection sets it on each direct child. A child
    ''' that refuses is skipped.
    ''' </summary>
    Private Sub mse_control_classes_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim pi As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Me.Controls
                Try
                    pi.SetValue(ctrl, True, Nothing)
                Catch

                End Try
            Next

            LoadClass()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills the controls from the profile and class, then repaints. _loading covers every
    ''' assignment, so the TextChanged and Value_Changed handlers only recolour and do not show
    ''' save.
    ''' </summary>
    Public Sub LoadClass()
        Try
            _loading = True

            SetClassImage()

            lbl_class_name.Text = _selectedclass.Class_Name
            lbl_class_key.key = _selectedProfile.Class_Key
            lbl_class_color.numericValue = _selectedProfile.Class_Color
            lbl_class_color._stateON = _selectedProfile.Class_Color_ON
            lbl_class_color.CheckStateON()
            ' The flags are shown as text. TextChanged colours them, and Push_value_Click flips
            ' them by comparing that text case-insensitively.
            lbl_class_ski.Text = _selectedProfile.Class_SKI.ToString
            lbl_class_smwi.Text = _selectedProfile.Class_SMWI.ToString

            Invalidate()

            _loading = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only changes made outside LoadClass reveal the save button.
    ''' </summary>
    Private Sub lbl_class_color_Value_Changed() Handles lbl_class_color.Value_Changed
        Try
            If Not _loading Then
                button_save.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            SaveClass()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies all five control values into the profile and sends the whole profile. On True it
    ''' hides save, has the parent reload profiles and its keyboard, and replays the key animation.
    ''' On False it shows save labelled ERROR.
    ''' </summary>
    Private Sub SaveClass()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            _selectedProfile.Class_Color = lbl_class_color.numericValue
            _selectedProfile.Class_Key = lbl_class_key.key
            _selectedProfile.Class_SKI = lbl_class_ski.Text
            _selectedProfile.Class_SMWI = lbl_class_smwi.Text
            _selectedProfile.Class_Color_ON = lbl_class_color._stateON

            client = New MseService.WebServiceSoapClient

            If client.UpdatemseBF1Profile(DirectCast(ParentForm, mse_Main_1024).clientUser, _selectedProfile) = True Then
                button_save.Visible = False
                button_save.Text = _saveText
                DirectCast(Parent, mse_main_Configure_BF1).LoadProfiles()
                DirectCast(Parent, mse_main_Configure_BF1).LoadKeyboardControl()
                DirectCast(Parent, mse_main_Configure_BF1).Mse_control_Keyboard1.PlayAnimationShowKeys()
            Else
                button_save.Visible = True
                button_save.Text = "ERROR"
            End If

            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
            button_save.Visible = True
            button_save.Text = "ERROR"
        End Try
    End Sub

    Private Sub mse_control_selectedclass_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            'Select highlight of keyboard
            If _hover = False Then
                _hover = True
                With DirectCast(Parent, mse_main_Configure_BF1).Mse_control_Keyboard1
                    ' Matches by integer key code. FirstOrDefault yields Nothing when the bound
                    ' key is not among the highlighted keys, and that value is passed to PulseKey
                    ' as it is.
                    _hk = .HighLightedKey.Where(Function(i) CInt(i.msekeyCode) = CInt(_selectedProfile.Class_Key)).FirstOrDefault
                    .PulseKey(_hk)

                    If DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                        AudioProvider.Sound.PlayResource("hover", False)
                    End If
                End With
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub mse_control_selectedclass_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child control. This check keeps
            ' the pulse while the cursor is still inside the panel's display rectangle.
            If Not Me.DisplayRectangle.Contains(Me.PointToClient(Windows.Forms.Cursor.Position)) Then
                _hover = False
                If _hk IsNot Nothing Then
                    With DirectCast(Parent, mse_main_Configure_BF1).Mse_control_Keyboard1
                        .unPulseKey(_hk)
                    End With
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Plays only the hover sound, for the two flags and the save button, when interface sounds are
    ''' on.
    ''' </summary>
    Private Sub lbl_class_key_MouseEnter(sender As Object, e As EventArgs) Handles lbl_class_ski.MouseEnter, lbl_class_smwi.MouseEnter, button_save.MouseEnter
        Try
            If DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Push_value_Click(sender As Object, e As EventArgs) Handles lbl_class_ski.Click, lbl_class_smwi.Click
        Try
            If DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                AudioProvider.Sound.PlayResource("click", False)
            End If

            ' Text equal to "false" in any case becomes "True", and anything else becomes "False".
            ' For example, "true" becomes "False".
            DirectCast(sender, mseLabel).Text = If(DirectCast(sender, mseLabel).Text.ToLower = False.ToString.ToLower, True, False).ToString
            button_save.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Boolean_Value_TextChanged(sender As Object, e As EventArgs) Handles lbl_class_ski.TextChanged, lbl_class_smwi.TextChanged
        Try

            ' Green glow for true and red otherwise. This also runs during LoadClass, where it
            ' only recolours.
            If DirectCast(sender, mseLabel).Text.ToLower = "true" Then
                DirectCast(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                DirectCast(sender, mseLabel).GlowColor = Color.DarkRed
            End If

            If Not _loading Then
                button_save.Visible = True
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Key capture hides the on-screen keyboard and stops the hover pulse, so no stale highlight
    ''' shows while a new key is read.
    ''' </summary>
    Private Sub key_Capture_Start(sender As mse_control_keylabel) Handles lbl_class_key.Capture_Start
        Try
            With DirectCast(Parent, mse_main_Configure_BF1)
                .Mse_control_Keyboard1.Visible = False
                .Mse_control_Keyboard1.unPulseKey(_hk)
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub key_Capture_End(sender As mse_control_keylabel) Handles lbl_class_key.Capture_End
        Try
            With DirectCast(Parent, mse_main_Configure_BF1)
                .Mse_control_Keyboard1.Visible = True
                ' Resetting _hover lets the next MouseEnter pulse the newly bound key.
                _hover = False
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A key change is saved at once, without pressing save. On success only the keyboard is
    ''' reloaded, not the profile list.
    ''' </summary>
    Private Sub Key_Changed(_key As Keys) Handles lbl_class_key.Key_Changed
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            If Not _loading Then

                _selectedProfile.Class_Color = lbl_class_color.numericValue
                _selectedProfile.Class_Key = lbl_class_key.key
                _selectedProfile.Class_SKI = lbl_class_ski.Text
                _selectedProfile.Class_SMWI = lbl_class_smwi.Text
                _selectedProfile.Class_Color_ON = lbl_class_color._stateON

                client = New MseService.WebServiceSoapClient

                If client.UpdatemseBF1Profile(DirectCast(ParentForm, mse_Main_1024).clientUser, _selectedProfile) = True Then
                    button_save.Visible = False
                    button_save.Text = _saveText
                    DirectCast(Parent, mse_main_Configure_BF1).LoadKeyboardControl()
                    DirectCast(Parent, mse_main_Configure_BF1).Mse_control_Keyboard1.PlayAnimationShowKeys()
                Else
                    button_save.Visible = True
                    button_save.Text = "ERROR"
                End If

                client.Close()
            End If
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
            button_save.Visible = True
            button_save.Text = "ERROR"
        End Try
    End Sub

    Private Sub lbl_class_color_Value_Changed(sender As mse_small_colorpicker) Handles lbl_class_color.Value_Changed

    End Sub
End Class
