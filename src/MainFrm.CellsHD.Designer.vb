Partial Class MainFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents pb_C8 As PictureBox
    Friend WithEvents pb_C2 As PictureBox
    Friend WithEvents pb_H1 As PictureBox
    Friend WithEvents pb_H9 As PictureBox
    Friend WithEvents pb_H7 As PictureBox
    Friend WithEvents pb_H6 As PictureBox
    Friend WithEvents pb_H5 As PictureBox
    Friend WithEvents pb_H4 As PictureBox
    Friend WithEvents pb_H3 As PictureBox
    Friend WithEvents pb_H8 As PictureBox
    Friend WithEvents pb_H2 As PictureBox
    Friend WithEvents pb_D1 As PictureBox
    Friend WithEvents pb_D9 As PictureBox
    Friend WithEvents pb_D7 As PictureBox
    Friend WithEvents pb_D6 As PictureBox
    Friend WithEvents pb_D5 As PictureBox
    Friend WithEvents pb_D4 As PictureBox
End Class
