''' <summary>
''' The per-weapon macro page of PUBG (mse_submain_Configure): the weapon selector picks the
''' primary, secondary or side arm; the recoil graph shows the loadout's weapon and the macro-mode
''' controls the loadout's settings for the slot picked (normal-bursted, auto-burst 1 and 2, aim mode).
''' </summary>
Public Class mse_submain_Configure_PUBG
    Inherits mse_submain_Configure

    ''' <summary>The weapon slots a PUBG loadout keeps macro settings for; the name is the prefix of their fields.</summary>
    Public Enum Type_Macro_Pubg
        Primary
        Secondary
        SideArm
    End Enum

    Friend Mse_control_weaponselector_PUBG1 As New mse_control_weaponselector_PUBG With {.Location = New Point(20, 20)}
    Friend Mse_control_GraphRecoil_PUBG1 As New mse_control_GraphRecoil_PUBG With {.Location = New Point(20, 170)}
    Friend Mse_control_bursted_macro_PUBG1 As New mse_control_bursted_macro_PUBG With {.Location = New Point(250, 20)}
    Friend Mse_control_AimMode_macro_PUBG1 As New mse_control_AimMode_macro_PUBG With {.Location = New Point(250, 170)}
    Friend Mse_control_Autoburst1_PUBG1 As New mse_control_Autoburst1_PUBG With {.Location = New Point(480, 20)}
    Friend Mse_control_Autoburst2_PUBG1 As New mse_control_Autoburst2_PUBG With {.Location = New Point(710, 20)}

    Public Sub New()
        Init("PUBG", Mse_control_weaponselector_PUBG1, Mse_control_GraphRecoil_PUBG1, Mse_control_bursted_macro_PUBG1, Mse_control_AimMode_macro_PUBG1,
             Mse_control_Autoburst1_PUBG1, Mse_control_Autoburst2_PUBG1)
        button_save.Location = New Point(830, 470)
    End Sub

    ''' <summary>A PUBG loadout has one weapon (Primary_Id): the graph shows it for every slot.</summary>
    Protected Overrides Function GraphWeapon() As Object
        Return CType(_weapons, IEnumerable(Of Object)).First(Function(w) w.Id = _loadoutmacro.Primary_Id)
    End Function

    ''' <summary>The PUBG controls take the slot as a Type_Macro_Pubg.</summary>
    Protected Overrides Sub ShowSlot(_control As Object)
        _control._typeMacro = [Enum].Parse(GetType(Type_Macro_Pubg), _slot.TrimEnd("_"c))
    End Sub

End Class
