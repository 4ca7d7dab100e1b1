''' <summary>
''' Tests of play on the main form, driven through the shared module state (Pawns, CurrentPlayer,
''' GameStage, PossibleMoves) and helpers such as SetUpNewGame, ProcessThrow, Play and
''' PlayToACapture. They cover casting, dragging a pawn to its destination, which pawns may be
''' dragged, losing a turn, the computer's turn, captures and stacks, going home, the end of the
''' game and the right-click details. Each test builds its board from a new game, so the positions
''' it names follow from the moves it plays.
''' </summary>
Public Class PlayTests
    <Fact>
    Public Sub CastingGivesAScoreThatTheSticksShowAndNoSecondThrowWhileAMoveIsPending()
        Run(Sub(F)
                SetUpNewGame()
                F.btn_cast_Click(Nothing, Nothing)
                Dim Score = CInt(F.lbl_score.Text)
                Dim Backs = {F.stick1, F.stick2, F.stick3, F.stick4}.Count(Function(s) s.Tag = "1")
                ' The score is the number of sticks whose Tag is "1", with zero counting as 5. For
                ' example, tags 1,0,1,0 give 2, and 0,0,0,0 give 5.
                Assert.Equal(If(Backs = 0, 5, Backs), Score)
                Assert.Contains("Player1 threw " & Score, LogText(F))
                Dim Lines = F.lst_log.Items.Count
                ' A second click while the move is pending adds no log line, the cast button stays
                ' disabled and DiceClickBeingProcessed is back to False.
                F.btn_cast_Click(Nothing, Nothing)
                Assert.Equal(Lines, F.lst_log.Items.Count)
                Assert.False(F.btn_cast.Enabled)
                Assert.False(DiceClickBeingProcessed)
            End Sub)
    End Sub

    <Fact>
    Public Sub AHumanPressesAPawnAndDropsItOnItsDestination()
        Run(Sub(F)
                SetUpNewGame()
                ' Red enters from pb_red_home1 toward column A: a throw of 1 reaches I5, 2 reaches
                ' H5, 3 reaches G5 and 4 reaches F5, as these tests use them.
                ProcessThrow(3)
                Assert.True(Pawns(0).CanMove)
                Assert.Equal(F.pb_G5, Pawns(0).Destination)
                ' Pressing the pawn's cell shows the focus frame on its destination and enables
                ' dropping there.
                DoBoardMouseDown(F.pb_red_home1, New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                Assert.True(F.focus_kader.Visible)
                Assert.Equal(F.pb_G5, F.focus_kader.Parent)
                Assert.True(F.pb_G5.AllowDrop)
                ' After the drop, the destination's Tag names the pawn's home cell, the home cell
                ' is emptied and the turn passes to player 1.
                DoBoardDragDrop(F.pb_G5, Nothing, F.pb_red_home1, F.pb_G5)
                Assert.Equal(F.pb_G5, Pawns(0).MyCurrentLocation)
                Assert.Equal("pb_red_home1", F.pb_G5.Tag)
                Assert.Same(Art.pb_red.Image, F.pb_G5.Image)
                Assert.Equal("", F.pb_red_home1.Tag)
                Assert.Null(F.pb_red_home1.Image)
                Assert.Equal(1, CurrentPlayer)
            End Sub)
    End Sub

    <Fact>
    Public Sub OnlyAPawnGivenAMoveByThisThrowCanBeDragged()
        Run(Sub(F)
                Dim Press = Sub(Cell As PictureBox) DoBoardMouseDown(Cell, New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                SetUpNewGame()
                ' Green pawn 5 moves from E5 onto red pawn 0 at F5 and captures it, so pawn 0 is
                ' held on pb_F6 with no destination and cannot be dragged. In a fresh game with no
                ' throw, pressing a home cell does nothing.
                Play(4, F.pb_red_home1, F.pb_F5)
                Play(5, F.pb_green_home1, F.pb_E5)
                Play(1, F.pb_red_home2, F.pb_I5)
                Play(1, F.pb_E5, F.pb_F5)
                ProcessThrow(1)
                Press(F.pb_F6)
                Assert.False(F.focus_kader.Visible)
                Assert.Null(Pawns(0).Destination)
                SetUpNewGame()
                Press(F.pb_red_home2)
                Assert.False(F.focus_kader.Visible)
                Assert.False(MouseIsDown)
            End Sub)
    End Sub

    <Fact>
    Public Sub APlayerWithNoPawnToMoveLosesTheTurn()
        Run(Sub(F)
                SetUpNewGame()
                ' Indices 0 to 4 are the red pawns. With all of them in WasteBin, red has nothing
                ' to move, so the turn passes to player 1.
                For x = 0 To 4
                    Pawns(x).MyCurrentLocation = F.WasteBin
                Next
                ProcessThrow(2)
                Assert.Contains("Player1 has no pieces the can move 2 places and looses the turn.", LogText(F))
                Assert.Equal(1, CurrentPlayer)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheComputerThrowsAndPlaysItsBestMoveByItself()
        Run(Sub(F)
                SetUpNewGame()
                ' Once red moves, the computer throws and moves by itself and the turn returns to
                ' player 0. The move it made is PossibleMoves(0), which holds the highest profit.
                PlayerSequence(1).myTypeOfPlayer = ComputerOpponent
                Play(2, F.pb_red_home1, F.pb_H5)
                Assert.Contains("Player2 threw", LogText(F))
                Assert.Equal(0, CurrentPlayer)
                Dim Best = PossibleMoves(0)
                Assert.Equal(Best.Destination, Pawns(Best.PawnID).MyCurrentLocation)
                Assert.Equal(PossibleMoves.Max(Function(m) m.Profit), Best.Profit)
            End Sub)
    End Sub

    <Fact>
    Public Sub ACaptureTakesTheStackAndFreesOwnPiecesAndTheStackMovesWithItsTop()
        Run(Sub(F)
                SetUpNewGame()
                ' PlayToACapture leaves red pawn 0 on E5 carrying captured green pawn 5 on E4.
                ' Green pawn 6 then takes that stack: pawn 0 becomes captured on E6, and pawn 5 is
                ' freed. When pawn 6 later moves one cell, the whole stack follows and the old
                ' cells' tags are cleared.
                PlayToACapture(F)
                Assert.Equal(F.pb_E4, Pawns(5).MyCurrentLocation)
                Assert.True(Pawns(5).Captured)
                Assert.Same(Art.pb_green_captured.Image, F.pb_E4.Image)
                Play(5, F.pb_green_home2, F.pb_E5)
                Assert.Equal(F.pb_E6, Pawns(0).MyCurrentLocation)
                Assert.True(Pawns(0).Captured)
                Assert.False(Pawns(5).Captured)
                Assert.Same(Art.pb_green.Image, F.pb_E4.Image)
                Assert.Contains("Player2 liberates a Compatriot.", LogText(F))
                Play(1, F.pb_red_home2, F.pb_I5)
                Play(1, F.pb_E5, F.pb_F5)
                Assert.Equal(F.pb_F5, Pawns(6).MyCurrentLocation)
                Assert.Equal(F.pb_F4, Pawns(5).MyCurrentLocation)
                Assert.Equal(F.pb_F6, Pawns(0).MyCurrentLocation)
                Assert.Equal("pb_red_home1", F.pb_F6.Tag)
                Assert.Equal("", F.pb_E6.Tag)
                Assert.Equal("", F.pb_E4.Tag)
            End Sub)
    End Sub

    <Fact>
    Public Sub APawnPastTheCorridorGoesHomeAndTheOpponentsItCarriedLeaveTheGame()
        Run(Sub(F)
                SetUpNewGame()
                ' Red pawn 0 is dropped on pb_green_home3, beyond the last cell, yet it ends on
                ' its own home cell. The green pawn it carried goes to WasteBin, and the green
                ' pawn on pb_green_home3 keeps its place.
                PlayToACapture(F)
                Play(1, F.pb_green_home2, F.pb_A5)
                Play(5, F.pb_E5, F.pb_green_home3)
                Assert.Equal(F.pb_red_home1, Pawns(0).MyCurrentLocation)
                Assert.Equal("pb_red_home1", F.pb_red_home1.Tag)
                Assert.Equal(F.WasteBin, Pawns(5).MyCurrentLocation)
                Assert.Equal("", F.pb_E4.Tag)
                Assert.Equal("", F.pb_E5.Tag)
                Assert.Equal("pb_green_home3", F.pb_green_home3.Tag)
                Assert.Contains("Player1 removes a Green Piece from the Game.", LogText(F))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheLastCaptureEndsTheGameWithTheCrownForTheWinner()
        Run(Sub(F)
                SetUpNewGame()
                ' Removing green pawns 6 to 9 leaves pawn 5 as green's last pawn, so the capture
                ' ends the game with a message box, the crown and the Idle stage.
                For x = 6 To 9
                    Pawns(x).MyCurrentLocation = F.WasteBin
                    Pawns(x).Captured = True
                Next
                Dim Texts = ""
                OnDialog(AddressOf IsMessageBox, Sub(d) Texts = Answer(d, "OK"), Sub() PlayToACapture(F))
                Assert.Contains("Game over, Player1 wins the Game.", Texts)
                Assert.True(F.crown.Visible)
                Assert.Equal("Idle", GameStage)
                Assert.Contains("Player1 has won the Game.", LogText(F))
            End Sub)
    End Sub

    <Fact>
    Public Sub ARightClickShowsTheCellsDetails()
        Run(Sub(F)
                Dim Texts = ""
                ' A right-click works without a running game and reports the cell's name, the pawn
                ' index (6 for pb_green_home2) and its colour.
                OnDialog(AddressOf IsMessageBox, Sub(d) Texts = Answer(d, "OK"),
                         Sub() DoBoardMouseDown(F.pb_green_home2, New MouseEventArgs(MouseButtons.Right, 1, 10, 10, 0)))
                Assert.Contains("Location Clicked :pb_green_home2", Texts)
                Assert.Contains("My Array Index :6", Texts)
                Assert.Contains("Colour :Green", Texts)
            End Sub)
    End Sub
End Class
