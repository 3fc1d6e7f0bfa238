Imports Mse_LocalDB
Imports Mse_LocalDB.AudioProvider

''' <summary>
''' Shows and edits the turn macro, aim mode, sniper assist and light effect settings held in two
''' service DTOs, over a skinned background with a hover shadow. Before calling InitClientValues,
''' the host must set _clientuser, _localTurnMacro, _localUserOptions and the four corner images.
''' Clicking a value label cycles or flips its text, and each change made outside loading raises
''' Value_Changed. The panel never writes back to the DTOs. Every method swallows its exceptions, so
''' missing state leaves text or painting unchanged instead of failing.
''' </summary>
Public Class mse_control_AutoTurn_BF3

#Region "fields and properties"
    ''' <summary>
    ''' Its width and height, not the control's size, set the rectangle that every paint layer is
    ''' drawn into.
    ''' </summary>
    Dim _mse_control_Background As Image = Nothing
    Dim _mse_control_ShadowBlack As Image = Nothing
    Dim _mse_control_ShadowColor As Image = Nothing
    Public _mse_lightON As Boolean = False
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' Corners are 20x20 and sit 6 px in from the top and left edges but 14 px in from the right
    ''' and bottom edges. For a 425-wide background, the top-right corner is drawn at x = 425 - 20 -
    ''' 14 = 391.
    ''' </summary>
    Dim _marginCorner_small As Int32 = 6
    Dim _marginCorner_large As Int32 = 14
    Dim _cornerWidth As Int32 = 20
    Dim _cornerHeight As Int32 = 20
    Const CS_DROPSHADOW As Integer = &H20000
#End Region


#Region "state"
    ''' <summary>
    ''' True while LoadUserOptions fills the controls, so values pushed in from the DTOs are not
    ''' reported as user changes.
    ''' </summary>
    Dim _loading As Boolean = False

    ''' <summary>
    ''' The argument is the control whose value changed, so one handler can tell the settings apart.
    ''' </summary>
    Public Event Value_Changed(sender As Object)
    Public _localTurnMacro As MseService.mseBF3TurnMacroDto
    Public _localUserOptions As MseService.mseBF3UserOptionDto
    Public _clientuser As MseService.mseUserDto
    Dim _hover As Boolean = False
#End Region

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            ' Adds WS_EX_COMPOSITED, so Windows paints this control and its children together with
            ' double buffering, which reduces flicker behind the transparent labels.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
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

