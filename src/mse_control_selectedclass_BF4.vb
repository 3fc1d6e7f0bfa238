Imports System.Drawing.Drawing2D
Imports System.Reflection
Imports System.Security.Policy
Imports DORMELIO.Additional
Imports Mse_LocalDB.AudioProvider
Imports Mse_LocalDB

''' <summary>
''' Shows one class's settings from a profile and writes changes back through the web service. The
''' parent assigns selectedclass and selectedProfile before Load, then calls InitClientValues to
''' load the skin images. Load runs LoadClass, which fills the child controls while _loading
''' suppresses the change handlers. Edits reveal button_save, and SaveClass sends all five values. A
''' key change in Key_Changed saves at once. Mouse enter and leave pulse and unpulse the bound key
''' on the parent's keyboard view. The code expects the parent to be mse_main_Configure_BF4 and the
''' form to be mse_Main_1024, because it casts to both.
''' </summary>
Public Class mse_control_selectedclass_BF4

    ''' <summary>
    ''' The coloured class icon and its grayscale copy, built by SetClassImage; OnPaint draws the
    ''' grayscale pair when the control is disabled.
    ''' </summary>
    Private _mse_class_Image As Image = Nothing
    Private _mse_class_ImageBW As Image = Nothing
    Private _mse_class_Image_Shadow As Image = Nothing
    Private _mse_class_Image_ShadowBW As Image = Nothing
    ''' <summary>
    ''' Top-left point where both the class icon and its shadow are drawn.
    ''' </summary>
    Private _mse_class_point As Point = New Point(76, 4)

    ''' <summary>
    ''' Skin images set by SetSkinImages; OnPaint sizes its whole drawing rectangle from
    ''' _mse_control_Background, so painting does nothing until that is loaded.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing

    ''' <summary>
    ''' Selects which shadow OnPaint draws: the coloured one when True, the black one otherwise.
    ''' </summary>
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' The corner images are never assigned in this class, and OnPaint needs all four. A missing
    ''' one throws inside the Try, so the corners and class icon after it are not drawn.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Corners sit 6 pixels in from the left and top edges and 14 pixels in from the right and
    ''' bottom edges.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14


    ' extra standaard shadow voor controls
    Private Const CS_DROPSHADOW = &H20000
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORs one extra extended-style bit into the base parameters, so the styles the base
            ' class already set are kept.
            cp.ExStyle = cp.ExStyle Or 33554432
            Return cp
        End Get
    End Property


    Public Sub New()
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        ' Only makes the control transparent and hides the save button; the skin and class data
        ' are loaded later, by InitClientValues and Load.
        Init_mse_control_classes()
    End Sub
    Private _saveText As String = ""
    Private Sub Init_mse_control_classes()
        Try
            Me.BackColor = Color.Transparent
            _saveText = button_save.Text
            button_save.Visible = False
        Catch ex As Exception

        End Try
    End Sub

    ' methode voor skin te linken met controls en connectie tot server.
    Private Sub SetSkinImages()
        Try
            Dim skin_provider As New mse_SkinProvider
            Dim filteropacity = New OpacityFilter
            filteropacity.opacityvalue = 0.2

            ' opvragen background
            _mse_control_Background = skin_provider.GetBackGround(mse_BackGround.bg_selected_class)
            _mse_control_ShadowBlack = skin_provider.GetSkinSelectedClassShadowBlack
            ' The coloured shadow takes the user's light colour from the first settings entry of
            ' the main form's user, then is faded by the 0.2 opacity filter.
            _mse_control_ShadowColor = filteropacity.ExecuteFilter(skin_provider.GetSkinSelectedClassShadowColor(DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))

            filteropacity.Dispose()
            filteropacity = Nothing
            skin_provider.Dispose()
            skin_provider = Nothing
            ' Repaints now that the images exist; until then OnPaint stops at the background size.
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' The rectangle follows the background image size, not the control size, so corner
            ' positions depend on the image. Example: with a 285-wide background and a 20-wide
            ' top-right corner, that corner's X is 285 − 20 − 14 = 251.
            Dim rect = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            ' The shadow is drawn first so that the background image lies over it.
            If _mse_lightON Then g.DrawImage(_mse_control_ShadowColor, rect) Else g.DrawImage(_mse_control_ShadowBlack, rect)


            g.DrawImage(_mse_control_Background, rect)

            g.DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _mse_TopLeft_Corner.Width, _mse_TopLeft_Corner.Height)
            g.DrawImage(_mse_TopRight_Corner, rect.Right - _mse_TopRight_Corner.Width - _marginCorner_large, rect.Top + _marginCorner_small, _mse_TopRight_Corner.Width, _mse_TopRight_Corner.Height)
            g.DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _mse_BottomLeft_Corner.Height - _marginCorner_large, _mse_BottomLeft_Corner.Width, _mse_BottomLeft_Corner.Height)
            g.DrawImage(_mse_BottomRight_Corner, rect.Right - _mse_BottomRight_Corner.Width - _marginCorner_large, rect.Bottom - _mse_BottomRight_Corner.Height - _marginCorner_large, _mse_BottomRight_Corner.Width, _mse_BottomRight_Corner.Height)


            ' The class icon is drawn last, above the corners, and only after SetClassImage has
            ' produced it.
            If _mse_class_Image IsNot Nothing Then
                If Enabled = True Then
                    g.DrawImage(_mse_class_Image_Shadow, _mse_class_point.X, _mse_class_point.Y)
                    g.DrawImage(_mse_class_Image, _mse_class_point.X, _mse_class_point.Y)
                Else
                    g.DrawImage(_mse_class_Image_ShadowBW, _mse_class_point.X, _mse_class_point.Y)
                    g.DrawImage(_mse_class_ImageBW, _mse_class_point.X, _mse_class_point.Y)
                End If
            End If
        Catch ex As Exception

        Finally
            ' Runs in Finally so the base painting still happens when a skin image is missing and
            ' drawing throws.
            MyBase.OnPaint(e)
        End Try
    End Sub
    ''' <summary>
    ''' Entry point for loading the skin images; call it once the control has a ParentForm, because
    ''' SetSkinImages reads user settings from it.
    ''' </summary>
    Public Sub InitClientValues()
        ' hier doen aanpassingen aan gui

        Try
            SetSkinImages()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetClassImage()
        Try
            Dim skin_provider As New mse_SkinProvider
            Dim filterbw = New BlackWhiteFilter
            Dim sizeimg = New Size(28, 28)
            ' The shadow is 2 pixels larger than the 28-pixel icon and shares its top-left point,
            ' so it shows 2 pixels past the icon's right and bottom edges.
            Dim sizeimgshadow = New Size(30, 30)

            ' Needs _selectedclass to be set; otherwise the exception is swallowed and OnPaint
            ' skips the icon.
            _mse_class_Image = skin_provider.GetClassImage(_selectedclass.mse_image, sizeimg)
            _mse_class_ImageBW = filterbw.MakeGrayscale(_mse_class_Image)

            _mse_class_Image_Shadow = skin_provider.GetClassImageShadow(_selectedclass.mse_image, DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor, sizeimgshadow)
            _mse_class_Image_ShadowBW = filterbw.MakeGrayscale(_mse_class_Image_Shadow)

            filterbw.Dispose()
            skin_provider.Dispose()
            filterbw = Nothing
            skin_provider = Nothing
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Must be set before Load, because LoadClass reads from it and both save paths write the
    ''' edited values back into this same object.
    ''' </summary>
    Private _selectedProfile As MseService.mseBF4ProfileDto
    Public Property selectedProfile() As MseService.mseBF4ProfileDto
        Get
            Return _selectedProfile
        End Get
        Set(ByVal value As MseService.mseBF4ProfileDto)
            _selectedProfile = value
        End Set
    End Property
    Private _selectedclass As MseService.mseBF4ClassDto
    Public Property selectedclass() As MseService.mseBF4ClassDto
        Get
            Return _selectedclass
        End Get
        Set(ByVal value As MseService.mseBF4ClassDto)
            _selectedclass = value
        End Set
    End Property

    Private Sub mse_control_classes_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so it is set on each direct child through
            ' reflection. Nested controls are not reached.
            Dim doubleBufferPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
            For Each oControl As Control In Me.Controls
                Try
                    doubleBufferPropertyInfo.SetValue(oControl, True, Nothing)
                Catch ex As Exception

                End Try
            Next

            LoadClass()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' True while LoadClass pushes profile values into the controls. Those assignments raise the
    ''' change events, and this flag keeps them from showing the save button or starting an
    ''' automatic save.
    ''' </summary>
    Private _loading As Boolean = False
    Sub LoadClass()
        Try
            _loading = True
            SetClassImage()

            lbl_class_name.Text = _selectedclass.Class_Name

            lbl_class_key.key = _selectedProfile.Class_Key
            lbl_class_color.numericValue = _selectedProfile.Class_Color
            lbl_class_color._stateON = _selectedProfile.Class_Color_ON
            ' Called after both the numeric value and _stateON are assigned, so the picker applies
            ' the profile's pair together.
            lbl_class_color.CheckStateON()

            lbl_class_ski.Text = _selectedProfile.Class_SKI.ToString
            lbl_class_smwi.Text = _selectedProfile.Class_SMWI.ToString

            Me.Invalidate()
            _loading = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_class_color_Value_Changed() Handles lbl_class_color.Value_Changed
        Try
            ' A colour change from the user shows the save button. During LoadClass the flag hides
            ' it.
            If _loading = False Then
                button_save.Text = _saveText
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
    Private Sub SaveClass()
        Dim service As MseService.WebServiceSoapClient = Nothing
        Try
            ' Copies all five editable values from the controls into the profile before sending
            ' it, so the server receives the whole current state of the panel.
            _selectedProfile.Class_Color = lbl_class_color.numericValue
            _selectedProfile.Class_Key = lbl_class_key.key
            _selectedProfile.Class_SKI = lbl_class_ski.Text
            _selectedProfile.Class_SMWI = lbl_class_smwi.Text
            _selectedProfile.Class_Color_ON = lbl_class_color._stateON

            service = New MseService.WebServiceSoapClient
            ' On success the parent reloads the profiles and the keyboard view, then replays the
            ' key animation so the new binding shows. On failure the button stays visible and
            ' reads ERROR.
            If service.UpdatemseBF4Profile(DirectCast(ParentForm, mse_Main_1024).clientUser, _selectedProfile) = True Then
                button_save.Visible = False
                DirectCast(Parent, mse_main_Configure_BF4).LoadProfiles()
                DirectCast(Parent, mse_main_Configure_BF4).LoadKeyboardControl()
                DirectCast(Parent, mse_main_Configure_BF4).Mse_control_Keyboard1.PlayAnimationShowKeys()
            Else
                'error update
                button_save.Visible = True
                button_save.Text = "ERROR"
            End If
            service.Close()

        Catch ex As Exception
            If service IsNot Nothing Then service.Abort()
            button_save.Visible = True
            button_save.Text = "ERROR"
        End Try
    End Sub
    Private _hk As mseKeyboard_Key = Nothing
    Private _hover As Boolean = False
    Private Sub mse_control_selectedclass_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' MouseEnter can fire again without a matching leave, so the _hover flag keeps the key
            ' from being pulsed twice.
            If _hover = True Then Exit Sub
            _hover = True
            With DirectCast(Parent, mse_main_Configure_BF4).Mse_control_Keyboard1
                ' Finds the first highlighted key whose code matches the bound key. If none
                ' matches, _hk is Nothing and that is what gets pulsed.
                _hk = .HighLightedKey.Where(Function(c) c.msekeyCode = _selectedProfile.Class_Key).FirstOrDefault
                .PulseKey(_hk)

                If DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Sound.PlayResource("hover", False)
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_selectedclass_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child label. If the cursor is
            ' still inside the panel, the pulse is kept.
            If DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            If _hk IsNot Nothing Then
                With DirectCast(Parent, mse_main_Configure_BF4).Mse_control_Keyboard1
                    .unPulseKey(_hk)
                End With
            End If
        Catch ex As Exception

        End Try
    End Sub

  
    ''' <summary>
    ''' Despite its name, this only plays the hover sound for the save button and the two toggle
    ''' labels.
    ''' </summary>
    Private Sub lbl_class_key_MouseEnter(sender As Object, e As EventArgs) Handles button_save.MouseEnter, lbl_class_ski.MouseEnter, lbl_class_smwi.MouseEnter
        Try
            If DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Sound.PlayResource("hover", False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Push_value_Click(sender As Object, e As EventArgs) Handles lbl_class_smwi.Click, lbl_class_ski.Click
        Try
            If DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Sound.PlayResource("click", False)
            Dim obj = DirectCast(sender, mseLabel)
            ' Toggles the text. It becomes "True" only when the text is "false" in any case; any
            ' other text becomes "False". For example, "true" becomes "False" and "FALSE" becomes
            ' "True".
            obj.Text = (CType(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString
            button_save.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Colours each toggle label green for "true" and red for anything else; during LoadClass it
    ''' recolours without showing the save button.
    ''' </summary>
    Private Sub Boolean_Value_TextChanged(sender As Object, e As EventArgs) Handles lbl_class_smwi.TextChanged, lbl_class_ski.TextChanged
        Try
            If DirectCast(sender, mseLabel).Text.ToLower = "true" Then
                DirectCast(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                DirectCast(sender, mseLabel).GlowColor = Color.DarkRed
            End If
            If _loading = False Then
                button_save.Text = _saveText
                button_save.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub key_Capture_Start(sender As mse_control_keylabel) Handles lbl_class_key.Capture_Start
        Try
            With DirectCast(Parent, mse_main_Configure_BF4)
                ' The keyboard view is hidden while a new key is captured, and the pulse on the
                ' previous key is stopped.
                .Mse_control_Keyboard1.Visible = False
                .Mse_control_Keyboard1.unPulseKey(_hk)
            End With
        Catch ex As Exception

        End Try

    End Sub
    Private Sub key_Capture_End(sender As mse_control_keylabel) Handles lbl_class_key.Capture_End
        Try
            With DirectCast(Parent, mse_main_Configure_BF4)
                .Mse_control_Keyboard1.Visible = True
                ' Clears _hover so that the next MouseEnter pulses the newly bound key.
                _hover = False
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A key change is saved at once instead of waiting for the save button. This path copies every
    ''' field but does not call LoadProfiles, unlike SaveClass.
    ''' </summary>
    Private Sub Key_Changed(_key As Keys) Handles lbl_class_key.Key_Changed
        Dim service As MseService.WebServiceSoapClient = Nothing
        Try
            If Not _loading Then
                _selectedProfile.Class_Color = lbl_class_color.numericValue
                _selectedProfile.Class_Key = lbl_class_key.key
                _selectedProfile.Class_SKI = lbl_class_ski.Text
                _selectedProfile.Class_SMWI = lbl_class_smwi.Text
                _selectedProfile.Class_Color_ON = lbl_class_color._stateON

                service = New MseService.WebServiceSoapClient
                If service.UpdatemseBF4Profile(DirectCast(ParentForm, mse_Main_1024).clientUser, _selectedProfile) = True Then
                    button_save.Visible = False
                    DirectCast(Parent, mse_main_Configure_BF4).LoadKeyboardControl()

                    DirectCast(Parent, mse_main_Configure_BF4).Mse_control_Keyboard1.PlayAnimationShowKeys()
                Else
                    'error update
                    button_save.Visible = True
                    button_save.Text = "ERROR"
                End If
                service.Close()
            End If
        Catch ex As Exception
            If service IsNot Nothing Then service.Abort()
            button_save.Visible = True
            button_save.Text = "ERROR"
        End Try
    End Sub

    Private Sub lbl_class_color_Value_Changed(sender As mse_small_colorpicker) Handles lbl_class_color.Value_Changed

    End Sub
End Class
