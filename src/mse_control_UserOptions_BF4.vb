Imports System.ComponentModel
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Mse_LocalDB
Imports System.Drawing.Drawing2D

''' <summary>
''' Shows one game profile's options as clickable labels whose text, "true", "false" or a
''' light-effect name, is itself the stored value, and raises Value_Changed when a click changes
''' one. The host assigns _clientuser and _localUserOptions and then calls InitClientValues, which
''' loads the skin images and copies the options into the labels with _loading set. Click handlers
''' toggle or cycle label text, Push_TextChanged recolours the glow to match, and _hover, set by the
''' mouse handlers, picks which shadow image OnPaint draws.
''' </summary>
Public Class mse_control_UserOptions_BF4
    Inherits UserControl
#Region "Images"
    ''' <summary>
    ''' These three stay Nothing until SetSkinImages runs; until then OnPaint's drawing fails into
    ''' its catch, and only the base paint happens.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' The corner images are public and are never assigned here, so the host must supply them or
    ''' those corner draws fail.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corner placement example: with a 425x250 background image, top-left is drawn at (6,6),
    ''' top-right at x = 425-20-14 = 391, and the bottom corners at y = 250-20-14 = 216.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

#End Region

    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' True only while LoadUserOptions runs; the click handlers check it before raising
    ''' Value_Changed. If a load step throws, the Finally still clears it.
    ''' </summary>
    Private _loading As Boolean = False

    ''' <summary>
    ''' Both must be set before any handler runs. Every handler reads _clientuser.mseUserSettings(0)
    ''' first, so with no user the toggle code is skipped too.
    ''' </summary>
    Public _localUserOptions As MseService.mseBF4UserOptionDto
    Public _clientuser As MseService.mseUserDto
#Region "MOUSEFIRE CONTROLS"
#Region "ONEKEYSTART OPTIONS"
    ''' <summary>
    ''' The sender is the label that was clicked, so listeners can tell which option changed.
    ''' </summary>
    Public Event Value_Changed(sender As Object)
#End Region

#Region "WASD light effect"
    ''' <summary>
    ''' Cycles Flash_1K, Flash_AK, Pulse_1K, Pulse_AK, then back to Flash_1K. Any other text, such
    ''' as the designer's "Pulse", matches no case and stays as it is, but Value_Changed is still
    ''' raised.
    ''' </summary>
    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then AudioProvider.Sound.PlayResource("click", False)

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

    ''' <summary>
    ''' Adds one extended window style bit to the ones the base class sets; it applies when the
    ''' window handle is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim rtn = MyBase.CreateParams
            rtn.ExStyle = rtn.ExStyle Or &H2000000
            Return rtn
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()
        Try

            ' This overrides the designer's ControlDarkDark, so any area the skin images leave
            ' uncovered shows the parent.
            BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub

