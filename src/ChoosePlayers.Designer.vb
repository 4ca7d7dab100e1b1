<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ChoosePlayers
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        lbl_player1 = New Label()
        txt_player1 = New TextBox()
        cmb_player1 = New ComboBox()
        lbl_player2 = New Label()
        txt_player2 = New TextBox()
        cmb_player2 = New ComboBox()
        btn_ok = New Button()
        btn_cancel = New Button()
        SuspendLayout()
        ' lbl_player1
        lbl_player1.AutoSize = True
        lbl_player1.Location = New Point(12, 15)
        lbl_player1.Text = "Red player:"
        ' txt_player1
        txt_player1.Location = New Point(100, 12)
        txt_player1.Size = New Size(140, 20)
        ' cmb_player1
        cmb_player1.DropDownStyle = ComboBoxStyle.DropDownList
        cmb_player1.Items.AddRange(New Object() {HumanOpponent, ComputerOpponent})
        cmb_player1.Location = New Point(250, 12)
        cmb_player1.Size = New Size(140, 21)
        ' lbl_player2
        lbl_player2.AutoSize = True
        lbl_player2.Location = New Point(12, 45)
        lbl_player2.Text = "Green player:"
        ' txt_player2
        txt_player2.Location = New Point(100, 42)
        txt_player2.Size = New Size(140, 20)
        ' cmb_player2
        cmb_player2.DropDownStyle = ComboBoxStyle.DropDownList
        cmb_player2.Items.AddRange(New Object() {HumanOpponent, ComputerOpponent})
        cmb_player2.Location = New Point(250, 42)
        cmb_player2.Size = New Size(140, 21)
        ' btn_ok
        btn_ok.Location = New Point(234, 80)
        btn_ok.Size = New Size(75, 23)
        btn_ok.Text = "OK"
        ' btn_cancel
        btn_cancel.Location = New Point(315, 80)
        btn_cancel.Size = New Size(75, 23)
        btn_cancel.Text = "Cancel"
        ' ChoosePlayers
        AcceptButton = btn_ok
        CancelButton = btn_cancel
        ClientSize = New Size(404, 115)
        Controls.AddRange(New Control() {lbl_player1, txt_player1, cmb_player1, lbl_player2, txt_player2, cmb_player2, btn_ok, btn_cancel})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "ChoosePlayers"
        StartPosition = FormStartPosition.CenterParent
        Text = "New Game: choose the players"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents lbl_player1 As Label
    Friend WithEvents txt_player1 As TextBox
    Friend WithEvents cmb_player1 As ComboBox
    Friend WithEvents lbl_player2 As Label
    Friend WithEvents txt_player2 As TextBox
    Friend WithEvents cmb_player2 As ComboBox
    Friend WithEvents btn_ok As Button
    Friend WithEvents btn_cancel As Button
End Class
