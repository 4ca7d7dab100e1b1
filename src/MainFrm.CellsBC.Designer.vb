Partial Class MainFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents pb_A2 As PictureBox
    Friend WithEvents pb_B1 As PictureBox
    Friend WithEvents pb_B9 As PictureBox
    Friend WithEvents pb_B7 As PictureBox
    Friend WithEvents pb_B6 As PictureBox
    Friend WithEvents pb_B5 As PictureBox
    Friend WithEvents pb_B4 As PictureBox
    Friend WithEvents pb_B3 As PictureBox
    Friend WithEvents pb_B8 As PictureBox
    Friend WithEvents pb_B2 As PictureBox
    Friend WithEvents pb_C1 As PictureBox
    Friend WithEvents pb_C9 As PictureBox
    Friend WithEvents pb_C7 As PictureBox
    Friend WithEvents pb_C6 As PictureBox
    Friend WithEvents pb_C5 As PictureBox
    Friend WithEvents pb_C4 As PictureBox
    Friend WithEvents pb_C3 As PictureBox
End Class
