Public Class mse_control_Revive_BF4

#Region "New events"
    ''' <summary>
    ''' Raised with the child control that changed as sender, not with this panel; it is suppressed
    ''' while _loading is True.
    ''' </summary>
    Public Event Value_Changed(ByVal sender As Object)

#End Region

#Region "declarations"
    ''' <summary>
    ''' The background and two shadow images are filled only by SetSkinImages; until then OnPaint's
    ''' drawing throws on the Nothing background, is swallowed, and only base painting happens.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' Nothing in this class assigns the four corner images; OnPaint draws whatever they hold at
    ''' fixed offsets.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' The top and left corners sit 6 pixels in, while the right and bottom corners sit 14 pixels
    ''' in, counted after subtracting the corner size. With a 425-wide background, the top-right
    ''' corner's left edge is 425 - 20 - 14 = 391.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14

    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Private Const CS_DROPSHADOW As Integer = &H20000

#End Region

#Region "Variables"
    ''' <summary>
    ''' True while LoadReviveMacro copies stored values into the controls, so those writes don't
    ''' report themselves as user changes.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' Both objects must be set before InitClientValues runs. Every handler reads
    ''' _clientuser.mseUserSettings(0) first, and if that throws, the rest of the handler is
    ''' skipped.
    ''' </summary>
    Public _localReviveMacro As MseService.mseBF4ReviveMacroDto
    Public _clientuser As MseService.mseUserDto
    ''' <summary>
    ''' Chooses the colored rather than the black shadow in OnPaint, and keeps the hover sound to
    ''' one play per entry.
    ''' </summary>
    Private _hover As Boolean = False

#End Region

    Public Sub New()
        InitializeComponent()
        ' Sets the user-paint and double-buffer styles on the panel itself; UpdateStyles then
        ' applies them to the window.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                    ControlStyles.DoubleBuffer Or _
                    ControlStyles.ResizeRedraw Or _
                    ControlStyles.UserPaint, True)
        Me.UpdateStyles()
        ' Makes the panel's background transparent right after construction, before the host
        ' places it.
        Init_mse_control()
    End Sub

#Region "events"

#Region "AddHandles"
    Private Sub mse_control_Keybinding_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Try
            If Not _hover Then

                _hover = True

                ' Sound plays only when the first settings entry has Sound_Interface on.
                If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mse_control_Keybinding_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child label. Leaving while the
            ' pointer is still inside the panel keeps the hover highlight from flickering.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
                Exit Sub
            End If

            _hover = False
            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The clickable labels play the hover sound on every entry; they have no hover flag of their
    ''' own.
    ''' </summary>
    Private Sub Push_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles revive_deployMed.MouseEnter, revive_enabled.MouseEnter, light_enabled.MouseEnter, effect_type.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on clicks and on loads alike, so the glow always follows the text. The check ignores
    ''' case, so "true" and "True" both turn green, and anything else turns red. effect_type is not
    ''' wired here and keeps its magenta glow.
    ''' </summary>
    Private Sub Push_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles revive_deployMed.TextChanged, revive_enabled.TextChanged, light_enabled.TextChanged
        Try
            If DirectCast(sender, mseLabel).Text.ToLower = "true" Then
                DirectCast(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                DirectCast(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Push_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles revive_enabled.Click, revive_deployMed.Click, light_enabled.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)

            ' Inverts the text: "false" compares equal, giving the text "True". Any other text,
            ' including "true", gives "False". After a click the text is capitalised, while a load
            ' writes lower case.
            DirectCast(sender, mseLabel).Text = (DirectCast(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString

            If _loading = False Then RaiseEvent Value_Changed(sender)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub numeric_value_changed(ByVal sender As mse_small_numeric_Horizontal) Handles revive_time_ms.Value_Changed, revive_position.Value_Changed
        Try
            If _loading = False Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub effect_type_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles effect_type.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)

            ' Cycles Flash_1K, Flash_AK, Pulse_1K, Pulse_AK, then back to Flash_1K. Text that
            ' matches none of these names, such as the designer's "Pulse", is left unchanged, but
            ' Value_Changed is still raised.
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

#Region "Events"


    ''' <summary>
    ''' Overridden to add WS_EX_COMPOSITED mode.
    ''' WS_EX_COMPOSITED enables the control to redraw itself and its children when it's resized.
    ''' Warning: there's can be a substantial performance cost in resizing this control since it causes
    ''' all its children to redraw themselves repeatedly.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams

            cp.ExStyle = cp.ExStyle Or &H2000000 ' WS_EX_COMPOSITED

            Return cp

        End Get
    End Property

    Private Sub mse_control_Revive_BF4_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected, so it is reached by reflection and set on each direct
            ' child. Nested controls are not touched, and a failure on one child does not stop the
            ' rest.
            Dim prop = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

            For Each Obj As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler Obj.MouseLeave, AddressOf mse_control_Keybinding_MouseLeave
                Try
                    prop.SetValue(Obj, True, Nothing)
                Catch ex As Exception
                End Try
            Next

        Catch ex As Exception
        End Try
    End Sub

