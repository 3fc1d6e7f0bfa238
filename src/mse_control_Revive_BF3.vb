Imports DORMELIO.MseService
Imports System.Reflection

''' <summary>
''' A settings panel that shows one revive macro record and its light-effect options, and reports
''' every user edit through the Value_Changed event. The host must assign _clientuser and
''' _localReviveMacro and then call InitClientValues, which loads the skin images and copies the
''' record into the child controls. While that copy runs, _loading blocks Value_Changed so the host
''' sees only user changes. The hover flag, set by the mouse handlers, makes OnPaint choose the
''' coloured or the black shadow. Every handler swallows its own exceptions, so a failure leaves the
''' panel as it was.
''' </summary>
Public Class mse_control_Revive_BF3

    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False

    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' The small margin offsets corners from the left and top edges; the large one offsets them
    ''' from the right and bottom edges.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Private Const CS_DROPSHADOW As Integer = &H20000
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Runs each time the window handle is created and ORs one extended style bit into the
            ' base parameters.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = (cp.ExStyle Or &H2000000)
            Return cp
        End Get
    End Property

    Private _loading As Boolean = False
    Public _localReviveMacro As mseBF3ReviveMacroDto
    Public _clientuser As mseUserDto

    Public Sub New()
        InitializeComponent()
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        Init_mse_control()
    End Sub

    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try

    End Sub

    Private Sub SetSkinImages()
        Try
            ' Reads the light colour from the first settings entry of _clientuser, so _clientuser
            ' must be assigned before this runs.
            Dim _skinprovider As New Mse_LocalDB.mse_SkinProvider()
            Dim _filter As New Mse_LocalDB.OpacityFilter
            _filter.opacityvalue = 0.2F
            _mse_control_Background = _skinprovider.GetBackGround(Mse_LocalDB.mse_BackGround.Mse_Black_Background)
            _mse_control_ShadowBlack = _skinprovider.GetSkinextra2ShadowBlack()
            ' Only the coloured hover shadow is passed through the 0.2 opacity filter; the black
            ' shadow and the background are drawn as returned.
            _mse_control_ShadowColor = _filter.ExecuteFilter(_skinprovider.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))
            _filter.Dispose()
            _filter = Nothing
            _skinprovider.Dispose()
            _skinprovider = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' The drawing area is the background image's size, not the control's. Until
            ' SetSkinImages has stored an image, reading Width throws, the Catch skips all custom
            ' drawing, and only the base paint in Finally runs.
            Dim rect As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, rect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rect)
            End If

            g.DrawImage(_mse_control_Background, rect)
            g.DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            ' Corners are inset from the image edges. For a 425x250 image the top-right corner is
            ' drawn at x = 425 - 20 - 14 = 391 and y = 6, and the bottom-right corner at y = 250 -
            ' 20 - 14 = 216.
            g.DrawImage(_mse_TopRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Public Sub InitClientValues()
        Try
            Call SetSkinImages()
            Call LoadReviveMacro()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadReviveMacro()
        Try
            ' Keeps the TextChanged, Click and numeric change handlers from raising Value_Changed
            ' while the stored record is copied into the controls.
            _loading = True
            revive_enabled.Text = _localReviveMacro.Revive_isEnabled.ToString.ToLower
            revive_time_ms.numericValue = _localReviveMacro.Revive_Time_ms
            revive_position.numericValue = _localReviveMacro.Revive_Position
            revive_deployMed.Text = _localReviveMacro.Revive_DeployMed.ToString.ToLower
            light_enabled.Text = _localReviveMacro.LightEffect_Revive_Enable.ToString.ToLower
            ' The stored type is cast to mse_LightEffects and shown by its member name. A value
            ' with no defined member shows as a number, which matches none of the cases in
            ' effect_type_Click, so clicking it will not cycle.
            effect_type.Text = CType(_localReviveMacro.LightEffect_Revive_Type, mse_LightEffects).ToString()
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

    Private _hover As Boolean = False
    Private Sub mse_control_Keybinding_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' Moving back from a child label raises MouseEnter again; this guard stops the hover
            ' sound from replaying while the pointer never left the panel.
            If _hover Then Return
            _hover = True
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' Moving onto a child control raises MouseLeave on the panel, so hover is cleared only
            ' when the cursor is really outside the client area.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Return
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Push_MouseEnter(sender As Object, e As EventArgs) Handles revive_deployMed.MouseEnter, revive_enabled.MouseEnter, light_enabled.MouseEnter, effect_type.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Push_TextChanged(sender As Object, e As EventArgs) Handles revive_deployMed.TextChanged, revive_enabled.TextChanged, light_enabled.TextChanged
        Try
            ' The comparison is case-insensitive because loading writes lowercase text while
            ' Push_Click writes "True" or "False".
            If (CType(sender, mseLabel).Text.ToLower = "true") Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Push_Click(sender As Object, e As EventArgs) Handles revive_deployMed.Click, revive_enabled.Click, light_enabled.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            ' Flips the text. For example, "false" equals the lowercase of False, so the result is
            ' True and the text becomes "True"; any other text becomes "False". TextChanged then
            ' updates the glow colour.
            CType(sender, mseLabel).Text = (CType(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString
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

    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            ' Cycles Flash_1K to Flash_AK to Pulse_1K to Pulse_AK and back to Flash_1K. Text that
            ' matches no case, such as the designer's "Pulse", is left unchanged, but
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

    Private Sub mse_control_Revive_BF3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection is used to set it on each
            ' direct child. Controls nested inside those children are not reached.
            Dim doubleBufferPropertyInfo As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
            For Each c As Control In Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler c.MouseLeave, AddressOf mse_control_Keybinding_MouseLeave
                ' The inner Try lets one failing control be skipped without stopping the loop for
                ' the rest.
                Try
                    doubleBufferPropertyInfo.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The sender is the child control that changed. The event is never raised while _loading is
    ''' True.
    ''' </summary>
    Public Event Value_Changed(ByVal sender As Object)

End Class
