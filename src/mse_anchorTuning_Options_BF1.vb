Imports System.Drawing.Drawing2D
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Mse_LocalDB
Imports DORMELIO.MseService
Imports Corale.Colore.Core
Imports Mse.Net.XInputWrapper

''' <summary>
''' Settings window for one macro of the owning mse_main_Live_BF1 form. senderLive (the LED label
''' that was picked), clientuser and Owner must be set before the form is shown. Shown hooks the
''' options panel's Value_Changed event and starts the slide-open timer. lbl_Accept_Click copies the
''' panel's values into the owner's option objects and saves them through the web service.
''' </summary>
Public Class mse_anchorTuning_Options_BF1


    ' form skin images
    Public _mse_skin_main_BackGround As Image

    Public _mse_common_arrowTop As Image = Nothing
    Public _mse_common_arrowBottom As Image = Nothing
    Public _mse_common_arrowLeft As Image = Nothing
    Public _mse_common_arrowRight As Image = Nothing

    Public _mse_common_arrowShadowTop As Image = Nothing
    Public _mse_common_arrowShadowBottom As Image = Nothing
    Public _mse_common_arrowShadowLeft As Image = Nothing
    Public _mse_common_arrowShadowRight As Image = Nothing

    Public _mse_common_arrowLightTop As Image = Nothing
    Public _mse_common_arrowLightBottom As Image = Nothing
    Public _mse_common_arrowLightLeft As Image = Nothing
    Public _mse_common_arrowLightRight As Image = Nothing

    ''' <summary>
    ''' The corner images start as Nothing and are assigned only from outside this class; OnPaint
    ''' draws each one over a corner of the background.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Pixel size of each drawn corner; the right and bottom corners are offset from the
    ''' background's right and bottom edges by these values.
    ''' </summary>
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    ''' <summary>
    ''' Sent as the user with every save in lbl_Accept_Click; it is separate from
    ''' _localMain.clientUser, which is only read here for the sound setting.
    ''' </summary>
    Public clientuser As mseUserDto   ' the clientuser logged in

    ' form drag and move
    Dim drag As Boolean
    ''' <summary>
    ''' Offset of the cursor from the form's top-left corner, captured on mouse down in screen
    ''' coordinates.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer

    ' current mse_form
    Private _maincontrol As Object = Nothing
    ''' <summary>
    ''' Set from Owner in Shown; every later method reads the LED names, user settings and option
    ''' objects through it, so Owner must be an mse_main_Live_BF1.
    ''' </summary>
    Private _localMain As mse_main_Live_BF1 = Nothing

    ''' <summary>
    ''' Stays True until PlayAnimationMain starts a slide; the tick handler restarts the timer only
    ''' while it is False.
    ''' </summary>
    Private endAnimationMain As Boolean = True
    ''' <summary>
    ''' Target height and width of the slide; they equal the 450x300 client size set in
    ''' InitializeComponent.
    ''' </summary>
    Public _maxSizeHeight As Integer = 300
    Public _maxSizeWidth As Integer = 450
    ''' <summary>
    ''' Picks the edge the window grows from: DOWN_START grows upward from a fixed bottom edge,
    ''' LEFT_START grows leftward from a fixed right edge, and RIGHT_START opens just to the right
    ''' of the owner.
    ''' </summary>
    Public _startposition As mse_Orientation = mse_Orientation.DOWN_START
    ''' <summary>
    ''' Pixels added per tick; it is halved near the end of a slide and keeps the reduced value
    ''' afterwards, because nothing here sets it back.
    ''' </summary>
    Private _mainSpeed As Integer = 10

    ' get the selected picturelabel
    Public senderLive As mseLabel = Nothing
    ''' <summary>
    ''' Dragging works only on the form's own surface, because these handlers are bound to Me and
    ''' not to the child controls.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            drag = True
            ' Example: with the form's Left at 100 and the cursor at X 130, mousex is 30; when the
            ' cursor moves to 200, MouseMove sets Left to 170, so the grip point stays under the
            ' cursor.
            mousex = Windows.Forms.Control.MousePosition.X - Me.Left
            mousey = Windows.Forms.Control.MousePosition.Y - Me.Top
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Try
            If drag Then
                Me.Top = Windows.Forms.Control.MousePosition.Y - mousey 'below
                Me.Left = Windows.Forms.Control.MousePosition.X - mousex 'right side
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Try
            drag = False
        Catch ex As Exception

        End Try
    End Sub


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()
        ' The skin is loaded in the constructor so the background image exists before the first
        ' paint.
        Init_mse_Form()
    End Sub

    Private Sub Init_mse_Form()
        Try
            SetSkinImages()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub anchorTuning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' set the double buffer to the child control (fix for the flickle problem)
            Dim aProp As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.NonPublic Or BindingFlags.Instance)
            For Each oControl As Control In Controls
                Try
                    aProp.SetValue(oControl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub


    Private Sub mse_anchorTuning_Shown(sender As Object, e As EventArgs) Handles Me.Shown


        ' set owner class 
        Try
            ' DirectCast throws if the owner is of another type; the outer Catch then skips the
            ' handler wiring and the animation, and the form stays at its full starting size.
            _localMain = DirectCast(Me.Owner, mse_main_Live_BF1)

            ' set localclass variable
            For Each oControl As Control In Controls
                ' Every control that is not an mseLabel is taken as the options panel and cast
                ' according to the selected LED; the Accept and Cancel labels are skipped. If
                ' there are several such controls, _maincontrol ends up as the last one.
                If oControl.GetType <> GetType(mseLabel) Then

                    ' senderLive's Name is compared with each LED on the owner; the cast throws if
                    ' the panel's type does not match the one expected for that LED.
                    If senderLive.Name = _localMain.primary_led.Name Then
                        ' write me a primary_led config
                        Dim c As mse_control_UserOptions_BF1 = DirectCast(oControl, mse_control_UserOptions_BF1)
                        AddHandler c.Value_Changed, AddressOf Value_Changed
                    ElseIf senderLive.Name = _localMain.revive_led.Name Then
                        ' write me a revive_Led config
                        Dim c As mse_control_Revive_BF1 = DirectCast(oControl, mse_control_Revive_BF1)
                        AddHandler c.Value_Changed, AddressOf Value_Changed
                    ElseIf senderLive.Name = _localMain.autospot_led.Name Then
                        ' write me a autospot_Led config
                        Dim c As mse_control_AutoSpot_BF1 = DirectCast(oControl, mse_control_AutoSpot_BF1)
                        AddHandler c.Value_Changed, AddressOf Value_Changed
                    ElseIf senderLive.Name = _localMain.turnmacro_led.Name Then
                        ' write me a turnmacro_Led config
                        Dim c As mse_control_AutoTurn_BF1 = DirectCast(oControl, mse_control_AutoTurn_BF1)
                        AddHandler c.Value_Changed, AddressOf Value_Changed
                    ElseIf senderLive.Name = _localMain.sniperassault_led.Name Then
                        ' write me a sniperassault_Led config
                        Dim c As mse_control_AutoTurn_BF1 = DirectCast(oControl, mse_control_AutoTurn_BF1)
                        AddHandler c.Value_Changed, AddressOf Value_Changed
                    ElseIf senderLive.Name = _localMain.btnTuning.Name Or senderLive.Name = _localMain.aimmode_led.Name Then
                        ' write me the loadout's macro: one of the macro controls, each with its own event type
                        Dim c As EventInfo = oControl.GetType().GetEvent("Value_Changed")
                        c.AddEventHandler(oControl, [Delegate].CreateDelegate(c.EventHandlerType, Me, "Value_Changed"))
                    End If
                    ' Kept so that lbl_Accept_Click can read the panel's fields without searching
                    ' Controls again.
                    _maincontrol = oControl
                End If
                ' Every child gets the Hand cursor, the labels included; the form itself keeps the
                ' NoMove2D cursor set in InitializeComponent.
                oControl.Cursor = Cursors.Hand
            Next

            ' Runs only after the loop, so the window collapses and slides open only once the
            ' panel's event is hooked.
            PlayAnimationMain()
        Catch ex As Exception

        End Try

    End Sub

    Public Sub SetSkinImages()
        Try
            Dim skin_provider As New mse_SkinProvider

            ' sets the mainBackground image
            _mse_skin_main_BackGround = skin_provider.GetBackGround(mse_BackGround.FORM_ANCHOR_OPTIONS_XL)

            skin_provider.Dispose()
            skin_provider = Nothing
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Draws the background at its own pixel size from (0,0), then the four corners on top. With a
    ''' 450x300 background the top-right corner lands at (430,0) and the bottom-right corner at
    ''' (430,280). Exceptions are caught, so a failing draw stops the painting without raising.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Try

                Dim g As Graphics = e.Graphics
                g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
                g.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighSpeed

                Dim mainFormRec As New Rectangle(0, 0, _mse_skin_main_BackGround.Width, _mse_skin_main_BackGround.Height)

                g.DrawImage(_mse_skin_main_BackGround, mainFormRec)
                g.DrawImage(_mse_TopLeft_Corner, mainFormRec.Left, mainFormRec.Top, _cornerWidth, _cornerHeight)
                g.DrawImage(_mse_TopRight_Corner, mainFormRec.Right - _cornerWidth, mainFormRec.Top, _cornerWidth, _cornerHeight)
                g.DrawImage(_mse_BottomLeft_Corner, mainFormRec.Left, mainFormRec.Bottom - _cornerHeight, _cornerWidth, _cornerHeight)
                g.DrawImage(_mse_BottomRight_Corner, mainFormRec.Right - _cornerWidth, mainFormRec.Bottom - _cornerHeight, _cornerWidth, _cornerHeight)

            Catch ex As Exception

            Finally

            End Try
        Finally

        End Try
    End Sub


    ''' <summary>
    ''' Collapses the dimension that is about to grow, plays the start sound and starts the tick
    ''' loop. It relies on _localMain, so it must run after Shown has set it.
    ''' </summary>
    Public Sub PlayAnimationMain()
        Try
            If _startposition = mse_Orientation.DOWN_START Then
                Me.Height = 0
            Else
                Me.Width = 0
            End If

            ' Reads mseUserSettings(0), so the owner's user must have at least one settings entry.
            If _localMain.clientUser.mseUserSettings(0).Sound_Interface Then
                AudioProvider.Sound.PlayResource("LiveStartLOW", False)
            End If

            endAnimationMain = False
            ' A 1 ms interval asks for ticks as fast as possible; a Windows Forms timer cannot
            ' fire faster than the system timer resolution, so real steps come about every 15 ms.
            TimerAnimationMain.Interval = 1
            TimerAnimationMain.Start()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerAnimation_Tick(sender As System.Object, e As System.EventArgs) Handles TimerAnimationMain.Tick
        Try
            ' The timer is stopped at the start of each tick and restarted at the end only while
            ' the slide is unfinished, so one resize never overlaps the next tick.
            TimerAnimationMain.Stop()
            If _startposition = mse_Orientation.DOWN_START Then
                ' Halves the step while one more step would land within a step of the target.
                ' Trace for a height of 300 from 0 at speed 10: steps of 10 up to 290; at 290 the
                ' check 300 > 290 halves the speed to 5, giving 295; then a step of 2 to 297, then
                ' steps of 1 to 300, and the next tick ends the slide.
                Do While Me.Height + _mainSpeed > _maxSizeHeight - _mainSpeed And _mainSpeed <> 1
                    _mainSpeed \= 2
                Loop

                If Me.Height < _maxSizeHeight Then
                    Me.Height = Me.Height + _mainSpeed
                    ' Moving Top up by the same amount keeps the bottom edge still, so the window
                    ' appears to rise out of it.
                    Me.Location = New Point(Me.Left, Me.Top - _mainSpeed)
                    Me.Invalidate()
                Else
                    endAnimationMain = True
                End If


            ElseIf _startposition = mse_Orientation.LEFT_START Then
                Do While Me.Width + _mainSpeed > _maxSizeWidth - _mainSpeed And _mainSpeed <> 1
                    _mainSpeed \= 2
                Loop
                If Me.Width < _maxSizeWidth Then
                    Me.Width = Me.Width + _mainSpeed
                    ' Shifting Left by the step keeps the right edge still while the width grows.
                    Me.Location = New Point(Me.Left - _mainSpeed, Me.Top)
                    Me.Invalidate()
                Else
                    endAnimationMain = True
                End If

            ElseIf _startposition = mse_Orientation.RIGHT_START Then
                Do While Me.Width + _mainSpeed > _maxSizeWidth - _mainSpeed And _mainSpeed <> 1
                    _mainSpeed \= 2
                Loop
                If Me.Width < _maxSizeWidth Then
                    Me.Width = Me.Width + _mainSpeed
                    ' The left edge is placed at the owner's right edge plus the current step, so
                    ' the window opens beside the owner.
                    Me.Location = New Point(Me.Owner.Right + _mainSpeed, Me.Top)
                    Me.Invalidate()
                Else
                    endAnimationMain = True
                End If
            End If

            ' When the slide completes, the timer simply stays stopped and nothing else is
            ' triggered.
            If Not endAnimationMain Then
                TimerAnimationMain.Start()
            Else


            End If
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            ' WS_EX_COMPOSITED makes Windows paint the form and all its children bottom to top in
            ' one double-buffered pass, which keeps the per-tick resize from flickering.
            Const WS_EX_COMPOSITED As Integer = &H2000000
            Dim _params As CreateParams = MyBase.CreateParams
            _params.ExStyle = _params.ExStyle Or WS_EX_COMPOSITED
            Return _params
        End Get
    End Property

    ''' <summary>
    ''' Closes without writing to the owner's option objects; only lbl_Accept_Click writes them.
    ''' </summary>
    Private Sub lbl_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles lbl_Cancel.Click
        Try
            If _localMain.clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Attached in Shown to the panel's Value_Changed event. It only shows Accept, which starts
    ''' hidden, and nothing hides it again except the result of a save.
    ''' </summary>
    Public Sub Value_Changed(ByVal sender As Object)
        Try
            lbl_Accept.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the panel's values into the owner's option object for the selected LED, sends that
    ''' object to the service and stores what the service returns back on the owner. A Nothing
    ''' result is not stored; it keeps Accept visible, and the end of the method treats that as failure.
    ''' </summary>
    Private Sub lbl_Accept_Click(sender As System.Object, e As System.EventArgs) Handles lbl_Accept.Click
        Dim DBOptionsService As WebServiceSoapClient = Nothing
        Try

            ' A new service client is created on every click; it is closed after the branches run
            ' and before the result is acted on.
            DBOptionsService = New WebServiceSoapClient

            If senderLive.Name = _localMain.primary_led.Name Then
                ' write me a primary_led config
                Dim c As mse_control_UserOptions_BF1 = DirectCast(_maincontrol, mse_control_UserOptions_BF1)
                With c
                    ' The toggle fields hold text. Lowercased "true" or "false" converts with
                    ' CBool, and any other text throws, which the outer Catch ends before anything
                    ' is saved.
                    _localMain._mseBF1UserOptions.Macro_OneKeyStart_Enabled = CBool(.oks_enabled.Text.ToLower)
                    _localMain._mseBF1UserOptions.Macro_OneKeyNormal = CBool(.okn_Enabled.Text.ToString.ToLower)
                    _localMain._mseBF1UserOptions.Macro_OneKeyAutoburst = CBool(.oka_Enabled.Text.ToString.ToLower)
                    _localMain._mseBF1UserOptions.Macro_GetPrimary = CBool(.getPrimary.Text.ToString.ToLower)
                    _localMain._mseBF1UserOptions.Macro_GetSecondary = CBool(.getSecondary.Text.ToString.ToLower)

                    _localMain._mseBF1UserOptions.LightEffect_OneStart_Enable = CBool(.light_enabled.Text.ToString.ToLower)

                    ' Maps the effect name to its stored number: Pulse_1K 0, Pulse_AK 1, Flash_1K
                    ' 2, Flash_AK 3. Text that matches none leaves the previous type unchanged.
                    Select Case .effect_type.Text
                        Case mse_LightEffects.Flash_1K.ToString
                            _localMain._mseBF1UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Flash_1K
                        Case mse_LightEffects.Flash_AK.ToString
                            _localMain._mseBF1UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Flash_AK
                        Case mse_LightEffects.Pulse_1K.ToString
                            _localMain._mseBF1UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Pulse_1K
                        Case mse_LightEffects.Pulse_AK.ToString
                            _localMain._mseBF1UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Pulse_AK
                    End Select
                    _localMain._mseBF1UserOptions.LighEffect_ShootTheThrill_Enabled = CBool(.shoot_the_thrill.Text.ToString.ToLower)
                End With

                ' The returned object replaces the owner's copy; a Nothing result (a failed save)
                ' leaves the edited values in place for the retry.
                Dim _savedOptions As MseService.mseBF1UserOptionDto = DBOptionsService.LiveUpdatemseBF1UserOption(clientuser, _localMain._mseBF1UserOptions)
                If _savedOptions IsNot Nothing Then _localMain._mseBF1UserOptions = _savedOptions

                lbl_Accept.Visible = _savedOptions Is Nothing

            ElseIf senderLive.Name = _localMain.revive_led.Name Then
                ' write me a revive_Led config
                Dim c As mse_control_Revive_BF1 = DirectCast(_maincontrol, mse_control_Revive_BF1)
                With c
                    _localMain._mseBF1ReviveMacro.Revive_isEnabled = CBool(.revive_enabled.Text.ToLower)
                    ' numericValue is assigned as it is; no range check is done here.
                    _localMain._mseBF1ReviveMacro.Revive_Time_ms = .revive_time_ms.numericValue
                    _localMain._mseBF1ReviveMacro.Revive_Position = .revive_position.numericValue
                    _localMain._mseBF1ReviveMacro.Revive_DeployMed = CBool(.revive_deployMed.Text.ToLower)

                    _localMain._mseBF1ReviveMacro.LightEffect_Revive_Enable = CBool(.light_enabled.Text.ToString.ToLower)

                    Select Case .effect_type.Text
                        Case mse_LightEffects.Flash_1K.ToString
                            _localMain._mseBF1ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Flash_1K
                        Case mse_LightEffects.Flash_AK.ToString
                            _localMain._mseBF1ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Flash_AK
                        Case mse_LightEffects.Pulse_1K.ToString
                            _localMain._mseBF1ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Pulse_1K
                        Case mse_LightEffects.Pulse_AK.ToString
                            _localMain._mseBF1ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Pulse_AK
                    End Select

                End With
                Dim _savedRevive As MseService.mseBF1ReviveMacroDto = DBOptionsService.LiveUpdatemseBF1ReviveMacro(clientuser, _localMain._mseBF1ReviveMacro)
                If _savedRevive IsNot Nothing Then _localMain._mseBF1ReviveMacro = _savedRevive

                lbl_Accept.Visible = _savedRevive Is Nothing

            ElseIf senderLive.Name = _localMain.autospot_led.Name Then
                ' write me a autospot_Led config
                Dim c As mse_control_AutoSpot_BF1 = DirectCast(_maincontrol, mse_control_AutoSpot_BF1)
                With c
                    _localMain._mseBF1AutoSpotMacro.Autospot_isEnabled = CBool(.autospot_enabled.Text.ToLower)
                    _localMain._mseBF1AutoSpotMacro.AutoSpot_Delay_ms = .autospot_delay_ms.numericValue
                    _localMain._mseBF1AutoSpotMacro.Autospot_Push = .autospot_push.numericValue
                    _localMain._mseBF1AutoSpotMacro.Autospot_onZoom = CBool(.autospot_onzoom.Text.ToLower)

                    _localMain._mseBF1AutoSpotMacro.LightEffect_Autospot_Enable = CBool(.light_enabled.Text.ToString.ToLower)

                    Select Case .effect_type.Text
                        Case mse_LightEffects.Flash_1K.ToString
                            _localMain._mseBF1AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Flash_1K
                        Case mse_LightEffects.Flash_AK.ToString
                            _localMain._mseBF1AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Flash_AK
                        Case mse_LightEffects.Pulse_1K.ToString
                            _localMain._mseBF1AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Pulse_1K
                        Case mse_LightEffects.Pulse_AK.ToString
                            _localMain._mseBF1AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Pulse_AK
                    End Select
                End With

                Dim _savedAutoSpot As MseService.mseBF1AutoSpotMacroDto = DBOptionsService.LiveUpdatemseBF1AutoSpotMacro(clientuser, _localMain._mseBF1AutoSpotMacro)
                If _savedAutoSpot IsNot Nothing Then _localMain._mseBF1AutoSpotMacro = _savedAutoSpot
                lbl_Accept.Visible = _savedAutoSpot Is Nothing

            ElseIf senderLive.Name = _localMain.turnmacro_led.Name Or senderLive.Name = _localMain.sniperassault_led.Name Then
                ' write me a turnmacro_Led config
                Dim c As mse_control_AutoTurn_BF1 = DirectCast(_maincontrol, mse_control_AutoTurn_BF1)
                With c
                    _localMain._mseBF1TurnMacro.Turn_isEnabled = CBool(.autoturn_isenabled.Text.ToLower)
                    ' Turn mode numbers: Left_45 0, Left_90 1, Right_45 2, Right_90 3, Left_180 4,
                    ' Right_180 5, Back_360 6. Unknown text keeps the old mode.
                    Select Case .turn_mode.Text
                        Case TurnMacroMode.Left_45.ToString
                            _localMain._mseBF1TurnMacro.Turn_mode = TurnMacroMode.Left_45
                        Case TurnMacroMode.Right_45.ToString
                            _localMain._mseBF1TurnMacro.Turn_mode = TurnMacroMode.Right_45
                        Case TurnMacroMode.Right_90.ToString
                            _localMain._mseBF1TurnMacro.Turn_mode = TurnMacroMode.Right_90
                        Case TurnMacroMode.Left_90.ToString
                            _localMain._mseBF1TurnMacro.Turn_mode = TurnMacroMode.Left_90
                        Case TurnMacroMode.Right_180.ToString
                            _localMain._mseBF1TurnMacro.Turn_mode = TurnMacroMode.Right_180
                        Case TurnMacroMode.Left_180.ToString
                            _localMain._mseBF1TurnMacro.Turn_mode = TurnMacroMode.Left_180
                        Case TurnMacroMode.Back_360.ToString
                            _localMain._mseBF1TurnMacro.Turn_mode = TurnMacroMode.Back_360
                    End Select

                    _localMain._mseBF1TurnMacro.LightEffect_Turn_Enable = CBool(.light_enabled.Text.ToString.ToLower)

                    Select Case .effect_type.Text
                        Case mse_LightEffects.Flash_1K.ToString
                            _localMain._mseBF1TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Flash_1K
                        Case mse_LightEffects.Flash_AK.ToString
                            _localMain._mseBF1TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Flash_AK
                        Case mse_LightEffects.Pulse_1K.ToString
                            _localMain._mseBF1TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Pulse_1K
                        Case mse_LightEffects.Pulse_AK.ToString
                            _localMain._mseBF1TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Pulse_AK
                    End Select

                    ' Aim mode and the sniper-assault values are stored in the user options rather
                    ' than the turn macro, which is why this branch saves two objects.
                    Select Case .aim_mode.Text
                        Case mse_AimMode.hold.ToString
                            _localMain._mseBF1UserOptions.Macro_Aim_Mode = mse_AimMode.hold
                        Case mse_AimMode.pressed.ToString
                            _localMain._mseBF1UserOptions.Macro_Aim_Mode = mse_AimMode.pressed
                    End Select

                    _localMain._mseBF1UserOptions.SniperAssult_isEnabled = CBool(.sniperassault_value.Text.ToString.ToLower)
                    _localMain._mseBF1UserOptions.SniperAssult_QuickScope = .quickscope_ms.numericValue


                End With

                ' The two saves run one after the other; the second runs even if the first
                ' returned Nothing, and a Nothing result leaves the owner's edited object in place.
                Dim _savedTurn As MseService.mseBF1TurnMacroDto = DBOptionsService.LiveUpdatemseBF1TurnMacro(clientuser, _localMain._mseBF1TurnMacro)
                Dim _savedOptions As MseService.mseBF1UserOptionDto = DBOptionsService.LiveUpdatemseBF1UserOption(clientuser, _localMain._mseBF1UserOptions)
                If _savedTurn IsNot Nothing Then _localMain._mseBF1TurnMacro = _savedTurn
                If _savedOptions IsNot Nothing Then _localMain._mseBF1UserOptions = _savedOptions

                ' Or evaluates both sides, so Accept stays visible if either save returned
                ' Nothing. Example: the turn save succeeds and the options save returns Nothing,
                ' so ERROR is shown and the window stays open.
                lbl_Accept.Visible = _savedOptions Is Nothing Or _savedTurn Is Nothing

            ElseIf senderLive.Name = _localMain.btnTuning.Name Or senderLive.Name = _localMain.aimmode_led.Name Then
                ' write me the loadout's macro, for the weapon the control shows
                mse_core_LiveMacros.StoreMacroControl(_maincontrol, _localMain._selectedLoadout, If(_maincontrol._isPrimary, "Primary_", "Secondary_"))
                Dim _savedLoadout As MseService.mseBF1MacroDto = DBOptionsService.LiveUpdatemseBF1Macro(clientuser, _localMain._selectedLoadout)
                If _savedLoadout IsNot Nothing Then _localMain._selectedLoadout = _savedLoadout
                lbl_Accept.Visible = _savedLoadout Is Nothing

            End If

            DBOptionsService.Close()
            ' Accept's visibility doubles as the failure flag. If senderLive matched no LED, no
            ' branch ran and Accept is still visible from before the click, so ERROR is shown as
            ' well.
            If lbl_Accept.Visible Then
                lbl_Accept.Text = "ERROR"
            Else
                If _localMain.clientUser.mseUserSettings(0).Sound_Interface Then AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
                Me.Close()
            End If

        Catch ex As Exception
            If DBOptionsService IsNot Nothing Then DBOptionsService.Abort()

        End Try
    End Sub
End Class
