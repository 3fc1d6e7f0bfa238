''' <summary>
''' The BF3 configure sub-menu (mse_main_menuConfigureGame); its Go Live opens the BF3 live window.
''' </summary>
Public Class mse_main_menuConfigureGame_BF3
    Inherits mse_main_menuConfigureGame

    Public Sub New()
        MyBase.New(Function(user) New mse_main_Live_BF3(user))
    End Sub
End Class
