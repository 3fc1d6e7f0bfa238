''' <summary>
''' The configure sub-menu of a game other than BF4: the items, highlight animation and events of the
''' BF4 one (Loadout, Sub Macros, Key Bindings, Options, Configure, Exit); its Go Live! starts the
''' game's live window as the games page does (mse_Main_1024.mse_StartLive).
''' </summary>
Public Class mse_main_menuConfigureGame
    Inherits mse_main_menuConfigureGame_BF4

    Private Sub lbl_GoLive_Game_Click(sender As Object, e As EventArgs) Handles lbl_GoLive.Click
        Try
            CType(Me.ParentForm, mse_Main_1024).mse_StartLive(mseGame)
        Catch ex As Exception

        End Try
    End Sub
End Class
