''' <summary>
''' The CSGO configure sub-menu (mse_main_menuConfigureGame); its Go Live opens the CSGO live window.
''' </summary>
Public Class mse_main_menuConfigureGame_CSGO
    Inherits mse_main_menuConfigureGame
End Class
