Imports Mse_LocalDB


''' <summary>
''' Settings panel whose clickable labels cycle through values for the turn macro, aim mode, sniper
''' assist and light effect, painted over a skin background with a shadow layer that switches to a
''' coloured glow on hover. Callers assign _clientuser, _localTurnMacro and _localUserOptions, then
''' call InitClientValues; after that every user edit raises Value_Changed.
''' </summary>
Public Class mse_control_AutoTurn_PUBG


#Region "Events"

    ''' <summary>
    ''' The sender is the label or numeric control that changed, so a handler reads the new value
    ''' from that control. It is not raised while LoadUserOptions is filling the controls.
    ''' </summary>
    Public Event Value_Changed(sender As Object)


#End Region

#Region "Property Declaration"


    ' Skin Control
    Dim _mse_control_Background As Image = Nothing
    ''' <summary>
    ''' Drawn behind the background when the pointer is outside the panel.
    ''' </summary>
    Dim _mse_control_ShadowBlack As Image = Nothing
    ''' <summary>
    ''' Drawn behind the background while _hover is True; it holds the user's light colour at 0.2
    ''' opacity.
    ''' </summary>
    Dim _mse_control_ShadowColor As Image = Nothing

    '' Light Setting
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' The four corner images are public and are never loaded here, so the owner must assign them
    ''' before painting.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' The small margin offsets corners from the left and top edges, and the large margin offsets
    ''' them from the right and bottom edges.
    ''' </summary>
    Dim _marginCorner_small As Integer = 6
    Dim _marginCorner_large As Integer = 14
    Dim _cornerWidth As Integer = 20
    Dim _cornerHeight As Integer = 20


    Const CS_DROPSHADOW As Integer = &H20000


    ''Non Skinable Variable
    Dim _loading As Boolean = False
    ''' <summary>
    ''' These three objects must be set before InitClientValues runs. Until then each handler that
    ''' reads them throws, and its Try block swallows the error.
    ''' </summary>
    Public _localTurnMacro As MseService.msePUBGTurnMacroDto
    Public _localUserOptions As MseService.msePUBGUserOptionDto
    Public _clientuser As MseService.mseUserDto

    ''' <summary>
    ''' True from the first MouseEnter until the cursor truly leaves the panel; it selects which
    ''' shadow OnPaint draws.
    ''' </summary>
    Dim _hover As Boolean = False


#End Region

