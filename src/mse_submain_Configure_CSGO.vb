''' <summary>
''' The per-weapon macro page of CSGO (mse_submain_Configure): the weapon selector picks the
''' loadout's primary or secondary weapon; the macro-mode controls show the loadout's settings for
''' it (normal, bursted, auto-burst 1 and 2, aim mode). There is no recoil graph.
''' </summary>
Public Class mse_submain_Configure_CSGO
    Inherits mse_submain_Configure

    Friend Mse_control_weaponselector_CSGO1 As New mse_control_weaponselector_CSGO With {.Location = New Point(20, 20)}
    Friend Mse_control_normalmacro_CSGO1 As New mse_control_normalmacro_CSGO With {.Location = New Point(270, 20)}
    Friend Mse_control_bursted_macro_CSGO1 As New mse_control_bursted_macro_CSGO With {.Location = New Point(270, 160)}
    Friend Mse_control_Autoburst1_CSGO1 As New mse_control_Autoburst1_CSGO With {.Location = New Point(490, 20)}
    Friend Mse_control_Autoburst2_CSGO1 As New mse_control_Autoburst2_CSGO With {.Location = New Point(710, 20)}
    Friend Mse_control_AimMode_macro_CSGO1 As New mse_control_AimMode_macro_CSGO With {.Location = New Point(20, 300)}

    Public Sub New()
        Init("CSGO", Mse_control_weaponselector_CSGO1, Nothing, Mse_control_normalmacro_CSGO1, Mse_control_bursted_macro_CSGO1, Mse_control_Autoburst1_CSGO1,
             Mse_control_Autoburst2_CSGO1, Mse_control_AimMode_macro_CSGO1)
    End Sub

    ''' <summary>
    ''' Normal and bursted show the same burst settings: an edit in one goes into the loadout at
    ''' once and shows in the other.
    ''' </summary>
    Protected Overrides Sub MacroChanged(_control As Control)
        mse_core_LiveMacros.StoreMacroControl(_control, _loadoutmacro, _slot)
        If _control Is Mse_control_normalmacro_CSGO1 Then Mse_control_bursted_macro_CSGO1.InitClientValues()
        If _control Is Mse_control_bursted_macro_CSGO1 Then Mse_control_normalmacro_CSGO1.InitClientValues()
    End Sub

End Class
