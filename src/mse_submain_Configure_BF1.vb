''' <summary>
''' The per-weapon macro page of BF1 (mse_submain_Configure): the weapon selector picks the
''' loadout's primary or secondary weapon; the recoil graph shows that weapon's spray and the
''' macro-mode controls the loadout's settings for it (normal-bursted, auto-burst 1 and 2, aim mode).
''' </summary>
Public Class mse_submain_Configure_BF1
    Inherits mse_submain_Configure

    Friend Mse_control_weaponselector_BF11 As New mse_control_weaponselector_BF1 With {.Name = "Mse_control_weaponselector_BF11", .Location = New Point(20, 20)}
    Friend Mse_control_GraphRecoil_BF11 As New mse_control_GraphRecoil_BF1 With {.Name = "Mse_control_GraphRecoil_BF11", .Location = New Point(20, 170)}
    Friend Mse_control_bursted_macro_BF11 As New mse_control_bursted_macro_BF1 With {.Name = "Mse_control_bursted_macro_BF11", .Location = New Point(250, 20)}
    Friend Mse_control_AimMode_macro_BF11 As New mse_control_AimMode_macro_BF1 With {.Name = "Mse_control_AimMode_macro_BF11", .Location = New Point(250, 170)}
    Friend Mse_control_Autoburst1_BF11 As New mse_control_Autoburst1_BF1 With {.Name = "Mse_control_Autoburst1_BF11", .Location = New Point(480, 20)}
    Friend Mse_control_Autoburst2_BF11 As New mse_control_Autoburst2_BF1 With {.Name = "Mse_control_Autoburst2_BF11", .Location = New Point(710, 20)}

    Public Sub New()
        Init("BF1", Mse_control_weaponselector_BF11, Mse_control_GraphRecoil_BF11, Mse_control_bursted_macro_BF11, Mse_control_AimMode_macro_BF11,
             Mse_control_Autoburst1_BF11, Mse_control_Autoburst2_BF11)
    End Sub

End Class
