Imports Mse_LocalDB
Imports Mse_LocalDB.mse_SkinProvider
Imports System.Resources
Imports Mse_LocalDB.AudioProvider

''' <summary>
''' Displays a game profile's options as clickable labels whose text is "true"/"false" or a
''' light-effect name, and reports each user change through Value_Changed, with the clicked label as
''' sender. The host must set _clientuser, _localUserOptions and the four corner images, then call
''' InitClientValues, which loads the skin images before filling the labels from the options. Clicks
''' rewrite a label's text, and Push_TextChanged recolours its glow from that text. OnPaint draws a
''' shadow (coloured while hovered, black otherwise), then the background, then the four corners.
''' Every handler swallows its exceptions, so a missing user or image silently skips that step.
''' </summary>
Public Class mse_control_UserOptions_BF1

    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing

    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corners sit 6 pixels in from the left and top edges but 14 from the right and bottom, and
    ''' each corner is drawn at 20 by 20.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 20
    Dim _cornerHeight As Integer = 20

    Private Const CS_DROPSHADOW As Integer = &H20000

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim CP As CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED, so Windows paints this control and its child labels bottom to
            ' top with double buffering.
            CP.ExStyle = CP.ExStyle Or &H2000000
            Return CP
        End Get
    End Property

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control()
    End Sub