#Region "Public Functions"
    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams
            cp = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000

            Return cp
        End Get
    End Property

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()

        ' Add any initialization after the InitializeComponent() call.
        Init_mse_control()
    End Sub


    ''' <summary>
    ''' Any failure to make the background transparent is ignored, and the designer colour stays.
    ''' </summary>
    Private Sub Init_mse_control()

        Try
            BackColor = Color.Transparent
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the background and both shadow layers from the skin provider. The coloured shadow uses
    ''' the first entry of _clientuser.mseUserSettings, so a missing user or an empty list leaves
    ''' every image Nothing without any error surfacing.
    ''' </summary>
    Private Sub SetSkinImages()
        Dim provider As mse_SkinProvider = Nothing
        Dim opacityAlphFilter As OpacityFilter = Nothing
        Try

            provider = New mse_SkinProvider()

            opacityAlphFilter = New OpacityFilter()
            opacityAlphFilter.opacityvalue = 0.2

            _mse_control_Background = provider.GetBackGround(mse_BackGround.VibiumRoom_MouseFire)

            _mse_control_ShadowBlack = provider.GetSkinextra2ShadowBlack
            ' The opacity filter is applied only to the coloured shadow; the black shadow is used
            ' as the provider returns it.
            _mse_control_ShadowColor = opacityAlphFilter.ExecuteFilter(provider.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))


            opacityAlphFilter.Dispose()
            opacityAlphFilter = Nothing

            provider.Dispose()
            provider = Nothing

            Invalidate()
        Catch ex As Exception
        Finally
            If opacityAlphFilter IsNot Nothing Then opacityAlphFilter.Dispose()
            If provider IsNot Nothing Then provider.Dispose()
        End Try


    End Sub


    ''' <summary>
    ''' Every layer is stretched to the background image's size, not the control's size. If the
    ''' background is Nothing, the exception is swallowed and only base painting happens.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' With a 425×250 background, the rectangle is (0,0,425,250).
            Dim FullRectangle = New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, FullRectangle)
            Else
                g.DrawImage(_mse_control_ShadowBlack, FullRectangle)
            End If

            g.DrawImage(_mse_control_Background, FullRectangle)

            ' Traced with 425×250: top-left corner at (6,6), top-right at x = 425−20−14 = 391,
            ' bottom row at y = 250−20−14 = 216, each 20×20.
            g.DrawImage(_mse_TopLeft_Corner,
                            New Rectangle(FullRectangle.Left + _marginCorner_small,
                                          FullRectangle.Top + _marginCorner_small,
                                          _cornerWidth,
                                         _cornerHeight))
            g.DrawImage(_mse_TopRight_Corner,
                           New Rectangle(FullRectangle.Right - _cornerWidth - _marginCorner_large,
                                          FullRectangle.Top + _marginCorner_small,
                                         _cornerWidth,
                                          _cornerHeight))

            g.DrawImage(_mse_BottomLeft_Corner,
                            New Rectangle(FullRectangle.Left + _marginCorner_small,
                                          FullRectangle.Bottom - _cornerHeight - _marginCorner_large,
                                          _cornerWidth,
                                         _cornerHeight))
            g.DrawImage(_mse_BottomRight_Corner,
                           New Rectangle(FullRectangle.Right - _cornerWidth - _marginCorner_large,
                                          FullRectangle.Bottom - _cornerHeight - _marginCorner_large,
                                         _cornerWidth,
                                         _cornerHeight))


        Catch ex As Exception
        Finally
            ' Runs in Finally, so child painting and Paint subscribers still happen after a
            ' drawing failure.
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Skin images load before option values, and the final Invalidate repaints with the new skin.
    ''' </summary>
    Public Sub InitClientValues()
        Try

            SetSkinImages()
            LoadUserOptions()

            Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the stored DTO values into the labels. Booleans become lowercase "true"/"false" so
    ''' the glow colouring matches them. Enum values become their names, which the click cycles
    ''' compare against. A number that is not a defined enum member shows as digits, and no Case in
    ''' the cycles will then match it.
    ''' </summary>
    Public Sub LoadUserOptions()
        Try
            ' Setting quickscope_ms.numericValue can fire its Value_Changed; this flag keeps that
            ' from reaching Value_Changed listeners.
            _loading = True

            autoturn_isenabled.Text = _localTurnMacro.Turn_isEnabled.ToString.ToLower()
            turn_mode.Text = CType(_localTurnMacro.Turn_mode, TurnMacroMode).ToString

            light_enabled.Text = _localTurnMacro.LightEffect_Turn_Enable.ToString.ToLower()
            effect_type.Text = CType(_localTurnMacro.LightEffect_Turn_Type, mse_LightEffects).ToString


            aim_mode.Text = CType(_localUserOptions.Macro_Aim_Mode, mse_AimMode).ToString


            sniperassault_value.Text = _localUserOptions.SniperAssult_isEnabled.ToString.ToLower
            quickscope_ms.numericValue = _localUserOptions.SniperAssult_QuickScope


        Catch ex As Exception
        Finally
            _loading = False
        End Try
    End Sub


