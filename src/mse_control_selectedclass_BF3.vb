Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports Mse_LocalDB

Public Class mse_control_selectedclass_BF3

#Region "Declarations"

    ''' <summary>
    ''' Takes the base class's creation parameters and ORs one extra extended window style bit into
    ''' them, so every style the base class already set is kept.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    'Images
    Private _mse_class_Image As Image = Nothing
    Private _mse_class_ImageBW As Image = Nothing
    Private _mse_class_Image_Shadow As Image = Nothing
    Private _mse_class_Image_ShadowBW As Image = Nothing
    ''' <summary>
    ''' Top-left point where the class icon and its shadow are drawn. The 30x30 shadow is larger
    ''' than the 28x28 icon, so it reaches 2 px further to the right and bottom.
    ''' </summary>
    Private _mse_class_point As Point = New Point(76, 4)

    'ControlBackgrounds
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    'Corners
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Inset of the corner images from the background edge. The small margin is used on the left
    ''' and top, the large one on the right and bottom.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14

    Const CS_DROPSHADOW As Integer = &H20000

    Dim _selectedProfile As MseService.mseBF3ProfileDto
    Dim _selectedclass As MseService.mseBF3ClassDto
    ''' <summary>
    ''' True while LoadClass fills the child controls, so change events raised by that filling do
    ''' not show the Save button or trigger a save.
    ''' </summary>
    Dim _loading As Boolean = False
    ''' <summary>
    ''' Keyboard key currently pulsed for this class. It is Nothing until the mouse enters, or when
    ''' no highlighted key matches the class key.
    ''' </summary>
    Dim _hk As mseKeyboard_Key = Nothing
    ''' <summary>
    ''' Set by the first MouseEnter so that further enters do not pulse the key again. It is cleared
    ''' when the cursor really leaves or when key capture ends.
    ''' </summary>
    Dim _hover As Boolean = False
    ''' <summary>
    ''' The Save button's designer text, shown again once a save succeeds after an ERROR.
    ''' </summary>
    Dim _saveText As String = Nothing

#End Region

#Region "Initialize"

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetStyle(0, True)
        UpdateStyles()

        ' Runs after InitializeComponent so it can override designer values on the child controls.
        Init_mse_control_classes()
    End Sub

    Private Sub Init_mse_control_classes()
        Try
            ' Replaces the designer's ControlDarkDark back colour, so only the images drawn in
            ' OnPaint form the visible panel.
            Me.BackColor = Color.Transparent
          
            ' The Save button stays hidden until a value changes after loading.
            button_save.Visible = False
            _saveText = button_save.Text

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "MSE Skin"
    ''' <summary>
    ''' Builds the background and both shadow images. The coloured shadow is tinted with the light
    ''' colour from the first user-settings entry and faded to 0.2 opacity. It needs ParentForm to
    ''' be an mse_Main_1024, so it only succeeds once the control is on that form.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim _mse_skin As New mse_SkinProvider
            Dim _FilterOpacity As New OpacityFilter With {.opacityvalue = 0.2}

            'ControlBackgrounds
            _mse_control_Background = _mse_skin.GetBackGround(mse_BackGround.blank)
            _mse_control_ShadowBlack = _mse_skin.GetSkinSelectedClassShadowBlack
            ' Any failure here, such as a missing parent form, is caught silently and leaves the
            ' background images Nothing.
            _mse_control_ShadowColor = _FilterOpacity.ExecuteFilter(_mse_skin.GetSkinSelectedClassShadowColor(DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            _FilterOpacity.Dispose()
            _FilterOpacity = Nothing
            _mse_skin.Dispose()
            _mse_skin = Nothing

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Paint"

    ''' <summary>
    ''' Draws the layers back to front: shadow, then background, then the four corners, then the
    ''' class icon. Any Nothing image makes DrawImage throw, which stops the rest of the drawing.
    ''' MyBase.OnPaint still runs in Finally.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try

            Dim g As Graphics = e.Graphics

            'Set Graphic properties
            g.SmoothingMode = SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            'Draw control background
            Dim rec_Background As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            ' With the light on, the tinted shadow is used, otherwise the black one. Both are
            ' stretched to the size of the background image.
            If _mse_lightON = True Then
                g.DrawImage(_mse_control_ShadowColor, rec_Background)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rec_Background)
            End If
            g.DrawImage(_mse_control_Background, rec_Background)

            'Draw the control corners (BG, FG)
            g.DrawImage(_mse_TopLeft_Corner, rec_Background.Left + _marginCorner_small, rec_Background.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
            ' Right and bottom corners are placed from the far edge minus the image size and the
            ' large margin. For example, with a 285 px wide background and a 20 px corner, the
            ' top-right corner lands at x = 285 - 20 - 14 = 251 and y = 6.
            g.DrawImage(_mse_TopRight_Corner, rec_Background.Right - _mse_TopRight_Corner.Width - _marginCorner_large, rec_Background.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
            g.DrawImage(_mse_BottomLeft_Corner, rec_Background.Left + _marginCorner_small, rec_Background.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
            g.DrawImage(_mse_BottomRight_Corner, rec_Background.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, rec_Background.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)

            'Draw the class image
            If Not _mse_class_Image Is Nothing Then
                ' A disabled control shows the grayscale icon and shadow, so the panel looks
                ' inactive without any extra state.
                If Me.Enabled = True Then

                    g.DrawImage(_mse_class_Image_Shadow, _mse_class_point.X, _mse_class_point.Y)
                    g.DrawImage(_mse_class_Image, _mse_class_point.X, _mse_class_point.Y)
                Else
                    g.DrawImage(_mse_class_Image_ShadowBW, _mse_class_point.X, _mse_class_point.Y)
                    g.DrawImage(_mse_class_ImageBW, _mse_class_point.X, _mse_class_point.Y)
                End If
            End If


        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

#Region "Load"
    ''' <summary>
    ''' Entry point for the owner once the control sits on the main form: it loads the skin images
    ''' and then repaints.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()

            Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the class icon and its light-coloured shadow, then builds a grayscale copy of each for
    ''' the disabled look. It reads _selectedclass and the parent form, so both must be set first.
    ''' </summary>
    Private Sub SetClassImage()
        Try
            Dim _mse_skin As New mse_SkinProvider
            Dim _BlackWhiteFilter As New Mse_LocalDB.BlackWhiteFilter
            Dim _bigSize As Size = New Size(28, 28)
            Dim _shadowSize As Size = New Size(30, 30)

            _mse_class_Image = _mse_skin.GetClassImage(_selectedclass.mse_image, _bigSize)
            _mse_class_ImageBW = _BlackWhiteFilter.MakeGrayscale(_mse_class_Image)
            _mse_class_Image_Shadow = _mse_skin.GetClassImageShadow(_selectedclass.mse_image, DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor, _shadowSize)
            _mse_class_Image_ShadowBW = _BlackWhiteFilter.MakeGrayscale(_mse_class_Image_Shadow)

            'GC
            _BlackWhiteFilter.Dispose()
            _mse_skin.Dispose()
            _BlackWhiteFilter = Nothing
            _mse_skin = Nothing
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Plain stores with no reload. After changing the profile or class on a loaded control, call
    ''' LoadClass to refresh what is shown.
    ''' </summary>
    Public Property selectedProfile As MseService.mseBF3ProfileDto
        Get
            Return _selectedProfile
        End Get
        Set(value As MseService.mseBF3ProfileDto)
            _selectedProfile = value
        End Set
    End Property

    Public Property selectedclass As MseService.mseBF3ClassDto
        Get
            Return _selectedclass
        End Get
        Set(value As MseService.mseBF3ClassDto)
            _selectedclass = value
        End Set
    End Property

    ''' <summary>
    ''' Turns on the non-public DoubleBuffered property of each child through reflection. Each child
    ''' has its own Try, so one failure does not skip the others. Then the class is loaded.
    ''' </summary>
    Private Sub mse_control_classes_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try

            'Change DoubleBuffered 
            Dim aProp As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each ctrl As Control In Me.Controls
                Try
                    aProp.SetValue(ctrl, True, Nothing)
                Catch ex As Exception
                End Try
            Next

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
            ' The on/off state is copied into the picker before CheckStateON, so the picker can
            ' refresh itself from that state.
            lbl_class_color._stateON = _selectedProfile.Class_Color_ON
            lbl_class_color.CheckStateON()
            ' The Boolean's ToString gives "True" or "False", which the TextChanged handler
            ' compares in lower case to pick the glow colour.
            lbl_class_ski.Text = _selectedProfile.Class_SKI.ToString
            lbl_class_smwi.Text = _selectedProfile.Class_SMWI.ToString

            Me.Invalidate()

            _loading = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_class_color_Value_Changed() Handles lbl_class_color.Value_Changed
        Try
            If _loading = False Then button_save.Visible = True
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
    ''' Copies the values from the controls back into the shared profile object, then sends the
    ''' whole profile to the web service. On success it hides Save and asks the parent to reload its
    ''' profiles and the keyboard, then replay the key animation.
    ''' </summary>
    Private Sub SaveClass()
        Dim _wsService As MseService.WebServiceSoapClient = Nothing
        Try
            _selectedProfile.Class_Color = lbl_class_color.numericValue
            _selectedProfile.Class_Key = lbl_class_key.key
            _selectedProfile.Class_SKI = lbl_class_ski.Text
            _selectedProfile.Class_SMWI = lbl_class_smwi.Text
            _selectedProfile.Class_Color_ON = lbl_class_color._stateON

            _wsService = New MseService.WebServiceSoapClient
            If _wsService.UpdatemseBF3Profile(DirectCast(Me.ParentForm, mse_Main_1024).clientUser, _selectedProfile) = True Then
                button_save.Visible = False
                button_save.Text = _saveText
                DirectCast(Me.Parent, mse_main_Configure_BF3).LoadProfiles()
                DirectCast(Me.Parent, mse_main_Configure_BF3).LoadKeyboardControl()
                DirectCast(Me.Parent, mse_main_Configure_BF3).Mse_control_Keyboard1.PlayAnimationShowKeys()
            Else
                ' On failure the button stays visible with the text "ERROR", so the user can
                ' retry.
                button_save.Visible = True
                button_save.Text = "ERROR"
            End If
            _wsService.Close()

        Catch ex As Exception
            If _wsService IsNot Nothing Then _wsService.Abort()
            button_save.Visible = True
            button_save.Text = "ERROR"
        End Try
    End Sub

