''' <summary>
''' The dialog the PUBG live window opens beside itself to tune the loadout's macro for the slot in
''' hand (mse_anchorTuning): Accept writes what the macro control shows into the loadout and saves it
''' through UpdatemsePUBGMacro.
''' </summary>
Public Class mse_anchorTuning_PUBG
    Inherits mse_anchorTuning

    ''' <summary>The macro control's values into the loadout's fields of its slot, and the loadout to the service.</summary>
    Protected Overrides Function Save(ByVal client As MseService.WebServiceSoapClient) As Boolean
        Dim _control = HostedControl
        mse_core_LiveMacros.StoreMacroControl(_control, _control._localMacro, _control._typeMacro.ToString & "_")
        Return client.UpdatemsePUBGMacro(clientuser, _control._localMacro)
    End Function

End Class
