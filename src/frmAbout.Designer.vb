<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        lbl_about = New Label()
        btn_ok = New Button()
        SuspendLayout()
        ' lbl_about
        lbl_about.Location = New Point(12, 12)
        lbl_about.Size = New Size(320, 90)
        ' btn_ok
        btn_ok.Location = New Point(257, 110)
        btn_ok.Size = New Size(75, 23)
        btn_ok.Text = "OK"
        ' frmAbout
        AcceptButton = btn_ok
        ClientSize = New Size(344, 145)
        Controls.AddRange(New Control() {lbl_about, btn_ok})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmAbout"
        StartPosition = FormStartPosition.CenterParent
        Text = "About Puluc"
        ResumeLayout(False)
    End Sub

    Friend WithEvents lbl_about As Label
    Friend WithEvents btn_ok As Button
End Class
