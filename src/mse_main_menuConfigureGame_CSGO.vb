''' <summary>
''' The configure sub-menu of CSGO: the same menu as BF4's (Loadout, Sub Macros, Key Bindings,
''' Options, Configure, Exit and Go Live!), whose Go Live! opens the CSGO live window.
''' </summary>
Public Class mse_main_menuConfigureGame_CSGO
    Inherits mse_main_menuConfigureGame_BF4

    Public Sub New()
        Name = "mse_main_menuConfigureGame_CSGO"
    End Sub

    ''' <summary>
    ''' Opens the live window for the user under a random title and closes the main window.
    ''' </summary>
    Private Sub lbl_GoLive_CSGO_Click(sender As Object, e As EventArgs) Handles lbl_GoLive.Click
        Try
            Dim frm As New mse_main_Live_CSGO(CType(Me.ParentForm, mse_Main_1024).clientUser)
            frm.Text = Mse_LocalDB.mse_DogWatch.RandomString(New Random().Next(10), "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz")
            frm.mseGame = mseGame
            frm.Show()
            CType(Me.ParentForm, mse_Main_1024).Close()
        Catch ex As Exception

        End Try
    End Sub

End Class
