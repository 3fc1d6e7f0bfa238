''' <summary>
''' The key window of the BF1 live window (mse_Keyboard_Live): every key the user bound for BF1
''' (class, loadout, movement, slot, sub-macro, action and debug keys) in its colour.
''' </summary>
Public Class mse_Keyboard_Live_BF1
    Inherits mse_Keyboard_Live

    Public _selectedLoadout As MseService.mseBF1MacroDto
    Public _loadoutmacros As List(Of MseService.mseBF1MacroDto)
    Public _mseBF1Classes As MseService.ArrayOfMseBF1ClassDto
    Public _mseBF1Profiles As MseService.ArrayOfMseBF1ProfileDto
    Public _mseBF1KeyBinding As MseService.mseBF1KeyBindingDto
    Public _mseBF1UserOptions As MseService.mseBF1UserOptionDto
    Public _mseBF1AutoSpotMacro As MseService.mseBF1AutoSpotMacroDto
    Public _mseBF1ReviveMacro As MseService.mseBF1ReviveMacroDto
    Public _mseBF1TurnMacro As MseService.mseBF1TurnMacroDto

    Protected Overrides Sub AddKeys()
        mse_main_Configure_BF1.AddHighLightedKeys(Mse_control_Keyboard1, _mseBF1Profiles, _loadoutmacros, _mseBF1KeyBinding, _mseBF1UserOptions,
                                                  _mseBF1AutoSpotMacro, _mseBF1ReviveMacro, _mseBF1TurnMacro)
    End Sub

End Class
