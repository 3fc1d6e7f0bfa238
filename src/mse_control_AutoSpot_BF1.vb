Imports Mse_LocalDB

Public Class mse_control_AutoSpot_BF1

    'skin zone
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Private Const CS_DROPSHADOW As Int32 = &H20000

    'CONTROL ZONE
    Private _loading As Boolean = False

    Public _localAutoSpotMacro As MseService.mseBF1AutoSpotMacroDto
    Public _clientuser As MseService.mseUserDto
    Private _hover As Boolean = False

    Public Event Value_Changed(ByVal sender As Object)

    'WS_EX_COMPOSITED
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    ' New() designer
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        ' Runs after InitializeComponent, so the transparent back color replaces the designer's
        ' ControlDarkDark.
        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the three images OnPaint needs: the plain background, a black shadow, and a colored
    ''' shadow tinted by the first user settings entry and faded to 0.2 opacity. It needs
    ''' _clientuser to be set first; otherwise the exception is swallowed and the images stay
    ''' Nothing.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim skin As New mse_SkinProvider
            Dim filter2 As New OpacityFilter
            filter2.opacityvalue = 0.2F
            _mse_control_Background = skin.GetBackGround(mse_BackGround.AroundBlack)
            _mse_control_ShadowBlack = skin.GetSkinextra2ShadowBlack()
            _mse_control_ShadowColor = filter2.ExecuteFilter(skin.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))
            filter2.Dispose()
            filter2 = Nothing
            skin.Dispose()
            skin = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    'FORM CONTROL ZONE
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                ' The paint area comes from the background image's size, not the control's. With a
                ' 425x250 image, the top-right corner is drawn at x = 425 - 20 - 14 = 391, y = 6,
                ' and the bottom-left at x = 6, y = 250 - 20 - 14 = 216.
                Dim fullRect As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

                ' The colored shadow shows while the mouse is over the panel and the black one
                ' otherwise, so the hover handlers only need to flip _hover and invalidate.
                If _hover = True Then
                    .DrawImage(_mse_control_ShadowColor, fullRect)
                Else
                    .DrawImage(_mse_control_ShadowBlack, fullRect)
                End If

                .DrawImage(_mse_control_Background, fullRect)
                .DrawImage(_mse_TopLeft_Corner, fullRect.Left + _marginCorner_small, fullRect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_TopRight_Corner, fullRect.Right - _cornerWidth - _marginCorner_large, fullRect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomLeft_Corner, fullRect.Left + _marginCorner_small, fullRect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomRight_Corner, fullRect.Right - _cornerWidth - _marginCorner_large, fullRect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

            End With
        Catch ex As Exception
        Finally

            ' Sits in Finally so the base paint runs even when an image is still Nothing and a
            ' DrawImage call throws.
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''CONTROL ZONE

    Public Sub InitClientValues()
        ' Call this only after the host has set _clientuser, _localAutoSpotMacro and the four
        ' corner images, because the skin, the labels and OnPaint all read them.
        Try
            SetSkinImages()
            LoadAutoSpotMacro()
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    'Load the autospot settings into the controls and labels
    Public Sub LoadAutoSpotMacro()

        Try
            ' Keeps the flag set while the controls are filled, so the click and numeric handlers
            ' do not raise Value_Changed for values that came from the record.
            _loading = True
            ' Boolean.ToString gives "True" or "False"; lowering it gives the "true"/"false" text
            ' that the toggle and glow handlers compare against.
            autospot_enabled.Text = _localAutoSpotMacro.Autospot_isEnabled.ToString.ToLower
            autospot_delay_ms.numericValue = _localAutoSpotMacro.AutoSpot_Delay_ms
            autospot_push.numericValue = _localAutoSpotMacro.Autospot_Push
            autospot_onzoom.Text = _localAutoSpotMacro.Autospot_onZoom.ToString.ToLower
            light_enabled.Text = _localAutoSpotMacro.LightEffect_Autospot_Enable.ToString.ToLower
            ' The stored integer is cast to the enum and shown by its member name. A value with no
            ' defined member shows as its number and matches no case in effect_type_Click.
            effect_type.Text = CType(_localAutoSpotMacro.LightEffect_Autospot_Type, mse_LightEffects).ToString
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub


    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The guard means the hover sound plays once per entry, not again when the cursor
            ' comes back from a child label.
            If _hover = False Then
                _hover = True
                If _clientuser.mseUserSettings(0).Sound_Interface = True Then AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child control. Hover stays on
            ' while the cursor is still inside the panel's rectangle, so the colored shadow does
            ' not flicker.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
            Else
                _hover = False
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub push_click(sender As Object, e As EventArgs) Handles autospot_enabled.Click, autospot_onzoom.Click, light_enabled.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then AudioProvider.Sound.PlayResource("click", False)
            With CType(sender, mseLabel)
                Dim _isOn As Boolean = False
                ' Toggles by comparing with "false". Text "false" gives True, so the label shows
                ' "True" and TextChanged paints it green. Any other text, including "true", gives
                ' "False".
                _isOn = (CType(sender, mseLabel).Text.ToLower = _isOn.ToString.ToLower)
                .Text = _isOn.ToString
            End With
            ' The label text changes even while loading; only the notification is held back.
            If _loading = True Then Exit Sub
            RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub push_MouseEnter(sender As Object, e As EventArgs) Handles effect_type.MouseEnter, autospot_onzoom.MouseEnter, autospot_enabled.MouseEnter, light_enabled.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub push_TextChanged(sender As Object, e As EventArgs) Handles light_enabled.TextChanged, autospot_onzoom.TextChanged, autospot_enabled.TextChanged
        Try
            ' Compares in lower case, so both the lowered text set on load and the capitalized
            ' text set on click pick the right glow.
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Forwards changes from the push control (1 to 25) and the delay control (1 to 3000 ms),
    ''' passing the changed control as sender.
    ''' </summary>
    Private Sub numeric_valuechanged(sender As mse_small_numeric_Horizontal) Handles autospot_delay_ms.Value_Changed, autospot_push.Value_Changed
        Try
            If _loading = True Then Exit Sub
            RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub


    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then AudioProvider.Sound.PlayResource("click", False)

            ' Cycles Flash_1K → Flash_AK → Pulse_1K → Pulse_AK → Flash_1K. Text that matches no
            ' member, such as the designer's "Pulse", is left as it is, but Value_Changed is still
            ' raised when not loading.
            Select Case effect_type.Text
                Case Is = mse_LightEffects.Flash_1K.ToString()
                    effect_type.Text = mse_LightEffects.Flash_AK.ToString()
                Case Is = mse_LightEffects.Flash_AK.ToString()
                    effect_type.Text = mse_LightEffects.Pulse_1K.ToString()
                Case Is = mse_LightEffects.Pulse_1K.ToString()
                    effect_type.Text = mse_LightEffects.Pulse_AK.ToString()
                Case Is = mse_LightEffects.Pulse_AK.ToString()
                    effect_type.Text = mse_LightEffects.Flash_1K.ToString()

            End Select
            If _loading = True Then Exit Sub
            RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_AutoSpot_BF1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection sets it on each direct child.
            ' Nested controls are not reached, and a failure on one child is skipped so the rest
            ' are still set.
            Dim DoubleBuffered As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler ctrl.MouseLeave, AddressOf mse_control_Keybinding_wasd_MouseLeave
                Try
                    DoubleBuffered.SetValue(ctrl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception

        End Try

    End Sub


End Class
