''' <summary>
''' The normal macro of one weapon slot: the pull (Normal_BurstValue) and its timing
''' (Normal_BurstTime) that the recoil compensation repeats while the fire button is held. The
''' bursted macro edits the same two settings and applies them to one burst.
''' </summary>
Public Class mse_control_normalmacro_BF3
    Inherits mse_control_bursted_macro_BF3

    Public Sub New()
        MyBase.New()
        lbl_normal_title.Text = "Normal"
    End Sub

End Class
