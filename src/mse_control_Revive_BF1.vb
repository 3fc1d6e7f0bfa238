Public Class mse_control_Revive_BF1

    ''' <summary>
    ''' Raised with the changed child as sender: a toggle label, the effect label or a numeric
    ''' control. It is raised only for user edits, never while LoadReviveMacro is filling the
    ''' controls.
    ''' </summary>
    Public Event Value_Changed(sender As Object)
#Region "ClientDraw"

    'Shadows
    Private _mse_control_Background As Image = Nothing
    ''' <summary>
    ''' OnPaint draws only one of these two shadows behind the background: the coloured one while
    ''' _hover is set, the black one otherwise.
    ''' </summary>
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing

    'MseControlImages
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing


    ''' <summary>
    ''' Corners sit 6 pixels in from the top and left edges, and 14 pixels plus the 20-pixel corner
    ''' size in from the right and bottom. For a 425-wide background the right corners start at x =
    ''' 425 - 20 - 14 = 391.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14

    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    Private Const CS_DROPSHADOW As Integer = &H20000

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.Demand, UnmanagedCode:=True)> _
        Get
            Dim cpar As CreateParams = MyBase.CreateParams
            ' &H2000000 is WS_EX_COMPOSITED, so Windows paints this control and its children
            ' together in one off-screen pass.
            cpar.ExStyle = cpar.ExStyle Or &H2000000
            Return cpar
        End Get
    End Property
    ''' <summary>
    ''' While True, the child change handlers raise no Value_Changed, so loading stored values is
    ''' not reported back to the host as a user edit.
    ''' </summary>
    Private _loading As Boolean = False

    ''' <summary>
    ''' Both must be assigned before InitClientValues. _clientuser.mseUserSettings(0) supplies the
    ''' skin light colour and the interface-sound switch used by every handler.
    ''' </summary>
    Public _localReviveMacro As MseService.mseBF1ReviveMacroDto
    Public _clientuser As MseService.mseUserDto

    Private _hover As Boolean = False

#End Region

#Region "Init Control"

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()

        Init_mse_control()

    End Sub

    ''' <summary>
    ''' The Catch lets construction continue if the current control styles reject a transparent back
    ''' colour.
    ''' </summary>
    Private Sub Init_mse_control()

        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Draw Control"

    Private Sub SetSkinImages()
        Try

            Dim mse_SkinProvider As New Mse_LocalDB.mse_SkinProvider()
            Dim filter As New Mse_LocalDB.OpacityFilter()
            filter.opacityvalue = 0.2F

            _mse_control_Background = mse_SkinProvider.GetBackGround(Mse_LocalDB.mse_BackGround.ClientArea)
            _mse_control_ShadowBlack = mse_SkinProvider.GetSkinextra2ShadowBlack()
            ' The coloured shadow uses the user's skin light colour, passed through the 0.2
            ' opacity filter, so the hover glow stays faint.
            _mse_control_ShadowColor = filter.ExecuteFilter(mse_SkinProvider.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))

            filter.Dispose()
            filter = Nothing
            mse_SkinProvider.Dispose()
            mse_SkinProvider = Nothing
            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Everything is laid out from the background image's size, not the control's. Until
    ''' SetSkinImages has run, the first DrawImage throws, the Catch ends custom drawing, and only
    ''' the base paint happens.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Try

            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                Dim _baseRectangle As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

                If _hover Then
                    .DrawImage(_mse_control_ShadowColor, _baseRectangle)
                Else
                    .DrawImage(_mse_control_ShadowBlack, _baseRectangle)
                End If

                .DrawImage(_mse_control_Background, _baseRectangle)

                .DrawImage(_mse_TopLeft_Corner, _baseRectangle.Left + _marginCorner_small, _baseRectangle.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_TopRight_Corner, _baseRectangle.Right - _cornerWidth - _marginCorner_large, _baseRectangle.Top + _marginCorner_small, _cornerWidth, _cornerHeight)

                .DrawImage(_mse_BottomLeft_Corner, _baseRectangle.Left + _marginCorner_small, _baseRectangle.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
                .DrawImage(_mse_BottomRight_Corner, _baseRectangle.Right - _cornerWidth - _marginCorner_large, _baseRectangle.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

            End With

        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try

    End Sub


    ''' <summary>
    ''' Skin images are loaded before the macro values, and a repaint follows so the new shadow and
    ''' background appear at once.
    ''' </summary>
    Public Sub InitClientValues()

        Try

            SetSkinImages()
            LoadReviveMacro()
            Me.Invalidate()

        Catch ex As Exception

        End Try

    End Sub

    Public Sub LoadReviveMacro()
        Try

            _loading = True

            ' Booleans are shown as lowercase "true"/"false". Each assignment triggers
            ' Push_TextChanged, which sets the glow colour to match.
            revive_enabled.Text = _localReviveMacro.Revive_isEnabled.ToString.ToLower()
            revive_time_ms.numericValue = _localReviveMacro.Revive_Time_ms
            revive_position.numericValue = _localReviveMacro.Revive_Position
            revive_deployMed.Text = _localReviveMacro.Revive_DeployMed.ToString.ToLower()

            light_enabled.Text = _localReviveMacro.LightEffect_Revive_Enable.ToString.ToLower()
            ' The stored number is cast to mse_LightEffects and shown by member name, which is the
            ' same text effect_type_Click matches against.
            effect_type.Text = CType(_localReviveMacro.LightEffect_Revive_Type, mse_LightEffects).ToString

        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub
#End Region

    Private Sub mse_control_Keybinding_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The guard plays the hover sound once per entry. Without it, moving from a child
            ' label back onto the panel would replay it, because MouseLeave left _hover set.
            If Not _hover Then
                _hover = True
                If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' MouseLeave also fires when the pointer moves onto a child label. If the cursor is
            ' still inside the panel, the highlight is kept.
            If DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then
                Return
            End If
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The clickable labels play their own hover sound each time, independent of the panel's _hover
    ''' state.
    ''' </summary>
    Private Sub Push_MouseEnter(sender As Object, e As EventArgs) Handles revive_enabled.MouseEnter, revive_deployMed.MouseEnter, light_enabled.MouseEnter, effect_type.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Push_TextChanged(sender As Object, e As EventArgs) Handles revive_enabled.TextChanged, revive_deployMed.TextChanged, light_enabled.TextChanged
        Try
            ' The comparison ignores case, so both loaded "true" and clicked "True" glow green.
            ' Any other text glows red.
            If CType(sender, mseLabel).Text.ToLower = "true" Then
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
            ' The new value is True exactly when the old text, lowercased, equals "false". For
            ' example, "true" becomes "False" and "False" becomes "True". Any unexpected text also
            ' becomes "False", and clicked text is capitalised, unlike loaded text.
            CType(sender, mseLabel).Text = (CType(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The numeric controls report through their own Value_Changed event, which is forwarded with
    ''' the numeric control as sender.
    ''' </summary>
    Private Sub numeric_value_changed(sender As mse_small_numeric_Horizontal) Handles revive_time_ms.Value_Changed, revive_position.Value_Changed
        Try
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            ' Clicks cycle Flash_1K, Flash_AK, Pulse_1K, Pulse_AK and then back to Flash_1K. Text
            ' matching none of these, such as the designer's "Pulse", is left unchanged, yet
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
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Revive_BF1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection is used to set it on each
            ' direct child. Nested controls are not reached, and the inner Try keeps one failure
            ' from stopping the loop.
            Dim DoubleBuffered As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)

            For Each item As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler item.MouseLeave, AddressOf mse_control_Keybinding_MouseLeave
                Try
                    DoubleBuffered.SetValue(item, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
