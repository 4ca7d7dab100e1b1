''' <summary>
''' Lists the games saved by SaveGame; OK restores the chosen one.
''' </summary>
Public Class Restoregame

    Private Sub Restoregame_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Visible Then ListSavedGames(lst_savegames)
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        If lst_savegames.SelectedIndex >= 0 Then RestoreSavedGame(SaveGameArray(lst_savegames.SelectedIndex))
        Me.Close()
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        CancelWasPressed = True
        Me.Close()
    End Sub
End Class
