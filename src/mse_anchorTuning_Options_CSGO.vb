''' <summary>
''' Hosts one feature's options control, chosen by the LED label in senderLive, and slides the panel
''' out next to its owner. It shows Accept only after an edit, and on Accept it writes the control's
''' values into the owner's option objects and saves them through the web service.
''' </summary>
Public Class mse_anchorTuning_Options_CSGO

#Region "GLOBAL DEFAULTS"

    ' GLOBAL RESSOURCES
    Dim drag As Boolean
    ''' <summary>
    ''' Cursor offset from the form's left edge in screen pixels, captured on mouse down so a drag
    ''' keeps the grab point under the pointer.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' Painted as the whole panel face in OnPaint; SetSkinImages is the only place that loads it.
    ''' </summary>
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

    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Corner overlays are drawn 20 by 20 pixels at each corner of the background rectangle.
    ''' </summary>
    Private _cornerWidth As Integer = 20
    Private _cornerHeight As Integer = 20

    ' CLIENTUSER
    Public clientuser As DORMELIO.MseService.mseUserDto

    '   CONTROLS
    Private _maincontrol As Object = Nothing
    ''' <summary>
    ''' Set from Owner in the Shown handler, so the panel must be shown with an owner of type
    ''' mse_main_Live_CSGO before any click handler runs.
    ''' </summary>
    Private _localMain As mse_main_Live_CSGO = Nothing

    ' ANIMATION
    Private endAnimationMain As Boolean = True

#End Region

