Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports DORMELIO.MseService
''' <summary>
''' Each of the four cards is laid out by the designer at its resting spot, and this class slides
''' them in from off-screen. The left pair ends at the user-options card's designer Left, and the
''' right pair at the auto-spot card's. It also keeps the three settings objects that the cards edit
''' and that the save button sends back to the service.
''' </summary>
Public Class mse_submain_Options_CSGO
    ''' <summary>
    ''' Filled by LoadDataBase and passed by reference to the user-options and auto-turn cards, so
    ''' edits made through those cards and SaveUserOptions land in the same object.
    ''' </summary>
    Public _mseCSGOUserOptions As MseService.mseCSGOUserOptionDto
    Public _mseCSGOBunnyHop As MseService.mseCSGOBunnyHopDto
    Public _mseCSGOTurnMacro As MseService.mseCSGOTurnMacroDto
    ''' <summary>
    ''' Left cards start at the Initial value and stop at the Final value; right cards do the same
    ''' with the Right pair. All four stay 0 until the first EndMainAnimation captures them.
    ''' </summary>
    Dim LeftInitialPosition As Integer = 0
    Dim RightInitialPosition As Integer = 0
    Dim LeftFinalPosition As Integer = 0
    Dim RightFinalPosition As Integer = 0
    Private Const CS_DROPSHADOW As Integer = &H20000

    ''' <summary>
    ''' Only read here, where it blocks the save button from showing; while it is False, every value
    ''' change from a card marks the panel as unsaved.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' Step size in pixels for each card's slide. PlayAnimationOptions resets it to 200, and the
    ''' tick handlers halve it as the card nears its resting place.
    ''' </summary>
    Private _speedAnimation1 As Integer = 20
    Private _speedAnimation2 As Integer = 20
    Private _speedAnimation3 As Integer = 20
    Private _speedAnimation4 As Integer = 20


    ''' <summary>
    ''' Set by a tick handler when its card has arrived; it stops that handler from re-arming its
    ''' timer and from shrinking the step further.
    ''' </summary>
    Private _endAnimation1 As Boolean = False
    Private _endAnimation2 As Boolean = False
    Private _endAnimation3 As Boolean = False
    Private _endAnimation4 As Boolean = False


    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim param As CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED, so Windows paints this control and all its children as one
            ' double-buffered pass, which cuts flicker while the cards move.
            param.ExStyle = param.ExStyle Or &H2000000
            Return param
        End Get
    End Property



    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        SetStyle(CType(0, ControlStyles), True)
        UpdateStyles()
        ' Add any initialization after the InitializeComponent() call.
        Init_mse_main_devices()
    End Sub


    ''' <summary>
    ''' Hides every child at construction, so nothing shows until EndMainAnimation places the cards
    ''' off-screen and reveals them.
    ''' </summary>
    Private Sub Init_mse_main_devices()
        Try
            Me.BackColor = Color.Transparent
            For Each _control As Control In Me.Controls
                _control.Visible = False
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetSkinImages()
        Try

            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Shows the panel: puts the cards off-screen, loads settings from the service, hands the skin
    ''' corners, settings objects and client user to each card, then starts the slide-in. The parent
    ''' form must be an mse_Main_1024, or the swallowed cast failure stops the setup partway.
    ''' </summary>
    Public Sub EndMainAnimation()
        Try
            ' Positions are captured only on the first call, because later calls would read the
            ' cards' current, possibly moved, Left values. For example, with a width of 425 and a
            ' designer Left of 5, the left cards start at -445. On the 950-wide panel the right
            ' cards start at 950+425+20 = 1395 and stop at 522.
            If LeftInitialPosition = 0 Then
                LeftInitialPosition = -Mse_control_UserOptions_CSGO1.Width - 20
                LeftFinalPosition = Mse_control_UserOptions_CSGO1.Left

                RightInitialPosition = Me.Width + Mse_control_AutoSpot_CSGO1.Width + 20
                RightFinalPosition = Mse_control_AutoSpot_CSGO1.Left
            End If

            Mse_control_UserOptions_CSGO1.Left = LeftInitialPosition
            Mse_control_AutoTurn_CSGO1.Left = LeftInitialPosition
            Mse_control_AutoSpot_CSGO1.Left = RightInitialPosition
            Mse_control_BunnyHop_CSGO1.Left = RightInitialPosition
            For Each _control As Control In Me.Controls
                _control.Visible = True
            Next
            ' The loop above made the save button visible too; it is hidden again because freshly
            ' loaded settings have no unsaved changes.
            button_save.Visible = False
            SetSkinImages()
            ' Must run before the cards' InitClientValues below, since the settings objects handed
            ' to the cards come from this load.
            LoadDataBase()

            Dim mainReference As mse_Main_1024 = Me.ParentForm
            With Mse_control_UserOptions_CSGO1
                ._mse_BottomLeft_Corner = mainReference._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainReference._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainReference._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainReference._mse_skin_main_RTCorner
                ._localUserOptions = _mseCSGOUserOptions
                ._clientuser = CType(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()
            End With
            With Mse_control_AutoTurn_CSGO1
                ._mse_BottomLeft_Corner = mainReference._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainReference._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainReference._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainReference._mse_skin_main_RTCorner
                ._localTurnMacro = _mseCSGOTurnMacro
                ._localUserOptions = _mseCSGOUserOptions
                ._clientuser = CType(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()
            End With
            With Mse_control_AutoSpot_CSGO1
                ._mse_BottomLeft_Corner = mainReference._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainReference._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainReference._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainReference._mse_skin_main_RTCorner
                ._clientuser = CType(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()
            End With
            With Mse_control_BunnyHop_CSGO1
                ._mse_BottomLeft_Corner = mainReference._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainReference._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainReference._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainReference._mse_skin_main_RTCorner
                ._localBunnyHopMacro = _mseCSGOBunnyHop
                ._clientuser = CType(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()
            End With
            PlayAnimationOptions()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fetches the three settings groups for the parent form's client user with one SOAP client,
    ''' then closes it. If a call throws, the fields after it keep their earlier values and the
    ''' client is aborted.
    ''' </summary>
    Private Sub LoadDataBase()
        Dim mseClient As MseService.WebServiceSoapClient = Nothing
        Try
            mseClient = New MseService.WebServiceSoapClient

            Dim mainReference As mse_Main_1024 = Me.ParentForm

            _mseCSGOUserOptions = mseClient.getmseCSGOUserOption(mainReference.clientUser)
            _mseCSGOBunnyHop = mseClient.getmseCSGOBunnyHopMacro(mainReference.clientUser)
            _mseCSGOTurnMacro = mseClient.getmseCSGOTurnMacro(mainReference.clientUser)


            mseClient.Close()
        Catch ex As Exception
            If mseClient IsNot Nothing Then mseClient.Abort()

        End Try
    End Sub

    ''' <summary>
    ''' Sets only quality modes on the Graphics object; the base class does all the painting, and it
    ''' runs in Finally so it happens even if setting the modes fails.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics
        Try
            g = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed


        Catch ex As Exception
        Finally
            MyBase.OnPaint(e)
        End Try
    End Sub

    Public Sub InitClientValues()
        Try

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Copies what the cards display back into the three settings objects, then sends them one
    ''' after another. Flag fields get the control text in lower case, for example "True" becomes
    ''' "true". An effect or mode text that matches no Case leaves the stored number unchanged.
    ''' </summary>
    Public Sub SaveUserOptions()
        Dim mseClient As mseSERVICE.WebServiceSoapClient = Nothing
        Try
            mseClient = New mseSERVICE.WebServiceSoapClient

            With Mse_control_UserOptions_CSGO1
                _mseCSGOUserOptions.Macro_OneKeyStart_Enabled = .oks_enabled.Text.ToLower
                _mseCSGOUserOptions.Macro_OneKeyNormal = .okn_Enabled.Text.ToString.ToLower
                _mseCSGOUserOptions.Macro_OneKeyAutoburst = .oka_Enabled.Text.ToString.ToLower
                _mseCSGOUserOptions.Macro_GetPrimary = .getPrimary.Text.ToString.ToLower
                _mseCSGOUserOptions.Macro_GetSecondary = .getSecondary.Text.ToString.ToLower


                _mseCSGOUserOptions.LightEffect_OneStart_Enable = .light_enabled.Text.ToString.ToLower
                ' Light-effect names map to stored codes as Pulse_1K 0, Pulse_AK 1, Flash_1K 2 and
                ' Flash_AK 3. The same mapping is repeated for the turn and bunny-hop effects
                ' below.
                Select Case .effect_type.Text
                    Case mse_LightEffects.Flash_1K.ToString
                        _mseCSGOUserOptions.LightEffect_OneStart_Type = mse_LightEffects.Flash_1K
                    Case mse_LightEffects.Flash_AK.ToString
                        _mseCSGOUserOptions.LightEffect_OneStart_Type = mse_LightEffects.Flash_AK
                    Case mse_LightEffects.Pulse_1K.ToString
                        _mseCSGOUserOptions.LightEffect_OneStart_Type = mse_LightEffects.Pulse_1K
                    Case mse_LightEffects.Pulse_AK.ToString
                        _mseCSGOUserOptions.LightEffect_OneStart_Type = mse_LightEffects.Pulse_AK
                End Select
                _mseCSGOUserOptions.LighEffect_ShootTheThrill_Enabled = .shoot_the_thrill.Text.ToString.ToLower
            End With
            With Mse_control_AutoTurn_CSGO1
                _mseCSGOTurnMacro.Turn_isEnabled = .autoturn_isenabled.Text.ToLower
                ' Turn directions map to codes 0 to 6 in the order Left_45, Left_90, Right_45,
                ' Right_90, Left_180, Right_180, Back_360, which differs from the order of the
                ' Case lines.
                Select Case .turn_mode.Text
                    Case TurnMacroMode.Left_45.ToString
                        _mseCSGOTurnMacro.Turn_mode = TurnMacroMode.Left_45
                    Case TurnMacroMode.Right_45.ToString
                        _mseCSGOTurnMacro.Turn_mode = TurnMacroMode.Right_45
                    Case TurnMacroMode.Right_90.ToString
                        _mseCSGOTurnMacro.Turn_mode = TurnMacroMode.Right_90
                    Case TurnMacroMode.Left_90.ToString
                        _mseCSGOTurnMacro.Turn_mode = TurnMacroMode.Left_90
                    Case TurnMacroMode.Right_180.ToString
                        _mseCSGOTurnMacro.Turn_mode = TurnMacroMode.Right_180
                    Case TurnMacroMode.Left_180.ToString
                        _mseCSGOTurnMacro.Turn_mode = TurnMacroMode.Left_180
                    Case TurnMacroMode.Back_360.ToString
                        _mseCSGOTurnMacro.Turn_mode = TurnMacroMode.Back_360
                End Select

                _mseCSGOTurnMacro.LightEffect_Turn_Enable = .light_enabled.Text.ToString.ToLower
                Select Case .effect_type.Text
                    Case mse_LightEffects.Flash_1K.ToString
                        _mseCSGOTurnMacro.LightEffect_Turn_Type = mse_LightEffects.Flash_1K
                    Case mse_LightEffects.Flash_AK.ToString
                        _mseCSGOTurnMacro.LightEffect_Turn_Type = mse_LightEffects.Flash_AK
                    Case mse_LightEffects.Pulse_1K.ToString
                        _mseCSGOTurnMacro.LightEffect_Turn_Type = mse_LightEffects.Pulse_1K
                    Case mse_LightEffects.Pulse_AK.ToString
                        _mseCSGOTurnMacro.LightEffect_Turn_Type = mse_LightEffects.Pulse_AK
                End Select
                ' Aim mode and sniper settings are shown on the turn card but stored in the
                ' user-options object, so they travel with the first update call rather than with
                ' the turn macro.
                Select Case .aim_mode.Text
                    Case mse_AimMode.hold.ToString
                        _mseCSGOUserOptions.Macro_Aim_Mode = mse_AimMode.hold
                    Case mse_AimMode.pressed.ToString
                        _mseCSGOUserOptions.Macro_Aim_Mode = mse_AimMode.pressed
                End Select
                _mseCSGOUserOptions.SniperAssult_isEnabled = .sniperassault_value.Text.ToString.ToLower
                _mseCSGOUserOptions.SniperAssult_QuickScope = .quickscope_ms.numericValue
            End With
            With Mse_control_BunnyHop_CSGO1
                _mseCSGOBunnyHop.BunnyHop_isEnabled = .bunnyhop_enabled.Text.ToLower
                _mseCSGOBunnyHop.BunnyHop_Delay = .bunnyhop_time_ms.numericValue

                _mseCSGOBunnyHop.LightEffect_BunnyHop_Enable = .light_enabled.Text.ToString.ToLower
                Select Case .effect_type.Text
                    Case mse_LightEffects.Flash_1K.ToString
                        _mseCSGOBunnyHop.LightEffect_BunnyHop_Type = mse_LightEffects.Flash_1K
                    Case mse_LightEffects.Flash_AK.ToString
                        _mseCSGOBunnyHop.LightEffect_BunnyHop_Type = mse_LightEffects.Flash_AK
                    Case mse_LightEffects.Pulse_1K.ToString
                        _mseCSGOBunnyHop.LightEffect_BunnyHop_Type = mse_LightEffects.Pulse_1K
                    Case mse_LightEffects.Pulse_AK.ToString
                        _mseCSGOBunnyHop.LightEffect_BunnyHop_Type = mse_LightEffects.Pulse_AK
                End Select
            End With

            ' Each update runs only if the one before returned True. The save button is hidden
            ' only when all three succeed; a False result or an exception leaves it visible.
            If mseClient.UpdatemseCSGOUserOption(CType(Me.ParentForm, mse_Main_1024).clientUser, _mseCSGOUserOptions) Then
                If mseClient.UpdatemseCSGOBunnyHop(CType(Me.ParentForm, mse_Main_1024).clientUser, _mseCSGOBunnyHop) Then
                    If mseClient.UpdatemseCSGOTurnMacro(CType(Me.ParentForm, mse_Main_1024).clientUser, _mseCSGOTurnMacro) Then
                        button_save.Visible = False
                    End If
                End If
            End If
            ' A visible button here means an update returned False, so its caption becomes ERROR.
            ' MouseLeave restores the caption, and only a SAVE caption lets a click save.
            If button_save.Visible = True Then
                button_save.Text = "ERROR"
            End If
            mseClient.Close()
        Catch ex As Exception
            If mseClient IsNot Nothing Then mseClient.Abort()

        End Try
    End Sub


    ''' <summary>
    ''' Clicking while the caption reads ERROR skips saving and only replays the slide-in. After a
    ''' full save the settings are reloaded from the service, so the panel's objects match what was
    ''' stored.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try

            If button_save.Text.ToUpper = "SAVE" Then
                SaveUserOptions()
                If button_save.Visible = False Then
                    LoadDataBase()
                End If
            End If
            ' The stored start positions must already exist, which EndMainAnimation guarantees.
            ' Without this reset, PlayAnimationOptions would start from the resting spot and each
            ' card would finish on its first tick.
            Mse_control_UserOptions_CSGO1.Left = LeftInitialPosition
            Mse_control_AutoTurn_CSGO1.Left = LeftInitialPosition
            Mse_control_AutoSpot_CSGO1.Left = RightInitialPosition
            Mse_control_BunnyHop_CSGO1.Left = RightInitialPosition
            PlayAnimationOptions()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        Try

            ' Rebuilds the font at size 18 from the current face name and restores the SAVE
            ' caption, which clears an ERROR state once the pointer leaves the button.
            button_save.Font = New Font(CType(sender, mseLabel).Font.Name, 18)
            button_save.Text = "SAVE"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub control_value_changed(sender As mse_small_colorpicker)
        Try
            If _loading = False Then
                button_save.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DoubleBuffered is protected on Control, so reflection is used to switch it on for
            ' each direct child. Nested controls inside the cards are not reached. The inner Try
            ' keeps one failing control from stopping the rest.
            Dim dbProp = GetType(Control).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            For Each _control As Control In Me.Controls
                Try
                    dbProp.SetValue(_control, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restarts all four slides together: each card gets a 200-pixel step and a cleared end flag. A
    ''' 1 ms interval asks for the fastest ticks, which the Windows Forms timer limits to its own
    ''' resolution.
    ''' </summary>
    Public Sub PlayAnimationOptions()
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

            ' Ticks run on the UI thread only after this method returns, so the cards' contents
            ' are always hidden before any movement. Each tick handler shows them again when its
            ' card arrives.
            For Each _control As Control In Mse_control_UserOptions_CSGO1.Controls
                _control.Visible = False
            Next
            For Each _control As Control In Mse_control_AutoTurn_CSGO1.Controls
                _control.Visible = False
            Next
            For Each _control As Control In Mse_control_AutoSpot_CSGO1.Controls
                _control.Visible = False
            Next
            For Each _control As Control In Mse_control_BunnyHop_CSGO1.Controls
                _control.Visible = False
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerAnimationOneStart_Tick(sender As Object, e As EventArgs) Handles TimerAnimationOneStart.Tick
        Try

            ' The timer is stopped while the step is computed and started again only if the card
            ' has not arrived, so ticks never overlap.
            TimerAnimationOneStart.Stop()
            ' Halves the step until moving no longer passes within one step of the target. The
            ' Integer assignment rounds to even, so 200 goes to 100, 50, 25, 12, 6, 3, 2 and then
            ' 1, where the loop stops. For example, from -245 toward 5: -245+200 is above 5-200,
            ' so the step drops to 100, and the card moves to -145.
            While ((Mse_control_UserOptions_CSGO1.Location.X + _speedAnimation1) > (LeftFinalPosition - _speedAnimation1)) And _speedAnimation1 <> 1 And _endAnimation1 = False
                _speedAnimation1 /= 2
            End While
            ' The card moves only while the step keeps it short of LeftFinalPosition. With a step
            ' of 1 it stops one pixel before the target, at 4 when the target is 5, and then its
            ' children are shown.
            If Mse_control_UserOptions_CSGO1.Location.X + _speedAnimation1 < LeftFinalPosition Then
                Mse_control_UserOptions_CSGO1.Location = New Point(Mse_control_UserOptions_CSGO1.Location.X + _speedAnimation1, Mse_control_UserOptions_CSGO1.Location.Y)

            Else
                For Each _control As Control In Mse_control_UserOptions_CSGO1.Controls
                    _control.Visible = True
                Next
                _endAnimation1 = True
            End If
            If _endAnimation1 = False Then TimerAnimationOneStart.Start()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerAnimationTurn_Tick(sender As Object, e As EventArgs) Handles TimerAnimationTurn.Tick
        Try


            TimerAnimationTurn.Stop()
            ' Uses the same halving and arrival rule as the user-options card, with its own step
            ' and flag but the shared left target. Both left cards therefore move in step and
            ' arrive together.
            While ((Mse_control_AutoTurn_CSGO1.Location.X + _speedAnimation2) > (LeftFinalPosition - _speedAnimation2)) And _speedAnimation2 <> 1 And _endAnimation2 = False
                _speedAnimation2 /= 2
            End While
            If Mse_control_AutoTurn_CSGO1.Location.X + _speedAnimation2 < LeftFinalPosition Then
                Mse_control_AutoTurn_CSGO1.Location = New Point(Mse_control_AutoTurn_CSGO1.Location.X + _speedAnimation2, Mse_control_AutoTurn_CSGO1.Location.Y)

            Else
                For Each _control As Control In Mse_control_AutoTurn_CSGO1.Controls
                    _control.Visible = True
                Next
                _endAnimation2 = True
            End If
            If _endAnimation2 = False Then TimerAnimationTurn.Start()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerAnimationAutoSpot_Tick(sender As Object, e As EventArgs) Handles TimerAnimationAutoSpot.Tick
        Try

            TimerAnimationAutoSpot.Stop()
            ' The mirror of the left rule for a card moving leftward. Starting at 1395 toward 522,
            ' 1395-200 is not below 522+200, so the card moves to 1195 with the full step, and the
            ' step shrinks only near the target.
            While ((Mse_control_AutoSpot_CSGO1.Left - _speedAnimation3) < (RightFinalPosition + _speedAnimation3)) And _speedAnimation3 <> 1 And _endAnimation3 = False
                _speedAnimation3 /= 2
            End While
            ' The card moves only while one step keeps it to the right of RightFinalPosition, so
            ' it finishes one pixel right of the target once the step is 1.
            If Mse_control_AutoSpot_CSGO1.Left - _speedAnimation3 > RightFinalPosition Then
                Mse_control_AutoSpot_CSGO1.Location = New Point(Mse_control_AutoSpot_CSGO1.Location.X - _speedAnimation3, Mse_control_AutoSpot_CSGO1.Location.Y)

            Else
                For Each _control As Control In Mse_control_AutoSpot_CSGO1.Controls
                    _control.Visible = False
                Next
                _endAnimation3 = True
            End If
            If _endAnimation3 = False Then TimerAnimationAutoSpot.Start()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerAnimationBunnyHop_Tick(sender As Object, e As EventArgs) Handles TimerAnimationBunnyHop.Tick
        Try

            TimerAnimationBunnyHop.Stop()
            ' Uses the same leftward rule as the auto-spot card with the shared right target, so
            ' the two right cards arrive together.
            While ((Mse_control_BunnyHop_CSGO1.Left - _speedAnimation4) < (RightFinalPosition + _speedAnimation4)) And _speedAnimation4 <> 1 And _endAnimation4 = False
                _speedAnimation4 /= 2
            End While
            If Mse_control_BunnyHop_CSGO1.Left - _speedAnimation4 > RightFinalPosition Then
                Mse_control_BunnyHop_CSGO1.Location = New Point(Mse_control_BunnyHop_CSGO1.Location.X - _speedAnimation4, Mse_control_BunnyHop_CSGO1.Location.Y)

            Else
                For Each _control As Control In Mse_control_BunnyHop_CSGO1.Controls
                    _control.Visible = True
                Next
                _endAnimation4 = True
            End If
            If _endAnimation4 = False Then TimerAnimationBunnyHop.Start()


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One handler covers the Value_Changed event of all four cards, so any edit on any card shows
    ''' the save button.
    ''' </summary>
    Private Sub Mse_control_UserOptions_CSGO1_Value_Changed(sender As Object) Handles Mse_control_UserOptions_CSGO1.Value_Changed, Mse_control_BunnyHop_CSGO1.Value_Changed, Mse_control_AutoTurn_CSGO1.Value_Changed, Mse_control_AutoSpot_CSGO1.Value_Changed
        Try
            If _loading = False Then
                button_save.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
