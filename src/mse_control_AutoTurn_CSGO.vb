Imports System.Drawing.Drawing2D
Imports Mse_LocalDB

''' <summary>
''' Panel of clickable labels that show the turn macro, aim mode, sniper assist and light-effect
''' settings. The host must assign _clientuser, _localTurnMacro and _localUserOptions before calling
''' InitClientValues. LoadUserOptions fills the labels, each click cycles a label's text, and
''' Value_Changed reports the change so the host can read the labels back.
''' </summary>
Public Class mse_control_AutoTurn_CSGO
#Region " EVENTs "
    ''' <summary>
    ''' Shadows hides any inherited member of the same name. The sender is the label or numeric
    ''' control whose value just changed.
    ''' </summary>
    Public Shadows Event Value_Changed(ByVal sender As Object)
#End Region

#Region " PROPERTIES "
    ''' <summary>
    ''' These three images stay Nothing until SetSkinImages runs; OnPaint sizes its drawing from the
    ''' background image.
    ''' </summary>
    Private _mse_control_Background As Image = Nothing
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    ''' <summary>
    ''' The corner images are set from outside this class and drawn at a fixed 20 by 20 pixels in
    ''' OnPaint.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' The small margin offsets corners from the left and top edges, and the large one offsets them
    ''' from the right and bottom edges.
    ''' </summary>
    Private _marginCorner_small As Integer = 6, _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20, _cornerHeight As Integer = 20

    Const CS_DROPSHADOW As Integer = 131072

    ''' <summary>
    ''' Adds an extended window style bit to whatever the base class supplies, so it applies when
    ''' the window handle is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#End Region