#Region "Init"
    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetSkinImages()
        Dim mse_skin_utils As mse_SkinProvider = Nothing
        Dim filter As OpacityFilter = Nothing
        Try
            ' _clientuser must already hold at least one settings entry for the light colour.
            ' Otherwise the exception is swallowed, the images stay Nothing, and OnPaint draws
            ' only the base layer.
            mse_skin_utils = New mse_SkinProvider
            filter = New OpacityFilter
            ' The coloured hover shadow is faded to 20% opacity before it is stored.
            filter.opacityvalue = 0.2F
            _mse_control_Background = mse_skin_utils.GetBackGround(mse_BackGround.PastelRed_Metal)
            _mse_control_ShadowBlack = mse_skin_utils.GetSkinextra2ShadowBlack()
            _mse_control_ShadowColor = filter.ExecuteFilter(mse_skin_utils.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))
            filter.Dispose()
            filter = Nothing
            mse_skin_utils.Dispose()
            mse_skin_utils = Nothing
            Me.Invalidate()
        Catch ex As Exception

        Finally
            If filter IsNot Nothing Then filter.Dispose()
            If mse_skin_utils IsNot Nothing Then mse_skin_utils.Dispose()
        End Try
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Dim device As Graphics = e.Graphics
            device.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            device.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' If the background was never loaded, this throws. The error is caught, and only
            ' MyBase.OnPaint runs.
            Dim rec As Rectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)


            ' The shadow is drawn first, so the background covers it and only the parts beyond the
            ' background stay visible.
            If _hover Then
                device.DrawImage(_mse_control_ShadowColor, rec)
            Else
                device.DrawImage(_mse_control_ShadowBlack, rec)
            End If


            device.DrawImage(_mse_control_Background, rec)
            device.DrawImage(_mse_TopLeft_Corner, rec.Left + _marginCorner_small, rec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            device.DrawImage(_mse_TopRight_Corner, rec.Right - _cornerWidth - _marginCorner_large, rec.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            device.DrawImage(_mse_BottomLeft_Corner, rec.Left + _marginCorner_small, rec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            device.DrawImage(_mse_BottomRight_Corner, rec.Right - _cornerWidth - _marginCorner_large, rec.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception

        Finally
            ' Called in Finally, so Paint subscribers still run when the skin drawing fails.
            MyBase.OnPaint(e)
        End Try
    End Sub


    ''' <summary>
    ''' The skin images must exist before the repaint, and LoadUserOptions needs the DTOs to be set
    ''' already.
    ''' </summary>
    Public Sub InitClientValues()
        Try
            SetSkinImages()
            LoadUserOptions()
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadUserOptions()
        Try
            _loading = True
            ' Boolean.ToString gives "True", which is lowered to "true" to match the text the
            ' toggle handlers compare against. Setting Text also fires the glow-colour handler.
            autoturn_isenabled.Text = _localTurnMacro.Turn_isEnabled.ToString.ToLower
            ' The enum name becomes the label text that turn_mode_Click matches on. A value
            ' outside the enum prints as a number and will not cycle.
            turn_mode.Text = CType(_localTurnMacro.Turn_mode, TurnMacroMode).ToString
            light_enabled.Text = _localTurnMacro.LightEffect_Turn_Enable.ToString.ToLower
            effect_type.Text = CType(_localTurnMacro.LightEffect_Turn_Type, mse_LightEffects).ToString
            aim_mode.Text = CType(_localUserOptions.Macro_Aim_Mode, mse_AimMode).ToString
            sniperassault_value.Text = _localUserOptions.SniperAssult_isEnabled.ToString.ToLower
            ' Any Value_Changed that this assignment raises is ignored, because _loading is still
            ' True.
            quickscope_ms.numericValue = _localUserOptions.SniperAssult_QuickScope
        Catch ex As Exception

        Finally
            _loading = False
        End Try
    End Sub

#End Region

#Region "Hover MSE"
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            ' The guard plays the hover sound once per entry into the panel, not again each time
            ' the cursor comes back from a child label.
            If Not _hover Then
                _hover = True
                If _clientuser.mseUserSettings(0).Sound_Interface Then
                    Sound.PlayResource("hover", False)
                End If
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' Moving onto a child label raises MouseLeave even though the cursor is still inside,
            ' so the hover stays on in that case.
            If Me.DisplayRectangle.Contains(Me.PointToClient(Cursor.Position)) Then Return
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Plays the hover sound for each clickable value label, independent of the panel's own hover
    ''' state.
    ''' </summary>
    Private Sub oks_enabled_MouseEnter(sender As Object, e As EventArgs) Handles turn_mode.MouseEnter, autoturn_isenabled.MouseEnter, aim_mode.MouseEnter, sniperassault_value.MouseEnter, effect_type.MouseEnter, light_enabled.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub oks_enabled_TextChanged(sender As Object, e As EventArgs) Handles autoturn_isenabled.TextChanged, sniperassault_value.TextChanged, light_enabled.TextChanged
        Try
            ' The comparison ignores case, because a toggle writes "True" or "False" while loading
            ' writes lower case. "true" gives green; anything else gives red.
            If CType(sender, mseLabel).Text.ToLower = "true" Then
                CType(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                CType(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub oks_enabled_Click(sender As Object, e As EventArgs) Handles autoturn_isenabled.Click, sniperassault_value.Click, light_enabled.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                Sound.PlayResource("click", False)
            End If

            ' Text equal to "false" becomes "True"; any other text becomes "False". For example,
            ' "true" compares as False, so the label shows "False".
            DirectCast(sender, mseLabel).Text = (DirectCast(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString

            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub turn_mode_Click(sender As Object, e As EventArgs) Handles turn_mode.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                Sound.PlayResource("click", False)
            End If
            ' Cycles Left_45, Right_45, Left_90, Right_90, Left_180, Right_180, Back_360, then
            ' back to Left_45. Text that matches none of these is left unchanged, yet
            ' Value_Changed is still raised.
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

            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                Sound.PlayResource("click", False)
            End If
            ' Cycles Flash_1K, Flash_AK, Pulse_1K, Pulse_AK, then repeats. Any other text stays as
            ' it is.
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

            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub aim_mode_click(sender As Object, e As EventArgs) Handles aim_mode.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                Sound.PlayResource("click", False)
            End If

            ' A two-state toggle between hold and pressed.
            Select Case aim_mode.Text
                Case mse_AimMode.hold.ToString
                    aim_mode.Text = mse_AimMode.pressed.ToString
                Case mse_AimMode.pressed.ToString
                    aim_mode.Text = mse_AimMode.hold.ToString
            End Select

            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub quickscope_ms_Value_Changed(sender As mse_small_numeric_Horizontal) Handles quickscope_ms.Value_Changed
        Try

            ' Passes on the numeric control's own change with that control as the sender, under
            ' the same loading guard as the labels.
            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub

    '***** THIS CODE IS FOR DOUBLE BUFFERING USER CONTROL PUT IT AT THE END OF CODE**********
    Private Sub mse_control_AutoTurn_BF3_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection is used to set it on each
            ' direct child. Nested controls are not reached.
            Dim dbPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler ctrl.MouseLeave, AddressOf mse_control_Keybinding_wasd_MouseLeave
                ' Each child has its own Try, so one failure does not stop the rest of the loop.
                Try
                    dbPropertyInfo.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

End Class
