''' <summary>
''' Names and kinds of the two players: PlayerSequence(0) plays Red, PlayerSequence(1) Green.
''' </summary>
Public Class ChoosePlayers

    Private Sub ChoosePlayers_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        ' VisibleChanged also fires when the form is hidden or closed, so this exit reloads the
        ' controls only when the form is shown.
        If Not Visible Then Exit Sub
        txt_player1.Text = PlayerSequence(0).myAlias
        cmb_player1.SelectedItem = PlayerSequence(0).myTypeOfPlayer
        txt_player2.Text = PlayerSequence(1).myAlias
        cmb_player2.SelectedItem = PlayerSequence(1).myTypeOfPlayer
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        ' OK copies both rows back into PlayerSequence before closing.
        PlayerSequence(0).myAlias = txt_player1.Text
        PlayerSequence(0).myTypeOfPlayer = cmb_player1.SelectedItem
        PlayerSequence(1).myAlias = txt_player2.Text
        PlayerSequence(1).myTypeOfPlayer = cmb_player2.SelectedItem
        Me.Close()
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        ' Cancel changes nothing in PlayerSequence and only raises this shared flag.
        CancelWasPressed = True
        Me.Close()
    End Sub
End Class
