<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class RemoveSaveGames
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        lst_savegames = New ListBox()
        btn_remove = New Button()
        btn_close = New Button()
        SuspendLayout()
        ' lst_savegames
        lst_savegames.Location = New Point(12, 12)
        lst_savegames.Size = New Size(378, 160)
        ' btn_remove
        btn_remove.Location = New Point(234, 180)
        btn_remove.Size = New Size(75, 23)
        btn_remove.Text = "Remove"
        ' btn_close
        btn_close.Location = New Point(315, 180)
        btn_close.Size = New Size(75, 23)
        btn_close.Text = "Close"
        ' RemoveSaveGames
        CancelButton = btn_close
        ClientSize = New Size(404, 215)
        Controls.AddRange(New Control() {lst_savegames, btn_remove, btn_close})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "RemoveSaveGames"
        StartPosition = FormStartPosition.CenterParent
        Text = "Remove Saved Games"
        ResumeLayout(False)
    End Sub

    Friend WithEvents lst_savegames As ListBox
    Friend WithEvents btn_remove As Button
    Friend WithEvents btn_close As Button
End Class
