''' <summary>
''' The BF3 configure sub-menu: the items, highlight animation and events of the BF4 one (Loadout,
''' Sub Macros, Key Bindings, Options, Configure, Exit); its Go Live opens the BF3 live window.
''' </summary>
Public Class mse_main_menuConfigureGame_BF3
    Inherits mse_main_menuConfigureGame_BF4

    Private Sub lbl_GoLive_BF3_Click(sender As Object, e As EventArgs) Handles lbl_GoLive.Click
        Try
            Dim mParent As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)
            Dim frm = New mse_main_Live_BF3(mParent.clientUser)
            frm.Text = Mse_LocalDB.mse_DogWatch.RandomString(New Random().Next(10), "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz")
            frm.mseGame = mseGame
            frm.Show()
            mParent.Close()
        Catch ex As Exception

        End Try
    End Sub
End Class
