''' <summary>
''' Checks that all ten pawns start on their home cells, each home cell's Tag names itself, and
''' SetUpNewGame sets the stage to Running, enables casting and prompts Player1.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainFormLoadsWithPawnsHomeAndNewGameAsksFirstPlayerToCast()
        Run(Sub(F)
                For x = 0 To 9
                    ' Indexes 0 to 4 map to red homes 1 to 5 and 5 to 9 to green homes 1 to 5, so
                    ' x=5 gives pb_green_home1.
                    Dim Home = If(x < 5, "pb_red_home" & (x + 1), "pb_green_home" & (x - 4))
                    Assert.Equal(Home, Pawns(x).MyCurrentLocation.Name)
                    Assert.Equal(Home, F.Controls(Home).Tag)
                Next
                Assert.Equal("1", F.stick4.Tag)
                SetUpNewGame()
                Assert.Equal("Running", GameStage)
                Assert.True(F.btn_cast.Enabled)
                Assert.Contains("Player1 please cast the Sticks.", F.txt_info.Text)
            End Sub)
    End Sub
End Class
