<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Finkel
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        lbl_finkel = New Label()
        btn_ok = New Button()
        SuspendLayout()
        ' lbl_finkel
        lbl_finkel.Location = New Point(12, 12)
        lbl_finkel.Size = New Size(320, 90)
        lbl_finkel.Text = "Irving Finkel is a British philologist and Assyriologist, curator of cuneiform tablets " &
                          "at the British Museum. He studies the board games of the ancient world and how they were played."
        ' btn_ok
        btn_ok.Location = New Point(257, 110)
        btn_ok.Size = New Size(75, 23)
        btn_ok.Text = "OK"
        ' Finkel
        AcceptButton = btn_ok
        ClientSize = New Size(344, 145)
        Controls.AddRange(New Control() {lbl_finkel, btn_ok})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "Finkel"
        StartPosition = FormStartPosition.CenterParent
        Text = "About Professor Irving Finkel"
        ResumeLayout(False)
    End Sub

    Friend WithEvents lbl_finkel As Label
    Friend WithEvents btn_ok As Button
End Class
