Imports DORMELIO.MseService

Public Class mse_submain_Options_PUBG
#Region "PInvoke for ControlBox disabled shadow borders"
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#End Region
#Region "Class Declaration and variables"

    Public _msePUBGUserOptions As msePUBGUserOptionDto
    Public _msePUBGBunnyHop As msePUBGBunnyHopDto
    Public _msePUBGTurnMacro As msePUBGTurnMacroDto

    'Main animation Control
    Private LeftInitialPosition As Integer = 0
    ''' <summary>
    ''' All four positions start at zero, which EndMainAnimation treats as "not yet captured". The
    ''' values it computes are never zero, so capture happens once and later replays reuse the same
    ''' start and end points.
    ''' </summary>
    Private RightInitialPosition As Integer = 0
    Private LeftFinalPosition As Integer = 0
    Private RightFinalPosition As Integer = 0
    Private Const CS_DROPSHADOW As Integer = &H20000

#End Region
#Region "INIT AND PINVOKE "
    'Initializing object in the panel
    Private _loading As Boolean = False
    ''' <summary>
    ''' Per-panel step sizes in pixels for the slide-in timers. PlayAnimationOptions resets them to
    ''' 200 before each run, and each tick may halve them, so these initial values of 20 are never
    ''' used for motion.
    ''' </summary>
    Private _speedAnimation1 As Integer = 20
    Private _speedAnimation2 As Integer = 20
    Private _speedAnimation3 As Integer = 20
    Private _speedAnimation4 As Integer = 20
    ''' <summary>
    ''' Set once a panel reaches its resting place. Each flag stops its own timer from restarting
    ''' and also stops the halving loop in that timer's tick.
    ''' </summary>
    Private _endAnimation1 As Boolean = False
    Private _endAnimation2 As Boolean = False
    Private _endAnimation3 As Boolean = False
    Private _endAnimation4 As Boolean = False


    ''' <summary>
    ''' The flags passed to SetStyle are joined with Or before being applied with True.
    ''' Init_mse_main_devices then hides every child, so the page shows nothing until
    ''' EndMainAnimation runs.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or
        ControlStyles.OptimizedDoubleBuffer Or
        ControlStyles.UserPaint Or
        ControlStyles.SupportsTransparentBackColor, True)
        UpdateStyles()
        Init_mse_main_devices()

    End Sub
    Private Sub Init_mse_main_devices()
        Try
            BackColor = Color.Transparent

            For Each ctrl As Control In Controls
                ctrl.Visible = False
            Next
        Catch ex As Exception

        End Try

    End Sub
    Private Sub SetSkinImages()
        Try
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Entry point that shows the page. It captures the panel positions, parks the panels off
    ''' screen, fetches the saved data, gives each panel the parent form's corner skin, data objects
    ''' and client user, and finally starts the slide-in. It expects ParentForm to be an
    ''' mse_Main_1024; if it is not, the cast throws and the catch silently ends the method.
    ''' </summary>
    Public Sub EndMainAnimation()
        'Method for initialization and loading of the panels
        Dim mainForm As mse_Main_1024
        Try
            If LeftInitialPosition = 0 Then
                ' Worked example with the designer sizes: a panel 425 wide at Left 5 gives a start
                ' of 0 - 425 - 20 = -445 and an end of 5, fully off the left edge. This must run
                ' before the panels are moved below, or the current off-screen Left would be taken
                ' as the final position.
                LeftInitialPosition = (0 - Mse_control_UserOptions_PUBG1.Width) - 20
                LeftFinalPosition = Mse_control_UserOptions_PUBG1.Left
                ' With the designer's page width of 950 and a panel 425 wide at Left 522, the
                ' start is 950 + 425 + 20 = 1395, past the right edge, and the end is 522. The two
                ' right-hand panels share these values because both sit at Left 522.
                RightInitialPosition = Width + Mse_control_AutoSpot_PUBG1.Width + 20
                RightFinalPosition = Mse_control_AutoSpot_PUBG1.Left
            End If

            Mse_control_UserOptions_PUBG1.Left = LeftInitialPosition
            Mse_control_AutoTurn_PUBG1.Left = LeftInitialPosition

            Mse_control_AutoSpot_PUBG1.Left = RightInitialPosition
            Mse_control_BunnyHop_PUBG1.Left = RightInitialPosition

            For Each ctrl As Control In Controls
                ctrl.Visible = True
            Next
            ' Showing every child above also shows the save button, so it is hidden again until a
            ' value changes.
            button_save.Visible = False
            SetSkinImages()
            ' Must come before the With blocks, which hand the freshly fetched objects to the
            ' panels.
            LoadDataBase()
            'Will Pass the Color Scheme
            mainForm = DirectCast(Me.ParentForm, mse_Main_1024)

            With Mse_control_UserOptions_PUBG1
                ._mse_BottomLeft_Corner = mainForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainForm._mse_skin_main_RTCorner

                ' The panel gets the same object this page later fills in SaveUserOptions, not a
                ' separate copy. The turn panel below gets this object as well.
                ._localUserOptions = _msePUBGUserOptions
                ._clientuser = DirectCast(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()
            End With

            With Mse_control_AutoTurn_PUBG1
                ._mse_BottomLeft_Corner = mainForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainForm._mse_skin_main_RTCorner

                ._localTurnMacro = _msePUBGTurnMacro
                ._localUserOptions = _msePUBGUserOptions
                ._clientuser = DirectCast(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()
            End With

            ' This panel receives no data object, and SaveUserOptions reads nothing from it.
            With Mse_control_AutoSpot_PUBG1
                ._mse_BottomLeft_Corner = mainForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainForm._mse_skin_main_RTCorner

                ._clientuser = DirectCast(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()
            End With

            With Mse_control_BunnyHop_PUBG1
                ._mse_BottomLeft_Corner = mainForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainForm._mse_skin_main_RTCorner

                ._localBunnyHopMacro = _msePUBGBunnyHop
                ._clientuser = DirectCast(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()
            End With
            ' Started last, so the panels already hold their values when they begin to slide.
            PlayAnimationOptions()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Makes three calls to the service for the parent form's client user and replaces the three
    ''' public data objects. Any failure is swallowed, which leaves the earlier objects, or Nothing
    ''' on first load, in place and aborts the client.
    ''' </summary>
    Private Sub LoadDataBase()
        Dim mse_client As WebServiceSoapClient = Nothing
        Try
            mse_client = New WebServiceSoapClient
            With DirectCast(Me.ParentForm, mse_Main_1024)
                _msePUBGUserOptions = mse_client.getmsePUBGUserOption(.clientUser)
                _msePUBGBunnyHop = mse_client.getmsePUBGBunnyHopMacro(.clientUser)
                _msePUBGTurnMacro = mse_client.getmsePUBGTurnMacro(.clientUser)
            End With
            mse_client.Close()
        Catch ex As Exception
            If mse_client IsNot Nothing Then mse_client.Abort()

        End Try
    End Sub
    ''' <summary>
    ''' The Finally block makes sure base painting runs even if setting the quality modes throws.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            With e.Graphics
                .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            End With
        Catch ex As Exception

        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Sub InitClientValues()
        Try

        Catch ex As Exception

        End Try
    End Sub

#End Region
#Region "Save Client Options"
    ''' <summary>
    ''' Copies each panel's displayed values into the three data objects, then writes them to the
    ''' service in order: user options, then bunny hop, then turn macro. The save button is hidden
    ''' only if all three calls return True.
    ''' </summary>
    Sub SaveUserOptions()
        Dim m_mseclient As WebServiceSoapClient = Nothing
        Try
            m_mseclient = New WebServiceSoapClient

            ReadUserOptions(Mse_control_UserOptions_PUBG1, _msePUBGUserOptions)
            ReadTurnMacro(Mse_control_AutoTurn_PUBG1, _msePUBGTurnMacro, _msePUBGUserOptions)
            ReadBunnyHop(Mse_control_BunnyHop_PUBG1, _msePUBGBunnyHop)

            'Write to database
            If (m_mseclient.UpdatemsePUBGUserOption(DirectCast(Me.ParentForm, mse_Main_1024).clientUser, _msePUBGUserOptions) = True) Then
                ' Reached only after the user options update returns True. A False at any step
                ' skips the later updates, but the ones already written stay written.
                If (m_mseclient.UpdatemsePUBGBunnyHop(DirectCast(Me.ParentForm, mse_Main_1024).clientUser, _msePUBGBunnyHop) = True) Then
                    If (m_mseclient.UpdatemsePUBGTurnMacro(DirectCast(Me.ParentForm, mse_Main_1024).clientUser, _msePUBGTurnMacro) = True) Then
                        button_save.Visible = False
                    End If
                End If
            End If

            ' The button is still visible only when some update returned False, so its caption
            ' becomes the error marker. The click handler then refuses to save until MouseLeave
            ' restores "SAVE".
            If button_save.Visible = True Then
                button_save.Text = "ERROR"
            End If

            m_mseclient.Close()

        Catch ex As Exception
            If m_mseclient IsNot Nothing Then m_mseclient.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' The user-options panel's values into the user options; the live window's options dialog uses it too.
    ''' </summary>
    Friend Shared Sub ReadUserOptions(ByVal _control As mse_control_UserOptions_PUBG, ByVal _msePUBGUserOptions As msePUBGUserOptionDto)
        With _control
                ' CBool on a string accepts only text such as "true" or "false". Any other text
                ' throws, the catch ends the whole save before any service call, and the button
                ' keeps its "SAVE" text.
                _msePUBGUserOptions.Macro_OneKeyStart_Enabled = CBool(.oks_enabled.Text.ToLower)
                _msePUBGUserOptions.Macro_OneKeyNormal = CBool(.okn_Enabled.Text.ToString.ToLower)
                _msePUBGUserOptions.Macro_OneKeyAutoburst = CBool(.oka_Enabled.Text.ToString.ToLower)
                _msePUBGUserOptions.Macro_GetPrimary = CBool(.getPrimary.Text.ToString.ToLower)
                _msePUBGUserOptions.Macro_GetSecondary = CBool(.getSecondary.Text.ToString.ToLower)
                _msePUBGUserOptions.LightEffect_OneStart_Enable = CBool(.light_enabled.Text.ToString.ToLower)

                ' The light effect codes are Pulse_1K = 0, Pulse_AK = 1, Flash_1K = 2 and Flash_AK
                ' = 3. The same table is used for the turn and bunny hop panels below. If the text
                ' matches no case, the loaded value is kept.
                Select Case .effect_type.Text
                    Case mse_LightEffects.Flash_1K.ToString : _msePUBGUserOptions.LightEffect_OneStart_Type = mse_LightEffects.Flash_1K
                    Case mse_LightEffects.Flash_AK.ToString : _msePUBGUserOptions.LightEffect_OneStart_Type = mse_LightEffects.Flash_AK
                    Case mse_LightEffects.Pulse_1K.ToString : _msePUBGUserOptions.LightEffect_OneStart_Type = mse_LightEffects.Pulse_1K
                    Case mse_LightEffects.Pulse_AK.ToString : _msePUBGUserOptions.LightEffect_OneStart_Type = mse_LightEffects.Pulse_AK
                End Select

                _msePUBGUserOptions.LighEffect_ShootTheThrill_Enabled = CBool(.shoot_the_thrill.Text.ToString.ToLower)
        End With
    End Sub

    ''' <summary>
    ''' The turn panel's values into the turn macro, and its aim mode and sniper settings into the user options.
    ''' </summary>
    Friend Shared Sub ReadTurnMacro(ByVal _control As mse_control_AutoTurn_PUBG, ByVal _msePUBGTurnMacro As msePUBGTurnMacroDto, ByVal _msePUBGUserOptions As msePUBGUserOptionDto)
        With _control
                _msePUBGTurnMacro.Turn_isEnabled = CBool(.autoturn_isenabled.Text.ToLower)

                ' The turn codes are Left_45 = 0, Left_90 = 1, Right_45 = 2, Right_90 = 3,
                ' Left_180 = 4, Right_180 = 5 and Back_360 = 6. Unmatched text leaves the field
                ' unchanged.
                Select Case .turn_mode.Text
                    Case TurnMacroMode.Left_45.ToString : _msePUBGTurnMacro.Turn_mode = TurnMacroMode.Left_45
                    Case TurnMacroMode.Right_45.ToString : _msePUBGTurnMacro.Turn_mode = TurnMacroMode.Right_45
                    Case TurnMacroMode.Right_90.ToString : _msePUBGTurnMacro.Turn_mode = TurnMacroMode.Right_90
                    Case TurnMacroMode.Left_90.ToString : _msePUBGTurnMacro.Turn_mode = TurnMacroMode.Left_90
                    Case TurnMacroMode.Right_180.ToString : _msePUBGTurnMacro.Turn_mode = TurnMacroMode.Right_180
                    Case TurnMacroMode.Left_180.ToString : _msePUBGTurnMacro.Turn_mode = TurnMacroMode.Left_180
                    Case TurnMacroMode.Back_360.ToString : _msePUBGTurnMacro.Turn_mode = TurnMacroMode.Back_360
                End Select

                _msePUBGTurnMacro.LightEffect_Turn_Enable = CBool(.light_enabled.Text.ToString.ToLower)

                Select Case .effect_type.Text
                    Case mse_LightEffects.Flash_1K.ToString : _msePUBGTurnMacro.LightEffect_Turn_Type = mse_LightEffects.Flash_1K
                    Case mse_LightEffects.Flash_AK.ToString : _msePUBGTurnMacro.LightEffect_Turn_Type = mse_LightEffects.Flash_AK
                    Case mse_LightEffects.Pulse_1K.ToString : _msePUBGTurnMacro.LightEffect_Turn_Type = mse_LightEffects.Pulse_1K
                    Case mse_LightEffects.Pulse_AK.ToString : _msePUBGTurnMacro.LightEffect_Turn_Type = mse_LightEffects.Pulse_AK
                End Select

                ' Aim mode and the sniper settings are read from the turn panel but stored in the
                ' user options object, so they travel with the first update call.
                Select Case .aim_mode.Text
                    Case mse_AimMode.hold.ToString : _msePUBGUserOptions.Macro_Aim_Mode = mse_AimMode.hold
                    Case mse_AimMode.pressed.ToString : _msePUBGUserOptions.Macro_Aim_Mode = mse_AimMode.pressed
                End Select

                _msePUBGUserOptions.SniperAssult_isEnabled = CBool(.sniperassault_value.Text.ToString.ToLower)
                _msePUBGUserOptions.SniperAssult_QuickScope = .quickscope_ms.numericValue
        End With
    End Sub

    ''' <summary>
    ''' The bunny-hop panel's values into the bunny-hop macro.
    ''' </summary>
    Friend Shared Sub ReadBunnyHop(ByVal _control As mse_control_BunnyHop_PUBG, ByVal _msePUBGBunnyHop As msePUBGBunnyHopDto)
        With _control
                _msePUBGBunnyHop.BunnyHop_isEnabled = CBool(.bunnyhop_enabled.Text.ToLower)
                _msePUBGBunnyHop.BunnyHop_Delay = .bunnyhop_time_ms.numericValue
                _msePUBGBunnyHop.LightEffect_BunnyHop_Enable = CBool(.light_enabled.Text.ToString.ToLower)

                Select Case .effect_type.Text
                    Case mse_LightEffects.Flash_1K.ToString : _msePUBGBunnyHop.LightEffect_BunnyHop_Type = mse_LightEffects.Flash_1K
                    Case mse_LightEffects.Flash_AK.ToString : _msePUBGBunnyHop.LightEffect_BunnyHop_Type = mse_LightEffects.Flash_AK
                    Case mse_LightEffects.Pulse_1K.ToString : _msePUBGBunnyHop.LightEffect_BunnyHop_Type = mse_LightEffects.Pulse_1K
                    Case mse_LightEffects.Pulse_AK.ToString : _msePUBGBunnyHop.LightEffect_BunnyHop_Type = mse_LightEffects.Pulse_AK
                End Select
        End With
    End Sub
#End Region


    ''' <summary>
    ''' Saves only when the caption reads "SAVE", compared case-insensitively because the designer
    ''' text is "save". Whatever the caption, it then replays the slide-in.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            If button_save.Text.ToUpper = "SAVE" Then
                SaveUserOptions()
                ' Reloads from the service only after a fully successful save, which is signalled
                ' by the button being hidden.
                If button_save.Visible = False Then LoadDataBase()

            End If


            ' The panels are moved back to their cached off-screen starts so PlayAnimationOptions
            ' can slide them in again.
            Mse_control_UserOptions_PUBG1.Left = LeftInitialPosition
            Mse_control_AutoTurn_PUBG1.Left = LeftInitialPosition

            Mse_control_AutoSpot_PUBG1.Left = RightInitialPosition
            Mse_control_BunnyHop_PUBG1.Left = RightInitialPosition

            PlayAnimationOptions()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Leaving the button resets the font size and turns an "ERROR" caption back into "SAVE", which
    ''' allows the next click to save. The sender must be an mseLabel, or the cast throws and is
    ''' swallowed.
    ''' </summary>
    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        Try

            button_save.Font = New Font(DirectCast(sender, mseLabel).Font.Name, 18)
            button_save.Text = "SAVE"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Follows the same rule as the panel Value_Changed handler: it shows the save button unless
    ''' _loading is set.
    ''' </summary>
    Private Sub control_value_changed(sender As mse_small_colorpicker)
        Try
            If _loading = False Then
                button_save.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' DoubleBuffered is a protected member of Control, so it is set through reflection on each
    ''' direct child. Nested controls inside the panels are not reached.
    ''' </summary>
    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim doubleBufferPropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each control As Control In Me.Controls
                Try
                    ' Each child gets its own Try, so one failing control does not stop the rest.
                    doubleBufferPropertyInfo.SetValue(control, True, Nothing)
                Catch ex As Exception

                End Try

            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Resets all four slides: 1 ms intervals, cleared end flags and a 200-pixel starting step. It
    ''' then starts the timers and hides each panel's contents. The tick handlers show the contents
    ''' again when a panel arrives.
    ''' </summary>
    Sub PlayAnimationOptions()
        Try
            TimerAnimationOneStart.Interval = 1
            TimerAnimationAutoSpot.Interval = 1
            TimerAnimationTurn.Interval = 1
            TimerAnimationBunnyHop.Interval = 1

            _endAnimation1 = False
            _endAnimation2 = False
            _endAnimation3 = False
            _endAnimation4 = False

            _speedAnimation1 = 200
            _speedAnimation2 = 200
            _speedAnimation3 = 200
            _speedAnimation4 = 200

            TimerAnimationOneStart.Start()
            TimerAnimationAutoSpot.Start()
            TimerAnimationTurn.Start()
            TimerAnimationBunnyHop.Start()

            For Each ctrl As Control In Mse_control_UserOptions_PUBG1.Controls
                ctrl.Visible = False
            Next
            For Each ctrl As Control In Mse_control_AutoTurn_PUBG1.Controls
                ctrl.Visible = False
            Next

            For Each ctrl As Control In Mse_control_AutoSpot_PUBG1.Controls
                ctrl.Visible = False
            Next


            For Each ctrl As Control In Mse_control_BunnyHop_PUBG1.Controls
                ctrl.Visible = False
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves the top-left panel right by the current step, halving the step as it nears the end.
    ''' Traced from -445 to 5, the panel passes -245, -145, -95, -45, -20, -8, -2, 1, 2, 3 and 4,
    ''' then stops because 4 + 1 is not less than 5.
    ''' </summary>
    Private Sub TimerAnimationOneStart_Tick(sender As Object, e As EventArgs) Handles TimerAnimationOneStart.Tick
        Try
            TimerAnimationOneStart.Stop()
            ' The step is halved until two steps would no longer pass the end, or until it reaches
            ' 1. Integer division keeps the step whole, and the <> 1 test stops the loop from
            ' reaching zero.
            While ((Mse_control_UserOptions_PUBG1.Location.X + _speedAnimation1 > LeftFinalPosition - _speedAnimation1) _
                    And (_speedAnimation1 <> 1) And (_endAnimation1 = False))
                _speedAnimation1 \= 2
            End While
            If Mse_control_UserOptions_PUBG1.Location.X + _speedAnimation1 < LeftFinalPosition Then
                Mse_control_UserOptions_PUBG1.Location = New Point((Mse_control_UserOptions_PUBG1.Location.X +
                _speedAnimation1), Mse_control_UserOptions_PUBG1.Location.Y)
            Else
                For Each ctrl As Control In Mse_control_UserOptions_PUBG1.Controls
                    ctrl.Visible = True
                Next
                _endAnimation1 = True
            End If

            ' The timer is stopped at the start of each tick and restarted only while the panel is
            ' unfinished, so after arrival no further ticks occur.
            If _endAnimation1 = False Then TimerAnimationOneStart.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same slide as the top-left panel, using its own step and flag, and it also stops at the left
    ''' final position.
    ''' </summary>
    Private Sub TimerAnimationTurn_Tick(sender As Object, e As EventArgs) Handles TimerAnimationTurn.Tick
        Try
            TimerAnimationTurn.Stop()
            While ((Mse_control_AutoTurn_PUBG1.Location.X + _speedAnimation2 > LeftFinalPosition - _speedAnimation2) _
                    And (_speedAnimation2 <> 1) And (_endAnimation2 = False))
                _speedAnimation2 \= 2
            End While
            If Mse_control_AutoTurn_PUBG1.Location.X + _speedAnimation2 < LeftFinalPosition Then
                Mse_control_AutoTurn_PUBG1.Location = New Point((Mse_control_AutoTurn_PUBG1.Location.X +
                _speedAnimation2), Mse_control_AutoTurn_PUBG1.Location.Y)
            Else
                For Each ctrl As Control In Mse_control_AutoTurn_PUBG1.Controls
                    ctrl.Visible = True
                Next
                _endAnimation2 = True
            End If

            If _endAnimation2 = False Then TimerAnimationTurn.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the left slide: it subtracts the step and tests against the right final position
    ''' plus the step. From 1395 toward 522 the positions run 1195, 995, 795, 695, 645, 595, 570 and
    ''' onward as the step halves.
    ''' </summary>
    Private Sub TimerAnimationAutoSpot_Tick(sender As Object, e As EventArgs) Handles TimerAnimationAutoSpot.Tick
        Try
            TimerAnimationAutoSpot.Stop()
            While ((Mse_control_AutoSpot_PUBG1.Left - _speedAnimation3 < RightFinalPosition + _speedAnimation3) _
                    And (_speedAnimation3 <> 1) And (_endAnimation3 = False))
                _speedAnimation3 \= 2
            End While
            If Mse_control_AutoSpot_PUBG1.Left - _speedAnimation3 > RightFinalPosition Then
                Mse_control_AutoSpot_PUBG1.Location = New Point((Mse_control_AutoSpot_PUBG1.Location.X -
                _speedAnimation3), Mse_control_AutoSpot_PUBG1.Location.Y)
            Else
                For Each ctrl As Control In Mse_control_AutoSpot_PUBG1.Controls
                    ctrl.Visible = False
                Next
                _endAnimation3 = True
            End If

            If _endAnimation3 = False Then TimerAnimationAutoSpot.Start()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same leftward slide as the AutoSpot panel, using its own step and flag, and it arrives at
    ''' the shared right final position.
    ''' </summary>
    Private Sub TimerAnimationBunnyHop_Tick(sender As Object, e As EventArgs) Handles TimerAnimationBunnyHop.Tick
        Try
            TimerAnimationBunnyHop.Stop()
            While ((Mse_control_BunnyHop_PUBG1.Left - _speedAnimation4 < RightFinalPosition + _speedAnimation4) _
                    And (_speedAnimation4 <> 1) And (_endAnimation4 = False))
                _speedAnimation4 \= 2
            End While
            If Mse_control_BunnyHop_PUBG1.Left - _speedAnimation4 > RightFinalPosition Then
                Mse_control_BunnyHop_PUBG1.Location = New Point((Mse_control_BunnyHop_PUBG1.Location.X -
                _speedAnimation4), Mse_control_BunnyHop_PUBG1.Location.Y)
            Else
                For Each ctrl As Control In Mse_control_BunnyHop_PUBG1.Controls
                    ctrl.Visible = True
                Next
                _endAnimation4 = True
            End If

            If _endAnimation4 = False Then TimerAnimationBunnyHop.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all four panels. Any change shows the save button unless _loading is set.
    ''' </summary>
    Private Sub Mse_control_UserOptions_PUBG1_Value_Changed(sender As Object) Handles Mse_control_UserOptions_PUBG1.Value_Changed, _
        Mse_control_AutoSpot_PUBG1.Value_Changed, Mse_control_AutoTurn_PUBG1.Value_Changed, Mse_control_BunnyHop_PUBG1.Value_Changed
        Try
            If _loading = False Then
                button_save.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
