''' <summary>
''' The dialog the PUBG live window's LEDs open for a feature's options: the tuning dialog hosting
''' the user-options, turn (with aim mode and sniper assault) or bunny-hop control, whose Accept
''' writes the control into the live window's option objects and saves them.
''' </summary>
Public Class mse_anchorTuning_Options_PUBG
    Inherits mse_anchorTuning_PUBG

    Protected Overrides Function Save(ByVal client As MseService.WebServiceSoapClient) As Boolean
        Dim _control As Object = HostedControl
        If TypeOf _control Is mse_control_UserOptions_PUBG Then
            mse_submain_Options_PUBG.ReadUserOptions(_control, _control._localUserOptions)
            Return client.UpdatemsePUBGUserOption(clientuser, _control._localUserOptions)
        ElseIf TypeOf _control Is mse_control_AutoTurn_PUBG Then
            mse_submain_Options_PUBG.ReadTurnMacro(_control, _control._localTurnMacro, _control._localUserOptions)
            Return client.UpdatemsePUBGTurnMacro(clientuser, _control._localTurnMacro) And client.UpdatemsePUBGUserOption(clientuser, _control._localUserOptions)
        Else
            mse_submain_Options_PUBG.ReadBunnyHop(_control, _control._localBunnyHopMacro)
            Return client.UpdatemsePUBGBunnyHop(clientuser, _control._localBunnyHopMacro)
        End If
    End Function

End Class
