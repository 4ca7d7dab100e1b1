Partial Class MainFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NewGameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents ExitGameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents AboutAgonTheQueensGuardsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ProfessorFinkelsAgonGameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents pb_red_home1 As PictureBox
    Friend WithEvents pb_red_home5 As PictureBox
    Friend WithEvents pb_red_home4 As PictureBox
    Friend WithEvents pb_red_home3 As PictureBox
    Friend WithEvents pb_red_home2 As PictureBox
    Friend WithEvents pb_green_home2 As PictureBox
    Friend WithEvents pb_green_home3 As PictureBox
    Friend WithEvents pb_green_home4 As PictureBox
    Friend WithEvents pb_green_home5 As PictureBox
    Friend WithEvents pb_green_home1 As PictureBox
    Friend WithEvents txt_info As TextBox
    Friend WithEvents btn_cast As PictureBox
    Friend WithEvents stick1 As PictureBox
    Friend WithEvents stick2 As PictureBox
    Friend WithEvents stick3 As PictureBox
    Friend WithEvents stick4 As PictureBox
    Friend WithEvents pctCurrPlayer As PictureBox
    Friend WithEvents crown As PictureBox
    Friend WithEvents Label3 As Label
    Friend WithEvents lbl_score As Label
End Class
