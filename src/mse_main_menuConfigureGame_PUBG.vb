''' <summary>
''' The PUBG configure sub-menu (mse_main_menuConfigureGame); its Go Live opens the PUBG live window.
''' </summary>
Public Class mse_main_menuConfigureGame_PUBG
    Inherits mse_main_menuConfigureGame
End Class