#End Region

#End Region

#Region "subs"

    ''' <summary>
    ''' Sets backcolor of mse control to transparent
    ''' </summary>
    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetSkinImages()
        Try
            Dim SkinProvider As New Mse_LocalDB.mse_SkinProvider

            Dim opacityFilter As New Mse_LocalDB.OpacityFilter
            ' The 0.2 opacity fades only the colored shadow, which is built from the user's
            ' Skin_LightColor; the black shadow is used as returned.
            opacityFilter.opacityvalue = 0.2             ''use opacity filter to fade the color values

            _mse_control_Background = SkinProvider.GetBackGround(Mse_LocalDB.mse_BackGround.Background_Default)
            _mse_control_ShadowBlack = SkinProvider.GetSkinextra2ShadowBlack
            _mse_control_ShadowColor = opacityFilter.ExecuteFilter(SkinProvider.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))

            ' The filter and provider are disposed once the three images are held in fields; the
            ' images themselves are kept for OnPaint.
            opacityFilter.Dispose()
            opacityFilter = Nothing

            SkinProvider.Dispose()
            SkinProvider = Nothing

            Me.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Paints the hover or black shadow first, then the background over it, then the corners.
    ''' Everything is sized from the background image, not from the control's size.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try

            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                Dim bounds = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
                If _hover Then
                    .DrawImage(_mse_control_ShadowColor, bounds)
                Else
                    .DrawImage(_mse_control_ShadowBlack, bounds)
                End If


                .DrawImage(_mse_control_Background, bounds)

                ''lets paint the corners

                .DrawImage(_mse_TopLeft_Corner, bounds.Left + _marginCorner_small, bounds.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_TopRight_Corner, bounds.Right - _cornerWidth - _marginCorner_large, bounds.Top + _marginCorner_small, _cornerWidth, _cornerHeight)

                .DrawImage(_mse_BottomLeft_Corner, bounds.Left + _marginCorner_small, bounds.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomRight_Corner, bounds.Right - _cornerWidth - _marginCorner_large, bounds.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

            End With
        Catch ex As Exception
        Finally
            ' Runs even when drawing fails, so child painting and the Paint event still happen.
            MyBase.OnPaint(e)
        End Try
    End Sub

#End Region

#Region "methods"
    Public Sub InitClientValues()
        Try
            ' Skin images come first so the next paint has images. Both calls depend on
            ' _clientuser and _localReviveMacro already being set.
            SetSkinImages()
            LoadReviveMacro()

            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub LoadReviveMacro()
        Try
            _loading = True

            ' Booleans are written in lower case, matching the case-insensitive check in
            ' Push_TextChanged.
            revive_enabled.Text = _localReviveMacro.Revive_isEnabled.ToString.ToLower
            revive_time_ms.numericValue = _localReviveMacro.Revive_Time_ms
            revive_position.numericValue = _localReviveMacro.Revive_Position
            revive_deployMed.Text = _localReviveMacro.Revive_DeployMed.ToString.ToLower

            light_enabled.Text = _localReviveMacro.LightEffect_Revive_Enable.ToString.ToLower
            ' The stored number is shown as its mse_LightEffects name, which is exactly the text
            ' effect_type_Click compares against when cycling.
            effect_type.Text = CType(_localReviveMacro.LightEffect_Revive_Type, mse_LightEffects).ToString

        Catch ex As Exception
        Finally
            _loading = False
        End Try
    End Sub

#End Region

End Class
