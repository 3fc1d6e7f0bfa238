Imports System.Drawing.Drawing2D
Imports System.ServiceModel
Imports DORMELIO.MseService
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Windows.Forms
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D.GraphicsPath


''' <summary>
''' Hosts four option panels, loads a user's BF4 macro settings from the web service, slides the
''' panels into place and writes edits back. EndMainAnimation is the entry point: it records
''' off-screen start positions once, fetches four DTOs through LoadDataBase, and hands each panel
''' the parent form's corner images, the shared DTO references and the client user, then calls
''' PlayAnimationOptions. Four timers move the left pair rightward and the right pair leftward,
''' halving their step near the target, and show each panel's children when it arrives. Any panel's
''' Value_Changed reveals the save button, whose click copies panel values back into the DTOs,
''' pushes them in a fixed order and replays the slide-in.
''' </summary>
Public Class mse_submain_Options_BF4
    Private Const CS_DROPSHADOW = &H20000
    ''' <summary>
    ''' Gates the save button: change events only reveal it while this is False.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' The four DTOs are fetched by LoadDataBase, passed by reference to the panels in
    ''' EndMainAnimation and written back by SaveUserOptions; the user-options object is shared by
    ''' the one-start and auto-turn panels.
    ''' </summary>
    Public _mseBF4UserOptions As mseBF4UserOptionDto
    Public _mseBF4AutoSpotMacro As mseBF4AutoSpotMacroDto
    Public _mseBF4ReviveMacro As mseBF4ReviveMacroDto
    Public _mseBF4TurnMacro As mseBF4TurnMacroDto
    ''' <summary>
    ''' Per-timer step sizes in pixels, numbered 1 to 4 for one-start, turn, auto-spot and revive;
    ''' PlayAnimationOptions resets them to 200 and the tick handlers only ever halve them.
    ''' </summary>
    Private _speedAnimation1 As Integer = 20
    Private _speedAnimation2 As Integer = 20
    Private _speedAnimation3 As Integer = 20
    Private _speedAnimation4 As Integer = 20
    ''' <summary>
    ''' Set when a panel reaches its target; a tick handler stops rescheduling its timer once its
    ''' flag is True.
    ''' </summary>
    Private _endAnimation1 As Boolean = False
    Private _endAnimation2 As Boolean = False
    Private _endAnimation3 As Boolean = False
    Private _endAnimation4 As Boolean = False


    ''' <summary>
    ''' Slide geometry shared per column: both left panels use one start and end X, as do both right
    ''' panels, because the designer gives each column's panels the same Left.
    ''' </summary>
    Private LeftInitialPosition As Integer = 0
    Dim RightInitialPosition As Integer = 0
    Dim LeftFinalPosition As Integer = 0
    Dim RightFinalPosition As Integer = 0


    Public Sub New()


        InitializeComponent()


        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()

        ' Children start hidden so nothing shows before EndMainAnimation positions and reveals
        ' them.
        Init_mse_main_devices()


    End Sub


    Private Sub Init_mse_main_devices()
        Try


            Me.BackColor = Color.Transparent

            For Each ctrl As Control In Me.Controls
                ctrl.Visible = False
            Next
        Catch ex As Exception

        End Try
    End Sub

#Region "Color Theme"

    Private Sub SetSkinImages()
        Try
            Me.Invalidate()

    

        Catch ex As Exception

        End Try
    End Sub



#End Region

#Region "Animation"


    ''' <summary>
    ''' Must run after the control sits on an mse_Main_1024, because ParentForm is cast to that type
    ''' for the client user and skin corners; if the cast fails the exception is swallowed and the
    ''' slide-in never starts.
    ''' </summary>
    Public Sub EndMainAnimation()

        Try
            ' A 0 here means the geometry has not been computed yet. With the designer sizes,
            ' LeftInitialPosition = -425 - 20 = -445 and RightInitialPosition = 950 + 425 + 20 =
            ' 1395, both fully outside the control; the final positions are the panels' current
            ' Left values, so the panels must still be at their design positions on this first
            ' call.
            If LeftInitialPosition = 0 Then
                LeftInitialPosition = -Me.Mse_control_UserOptions_BF41.Width - 20

                LeftFinalPosition = Me.Mse_control_UserOptions_BF41.Left

                RightInitialPosition = Me.Width + Me.Mse_control_AutoSpot_BF41.Width + 20
                RightFinalPosition = Me.Mse_control_AutoSpot_BF41.Left

            End If

            ' Panels are parked off-screen before being made visible so they don't flash at their
            ' final spot.
            Me.Mse_control_UserOptions_BF41.Left = LeftInitialPosition
            Me.Mse_control_AutoTurn_BF41.Left = LeftInitialPosition

            Me.Mse_control_AutoSpot_BF41.Left = RightInitialPosition
            Me.Mse_control_Revive_BF41.Left = RightInitialPosition


            For Each ctrl As Control In Me.Controls
                ctrl.Visible = True
            Next


            ' Save stays hidden until a panel reports a change.
            Me.button_save.Visible = False

            SetSkinImages()


            ' Fetched before the panels are wired, since each panel receives the DTO references
            ' assigned here.
            LoadDataBase()

            Dim mainform As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)


            With Me.Mse_control_UserOptions_BF41
                ._mse_BottomLeft_Corner = mainform._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainform._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainform._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainform._mse_skin_main_RTCorner

                ' The same object is handed to the auto-turn panel below, so both panels edit one
                ' user-options record.
                ._localUserOptions = Me._mseBF4UserOptions
                ._clientuser = CType(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()

            End With


            With Me.Mse_control_AutoTurn_BF41
                ._mse_BottomLeft_Corner = mainform._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainform._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainform._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainform._mse_skin_main_RTCorner

                ._localTurnMacro = Me._mseBF4TurnMacro
                ._localUserOptions = Me._mseBF4UserOptions

                ._clientuser = CType(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()

            End With
            With Me.Mse_control_AutoSpot_BF41
                ._mse_BottomLeft_Corner = mainform._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainform._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainform._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainform._mse_skin_main_RTCorner

                ._localAutoSpotMacro = Me._mseBF4AutoSpotMacro
                ._clientuser = CType(Me.ParentForm, mse_Main_1024).clientUser

                .InitClientValues()

            End With
            With Me.Mse_control_Revive_BF41
                ._mse_BottomLeft_Corner = mainform._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = mainform._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = mainform._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = mainform._mse_skin_main_RTCorner

                ._localReviveMacro = Me._mseBF4ReviveMacro
                ._clientuser = CType(Me.ParentForm, mse_Main_1024).clientUser

                .InitClientValues()

            End With
            ' Starts the slide-in; each panel's children stay hidden until its timer reports
            ' arrival.
            PlayAnimationOptions()

        Catch ex As Exception

        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Opens a WCF SOAP client and fetches the four records for the parent form's clientUser in
    ''' turn; an exception skips the remaining calls, so records already fetched are replaced while
    ''' the rest keep their previous values.
    ''' </summary>
    Private Sub LoadDataBase()
        Dim Client_mse_service As MseService.WebServiceSoapClient = Nothing
        Try
            Client_mse_service = New MseService.WebServiceSoapClient

            With CType(Me.ParentForm, mse_Main_1024)
                _mseBF4UserOptions = Client_mse_service.getmseBF4UserOption(.clientUser)
                _mseBF4AutoSpotMacro = Client_mse_service.getmseBF4AutoSpotMacro(.clientUser)
                _mseBF4ReviveMacro = Client_mse_service.getmseBF4ReviveMacro(.clientUser)
                _mseBF4TurnMacro = Client_mse_service.getmseBF4TurnMacro(.clientUser)

            End With

            Client_mse_service.Close()

        Catch ex As Exception
            If Client_mse_service IsNot Nothing Then Client_mse_service.Abort()

        End Try
    End Sub


#Region "Actions"

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)

        Try

            With e.Graphics
                ' Set before MyBase.OnPaint so Paint handlers draw with these settings; the
                ' Finally guarantees the base call even if setting them throws.
                .SmoothingMode = SmoothingMode.HighQuality   ' = 2
                .CompositingQuality = CompositingQuality.HighSpeed   '= 1
            End With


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
    ''' Copies every panel's current texts and numeric values into the loaded DTOs, then sends them
    ''' to the service. Flag texts are lowercased before assignment. Each Select Case turns an enum
    ''' name shown in a panel into the numeric code sent to the service, and text matching no case
    ''' leaves the loaded value untouched. If a DTO was never loaded, the first access throws and
    ''' the whole save is silently abandoned.
    ''' </summary>
    Public Sub SaveUserOptions()

        Dim Client_mse_service As WebServiceSoapClient = Nothing
        Try

            Client_mse_service = New WebServiceSoapClient

            ReadUserOptions(Me.Mse_control_UserOptions_BF41, _mseBF4UserOptions)
            ReadTurnMacro(Me.Mse_control_AutoTurn_BF41, _mseBF4TurnMacro, _mseBF4UserOptions)
            ReadAutoSpotMacro(Me.Mse_control_AutoSpot_BF41, _mseBF4AutoSpotMacro)
            ReadReviveMacro(Me.Mse_control_Revive_BF41, _mseBF4ReviveMacro)

            ' Nested so the updates run in a fixed order and stop at the first that returns False;
            ' only when all four succeed is the save button hidden. For example, if the auto-spot
            ' update fails, revive and turn are never sent, while the user-options update has
            ' already gone through.
            If Client_mse_service.UpdatemseBF4UserOption(CType(Me.ParentForm, mse_Main_1024).clientUser, Me._mseBF4UserOptions) Then
                If Client_mse_service.UpdatemseBF4AutoSpotMacro(CType(Me.ParentForm, mse_Main_1024).clientUser, Me._mseBF4AutoSpotMacro) Then
                    If Client_mse_service.UpdatemseBF4ReviveMacro(CType(Me.ParentForm, mse_Main_1024).clientUser, Me._mseBF4ReviveMacro) Then
                        If Client_mse_service.UpdatemseBF4TurnMacro(CType(Me.ParentForm, mse_Main_1024).clientUser, Me._mseBF4TurnMacro) Then
                            Me.button_save.Visible = False
                        End If
                    End If
                End If

            End If

            ' Still visible means some update returned False; the ERROR caption also makes the
            ' next click skip saving until MouseLeave restores SAVE.
            If Me.button_save.Visible = True Then

                Me.button_save.Text = "ERROR"

            End If

            Client_mse_service.Close()

        Catch ex As Exception
            If Client_mse_service IsNot Nothing Then Client_mse_service.Abort()

        End Try

    End Sub

    ''' <summary>
    ''' Copies what the panel shows into the one-key start, the weapon taken at start and the light
    ''' effects; the live window's dialogs use it too.
    ''' </summary>
    Public Shared Sub ReadUserOptions(ByVal _control As mse_control_UserOptions_BF4, ByVal _mseBF4UserOptions As MseService.mseBF4UserOptionDto)
        With _control

                _mseBF4UserOptions.Macro_OneKeyStart_Enabled = .oks_enabled.Text.ToLower
                _mseBF4UserOptions.Macro_OneKeyNormal = .okn_Enabled.Text.ToString.ToLower
                _mseBF4UserOptions.Macro_OneKeyAutoburst = .oka_Enabled.Text.ToString.ToLower

                _mseBF4UserOptions.Macro_GetPrimary = .getPrimary.Text.ToString.ToLower
                _mseBF4UserOptions.Macro_GetSecondary = .getSecondary.Text.ToString.ToLower

                _mseBF4UserOptions.LightEffect_OneStart_Enable = .light_enabled.Text.ToString.ToLower

                ' Effect codes: Pulse_1K 0, Pulse_AK 1, Flash_1K 2, Flash_AK 3; the same mapping
                ' recurs for every panel's effect.
                Select Case .effect_type.Text

                    Case mse_LightEffects.Flash_1K.ToString
                        _mseBF4UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Flash_1K
                    Case mse_LightEffects.Flash_AK.ToString
                        _mseBF4UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Flash_AK
                    Case mse_LightEffects.Pulse_1K.ToString
                        _mseBF4UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Pulse_1K
                    Case mse_LightEffects.Pulse_AK.ToString
                        _mseBF4UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Pulse_AK
                End Select

                _mseBF4UserOptions.LighEffect_ShootTheThrill_Enabled = .shoot_the_thrill.Text.ToString.ToLower

        End With
    End Sub

    ''' <summary>
    ''' Copies what the panel shows into the turn macro, and the aim mode and sniper assault of the
    ''' user options; the live window's dialogs use it too.
    ''' </summary>
    Public Shared Sub ReadTurnMacro(ByVal _control As mse_control_AutoTurn_BF4, ByVal _mseBF4TurnMacro As MseService.mseBF4TurnMacroDto, ByVal _mseBF4UserOptions As MseService.mseBF4UserOptionDto)
        With _control

                _mseBF4TurnMacro.Turn_isEnabled = .autoturn_isenabled.Text.ToLower


                ' Turn codes put left before right within each angle: Left_45 0, Left_90 1,
                ' Right_45 2, Right_90 3, Left_180 4, Right_180 5, Back_360 6.
                Select Case .turn_mode.Text

                    Case TurnMacroMode.Left_45.ToString
                        _mseBF4TurnMacro.Turn_mode = TurnMacroMode.Left_45
                    Case TurnMacroMode.Right_45.ToString
                        _mseBF4TurnMacro.Turn_mode = TurnMacroMode.Right_45
                    Case TurnMacroMode.Right_90.ToString
                        _mseBF4TurnMacro.Turn_mode = TurnMacroMode.Right_90
                    Case TurnMacroMode.Left_90.ToString
                        _mseBF4TurnMacro.Turn_mode = TurnMacroMode.Left_90
                    Case TurnMacroMode.Right_180.ToString
                        _mseBF4TurnMacro.Turn_mode = TurnMacroMode.Right_180
                    Case TurnMacroMode.Left_180.ToString
                        _mseBF4TurnMacro.Turn_mode = TurnMacroMode.Left_180
                    Case TurnMacroMode.Back_360.ToString
                        _mseBF4TurnMacro.Turn_mode = TurnMacroMode.Back_360
                End Select

                _mseBF4TurnMacro.LightEffect_Turn_Enable = .light_enabled.Text.ToString.ToLower

                Select Case .effect_type.Text

                    Case mse_LightEffects.Flash_1K.ToString
                        _mseBF4TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Flash_1K
                    Case mse_LightEffects.Flash_AK.ToString
                        _mseBF4TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Flash_AK
                    Case mse_LightEffects.Pulse_1K.ToString
                        _mseBF4TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Pulse_1K
                    Case mse_LightEffects.Pulse_AK.ToString
                        _mseBF4TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Pulse_AK
                End Select

                ' Aim mode and the sniper-assault values are edited on the auto-turn panel but
                ' stored in the user-options record.
                Select Case .aim_mode.Text

                    Case mse_AimMode.hold.ToString
                        _mseBF4UserOptions.Macro_Aim_Mode = mse_AimMode.hold
                    Case mse_AimMode.pressed.ToString
                        _mseBF4UserOptions.Macro_Aim_Mode = mse_AimMode.pressed

                End Select

                _mseBF4UserOptions.SniperAssult_isEnabled = .sniperassault_value.Text.ToString.ToLower
                _mseBF4UserOptions.SniperAssult_QuickScope = .quickscope_ms.numericValue

        End With
    End Sub

    ''' <summary>
    ''' Copies what the panel shows into the auto-spot macro; the live window's dialogs use it too.
    ''' </summary>
    Public Shared Sub ReadAutoSpotMacro(ByVal _control As mse_control_AutoSpot_BF4, ByVal _mseBF4AutoSpotMacro As MseService.mseBF4AutoSpotMacroDto)
        With _control

                _mseBF4AutoSpotMacro.Autospot_isEnabled = .autospot_enabled.Text.ToLower
                _mseBF4AutoSpotMacro.AutoSpot_Delay_ms = .autospot_delay_ms.numericValue
                _mseBF4AutoSpotMacro.Autospot_Push = .autospot_push.numericValue
                _mseBF4AutoSpotMacro.Autospot_onZoom = .autospot_onzoom.Text.ToLower

                _mseBF4AutoSpotMacro.LightEffect_Autospot_Enable = .light_enabled.Text.ToString.ToLower

                Select Case .effect_type.Text

                    Case mse_LightEffects.Flash_1K.ToString
                        _mseBF4AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Flash_1K
                    Case mse_LightEffects.Flash_AK.ToString
                        _mseBF4AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Flash_AK
                    Case mse_LightEffects.Pulse_1K.ToString
                        _mseBF4AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Pulse_1K
                    Case mse_LightEffects.Pulse_AK.ToString
                        _mseBF4AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Pulse_AK

                End Select

        End With
    End Sub

    ''' <summary>
    ''' Copies what the panel shows into the revive macro; the live window's dialogs use it too.
    ''' </summary>
    Public Shared Sub ReadReviveMacro(ByVal _control As mse_control_Revive_BF4, ByVal _mseBF4ReviveMacro As MseService.mseBF4ReviveMacroDto)
        With _control

                _mseBF4ReviveMacro.Revive_isEnabled = .revive_enabled.Text.ToLower
                _mseBF4ReviveMacro.Revive_Time_ms = .revive_time_ms.numericValue
                _mseBF4ReviveMacro.Revive_Position = .revive_position.numericValue
                _mseBF4ReviveMacro.Revive_DeployMed = .revive_deployMed.Text.ToLower


                _mseBF4ReviveMacro.LightEffect_Revive_Enable = .light_enabled.Text.ToString.ToLower

                Select Case .effect_type.Text

                    Case mse_LightEffects.Flash_1K.ToString
                        _mseBF4ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Flash_1K
                    Case mse_LightEffects.Flash_AK.ToString
                        _mseBF4ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Flash_AK
                    Case mse_LightEffects.Pulse_1K.ToString
                        _mseBF4ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Pulse_1K
                    Case mse_LightEffects.Pulse_AK.ToString
                        _mseBF4ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Pulse_AK


                End Select


        End With
    End Sub

    ''' <summary>
    ''' Saves only while the caption reads SAVE in any letter case, so a click on ERROR just replays
    ''' the animation. After a fully successful save the four fields are reloaded with fresh objects
    ''' from the service. Every click then moves the panels back to their start positions and
    ''' replays the slide-in.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try
            If Me.button_save.Text.ToUpper = "SAVE" Then

                SaveUserOptions()

                If Me.button_save.Visible = False Then
                    LoadDataBase()
                End If

            End If


            Me.Mse_control_UserOptions_BF41.Left = LeftInitialPosition
            Me.Mse_control_AutoTurn_BF41.Left = LeftInitialPosition

            Me.Mse_control_AutoSpot_BF41.Left = RightInitialPosition
            Me.Mse_control_Revive_BF41.Left = RightInitialPosition

            PlayAnimationOptions()

        Catch ex As Exception

        End Try
    End Sub


    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        Try


            ' Restores the caption and size after an ERROR, so the next click can save again.
            button_save.Font = New Font(CType(sender, mseLabel).Font.Name, 18)
            button_save.Text = "SAVE"


        Catch ex As Exception

        End Try
    End Sub


    Private Sub control_value_changed(sender As mse_small_colorpicker)

        Try

            If _loading = False Then
                Me.button_save.Visible = True
            End If


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' DoubleBuffered is protected on Control, so reflection sets it on each direct child; nested
    ''' controls are not touched, and the per-child Try keeps one failure from stopping the rest.
    ''' </summary>
    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim myPropInfo As Reflection.PropertyInfo = Nothing
            myPropInfo = GetType(Control).GetProperty("DoubleBuffered",
                                                      Reflection.BindingFlags.Instance Or
                                                      Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Me.Controls
                Try

                    myPropInfo.SetValue(ctrl, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams

            ' ORs an extended window style bit into the base parameters before the window handle
            ' is created.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property




#Region "Animations"

    ''' <summary>
    ''' Sets all four timers to a 1 ms interval, clears their end flags and restores the 200-pixel
    ''' step, then starts them and hides every panel's children for the tick handlers to show again.
    ''' WinForms timer ticks run on the UI thread, so the hiding finishes before the first tick.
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

            For Each ctrl As Control In Me.Mse_control_UserOptions_BF41.Controls
                ctrl.Visible = False
            Next

            For Each ctrl As Control In Me.Mse_control_AutoTurn_BF41.Controls
                ctrl.Visible = False
            Next

            For Each ctrl As Control In Me.Mse_control_AutoSpot_BF41.Controls
                ctrl.Visible = False
            Next

            For Each ctrl As Control In Me.Mse_control_Revive_BF41.Controls
                ctrl.Visible = False
            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Stops its timer and restarts it only while the panel is still moving. The While halves the
    ''' step until the panel plus two steps would no longer pass LeftFinalPosition, or the step
    ''' reaches 1; Integer /= rounds to even, so 25 becomes 12 and 3 becomes 2.
    ''' </summary>
    Private Sub TimerAnimationOneStart_Tick(sender As Object, e As EventArgs) Handles TimerAnimationOneStart.Tick
        Try


            TimerAnimationOneStart.Stop()

            While (Me.Mse_control_UserOptions_BF41.Location.X + _speedAnimation1 > LeftFinalPosition - _speedAnimation1) And (_speedAnimation1 <> 1) And (_endAnimation1 = False)
                _speedAnimation1 /= 2
            End While


            ' From X = -445 with a step of 200, the first tick moves to -245, the next halves to
            ' 100 and moves to -145, then halves to 50 and reaches -95. Once one more step would
            ' reach LeftFinalPosition, the panel stays put, its children are shown and the end
            ' flag is set.
            If Me.Mse_control_UserOptions_BF41.Location.X + _speedAnimation1 < LeftFinalPosition Then
                Me.Mse_control_UserOptions_BF41.Location = New Point(Me.Mse_control_UserOptions_BF41.Location.X + _speedAnimation1, Me.Mse_control_UserOptions_BF41.Location.Y)
            Else
                For Each ctrl As Control In Me.Mse_control_UserOptions_BF41.Controls
                    ctrl.Visible = True
                Next
                _endAnimation1 = True

            End If

            If _endAnimation1 = False Then
                TimerAnimationOneStart.Start()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same slide as the one-start timer, moving the auto-turn panel toward the shared
    ''' LeftFinalPosition with its own step and end flag.
    ''' </summary>
    Private Sub TimerAnimationTurn_Tick(sender As Object, e As EventArgs) Handles TimerAnimationTurn.Tick
        Try


            TimerAnimationTurn.Stop()

            While (Me.Mse_control_AutoTurn_BF41.Location.X + _speedAnimation2 > LeftFinalPosition - _speedAnimation2) And (_speedAnimation2 <> 1) And (_endAnimation2 = False)
                _speedAnimation2 /= 2
            End While


            If Me.Mse_control_AutoTurn_BF41.Location.X + _speedAnimation2 < LeftFinalPosition Then
                Me.Mse_control_AutoTurn_BF41.Location = New Point(Me.Mse_control_AutoTurn_BF41.Location.X + _speedAnimation2, Me.Mse_control_AutoTurn_BF41.Location.Y)
            Else
                For Each ctrl As Control In Me.Mse_control_AutoTurn_BF41.Controls
                    ctrl.Visible = True
                Next
                _endAnimation2 = True

            End If

            If _endAnimation2 = False Then
                TimerAnimationTurn.Start()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the left slide: the panel moves left from RightInitialPosition, halving its step
    ''' until the panel minus two steps would no longer fall below RightFinalPosition.
    ''' </summary>
    Private Sub TimerAnimationAutoSpot_Tick(sender As Object, e As EventArgs) Handles TimerAnimationAutoSpot.Tick
        Try

            TimerAnimationAutoSpot.Stop()

            While (Me.Mse_control_AutoSpot_BF41.Left - _speedAnimation3 < RightFinalPosition + _speedAnimation3) And (_speedAnimation3 <> 1) And (_endAnimation3 = False)
                _speedAnimation3 /= 2
            End While


            If Me.Mse_control_AutoSpot_BF41.Left - _speedAnimation3 > RightFinalPosition Then
                Me.Mse_control_AutoSpot_BF41.Location = New Point(Me.Mse_control_AutoSpot_BF41.Location.X - _speedAnimation3, Me.Mse_control_AutoSpot_BF41.Location.Y)
            Else
                For Each ctrl As Control In Me.Mse_control_AutoSpot_BF41.Controls
                    ctrl.Visible = True
                Next

                _endAnimation3 = True

            End If

            If _endAnimation3 = False Then
                TimerAnimationAutoSpot.Start()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same leftward slide as auto-spot, applied to the revive panel with its own step and end
    ''' flag.
    ''' </summary>
    Private Sub TimerAnimationRevive_Tick(sender As Object, e As EventArgs) Handles TimerAnimationRevive.Tick
        Try

            TimerAnimationRevive.Stop()

            While (Me.Mse_control_Revive_BF41.Left - _speedAnimation4 < RightFinalPosition + _speedAnimation4) And (_speedAnimation4 <> 1) And (_endAnimation4 = False)
                _speedAnimation4 /= 2
            End While


            If Me.Mse_control_Revive_BF41.Left - _speedAnimation4 > RightFinalPosition Then
                Me.Mse_control_Revive_BF41.Location = New Point(Me.Mse_control_Revive_BF41.Location.X - _speedAnimation4, Me.Mse_control_Revive_BF41.Location.Y)
            Else
                For Each ctrl As Control In Me.Mse_control_Revive_BF41.Controls
                    ctrl.Visible = True
                Next

                _endAnimation4 = True

            End If

            If _endAnimation4 = False Then
                TimerAnimationRevive.Start()
            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' One handler for all four panels' Value_Changed events, so an edit in any panel reveals the
    ''' save button.
    ''' </summary>
    Private Sub Mse_control_UserOptions_BF41_Value_Changed(sender As Object) Handles Mse_control_UserOptions_BF41.Value_Changed, Mse_control_AutoTurn_BF41.Value_Changed, Mse_control_AutoSpot_BF41.Value_Changed, Mse_control_Revive_BF41.Value_Changed
        Try

            If _loading = False Then
                Me.button_save.Visible = True
            End If


        Catch ex As Exception

        End Try
    End Sub


#End Region
End Class
