''' <summary>
''' The BF3 configure sub-menu (mse_main_menuConfigureGame); its Go Live opens the BF3 live window.
''' </summary>
Public Class mse_main_menuConfigureGame_BF3
    Inherits mse_main_menuConfigureGame
End Class
