Partial Class MainFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents pb_D3 As PictureBox
    Friend WithEvents pb_D8 As PictureBox
    Friend WithEvents pb_D2 As PictureBox
    Friend WithEvents pb_E1 As PictureBox
    Friend WithEvents pb_E9 As PictureBox
    Friend WithEvents pb_E7 As PictureBox
    Friend WithEvents pb_E6 As PictureBox
    Friend WithEvents pb_E5 As PictureBox
    Friend WithEvents pb_E4 As PictureBox
    Friend WithEvents pb_E3 As PictureBox
    Friend WithEvents pb_E8 As PictureBox
    Friend WithEvents pb_E2 As PictureBox
    Friend WithEvents pb_F1 As PictureBox
    Friend WithEvents pb_F9 As PictureBox
    Friend WithEvents pb_F7 As PictureBox
    Friend WithEvents pb_F6 As PictureBox
    Friend WithEvents pb_F5 As PictureBox
End Class
