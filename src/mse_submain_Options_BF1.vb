Imports Corale.Colore.Core
Imports DORMELIO.MseService

''' <summary>
''' Hosts four settings boxes on a transparent, double-buffered panel, slides them in from the left
''' and right edges, and moves macro, aim and lighting settings between those boxes and a SOAP web
''' service. EndMainAnimation is the entry point: it fixes the off-screen start and on-screen end
''' positions, fetches the four DTOs through LoadDataBase, gives each box the parent form's skin
''' corners, its DTO and the client user, then starts the slide with PlayAnimationOptions. Each of
''' four timers moves one box and reveals that box's inner controls when it arrives. A Value_Changed
''' from any box shows the save button. Clicking it makes SaveUserOptions copy the box texts into
''' the shared DTOs and send them, and the panel then reloads and replays the slide.
''' </summary>
Public Class mse_submain_Options_BF1
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' The four DTOs are filled by LoadDataBase and handed to the boxes in EndMainAnimation.
    ''' SaveUserOptions overwrites their fields from the box texts before sending them back to the
    ''' service.
    ''' </summary>
    Public _mseBF1UserOptions As mseBF1UserOptionDto
    Public _mseBF1AutoSpotMacro As mseBF1AutoSpotMacroDto
    Public _mseBF1ReviveMacro As mseBF1ReviveMacroDto
    Public _mseBF1TurnMacro As mseBF1TurnMacroDto

    ''' <summary>
    ''' Zero means "not yet computed": EndMainAnimation fills these four positions once, while the
    ''' boxes still sit at their designer locations. The left boxes start at LeftInitialPosition and
    ''' stop near LeftFinalPosition; the right boxes do the same with the right pair.
    ''' </summary>
    Private LeftInitialPosition As Integer = 0
    Private RightInitialPosition As Integer = 0
    Private LeftFinalPosition As Integer = 0
    Private RightFinalPosition As Integer = 0
    Private Const CS_DROPSHADOW As Integer = &H20000
    Private _loading As Boolean = False
    ''' <summary>
    ''' Per-box step size in pixels and done flag. Index 1 is the user-options box, 2 auto-turn, 3
    ''' auto-spot and 4 revive. PlayAnimationOptions resets them to 200 and False before every
    ''' slide.
    ''' </summary>
    Private _speedAnimation1 As Integer = 20
    Private _speedAnimation2 As Integer = 20

    Private _speedAnimation3 As Integer = 20
    Private _speedAnimation4 As Integer = 20

    Private _endAnimation1 As Boolean = False
    Private _endAnimation2 As Boolean = False
    Private _endAnimation3 As Boolean = False
    Private _endAnimation4 As Boolean = False

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim prams As CreateParams = MyBase.CreateParams
            ' Adds an extended window style bit to whatever the base class returns, so every
            ' window handle this control creates carries it.
            prams.ExStyle = prams.ExStyle Or &H2000000
            Return prams
        End Get
    End Property


    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        Me.SetStyle(Nothing, True)
        Me.UpdateStyles()
        ' Hides every child right after construction; they stay hidden until EndMainAnimation
        ' shows them.
        Init_mse_main_devices()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Init_mse_main_devices()
        Try
            Me.BackColor = Color.Transparent
            For Each _ctrl As Control In Me.Controls
                _ctrl.Visible = False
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
    ''' Must run after the panel is placed on an mse_Main_1024. Otherwise the parent-form casts
    ''' throw, the empty Catch swallows the error, and the boxes keep no data and do not slide.
    ''' </summary>
    Public Sub EndMainAnimation()
        Try
            ' With 425-wide boxes and the designer layout, this gives LeftInitialPosition = 0 -
            ' 425 - 20 = -445 and LeftFinalPosition = 5. With the panel 950 wide,
            ' RightInitialPosition = 950 + 425 + 20 = 1395 and RightFinalPosition = 522. Because
            ' -445 is non-zero, later calls keep these values instead of reading the boxes'
            ' current, already animated Left.
            If LeftInitialPosition = 0 Then
                LeftInitialPosition = 0 - Me.Mse_control_UserOptions_BF11.Width - 20
                LeftFinalPosition = Me.Mse_control_UserOptions_BF11.Left
                RightInitialPosition = Me.Width + Me.Mse_control_AutoSpot_BF11.Width + 20
                RightFinalPosition = Me.Mse_control_AutoSpot_BF11.Left
            End If
            ' Parks both left boxes off the left edge and both right boxes off the right edge
            ' before they are made visible, so they do not flash at their final spot.
            Me.Mse_control_UserOptions_BF11.Left = LeftInitialPosition
            Me.Mse_control_AutoTurn_BF11.Left = LeftInitialPosition
            Me.Mse_control_AutoSpot_BF11.Left = RightInitialPosition
            Me.Mse_control_Revive_BF11.Left = RightInitialPosition

            For Each _ctrl As Control In Me.Controls
                _ctrl.Visible = True
            Next
            Me.button_save.Visible = False
            SetSkinImages()
            ' The data must be loaded before the With blocks below, because each box receives the
            ' DTO references held in the fields at that moment.
            LoadDataBase()
            Dim _mainForm As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)
            With Me.Mse_control_UserOptions_BF11
                ._mse_BottomLeft_Corner = _mainForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _mainForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _mainForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _mainForm._mse_skin_main_RTCorner
                ._localUserOptions = _mseBF1UserOptions
                ._clientuser = CType(Me.ParentForm, mse_Main_1024).clientUser
                ' The box reads the values it was just given, so InitClientValues has to come
                ' after all the assignments above.
                .InitClientValues()

            End With
            With Me.Mse_control_AutoTurn_BF11
                ._mse_BottomLeft_Corner = _mainForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _mainForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _mainForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _mainForm._mse_skin_main_RTCorner
                ._localTurnMacro = _mseBF1TurnMacro
                ._localUserOptions = _mseBF1UserOptions
                ._clientuser = CType(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()
            End With
            With Me.Mse_control_AutoSpot_BF11
                ._mse_BottomLeft_Corner = _mainForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _mainForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _mainForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _mainForm._mse_skin_main_RTCorner
                ._localAutoSpotMacro = _mseBF1AutoSpotMacro
                ._clientuser = CType(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()
            End With
            With Me.Mse_control_Revive_BF11
                ._mse_BottomLeft_Corner = _mainForm._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _mainForm._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _mainForm._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _mainForm._mse_skin_main_RTCorner
                ._localReviveMacro = _mseBF1ReviveMacro
                ._clientuser = CType(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()
            End With

            ' Starts all four slides at once; they run on timer ticks after this method returns.
            PlayAnimationOptions()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens a new SOAP client and fetches the four settings objects for the parent form's
    ''' clientUser, in a fixed order. If a call throws, the fields fetched before it keep their new
    ''' values, later fields keep their old ones, and Close is never reached.
    ''' </summary>
    Private Sub LoadDataBase()
        Try
            Dim ws As New DORMELIO.MseService.WebServiceSoapClient
            With CType(Me.ParentForm, mse_Main_1024)
                _mseBF1UserOptions = ws.getmseBF1UserOption(.clientUser)
                _mseBF1AutoSpotMacro = ws.getmseBF1AutoSpotMacro(.clientUser)
                _mseBF1ReviveMacro = ws.getmseBF1ReviveMacro(.clientUser)
                _mseBF1TurnMacro = ws.getmseBF1TurnMacro(.clientUser)
            End With
            ws.Close()
        Catch ex As Exception

        End Try
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Try
                With e.Graphics
                    .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                End With
            Catch ex As Exception

            End Try
        Finally
            ' Runs in Finally so the base paint, and with it the Paint event, happens even if
            ' setting the graphics modes fails.
            MyBase.OnPaint(e)
        End Try

    End Sub
    Public Sub InitClientValues()
        Try


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies each box's current display text into the shared DTOs, then sends them. Boolean-like
    ''' options are stored as the lowercased label text, and combo-style texts are mapped to integer
    ''' codes. A text that matches no Case leaves the DTO's previous value untouched.
    ''' </summary>
    Public Sub SaveUserOptions()
        Try
            Dim ws As New DORMELIO.MseService.WebServiceSoapClient
            With Me.Mse_control_UserOptions_BF11
                _mseBF1UserOptions.Macro_OneKeyStart_Enabled = .oks_enabled.Text.ToLower
                _mseBF1UserOptions.Macro_OneKeyNormal = .okn_Enabled.Text.ToString.ToLower
                _mseBF1UserOptions.Macro_OneKeyAutoburst = .oka_Enabled.Text.ToString.ToLower
                _mseBF1UserOptions.Macro_GetPrimary = .getPrimary.Text.ToString.ToLower
                _mseBF1UserOptions.Macro_GetSecondary = .getSecondary.Text.ToString.ToLower
                _mseBF1UserOptions.LightEffect_OneStart_Enable = .light_enabled.Text.ToString.ToLower
                ' Lighting effect codes used by all four boxes: Pulse_1K is 0, Pulse_AK is 1,
                ' Flash_1K is 2 and Flash_AK is 3. For example, an effect_type text of "Flash_AK"
                ' stores 3.
                Select Case .effect_type.Text
                    Case mse_LightEffects.Flash_1K.ToString
                        _mseBF1UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Flash_1K
                    Case mse_LightEffects.Flash_AK.ToString
                        _mseBF1UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Flash_AK
                    Case mse_LightEffects.Pulse_1K.ToString
                        _mseBF1UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Pulse_1K
                    Case mse_LightEffects.Pulse_AK.ToString
                        _mseBF1UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Pulse_AK
                End Select
                _mseBF1UserOptions.LighEffect_ShootTheThrill_Enabled = .shoot_the_thrill.Text.ToString.ToLower
            End With
            With Me.Mse_control_AutoTurn_BF11
                _mseBF1TurnMacro.Turn_isEnabled = .autoturn_isenabled.Text.ToLower
                ' Turn codes: Left_45 is 0, Left_90 is 1, Right_45 is 2, Right_90 is 3, Left_180
                ' is 4, Right_180 is 5 and Back_360 is 6.
                Select Case .turn_mode.Text
                    Case TurnMacroMode.Left_45.ToString
                        _mseBF1TurnMacro.Turn_mode = TurnMacroMode.Left_45
                    Case TurnMacroMode.Right_45.ToString
                        _mseBF1TurnMacro.Turn_mode = TurnMacroMode.Right_45
                    Case TurnMacroMode.Right_90.ToString
                        _mseBF1TurnMacro.Turn_mode = TurnMacroMode.Right_90
                    Case TurnMacroMode.Left_90.ToString
                        _mseBF1TurnMacro.Turn_mode = TurnMacroMode.Left_90
                    Case TurnMacroMode.Right_180.ToString
                        _mseBF1TurnMacro.Turn_mode = TurnMacroMode.Right_180
                    Case TurnMacroMode.Left_180.ToString
                        _mseBF1TurnMacro.Turn_mode = TurnMacroMode.Left_180
                    Case TurnMacroMode.Back_360.ToString
                        _mseBF1TurnMacro.Turn_mode = TurnMacroMode.Back_360
                End Select
                _mseBF1TurnMacro.LightEffect_Turn_Enable = .light_enabled.Text.ToString.ToLower
                Select Case .effect_type.Text
                    Case mse_LightEffects.Flash_1K.ToString
                        _mseBF1TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Flash_1K
                    Case mse_LightEffects.Flash_AK.ToString
                        _mseBF1TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Flash_AK
                    Case mse_LightEffects.Pulse_1K.ToString
                        _mseBF1TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Pulse_1K
                    Case mse_LightEffects.Pulse_AK.ToString
                        _mseBF1TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Pulse_AK
                End Select
                ' Aim mode and the sniper/quick-scope values are edited in the auto-turn box but
                ' written to the user-options DTO, not the turn DTO.
                Select Case .aim_mode.Text
                    Case mse_AimMode.hold.ToString
                        _mseBF1UserOptions.Macro_Aim_Mode = mse_AimMode.hold
                    Case mse_AimMode.pressed.ToString
                        _mseBF1UserOptions.Macro_Aim_Mode = mse_AimMode.pressed
                End Select
                _mseBF1UserOptions.SniperAssult_isEnabled = .sniperassault_value.Text.ToString.ToLower
                _mseBF1UserOptions.SniperAssult_QuickScope = .quickscope_ms.numericValue
            End With

            With Me.Mse_control_AutoSpot_BF11

                _mseBF1AutoSpotMacro.Autospot_isEnabled = .autospot_enabled.Text.ToLower
                _mseBF1AutoSpotMacro.AutoSpot_Delay_ms = .autospot_delay_ms.numericValue
                _mseBF1AutoSpotMacro.Autospot_Push = .autospot_push.numericValue
                _mseBF1AutoSpotMacro.Autospot_onZoom = .autospot_onzoom.Text.ToLower
                _mseBF1AutoSpotMacro.LightEffect_Autospot_Enable = .light_enabled.Text.ToString.ToLower
                Select Case .effect_type.Text
                    Case mse_LightEffects.Flash_1K.ToString
                        _mseBF1AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Flash_1K
                    Case mse_LightEffects.Flash_AK.ToString
                        _mseBF1AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Flash_AK
                    Case mse_LightEffects.Pulse_1K.ToString
                        _mseBF1AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Pulse_1K
                    Case mse_LightEffects.Pulse_AK.ToString
                        _mseBF1AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Pulse_AK
                End Select
            End With
            With Me.Mse_control_Revive_BF11
                _mseBF1ReviveMacro.Revive_isEnabled = .revive_enabled.Text.ToLower
                _mseBF1ReviveMacro.Revive_Time_ms = .revive_time_ms.numericValue
                _mseBF1ReviveMacro.Revive_Position = .revive_position.numericValue
                _mseBF1ReviveMacro.Revive_DeployMed = .revive_deployMed.Text.ToLower
                _mseBF1ReviveMacro.LightEffect_Revive_Enable = .light_enabled.Text.ToString.ToLower
                Select Case .effect_type.Text
                    Case mse_LightEffects.Flash_1K.ToString
                        _mseBF1ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Flash_1K
                    Case mse_LightEffects.Flash_AK.ToString
                        _mseBF1ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Flash_AK
                    Case mse_LightEffects.Pulse_1K.ToString
                        _mseBF1ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Pulse_1K
                    Case mse_LightEffects.Pulse_AK.ToString
                        _mseBF1ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Pulse_AK
                End Select
            End With
            ' The updates are nested, so each is sent only if the previous one returned True. The
            ' save button is hidden only when all four succeed.
            If ws.UpdatemseBF1UserOption(CType(Me.ParentForm, mse_Main_1024).clientUser, _mseBF1UserOptions) Then
                If ws.UpdatemseBF1AutoSpotMacro(CType(Me.ParentForm, mse_Main_1024).clientUser, _mseBF1AutoSpotMacro) Then
                    If ws.UpdatemseBF1ReviveMacro(CType(Me.ParentForm, mse_Main_1024).clientUser, _mseBF1ReviveMacro) Then
                        If ws.UpdatemseBF1TurnMacro(CType(Me.ParentForm, mse_Main_1024).clientUser, _mseBF1TurnMacro) Then
                            Me.button_save.Visible = False
                        End If
                    End If
                End If
            End If
            ' A still-visible button means an update returned False. Its text becomes "ERROR",
            ' which the click handler does not treat as a save request.
            If Me.button_save.Visible Then
                Me.button_save.Text = "ERROR"
            End If

            ws.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saves only when the text is "SAVE" in any letter case. After a successful save, the DTO
    ''' fields are reloaded from the service. Every click, including one on "ERROR", then parks the
    ''' boxes off-screen at the stored start positions and replays the slide.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            If Me.button_save.Text.ToUpper = "SAVE" Then
                SaveUserOptions()
                If Not Me.button_save.Visible Then
                    LoadDataBase()
                End If
            End If
            Me.Mse_control_UserOptions_BF11.Left = LeftInitialPosition
            Me.Mse_control_AutoTurn_BF11.Left = LeftInitialPosition
            Me.Mse_control_AutoSpot_BF11.Left = RightInitialPosition
            Me.Mse_control_Revive_BF11.Left = RightInitialPosition
            PlayAnimationOptions()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Leaving the button resets its font size to 18 and its text to "SAVE", so a button showing
    ''' "ERROR" becomes a working save button again.
    ''' </summary>
    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        Try
            Me.button_save.Font = New Font(CType(sender, mseLabel).Font.Name, 18)
            Me.button_save.Text = "SAVE"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub control_value_changed(ByVal sender As mse_small_colorpicker)
        Try
            If Not _loading Then
                Me.button_save.Visible = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' DoubleBuffered is protected on Control, so reflection is used to switch it on for each
    ''' direct child. Controls nested inside the boxes are not touched, and a failure on one child
    ''' does not stop the loop.
    ''' </summary>
    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim dbufProp As System.Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                Try
                    dbufProp.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Resets the step sizes to 200 and clears the done flags before starting the timers, so a
    ''' replay always starts fast. It also hides each box's inner controls, which reappear only when
    ''' that box reaches its target.
    ''' </summary>
    Public Sub PlayAnimationOptions()
        Try
            TimerAnimationOneStart.Interval = 1
            TimerAnimationAutoSpot.Interval = 1
            TimerAnimationTurn.Interval = 1
            TimerAnimationRevive.Interval = 1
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
            TimerAnimationRevive.Start()
            For Each ctrl As Control In Me.Mse_control_UserOptions_BF11.Controls
                ctrl.Visible = False
            Next
            For Each ctrl As Control In Me.Mse_control_AutoTurn_BF11.Controls
                ctrl.Visible = False
            Next
            For Each ctrl As Control In Me.Mse_control_AutoSpot_BF11.Controls
                ctrl.Visible = False
            Next
            For Each ctrl As Control In Me.Mse_control_Revive_BF11.Controls
                ctrl.Visible = False
            Next


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stopping the timer first keeps ticks from overlapping while the box moves. The timer is
    ''' restarted at the end only if the box has not arrived.
    ''' </summary>
    Private Sub TimerAnimationOneStart_Tick(sender As Object, e As EventArgs) Handles TimerAnimationOneStart.Tick
        Try
            Me.TimerAnimationOneStart.Stop()
            ' Halves the step while one more step would pass the point one step short of the
            ' target, and never below 1. For example, from -445 toward 5 with step 200, the check
            ' is -245 > -195, which is false, so the box moves to -245. On the next tick, -45 >
            ' -195 is true, so the step drops to 100 and the box moves to -145.
            While (((Me.Mse_control_UserOptions_BF11.Location.X + _speedAnimation1) > (LeftFinalPosition - _speedAnimation1)) And (_speedAnimation1 <> 1) And (_endAnimation1 = False))
                _speedAnimation1 \= 2
            End While
            ' Once adding the current step would reach or pass the target, the box stays where it
            ' is, its inner controls are shown and the flag ends the loop. Steps only shrink, so
            ' every slide finishes.
            If (Me.Mse_control_UserOptions_BF11.Location.X + _speedAnimation1) < LeftFinalPosition Then
                Me.Mse_control_UserOptions_BF11.Location = New Point(Me.Mse_control_UserOptions_BF11.Location.X + _speedAnimation1, Me.Mse_control_UserOptions_BF11.Location.Y)
            Else
                For Each ctrl As Control In Me.Mse_control_UserOptions_BF11.Controls
                    ctrl.Visible = True
                Next
                _endAnimation1 = True
            End If
            If Not (_endAnimation1) Then Me.TimerAnimationOneStart.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Drives the auto-turn box exactly like the user-options tick, sharing the same left-side
    ''' start and target positions.
    ''' </summary>
    Private Sub TimerAnimationTurn_Tick(sender As Object, e As EventArgs) Handles TimerAnimationTurn.Tick
        Try
            Me.TimerAnimationTurn.Stop()
            While (((Me.Mse_control_AutoTurn_BF11.Location.X + _speedAnimation2) > (LeftFinalPosition - _speedAnimation2)) And (_speedAnimation2 <> 1) And (_endAnimation2 = False))
                _speedAnimation2 \= 2
            End While
            If (Me.Mse_control_AutoTurn_BF11.Location.X + _speedAnimation2) < LeftFinalPosition Then
                Me.Mse_control_AutoTurn_BF11.Location = New Point(Me.Mse_control_AutoTurn_BF11.Location.X + _speedAnimation2, Me.Mse_control_AutoTurn_BF11.Location.Y)
            Else
                For Each ctrl As Control In Me.Mse_control_AutoTurn_BF11.Controls
                    ctrl.Visible = True
                Next
                _endAnimation2 = True
            End If
            If Not (_endAnimation2) Then Me.TimerAnimationTurn.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the left-side ticks: the box moves left, so the step is subtracted and halved
    ''' while one more step would pass the point one step short of RightFinalPosition. From 1395
    ''' with step 200, the check is 1195 &lt; 722, which is false, so the first move lands at 1195.
    ''' </summary>
    Private Sub TimerAnimationAutoSpot_Tick(sender As Object, e As EventArgs) Handles TimerAnimationAutoSpot.Tick
        Try
            Me.TimerAnimationAutoSpot.Stop()
            While (((Me.Mse_control_AutoSpot_BF11.Left - _speedAnimation3) < (RightFinalPosition + _speedAnimation3)) And (_speedAnimation3 <> 1) And (_endAnimation3 = False))
                _speedAnimation3 \= 2
            End While
            If (Me.Mse_control_AutoSpot_BF11.Left - _speedAnimation3) > RightFinalPosition Then
                Me.Mse_control_AutoSpot_BF11.Location = New Point(Me.Mse_control_AutoSpot_BF11.Location.X - _speedAnimation3, Me.Mse_control_AutoSpot_BF11.Location.Y)
            Else
                For Each ctrl As Control In Me.Mse_control_AutoSpot_BF11.Controls
                    ctrl.Visible = True
                Next
                _endAnimation3 = True
            End If
            If Not (_endAnimation3) Then Me.TimerAnimationAutoSpot.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Drives the revive box exactly like the auto-spot tick, sharing the same right-side start and
    ''' target positions.
    ''' </summary>
    Private Sub TimerAnimationRevive_Tick(sender As Object, e As EventArgs) Handles TimerAnimationRevive.Tick
        Try
            Me.TimerAnimationRevive.Stop()
            While (((Me.Mse_control_Revive_BF11.Left - _speedAnimation4) < (RightFinalPosition + _speedAnimation4)) And (_speedAnimation4 <> 1) And (_endAnimation4 = False))
                _speedAnimation4 \= 2
            End While
            If (Me.Mse_control_Revive_BF11.Left - _speedAnimation4) > RightFinalPosition Then
                Me.Mse_control_Revive_BF11.Location = New Point((Me.Mse_control_Revive_BF11.Location.X - _speedAnimation4), Me.Mse_control_Revive_BF11.Location.Y)
            Else
                For Each ctrl As Control In Me.Mse_control_Revive_BF11.Controls
                    ctrl.Visible = True
                Next
                _endAnimation4 = True
            End If
            If Not (_endAnimation4) Then Me.TimerAnimationRevive.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all four boxes. Any edited value shows the save button unless _loading is
    ''' True.
    ''' </summary>
    Private Sub Mse_control_UserOptions_BF11_Value_Changed(sender As Object) Handles Mse_control_UserOptions_BF11.Value_Changed, Mse_control_AutoSpot_BF11.Value_Changed, Mse_control_AutoTurn_BF11.Value_Changed, Mse_control_Revive_BF11.Value_Changed
        Try
            If Not (_loading) Then Me.button_save.Visible = True
        Catch ex As Exception

        End Try
    End Sub
End Class
