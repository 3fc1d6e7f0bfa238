''' <summary>
''' The key window of the BF3 live window (mse_Keyboard_Live): the keys the live window answers to
''' (class and loadout keys, weapon slots, sub-macros, the user's macro keys) in their colours, put
''' on in the order the live window lights them. It can be dragged.
''' </summary>
Public Class mse_Keyboard_Live_BF3
    Inherits mse_Keyboard_Live

    Public _selectedLoadout As MseService.mseBF3MacroDto
    Public _loadoutmacros As List(Of MseService.mseBF3MacroDto)
    Public _mseBF3Profiles As MseService.ArrayOfMseBF3ProfileDto
    Public _mseBF3KeyBinding As MseService.mseBF3KeyBindingDto
    Public _mseBF3UserOptions As MseService.mseBF3UserOptionDto
    Public _mseBF3AutoSpotMacro As MseService.mseBF3AutoSpotMacroDto
    Public _mseBF3ReviveMacro As MseService.mseBF3ReviveMacroDto
    Public _mseBF3TurnMacro As MseService.mseBF3TurnMacroDto

    Dim drag As Boolean
    Dim mousex, mousey As Integer

    Protected Overrides Sub AddKeys()
        For Each _profile In _mseBF3Profiles
            AddKey(_profile, "Class", enumTypeKey.loadout)
        Next
        For Each _macro In _loadoutmacros
            AddKey(_macro.Loadout_Key, _macro.Loadout_Primary_Color, _macro.Loadout_Primary_Color_ON, enumTypeKey.macro)
        Next
        For Each _slot In {"Primary", "Secondary", "GadgetOne", "GadgetTwo", "Grenade", "Knife", "Reload"}
            AddKey(_mseBF3KeyBinding, _slot, enumTypeKey.ski)
        Next
        AddKey(_mseBF3AutoSpotMacro, "AutoSpot", enumTypeKey.submacro)
        AddKey(_mseBF3ReviveMacro, "Revive", enumTypeKey.submacro)
        AddKey(_mseBF3TurnMacro, "Turn", enumTypeKey.submacro)
        For Each _option In {"Macro_OneKeyStart", "Keyboard_FireButton", "Macro_Aim", "Macro_Normal", "Macro_NormalBurst", "Macro_Autoburst1", "Macro_Autoburst2", "Macro_Expert"}
            AddKey(_mseBF3UserOptions, _option, enumTypeKey.action)
        Next
    End Sub

    ''' <summary>
    ''' A key of a DTO by its name: name_Key in the colour name_Color, lit when name_Color_ON.
    ''' </summary>
    Private Sub AddKey(ByVal _dto As Object, ByVal _name As String, ByVal _type As enumTypeKey)
        AddKey(mse_core_LiveMacros.Setting(_dto, _name & "_Key"), mse_core_LiveMacros.Setting(_dto, _name & "_Color"),
               mse_core_LiveMacros.Setting(_dto, _name & "_Color_ON"), _type)
    End Sub

    Private Sub AddKey(ByVal _code As Integer, ByVal _color As Integer, ByVal _on As Boolean, ByVal _type As enumTypeKey)
        Mse_control_Keyboard1.AddHighLightedKey(New mseKeyboard_Key With {.msekeyCode = _code, .keycolor = _color, ._stateON = _on, .keyType = _type})
    End Sub

    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    Private Sub Form_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If drag Then
            Me.Top = MousePosition.Y - mousey
            Me.Left = MousePosition.X - mousex
        End If
    End Sub

    Private Sub Form_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        drag = False
    End Sub

End Class
