Imports System.ComponentModel
Imports System.Reflection
''' <summary>
''' turn macro settings user interface
''' </summary>
Public Class mse_control_AutoTurn_BF1

#Region "Declarations"


    ''' <summary>
    ''' on value changed event
    ''' </summary>
    ''' <param name="sender"></param>
    Public Event Value_Changed(sender As Object)

    ''' <summary>
    ''' reference to the local turn macro settings
    ''' </summary>
    Public _localTurnMacro As MseService.mseBF1TurnMacroDto

    ''' <summary>
    ''' reference to the local settings
    ''' </summary>
    Public _localUserOptions As MseService.mseBF1UserOptionDto

    ''' <summary>
    ''' reference to the client user
    ''' </summary>
    Public _clientuser As MseService.mseUserDto


    'skin properties
    Private _mse_control_Background As Image = Nothing
    ''' <summary>
    ''' The black shadow is drawn behind the background while the pointer is outside the panel; the
    ''' colored one is drawn while it hovers, as OnPaint picks between them by _hover.
    ''' </summary>
    Private _mse_control_ShadowBlack As Image = Nothing
    Private _mse_control_ShadowColor As Image = Nothing


    'basic control declarations

    ''' <summary>
    ''' light control status
    ''' </summary>
    Public _mse_lightON As Boolean = False

    ''' <summary>
    ''' The four corner images are drawn by OnPaint at fixed 20 by 20 sizes, so any image assigned
    ''' here is scaled to that box; if one is still Nothing, DrawImage throws, the catch in OnPaint
    ''' swallows it and the corners after it are not drawn.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing
    ''' <summary>
    ''' The small margin offsets the left and top corners, and the large margin, together with the
    ''' corner size, pulls the right and bottom corners in from the background's far edges.
    ''' </summary>
    Private _marginCorner_small As Integer = 6
    Private _marginCorner_large As Integer = 14
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    'border shadow
    Private Const CS_DROPSHADOW = &H20000

    'loading flag to prevent change events
    Private _loading As Boolean = False

    ''' <summary>
    ''' sets the composited extended window style for the control
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' The composited extended style makes Windows paint this control and its children
            ' bottom-up in one off-screen pass, which keeps the glowing labels from flickering
            ' over the skinned background.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

#End Region

#Region "Initialization"


    ''' <summary>
    ''' Only the designer layout and a transparent back color are set up here; skin images and
    ''' option values stay empty until the host assigns _clientuser, _localTurnMacro and
    ''' _localUserOptions and then calls InitClientValues.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Set optimization so double buffering works.
        SetStyle(ControlStyles.AllPaintingInWmPaint _
                 Or ControlStyles.DoubleBuffer _
                 Or ControlStyles.UserPaint, True)

        ' Apply the styles.
        UpdateStyles()

        ' Initialize the control.
        Init_mse_control()
    End Sub


    Private Sub Init_mse_control()
        Try
            Me.BackColor = Color.Transparent


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the background and both shadow images from the skin provider, then repaints; because
    ''' the colored shadow reads _clientuser's first settings entry, calling this before _clientuser
    ''' is set throws, the catch hides it, and the images stay Nothing.
    ''' </summary>
    Private Sub SetSkinImages()
        Try
            Dim mse_Skins_Main As New Mse_LocalDB.mse_SkinProvider
            Dim opacity As New Mse_LocalDB.OpacityFilter

            ' Applied only to the colored shadow, so the hover glow is drawn faint, while the
            ' black shadow is used as the provider returns it.
            opacity.opacityvalue = 0.2

            _mse_control_Background = mse_Skins_Main.GetBackGround(mse_BackGround.submain)

            _mse_control_ShadowBlack = mse_Skins_Main.GetSkinextra2ShadowBlack
            _mse_control_ShadowColor = opacity.ExecuteFilter(mse_Skins_Main.GetSkinextra2ShadowColor(_clientuser.mseUserSettings(0).Skin_LightColor))
            opacity.Dispose()
            opacity = Nothing
            mse_Skins_Main.Dispose()
            mse_Skins_Main = Nothing
            Invalidate()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Public Methodes"


    ''' <summary>
    ''' All drawing is sized from the background image, not from the control's Size; with a 425 by
    ''' 250 background the top-right corner lands at x = 425 - 20 - 14 = 391, y = 6, and the
    ''' bottom-left at x = 6, y = 250 - 20 - 14 = 216.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try

            Dim g As Graphics = e.Graphics

            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

            'background?
            Dim Rect As New Rectangle(0, 0, _mse_control_Background.Width, _mse_control_Background.Height)

            'background shadow
            If _hover Then
                g.DrawImage(_mse_control_ShadowColor, Rect)
            Else
                g.DrawImage(_mse_control_ShadowBlack, Rect)
            End If


            'background
            g.DrawImage(_mse_control_Background, Rect)

            'BorderCorners
            'TopleftCorner
            g.DrawImage(_mse_TopLeft_Corner, Rect.Left + _marginCorner_small, Rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            'topRightCorner
            g.DrawImage(_mse_TopRight_Corner, Rect.Right - _cornerWidth - _marginCorner_large, Rect.Top + _marginCorner_small, _cornerWidth, _cornerHeight)
            'bottomLeftCorner
            g.DrawImage(_mse_BottomLeft_Corner, Rect.Left + _marginCorner_small, Rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)
            'bottomRightCorner
            g.DrawImage(_mse_BottomRight_Corner, Rect.Right - _cornerWidth - _marginCorner_large, Rect.Bottom - _cornerHeight - _marginCorner_large, _cornerWidth, _cornerHeight)

        Catch ex As Exception

        Finally
            ' Running in Finally means the child labels and any Paint handlers still get their
            ' turn even when the skin images are not loaded and the drawing above throws.
            MyBase.OnPaint(e)
        End Try
    End Sub

    ''' <summary>
    ''' Host entry point after the three public references are set: skins first, then option values,
    ''' so the first repaint has both.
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

#Region "PrivateMethodes"

    ''' <summary>
    ''' load user options
    ''' </summary>
    Public Sub LoadUserOptions()
        ' _loading is raised around the assignments so that any handler that checks it does not
        ' report these programmatic updates to the host as user changes.
        Try
            'set loading to true to prevent events
            _loading = True

            ' Setting the text of the three true/false labels fires their TextChanged handler,
            ' which recolors the glow green or red to match the loaded value.
            autoturn_isenabled.Text = _localTurnMacro.Turn_isEnabled.ToString.ToLower
            ' The stored numbers are cast to their enums so the label shows the enum name; the
            ' click handlers below compare against those exact names, so a value with no matching
            ' name leaves a label text that no click case will advance.
            turn_mode.Text = CType(_localTurnMacro.Turn_mode, TurnMacroMode).ToString
            light_enabled.Text = _localTurnMacro.LightEffect_Turn_Enable.ToString.ToLower
            effect_type.Text = CType(_localTurnMacro.LightEffect_Turn_Type, mse_LightEffects).ToString

            aim_mode.Text = CType(_localUserOptions.Macro_Aim_Mode, mse_AimMode).ToString
            sniperassault_value.Text = _localUserOptions.SniperAssult_isEnabled.ToString.ToLower
            quickscope_ms.numericValue = _localUserOptions.SniperAssult_QuickScope

        Catch ex As Exception

        Finally
            'set loading to false
            _loading = False
        End Try
    End Sub

#End Region

#Region "Control Events"

    'hover state
    Private _hover As Boolean = False

    ''' <summary>
    ''' Sets hover only on the first entry so the sound and repaint happen once, not every time the
    ''' pointer re-enters from a child label.
    ''' </summary>
    Private Sub mse_control_Keybinding_wasd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Try
            If Not _hover Then
                _hover = True
                If _clientuser.mseUserSettings(0).Sound_Interface Then

                    mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)

                End If

                'redraw the control for the new skin
                Me.Invalidate()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Moving from the panel onto one of its labels also raises MouseLeave on the panel; checking
    ''' the cursor against the client area keeps the colored shadow on until the pointer is truly
    ''' outside.
    ''' </summary>
    Private Sub mse_control_Keybinding_wasd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave

        Try
            'check if mse still over control abort somehow
            If Me.DisplayRectangle.Contains(Me.PointToClient(System.Windows.Forms.Cursor.Position)) Then
                Exit Sub
            End If

            'set hover to false
            _hover = False
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Plays the hover sound for each clickable value label; it does not touch _hover, so the
    ''' panel's shadow state is unaffected.
    ''' </summary>
    Private Sub oks_enabled_MouseEnter(sender As System.Object, e As System.EventArgs) Handles autoturn_isenabled.MouseEnter, sniperassault_value.MouseEnter, turn_mode.MouseEnter, light_enabled.MouseEnter, aim_mode.MouseEnter, effect_type.MouseEnter
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                mse_LocalDB.AudioProvider.Sound.PlayResource("hover", False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Compares case-insensitively because loading writes lowercase "true" while a click writes
    ''' "True" or "False".
    ''' </summary>
    Private Sub oks_enabled_TextChanged(sender As System.Object, e As System.EventArgs) Handles autoturn_isenabled.TextChanged, sniperassault_value.TextChanged, light_enabled.TextChanged
        Try
            If DirectCast(sender, mseLabel).Text.ToLower = "true" Then
                DirectCast(sender, mseLabel).GlowColor = Color.DarkGreen
            Else
                DirectCast(sender, mseLabel).GlowColor = Color.DarkRed
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub oks_enabled_Click(sender As System.Object, e As System.EventArgs) Handles autoturn_isenabled.Click, sniperassault_value.Click, light_enabled.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If

            ' Inverts the shown value by testing whether it reads "false": "true" gives False and
            ' becomes "False", while "False" gives True and becomes "True", so after a click the
            ' text is capitalized.
            DirectCast(sender, mseLabel).Text = (DirectCast(sender, mseLabel).Text.ToLower = False.ToString.ToLower).ToString


            ' The sender is passed so the host can tell which setting was toggled.
            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' turn mode changed by clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub turn_mode_Click(sender As System.Object, e As System.EventArgs) Handles turn_mode.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If

            ' Each click advances one step through the fixed cycle Left_45, Right_45, Left_90,
            ' Right_90, Left_180, Right_180, Back_360 and back to Left_45; a text outside this
            ' cycle is left unchanged, yet the change event below is still raised.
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


    Private Sub effect_type_Click(sender As System.Object, e As System.EventArgs) Handles effect_type.Click
        Try
            If _clientuser.mseUserSettings(0).Sound_Interface Then
                mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If

            ' Cycles Flash_1K, Flash_AK, Pulse_1K, Pulse_AK and back to Flash_1K; the designer
            ' text "Pulse" matches none of these, so clicks do nothing to it until LoadUserOptions
            ' replaces it with an enum name.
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


    Private Sub aim_mode_click(sender As System.Object, e As System.EventArgs) Handles aim_mode.Click
        Try

            If _clientuser.mseUserSettings(0).Sound_Interface Then
                mse_LocalDB.AudioProvider.Sound.PlayResource("click", False)
            End If


            ' Only two aim modes exist here, so each click swaps between hold and pressed.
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

    ''' <summary>
    ''' Forwards the numeric control's change to the host, with the numeric control itself as
    ''' sender.
    ''' </summary>
    Private Sub quickscope_ms_Value_Changed(sender As mse_small_numeric_Horizontal) Handles quickscope_ms.Value_Changed
        Try
            If Not _loading Then
                RaiseEvent Value_Changed(sender)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' enable doublebuffering
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mse_control_AutoTurn_BF1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' enable double buffering
            Dim p As PropertyInfo
            ' DoubleBuffered is protected on Control, so it is set through reflection on each
            ' direct child; the inner Try lets one failing child not stop the rest, and controls
            ' nested deeper are not reached.
            p = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
            For Each ctrl As Control In Me.Controls
                ' Leaving the panel straight from a child raises MouseLeave only on that child.
                AddHandler ctrl.MouseLeave, AddressOf mse_control_Keybinding_wasd_MouseLeave
                Try
                    p.SetValue(ctrl, True, Nothing)
                Catch
                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
