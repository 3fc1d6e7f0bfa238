''' <summary>
''' The BF1 configure sub-menu (mse_main_menuConfigureGame); its Go Live opens the BF1 live window.
''' </summary>
Public Class mse_main_menuConfigureGame_BF1
    Inherits mse_main_menuConfigureGame
End Class
