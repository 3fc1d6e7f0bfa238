Imports Corale.Colore
Imports Corale.Colore.Core
Imports Corale.Colore.Razer.Keyboard
Imports Corale.Colore.Razer.Keyboard.Effects
Imports System.ServiceModel

Imports DORMELIO.MseService
Imports Mse_LocalDB
Imports Mse_LocalDB.mse_Orientation

Partial Public Class mse_main_Live_CSGO
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Arrow images in plain, shadow and light variants for each side; this class only reads them
    ''' and passes the same Image references to every new dialog.
    ''' </summary>
    Public _mse_common_arrowTop As Image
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
    ''' Opens the general user-options dialog in a fixed order: configure the dialog, build and
    ''' embed the control, place the dialog, show it; ShowDialog blocks until close, after which
    ''' FormClosed reloads LEDs and macros.
    ''' </summary>
    Private Sub primary_led_Click(sender As Object, e As EventArgs) Handles primary_led.Click
        Try
            ' Checked before any state changes, so an ignored click leaves the previous dialog
            ' field untouched.
            If Active Then Exit Sub
            ' Only device index 0 is consulted; the FormClosed handler starts polling again.
            If _clientuser.mseUserDevices(0).Controller_isEnabled Then
                Mse.Net.XInputWrapper.XboxController.StopPolling()
            End If

            ' Assigning a new instance moves the FormClosed subscription onto it.
            _local_anchorTuning_Options = New mse_anchorTuning_Options_CSGO

            ' -- set new border corner for the place of the scanvalues and hide background -- '
            _local_anchorTuning_Options._mse_common_arrowLeft = _mse_common_arrowLeft                   ' <-- needed for the scan fror _clientLocation.orientation,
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
            ' A sender that is not an mseLabel throws InvalidCastException, so the dialog is never
            ' shown.
            _local_anchorTuning_Options.senderLive = CType(sender, mseLabel)

            Dim _userOptionCSGO As New mse_control_UserOptions_CSGO
            ' Centres the control within the dialog's full width plus 5 pixels, 20 pixels down;
            ' with _maxSizeWidth 400 and control Width 300, X = 100 \ 2 + 5 = 55. It measures
            ' against _maxSizeWidth, not the dialog's current size, which may be set to zero
            ' below.
            _userOptionCSGO.Location = New Point(CInt(_local_anchorTuning_Options._maxSizeWidth - _userOptionCSGO.Width) \ 2 + 5, 20)
            _userOptionCSGO.Visible = True
            _userOptionCSGO._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
            _userOptionCSGO._mse_BottomRight_Corner = _mse_BottomRight_Corner
            _userOptionCSGO._mse_TopLeft_Corner = _mse_TopLeft_Corner
            _userOptionCSGO._mse_TopRight_Corner = _mse_TopRight_Corner

            _userOptionCSGO._localUserOptions = _mseCSGOUserOptions
            _userOptionCSGO._clientuser = _clientuser
            ' Called only after _localUserOptions and _clientuser have been set.
            _userOptionCSGO.InitClientValues()
            _local_anchorTuning_Options.Controls.Add(_userOptionCSGO)

            ' Side is chosen in order: above, then left, else right. If the panel's Y exceeds the
            ' dialog's full height, the dialog is centred horizontally on the panel at its top
            ' with zero height; Left 500, Width 200, _maxSizeWidth 400 gives X = 500 + (200 - 400)
            ' / 2 = 400. "/" is floating division and CInt rounds halves to even.
            If (Me.Location.Y > _local_anchorTuning_Options._maxSizeHeight) Then
                _local_anchorTuning_Options.Location = New Point(CInt(Me.Left + (Me.Width - _local_anchorTuning_Options._maxSizeWidth) / 2), Me.Top)
                _local_anchorTuning_Options._startposition = mse_Orientation.Top
                _local_anchorTuning_Options.Height = 0
            ElseIf Me.Left > _local_anchorTuning_Options._maxSizeWidth Then
                _local_anchorTuning_Options.Location = New Point(Me.Left, CInt(Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2))
                _local_anchorTuning_Options._startposition = mse_Orientation.Left
                _local_anchorTuning_Options.Width = 0
            Else
                _local_anchorTuning_Options.Location = New Point(Me.Left + Me.Width, CInt(Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2))
                _local_anchorTuning_Options._startposition = mse_Orientation.Right
                _local_anchorTuning_Options.Width = 0
            End If
            ' Manual makes Windows Forms use the Location set above instead of its default
            ' placement.
            _local_anchorTuning_Options.StartPosition = FormStartPosition.Manual
            ' Modal with this form as owner; the handler returns only after the dialog closes.
            _local_anchorTuning_Options.ShowDialog(Me)
            _local_anchorTuning_Options.Dispose()

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Runs after any of the three dialogs closes; because both calls share one Try, a failure in
    ''' InitColorsLed skips LoadMacros.
    ''' </summary>
    Private Sub _local_anchorTuning_Options_FormClosed(sender As Object, e As FormClosedEventArgs) Handles _local_anchorTuning_Options.FormClosed
        Try
            If _clientuser.mseUserDevices(0).Controller_isEnabled Then Mse.Net.XInputWrapper.XboxController.StartPolling()
            InitColorsLed()
            LoadMacros()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handles both turnmacro_led and sniperassault_led, so both open the same auto-turn control;
    ''' apart from the embedded control, the steps match primary_led_Click.
    ''' </summary>
    Private Sub turnmacro_led_Click(sender As Object, e As EventArgs) Handles turnmacro_led.Click, sniperassault_led.Click
        Try
            If Active Then Exit Sub
            If _clientuser.mseUserDevices(0).Controller_isEnabled Then
                Mse.Net.XInputWrapper.XboxController.StopPolling()

            End If

            _local_anchorTuning_Options = New mse_anchorTuning_Options_CSGO

            ' -- set new border corner for the place of the scanvalues and hide background -- '
            _local_anchorTuning_Options._mse_common_arrowLeft = _mse_common_arrowLeft                   ' <-- needed for the scan fror _clientLocation.orientation,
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

            Dim _AutoTurn As New mse_control_AutoTurn_CSGO
            _AutoTurn.Location = New Point(CInt(_local_anchorTuning_Options._maxSizeWidth - _AutoTurn.Width) \ 2 + 5, 20)
            _AutoTurn.Visible = True
            _AutoTurn._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
            _AutoTurn._mse_BottomRight_Corner = _mse_BottomRight_Corner
            _AutoTurn._mse_TopLeft_Corner = _mse_TopLeft_Corner
            _AutoTurn._mse_TopRight_Corner = _mse_TopRight_Corner
            ' The auto-turn control receives both the turn macro and the user options, and
            ' InitClientValues follows all three assignments.
            _AutoTurn._localTurnMacro = _mseCSGOTurnMacro
            _AutoTurn._localUserOptions = _mseCSGOUserOptions
            _AutoTurn._clientuser = _clientuser
            _AutoTurn.InitClientValues()
            _local_anchorTuning_Options.Controls.Add(_AutoTurn)

            ' Same side choice and arithmetic as in primary_led_Click; the three copies must be
            ' kept in step.
            If (Me.Location.Y > _local_anchorTuning_Options._maxSizeHeight) Then
                _local_anchorTuning_Options.Location = New Point(CInt(Me.Left + (Me.Width - _local_anchorTuning_Options._maxSizeWidth) / 2), Me.Top)
                _local_anchorTuning_Options._startposition = mse_Orientation.Top
                _local_anchorTuning_Options.Height = 0
            ElseIf Me.Left > _local_anchorTuning_Options._maxSizeWidth Then
                _local_anchorTuning_Options.Location = New Point(Me.Left, CInt(Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2))
                _local_anchorTuning_Options._startposition = mse_Orientation.Left
                _local_anchorTuning_Options.Width = 0
            Else
                _local_anchorTuning_Options.Location = New Point(Me.Left + Me.Width, CInt(Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2))
                _local_anchorTuning_Options._startposition = mse_Orientation.Right
                _local_anchorTuning_Options.Width = 0
            End If

            _local_anchorTuning_Options.StartPosition = FormStartPosition.Manual
            _local_anchorTuning_Options.ShowDialog(Me)
            _local_anchorTuning_Options.Dispose()

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Same sequence as the other handlers, embedding mse_control_BunnyHop_CSGO; this control
    ''' receives the bunny-hop DTO but not the user options.
    ''' </summary>
    Private Sub BunnyHop_led_Click(sender As Object, e As EventArgs) Handles bunnyhop_led.Click

        Try
            If Active Then Exit Sub
            If _clientuser.mseUserDevices(0).Controller_isEnabled Then
                Mse.Net.XInputWrapper.XboxController.StopPolling()

            End If

            _local_anchorTuning_Options = New mse_anchorTuning_Options_CSGO

            ' -- set new border corner for the place of the scanvalues and hide background -- '
            _local_anchorTuning_Options._mse_common_arrowLeft = _mse_common_arrowLeft                   ' <-- needed for the scan fror _clientLocation.orientation,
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

            Dim _BunnyHop As New mse_control_BunnyHop_CSGO
            _BunnyHop.Location = New Point(CInt(_local_anchorTuning_Options._maxSizeWidth - _BunnyHop.Width) \ 2 + 5, 20)
            _BunnyHop.Visible = True
            _BunnyHop._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
            _BunnyHop._mse_BottomRight_Corner = _mse_BottomRight_Corner
            _BunnyHop._mse_TopLeft_Corner = _mse_TopLeft_Corner
            _BunnyHop._mse_TopRight_Corner = _mse_TopRight_Corner
            _BunnyHop._localBunnyHopMacro = _mseCSGOBunnyHop
            _BunnyHop._clientuser = _clientuser
            ' Called only after _localBunnyHopMacro and _clientuser are set.
            _BunnyHop.InitClientValues()
            _local_anchorTuning_Options.Controls.Add(_BunnyHop)

            ' Placement identical to the other two handlers.
            If (Me.Location.Y > _local_anchorTuning_Options._maxSizeHeight) Then
                _local_anchorTuning_Options.Location = New Point(CInt(Me.Left + (Me.Width - _local_anchorTuning_Options._maxSizeWidth) / 2), Me.Top)
                _local_anchorTuning_Options._startposition = mse_Orientation.Top
                _local_anchorTuning_Options.Height = 0
            ElseIf Me.Left > _local_anchorTuning_Options._maxSizeWidth Then
                _local_anchorTuning_Options.Location = New Point(Me.Left, CInt(Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2))
                _local_anchorTuning_Options._startposition = mse_Orientation.Left
                _local_anchorTuning_Options.Width = 0
            Else
                _local_anchorTuning_Options.Location = New Point(Me.Left + Me.Width, CInt(Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2))
                _local_anchorTuning_Options._startposition = mse_Orientation.Right
                _local_anchorTuning_Options.Width = 0
            End If

            _local_anchorTuning_Options.StartPosition = FormStartPosition.Manual
            _local_anchorTuning_Options.ShowDialog(Me)
            _local_anchorTuning_Options.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Plays the shutdown sound resource when the keyboard window closes, if Sound_Macro is set on
    ''' the first settings entry; clientUser is a different member from _clientuser, and a missing
    ''' entry or playback failure is swallowed.
    ''' </summary>
    Private Sub _local_mse_Keyboard_FormClosed(sender As Object, e As FormClosedEventArgs) Handles _local_mse_Keyboard.FormClosed
        Try
            If clientUser.mseUserSettings(0).Sound_Macro Then AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)
        Catch ex As Exception

        End Try
    End Sub

End Class
