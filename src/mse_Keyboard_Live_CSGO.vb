''' <summary>
''' The key window the CSGO live window opens over its keyboard picture (mse_Keyboard_Live): every
''' key the user bound for CSGO in its colour, the class keys of every profile and the active
''' class's loadout keys among them.
''' </summary>
Public Class mse_Keyboard_Live_CSGO
    Inherits mse_Keyboard_Live

    Public _selectedLoadout As MseService.mseCSGOMacroDto
    Public _loadoutmacros As List(Of MseService.mseCSGOMacroDto)
    Public _mseCSGOClasses As MseService.ArrayOfMseCSGOClassDto
    Public _mseCSGOProfiles As MseService.ArrayOfMseCSGOProfileDto
    Public _mseCSGOKeyBinding As MseService.mseCSGOKeyBindingDto
    Public _mseCSGOUserOptions As MseService.mseCSGOUserOptionDto
    Public _mseCSGOBunnyHop As MseService.mseCSGOBunnyHopDto
    Public _mseCSGOTurnMacro As MseService.mseCSGOTurnMacroDto

    Protected Overrides Sub AddKeys()
        mse_main_Configure_CSGO.AddHighLightedKeys(Mse_control_Keyboard1, _mseCSGOProfiles, _loadoutmacros, _mseCSGOKeyBinding, _mseCSGOUserOptions, _mseCSGOBunnyHop, _mseCSGOTurnMacro)
    End Sub

End Class
