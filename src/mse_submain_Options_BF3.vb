Imports DORMELIO.MseService
Imports System.Math


''' <summary>
''' Hosts four option panels for a user's macro and lighting settings: it fetches their data from
''' the web service, slides the panels into place and writes edits back. EndMainAnimation must run
''' once the control sits on a mse_Main_1024 form. It captures the panels' home positions, loads the
''' four DTOs through LoadDataBase, hands those same DTO instances to the panels and starts the
''' slide-in. Each panel is moved by its own timer, which halves its step near the target and shows
''' the panel's children when done. Any panel change shows the save button; clicking it copies panel
''' values into the DTOs, sends them, reloads on success and replays the slide.
''' </summary>
Public Class mse_submain_Options_BF3


    ''' <summary>
    ''' These DTOs are shared by reference with the panels in EndMainAnimation, and SaveUserOptions
    ''' writes into the same objects before sending them, so a reload by LoadDataBase replaces what
    ''' the panels were given.
    ''' </summary>
    Public _mseBF3UserOptions As mseBF3UserOptionDto
    Public _mseBF3AutoSpotMacro As mseBF3AutoSpotMacroDto
    Public _mseBF3ReviveMacro As mseBF3ReviveMacroDto
    Public _mseBF3TurnMacro As mseBF3TurnMacroDto


    ''' <summary>
    ''' Zero means the positions are not captured yet; EndMainAnimation fills all four once, from
    ''' the designer layout, before any panel is moved.
    ''' </summary>
    Dim LeftInitialPosition As Integer = 0
    Dim RightInitialPosition As Integer = 0
    Dim LeftFinalPosition As Integer = 0
    Dim RightFinalPosition As Integer = 0

    Private Const CS_DROPSHADOW As Integer = &H20000
    Dim _loading As Boolean = False


    ''' <summary>
    ''' Per-panel step in pixels; PlayAnimationOptions resets each to 200 and each tick handler
    ''' halves it as its panel nears the target.
    ''' </summary>
    Dim _speedAnimation1 As Integer = 20
    Dim _speedAnimation2 As Integer = 20
    Dim _speedAnimation3 As Integer = 20
    Dim _speedAnimation4 As Integer = 20

    ''' <summary>
    ''' Set True by a tick handler when its panel has arrived, which stops the halving loop and
    ''' keeps the timer from restarting.
    ''' </summary>
    Dim _endAnimation1 As Boolean = False
    Dim _endAnimation2 As Boolean = False
    Dim _endAnimation3 As Boolean = False
    Dim _endAnimation4 As Boolean = False

    Protected Overrides ReadOnly Property CreateParams() As  _
                   System.Windows.Forms.CreateParams
        Get
            ' Starts from the base parameters so the styles Windows Forms needs are kept and only
            ' the extended style bit is added.
            Dim cp As CreateParams = MyBase.CreateParams
            ' This all that we need to escape the flick of class.
            cp.ExStyle = cp.ExStyle Or &H2000000 ' WS_EX_COMPOSITED(Double-Buffer)
            Return cp
        End Get
    End Property