#End Region


    Private Sub mse_control_selectedclass_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If _hover = False Then
                _hover = True
                With DirectCast(Me.Parent, mse_main_Configure_BF3).Mse_control_Keyboard1
                    ' Finds the highlighted keyboard key whose code equals the saved class key.
                    ' FirstOrDefault returns Nothing when no key matches.
                    _hk = (From _keys As mseKeyboard_Key In .HighLightedKey Where CType(_keys.msekeyCode, Int32) = _selectedProfile.Class_Key).FirstOrDefault
                    .PulseKey(_hk)
                    If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End With
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_selectedclass_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child label. The containment test
            ' keeps the key pulsing until the cursor is really outside the panel.
            If Not Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                _hover = False
                If Not _hk Is Nothing Then
                    With DirectCast(Me.Parent, mse_main_Configure_BF3).Mse_control_Keyboard1
                        .unPulseKey(_hk)
                    End With
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub lbl_class_key_MouseEnter(sender As Object, e As EventArgs) Handles button_save.MouseEnter, lbl_class_smwi.MouseEnter, lbl_class_ski.MouseEnter
        Try
            If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Toggles the clicked label: _isOn starts False, so the result is True only when the text was
    ''' "false". For example, "True" becomes "False", and "False" becomes "True".
    ''' </summary>
    Private Sub Push_value_Click(sender As Object, e As EventArgs) Handles lbl_class_ski.Click, lbl_class_smwi.Click
        Try
            If DirectCast(Me.ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface = True Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)

            Dim y As mseLabel = CType(sender, mseLabel)
            Dim x As String = CType(sender, mseLabel).Text.ToLower
            Dim _isOn As Boolean = False

            _isOn = (x = _isOn.ToString.ToLower)
            y.Text = _isOn.ToString
            ' Shown even while loading, unlike the TextChanged path, because a click is always a
            ' user edit.
            button_save.Visible = True

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Boolean_Value_TextChanged(sender As Object, e As EventArgs) Handles lbl_class_smwi.TextChanged, lbl_class_ski.TextChanged
        Try
            ' Green glow for "true" and red for anything else, so any text other than "true" shows
            ' as off.
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If
            If _loading = False Then button_save.Visible = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hides the on-screen keyboard and stops the pulse on the old key while a new key is being
    ''' captured.
    ''' </summary>
    Private Sub key_Capture_Start(ByVal sender As mse_control_keylabel) Handles lbl_class_key.Capture_Start
        Try
            With DirectCast(Me.Parent, mse_main_Configure_BF3)
                .Mse_control_Keyboard1.Visible = False
                .Mse_control_Keyboard1.unPulseKey(_hk)
            End With
        Catch ex As Exception

        End Try
    End Sub


    Private Sub key_Capture_End(ByVal sender As mse_control_keylabel) Handles lbl_class_key.Capture_End
        Try
            With DirectCast(Me.Parent, mse_main_Configure_BF3)
                .Mse_control_Keyboard1.Visible = True
                ' Clearing _hover lets the next MouseEnter look up and pulse the newly chosen key.
                _hover = False
            End With
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Saves straight away when the key changes, without waiting for Save. Unlike SaveClass, it
    ''' does not reload the parent's profiles, only the keyboard.
    ''' </summary>
    Private Sub Key_Changed(_key As System.Windows.Forms.Keys) Handles lbl_class_key.Key_Changed
        Dim _wsService As MseService.WebServiceSoapClient = Nothing
        Try
            If _loading = False Then

                _selectedProfile.Class_Color = lbl_class_color.numericValue
                _selectedProfile.Class_Key = lbl_class_key.key
                _selectedProfile.Class_SKI = lbl_class_ski.Text
                _selectedProfile.Class_SMWI = lbl_class_smwi.Text
                _selectedProfile.Class_Color_ON = lbl_class_color._stateON
                _wsService = New MseService.WebServiceSoapClient
                If _wsService.UpdatemseBF3Profile(DirectCast(Me.ParentForm, mse_Main_1024).clientUser, _selectedProfile) = True Then
                    button_save.Visible = False
                    button_save.Text = _saveText
                    DirectCast(Me.Parent, mse_main_Configure_BF3).LoadKeyboardControl()
                    DirectCast(Me.Parent, mse_main_Configure_BF3).Mse_control_Keyboard1.PlayAnimationShowKeys()
                Else
                    button_save.Visible = True
                    button_save.Text = "ERROR"
                End If
                _wsService.Close()
            End If
        Catch ex As Exception
            If _wsService IsNot Nothing Then _wsService.Abort()
            button_save.Visible = True
            button_save.Text = "ERROR"
        End Try
    End Sub

    Private Sub lbl_class_color_Value_Changed(sender As mse_small_colorpicker) Handles lbl_class_color.Value_Changed

    End Sub
End Class
