Public Class mse_main_display

End Class
