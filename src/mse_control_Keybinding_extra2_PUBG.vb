Imports System.Drawing.Drawing2D
Public Class mse_control_Keybinding_extra2_PUBG

    Public Event value_changed(sender As mse_small_colorpicker)
    Public Event Key_Changed(_key As System.Windows.Forms.Keys)
    Public Event Capture_Start(sender As mse_control_keylabel)
    Public Event Capture_End(sender As mse_control_keylabel)

    ''' <summary>
    ''' Sets the WS_EX_COMPOSITED extended style (&amp;H2000000), so Windows paints this control and
    ''' all its children bottom-to-top in one double-buffered pass, which keeps the glow labels and
    ''' pickers from flickering over the custom background.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = (cp.ExStyle Or &H2000000)
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Only the parent-independent setup happens here. Skin images and saved values need ParentForm
    ''' and Parent, which are Nothing until the control is placed, so those are loaded later through
    ''' InitClientValues.
    ''' </summary>
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        UpdateStyles()
        Init_mse_control()

    End Sub

    ''' <summary>
    ''' These are filled by SetSkinImages. The background image's size, not the control's size, sets
    ''' the rectangle that OnPaint draws into.
    ''' </summary>
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing

    ''' <summary>
    ''' The corner images are public and are not assigned in this class, so the owner must set them
    ''' before painting, or the corner drawing fails.
    ''' </summary>
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 20
    Dim _cornerHeight As Integer = 20

    ''' <summary>
    ''' While True, the child controls' change and capture events are not forwarded, so values
    ''' written by LoadKeyBinding_extra2 are not reported as user edits.
    ''' </summary>
    Dim _loading As Boolean = False
    ''' <summary>
    ''' This picks the coloured shadow (True) or the black one (False) in OnPaint.
    ''' </summary>
    Dim _hover As Boolean = False

    Private Const CS_DROPSHADOW As Integer = &H20000

    Private Sub Init_mse_control()
        Try

            ' This replaces the designer's ControlDarkDark so the painted skin shows through.
            Me.BackColor = Color.Transparent


        Catch ex As Exception

        End Try
    End Sub
    Private Sub SetSkinImages()
        Try
            Dim Provider As New Mse_LocalDB.mse_SkinProvider()
            Dim opacyFiltter As New Mse_LocalDB.OpacityFilter()
            opacyFiltter.opacityvalue = 0.2
            _mse_control_Background = Provider.GetBackGround(Mse_LocalDB.mse_BackGround.window_Background_dark)
            _mse_control_ShadowBlack = Provider.GetSkinextra2ShadowBlack()
            ' The hover shadow is tinted with the user's Skin_LightColor and then faded by the 0.2
            ' opacity filter. The cast requires the hosting form to be mse_Main_1024.
            _mse_control_ShadowColor = opacyFiltter.ExecuteFilter(Provider.GetSkinextra2ShadowColor(DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Skin_LightColor))
            opacyFiltter.Dispose()
            opacyFiltter = Nothing
            Provider.Dispose()
            Provider = Nothing
            Invalidate()
        Catch ex As Exception

        End Try

    End Sub

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim theGraphics As Graphics = e.Graphics
            theGraphics.SmoothingMode = SmoothingMode.HighQuality
            theGraphics.CompositingQuality = CompositingQuality.HighSpeed
            ' The rectangle starts at the origin and takes the background image's size. Shadow and
            ' background are drawn into it, and the corners are inset from its edges. For a
            ' 425×250 image, the top-right corner lands at x = 425−20−14 = 391, y = 6, and the
            ' bottom-left at x = 6, y = 250−20−14 = 216.
            Dim DisplayRectangle As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            If _hover Then
                theGraphics.DrawImage(_mse_control_ShadowColor, DisplayRectangle)
            Else
                theGraphics.DrawImage(_mse_control_ShadowBlack, DisplayRectangle)
            End If

            ' The background is drawn after the shadow so it sits on top of it.
            theGraphics.DrawImage(_mse_control_Background, DisplayRectangle)

            theGraphics.DrawImage(_mse_TopLeft_Corner, DisplayRectangle.Left + _marginCorner_small, DisplayRectangle.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            theGraphics.DrawImage(_mse_TopRight_Corner, DisplayRectangle.Right - _cornerWidth - _marginCorner_large, DisplayRectangle.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            theGraphics.DrawImage(_mse_BottomLeft_Corner, DisplayRectangle.Left + _marginCorner_small, DisplayRectangle.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            theGraphics.DrawImage(_mse_BottomRight_Corner, DisplayRectangle.Right - _cornerWidth - _marginCorner_large, DisplayRectangle.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
        Catch
        Finally
            ' Any missing image throws into the empty Catch and skips the rest of the drawing, but
            ' the base OnPaint still runs here.
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' The owner calls this once the control is parented. It loads the skin first, then the saved
    ''' bindings.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadKeyBinding_extra2()
            Invalidate()
        Catch ex As Exception

        End Try

    End Sub

    Public Sub LoadKeyBinding_extra2()
        Try
            _loading = True
            ' The settings come from the direct Parent, which must be an
            ' mse_submain_KeySubMacro_PUBG.
            Dim _pubgSettings As MseService.msePUBGUserOptionDto = DirectCast(Parent, mse_submain_KeySubMacro_PUBG)._msePUBGUserOptions
            keyboardfire_color.numericValue = _pubgSettings.Keyboard_FireButton_Color
            keyboardfire_color._stateON = _pubgSettings.Keyboard_FireButton_Color_ON
            ' CheckStateON is called after _stateON is set so the picker shows the loaded on/off
            ' state.
            keyboardfire_color.CheckStateON()
            keyboardfire_key.key = _pubgSettings.Keyboard_FireButton_Key
            ' The mouse fire key is not stored in the settings. It is derived from the first
            ' device's handedness: left-handed gives LButton, otherwise RButton. That key label is
            ' read-only.
            If DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserDevices(0).Mouse_isLeftHandled Then
                mousefire_key.key = System.Windows.Forms.Keys.LButton
            Else
                mousefire_key.key = System.Windows.Forms.Keys.RButton
            End If

            onekeystart_color.numericValue = _pubgSettings.Macro_OneKeyStart_Color
            onekeystart_color._stateON = _pubgSettings.Macro_OneKeyStart_Color_ON
            onekeystart_color.CheckStateON()

            onekeystart_key.key = _pubgSettings.Macro_OneKeyStart_Key
        Catch ex As Exception

        Finally
            _loading = False
        End Try

    End Sub

    ''' <summary>
    ''' Capture start and end are handled only for the two editable keys. They are re-raised with
    ''' the same sender so the owner knows which key is capturing.
    ''' </summary>
    Private Sub keylabel_Capture_Start(sender As mse_control_keylabel) Handles onekeystart_key.Capture_Start, keyboardfire_key.Capture_Start
        Try
            If Not _loading Then
                RaiseEvent Capture_Start(sender)
            End If
            Invalidate()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub keylabel_Capture_End(sender As mse_control_keylabel) Handles onekeystart_key.Capture_End, keyboardfire_key.Capture_End
        Try
            If Not _loading Then
                RaiseEvent Capture_End(sender)
            End If
            ' Ending a capture clears the hover shadow.
            _hover = False
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub control_Key_Changed(_key As Keys) Handles onekeystart_key.Key_Changed, keyboardfire_key.Key_Changed
        Try
            ' Only the new key is forwarded, not which control changed it.
            If Not _loading Then RaiseEvent Key_Changed(_key)
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_clickAll_Click(sender As Object, e As EventArgs) Handles lbl_clickAll.Click
        Try
            ' Applying the colour takes two clicks. The first switches the text to a prompt, and
            ' the second, while the prompt is showing, does the copy. Leaving the label resets the
            ' text, which cancels the prompt.
            If lbl_clickAll.Text.ToUpper = "CLICK TO ALL" Then
                lbl_clickAll.Text = "ARE YOU SURE?"
            ElseIf lbl_clickAll.Text.ToUpper = "ARE YOU SURE?" Then

                ' This copies all_color's value and on-state to every control directly in Controls
                ' whose exact type is mse_small_colorpicker, including the disabled
                ' mousefire_color and all_color itself.
                For Each ctrl In Me.Controls
                    If ctrl.GetType Is GetType(mse_small_colorpicker) Then
                        If ctrl IsNot sender Then
                            DirectCast(ctrl, mse_small_colorpicker).numericValue = all_color.numericValue
                            DirectCast(ctrl, mse_small_colorpicker)._stateON = all_color._stateON
                            DirectCast(ctrl, mse_small_colorpicker).CheckStateON()
                        End If
                    End If
                Next
                lbl_clickAll.Text = "CLICK TO ALL"
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_clickAll_MouseLeave(sender As Object, e As EventArgs) Handles lbl_clickAll.MouseLeave
        Try
            lbl_clickAll.Text = "CLICK TO ALL"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try
            If Not _hover Then
                _hover = True
                If DirectCast(ParentForm, mse_Main_1024).clientUser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child control. This check keeps
            ' the hover shadow on while the cursor is still inside the panel's area.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub color_value_changed(sender As mse_small_colorpicker) Handles onekeystart_color.Value_Changed, keyboardfire_color.Value_Changed
        Try
            ' Only the keyboard fire and one-key-start pickers are forwarded. Changes to
            ' mousefire_color and all_color are never reported.
            If Not _loading Then RaiseEvent value_changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_extra2_PUBG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Dim _dbProp As System.Reflection.PropertyInfo
            ' DoubleBuffered is protected on Control, so reflection is used to switch it on for
            ' each direct child. A failure on one child is swallowed and the loop moves on to the
            ' next.
            _dbProp = GetType(System.Windows.Forms.Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                Try
                    _dbProp.SetValue(c, True, Nothing)
                Catch

                End Try
            Next

        Catch

        End Try
    End Sub
End Class
