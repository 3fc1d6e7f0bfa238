''' <summary>
''' The PUBG configure sub-menu (mse_main_menuConfigureGame); its Go Live opens the PUBG live window.
''' </summary>
Public Class mse_main_menuConfigureGame_PUBG
    Inherits mse_main_menuConfigureGame

    Public Sub New()
        MyBase.New(Function(user) New mse_main_Live_PUBG(user))
    End Sub
End Class