#Region "MOVE FORM"

    ''' <summary>
    ''' Screen coordinates from MousePosition are used rather than e.Location, so the offset stays
    ''' valid while the form itself moves under the cursor.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            drag = True
            mousex = MousePosition.X - Me.Left
            mousey = MousePosition.Y - Me.Top
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the offset from mouse down: if the grab was at (30, 10) from the top-left corner and
    ''' the cursor is now at (500, 200), the form moves to left 470, top 190.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Try
            If drag Then
                Me.Top = MousePosition.Y - mousey
                Me.Left = MousePosition.X - mousex
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ends the drag so later mouse moves over the panel no longer reposition it.
    ''' </summary>
    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Try
            drag = False
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "INIT MSE_FORM"

    ' LODING MSE_FORM
    Public _maxSizeHeight As Integer = 300
    ''' <summary>
    ''' Final size the slide animation grows toward: height for HORIZONTAL, width for LEFT and
    ''' RIGHT.
    ''' </summary>
    Public _maxSizeWidth As Integer = 450
    ''' <summary>
    ''' Chooses the animation branch in PlayAnimationMain and the Tick handler; a value matching
    ''' none of the three leaves the size unchanged, so the timer restarts on every tick.
    ''' </summary>
    Public _startposition As Mse_LocalDB.mse_Orientation = Mse_LocalDB.mse_Orientation.HORIZONTAL
    ''' <summary>
    ''' Pixels added per tick; the Tick handler halves it near the target and it never grows back.
    ''' </summary>
    Private _mainSpeed As Integer = 10

    ' SENDER LIVE
    Public senderLive As mseLabel = Nothing


    ''' <summary>
    ''' Skin loading runs after InitializeComponent so the designer controls already exist when the
    ''' images are assigned.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        Me.SetStyle(CType(0, ControlStyles), True)
        Me.UpdateStyles()


        ' Add any initialization after the InitializeComponent() call.
        Init_mse_Form()

    End Sub

    ''' <summary>
    ''' senderLive must be set by the caller before the form is shown, because its Name picks which
    ''' feature control type each hosted control is cast to.
    ''' </summary>
    Private Sub mse_anchorTuning_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try

            ' INTI FORM WITH VALUE
            _localMain = Owner

            ' Every control that is not an mseLabel is treated as the feature control; it gets the
            ' Value_Changed hook and becomes _maincontrol, so with several such controls the last
            ' one wins.
            For Each item As Control In Me.Controls
                If Not item.GetType Is GetType(mseLabel) Then
                    If senderLive.Name = _localMain.primary_led.Name Then
                        AddHandler DirectCast(item, mse_control_UserOptions_CSGO).Value_Changed, AddressOf Value_Changed
                    ElseIf senderLive.Name = _localMain.bunnyhop_led.Name Then
                        AddHandler DirectCast(item, mse_control_BunnyHop_CSGO).Value_Changed, AddressOf Value_Changed
                    ElseIf senderLive.Name = _localMain.Switch_led.Name Then
                        AddHandler DirectCast(item, mse_control_AutoSpot_CSGO).Value_Changed, AddressOf Value_Changed
                    ElseIf senderLive.Name = _localMain.turnmacro_led.Name Then
                        AddHandler DirectCast(item, mse_control_AutoTurn_CSGO).Value_Changed, AddressOf Value_Changed
                    ElseIf senderLive.Name = _localMain.sniperassault_led.Name Then
                        ' The sniper-assault panel reuses the AutoTurn control type, matching the
                        ' combined branch in lbl_Accept_Click.
                        AddHandler DirectCast(item, mse_control_AutoTurn_CSGO).Value_Changed, AddressOf Value_Changed
                    End If
                    _maincontrol = item
                End If
                ' Runs for the Accept and Cancel labels too, replacing the form's move cursor on
                ' every child.
                item.Cursor = Cursors.Hand
            Next

            ' START ANIMATION
            Call PlayAnimationMain()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' DoubleBuffered is protected on Control, so reflection with NonPublic and Instance flags is
    ''' used to switch it on for each child from outside.
    ''' </summary>
    Private Sub anchorTuning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim aProp As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each item As Control In Me.Controls
                Try
                    ' A failure on one child is caught inside the loop so the rest still get
                    ' double buffering.
                    aProp.SetValue(item, True, Nothing)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try

    End Sub

    '   GENERAL INIT FORM
    Private Sub Init_mse_Form()
        ' Any error while loading the skin is swallowed, leaving the background Nothing; OnPaint
        ' then throws on its first use and its own catch stops the painting.
        Try
            Call SetSkinImages()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "INIT FOR SKIN"

    '   IMAGES RESOURCES
    Public Sub SetSkinImages()
        ' Only the background is fetched from the skin provider; the arrow and corner image fields
        ' keep their initial Nothing here.
        Try


            ' The provider is disposed right after use, so the returned image must not depend on
            ' the provider staying alive.
            Dim _selectedSkin As New Mse_LocalDB.mse_SkinProvider

            _mse_skin_main_BackGround = _selectedSkin.GetBackGround(Mse_LocalDB.mse_BackGround.anchor_tuning_options_BackGround)
            _selectedSkin.Dispose()
            _selectedSkin = Nothing

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "FORM DRAW"

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            ' The drawing rectangle takes the background image's size, not the form's, so during
            ' the slide the form clips whatever lies beyond its current bounds.
            Dim r As New Rectangle(0, 0, _mse_skin_main_BackGround.Width, _mse_skin_main_BackGround.Height)
            ' Background-Image
            g.DrawImage(_mse_skin_main_BackGround, r)
            ' Draw the 4 corners.
            g.DrawImage(_mse_TopLeft_Corner, r.Left, r.Top, _cornerWidth, _cornerHeight) ' Top-Left
            ' Each corner is placed relative to the image rectangle: with a 450 by 300 image this
            ' one starts at x 430, y 0.
            g.DrawImage(_mse_TopRight_Corner, r.Right - _cornerWidth, r.Top, _cornerWidth, _cornerHeight) ' Top-Right
            g.DrawImage(_mse_BottomLeft_Corner, r.Left, r.Bottom - _cornerHeight, _cornerWidth, _cornerHeight) ' Bottom-Left
            g.DrawImage(_mse_BottomRight_Corner, r.Right - _cornerWidth, r.Bottom - _cornerHeight, _cornerWidth, _cornerHeight) ' Bottom-Right
        Catch ex As Exception

        Finally

        End Try

    End Sub

#End Region

#Region "MOVING ANIMATION"

    ''' <summary>
    ''' Collapses the form along the growth axis first so each tick can enlarge it from zero.
    ''' </summary>
    Public Sub PlayAnimationMain()

        Try
            ' START SIZED FORM
            If _startposition = Mse_LocalDB.mse_Orientation.HORIZONTAL Then
                Me.Height = 0
            Else
                Me.Width = 0
            End If

            ' START SOUND
            If _localMain.clientUser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveStartLOW", False)
            End If

            ' SET ANIMATION
            endAnimationMain = False
            ' A 1 ms interval asks for ticks as fast as possible; the real rate is bounded by the
            ' Windows Forms timer's resolution.
            TimerAnimationMain.Interval = 1
            TimerAnimationMain.Start()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The timer is stopped on entry and restarted at the end, so each step fully finishes before
    ''' the next one can start.
    ''' </summary>
    Private Sub TimerAnimation_Tick(sender As Object, e As EventArgs) Handles TimerAnimationMain.Tick
        Try

            TimerAnimationMain.Stop()

            If _startposition = Mse_LocalDB.mse_Orientation.HORIZONTAL Then
                ' SMOOTH GROW
                While ((Me.Height + _mainSpeed > _maxSizeHeight - _mainSpeed) And (_mainSpeed <> 1))
                    ' Halves the step while the next step would overshoot a margin of one step
                    ' below the target. With height 290, step 10 and target 300, the check 300 >
                    ' 290 halves it to 5. At height 295 it falls to 2, and at 297 it falls to 1,
                    ' so the form then creeps up to exactly 300.
                    _mainSpeed \= 2
                End While

                If Me.Height < _maxSizeHeight Then
                    ' IS SIZING
                    Me.Height += _mainSpeed
                    ' Moving the top up by the same amount keeps the bottom edge fixed, so the
                    ' panel grows upward.
                    Me.Location = New Point(Me.Left, Me.Top - _mainSpeed)
                    Me.Invalidate()
                Else
                    ' END ANIM
                    endAnimationMain = True
                End If
            ElseIf _startposition = Mse_LocalDB.mse_Orientation.LEFT Then
                ' SMOOTH GROW
                While ((Me.Width + _mainSpeed > _maxSizeWidth - _mainSpeed) And (_mainSpeed <> 1))
                    _mainSpeed \= 2
                End While

                If Me.Width < _maxSizeWidth Then
                    ' IS SIZING
                    Me.Width += _mainSpeed
                    ' Shifting left by the step keeps the right edge fixed, so the panel grows
                    ' leftward.
                    Me.Location = New Point(Me.Left - _mainSpeed, Me.Top)
                    Me.Invalidate()
                Else
                    ' END ANIM
                    endAnimationMain = True
                End If
            ElseIf _startposition = Mse_LocalDB.mse_Orientation.RIGHT Then
                ' SMOOTH GROW
                While ((Me.Width + _mainSpeed > _maxSizeWidth - _mainSpeed) And (_mainSpeed <> 1))
                    _mainSpeed \= 2
                End While

                If Me.Width < _maxSizeWidth Then
                    ' IS SIZING
                    Me.Width += _mainSpeed
                    ' The left edge is placed just past the owner's right edge, offset by the
                    ' current step, so the panel unrolls to the right of the owner.
                    Me.Location = New Point(Owner.Right + _mainSpeed, Me.Top)
                    Me.Invalidate()
                Else
                    ' END ANIM
                    endAnimationMain = True
                End If
            End If

            ' The timer restarts only until the target size is reached; after that the animation
            ' stays idle until PlayAnimationMain is called again.
            If endAnimationMain = False Then
                TimerAnimationMain.Start()
            Else
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "SHADOW ADD"

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim Result As CreateParams = MyBase.CreateParams
            ' WS_EX_COMPOSITED paints the window and its children bottom to top with double
            ' buffering, which cuts flicker while the size changes on every tick.
            Result.ExStyle = Result.ExStyle Or &H2000000 'WS_EX_COMPOSITED
            Return Result
        End Get
    End Property

