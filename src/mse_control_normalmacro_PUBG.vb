''' <summary>
''' The normal mode of a PUBG loadout for one weapon slot, which the live window's tuning opens:
''' the same burst value and timing the normal-bursted control edits.
''' </summary>
Public Class mse_control_normalmacro_PUBG
    Inherits mse_control_bursted_macro_PUBG

    Public Sub New()
        lbl_normal_title.Text = "Normal"
    End Sub

End Class
