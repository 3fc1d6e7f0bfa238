Imports System.ServiceModel
Imports Corale.Colore.Core
Imports Corale.Colore.Razer.Keyboard
Imports Corale.Colore.Razer.Mouse
Imports Mse.Net.XInputWrapper
Imports Mse_LocalDB
Imports DORMELIO.MseClient
Imports DORMELIO.MseService

Partial Public Class mse_main_Live_BF1
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form
    '****************************************************************************************************
    'Commin Resources 
    '****************************************************************************************************
    Public _mse_common_arrowTop As Image
    ''' <summary>
    ''' Each arrow image comes in plain, Light and Shadow variants for all four directions, and all
    ''' twelve are forwarded to every options panel before it is shown.
    ''' </summary>
    Public _mse_common_arrowBottom As Image
    Public _mse_common_arrowLeft As Image
    Public _mse_common_arrowRight As Image
    Public _mse_common_arrowShadowTop As Image
    Public _mse_common_arrowShadowBottom As Image
    Public _mse_common_arrowShadowLeft As Image
    Public _mse_common_arrowShadowRight As Image
    Public _mse_common_arrowLightTop As Image
    Public _mse_common_arrowLightBottom As Image
    Public _mse_common_arrowLightLeft As Image
    Public _mse_common_arrowLightRight As Image
    ''' <summary>
    ''' Declared WithEvents so the FormClosed handler below follows whichever panel was created
    ''' last. Each click assigns a new form here, and VB moves the event hookup from the old
    ''' instance to the new one.
    ''' </summary>
    Friend WithEvents _local_anchorTuning_Options As mse_anchorTuning_Options_BF1
    ''' <summary>
    ''' Opens the general options panel. The four click handlers share one sequence: guard on
    ''' Active, stop polling, build the panel, copy images, record the clicked label, build the
    ''' control, add it, choose a side, and show the panel modally. A change to that sequence has to
    ''' be made in all four.
    ''' </summary>
    Private Sub primary_led_Click(sender As Object, e As EventArgs) Handles primary_led.Click
        ' The empty Catch means any failure, such as a bad cast, a missing user or an empty device
        ' list, silently leaves the click with no panel and no message.
        Try

            If Active = True Then Exit Sub
            ' Polling is stopped only when the first device's controller is enabled. It happens
            ' before the modal dialog, so a failure later in this handler can leave polling
            ' stopped with no panel shown.
            If _clientuser.mseUserDevices(0).Controller_isEnabled = True Then Call XboxController.StopPolling()
            ' A fresh panel is built on every click. Assigning it here is what wires its
            ' FormClosed event to the refresh handler.
            _local_anchorTuning_Options = New mse_anchorTuning_Options_BF1
            _local_anchorTuning_Options._mse_common_arrowLeft = _mse_common_arrowLeft
            _local_anchorTuning_Options._mse_common_arrowLightLeft = _mse_common_arrowLightLeft
            _local_anchorTuning_Options._mse_common_arrowShadowLeft = _mse_common_arrowShadowLeft
            _local_anchorTuning_Options._mse_common_arrowRight = _mse_common_arrowRight
            _local_anchorTuning_Options._mse_common_arrowLightRight = _mse_common_arrowLightRight
            _local_anchorTuning_Options._mse_common_arrowShadowRight = _mse_common_arrowShadowRight
            _local_anchorTuning_Options._mse_common_arrowTop = _mse_common_arrowTop
            _local_anchorTuning_Options._mse_common_arrowLightTop = _mse_common_arrowLightTop
            _local_anchorTuning_Options._mse_common_arrowShadowTop = _mse_common_arrowShadowTop
            _local_anchorTuning_Options._mse_common_arrowBottom = _mse_common_arrowBottom
            _local_anchorTuning_Options._mse_common_arrowLightBottom = _mse_common_arrowLightBottom
            _local_anchorTuning_Options._mse_common_arrowShadowBottom = _mse_common_arrowShadowBottom
            _local_anchorTuning_Options._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
            _local_anchorTuning_Options._mse_BottomRight_Corner = _mse_BottomRight_Corner
            _local_anchorTuning_Options._mse_TopLeft_Corner = _mse_TopLeft_Corner
            _local_anchorTuning_Options._mse_TopRight_Corner = _mse_TopRight_Corner
            _local_anchorTuning_Options.clientuser = _clientuser
            ' The clicked label is stored on the panel. If sender is not an mseLabel, CType
            ' throws, the Catch swallows it and nothing is shown.
            _local_anchorTuning_Options.senderLive = CType(sender, mseLabel)

            ' The user-options control is placed inside the panel. Only this kind of control
            ' differs between the four handlers.
            Dim _controller As New mse_control_UserOptions_BF1
            ' Centers the control horizontally in the panel's full width using integer division,
            ' plus 5. For example, a _maxSizeWidth of 400 and a control Width of 300 give 100 \ 2
            ' + 5 = 55, always at y 20.
            _controller.Location = New Point((_local_anchorTuning_Options._maxSizeWidth - _controller.Width) \ 2 + 5, 20)
            _controller.Visible = True
            _controller._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
            _controller._mse_BottomRight_Corner = _mse_BottomRight_Corner
            _controller._mse_TopLeft_Corner = _mse_TopLeft_Corner
            _controller._mse_TopRight_Corner = _mse_TopRight_Corner
            _controller._localUserOptions = _mseBF1UserOptions
            _controller._clientuser = _clientuser

            ' Called after the corner images, options and user are assigned, so anything it reads
            ' from them is in place. New assignments belong above this call.
            _controller.InitClientValues()
            ' Adding the control comes after InitClientValues, so the panel receives a control
            ' that is already filled.
            _local_anchorTuning_Options.Controls.Add(_controller)
            'Check if this window is far beyond the bottom of the screen throw it Above (Portrait)
            If Me.Location.Y > _local_anchorTuning_Options._maxSizeHeight Then
                ' This branch is taken when the window's top is below the panel's full height, for
                ' example Top 600 against _maxSizeHeight 500. The panel is centered on this
                ' window. With Left 800, Width 200 and _maxSizeWidth 400, x = 800 + (200 - 400) /
                ' 2 = 700. Because "/" yields a Double, CInt rounds halves to even, so -99.5
                ' becomes -100.
                _local_anchorTuning_Options.Location = New Point(CInt(Me.Left + (Me.Width - _local_anchorTuning_Options._maxSizeWidth) / 2), Me.Top)
                _local_anchorTuning_Options._startposition = mse_Orientation.ABOVE
                ' The panel opens with zero height at this window's top, and _startposition
                ' records ABOVE for the panel.
                _local_anchorTuning_Options.Height = 0
            Else
                'Check if this window is far beyond the right of the screen throw it Left (Landscape)
                If Me.Left > _local_anchorTuning_Options._maxSizeWidth Then
                    ' This branch applies when there is no room above and this window's Left
                    ' exceeds the panel's full width. The panel's origin is this window's left
                    ' edge, with RIGHT stored. It is centered vertically: Top 300, Height 100 and
                    ' _maxSizeHeight 500 give y = 300 + (100 - 500) / 2 = 100.
                    _local_anchorTuning_Options.Location = New Point(Me.Left, CInt(Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2))
                    _local_anchorTuning_Options._startposition = mse_Orientation.RIGHT
                    ' Zero width here, where the ABOVE case used zero height, so the panel starts
                    ' collapsed along the axis it was placed on.
                    _local_anchorTuning_Options.Width = 0
                Else
                    ' This is the fallback when there is room neither above nor to the left. The
                    ' panel's x is this window's right edge (Left + Width), with LEFT stored and
                    ' the same vertical centering as the branch before.
                    _local_anchorTuning_Options.Location = New Point(Me.Left + Me.Width, CInt(Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2))
                    _local_anchorTuning_Options._startposition = mse_Orientation.LEFT
                    _local_anchorTuning_Options.Width = 0
                End If
            End If
            ' Without Manual, ShowDialog would apply the form's own start position and ignore the
            ' Location computed above.
            _local_anchorTuning_Options.StartPosition = FormStartPosition.Manual


            ' Shows the panel modally with this window as owner. The handler blocks here, and
            ' closing the panel runs the FormClosed refresh below.
            _local_anchorTuning_Options.ShowDialog(Me)
            _local_anchorTuning_Options.Dispose()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs whenever the current panel closes, whichever indicator opened it, so the lights and
    ''' macros are redrawn after any options panel.
    ''' </summary>
    Private Sub _local_anchorTuning_Options_FormClosed(sender As Object, e As FormClosedEventArgs) Handles _local_anchorTuning_Options.FormClosed
        Try

            If _clientuser.mseUserDevices(0).Controller_isEnabled = True Then Call XboxController.StartPolling()
            ' The lights are refreshed first. If this throws, the Catch is reached and LoadMacros
            ' is skipped for that close.
            InitColorsLed()
            ' Macros are reloaded after the lights, still inside the same swallowed Try.
            LoadMacros()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' One handler serves two labels. Both open the AutoTurn control with _mseBF1TurnMacro, and
    ''' only senderLive tells the panel which label was clicked.
    ''' </summary>
    Private Sub turnmacro_led_Click(sender As Object, e As EventArgs) Handles turnmacro_led.Click, sniperassault_led.Click
        Try

            If Active = True Then Exit Sub
            If _clientuser.mseUserDevices(0).Controller_isEnabled = True Then Call XboxController.StopPolling()
            _local_anchorTuning_Options = New mse_anchorTuning_Options_BF1
            _local_anchorTuning_Options._mse_common_arrowLeft = _mse_common_arrowLeft
            _local_anchorTuning_Options._mse_common_arrowLightLeft = _mse_common_arrowLightLeft
            _local_anchorTuning_Options._mse_common_arrowShadowLeft = _mse_common_arrowShadowLeft
            _local_anchorTuning_Options._mse_common_arrowRight = _mse_common_arrowRight
            _local_anchorTuning_Options._mse_common_arrowLightRight = _mse_common_arrowLightRight
            _local_anchorTuning_Options._mse_common_arrowShadowRight = _mse_common_arrowShadowRight
            _local_anchorTuning_Options._mse_common_arrowTop = _mse_common_arrowTop
            _local_anchorTuning_Options._mse_common_arrowLightTop = _mse_common_arrowLightTop
            _local_anchorTuning_Options._mse_common_arrowShadowTop = _mse_common_arrowShadowTop
            _local_anchorTuning_Options._mse_common_arrowBottom = _mse_common_arrowBottom
            _local_anchorTuning_Options._mse_common_arrowLightBottom = _mse_common_arrowLightBottom
            _local_anchorTuning_Options._mse_common_arrowShadowBottom = _mse_common_arrowShadowBottom
            _local_anchorTuning_Options._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
            _local_anchorTuning_Options._mse_BottomRight_Corner = _mse_BottomRight_Corner
            _local_anchorTuning_Options._mse_TopLeft_Corner = _mse_TopLeft_Corner
            _local_anchorTuning_Options._mse_TopRight_Corner = _mse_TopRight_Corner
            _local_anchorTuning_Options.clientuser = _clientuser
            _local_anchorTuning_Options.senderLive = CType(sender, mseLabel)

            ' Same panel setup as primary_led_Click, but this hosts the AutoTurn control, centered
            ' with the same formula from its own Width.
            Dim _controller As New mse_control_AutoTurn_BF1
            _controller.Location = New Point((_local_anchorTuning_Options._maxSizeWidth - _controller.Width) \ 2 + 5, 20)
            _controller.Visible = True
            _controller._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
            _controller._mse_BottomRight_Corner = _mse_BottomRight_Corner
            _controller._mse_TopLeft_Corner = _mse_TopLeft_Corner
            _controller._mse_TopRight_Corner = _mse_TopRight_Corner
            ' The AutoTurn control is the only one given both a macro and the general user
            ' options.
            _controller._localTurnMacro = _mseBF1TurnMacro
            _controller._localUserOptions = _mseBF1UserOptions
            _controller._clientuser = _clientuser

            ' As with the other panels, initialization waits until the macro, options and user are
            ' all assigned.
            _controller.InitClientValues()
            _local_anchorTuning_Options.Controls.Add(_controller)

            'Check if this window is far beyond the bottom of the screen throw it Above (Portrait)
            If Me.Location.Y > _local_anchorTuning_Options._maxSizeHeight Then
                _local_anchorTuning_Options.Location = New Point(CInt(Me.Left + (Me.Width - _local_anchorTuning_Options._maxSizeWidth) / 2), Me.Top)
                _local_anchorTuning_Options._startposition = mse_Orientation.ABOVE
                _local_anchorTuning_Options.Height = 0
            Else
                'Check if this window is far beyond the right of the screen throw it Left (Landscape)
                If Me.Left > _local_anchorTuning_Options._maxSizeWidth Then
                    _local_anchorTuning_Options.Location = New Point(Me.Left, CInt(Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2))
                    _local_anchorTuning_Options._startposition = mse_Orientation.RIGHT
                    _local_anchorTuning_Options.Width = 0
                Else
                    _local_anchorTuning_Options.Location = New Point(Me.Left + Me.Width, CInt(Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2))
                    _local_anchorTuning_Options._startposition = mse_Orientation.LEFT
                    _local_anchorTuning_Options.Width = 0
                End If
            End If
            _local_anchorTuning_Options.StartPosition = FormStartPosition.Manual


            _local_anchorTuning_Options.ShowDialog(Me)
            _local_anchorTuning_Options.Dispose()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the Revive panel with the same setup sequence, hosting the Revive control.
    ''' </summary>
    Private Sub revive_led_Click(sender As Object, e As EventArgs) Handles revive_led.Click
        Try

            If Active = True Then Exit Sub
            If _clientuser.mseUserDevices(0).Controller_isEnabled = True Then Call XboxController.StopPolling()
            _local_anchorTuning_Options = New mse_anchorTuning_Options_BF1
            _local_anchorTuning_Options._mse_common_arrowLeft = _mse_common_arrowLeft
            _local_anchorTuning_Options._mse_common_arrowLightLeft = _mse_common_arrowLightLeft
            _local_anchorTuning_Options._mse_common_arrowShadowLeft = _mse_common_arrowShadowLeft
            _local_anchorTuning_Options._mse_common_arrowRight = _mse_common_arrowRight
            _local_anchorTuning_Options._mse_common_arrowLightRight = _mse_common_arrowLightRight
            _local_anchorTuning_Options._mse_common_arrowShadowRight = _mse_common_arrowShadowRight
            _local_anchorTuning_Options._mse_common_arrowTop = _mse_common_arrowTop
            _local_anchorTuning_Options._mse_common_arrowLightTop = _mse_common_arrowLightTop
            _local_anchorTuning_Options._mse_common_arrowShadowTop = _mse_common_arrowShadowTop
            _local_anchorTuning_Options._mse_common_arrowBottom = _mse_common_arrowBottom
            _local_anchorTuning_Options._mse_common_arrowLightBottom = _mse_common_arrowLightBottom
            _local_anchorTuning_Options._mse_common_arrowShadowBottom = _mse_common_arrowShadowBottom
            _local_anchorTuning_Options._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
            _local_anchorTuning_Options._mse_BottomRight_Corner = _mse_BottomRight_Corner
            _local_anchorTuning_Options._mse_TopLeft_Corner = _mse_TopLeft_Corner
            _local_anchorTuning_Options._mse_TopRight_Corner = _mse_TopRight_Corner
            _local_anchorTuning_Options.clientuser = _clientuser
            _local_anchorTuning_Options.senderLive = CType(sender, mseLabel)

            Dim _controller As New mse_control_Revive_BF1
            _controller.Location = New Point((_local_anchorTuning_Options._maxSizeWidth - _controller.Width) \ 2 + 5, 20)
            _controller.Visible = True
            _controller._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
            _controller._mse_BottomRight_Corner = _mse_BottomRight_Corner
            _controller._mse_TopLeft_Corner = _mse_TopLeft_Corner
            _controller._mse_TopRight_Corner = _mse_TopRight_Corner
            ' Only the revive macro and user are passed here, with no user options, unlike the
            ' AutoTurn panel.
            _controller._localReviveMacro = _mseBF1ReviveMacro
            _controller._clientuser = _clientuser

            _controller.InitClientValues()
            _local_anchorTuning_Options.Controls.Add(_controller)

            'Check if this window is far beyond the bottom of the screen throw it Above (Portrait)
            If Me.Location.Y > _local_anchorTuning_Options._maxSizeHeight Then
                _local_anchorTuning_Options.Location = New Point(CInt(Me.Left + (Me.Width - _local_anchorTuning_Options._maxSizeWidth) / 2), Me.Top)
                _local_anchorTuning_Options._startposition = mse_Orientation.ABOVE
                _local_anchorTuning_Options.Height = 0
            Else
                'Check if this window is far beyond the right of the screen throw it Left (Landscape)
                If Me.Left > _local_anchorTuning_Options._maxSizeWidth Then
                    _local_anchorTuning_Options.Location = New Point(Me.Left, CInt(Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2))
                    _local_anchorTuning_Options._startposition = mse_Orientation.RIGHT
                    _local_anchorTuning_Options.Width = 0
                Else
                    _local_anchorTuning_Options.Location = New Point(Me.Left + Me.Width, CInt(Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2))
                    _local_anchorTuning_Options._startposition = mse_Orientation.LEFT
                    _local_anchorTuning_Options.Width = 0
                End If
            End If
            _local_anchorTuning_Options.StartPosition = FormStartPosition.Manual


            _local_anchorTuning_Options.ShowDialog(Me)
            _local_anchorTuning_Options.Dispose()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the AutoSpot panel with the same setup sequence, hosting the AutoSpot control.
    ''' </summary>
    Private Sub autospot_led_Click(sender As Object, e As EventArgs) Handles autospot_led.Click
        Try

            If Active = True Then Exit Sub
            If _clientuser.mseUserDevices(0).Controller_isEnabled = True Then Call XboxController.StopPolling()
            _local_anchorTuning_Options = New mse_anchorTuning_Options_BF1
            _local_anchorTuning_Options._mse_common_arrowLeft = _mse_common_arrowLeft
            _local_anchorTuning_Options._mse_common_arrowLightLeft = _mse_common_arrowLightLeft
            _local_anchorTuning_Options._mse_common_arrowShadowLeft = _mse_common_arrowShadowLeft
            _local_anchorTuning_Options._mse_common_arrowRight = _mse_common_arrowRight
            _local_anchorTuning_Options._mse_common_arrowLightRight = _mse_common_arrowLightRight
            _local_anchorTuning_Options._mse_common_arrowShadowRight = _mse_common_arrowShadowRight
            _local_anchorTuning_Options._mse_common_arrowTop = _mse_common_arrowTop
            _local_anchorTuning_Options._mse_common_arrowLightTop = _mse_common_arrowLightTop
            _local_anchorTuning_Options._mse_common_arrowShadowTop = _mse_common_arrowShadowTop
            _local_anchorTuning_Options._mse_common_arrowBottom = _mse_common_arrowBottom
            _local_anchorTuning_Options._mse_common_arrowLightBottom = _mse_common_arrowLightBottom
            _local_anchorTuning_Options._mse_common_arrowShadowBottom = _mse_common_arrowShadowBottom
            _local_anchorTuning_Options._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
            _local_anchorTuning_Options._mse_BottomRight_Corner = _mse_BottomRight_Corner
            _local_anchorTuning_Options._mse_TopLeft_Corner = _mse_TopLeft_Corner
            _local_anchorTuning_Options._mse_TopRight_Corner = _mse_TopRight_Corner
            _local_anchorTuning_Options.clientuser = _clientuser
            _local_anchorTuning_Options.senderLive = CType(sender, mseLabel)

            Dim _controller As New mse_control_AutoSpot_BF1
            _controller.Location = New Point((_local_anchorTuning_Options._maxSizeWidth - _controller.Width) \ 2 + 5, 20)
            _controller.Visible = True
            _controller._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
            _controller._mse_BottomRight_Corner = _mse_BottomRight_Corner
            _controller._mse_TopLeft_Corner = _mse_TopLeft_Corner
            _controller._mse_TopRight_Corner = _mse_TopRight_Corner
            ' The control receives the auto-spot macro and the user, and no user options.
            _controller._localAutoSpotMacro = _mseBF1AutoSpotMacro
            _controller._clientuser = _clientuser

            _controller.InitClientValues()
            _local_anchorTuning_Options.Controls.Add(_controller)

            'Check if this window is far beyond the bottom of the screen throw it Above (Portrait)
            If Me.Location.Y > _local_anchorTuning_Options._maxSizeHeight Then
                _local_anchorTuning_Options.Location = New Point(CInt(Me.Left + (Me.Width - _local_anchorTuning_Options._maxSizeWidth) / 2), Me.Top)
                _local_anchorTuning_Options._startposition = mse_Orientation.ABOVE
                _local_anchorTuning_Options.Height = 0
            Else
                'Check if this window is far beyond the right of the screen throw it Left (Landscape)
                If Me.Left > _local_anchorTuning_Options._maxSizeWidth Then
                    _local_anchorTuning_Options.Location = New Point(Me.Left, CInt(Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2))
                    _local_anchorTuning_Options._startposition = mse_Orientation.RIGHT
                    _local_anchorTuning_Options.Width = 0
                Else
                    _local_anchorTuning_Options.Location = New Point(Me.Left + Me.Width, CInt(Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2))
                    _local_anchorTuning_Options._startposition = mse_Orientation.LEFT
                    _local_anchorTuning_Options.Width = 0
                End If
            End If
            _local_anchorTuning_Options.StartPosition = FormStartPosition.Manual


            _local_anchorTuning_Options.ShowDialog(Me)
            _local_anchorTuning_Options.Dispose()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handles the close of _local_mse_Keyboard, not the options panels, and does not refresh
    ''' lights or macros.
    ''' </summary>
    Private Sub _local_mse_Keyboard_FormClosed(sender As Object, e As FormClosedEventArgs) Handles _local_mse_Keyboard.FormClosed
        Try

            ' The sound plays only when the first settings entry has Sound_Macro True. A missing
            ' user or an empty settings collection throws, the exception is swallowed, and no
            ' sound plays.
            If clientUser.mseUserSettings(0).Sound_Macro = True Then AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)

        Catch ex As Exception

        End Try
    End Sub
End Class
