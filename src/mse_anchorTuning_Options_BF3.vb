Imports System.Windows.Forms
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports Mse_LocalDB
Imports Mse_LocalDB.AudioProvider
Imports System.ComponentModel
Imports System.Drawing.Text

Public Class mse_anchorTuning_Options_BF3

    ''' <summary>
    ''' Background bitmap from SetSkinImages; OnPaint draws it at its own pixel size from the form's
    ''' top-left corner, not stretched to the client area.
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
    ''' <summary>
    ''' These four corner images are drawn by OnPaint over the background's corners. They start as
    ''' Nothing and nothing in this class assigns them, so callers must set them before the first
    ''' paint for corners to appear.
    ''' </summary>
    Public _mse_TopRight_Corner As Image = Nothing
    Public _mse_TopLeft_Corner As Image = Nothing
    Public _mse_BottomRight_Corner As Image = Nothing
    Public _mse_BottomLeft_Corner As Image = Nothing

    ''' <summary>
    ''' Corner images are scaled into a 20 by 20 square. OnPaint places each one flush with an edge
    ''' of the background rectangle, e.g. the top-right one at X = background width - 20.
    ''' </summary>
    Dim _cornerWidth As Int32 = 20
    Dim _cornerHeight As Int32 = 20
    ''' <summary>
    ''' User passed to every web service save in lbl_Accept_Click. Sound settings are read from the
    ''' owner's clientUser instead, not from this field.
    ''' </summary>
    Public clientuser As MseService.mseUserDto

    ''' <summary>
    ''' Drag state for moving the borderless form: set on mouse down, read on mouse move, cleared on
    ''' mouse up.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer

    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Try
            drag = True
            ' Stores where the cursor sits relative to the form's top-left corner, in screen
            ' coordinates. Moving then keeps that grab point under the cursor.
            mousex = MousePosition.X - Me.Left
            mousey = MousePosition.Y - Me.Top
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        Try
            If drag Then
                ' Moves the form so the grab offset stays constant. E.g. grabbed at offset (40,
                ' 10) with the cursor now at (500, 300), the form's top-left becomes (460, 290).
                Me.Top = MousePosition.Y - mousey
                Me.Left = MousePosition.X - mousex
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form1_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        Try
            drag = False
        Catch ex As Exception
        End Try
    End Sub

    Sub New()
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Requests custom painting and double buffering so the skin drawn in OnPaint does not
        ' flicker while the form resizes.
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        Me.UpdateStyles()

        ' Aggiungere il codice di inizializzazione dopo la chiamata InitializeComponent().
        Init_mse_Form()

    End Sub
    ''' <summary>
    ''' Only loads skin images; any failure is swallowed, leaving the background Nothing.
    ''' </summary>
    Private Sub Init_mse_Form()
        Try

            SetSkinImages()



        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' DoubleBuffered is protected on Control, so reflection is used to switch it on for each child
    ''' control. The inner Try lets one failing control not stop the others.
    ''' </summary>
    Private Sub anchorTuning_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Enable DoubleBuffering
            Dim propInfo As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ctrl As Control In Me.Controls
                Try
                    propInfo.SetValue(ctrl, True, Nothing)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Holds the options panel found in Shown; lbl_Accept_Click casts it back to the panel type
    ''' that matches senderLive.
    ''' </summary>
    Dim _maincontrol As Object = Nothing
    Protected _localMain As mse_main_Live_BF3 = Nothing
    ''' <summary>
    ''' Runs after the caller has set Owner and senderLive. The owner must be mse_main_Live_BF3 and
    ''' senderLive must be non-null. Otherwise the exception is swallowed and the slide-in animation
    ''' never starts.
    ''' </summary>
    Protected Overridable Sub mse_anchorTuning_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            _localMain = CType(Me.Owner, mse_main_Live_BF3)
            For Each ctrl As Control In Me.Controls
                ' Every control that is not an mseLabel is taken as the feature panel. Which panel
                ' type it is cast to, to hook its Value_Changed event, depends on which owner LED
                ' senderLive matches by name.
                If ctrl.GetType IsNot GetType(mseLabel) Then
                    If senderLive.Name = _localMain.primary_led.Name Then
                        AddHandler DirectCast(ctrl, mse_control_UserOptions_BF3).Value_Changed, AddressOf Value_Changed
                    ElseIf senderLive.Name = _localMain.revive_led.Name Then
                        AddHandler DirectCast(ctrl, mse_control_Revive_BF3).Value_Changed, AddressOf Value_Changed
                    ElseIf senderLive.Name = _localMain.autospot_led.Name Then
                        AddHandler DirectCast(ctrl, mse_control_AutoSpot_BF3).Value_Changed, AddressOf Value_Changed
                    ElseIf senderLive.Name = _localMain.turnmacro_led.Name Then
                        AddHandler DirectCast(ctrl, mse_control_AutoTurn_BF3).Value_Changed, AddressOf Value_Changed
                    ElseIf senderLive.Name = _localMain.sniperassault_led.Name Then
                        ' The sniper-assault LED uses the same AutoTurn panel as the turn macro,
                        ' so both share one save branch in lbl_Accept_Click.
                        AddHandler DirectCast(ctrl, mse_control_AutoTurn_BF3).Value_Changed, AddressOf Value_Changed
                    End If

                    ' If several non-label controls exist, only the last one is kept for saving.
                    _maincontrol = ctrl
                End If
                ' Gives every control, including Accept and Cancel, the hand cursor. The form
                ' itself keeps its move cursor for dragging.
                ctrl.Cursor = Cursors.Hand
            Next
            PlayAnimationMain()
        Catch ex As Exception
        End Try
    End Sub
    Public Sub SetSkinImages()
        Try
            Dim _mseSkinProvider As New mse_SkinProvider

            ' Background comes from the shared skin provider; the provider is disposed right after
            ' this one image is taken.
            _mse_skin_main_BackGround = _mseSkinProvider.GetBackGround(mse_BackGround.informationbox)

            _mseSkinProvider.Dispose()
            _mseSkinProvider = Nothing

        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Try

                Dim _mainGraphic As Graphics = e.Graphics
                _mainGraphic.SmoothingMode = SmoothingMode.HighQuality
                _mainGraphic.CompositingQuality = CompositingQuality.HighSpeed

                ' The drawing rectangle follows the background image size, not the form size.
                ' During the animation the form is smaller and the image is clipped.
                Dim r1 As Rectangle = New Rectangle(0, 0, _mse_skin_main_BackGround.Width, _mse_skin_main_BackGround.Height)
                _mainGraphic.DrawImage(_mse_skin_main_BackGround, r1)

                _mainGraphic.DrawImage(_mse_TopLeft_Corner, r1.Left, r1.Top, _cornerWidth, _cornerHeight)
                _mainGraphic.DrawImage(_mse_TopRight_Corner, r1.Right - _cornerWidth, r1.Top, _cornerWidth, _cornerHeight)
                _mainGraphic.DrawImage(_mse_BottomLeft_Corner, r1.Left, r1.Bottom - _cornerHeight, _cornerWidth, _cornerHeight)
                _mainGraphic.DrawImage(_mse_BottomRight_Corner, r1.Right - _cornerWidth, r1.Bottom - _cornerHeight, _cornerWidth, _cornerHeight)

            Catch ex As Exception
            End Try

        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Target size the animation grows toward; these match the designer ClientSize of 450 by 300.
    ''' </summary>
    Public _maxSizeHeight As Integer = 300
    Public _maxSizeWidth As Integer = 450
    ''' <summary>
    ''' Chooses the slide direction read by PlayAnimationMain and the timer tick. Callers set it
    ''' before the form is shown.
    ''' </summary>
    Public _startposition As mse_Orientation = mse_Orientation.vertical
    ''' <summary>
    ''' Pixels added per tick. The tick halves it near the target so the last steps land exactly on
    ''' the maximum.
    ''' </summary>
    Private _mainSpeed As Int32 = 10
    Private endAnimationMain As Boolean = True

    ''' <summary>
    ''' Collapses the dimension that will grow to zero, plays the start sound if interface sounds
    ''' are on for the owner's first user-settings entry, then starts the timer that grows the form
    ''' tick by tick.
    ''' </summary>
    Public Sub PlayAnimationMain()

        Try
            'Start ANIMATION TIMER
            If _startposition = mse_Orientation.vertical Then
                Me.Height = 0
            Else
                Me.Width = 0
            End If
            If _localMain.clientUser.mseUserSettings.Item(0).Sound_Interface Then
                Sound.PlayResource("LiveStartLOW", False)
            End If
            endAnimationMain = False
            ' A 1 ms interval asks for ticks as fast as the Windows Forms timer can deliver them.
            ' Each tick restarts the timer only while the animation is unfinished.
            TimerAnimationMain.Interval = 1
            TimerAnimationMain.Start()

        Catch ex As Exception
        End Try
    End Sub



    Private Sub TimerAnimation_Tick(sender As Object, e As EventArgs) Handles TimerAnimationMain.Tick
        Try
            ' The timer is stopped for the length of each step and restarted at the end, so a slow
            ' step never queues another tick.
            TimerAnimationMain.Stop()

            If _startposition = mse_Orientation.vertical Then
                'optimize speed
                While (Me.Height + _mainSpeed) > (_maxSizeHeight - _mainSpeed) And _mainSpeed <> 1
                    ' The result of / is a Double rounded back into Int32 with banker's rounding.
                    ' Example growing to 450 from 0: steps of 10 reach 440, then 5 gives 445, 2.5
                    ' rounds to 2 giving 447, then steps of 1 give 448, 449, 450.
                    _mainSpeed /= 2
                End While

                If Me.Height < _maxSizeHeight Then
                    Me.Height += _mainSpeed
                    ' Moving the top up by the same step as the height grows keeps the bottom edge
                    ' fixed, so the form appears to rise out of it.
                    Me.Location = New Point(Me.Left, Me.Top - _mainSpeed)
                    Me.Invalidate()

                Else
                    endAnimationMain = True
                End If

            ElseIf _startposition = mse_Orientation.left Then

                'optimize speed
                While (Me.Width + _mainSpeed) > (_maxSizeWidth - _mainSpeed) And _mainSpeed <> 1
                    _mainSpeed /= 2
                End While

                If Me.Width < _maxSizeWidth Then
                    Me.Width += _mainSpeed
                    ' Shifting left by each step keeps the right edge fixed while the width grows
                    ' leftward.
                    Me.Location = New Point(Me.Left - _mainSpeed, Me.Top)
                    Me.Invalidate()
                Else
                    endAnimationMain = True
                End If
            ElseIf _startposition = mse_Orientation.right Then

                'optimize speed
                While (Me.Width + _mainSpeed) > (_maxSizeWidth - _mainSpeed) And _mainSpeed <> 1
                    _mainSpeed /= 2
                End While

                If Me.Width < _maxSizeWidth Then
                    Me.Width += _mainSpeed
                    ' Each tick repositions the form just to the right of the owner, offset by the
                    ' current step, while the width grows rightward.
                    Me.Location = New Point(Owner.Right + _mainSpeed, Me.Top)
                    Me.Invalidate()
                Else
                    endAnimationMain = True
                End If

            End If
            ' endAnimationMain is set only once the target size is reached. Its value is left
            ' unchanged when _startposition matches none of the three handled orientations.
            If Not endAnimationMain Then
                TimerAnimationMain.Start()
            Else
            End If

        Catch ex As Exception
        End Try
    End Sub
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim params As CreateParams = MyBase.CreateParams
            ' WS_EX_COMPOSITED makes Windows paint the window and all its children bottom-to-top
            ' with double buffering. This reduces flicker while the form resizes and moves every
            ' tick.
            params.ExStyle = params.ExStyle Or &H2000000 ' Turn on WS_EX_COMPOSITED
            Return params
        End Get
    End Property


#Region "TEXT LABEL"

    ''' <summary>
    ''' Owner LED label that opened this dialog; its Name selects both the panel type and the save
    ''' branch. It must be set before the form is shown.
    ''' </summary>
    Public senderLive As mseLabel = Nothing

#End Region

#Region "BUTTON LABEL"

    ''' <summary>
    ''' Closes without saving; edits made in the panel are not copied anywhere.
    ''' </summary>
    Private Sub lbl_Cancel_Click(sender As Object, e As EventArgs) Handles lbl_Cancel.Click
        Try
            If _localMain.clientUser.mseUserSettings.Item(0).Sound_Interface Then
                Sound.PlayResource("LiveShutdownLOW", False)
            End If
            Me.Close()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Any change reported by the feature panel reveals Accept, which starts hidden in the
    ''' designer.
    ''' </summary>
    Public Sub Value_Changed(ByVal sender As Object)
        Try
            lbl_Accept.Visible = True
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Copies the panel's values into the owner's cached settings objects, sends them to the web
    ''' service, and stores what the service returns. A Nothing result marks failure: Accept stays
    ''' visible, its text becomes ERROR, and the form stays open.
    ''' </summary>
    Protected Overridable Sub lbl_Accept_Click(sender As Object, e As EventArgs) Handles lbl_Accept.Click
        Dim serviceClient As MseService.WebServiceSoapClient = Nothing
        Try
            serviceClient = New MseService.WebServiceSoapClient

            If senderLive.Name = _localMain.primary_led.Name Then

                Dim maincontrol As mse_control_UserOptions_BF3 = CType(_maincontrol, mse_control_UserOptions_BF3)
                With maincontrol
                    ' Toggle values are taken from the panel's text lowercased, so they are stored
                    ' as the lowercase text of the toggle.
                    _localMain._mseBF3UserOptions.Macro_OneKeyStart_Enabled = .oks_enabled.Text.ToLower
                    _localMain._mseBF3UserOptions.Macro_OneKeyNormal = .okn_Enabled.Text.ToString.ToLower
                    _localMain._mseBF3UserOptions.Macro_OneKeyAutoburst = .oka_Enabled.Text.ToString.ToLower
                    _localMain._mseBF3UserOptions.Macro_GetPrimary = .getPrimary.Text.ToString.ToLower
                    _localMain._mseBF3UserOptions.Macro_GetSecondary = .getSecondary.Text.ToString.ToLower
                    _localMain._mseBF3UserOptions.LightEffect_OneStart_Enable = .light_enabled.Text.ToString.ToLower
                    ' Light effects map as Pulse_1K 0, Pulse_AK 1, Flash_1K 2, Flash_AK 3. This is
                    ' the same in every branch. Text matching none leaves the previous number in
                    ' place.
                    Select Case .effect_type.Text
                        Case mse_LightEffects.Flash_1K.ToString
                            _localMain._mseBF3UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Flash_1K
                        Case mse_LightEffects.Flash_AK.ToString
                            _localMain._mseBF3UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Flash_AK
                        Case mse_LightEffects.Pulse_1K.ToString
                            _localMain._mseBF3UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Pulse_1K
                        Case mse_LightEffects.Pulse_AK.ToString
                            _localMain._mseBF3UserOptions.LightEffect_OneStart_Type = mse_LightEffects.Pulse_AK
                    End Select
                    _localMain._mseBF3UserOptions.LighEffect_ShootTheThrill_Enabled = .shoot_the_thrill.Text.ToString.ToLower
                End With
                ' The service result replaces the owner's cached object; a Nothing result (a failed
                ' save) leaves the edited values in place for the retry.
                Dim _savedOptions As MseService.mseBF3UserOptionDto = serviceClient.LiveUpdatemseBF3UserOption(clientuser, _localMain._mseBF3UserOptions)
                If _savedOptions IsNot Nothing Then _localMain._mseBF3UserOptions = _savedOptions
                lbl_Accept.Visible = _savedOptions Is Nothing

            ElseIf senderLive.Name = _localMain.revive_led.Name Then

                Dim maincontrol As mse_control_Revive_BF3 = CType(_maincontrol, mse_control_Revive_BF3)
                With maincontrol
                    _localMain._mseBF3ReviveMacro.Revive_isEnabled = .revive_enabled.Text.ToLower
                    ' Numeric fields come from the panel's numericValue rather than its text.
                    _localMain._mseBF3ReviveMacro.Revive_Time_ms = .revive_time_ms.numericValue
                    _localMain._mseBF3ReviveMacro.Revive_Position = .revive_position.numericValue
                    _localMain._mseBF3ReviveMacro.Revive_DeployMed = .revive_deployMed.Text.ToLower
                    _localMain._mseBF3ReviveMacro.LightEffect_Revive_Enable = .light_enabled.Text.ToString.ToLower
                    Select Case .effect_type.Text
                        Case mse_LightEffects.Flash_1K.ToString
                            _localMain._mseBF3ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Flash_1K
                        Case mse_LightEffects.Flash_AK.ToString
                            _localMain._mseBF3ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Flash_AK
                        Case mse_LightEffects.Pulse_1K.ToString
                            _localMain._mseBF3ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Pulse_1K
                        Case mse_LightEffects.Pulse_AK.ToString
                            _localMain._mseBF3ReviveMacro.LightEffect_Revive_Type = mse_LightEffects.Pulse_AK
                    End Select
                End With
                Dim _savedRevive As MseService.mseBF3ReviveMacroDto = serviceClient.LiveUpdatemseBF3ReviveMacro(clientuser, _localMain._mseBF3ReviveMacro)
                If _savedRevive IsNot Nothing Then _localMain._mseBF3ReviveMacro = _savedRevive
                lbl_Accept.Visible = _savedRevive Is Nothing

            ElseIf senderLive.Name = _localMain.autospot_led.Name Then

                Dim maincontrol As mse_control_AutoSpot_BF3 = CType(_maincontrol, mse_control_AutoSpot_BF3)
                With maincontrol
                    _localMain._mseBF3AutoSpotMacro.Autospot_isEnabled = .autospot_enabled.Text.ToLower
                    _localMain._mseBF3AutoSpotMacro.AutoSpot_Delay_ms = .autospot_delay_ms.numericValue
                    _localMain._mseBF3AutoSpotMacro.Autospot_Push = .autospot_push.numericValue
                    _localMain._mseBF3AutoSpotMacro.Autospot_onZoom = .autospot_onzoom.Text.ToLower
                    _localMain._mseBF3AutoSpotMacro.LightEffect_Autospot_Enable = .light_enabled.Text.ToString.ToLower
                    Select Case .effect_type.Text
                        Case mse_LightEffects.Flash_1K.ToString
                            _localMain._mseBF3AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Flash_1K
                        Case mse_LightEffects.Flash_AK.ToString
                            _localMain._mseBF3AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Flash_AK
                        Case mse_LightEffects.Pulse_1K.ToString
                            _localMain._mseBF3AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Pulse_1K
                        Case mse_LightEffects.Pulse_AK.ToString
                            _localMain._mseBF3AutoSpotMacro.LightEffect_Autospot_Type = mse_LightEffects.Pulse_AK
                    End Select
                End With
                Dim _savedAutoSpot As MseService.mseBF3AutoSpotMacroDto = serviceClient.LiveUpdatemseBF3AutoSpotMacro(clientuser, _localMain._mseBF3AutoSpotMacro)
                If _savedAutoSpot IsNot Nothing Then _localMain._mseBF3AutoSpotMacro = _savedAutoSpot
                lbl_Accept.Visible = _savedAutoSpot Is Nothing

            ElseIf senderLive.Name = _localMain.turnmacro_led.Name Or senderLive.Name = _localMain.sniperassault_led.Name Then

                Dim maincontrol As mse_control_AutoTurn_BF3 = CType(_maincontrol, mse_control_AutoTurn_BF3)
                With maincontrol
                    _localMain._mseBF3TurnMacro.Turn_isEnabled = .autoturn_isenabled.Text.ToLower
                    ' Turn modes map as Left_45 0, Left_90 1, Right_45 2, Right_90 3, Left_180 4,
                    ' Right_180 5, Back_360 6. Unmatched text keeps the old mode.
                    Select Case .turn_mode.Text
                        Case TurnMacroMode.Left_45.ToString
                            _localMain._mseBF3TurnMacro.Turn_mode = TurnMacroMode.Left_45
                        Case TurnMacroMode.Right_45.ToString
                            _localMain._mseBF3TurnMacro.Turn_mode = TurnMacroMode.Right_45
                        Case TurnMacroMode.Right_90.ToString
                            _localMain._mseBF3TurnMacro.Turn_mode = TurnMacroMode.Right_90
                        Case TurnMacroMode.Left_90.ToString
                            _localMain._mseBF3TurnMacro.Turn_mode = TurnMacroMode.Left_90
                        Case TurnMacroMode.Right_180.ToString
                            _localMain._mseBF3TurnMacro.Turn_mode = TurnMacroMode.Right_180
                        Case TurnMacroMode.Left_180.ToString
                            _localMain._mseBF3TurnMacro.Turn_mode = TurnMacroMode.Left_180
                        Case TurnMacroMode.Back_360.ToString
                            _localMain._mseBF3TurnMacro.Turn_mode = TurnMacroMode.Back_360
                    End Select

                    _localMain._mseBF3TurnMacro.LightEffect_Turn_Enable = .light_enabled.Text.ToString.ToLower
                    Select Case .effect_type.Text
                        Case mse_LightEffects.Flash_1K.ToString
                            _localMain._mseBF3TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Flash_1K
                        Case mse_LightEffects.Flash_AK.ToString
                            _localMain._mseBF3TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Flash_AK
                        Case mse_LightEffects.Pulse_1K.ToString
                            _localMain._mseBF3TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Pulse_1K
                        Case mse_LightEffects.Pulse_AK.ToString
                            _localMain._mseBF3TurnMacro.LightEffect_Turn_Type = mse_LightEffects.Pulse_AK
                    End Select

                    ' Aim mode and sniper-assault fields belong to the user options object, not
                    ' the turn macro. This is why this branch saves two objects.
                    Select Case .aim_mode.Text
                        Case mse_AimMode.hold.ToString
                            _localMain._mseBF3UserOptions.Macro_Aim_Mode = mse_AimMode.hold
                        Case mse_AimMode.pressed.ToString
                            _localMain._mseBF3UserOptions.Macro_Aim_Mode = mse_AimMode.pressed
                    End Select
                    _localMain._mseBF3UserOptions.SniperAssult_isEnabled = .sniperassault_value.Text.ToString.ToLower
                    _localMain._mseBF3UserOptions.SniperAssult_QuickScope = .quickscope_ms.numericValue
                End With

                ' Both saves run in sequence. If the first returns Nothing the second is still
                ' attempted, and either result being Nothing keeps Accept visible; a Nothing result
                ' leaves the owner's edited object in place.
                Dim _savedTurn As MseService.mseBF3TurnMacroDto = serviceClient.LiveUpdatemseBF3TurnMacro(clientuser, _localMain._mseBF3TurnMacro)
                Dim _savedOptions As MseService.mseBF3UserOptionDto = serviceClient.LiveUpdatemseBF3UserOption(clientuser, _localMain._mseBF3UserOptions)
                If _savedTurn IsNot Nothing Then _localMain._mseBF3TurnMacro = _savedTurn
                If _savedOptions IsNot Nothing Then _localMain._mseBF3UserOptions = _savedOptions
                lbl_Accept.Visible = _savedOptions Is Nothing Or _savedTurn Is Nothing
            End If


            ' Reached only when no exception was thrown. If a service call throws, the catch below
            ' swallows it and aborts the client, and the dialog stays open unchanged.
            serviceClient.Close()
            If lbl_Accept.Visible Then
                ' Accept doubles as the error indicator. Clicking it again retries the save with
                ' the same panel values.
                lbl_Accept.Text = "ERROR"
            Else
                If _localMain.clientUser.mseUserSettings.Item(0).Sound_Interface Then
                    Sound.PlayResource("LiveShutdownLOW", False)
                End If
                Me.Close()
            End If
        Catch ex As Exception
            If serviceClient IsNot Nothing Then serviceClient.Abort()
        End Try

    End Sub

#End Region

End Class