#End Region

#Region "LABEL HANDLE"

    ''' <summary>
    ''' Closes without saving: Accept is the only handler in this form that writes to the owner's
    ''' option objects.
    ''' </summary>
    Private Sub lbl_Cancel_Click(sender As Object, e As EventArgs) Handles lbl_Cancel.Click
        Try
            ' START SOUND
            If _localMain.clientUser.mseUserSettings(0).Sound_Interface = True Then
                Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
            End If
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hooked to the feature control's Value_Changed in the Shown handler; revealing Accept after
    ''' an edit is the only way to reach it, since the designer hides it.
    ''' </summary>
    Public Sub Value_Changed(sender As Object)
        Try
            lbl_Accept.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the control's fields into the owner's option objects, sends them to the service and
    ''' stores the returned object back on the owner. A Nothing reply leaves Accept visible, so the
    ''' check below shows ERROR and keeps the panel open.
    ''' </summary>
    Private Sub lbl_Accept_Click(sender As Object, e As EventArgs) Handles lbl_Accept.Click
        Try
            ' The client is created per click and closed after the save; any exception skips that
            ' close and the catch leaves the panel open with Accept unchanged.
            Dim gameService As New DORMELIO.MseService.WebServiceSoapClient

            If senderLive.Name = _localMain.primary_led.Name Then

                With DirectCast(_maincontrol, mse_control_UserOptions_CSGO)
                    _localMain._mseCSGOUserOptions.Macro_OneKeyStart_Enabled = .oks_enabled.Text.ToLower
                    _localMain._mseCSGOUserOptions.Macro_OneKeyNormal = .okn_Enabled.Text.ToString.ToLower
                    _localMain._mseCSGOUserOptions.Macro_OneKeyAutoburst = .oka_Enabled.Text.ToString.ToLower
                    _localMain._mseCSGOUserOptions.Macro_GetPrimary = .getPrimary.Text.ToString.ToLower
                    _localMain._mseCSGOUserOptions.Macro_GetSecondary = .getSecondary.Text.ToString.ToLower
                    _localMain._mseCSGOUserOptions.LightEffect_OneStart_Enable = .light_enabled.Text.ToString.ToLower
                    ' Maps the effect name text to a stored code: Pulse_1K 0, Pulse_AK 1, Flash_1K
                    ' 2, Flash_AK 3. Text matching none of them keeps the previous type.
                    Select Case .effect_type.Text
                        Case mse_LightEffects.Flash_1K.ToString
                            _localMain._mseCSGOUserOptions.LightEffect_OneStart_Type = mse_LightEffects.Flash_1K
                        Case mse_LightEffects.Flash_AK.ToString
                            _localMain._mseCSGOUserOptions.LightEffect_OneStart_Type = mse_LightEffects.Flash_AK
                        Case mse_LightEffects.Pulse_1K.ToString
                            _localMain._mseCSGOUserOptions.LightEffect_OneStart_Type = mse_LightEffects.Pulse_1K
                        Case mse_LightEffects.Pulse_AK.ToString
                            _localMain._mseCSGOUserOptions.LightEffect_OneStart_Type = mse_LightEffects.Pulse_AK
                    End Select
                    _localMain._mseCSGOUserOptions.LighEffect_ShootTheThrill_Enabled = .shoot_the_thrill.Text.ToString.ToLower

                End With

                ' The service reply replaces the owner's object; a Nothing reply (a failed save)
                ' leaves the edited values in place for the retry.
                Dim _savedOptions As MseService.mseCSGOUserOptionDto = gameService.LiveUpdatemseCSGOUserOption(clientuser, _localMain._mseCSGOUserOptions)
                If _savedOptions IsNot Nothing Then _localMain._mseCSGOUserOptions = _savedOptions

                lbl_Accept.Visible = If(_savedOptions Is Nothing, True, False)

            ElseIf senderLive.Name = _localMain.bunnyhop_led.Name Then

                With DirectCast(_maincontrol, mse_control_BunnyHop_CSGO)
                    _localMain._mseCSGOBunnyHop.BunnyHop_isEnabled = .bunnyhop_enabled.Text.ToLower
                    ' The delay comes from the control's numericValue, not from its text, so no
                    ' string parsing happens here.
                    _localMain._mseCSGOBunnyHop.BunnyHop_Delay = .bunnyhop_time_ms.numericValue
                    _localMain._mseCSGOBunnyHop.LightEffect_BunnyHop_Enable = .light_enabled.Text.ToString.ToLower
                    Select Case .effect_type.Text
                        Case mse_LightEffects.Flash_1K.ToString
                            _localMain._mseCSGOBunnyHop.LightEffect_BunnyHop_Type = mse_LightEffects.Flash_1K
                        Case mse_LightEffects.Flash_AK.ToString
                            _localMain._mseCSGOBunnyHop.LightEffect_BunnyHop_Type = mse_LightEffects.Flash_AK
                        Case mse_LightEffects.Pulse_1K.ToString
                            _localMain._mseCSGOBunnyHop.LightEffect_BunnyHop_Type = mse_LightEffects.Pulse_1K
                        Case mse_LightEffects.Pulse_AK.ToString
                            _localMain._mseCSGOBunnyHop.LightEffect_BunnyHop_Type = mse_LightEffects.Pulse_AK
                    End Select
                End With

                Dim _savedBunnyHop As MseService.mseCSGOBunnyHopDto = gameService.LiveUpdatemseCSGOBunnyHop(clientuser, _localMain._mseCSGOBunnyHop)
                If _savedBunnyHop IsNot Nothing Then _localMain._mseCSGOBunnyHop = _savedBunnyHop

                lbl_Accept.Visible = If(_savedBunnyHop Is Nothing, True, False)

            ElseIf senderLive.Name = _localMain.Switch_led.Name Then

            ElseIf (senderLive.Name = _localMain.turnmacro_led.Name) Or (senderLive.Name = _localMain.sniperassault_led.Name) Then

                ' Turn macro and sniper assault share this branch because aim mode and sniper
                ' settings live in the user options object, which is therefore saved as well.
                With DirectCast(_maincontrol, mse_control_AutoTurn_CSGO)
                    _localMain._mseCSGOTurnMacro.Turn_isEnabled = .autoturn_isenabled.Text.ToLower
                    ' Turn names map to codes Left_45 0, Left_90 1, Right_45 2, Right_90 3,
                    ' Left_180 4, Right_180 5, Back_360 6; unmatched text keeps the old mode.
                    Select Case .turn_mode.Text
                        Case TurnMacroMode.Left_45.ToString
                            _localMain._mseCSGOTurnMacro.Turn_mode = TurnMacroMode.Left_45
                        Case TurnMacroMode.Right_45.ToString
                            _localMain._mseCSGOTurnMacro.Turn_mode = TurnMacroMode.Right_45
                        Case TurnMacroMode.Right_90.ToString
                            _localMain._mseCSGOTurnMacro.Turn_mode = TurnMacroMode.Right_90
                        Case TurnMacroMode.Left_90.ToString
                            _localMain._mseCSGOTurnMacro.Turn_mode = TurnMacroMode.Left_90
                        Case TurnMacroMode.Right_180.ToString
                            _localMain._mseCSGOTurnMacro.Turn_mode = TurnMacroMode.Right_180
                        Case TurnMacroMode.Left_180.ToString
                            _localMain._mseCSGOTurnMacro.Turn_mode = TurnMacroMode.Left_180
                        Case TurnMacroMode.Back_360.ToString
                            _localMain._mseCSGOTurnMacro.Turn_mode = TurnMacroMode.Back_360
                    End Select
                    _localMain._mseCSGOTurnMacro.LightEffect_Turn_Enable = .light_enabled.Text.ToString.ToLower
                    Select Case .effect_type.Text
                        Case mse_LightEffects.Flash_1K.ToString
                            _localMain._mseCSGOTurnMacro.LightEffect_Turn_Type = mse_LightEffects.Flash_1K
                        Case mse_LightEffects.Flash_AK.ToString
                            _localMain._mseCSGOTurnMacro.LightEffect_Turn_Type = mse_LightEffects.Flash_AK
                        Case mse_LightEffects.Pulse_1K.ToString
                            _localMain._mseCSGOTurnMacro.LightEffect_Turn_Type = mse_LightEffects.Pulse_1K
                        Case mse_LightEffects.Pulse_AK.ToString
                            _localMain._mseCSGOTurnMacro.LightEffect_Turn_Type = mse_LightEffects.Pulse_AK
                    End Select
                    Select Case .aim_mode.Text
                        Case mse_AimMode.hold.ToString
                            _localMain._mseCSGOUserOptions.Macro_Aim_Mode = mse_AimMode.hold
                        Case mse_AimMode.pressed.ToString
                            _localMain._mseCSGOUserOptions.Macro_Aim_Mode = mse_AimMode.pressed
                    End Select
                    _localMain._mseCSGOUserOptions.SniperAssult_isEnabled = .sniperassault_value.Text.ToString.ToLower
                    _localMain._mseCSGOUserOptions.SniperAssult_QuickScope = .quickscope_ms.numericValue
                End With

                ' Two separate service calls are made; if either reply is Nothing the check below
                ' counts the save as failed, even when the other one succeeded. A Nothing reply
                ' leaves the owner's edited object in place.
                Dim _savedTurn As MseService.mseCSGOTurnMacroDto = gameService.LiveUpdatemseCSGOTurnMacro(clientuser, _localMain._mseCSGOTurnMacro)
                Dim _savedOptions As MseService.mseCSGOUserOptionDto = gameService.LiveUpdatemseCSGOUserOption(clientuser, _localMain._mseCSGOUserOptions)
                If _savedTurn IsNot Nothing Then _localMain._mseCSGOTurnMacro = _savedTurn
                If _savedOptions IsNot Nothing Then _localMain._mseCSGOUserOptions = _savedOptions

                ' Or evaluates both sides here; with two plain Is Nothing tests that only matters
                ' for the result, not for side effects.
                lbl_Accept.Visible = If((_savedOptions Is Nothing) Or (_savedTurn Is Nothing), True, False)

            End If

            gameService.Close()

            ' Visible Accept signals failure: its caption turns to ERROR and the panel stays open
            ' so the user can press it again.
            If lbl_Accept.Visible = True Then
                lbl_Accept.Text = "ERROR"
            Else
                ' START SOUND
                If _localMain.clientUser.mseUserSettings(0).Sound_Interface = True Then
                    Mse_LocalDB.AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
                End If
                ' The panel closes only on a successful save, after the closing sound.
                Me.Close()
            End If


        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