#Region " *** Init *** "

    ''' <summary>
    ''' Every child is hidden at construction and stays hidden until EndMainAnimation runs, so the
    ''' panels never show at their designer positions first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        SetStyle(0, True)
        UpdateStyles()

        Init_mse_main_devices()


    End Sub


    ''' <summary>
    ''' Making the control transparent lets the parent's skin show between the panels; any failure
    ''' is swallowed and leaves the children as they were.
    ''' </summary>
    Private Sub Init_mse_main_devices()

        Try
            Me.BackColor = Color.Transparent

            For Each C As Control In Me.Controls
                C.Visible = False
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
    ''' The whole sequence sits in one Try, so a failure at any step silently skips the rest,
    ''' including the slide-in animation.
    ''' </summary>
    Public Sub EndMainAnimation()


        Try


            ' Capturing only once matters: on later calls the panels have already been moved
            ' off-screen, so reading .Left again would give a wrong target. With the designer
            ' layout, the left panels go from -(425) - 20 = -445 to 5, and the right panels from
            ' Width + 425 + 20 to 522.
            If LeftInitialPosition = 0 Then
                LeftInitialPosition = (0 - Mse_control_UserOptions_BF31.Width - 20)
                LeftFinalPosition = Mse_control_UserOptions_BF31.Left

                RightInitialPosition = (Me.Width + Mse_control_AutoSpot_BF31.Width + 20)
                RightFinalPosition = Mse_control_AutoSpot_BF31.Left


            End If


            ' Each column shares one start and one target: UserOptions and AutoTurn on the left,
            ' AutoSpot and Revive on the right.
            Mse_control_UserOptions_BF31.Left = LeftInitialPosition
            Mse_control_AutoTurn_BF31.Left = LeftInitialPosition
            Mse_control_AutoSpot_BF31.Left = RightInitialPosition
            Mse_control_Revive_BF31.Left = RightInitialPosition


            ' Showing every child also shows the save button, which is hidden again just below
            ' until a panel reports a change.
            For Each C As Control In Me.Controls
                C.Visible = True
            Next

            button_save.Visible = False

            Me.SetSkinImages()


            'load informations from database
            LoadDataBase()

            ' Needs the control to be hosted on a mse_Main_1024; otherwise the cast or a member
            ' access throws and no panel is set up.
            Dim _mainform = DirectCast(Me.ParentForm, mse_Main_1024)


            ' Every panel gets the main form's skin corners and the client user, then its own DTO,
            ' and only then InitClientValues, which reads those fields.
            With Me.Mse_control_UserOptions_BF31
                ._mse_BottomLeft_Corner = _mainform._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _mainform._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _mainform._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _mainform._mse_skin_main_RTCorner
                ._localUserOptions = _mseBF3UserOptions
                ._clientuser = DirectCast(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()
            End With

            ' The turn panel also receives the user options DTO, because SaveUserOptions takes its
            ' aim and sniper fields from it.
            With Me.Mse_control_AutoTurn_BF31
                ._mse_BottomLeft_Corner = _mainform._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _mainform._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _mainform._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _mainform._mse_skin_main_RTCorner
                ._localTurnMacro = _mseBF3TurnMacro
                ._localUserOptions = _mseBF3UserOptions
                ._clientuser = DirectCast(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()
            End With


            With Me.Mse_control_AutoSpot_BF31
                ._mse_BottomLeft_Corner = _mainform._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _mainform._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _mainform._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _mainform._mse_skin_main_RTCorner
                ._localAutoSpotMacro = _mseBF3AutoSpotMacro
                ._clientuser = DirectCast(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()

            End With

            With Me.Mse_control_Revive_BF31
                ._mse_BottomLeft_Corner = _mainform._mse_skin_main_LBCorner
                ._mse_BottomRight_Corner = _mainform._mse_skin_main_RBCorner
                ._mse_TopLeft_Corner = _mainform._mse_skin_main_LTCorner
                ._mse_TopRight_Corner = _mainform._mse_skin_main_RTCorner
                ._localReviveMacro = _mseBF3ReviveMacro
                ._clientuser = DirectCast(Me.ParentForm, mse_Main_1024).clientUser
                .InitClientValues()

            End With


            ' Runs after the panels are filled, so their children are hidden and the slide starts
            ' with data already in place.
            PlayAnimationOptions()

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Four separate service calls: if one throws, the fields fetched before it keep the new
    ''' values, the later ones keep whatever they held before, and the client is aborted.
    ''' </summary>
    Private Sub LoadDataBase()

        Dim client As WebServiceSoapClient = Nothing
        Try
            client = New WebServiceSoapClient
            Dim _mainform = DirectCast(Me.ParentForm, mse_Main_1024)
            ' Every call is keyed by the client user held on the main form.
            _mseBF3UserOptions = client.getmseBF3UserOption(_mainform.clientUser)
            _mseBF3AutoSpotMacro = client.getmseBF3AutoSpotMacro(_mainform.clientUser)
            _mseBF3ReviveMacro = client.getmseBF3ReviveMacro(_mainform.clientUser)
            _mseBF3TurnMacro = client.getmseBF3TurnMacro(_mainform.clientUser)
            client.Close()

        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try

    End Sub

#End Region


#Region " *** Paint *** "


    ''' <summary>
    ''' The quality settings apply to this paint's Graphics before the base paints; the Finally
    ''' makes sure base painting and Paint handlers run even if setting them throws.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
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

#End Region


#Region " *** Functions *** "

    Public Sub InitClientValues()

        Try

        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region " *** Save User Options *** "

#Region " *** Update screen changes to service *** "

    ''' <summary>
    ''' Copies each panel's current values into the shared DTOs, then sends them to the service.
    ''' CBool accepts only text that converts to a Boolean, such as "true" or "false"; any other
    ''' text throws, and the outer Catch ends the save before any service call.
    ''' </summary>
    Public Sub SaveUserOptions()

        Dim client As WebServiceSoapClient = Nothing
        Try

            'Save user options BF3 to database

            client = New WebServiceSoapClient


            With Mse_control_UserOptions_BF31

                _mseBF3UserOptions.Macro_OneKeyStart_Enabled = CBool(.oks_enabled.Text.ToLower)

                _mseBF3UserOptions.Macro_OneKeyNormal = CBool(.okn_Enabled.Text.ToString.ToLower)

                _mseBF3UserOptions.Macro_OneKeyAutoburst = CBool(.oka_Enabled.Text.ToString.ToLower)


                _mseBF3UserOptions.Macro_GetPrimary = CBool(.getPrimary.Text.ToString.ToLower)

                _mseBF3UserOptions.Macro_GetSecondary = CBool(.getSecondary.Text.ToString.ToLower)

                _mseBF3UserOptions.LightEffect_OneStart_Enable = CBool(.light_enabled.Text.ToString.ToLower)

                ' The effect names map to stored codes Pulse_1K=0, Pulse_AK=1, Flash_1K=2,
                ' Flash_AK=3. With no Case Else, text that matches none leaves the DTO's previous
                ' value unchanged; the same holds for every Select below.
                Select Case .effect_type.Text
                    Case mse_LightEffects.Flash_1K.ToString
                        _mseBF3UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Flash_1K

                    Case mse_LightEffects.Flash_AK.ToString
                        _mseBF3UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Flash_AK

                    Case mse_LightEffects.Pulse_1K.ToString
                        _mseBF3UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Pulse_1K

                    Case mse_LightEffects.Pulse_AK.ToString
                        _mseBF3UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Pulse_AK
                End Select

                _mseBF3UserOptions.LighEffect_ShootTheThrill_Enabled = CBool(.shoot_the_thrill.Text.ToString.ToLower)
            End With


            With Mse_control_AutoTurn_BF31

                _mseBF3TurnMacro.Turn_isEnabled = CBool(.autoturn_isenabled.Text.ToLower)

                ' The stored codes are Left_45=0, Left_90=1, Right_45=2, Right_90=3, Left_180=4,
                ' Right_180=5 and Back_360=6, so each code is not the enum's order in the Case
                ' list.
                Select Case .turn_mode.Text
                    Case TurnMacroMode.Left_45.ToString
                        _mseBF3TurnMacro.Turn_mode = TurnMacroMode.Left_45

                    Case TurnMacroMode.Right_45.ToString
                        _mseBF3TurnMacro.Turn_mode = TurnMacroMode.Right_45

                    Case TurnMacroMode.Right_90.ToString
                        _mseBF3TurnMacro.Turn_mode = TurnMacroMode.Right_90

                    Case TurnMacroMode.Left_90.ToString
                        _mseBF3TurnMacro.Turn_mode = TurnMacroMode.Left_90

                    Case TurnMacroMode.Right_180.ToString
                        _mseBF3TurnMacro.Turn_mode = TurnMacroMode.Right_180

                    Case TurnMacroMode.Left_180.ToString
                        _mseBF3TurnMacro.Turn_mode = TurnMacroMode.Left_180

                    Case TurnMacroMode.Back_360.ToString
                        _mseBF3TurnMacro.Turn_mode = TurnMacroMode.Back_360

                End Select

                _mseBF3TurnMacro.LightEffect_Turn_Enable = CBool(.light_enabled.Text.ToString.ToLower)

                Select Case .effect_type.Text
                    Case mse_LightEffects.Flash_1K.ToString
                        _mseBF3TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Flash_1K

                    Case mse_LightEffects.Flash_AK.ToString
                        _mseBF3TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Flash_AK

                    Case mse_LightEffects.Pulse_1K.ToString
                        _mseBF3TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Pulse_1K

                    Case mse_LightEffects.Pulse_AK.ToString
                        _mseBF3TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Pulse_AK
                End Select


                ' Aim mode and the sniper fields come from the turn panel but are stored in the
                ' user options DTO, not the turn macro.
                Select Case .aim_mode.Text
                    Case mse_AimMode.hold.ToString
                        _mseBF3UserOptions.Macro_Aim_Mode = mse_AimMode.hold

                    Case mse_AimMode.pressed.ToString
                        _mseBF3UserOptions.Macro_Aim_Mode = mse_AimMode.pressed
                End Select

                _mseBF3UserOptions.SniperAssult_isEnabled = CBool(.sniperassault_value.Text.ToString.ToLower)

                ' Numeric values go straight from the panel's numericValue with no range check
                ' here.
                _mseBF3UserOptions.SniperAssult_QuickScope = .quickscope_ms.numericValue
            End With


            With Mse_control_AutoSpot_BF31

                _mseBF3AutoSpotMacro.Autospot_isEnabled = CBool(.autospot_enabled.Text.ToLower)

                _mseBF3AutoSpotMacro.AutoSpot_Delay_ms = .autospot_delay_ms.numericValue

                _mseBF3AutoSpotMacro.Autospot_Push = .autospot_push.numericValue

                _mseBF3AutoSpotMacro.Autospot_onZoom = CBool(.autospot_onzoom.Text.ToLower)

                _mseBF3AutoSpotMacro.LightEffect_Autospot_Enable = CBool(.light_enabled.Text.ToString.ToLower)

                Select Case .effect_type.Text
                    Case mse_LightEffects.Flash_1K.ToString
                        _mseBF3AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Flash_1K

                    Case mse_LightEffects.Flash_AK.ToString
                        _mseBF3AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Flash_AK

                    Case mse_LightEffects.Pulse_1K.ToString
                        _mseBF3AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Pulse_1K

                    Case mse_LightEffects.Pulse_AK.ToString
                        _mseBF3AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Pulse_AK
                End Select

            End With

            With Mse_control_Revive_BF31

                _mseBF3ReviveMacro.Revive_isEnabled = CBool(.revive_enabled.Text.ToLower)

                _mseBF3ReviveMacro.Revive_Time_ms = .revive_time_ms.numericValue

                _mseBF3ReviveMacro.Revive_Position = .revive_position.numericValue

                _mseBF3ReviveMacro.Revive_DeployMed = CBool(.revive_deployMed.Text.ToLower)

                _mseBF3ReviveMacro.LightEffect_Revive_Enable = CBool(.light_enabled.Text.ToString.ToLower)

                Select Case .effect_type.Text
                    Case mse_LightEffects.Flash_1K.ToString
                        _mseBF3ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Flash_1K

                    Case mse_LightEffects.Flash_AK.ToString
                        _mseBF3ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Flash_AK

                    Case mse_LightEffects.Pulse_1K.ToString
                        _mseBF3ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Pulse_1K

                    Case mse_LightEffects.Pulse_AK.ToString
                        _mseBF3ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Pulse_AK
                End Select

            End With


            'Save on wcf
            If client.UpdatemseBF3UserOption(DirectCast(ParentForm, mse_Main_1024).clientUser, _mseBF3UserOptions) Then
                ' The updates are nested, so each runs only if the previous one returned True. The
                ' button is hidden only when all four succeed; a False result stops the chain and
                ' leaves the later DTOs unsent.
                If client.UpdatemseBF3AutoSpotMacro(DirectCast(ParentForm, mse_Main_1024).clientUser, _mseBF3AutoSpotMacro) Then
                    If client.UpdatemseBF3ReviveMacro(DirectCast(ParentForm, mse_Main_1024).clientUser, _mseBF3ReviveMacro) Then
                        If client.UpdatemseBF3TurnMacro(DirectCast(ParentForm, mse_Main_1024).clientUser, _mseBF3TurnMacro) Then

                            button_save.Visible = False


                        End If
                    End If
                End If
            End If

            ' The button is still visible only if some update did not return True, so its text
            ' becomes "ERROR"; button_save_Click then will not save again until MouseLeave puts
            ' "SAVE" back.
            If button_save.Visible Then
                button_save.Text = "ERROR"

            End If


            ' Only reached when nothing above threw; on an exception the Catch aborts the client.
            client.Close()

        Catch ex As Exception
            If client IsNot Nothing Then client.Abort()

        End Try

    End Sub

#End Region

#Region " *** Button button_save_Click *** "

    ''' <summary>
    ''' The designer text "save" passes the upper-case check, while "ERROR" does not, so clicking an
    ''' error label only replays the animation.
    ''' </summary>
    Private Sub button_save_Click(sender As Object, e As EventArgs) Handles button_save.Click
        Try

            If button_save.Text.ToUpper = "SAVE" Then
                SaveUserOptions()

                ' A hidden button means every update succeeded, and the DTOs are then fetched
                ' fresh from the service. The panels keep the references they were given earlier.
                If button_save.Visible = False Then
                    LoadDataBase()
                End If

            End If

            ' Whether or not a save happened, the panels are put back at their off-screen starts
            ' and slide in again.
            Mse_control_UserOptions_BF31.Left = LeftInitialPosition
            Mse_control_AutoTurn_BF31.Left = LeftInitialPosition
            Mse_control_AutoSpot_BF31.Left = RightInitialPosition
            Mse_control_Revive_BF31.Left = RightInitialPosition
            PlayAnimationOptions()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Restores the label's normal 18-point font and resets an "ERROR" text to "SAVE", which lets
    ''' the next click save again.
    ''' </summary>
    Private Sub button_save_MouseLeave(sender As Object, e As EventArgs) Handles button_save.MouseLeave
        Try
            button_save.Font = New Font(DirectCast(sender, mseLabel).Font.Name, 18)
            button_save.Text = "SAVE"
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows the save button on a colour change unless _loading is set.
    ''' </summary>
    Private Sub control_value_changed(sender As mse_small_colorpicker)


        Try
            If Not _loading Then
                button_save.Visible = True
            End If
        Catch ex As Exception

        End Try

    End Sub

#End Region

#End Region

    ''' <summary>
    ''' DoubleBuffered is protected on Control, so it is set through reflection. Each child has its
    ''' own Try, so one failure does not stop the rest. Only direct children are affected, not the
    ''' controls inside each panel.
    ''' </summary>
    Private Sub mse_main_devices_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim piT As System.Reflection.PropertyInfo = GetType(Control).  _
                GetProperty("DoubleBuffered", _
                            Reflection.BindingFlags.Instance Or _
                            Reflection.BindingFlags.NonPublic)
            For Each c As Control In Me.Controls
                Try
                    piT.SetValue(c, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try

    End Sub

#Region " *** Sub Classes Timers *** "

    ''' <summary>
    ''' Resets all four animations to a 200-pixel step and starts their timers. Each panel's
    ''' children are hidden until its tick handler reports arrival, so content appears only once the
    ''' panel has stopped.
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

            For Each C As Control In Mse_control_UserOptions_BF31.Controls
                C.Visible = False
            Next

            For Each C As Control In Mse_control_AutoTurn_BF31.Controls
                C.Visible = False
            Next

            For Each C As Control In Mse_control_AutoSpot_BF31.Controls
                C.Visible = False
            Next

            For Each C As Control In Mse_control_Revive_BF31.Controls
                C.Visible = False
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stopping first keeps ticks from piling up while the panel moves; the timer restarts at the
    ''' end only if the panel has not arrived.
    ''' </summary>
    Private Sub TimerAnimationOneStart_Tick(sender As Object, e As EventArgs) Handles TimerAnimationOneStart.Tick
        Try
            TimerAnimationOneStart.Stop()
            ' Halves the step until one more step would no longer come within a step of the
            ' target. Trace from -445 toward 5: the panel moves to -245, -145, -95, -45, -20, -8,
            ' -2 and 1 as the step falls 200, 100, 50, 25, 12, 6, 3. With a step of 1 it then
            ' moves to 2, 3 and 4.
            While (Mse_control_UserOptions_BF31.Location.X + _speedAnimation1 > LeftFinalPosition - _speedAnimation1) And _speedAnimation1 <> 1 And _endAnimation1 = False
                _speedAnimation1 \= 2
            End While

            ' Moves only while the next step stays strictly left of the target; otherwise the
            ' panel stops where it is and its children are shown.
            If Mse_control_UserOptions_BF31.Location.X + _speedAnimation1 < LeftFinalPosition Then
                Mse_control_UserOptions_BF31.Location = New Point(Mse_control_UserOptions_BF31.Location.X + _speedAnimation1, Mse_control_UserOptions_BF31.Location.Y)
            Else
                For Each C As Control In Mse_control_UserOptions_BF31.Controls
                    C.Visible = True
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
    ''' Same halving slide as the UserOptions panel, with its own step and end flag, toward the
    ''' shared left target.
    ''' </summary>
    Private Sub TimerAnimationTurn_Tick(sender As Object, e As EventArgs) Handles TimerAnimationTurn.Tick
        Try
            TimerAnimationTurn.Stop()
            While (Mse_control_AutoTurn_BF31.Location.X + _speedAnimation2 > LeftFinalPosition - _speedAnimation2) And _speedAnimation2 <> 1 And _endAnimation2 = False
                _speedAnimation2 \= 2
            End While

            If Mse_control_AutoTurn_BF31.Location.X + _speedAnimation2 < LeftFinalPosition Then
                Mse_control_AutoTurn_BF31.Location = New Point(Mse_control_AutoTurn_BF31.Location.X + _speedAnimation2, Mse_control_AutoTurn_BF31.Location.Y)
            Else
                For Each C As Control In Mse_control_AutoTurn_BF31.Controls
                    C.Visible = True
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
    ''' Mirror of the left slide: the panel moves leftward, so the step is subtracted and the tests
    ''' compare against RightFinalPosition from the other side.
    ''' </summary>
    Private Sub TimerAnimationAutoSpot_Tick(sender As Object, e As EventArgs) Handles TimerAnimationAutoSpot.Tick
        Try
            TimerAnimationAutoSpot.Stop()
            While (Mse_control_AutoSpot_BF31.Left - _speedAnimation3 < RightFinalPosition + _speedAnimation3) And _speedAnimation3 <> 1 And _endAnimation3 = False
                _speedAnimation3 \= 2
            End While

            ' Moves only while the next step stays strictly right of the target; otherwise the
            ' panel stops and its children are shown.
            If Mse_control_AutoSpot_BF31.Left - _speedAnimation3 > RightFinalPosition Then
                Mse_control_AutoSpot_BF31.Location = New Point(Mse_control_AutoSpot_BF31.Location.X - _speedAnimation3, Mse_control_AutoSpot_BF31.Location.Y)
            Else
                For Each C As Control In Mse_control_AutoSpot_BF31.Controls
                    C.Visible = True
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
    ''' Same leftward halving slide as AutoSpot, using its own step and end flag toward the shared
    ''' right target.
    ''' </summary>
    Private Sub TimerAnimationRevive_Tick(sender As Object, e As EventArgs) Handles TimerAnimationRevive.Tick
        Try
            TimerAnimationRevive.Stop()
            While (Mse_control_Revive_BF31.Left - _speedAnimation4 < RightFinalPosition + _speedAnimation4) And _speedAnimation4 <> 1 And _endAnimation4 = False
                _speedAnimation4 \= 2
            End While

            If Mse_control_Revive_BF31.Left - _speedAnimation4 > RightFinalPosition Then
                Mse_control_Revive_BF31.Location = New Point(Mse_control_Revive_BF31.Location.X - _speedAnimation4, Mse_control_Revive_BF31.Location.Y)
            Else
                For Each C As Control In Mse_control_Revive_BF31.Controls
                    C.Visible = True
                Next
                _endAnimation4 = True
            End If

            If _endAnimation4 = False Then
                TimerAnimationRevive.Start()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One handler for all four panels' Value_Changed events: any edit in any panel shows the save
    ''' button unless _loading is set.
    ''' </summary>
    Private Sub Mse_control_UserOptions_BF31_Value_Changed(sender As Object) Handles Mse_control_UserOptions_BF31.Value_Changed, Mse_control_AutoSpot_BF31.Value_Changed, Mse_control_AutoTurn_BF31.Value_Changed, Mse_control_Revive_BF31.Value_Changed
        Try
            If Not _loading Then
                button_save.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