#End Region


    ''' <summary>
    ''' Entering a child label and coming back fires MouseEnter again; the _hover check stops the
    ''' hover sound replaying while the pointer is still inside.
    ''' </summary>
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If _hover Then Exit Sub
            _hover = True

            If _clientuser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("hover", False)
            End If
            Invalidate()


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Moving onto a child label raises MouseLeave on the panel. The hover state is kept when the
    ''' cursor is still inside DisplayRectangle, so the glow does not flicker.
    ''' </summary>
    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try

            If DisplayRectangle.Contains(PointToClient(Cursor.Position)) Then
                Exit Sub
            End If
            _hover = False
            Invalidate()


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Plays only a sound; the panel's own hover state is not touched.
    ''' </summary>
    Private Sub oks_enabled_MouseEnter(sender As Object, e As EventArgs) Handles autoturn_isenabled.MouseEnter,
                                                                                 light_enabled.MouseEnter,
                                                                                 sniperassault_value.MouseEnter,
                                                                                     turn_mode.MouseEnter,
                                                                                    effect_type.MouseEnter,
                                                                                    aim_mode.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs both when loading and when toggling. The comparison ignores case, so "true" and "True"
    ''' both give green, and anything else gives red.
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
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("click", False)
            End If

            ' Inverts the text. "true" compared with "false" gives False, so the label becomes
            ' "False", and any other text becomes "True". The result is capitalised, unlike the
            ' lowercase loaded text.
            CType(sender, mseLabel).Text = (CType(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString

            If _loading Then Exit Sub
            RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try


    End Sub



    ''' <summary>
    ''' Steps through the seven turn modes in a fixed cycle: Left_45, Right_45, Left_90, Right_90,
    ''' Left_180, Right_180, Back_360, then back to Left_45. Text that matches none of these is left
    ''' unchanged, but Value_Changed is still raised.
    ''' </summary>
    Private Sub turn_mode_Click(sender As Object, e As EventArgs) Handles turn_mode.Click

        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("click", False)
            End If

            Select Case turn_mode.Text
                Case TurnMacroMode.Left_45.ToString
                    turn_mode.Text = TurnMacroMode.Right_45.ToString()
                Case TurnMacroMode.Right_45.ToString
                    turn_mode.Text = TurnMacroMode.Left_90.ToString()
                Case TurnMacroMode.Left_90.ToString
                    turn_mode.Text = TurnMacroMode.Right_90.ToString()
                Case TurnMacroMode.Right_90.ToString
                    turn_mode.Text = TurnMacroMode.Left_180.ToString()
                Case TurnMacroMode.Left_180.ToString
                    turn_mode.Text = TurnMacroMode.Right_180.ToString()
                Case TurnMacroMode.Right_180.ToString
                    turn_mode.Text = TurnMacroMode.Back_360.ToString()
                Case TurnMacroMode.Back_360.ToString
                    turn_mode.Text = TurnMacroMode.Left_45.ToString()
            End Select

            If _loading Then Exit Sub
            RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Cycles Flash_1K, Flash_AK, Pulse_1K, Pulse_AK, then back to Flash_1K. The designer's initial
    ''' "Pulse" matches none of these, so clicks do nothing until LoadUserOptions sets a name.
    ''' </summary>
    Private Sub effect_type_Click(sender As Object, e As EventArgs) Handles effect_type.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("click", False)
            End If

            Select Case effect_type.Text
                Case mse_LightEffects.Flash_1K.ToString
                    effect_type.Text = mse_LightEffects.Flash_AK.ToString()
                Case mse_LightEffects.Flash_AK.ToString
                    effect_type.Text = mse_LightEffects.Pulse_1K.ToString()
                Case mse_LightEffects.Pulse_1K.ToString
                    effect_type.Text = mse_LightEffects.Pulse_AK.ToString()
                Case mse_LightEffects.Pulse_AK.ToString
                    effect_type.Text = mse_LightEffects.Flash_1K.ToString()
            End Select

            If _loading Then Exit Sub
            RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Swaps between hold and pressed; any other text stays as it is.
    ''' </summary>
    Private Sub aim_mode_click(sender As Object, e As EventArgs) Handles aim_mode.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("click", False)
            End If

            Select Case aim_mode.Text
                Case mse_AimMode.hold.ToString
                    aim_mode.Text = mse_AimMode.pressed.ToString
                Case mse_AimMode.pressed.ToString
                    aim_mode.Text = mse_AimMode.hold.ToString
            End Select

            If _loading Then Exit Sub
            RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only forwards the change; the new value is read from the sender's numericValue.
    ''' </summary>
    Private Sub quickscope_ms_Value_Changed(sender As mse_small_numeric_Horizontal) Handles quickscope_ms.Value_Changed

        Try
            If _loading Then Exit Sub
            RaiseEvent Value_Changed(sender)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub mse_control_AutoTurn_PUBG_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try
            ' DoubleBuffered is protected on Control, so reflection is the only way to set it on
            ' the children from here. Only direct children are covered.
            Dim prop As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler ctrl.MouseLeave, AddressOf mse_control_Keybinding_wasd_MouseLeave
                ' The inner Try lets the remaining controls still be set if one of them fails.
                Try
                    prop.SetValue(ctrl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch
        End Try
    End Sub
End Class
