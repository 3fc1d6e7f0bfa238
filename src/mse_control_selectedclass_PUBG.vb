Imports System.Reflection
''' <summary>
''' Shows one class's hotkey, colour and two boolean options over a painted skin frame, and writes
''' edits back to the selected profile through the web service. The Load event switches on double
''' buffering for the child controls and calls LoadClass, which copies the profile into the editors
''' while _loading keeps the change handlers from revealing the Save button. Later edits reveal
''' button_save, and SaveClass copies the editors back into the profile, sends it, and asks the
''' parent configure panel to reload. Hovering pulses the matching key on the parent's keyboard
''' control. The code assumes ParentForm is mse_Main_1024 and Parent is mse_main_Configure_PUBG; any
''' failed cast is caught by the empty Catch blocks and that step is simply skipped.
''' </summary>
Public Class mse_control_selectedclass_PUBG
    Inherits System.Windows.Forms.UserControl
    Private Const CS_DROPSHADOW As Integer = &H20000

    ''' <summary>
    ''' Read when the window handle is created; it adds one extended-style bit to whatever the base
    ''' class returns and keeps every other bit.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim _params As System.Windows.Forms.CreateParams = MyBase.CreateParams
            _params.ExStyle = (_params.ExStyle Or &H2000000)
            Return _params
        End Get
    End Property

#Region "ATTRIBUTES"
    ''' <summary>
    ''' Colour and grayscale class icons built by SetClassImage; OnPaint picks the grayscale one
    ''' when the control is disabled.
    ''' </summary>
    Dim _mse_class_Image As Image = Nothing
    Dim _mse_class_ImageBW As Image = Nothing
    Dim _mse_class_Image_Shadow As Image = Nothing
    Dim _mse_class_Image_ShadowBW As Image = Nothing
    ''' <summary>
    ''' Top-left of the class icon; OnPaint adds 2 to Y, so the icon is drawn at (71, 10).
    ''' </summary>
    Dim _mse_class_point As New Point(71, 8)
    ''' <summary>
    ''' Its size sets the rectangle used for all frame drawing, so it must be loaded (via
    ''' InitClientValues) before the first useful paint.
    ''' </summary>
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing
    ''' <summary>
    ''' Public so the owner can choose the coloured or the black shadow; the change only appears
    ''' after the next Invalidate.
    ''' </summary>
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' Corner images are assigned from outside; OnPaint draws all four without a null check, so a
    ''' missing one ends that paint before the class icon is drawn.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corners are inset by the small margin from the left and top edges and by the large margin
    ''' from the right and bottom. With a 285-pixel-wide background and a 20-pixel corner, the
    ''' top-right corner goes at X = 285 - 20 - 14 = 251.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _selectedProfile As MseService.msePUBGProfileDto
    Dim _selectedclass As MseService.msePUBGClassDto
    ''' <summary>
    ''' True only while LoadClass fills the editors, so events raised by that filling do not count
    ''' as user edits.
    ''' </summary>
    Dim _loading As Boolean = False
    ''' <summary>
    ''' The keyboard key pulsed on hover, remembered so MouseLeave and key capture can stop its
    ''' pulse.
    ''' </summary>
    Dim _hk As mseKeyboard_Key = Nothing
    Dim _hover As Boolean = False
    ''' <summary>
    ''' The Save button's designer text, shown again once a save succeeds after an ERROR.
    ''' </summary>
    Dim _saveText As String = Nothing
#End Region


    ''' <summary>
    ''' Skin images are not loaded here because no ParentForm exists yet; the owner must call
    ''' InitClientValues once the control is on its form.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control_classes()

    End Sub

    Private Sub Init_mse_control_classes()
        Try
            ' Replaces the designer's ControlDarkDark so the parent shows through wherever the
            ' frame images are transparent.
            Me.BackColor = Color.Transparent
            Me.button_save.Visible = False
            _saveText = Me.button_save.Text
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the frame's shadow images. The coloured shadow comes from the user's first settings
    ''' entry (Skin_LightColor) and is passed through an opacity filter at 0.2. The providers are
    ''' disposed, but the images they returned are kept.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim _SelectedSkin As New Mse_LocalDB.mse_SkinProvider
            Dim _blackFilter As New Mse_LocalDB.OpacityFilter
            _blackFilter.opacityvalue = 0.2
            _mse_control_Background = _SelectedSkin.GetBackGround(Mse_LocalDB.mse_BackGround.blank)
            _mse_control_ShadowBlack = _SelectedSkin.GetSkinSelectedClassShadowBlack
            _mse_control_ShadowColor = _blackFilter.ExecuteFilter(_SelectedSkin.GetSkinSelectedClassShadowColor(CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            _blackFilter.Dispose()
            _blackFilter = Nothing
            _SelectedSkin.Dispose()
            _SelectedSkin = Nothing
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Draw order matters: shadow first, background over it, then the corners, then the class icon
    ''' last so it sits on top. The base call sits in Finally so Paint subscribers still run if
    ''' drawing throws.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try

            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            ' The rectangle follows the background image, not the control, so a background larger
            ' than 285x170 is clipped.
            Dim destRect = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            If _mse_lightON Then
                g.DrawImage(_mse_control_ShadowColor, destRect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, destRect)
            End If

            g.DrawImage(_mse_control_Background, destRect)
            'CORNERS
            g.DrawImage(_mse_TopLeft_Corner, destRect.Left + _marginCorner_small, destRect.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
            g.DrawImage(_mse_TopRight_Corner, destRect.Right - _mse_TopRight_Corner.Width - _marginCorner_large, destRect.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
            g.DrawImage(_mse_BottomLeft_Corner, destRect.Left + _marginCorner_small, destRect.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
            g.DrawImage(_mse_BottomRight_Corner, destRect.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, destRect.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)


            ' The icon stays Nothing until SetClassImage succeeds, and then nothing is drawn here.
            If _mse_class_Image IsNot Nothing Then
                If Me.Enabled = True Then
                    g.DrawImage(_mse_class_Image, _mse_class_point.X, _mse_class_point.Y + 2)
                Else
                    g.DrawImage(_mse_class_ImageBW, _mse_class_point.X, _mse_class_point.Y + 2)
                End If
            End If

        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Public entry point for loading the skin images once the control sits on mse_Main_1024.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    'SET THE IMAGE OF THE CLASS
    Private Sub SetClassImage()
        ' Needs _selectedclass set. Both icons are made at 48x48, and each grayscale version is
        ' derived from its colour image, so the pairs always match.
        Try
            Dim _selectedSkin As New Mse_LocalDB.mse_SkinProvider
            Dim _grayScaleFilter As New Mse_LocalDB.BlackWhiteFilter
            Dim _imageSize As New Size(48, 48)
            Dim _imageShadowSize As New Size(48, 48)

            _mse_class_Image = _selectedSkin.GetClassImage(_selectedclass.Mse_image, _imageSize)
            _mse_class_ImageBW = _grayScaleFilter.MakeGrayscale(_mse_class_Image)
            _mse_class_Image_Shadow = _selectedSkin.GetClassImageShadow(_selectedclass.Mse_image, CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor, _imageShadowSize)
            _mse_class_Image_ShadowBW = _grayScaleFilter.MakeGrayscale(_mse_class_Image_Shadow)
            _grayScaleFilter.Dispose()
            _selectedSkin.Dispose()

            _grayScaleFilter = Nothing
            _selectedSkin = Nothing

        Catch ex As Exception
        End Try
    End Sub

    Public Property selectedProfile As MseService.msePUBGProfileDto
        Get
            Return _selectedProfile
        End Get
        Set(value As MseService.msePUBGProfileDto)
            _selectedProfile = value
        End Set
    End Property

    Public Property selectedclass As MseService.msePUBGClassDto
        Get
            Return _selectedclass
        End Get
        Set(value As MseService.msePUBGClassDto)
            _selectedclass = value
        End Set
    End Property

    Private Sub mse_control_classes_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try

            ' DoubleBuffered is protected on Control, so reflection is used to set it on each
            ' direct child. Controls nested inside children are not reached.
            Dim dbProperty As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                Try
                    dbProperty.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try
            Next

            ' Runs only at Load, so selectedclass and selectedProfile must be assigned before the
            ' control loads. Later changes need an explicit LoadClass call.
            LoadClass()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub LoadClass()
        Try
            _loading = True
            SetClassImage()
            lbl_class_name.Text = _selectedclass.Class_Name
            lbl_class_key.key = _selectedProfile.Class_Key
            lbl_class_color.numericValue = _selectedProfile.Class_Color
            lbl_class_color._stateON = _selectedProfile.Class_Color_ON
            lbl_class_color.CheckStateON()
            ' Boolean.ToString gives "True" or "False"; Boolean_Value_TextChanged compares
            ' lower-case, so the glow colour follows this text.
            lbl_class_ski.Text = _selectedProfile.Class_SKI.ToString
            lbl_class_smwi.Text = _selectedProfile.Class_SMWI.ToString
            Me.Invalidate()
            _loading = False
        Catch ex As Exception
        End Try
    End Sub


    Private Sub lbl_class_color_Value_Changed() Handles lbl_class_color.Value_Changed
        Try
            If _loading = False Then
                Me.button_save.Visible = True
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
    ''' Copies all five editor values into the profile. CBool accepts the "True"/"False" text that
    ''' the toggles write. On success it hides Save, has the parent reload profiles and the
    ''' keyboard, and replays the key animation. On failure it leaves the button showing "ERROR".
    ''' </summary>
    Private Sub SaveClass()
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            _selectedProfile.Class_Color = lbl_class_color.numericValue
            _selectedProfile.Class_Key = lbl_class_key.key
            _selectedProfile.Class_SKI = CBool(lbl_class_ski.Text)
            _selectedProfile.Class_SMWI = CBool(lbl_class_smwi.Text)
            _selectedProfile.Class_Color_ON = lbl_class_color._stateON

            client = New MseService.WebServiceSoapClient
            Dim _result As Boolean = client.UpdatemsePUBGProfile(CType(Me.ParentForm, mse_Main_1024).clientUser, _selectedProfile)
            If _result Then
                Me.button_save.Visible = False
                Me.button_save.Text = _saveText
                CType(Me.Parent, mse_main_Configure_PUBG).LoadProfiles()
                CType(Me.Parent, mse_main_Configure_PUBG).LoadKeyboardControl()
                CType(Me.Parent, mse_main_Configure_PUBG).Mse_control_Keyboard1.PlayAnimationShowKeys()
            Else
                Me.button_save.Visible = True
                Me.button_save.Text = "ERROR"
            End If
            ' Reached after either branch; if the service call throws, the Catch skips it.
            client.Close()
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
            Me.button_save.Visible = True
            Me.button_save.Text = "ERROR"
        End Try
    End Sub


#Region "MOUSE KEY HOVER"

    ''' <summary>
    ''' _hover stops repeated MouseEnter events from pulsing the key again. The key is the
    ''' keyboard's highlighted key whose code equals the profile's Class_Key. FirstOrDefault yields
    ''' Nothing when none matches, and that is what gets pulsed.
    ''' </summary>
    Private Sub mse_control_selectedclass_MouseEnter(sender As Object, e As System.EventArgs) Handles Me.MouseEnter
        Try
            If _hover = False Then
                _hover = True
                With CType(Me.Parent, mse_main_Configure_PUBG).Mse_control_Keyboard1

                    _hk = (From c As mseKeyboard_Key In .HighLightedKey
                           Where c.msekeyCode = _selectedProfile.Class_Key).FirstOrDefault()
                    .PulseKey(_hk)

                    If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                        Call Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                    End If

                End With

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_selectedclass_MouseLeave(sender As Object, e As System.EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child label; while the cursor is
            ' still inside the control, the pulse and _hover are kept.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Exit Sub
            Else
                _hover = False
                If _hk IsNot Nothing Then
                    With CType(Me.Parent, mse_main_Configure_PUBG).Mse_control_Keyboard1
                        .unPulseKey(_hk)
                    End With
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Gives the save button and both toggles the hover sound, subject to the user's
    ''' Sound_Interface setting.
    ''' </summary>
    Private Sub lbl_class_key_MouseEnter(sender As Object, e As System.EventArgs) Handles button_save.MouseEnter, lbl_class_smwi.MouseEnter, lbl_class_ski.MouseEnter
        Try
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                Call Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

    'PUSH BOOLEAN VALUES
    Private Sub Push_value_Click(sender As Object, e As System.EventArgs) Handles lbl_class_ski.Click, lbl_class_smwi.Click
        Try
            If CType(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then
                Call Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If
            With CType(sender, mseLabel)
                Dim _newValue As Boolean = False
                ' The result is True only when the text equals "false" ignoring case. "False"
                ' becomes True, "True" becomes False, and any other text becomes False.
                _newValue = CBool(IIf(.Text.ToLower = _newValue.ToString.ToLower, True, False))
                .Text = _newValue.ToString
                Me.button_save.Visible = True
            End With
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Green glow for "true", red for anything else. Outside of loading, any text change reveals
    ''' Save.
    ''' </summary>
    Private Sub Boolean_Value_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_class_ski.TextChanged, lbl_class_smwi.TextChanged
        Try
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If

            If _loading = False Then
                Me.button_save.Visible = True
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The on-screen keyboard is hidden while a key is captured, and the hover pulse is stopped
    ''' first.
    ''' </summary>
    Private Sub key_Capture_Start(sender As mse_control_keylabel) Handles lbl_class_key.Capture_Start
        Try
            With CType(Me.Parent, mse_main_Configure_PUBG)
                .Mse_control_Keyboard1.Visible = False
                .Mse_control_Keyboard1.unPulseKey(_hk)
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub key_Capture_End(sender As mse_control_keylabel) Handles lbl_class_key.Capture_End
        Try
            With CType(Me.Parent, mse_main_Configure_PUBG)
                .Mse_control_Keyboard1.Visible = True
                ' Clears _hover so the next MouseEnter pulses the newly chosen key.
                _hover = False
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A new hotkey is sent to the service immediately, without pressing Save, but not while
    ''' LoadClass is filling the editors. Unlike SaveClass, it reloads only the keyboard and not the
    ''' profile list.
    ''' </summary>
    Private Sub Key_Changed(_key As System.Windows.Forms.Keys) Handles lbl_class_key.Key_Changed
        Dim client As MseService.WebServiceSoapClient = Nothing
        Try
            If _loading = False Then
                _selectedProfile.Class_Color = lbl_class_color.numericValue
                _selectedProfile.Class_Key = lbl_class_key.key
                _selectedProfile.Class_SKI = CBool(lbl_class_ski.Text)
                _selectedProfile.Class_SMWI = CBool(lbl_class_smwi.Text)
                _selectedProfile.Class_Color_ON = lbl_class_color._stateON
                client = New MseService.WebServiceSoapClient
                Dim _result As Boolean = client.UpdatemsePUBGProfile(CType(Me.ParentForm, mse_Main_1024).clientUser, _selectedProfile)
                If _result Then
                    Me.button_save.Visible = False
                    Me.button_save.Text = _saveText
                    CType(Me.Parent, mse_main_Configure_PUBG).LoadKeyboardControl()
                    CType(Me.Parent, mse_main_Configure_PUBG).Mse_control_Keyboard1.PlayAnimationShowKeys()
                Else
                    Me.button_save.Visible = True
                    Me.button_save.Text = "ERROR"
                End If
                client.Close()
            End If
        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()
            Me.button_save.Visible = True
            Me.button_save.Text = "ERROR"
        End Try
    End Sub

    Private Sub lbl_class_color_Value_Changed(sender As mse_small_colorpicker) Handles lbl_class_color.Value_Changed

    End Sub
End Class
