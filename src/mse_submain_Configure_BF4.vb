''' <summary>
''' The per-weapon macro page of BF4 (mse_submain_Configure): the weapon selector picks the
''' loadout's primary or secondary weapon; the recoil graph shows that weapon's spray and the
''' macro-mode controls the loadout's settings for it (normal burst, auto-burst, aim mode).
''' </summary>
Public Class mse_submain_Configure_BF4
    Inherits mse_submain_Configure

    Friend Mse_control_weaponselector_BF41 As New mse_control_weaponselector_BF4 With {.Location = New Point(20, 20)}
    Friend Mse_control_GraphRecoil_BF41 As New mse_control_GraphRecoil_BF4 With {.Location = New Point(20, 170)}
    Friend Mse_control_bursted_macro_BF41 As New mse_control_bursted_macro_BF4 With {.Location = New Point(260, 20)}
    Friend Mse_control_Autoburst1_BF41 As New mse_control_Autoburst1_BF4 With {.Location = New Point(260, 170)}
    Friend Mse_control_AimMode_macro_BF41 As New mse_control_AimMode_macro_BF4 With {.Location = New Point(500, 20)}

    Public Sub New()
        Init("BF4", Mse_control_weaponselector_BF41, Mse_control_GraphRecoil_BF41, Mse_control_bursted_macro_BF41, Mse_control_Autoburst1_BF41,
             Mse_control_AimMode_macro_BF41)
    End Sub

End Class
