''' <summary>
''' Stores the running game in Puluc.db under the description the user types.
''' </summary>
Public Class SaveGame

    Private Sub SaveGame_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Not Visible Then Exit Sub
        txt_description.Text = ""
        ActiveControl = txt_description
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        SaveCurrentGame(txt_description.Text)
        Me.Close()
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        CancelWasPressed = True
        Me.Close()
    End Sub
End Class
