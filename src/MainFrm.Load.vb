Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

#Region "Form Load"
    ''' <summary>
    ''' Runs once as the form loads. The debug log location is set first, then players and pawns are
    ''' created, the four sticks are tagged, and the new-game button is selected.
    ''' </summary>
    Private Sub MainFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Set log file path
        Init.LogDir = IO.Path.Combine(My.Application.Info.DirectoryPath, "log")
        ' The file name is built from the current time parts with no zero padding, so each part's
        ' width varies: month 3 and day 7 become "37". Only the path is stored here; nothing here
        ' creates the log folder or file.
        Init.DebugLogFile = IO.Path.Combine(Init.LogDir, "Debugrun_" & Date.Now.Year.ToString() & Date.Now.Month.ToString() & Date.Now.Day.ToString() & Date.Now.Hour.ToString() & Date.Now.Minute.ToString() & Date.Now.Second.ToString() & ".log")


        ' Init..
        Call Init.Initplayers()
        Call Init.InitPawns()

        'Mark the block which consist of 1 player pawn
        stick1.Tag = "1"
        ' Each Tag is the string "1", not a number, so code that reads it gets a String.
        stick2.Tag = "1"
        stick3.Tag = "1"
        stick4.Tag = "1"
        ' set focus = new game
        Me.btn_new_game.Select()
    End Sub
#End Region

End Class
