''' <summary>
''' Lists the saved games; Remove deletes the chosen one from Puluc.db.
''' </summary>
Public Class RemoveSaveGames

    Private Sub RemoveSaveGames_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Visible Then ListSavedGames(lst_savegames)
    End Sub

    Private Sub btn_remove_Click(sender As Object, e As EventArgs) Handles btn_remove.Click
        If lst_savegames.SelectedIndex < 0 Then Exit Sub
        RemoveSavedGame(SaveGameArray(lst_savegames.SelectedIndex))
        ListSavedGames(lst_savegames)
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
End Class
