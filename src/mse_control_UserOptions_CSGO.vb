Imports System.Drawing.Drawing2D
Imports Mse_LocalDB
Imports DORMELIO.MseService

''' <summary>
''' Shows one player's shooter-game options as clickable labels holding "true"/"false" or a
''' light-effect name, and raises Value_Changed whenever a click changes one. The host must set
''' _clientuser and _localUserOptions before calling InitClientValues, which builds the skin images
''' and then copies the stored options into the labels. Clicks flip or cycle label text, and a
''' shared TextChanged handler recolours each toggle's glow to match. OnPaint draws a black or
''' coloured shadow chosen by the _hover flag, then the background and the four corner images.
''' </summary>
Public Class mse_control_UserOptions_CSGO

#Region "Fields"
    Private Const CS_DROPSHADOW As Integer = &H20000
#End Region

#Region "Graphics attributes"
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            ' Copies the base parameters and ORs one extended window style flag into them, leaving
            ' the other style bits unchanged.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or 33554432
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Built by SetSkinImages; until InitClientValues runs they are Nothing, so OnPaint fails at
    ''' its first line and only the base painting happens.
    ''' </summary>
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' These corner images are never assigned here, so the host must set them; a Nothing corner
    ''' stops drawing at that corner, after the background is already drawn.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20
#End Region

#Region "Init MSE Control"
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control()

    End Sub

    Private Sub Init_mse_control()
        Try
            ' If the control's styles do not allow a transparent back colour, this assignment
            ' throws and the designer colour stays.
            Me.BackColor = System.Drawing.Color.Transparent
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "Clicks"
    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click
        Try
            ' An empty settings list or a Nothing _clientuser throws here, before the text
            ' changes, so the click does nothing.
            If _clientuser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)

            ' Cycles Flash_1K, Flash_AK, Pulse_1K, Pulse_AK, then back to Flash_1K; any other
            ' text, such as the designer's "Pulse", matches no case and stays, yet Value_Changed
            ' still fires.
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
            If _loading = False Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Graphics"
    Private Sub SetSkinImages()
        Try
            Dim _mseskins As New mse_SkinProvider
            ' The 0.2 opacity is applied only to the coloured hover shadow.
            Dim opacityFilter As New OpacityFilter With {.opacityvalue = 0.2}

            _mse_control_Background = _mseskins.GetBackGround(mse_BackGround.ToolBox)
            _mse_control_ShadowBlack = _mseskins.GetSkinextra2ShadowBlack
            ' The coloured shadow follows the user's Skin_LightColor, so a colour change shows
            ' only after SetSkinImages runs again.
            _mse_control_ShadowColor = opacityFilter.ExecuteFilter(_mseskins.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))

            opacityFilter.Dispose()
            opacityFilter = Nothing
            _mseskins.Dispose()
            _mseskins = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try


    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

            ' Every layer is sized from the background image, not the control, and drawn from the
            ' top-left origin.
            Dim _ctrlDrawArea As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            If _hover Then ' draw shadow
                g.DrawImage(_mse_control_ShadowColor, _ctrlDrawArea)
            Else
                g.DrawImage(_mse_control_ShadowBlack, _ctrlDrawArea)
            End If
            'draw layout background
            g.DrawImage(_mse_control_Background, _ctrlDrawArea)

            g.DrawImage(_mse_TopLeft_Corner, _ctrlDrawArea.Left + _marginCorner_small, _ctrlDrawArea.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            ' For a 425 by 250 background, the top-right corner lands at x = 425 - 20 - 14 = 391,
            ' y = 6, and the bottom corners at y = 250 - 20 - 14 = 216.
            g.DrawImage(_mse_TopRight_Corner, _ctrlDrawArea.Right - _cornerWidth - _marginCorner_large, _ctrlDrawArea.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, _ctrlDrawArea.Left + _marginCorner_small, _ctrlDrawArea.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, _ctrlDrawArea.Right - _cornerWidth - _marginCorner_large, _ctrlDrawArea.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)


        Catch ex As Exception

        Finally

            ' Runs even when drawing failed, so Paint handlers still fire.
            MyBase.OnPaint(e)
        End Try



    End Sub

    Public Sub InitClientValues()
        Try

            ' Images come first, so the Invalidate after loading paints with the new skin.
            SetSkinImages()
            LoadUserOptions()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadUserOptions()
        Try
            ' Setting Text here raises TextChanged, which recolours the glows, but not Click; if a
            ' line below throws, the Finally still clears _loading.
            _loading = True

            ' Lower-cased Boolean text matches what Push_TextChanged compares and what the click
            ' toggles parse.
            oks_enabled.Text = _localUserOptions.Macro_OneKeyStart_Enabled.ToString.ToLower
            okn_Enabled.Text = _localUserOptions.Macro_OneKeyNormal.ToString.ToLower
            oka_Enabled.Text = _localUserOptions.Macro_OneKeyAutoburst.ToString.ToLower
            getPrimary.Text = _localUserOptions.Macro_GetPrimary.ToString.ToLower
            getSecondary.Text = _localUserOptions.Macro_GetSecondary.ToString.ToLower


            light_enabled.Text = _localUserOptions.LightEffect_OneStart_Enable.ToString.ToLower
            ' The stored number is shown by its enum name; a number with no matching member shows
            ' as digits, which the effect cycle never matches.
            effect_type.Text = CType(_localUserOptions.LightEffect_OneStart_Type, mse_LightEffects).ToString
            shoot_the_thrill.Text = _localUserOptions.LighEffect_ShootTheThrill_Enabled.ToString.ToLower

        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

#End Region

#Region "Mechanics"

#Region "Mouse events - hover effect"
    Dim _hover As Boolean = False

    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try
            ' Returning from a child label raises MouseEnter again; this exit keeps the hover
            ' sound and redraw from repeating.
            If _hover Then Exit Sub
            _hover = True
            If _clientuser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try
            ' Moving onto a child label raises MouseLeave on the panel, so the glow is kept while
            ' the cursor is still inside it.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Exit Sub
            End If
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Push_MouseEnter(sender As Object, e As EventArgs) Handles light_enabled.MouseEnter, oka_Enabled.MouseEnter, okn_Enabled.MouseEnter, getPrimary.MouseEnter, oks_enabled.MouseEnter, effect_type.MouseEnter, shoot_the_thrill.MouseEnter, getSecondary.MouseEnter
        Try

            If _clientuser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("hover", False)

        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub Push_TextChanged(sender As Object, e As EventArgs) Handles light_enabled.TextChanged, oka_Enabled.TextChanged, okn_Enabled.TextChanged, getPrimary.TextChanged, oks_enabled.TextChanged, getSecondary.TextChanged, shoot_the_thrill.TextChanged
        Try
            ' Case-insensitive, so "True" from a click and "true" from loading both turn green;
            ' effect_type is not handled and keeps its magenta glow.
            If DirectCast(sender, mseLabel).Text.ToLower = "true" Then
                DirectCast(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                DirectCast(sender, mseLabel).GlowColor = Color.DarkRed
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Push_Click(sender As Object, e As EventArgs) Handles shoot_the_thrill.Click, oks_enabled.Click, okn_Enabled.Click, oka_Enabled.Click, light_enabled.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)
            ' Text that equals "false" in any case becomes "True"; every other text becomes
            ' "False".
            DirectCast(sender, mseLabel).Text = CBool(DirectCast(sender, mseLabel).Text.ToLower = (False.ToString.ToLower)).ToString
            If _loading = False Then RaiseEvent Value_Changed(sender)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub getSecondary_Click(sender As Object, e As EventArgs) Handles getSecondary.Click

        Try

            If _clientuser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)

            getSecondary.Text = (getSecondary.Text.ToLower = False.ToString.ToLower)
            ' Primary is set to the opposite of the new secondary value, so exactly one is "True":
            ' primary "true", secondary "false", click here, gives secondary "True", primary
            ' "False".
            getPrimary.Text = (getSecondary.Text.ToLower = False.ToString.ToLower)
            If _loading = False Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub getPrimary_Click(sender As Object, e As EventArgs) Handles getPrimary.Click

        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("click", False)

            getPrimary.Text = (getPrimary.Text.ToLower = False.ToString.ToLower)
            ' Mirrors getSecondary_Click, so clicking either weapon label keeps the pair mutually
            ' exclusive.
            getSecondary.Text = (getPrimary.Text.ToLower = False.ToString.ToLower)
            If _loading = False Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

#Region "Other"
    Public _localUserOptions As mseCSGOUserOptionDto
    ''' <summary>
    ''' Every handler reads mseUserSettings(0) from this, for sound and skin colour.
    ''' </summary>
    Public _clientuser As mseUserDto

#End Region

#End Region

#Region "Value changed"
    ''' <summary>
    ''' The sender is the clicked label; listeners read the new value from its Text.
    ''' </summary>
    Public Event Value_Changed(sender As Object)
    Private _loading As Boolean = False

#End Region

    Private Sub mse_control_UserOptions_CSGO_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try
            ' DoubleBuffered is protected, so reflection sets it on each direct child; labels
            ' nested deeper keep their own setting, and the inner Try stops one failure from
            ' skipping the rest.
            Dim propInfo As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

            For Each itm As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler itm.MouseLeave, AddressOf mse_control_Keybinding_wasd_MouseLeave
                Try
                    propInfo.SetValue(itm, True, Nothing)
                Catch ex As Exception
                End Try
            Next


        Catch ex As Exception

        End Try
    End Sub
End Class
