<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Restoregame
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        lst_savegames = New ListBox()
        btn_ok = New Button()
        btn_cancel = New Button()
        SuspendLayout()
        ' lst_savegames
        lst_savegames.Location = New Point(12, 12)
        lst_savegames.Size = New Size(378, 160)
        ' btn_ok
        btn_ok.Location = New Point(234, 180)
        btn_ok.Size = New Size(75, 23)
        btn_ok.Text = "OK"
        ' btn_cancel
        btn_cancel.Location = New Point(315, 180)
        btn_cancel.Size = New Size(75, 23)
        btn_cancel.Text = "Cancel"
        ' Restoregame
        AcceptButton = btn_ok
        CancelButton = btn_cancel
        ClientSize = New Size(404, 215)
        Controls.AddRange(New Control() {lst_savegames, btn_ok, btn_cancel})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "Restoregame"
        StartPosition = FormStartPosition.CenterParent
        Text = "Load Previous Game"
        ResumeLayout(False)
    End Sub

    Friend WithEvents lst_savegames As ListBox
    Friend WithEvents btn_ok As Button
    Friend WithEvents btn_cancel As Button
End Class