#Region "SKIN ELEMENTS"
    ''' <summary>
    ''' The coloured shadow comes from the user's Skin_LightColor, faded to 0.2 opacity. It is drawn
    ''' only on hover, in place of the black shadow. The providers are disposed once the images have
    ''' been produced.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim skin As New mse_SkinProvider
            Dim Filter As New OpacityFilter With {.opacityvalue = 0.2F}

            _mse_control_Background = skin.GetBackGround(mse_BackGround.bf4)

            _mse_control_ShadowBlack = skin.GetSkinextra2ShadowBlack
            _mse_control_ShadowColor = Filter.ExecuteFilter(skin.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))

            Filter.Dispose()
            Filter = Nothing
            skin.Dispose()
            skin = Nothing

            Invalidate()

        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "PAINT CONTROL"
    ''' <summary>
    ''' Draws the shadow first, then the background over it, then the four corners. All of them are
    ''' sized to the background image, not to the control. The Finally block makes the base OnPaint
    ''' run even when drawing fails.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Try
                Dim g As Graphics = e.Graphics
                g.SmoothingMode = SmoothingMode.HighQuality
                g.CompositingQuality = CompositingQuality.HighSpeed

                Dim Backgroundrect As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
                If _hover = True Then g.DrawImage(_mse_control_ShadowColor, Backgroundrect) Else g.DrawImage(_mse_control_ShadowBlack, Backgroundrect)
                g.DrawImage(_mse_control_Background, Backgroundrect)
                g.DrawImage(_mse_TopLeft_Corner, Backgroundrect.Left + _marginCorner_small, Backgroundrect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                g.DrawImage(_mse_TopRight_Corner, Backgroundrect.Right - _cornerWidth - _marginCorner_large, Backgroundrect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                g.DrawImage(_mse_BottomLeft_Corner, Backgroundrect.Left + _marginCorner_small, Backgroundrect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                g.DrawImage(_mse_BottomRight_Corner, Backgroundrect.Right - _cornerWidth - _marginCorner_large, Backgroundrect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

            Catch ex As Exception
            End Try
        Finally
            Call MyBase.OnPaint(e)
        End Try
    End Sub
#End Region

#Region "SUBS"
    ''' <summary>
    ''' Images must be loaded before painting can succeed. The options are copied in afterwards
    ''' under the _loading guard.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadUserOptions()
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "FILTERS"
    ''' <summary>
    ''' Booleans are written in lower case so they match the "true"/"false" comparisons used by
    ''' Push_TextChanged and Push_Click. Each Text assignment fires TextChanged, which sets the glow
    ''' colour.
    ''' </summary>
    Public Sub LoadUserOptions()
        Try
            _loading = True

            oks_enabled.Text = _localUserOptions.Macro_OneKeyStart_Enabled.ToString.ToLower
            okn_Enabled.Text = _localUserOptions.Macro_OneKeyNormal.ToString.ToLower
            oka_Enabled.Text = _localUserOptions.Macro_OneKeyAutoburst.ToString.ToLower

            getPrimary.Text = _localUserOptions.Macro_GetPrimary.ToString.ToLower
            getSecondary.Text = _localUserOptions.Macro_GetSecondary.ToString.ToLower

            light_enabled.Text = _localUserOptions.LightEffect_OneStart_Enable.ToString.ToLower
            ' The stored number becomes the name of an enum member, for example the Pulse_AK value
            ' gives "Pulse_AK". A number outside the enum gives its digits, which the effect_type
            ' cycle cannot match.
            effect_type.Text = CType(_localUserOptions.LightEffect_OneStart_Type, mse_LightEffects).ToString
            shoot_the_thrill.Text = _localUserOptions.LighEffect_ShootTheThrill_Enabled.ToString.ToLower

        Catch ex As Exception
        Finally
            _loading = False
        End Try
    End Sub
#End Region
#Region "mouseOverEffects"
    Private _hover As Boolean = False
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try
            ' Moving back from a child label onto the control raises MouseEnter again; this guard
            ' stops the hover sound from repeating.
            If _hover = True Then Return
            _hover = True
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then AudioProvider.Sound.PlayResource("hover", False)
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child label. Checking the cursor
            ' position keeps the glow lit until the cursor really leaves the control's area.
            Dim client As Point = PointToClient(Cursor.Position)
            If Not DisplayRectangle.Contains(client) Then
                _hover = False
                Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Push Filters"
    ''' <summary>
    ''' Plays only the hover sound. It does not touch _hover, so the panel's glow is still governed
    ''' by the control's own handlers.
    ''' </summary>
    Private Sub Push_MouseEnter(sender As Object, e As EventArgs) Handles okn_Enabled.MouseEnter, oka_Enabled.MouseEnter, oks_enabled.MouseEnter, shoot_the_thrill.MouseEnter, light_enabled.MouseEnter, getPrimary.MouseEnter, getSecondary.MouseEnter, effect_type.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' effect_type is not listed here, so its glow never changes. Any text other than "true", in
    ''' any letter case, gives DarkRed.
    ''' </summary>
    Private Sub Push_TextChanged(sender As Object, e As EventArgs) Handles light_enabled.TextChanged, oks_enabled.TextChanged, okn_Enabled.TextChanged, oka_Enabled.TextChanged, shoot_the_thrill.TextChanged, getPrimary.TextChanged, getSecondary.TextChanged
        Try
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Push_Click(sender As Object, e As EventArgs) Handles okn_Enabled.Click, oka_Enabled.Click, oks_enabled.Click, shoot_the_thrill.Click, light_enabled.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then AudioProvider.Sound.PlayResource("click", False)

            ' "false" becomes "True", and any other text becomes "False". The capitalised result
            ' comes from Boolean.ToString, which is why every comparison lower-cases the text
            ' first.
            CType(sender, mseLabel).Text = If(CType(sender, mseLabel).Text.ToLower = False.ToString.ToLower, True.ToString, False.ToString)

            If _loading = False Then RaiseEvent Value_Changed(sender)

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "SET primary secondary"
    Private Sub getSecondary_Click(sender As Object, e As EventArgs) Handles getSecondary.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then AudioProvider.Sound.PlayResource("click", False)

            ' Toggles Secondary, then sets Primary to its opposite. For example, Secondary "false"
            ' becomes "True" and Primary becomes "False", so afterwards exactly one of the two is
            ' true.
            getSecondary.Text = If(getSecondary.Text.ToLower = False.ToString.ToLower, True.ToString, False.ToString)

            getPrimary.Text = If(getSecondary.Text.ToLower = False.ToString.ToLower, True.ToString, False.ToString)

            If _loading = False Then RaiseEvent Value_Changed(sender)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub getPrimary_Click(sender As Object, e As EventArgs) Handles getPrimary.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then AudioProvider.Sound.PlayResource("click", False)

            getPrimary.Text = If(getPrimary.Text.ToLower = False.ToString.ToLower, True.ToString, False.ToString)

            ' Mirrors getSecondary_Click: Secondary always ends up as the opposite of the new
            ' Primary value.
            getSecondary.Text = If(getPrimary.Text.ToLower = False.ToString.ToLower, True.ToString, False.ToString)

            If _loading = False Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try
    End Sub
#End Region
#End Region

#Region "DOUBLEBUFFER CONTROL & CHILDCONTROLS"
    Private Sub mse_control_UserOptions_BF4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection is needed to set it on the
            ' child labels. Only direct children are covered, and each has its own Try so one
            ' failure does not skip the rest.
            Dim doubleBufferPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
            For Each c As Control In Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler c.MouseLeave, AddressOf mse_control_Keybinding_wasd_MouseLeave
                Try
                    doubleBufferPropertyInfo.SetValue(c, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
#End Region
End Class
