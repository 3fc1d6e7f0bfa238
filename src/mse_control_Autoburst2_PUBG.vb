''' <summary>
''' Auto-burst 2 of a PUBG loadout for one weapon slot: the auto-burst 1 control on the loadout's
''' second auto-burst set.
''' </summary>
Public Class mse_control_Autoburst2_PUBG
    Inherits mse_control_Autoburst1_PUBG

    Public Sub New()
        _group = "Autoburst2_"
        _background = Mse_LocalDB.mse_BackGround.MakroAutoburst
        lbl_autoburst_title.Text = "Autoburst 2"
    End Sub

End Class
