Imports System.ServiceModel
Imports System.Drawing.Drawing2D
Imports DORMELIO.MseService
Imports Mse.Net.XInputWrapper
Imports Mse_LocalDB
Imports Corale.Colore
Imports Corale.Colore.Razer.Headset
Imports Corale.Colore.Razer.Keyboard
Imports Corale.Colore.Razer.Keyboard.Effects
Imports Corale.Colore.Razer.Mouse
Imports Corale.Colore.Razer.Mouse.Effects

Partial Public Class mse_main_Live_BF3
    Inherits System.Windows.Forms.Form
    Implements mse_interface_common_form



    Private Sub primary_led_Click(sender As Object, e As EventArgs) Handles primary_led.Click
        Try

            If Not Active Then

                If _clientuser.mseUserDevices(0).Controller_isEnabled Then
                    XboxController.StopPolling()
                End If

                _local_anchorTuning_Options = New mse_anchorTuning_Options_BF3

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


                _local_anchorTuning_Options.senderLive = DirectCast(sender, mseLabel)
                Dim startButtonControlBF3 = New mse_control_UserOptions_BF3

                startButtonControlBF3.Location = New Point(((_local_anchorTuning_Options._maxSizeWidth - startButtonControlBF3.Width) \ 2) + 5, 20)
                startButtonControlBF3.Visible = True

                startButtonControlBF3._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
                startButtonControlBF3._mse_BottomRight_Corner = _mse_BottomRight_Corner
                startButtonControlBF3._mse_TopLeft_Corner = _mse_TopLeft_Corner
                startButtonControlBF3._mse_TopRight_Corner = _mse_TopRight_Corner

                startButtonControlBF3._localUserOptions = _mseBF3UserOptions

                startButtonControlBF3._clientuser = _clientuser

                startButtonControlBF3.InitClientValues()

                _local_anchorTuning_Options.Controls.Add(startButtonControlBF3)

                If Me.Location.Y > _local_anchorTuning_Options._maxSizeHeight Then
                    _local_anchorTuning_Options.Location = New Point(Me.Left + (Me.Width - _local_anchorTuning_Options._maxSizeWidth) / 2, Me.Top)

                    _local_anchorTuning_Options._startposition = Mse_LocalDB.mse_Orientation.Top
                    _local_anchorTuning_Options.Height = 0
                Else
                    If Me.Left > _local_anchorTuning_Options._maxSizeWidth Then

                        _local_anchorTuning_Options.Location = New Point(Me.Left, Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2)
                        _local_anchorTuning_Options._startposition = Mse_LocalDB.mse_Orientation.Left
                        _local_anchorTuning_Options.Width = 0
                    Else
                        _local_anchorTuning_Options.Location = New Point(Me.Left + Me.Width, Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2)
                        _local_anchorTuning_Options._startposition = Mse_LocalDB.mse_Orientation.Right
                        _local_anchorTuning_Options.Width = 0
                    End If
                End If

                _local_anchorTuning_Options.StartPosition = FormStartPosition.Manual
                _local_anchorTuning_Options.ShowDialog(Me)
                _local_anchorTuning_Options.Dispose()

            End If
        Catch ex As Exception

        End Try

    End Sub


    Private Sub _local_anchorTuning_Options_FormClosed(sender As Object, e As FormClosedEventArgs) Handles _local_anchorTuning_Options.FormClosed

        Try

            If _clientuser.mseUserDevices(0).Controller_isEnabled Then XboxController.StartPolling()
            Me.InitColorsLed()
            Me.LoadMacros()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub turnmacro_led_Click(sender As Object, e As EventArgs) Handles turnmacro_led.Click, sniperassault_led.Click
        Try
            If Not Active Then


                If _clientuser.mseUserDevices(0).Controller_isEnabled Then
                    XboxController.StopPolling()
                End If

                _local_anchorTuning_Options = New mse_anchorTuning_Options_BF3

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

                _local_anchorTuning_Options.senderLive = DirectCast(sender, mseLabel)
                Dim turnMacroControlBF3 = New mse_control_AutoTurn_BF3

                turnMacroControlBF3.Location = New Point(((_local_anchorTuning_Options._maxSizeWidth - turnMacroControlBF3.Width) \ 2) + 5, 20)
                turnMacroControlBF3.Visible = True

                turnMacroControlBF3._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
                turnMacroControlBF3._mse_BottomRight_Corner = _mse_BottomRight_Corner
                turnMacroControlBF3._mse_TopLeft_Corner = _mse_TopLeft_Corner
                turnMacroControlBF3._mse_TopRight_Corner = _mse_TopRight_Corner

                turnMacroControlBF3._localTurnMacro = _mseBF3TurnMacro
                turnMacroControlBF3._localUserOptions = _mseBF3UserOptions

                turnMacroControlBF3._clientuser = _clientuser

                turnMacroControlBF3.InitClientValues()

                _local_anchorTuning_Options.Controls.Add(turnMacroControlBF3)

                If Me.Location.Y > _local_anchorTuning_Options._maxSizeHeight Then
                    _local_anchorTuning_Options.Location = New Point(Me.Left + (Me.Width - _local_anchorTuning_Options._maxSizeWidth) / 2, Me.Top)

                    _local_anchorTuning_Options._startposition = Mse_LocalDB.mse_Orientation.Top
                    _local_anchorTuning_Options.Height = 0
                Else
                    If Me.Left > _local_anchorTuning_Options._maxSizeWidth Then

                        _local_anchorTuning_Options.Location = New Point(Me.Left, Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2)
                        _local_anchorTuning_Options._startposition = Mse_LocalDB.mse_Orientation.Left
                        _local_anchorTuning_Options.Width = 0
                    Else
                        _local_anchorTuning_Options.Location = New Point(Me.Left + Me.Width, Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2)
                        _local_anchorTuning_Options._startposition = Mse_LocalDB.mse_Orientation.Right
                        _local_anchorTuning_Options.Width = 0
                    End If
                End If

                _local_anchorTuning_Options.StartPosition = FormStartPosition.Manual
                _local_anchorTuning_Options.ShowDialog(Me)
                _local_anchorTuning_Options.Dispose()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub revive_led_Click(sender As Object, e As EventArgs) Handles revive_led.Click
        Try
            If Not Active Then

                If _clientuser.mseUserDevices(0).Controller_isEnabled Then
                    XboxController.StopPolling()
                End If

                _local_anchorTuning_Options = New mse_anchorTuning_Options_BF3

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

                _local_anchorTuning_Options.senderLive = DirectCast(sender, mseLabel)
                Dim reviveControlBF3 = New mse_control_Revive_BF3

                reviveControlBF3.Location = New Point(((_local_anchorTuning_Options._maxSizeWidth - reviveControlBF3.Width) \ 2) + 5, 20)
                reviveControlBF3.Visible = True

                reviveControlBF3._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
                reviveControlBF3._mse_BottomRight_Corner = _mse_BottomRight_Corner
                reviveControlBF3._mse_TopLeft_Corner = _mse_TopLeft_Corner
                reviveControlBF3._mse_TopRight_Corner = _mse_TopRight_Corner

                reviveControlBF3._localReviveMacro = _mseBF3ReviveMacro

                reviveControlBF3._clientuser = _clientuser

                reviveControlBF3.InitClientValues()

                _local_anchorTuning_Options.Controls.Add(reviveControlBF3)

                If Me.Location.Y > _local_anchorTuning_Options._maxSizeHeight Then
                    _local_anchorTuning_Options.Location = New Point(Me.Left + (Me.Width - _local_anchorTuning_Options._maxSizeWidth) / 2, Me.Top)

                    _local_anchorTuning_Options._startposition = Mse_LocalDB.mse_Orientation.Top
                    _local_anchorTuning_Options.Height = 0
                Else
                    If Me.Left > _local_anchorTuning_Options._maxSizeWidth Then

                        _local_anchorTuning_Options.Location = New Point(Me.Left, Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2)
                        _local_anchorTuning_Options._startposition = Mse_LocalDB.mse_Orientation.Left
                        _local_anchorTuning_Options.Width = 0
                    Else
                        _local_anchorTuning_Options.Location = New Point(Me.Left + Me.Width, Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2)
                        _local_anchorTuning_Options._startposition = Mse_LocalDB.mse_Orientation.Right
                        _local_anchorTuning_Options.Width = 0
                    End If
                End If

                _local_anchorTuning_Options.StartPosition = FormStartPosition.Manual
                _local_anchorTuning_Options.ShowDialog(Me)
                _local_anchorTuning_Options.Dispose()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub autospot_led_Click(sender As Object, e As EventArgs) Handles autospot_led.Click
        Try
            If Not Active Then
                If _clientuser.mseUserDevices(0).Controller_isEnabled Then
                    XboxController.StopPolling()
                End If

                _local_anchorTuning_Options = New mse_anchorTuning_Options_BF3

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

                _local_anchorTuning_Options.senderLive = DirectCast(sender, mseLabel)
                Dim SpotMacroControlBF3 = New mse_control_AutoSpot_BF3

                SpotMacroControlBF3.Location = New Point(((_local_anchorTuning_Options._maxSizeWidth - SpotMacroControlBF3.Width) \ 2) + 5, 20)
                SpotMacroControlBF3.Visible = True

                SpotMacroControlBF3._mse_BottomLeft_Corner = _mse_BottomLeft_Corner
                SpotMacroControlBF3._mse_BottomRight_Corner = _mse_BottomRight_Corner
                SpotMacroControlBF3._mse_TopLeft_Corner = _mse_TopLeft_Corner
                SpotMacroControlBF3._mse_TopRight_Corner = _mse_TopRight_Corner

                SpotMacroControlBF3._localAutoSpotMacro = _mseBF3AutoSpotMacro

                SpotMacroControlBF3._clientuser = _clientuser

                SpotMacroControlBF3.InitClientValues()

                _local_anchorTuning_Options.Controls.Add(SpotMacroControlBF3)

                If Me.Location.Y > _local_anchorTuning_Options._maxSizeHeight Then
                    _local_anchorTuning_Options.Location = New Point(Me.Left + (Me.Width - _local_anchorTuning_Options._maxSizeWidth) / 2, Me.Top)

                    _local_anchorTuning_Options._startposition = Mse_LocalDB.mse_Orientation.Top
                    _local_anchorTuning_Options.Height = 0
                Else
                    If Me.Left > _local_anchorTuning_Options._maxSizeWidth Then

                        _local_anchorTuning_Options.Location = New Point(Me.Left, Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2)
                        _local_anchorTuning_Options._startposition = Mse_LocalDB.mse_Orientation.Left
                        _local_anchorTuning_Options.Width = 0
                    Else
                        _local_anchorTuning_Options.Location = New Point(Me.Left + Me.Width, Me.Top + (Me.Height - _local_anchorTuning_Options._maxSizeHeight) / 2)
                        _local_anchorTuning_Options._startposition = Mse_LocalDB.mse_Orientation.Right
                        _local_anchorTuning_Options.Width = 0
                    End If
                End If

                _local_anchorTuning_Options.StartPosition = FormStartPosition.Manual
                _local_anchorTuning_Options.ShowDialog(Me)
                _local_anchorTuning_Options.Dispose()

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub _local_mse_Keyboard_FormClosed(sender As Object, e As FormClosedEventArgs) Handles _local_mse_Keyboard.FormClosed
        Try
            If clientUser.mseUserSettings(0).Sound_Macro = True Then

                AudioProvider.Sound.PlayResource("LiveShutdownLOW", False)

            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