#Region " Constructor "
    ''' <summary>
    ''' InitializeComponent must run first so the child labels exist before styles are updated and
    ''' the background is made transparent.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        Init_mse_control()
    End Sub

#End Region

#Region " METHODs "
    ''' <summary>
    ''' Any exception is swallowed, so the control is still constructed if the transparent back
    ''' color is rejected.
    ''' </summary>
    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads Skin_LightColor from the first user-settings entry, so _clientuser must already be
    ''' set. Otherwise the exception is swallowed and the images stay as they were.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim skinProvider As New Mse_LocalDB.mse_SkinProvider
            Dim opacityFilter As New Mse_LocalDB.OpacityFilter
            opacityFilter.opacityvalue = 0.2
            _mse_control_Background = skinProvider.GetBackGround(mse_BackGround.submain)
            _mse_control_ShadowBlack = skinProvider.GetSkinextra2ShadowBlack()
            ' The hover shadow is the light-color shadow passed through the opacity filter with
            ' opacityvalue 0.2.
            _mse_control_ShadowColor = opacityFilter.ExecuteFilter(skinProvider.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))
            opacityFilter.Dispose()
            opacityFilter = Nothing
            skinProvider.Dispose()
            skinProvider = Nothing
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Draws back to front: the shadow (colored while hovered, black otherwise), then the
    ''' background, then the four corners.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.HighQuality
            g.CompositingQuality = CompositingQuality.HighSpeed
            ' The drawing area comes from the background image's size, not the control's Size.
            Dim rect = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, rect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, rect)
            End If
            g.DrawImage(_mse_control_Background, rect)
            ' Worked example with a 425 by 250 background: top-left at (6, 6), top-right at (425 -
            ' 20 - 14, 6) = (391, 6), bottom-right at (391, 250 - 20 - 14) = (391, 216).
            g.DrawImage(_mse_TopLeft_Corner, rect.Left + _marginCorner_small, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_TopRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomLeft_Corner, rect.Left + _marginCorner_small, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            g.DrawImage(_mse_BottomRight_Corner, rect.Right - _cornerWidth - _marginCorner_large, rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
        Catch ex As Exception
        Finally
            ' In the Finally block, so base painting and the Paint event always run, even when
            ' drawing above throws.
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Skin images are loaded before option values, then one repaint covers both.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadUserOptions()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' While True, the click and numeric handlers do not raise Value_Changed, so values written by
    ''' LoadUserOptions are not reported back to the host.
    ''' </summary>
    Private _loading As Boolean = False
    Public _localTurnMacro As MseService.mseCSGOTurnMacroDto
    Public _localUserOptions As MseService.mseCSGOUserOptionDto
    ''' <summary>
    ''' Setting the toggle labels' Text fires TextChanged, which recolors their glow to match the
    ''' loaded values.
    ''' </summary>
    Public Sub LoadUserOptions()
        Try
            _loading = True

            autoturn_isenabled.Text = _localTurnMacro.Turn_isEnabled.ToString.ToLower

            ' The numeric DTO value is cast to the enum and shown by member name, which is what
            ' the click handlers compare against. A value outside the enum shows as digits,
            ' matches no Case, and clicking then leaves the text as it is.
            turn_mode.Text = CType(_localTurnMacro.Turn_mode, TurnMacroMode).ToString()

            light_enabled.Text = _localTurnMacro.LightEffect_Turn_Enable.ToString.ToLower

            effect_type.Text = CType(_localTurnMacro.LightEffect_Turn_Type, mse_LightEffects).ToString()

            aim_mode.Text = CType(_localUserOptions.Macro_Aim_Mode, mse_AimMode).ToString()

            sniperassault_value.Text = _localUserOptions.SniperAssult_isEnabled.ToString.ToLower

            ' The designer limits this control to the range 1 to 3000.
            quickscope_ms.numericValue = _localUserOptions.SniperAssult_QuickScope

        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

    Public _clientuser As MseService.mseUserDto
    Private _hover As Boolean = False
    ''' <summary>
    ''' The _hover check plays the hover sound once per entry and avoids repeated repaints.
    ''' </summary>
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Try
            If Not _hover Then
                _hover = True
                If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
                End If
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Try
            ' MouseLeave also fires when the cursor moves onto a child label. If the cursor is
            ' still inside the control, the hover state is kept.
            If Me.DisplayRectangle.Contains(Me.PointToClient(System.Windows.Forms.Cursor.Position)) = True Then Return
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Plays a hover sound for the clickable value labels when interface sounds are on.
    ''' </summary>
    Private Sub oks_enabled_MouseEnter(sender As Object, e As EventArgs) Handles aim_mode.MouseEnter, turn_mode.MouseEnter, effect_type.MouseEnter, light_enabled.MouseEnter, autoturn_isenabled.MouseEnter, sniperassault_value.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Text equal to "true" in any case gets a green glow; any other text gets red.
    ''' </summary>
    Private Sub oks_enabled_TextChanged(sender As Object, e As EventArgs) Handles autoturn_isenabled.TextChanged, light_enabled.TextChanged, sniperassault_value.TextChanged
        Try
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub oks_enabled_Click(sender As Object, e As EventArgs) Handles autoturn_isenabled.Click, light_enabled.Click, sniperassault_value.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If
            ' Flips the value: text equal to "false" in any case becomes "True", and anything else
            ' becomes "False". For example, "true" gives "False", whose glow turns red because
            ' TextChanged compares in lower case.
            CType(sender, mseLabel).Text = (CType(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub turn_mode_Click(sender As Object, e As EventArgs) Handles turn_mode.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If
            ' Cycles through Left_45, Right_45, Left_90, Right_90, Left_180, Right_180, Back_360,
            ' then back to Left_45. Unmatched text stays as it is, but Value_Changed is still
            ' raised.
            Select Case turn_mode.Text
                Case TurnMacroMode.Left_45.ToString
                    turn_mode.Text = TurnMacroMode.Right_45.ToString
                Case TurnMacroMode.Right_45.ToString
                    turn_mode.Text = TurnMacroMode.Left_90.ToString
                Case TurnMacroMode.Left_90.ToString
                    turn_mode.Text = TurnMacroMode.Right_90.ToString
                Case TurnMacroMode.Right_90.ToString
                    turn_mode.Text = TurnMacroMode.Left_180.ToString
                Case TurnMacroMode.Left_180.ToString
                    turn_mode.Text = TurnMacroMode.Right_180.ToString
                Case TurnMacroMode.Right_180.ToString
                    turn_mode.Text = TurnMacroMode.Back_360.ToString
                Case TurnMacroMode.Back_360.ToString
                    turn_mode.Text = TurnMacroMode.Left_45.ToString
            End Select
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If
            ' Cycles through Flash_1K, Flash_AK, Pulse_1K, Pulse_AK and repeats. The designer text
            ' "Pulse" matches no Case, so clicking does nothing until LoadUserOptions writes an
            ' enum name.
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

    Private Sub aim_mode_click(sender As Object, e As EventArgs) Handles aim_mode.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If
            ' Swaps between hold and pressed; any other text is left as it is.
            Select Case aim_mode.Text
                Case mse_AimMode.hold.ToString
                    aim_mode.Text = mse_AimMode.pressed.ToString
                Case mse_AimMode.pressed.ToString
                    aim_mode.Text = mse_AimMode.hold.ToString
            End Select
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Forwards the numeric control's change to the host, unless options are being loaded.
    ''' </summary>
    Private Sub quickscope_ms_Value_Changed(ByVal sender As mse_small_numeric_Horizontal) Handles quickscope_ms.Value_Changed
        Try
            If Not _loading Then RaiseEvent Value_Changed(sender)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses reflection to set the non-public DoubleBuffered property on each direct child control.
    ''' The inner Try lets the remaining children be processed when one fails.
    ''' </summary>
    Private Sub mse_control_AutoTurn_CSGO_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Const Flags As System.Reflection.BindingFlags = System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic
            Dim DoubleBufferPropertyInfo As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Flags)
            For Each ctl As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler ctl.MouseLeave, AddressOf mse_control_Keybinding_wasd_MouseLeave
                Try
                    DoubleBufferPropertyInfo.SetValue(ctl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