#Region "GENERAL"
    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub

    Public _localUserOptions As MseService.mseBF1UserOptionDto
    Public _clientuser As MseService.mseUserDto

    ''' <summary>
    ''' Cycles Flash_1K to Flash_AK to Pulse_1K to Pulse_AK and back to Flash_1K. Text that names
    ''' none of these, such as the designer's "Pulse", is left as it is, but Value_Changed is still
    ''' raised.
    ''' </summary>
    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click
        Try
            ' The sound check runs first, so if _clientuser or its first settings entry is
            ' missing, the exception ends the click before the text changes.
            If _clientuser.mseUserSettings(0).Sound_Interface Then PlayResource("click")
            Select Case effect_type.Text
                Case mse_LightEffects.Flash_1K.ToString
                    effect_type.Text = mse_LightEffects.Flash_AK.ToString
                Case mse_LightEffects.Flash_AK.ToString
                    effect_type.Text = mse_LightEffects.Pulse_1K.ToString
                Case mse_LightEffects.Pulse_1K.ToString
                    effect_type.Text = mse_LightEffects.Pulse_AK.ToString
                Case mse_LightEffects.Pulse_AK.ToString
                    effect_type.Text = mse_LightEffects.Flash_1K.ToString
            End Select
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetSkinImages()
        Try
            Dim mse_Skin As New mse_SkinProvider
            Dim OpacityFilter As New Mse_LocalDB.OpacityFilter
            OpacityFilter.opacityvalue = 0.2
            _mse_control_Background = mse_Skin.GetBackGround(mse_BackGround.submain)
            _mse_control_ShadowBlack = mse_Skin.GetSkinextra2ShadowBlack
            ' The coloured shadow is built from the user's Skin_LightColor and run through the
            ' filter at opacity 0.2. The providers are disposed, but the images they returned are
            ' kept for painting.
            _mse_control_ShadowColor = OpacityFilter.ExecuteFilter(mse_Skin.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))
            OpacityFilter.Dispose()
            OpacityFilter = Nothing
            mse_Skin.Dispose()
            mse_Skin = Nothing
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub


    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Try
            Try
                With e.Graphics
                    .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed


                    ' The drawing area is the background image's size, not the control's. If
                    ' SetSkinImages failed, the background is Nothing, this line throws, and only
                    ' the base paint runs.
                    Dim rec As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
                    If _hover Then
                        .DrawImage(_mse_control_ShadowColor, rec)
                    Else
                        .DrawImage(_mse_control_ShadowBlack, rec)
                    End If

                    .DrawImage(_mse_control_Background, rec)

                    'corners
                    .DrawImage(_mse_TopLeft_Corner, rec.Left + _marginCorner_small, rec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                    ' Example: with a 425-pixel-wide background, the top-right corner is drawn at
                    ' x = 425 - 20 - 14 = 391. With a height of 250, both bottom corners are at y
                    ' = 250 - 20 - 14 = 216.
                    .DrawImage(_mse_TopRight_Corner, rec.Right - _cornerWidth - _marginCorner_large, rec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                    .DrawImage(_mse_BottomLeft_Corner, rec.Left + _marginCorner_small, rec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                    .DrawImage(_mse_BottomRight_Corner, rec.Right - _cornerWidth - _marginCorner_large, rec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)


                End With
            Catch ex As Exception

            End Try
        Finally
            ' Runs even when drawing throws, so the Paint event is still raised.
            MyBase.OnPaint(e)
        End Try
    End Sub
#End Region

    Public Sub InitClientValues()
        Try
            ' Skin loading reads _clientuser and option loading reads _localUserOptions, so both
            ' must be set before this call.
            SetSkinImages()
            LoadUserOptions()
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Dim _loading As Boolean = False
    Public Sub LoadUserOptions()
        Try
            _loading = True
            ' Booleans are lowercased to "true"/"false", which Push_TextChanged turns into a green
            ' or red glow.
            oks_enabled.Text = _localUserOptions.Macro_OneKeyStart_Enabled.ToString.ToLower
            okn_Enabled.Text = _localUserOptions.Macro_OneKeyNormal.ToString.ToLower
            oka_Enabled.Text = _localUserOptions.Macro_OneKeyAutoburst.ToString.ToLower
            getPrimary.Text = _localUserOptions.Macro_GetPrimary.ToString.ToLower
            getSecondary.Text = _localUserOptions.Macro_GetSecondary.ToString.ToLower

            light_enabled.Text = _localUserOptions.LightEffect_OneStart_Enable.ToString.ToLower
            ' The stored number is cast to mse_LightEffects and named, which matches the cases in
            ' effect_type_Click. A number with no enum member yields digits, and clicking leaves
            ' those unchanged.
            effect_type.Text = CType(_localUserOptions.LightEffect_OneStart_Type, mse_LightEffects).ToString
            shoot_the_thrill.Text = _localUserOptions.LighEffect_ShootTheThrill_Enabled.ToString.ToLower
        Catch ex As Exception

        Finally
            ' Cleared even if an earlier line throws, so later clicks still raise Value_Changed.
            _loading = False
        End Try
    End Sub

    Dim _hover As Boolean = False
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If Not _hover Then
                _hover = True
                If _clientuser.mseUserSettings(0).Sound_Interface Then PlayResource("hover")
                Invalidate()
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child label, so hover is kept
            ' while the cursor is still inside the control.
            If DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then Exit Sub
            _hover = False
            Invalidate()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub Push_MouseEnter(sender As Object, e As EventArgs) _
        Handles oks_enabled.MouseEnter, getPrimary.MouseEnter, getSecondary.MouseEnter, okn_Enabled.MouseEnter, oka_Enabled.MouseEnter, light_enabled.MouseEnter, _
            shoot_the_thrill.MouseEnter, effect_type.MouseEnter
        Try
            ' Plays the hover sound on every option label, including effect_type.
            If _clientuser.mseUserSettings(0).Sound_Interface Then PlayResource("hover")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Push_TextChanged(sender As Object, e As EventArgs) _
        Handles oks_enabled.TextChanged, getPrimary.TextChanged, getSecondary.TextChanged, okn_Enabled.TextChanged, oka_Enabled.TextChanged, light_enabled.TextChanged, _
             shoot_the_thrill.TextChanged
        Try
            ' Only "true", in any case, gives green. Any other text, including an effect name,
            ' gives red. effect_type is not wired here, so its glow stays as the designer set it.
            If DirectCast(sender, mseLabel).Text.ToLower = True.ToString.ToLower Then
                DirectCast(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                DirectCast(sender, mseLabel).GlowColor = Color.DarkRed
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Push_Click(sender As Object, e As EventArgs) _
        Handles oks_enabled.Click, okn_Enabled.Click, oka_Enabled.Click, light_enabled.Click, shoot_the_thrill.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then PlayResource("click")
            Dim s = DirectCast(sender, mseLabel)
            Dim t = DirectCast(sender, mseLabel).Text.ToLower
            Dim value = False


            ' value becomes True only when the text is "false", so "false" flips to "True" and any
            ' other text becomes "False". The new text is capitalised, which the case-insensitive
            ' checks elsewhere accept.
            value = (t = value.ToString.ToLower)
            s.Text = value.ToString
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try

    End Sub
    Private Sub getSecondary_Click(sender As Object, e As EventArgs) Handles getSecondary.Click

        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then PlayResource("click")
            ' The Boolean result is converted to "True" or "False". Primary is then set to the
            ' opposite, so after the click exactly one of the two reads true. Example: secondary
            ' "false" becomes "True" and primary becomes "False".
            getSecondary.Text = (getSecondary.Text.ToLower = False.ToString.ToLower)
            getPrimary.Text = (getSecondary.Text.ToLower = False.ToString.ToLower)
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub getPrimary_Click(sender As Object, e As EventArgs) Handles getPrimary.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then PlayResource("click")
            ' Mirror of getSecondary_Click: primary flips and secondary takes the opposite value.
            getPrimary.Text = (getPrimary.Text.ToLower = False.ToString.ToLower)
            getSecondary.Text = (getPrimary.Text.ToLower = False.ToString.ToLower)

            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_UserOptions_BF1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection is used to set it on each
            ' direct child. Each child has its own Try, so one failure does not stop the rest.
            Dim dbm = GetType(System.Windows.Forms.Control).GetProperty("DoubleBuffered",
                          System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)

            For Each ctl As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler ctl.MouseLeave, AddressOf mse_control_Keybinding_wasd_MouseLeave
                Try
                    dbm.SetValue(ctl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Raised only by user clicks that happen while _loading is False.
    ''' </summary>
    Public Event Value_Changed(ByVal sender As Object)
End Class
