Public Class StartTests
    <Fact>
    Public Sub MainFormLoadsWithPawnsHomeAndNewGameAsksFirstPlayerToCast()
        Run(Sub(F)
                Assert.Equal(F.pb_red_home1, Pawns(0).MyCurrentLocation)
                Assert.Equal(F.pb_green_home5, Pawns(9).MyCurrentLocation)
                Assert.Equal("pb_red_home3", F.pb_red_home3.Tag)
                Assert.Equal("1", F.stick4.Tag)
                SetUpNewGame()
                Assert.Equal("Running", GameStage)
                Assert.True(F.btn_cast.Enabled)
                Assert.Contains("Player1 please cast the Sticks.", F.txt_info.Text)
            End Sub)
    End Sub
End Class
