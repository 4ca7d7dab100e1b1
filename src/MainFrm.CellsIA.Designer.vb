Partial Class MainFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents pb_I2 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_I8 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_I3 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_I4 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_I5 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_I6 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_I7 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_I9 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_I1 As System.Windows.Forms.PictureBox
    Friend WithEvents focus_kader As System.Windows.Forms.PictureBox
    Friend WithEvents pb_A1 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_A9 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_A7 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_A6 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_A5 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_A4 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_A3 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_A8 As System.Windows.Forms.PictureBox
End Class
