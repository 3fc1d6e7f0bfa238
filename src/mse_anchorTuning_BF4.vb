''' <summary>
''' The dialog the BF4 live window opens beside itself to tune a macro or a sub-macro
''' (mse_anchorTuning); the window gives it what Accept saves (_save).
''' </summary>
Public Class mse_anchorTuning_BF4
    Inherits mse_anchorTuning
End Class
