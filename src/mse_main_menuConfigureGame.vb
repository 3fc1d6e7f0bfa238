''' <summary>
''' The configure sub-menu of a game other than BF4: the items, highlight animation and events of the
''' BF4 one (Loadout, Sub Macros, Key Bindings, Options, Configure, Exit); its Go Live! opens the
''' game's live window for the user under a random title and closes the main window.
''' </summary>
Public Class mse_main_menuConfigureGame
    Inherits mse_main_menuConfigureGame_BF4

    ''' <summary>Makes the game's live window for a user.</summary>
    Private ReadOnly _newLive As Func(Of MseService.mseUserDto, Form)

    Protected Sub New(newLive As Func(Of MseService.mseUserDto, Form))
        _newLive = newLive
    End Sub

    Private Sub lbl_GoLive_Game_Click(sender As Object, e As EventArgs) Handles lbl_GoLive.Click
        Try
            Dim mParent As mse_Main_1024 = CType(Me.ParentForm, mse_Main_1024)
            Dim frm As Form = _newLive(mParent.clientUser)
            frm.Text = Mse_LocalDB.mse_DogWatch.RandomString(New Random().Next(10), "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz")
            CType(frm, mse_interface_common_form).mseGame = mseGame
            frm.Show()
            mParent.Close()
        Catch ex As Exception

        End Try
    End Sub
End Class
