<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SaveGame
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        lbl_description = New Label()
        txt_description = New TextBox()
        btn_ok = New Button()
        btn_cancel = New Button()
        SuspendLayout()
        ' lbl_description
        lbl_description.AutoSize = True
        lbl_description.Location = New Point(12, 15)
        lbl_description.Text = "Description:"
        ' txt_description
        txt_description.Location = New Point(90, 12)
        txt_description.Size = New Size(300, 20)
        ' btn_ok
        btn_ok.Location = New Point(234, 45)
        btn_ok.Size = New Size(75, 23)
        btn_ok.Text = "OK"
        ' btn_cancel
        btn_cancel.Location = New Point(315, 45)
        btn_cancel.Size = New Size(75, 23)
        btn_cancel.Text = "Cancel"
        ' SaveGame
        AcceptButton = btn_ok
        CancelButton = btn_cancel
        ClientSize = New Size(404, 80)
        Controls.AddRange(New Control() {lbl_description, txt_description, btn_ok, btn_cancel})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "SaveGame"
        StartPosition = FormStartPosition.CenterParent
        Text = "Save Current Game"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents lbl_description As Label
    Friend WithEvents txt_description As TextBox
    Friend WithEvents btn_ok As Button
    Friend WithEvents btn_cancel As Button
End Class
