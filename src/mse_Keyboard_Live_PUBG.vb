''' <summary>
''' The key window of the PUBG live window (mse_Keyboard_Live): every key the user bound for PUBG
''' (class, loadout, movement, slot, sub-macro, action and debug keys) in its colour.
''' </summary>
Public Class mse_Keyboard_Live_PUBG
    Inherits mse_Keyboard_Live

    Public _selectedLoadout As MseService.msePUBGMacroDto
    Public _loadoutmacros As List(Of MseService.msePUBGMacroDto)
    Public _msePUBGClasses As MseService.ArrayOfMsePUBGClassDto
    Public _msePUBGProfiles As MseService.ArrayOfMsePUBGProfileDto
    Public _msePUBGKeyBinding As MseService.msePUBGKeyBindingDto
    Public _msePUBGUserOptions As MseService.msePUBGUserOptionDto
    Public _msePUBGBunnyHop As MseService.msePUBGBunnyHopDto
    Public _msePUBGTurnMacro As MseService.msePUBGTurnMacroDto

    Protected Overrides Sub AddKeys()
        mse_main_Configure_PUBG.AddHighLightedKeys(Mse_control_Keyboard1, _msePUBGProfiles, _loadoutmacros, _msePUBGKeyBinding, _msePUBGUserOptions, _msePUBGBunnyHop, _msePUBGTurnMacro)
    End Sub

End Class
