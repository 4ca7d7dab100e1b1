''' <summary>
''' Tests of starting a new game through the menu. A dialog is matched by its type and driven from
''' the second lambda, while the third lambda triggers it. Accepting stores aliases and player types
''' in PlayerSequence and starts the game. Cancelling leaves everything untouched, and declining to
''' abandon a running game keeps it going.
''' </summary>
Public Class NewGameTests
    <Fact>
    Public Sub OkStoresThePlayersAndTheGameAsksTheFirstToCast()
        Run(Sub(F)
                OnDialog(Function(d) TypeOf d Is ChoosePlayers,
                         Sub(d)
                             Dim C = DirectCast(d, ChoosePlayers)
                             ' Checks the defaults before they are changed: the alias "Player1"
                             ' and a human second player.
                             Assert.Equal("Player1", C.txt_player1.Text)
                             Assert.Equal(HumanOpponent, C.cmb_player2.SelectedItem)
                             C.txt_player1.Text = "Ann"
                             C.txt_player2.Text = "Bot"
                             C.cmb_player2.SelectedItem = ComputerOpponent
                             C.btn_ok.PerformClick()
                         End Sub,
                         Sub() F.NewGameToolStripMenuItem.PerformClick())
                Assert.Equal("Ann", PlayerSequence(0).myAlias)
                Assert.Equal(HumanOpponent, PlayerSequence(0).myTypeOfPlayer)
                Assert.Equal("Bot", PlayerSequence(1).myAlias)
                Assert.Equal(ComputerOpponent, PlayerSequence(1).myTypeOfPlayer)
                Assert.Equal("Running", GameStage)
                Assert.Contains("Ann please cast the Sticks.", F.txt_info.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CancelLeavesTheBoardIdleAndNoKeepsTheRunningGame()
        Run(Sub(F)
                OnDialog(Function(d) TypeOf d Is ChoosePlayers,
                         Sub(d)
                             DirectCast(d, ChoosePlayers).txt_player1.Text = "Changed"
                             DirectCast(d, ChoosePlayers).btn_cancel.PerformClick()
                         End Sub,
                         Sub() F.NewGameToolStripMenuItem.PerformClick())
                ' The alias typed before Cancel is discarded, the stage stays Idle, and
                ' CancelWasPressed reads False once the menu handler returns.
                Assert.Equal("Player1", PlayerSequence(0).myAlias)
                Assert.Equal("Idle", GameStage)
                Assert.False(CancelWasPressed)

                ' With a game running, the menu first asks in a message box; answering No keeps
                ' the game running and logs that it continues.
                SetUpNewGame()
                OnDialog(AddressOf IsMessageBox, Sub(d) Answer(d, "No"), Sub() F.NewGameToolStripMenuItem.PerformClick())
                Assert.Equal("Running", GameStage)
                Assert.Contains("Game continues..", LogText(F))
            End Sub)
    End Sub
End Class
