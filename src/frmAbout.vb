''' <summary>
''' Names the program and its version.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Title and version come from the assembly information through My.Application and are set
        ' on every Load.
        lbl_about.Text = My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.ToString & vbCrLf & vbCrLf &
                         "Puluc, the race and capture game with four sticks, for two players, human or computer."
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        Me.Close()
    End Sub
End Class
