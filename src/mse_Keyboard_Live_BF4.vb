''' <summary>
''' The key window of the BF4 live window (mse_Keyboard_Live): every key the user bound for BF4
''' (class, loadout, movement, slot, sub-macro, action and debug keys) in its colour.
''' </summary>
Public Class mse_Keyboard_Live_BF4
    Inherits mse_Keyboard_Live

    Public _selectedLoadout As MseService.mseBF4MacroDto
    Public _loadoutmacros As List(Of MseService.mseBF4MacroDto)
    Public _mseBF4Classes As MseService.ArrayOfMseBF4ClassDto
    Public _mseBF4Profiles As MseService.ArrayOfMseBF4ProfileDto
    Public _mseBF4KeyBinding As MseService.mseBF4KeyBindingDto
    Public _mseBF4UserOptions As MseService.mseBF4UserOptionDto
    Public _mseBF4AutoSpotMacro As MseService.mseBF4AutoSpotMacroDto
    Public _mseBF4ReviveMacro As MseService.mseBF4ReviveMacroDto
    Public _mseBF4TurnMacro As MseService.mseBF4TurnMacroDto

    Protected Overrides Sub AddKeys()
        mse_main_Configure_BF4.AddHighLightedKeys(Mse_control_Keyboard1, _mseBF4Profiles, _loadoutmacros, _mseBF4KeyBinding, _mseBF4UserOptions,
                                                  _mseBF4AutoSpotMacro, _mseBF4ReviveMacro, _mseBF4TurnMacro)
    End Sub

End Class
