''' <summary>
''' Round-trip tests of saved games against a fresh database. Menu items open the SaveGame,
''' Restoregame and RemoveSaveGames dialogs, and the stored rows are checked with Scalar queries.
''' The tests check what is written, that only running games can be saved, that a restore brings
''' back the board and the pending move, and that removing one save leaves another whole.
''' </summary>
Public Class SavedGameTests
    Private Shared Sub SaveAs(F As MainFrm, Description As String)
        OnDialog(Function(d) TypeOf d Is SaveGame,
                 Sub(d)
                     DirectCast(d, SaveGame).txt_description.Text = Description
                     DirectCast(d, SaveGame).btn_ok.PerformClick()
                 End Sub,
                 Sub() F.ToolStripMenuItem4.PerformClick())
    End Sub

    ''' <summary>
    ''' Inx follows the dialog's list, which is in save order, so 0 is the oldest save.
    ''' </summary>
    Private Shared Sub RestoreFromList(F As MainFrm, Inx As Integer)
        OnDialog(Function(d) TypeOf d Is Restoregame,
                 Sub(d)
                     DirectCast(d, Restoregame).lst_savegames.SelectedIndex = Inx
                     DirectCast(d, Restoregame).btn_ok.PerformClick()
                 End Sub,
                 Sub() F.ToolStripMenuItem5.PerformClick())
    End Sub

    <Fact>
    Public Sub SavingWritesTheBoardAsItStands()
        ' NewDb runs before each test so the tables start empty and list indexes are predictable.
        NewDb()
        Run(Sub(F)
                SetUpNewGame()
                PlayToACapture(F)
                SaveAs(F, "after the capture")
                Dim Id = Scalar("SELECT ID FROM SAVEGAMES WHERE DESCRIPTION = @p0", "after the capture")
                Assert.Equal("Running", Scalar("SELECT GAMESTAGE FROM SAVEGAMES WHERE ID = @p0", Id))
                ' SQLite integers come back as Int64, hence 1L.
                Assert.Equal(1L, Scalar("SELECT CURRENT_PLAYER FROM SAVEGAMES WHERE ID = @p0", Id))
                Assert.Equal("pb_E5", Scalar("SELECT LOCATION FROM SAVEGAME_PAWNS WHERE SAVEGAME_ID = @p0 AND PAWN_INX = 0", Id))
                Assert.Equal("pb_E4", Scalar("SELECT LOCATION FROM SAVEGAME_PAWNS WHERE SAVEGAME_ID = @p0 AND PAWN_INX = 5", Id))
                Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM SAVEGAME_PAWNS WHERE SAVEGAME_ID = @p0 AND CAPTURED = 1", Id))
                Assert.Equal("Green", Scalar("SELECT COLOR FROM SAVEGAME_PLAYERS WHERE SAVEGAME_ID = @p0 AND PLAYER_INX = 1", Id))
            End Sub)
    End Sub

    <Fact>
    Public Sub SavingRefusesAGameThatDoesNotRun()
        NewDb()
        Run(Sub(F)
                Dim Texts = ""
                ' With the stage still Idle, the save menu refuses with a message box.
                OnDialog(AddressOf IsMessageBox, Sub(d) Texts = Answer(d, "OK"), Sub() F.ToolStripMenuItem4.PerformClick())
                Assert.Contains("One can only save running Games.", Texts)
            End Sub)
    End Sub

    <Fact>
    Public Sub RestoringPutsTheSavedGameBackAndPlayGoesOnFromThere()
        NewDb()
        Run(Sub(F)
                SetUpNewGame()
                PlayToACapture(F)
                SaveAs(F, "saved")
                ' Two moves after the save change the board; the restore must undo both, and the
                ' message box raised on the way is answered Yes.
                Play(3, F.pb_green_home2, F.pb_C5)
                Play(1, F.pb_E5, F.pb_D5)
                OnDialog(AddressOf IsMessageBox, Sub(d) Answer(d, "Yes"), Sub() RestoreFromList(F, 0))
                Assert.Equal(F.pb_E5, Pawns(0).MyCurrentLocation)
                Assert.Equal(F.pb_E4, Pawns(5).MyCurrentLocation)
                Assert.True(Pawns(5).Captured)
                Assert.Equal(F.pb_green_home2, Pawns(6).MyCurrentLocation)
                ' Cells filled since the save are cleared to an empty Tag and the placeholder
                ' image, and pb_red_home1 stays empty because pawn 0 is on E5.
                Assert.Equal("pb_red_home1", F.pb_E5.Tag)
                Assert.Equal("pb_green_home1", F.pb_E4.Tag)
                Assert.Equal("", F.pb_C5.Tag)
                Assert.Equal("", F.pb_D5.Tag)
                Assert.Equal("pb_green_home2", F.pb_green_home2.Tag)
                Assert.Same(Art.pb_green_captured.Image, F.pb_E4.Image)
                Assert.Same(Art.pb_red.Image, F.pb_E5.Image)
                Assert.Same(Art.pb_placeholder.Image, F.pb_D5.Image)
                Assert.Null(F.pb_red_home1.Image)
                Assert.Equal(1, CurrentPlayer)
                ' The save was made after a finished move, so casting is enabled again and play
                ' goes on with green's throw.
                Assert.True(F.btn_cast.Enabled)
                Play(3, F.pb_green_home2, F.pb_C5)
                Assert.Equal(F.pb_C5, Pawns(6).MyCurrentLocation)
            End Sub)
    End Sub

    <Fact>
    Public Sub AGameSavedBetweenThrowAndMoveComesBackWithThatMoveOpen()
        NewDb()
        Run(Sub(F)
                SetUpNewGame()
                ' The sticks are set to 1,1,0,0 to match the throw of 2, so the restore rebuilds a
                ' score of 2 from them and opens the same move again.
                F.stick1.Tag = "1" : F.stick2.Tag = "1" : F.stick3.Tag = "0" : F.stick4.Tag = "0"
                ProcessThrow(2)
                SaveAs(F, "thrown")
                DoBoardDragDrop(F.pb_H5, Nothing, F.pb_red_home1, F.pb_H5)
                OnDialog(AddressOf IsMessageBox, Sub(d) Answer(d, "Yes"), Sub() RestoreFromList(F, 0))
                Assert.Equal(0, CurrentPlayer)
                Assert.True(Waiting4Selection)
                Assert.Same(Art.stick_back.Image, F.stick2.Image)
                Assert.Same(Art.stick_front.Image, F.stick3.Image)
                Assert.Equal(F.pb_H5, Pawns(0).Destination)
            End Sub)
    End Sub

    <Fact>
    Public Sub RemovingASavedGameLeavesTheOtherWhole()
        NewDb()
        Run(Sub(F)
                SetUpNewGame()
                ' Two saves of the same position give two sets of rows: 10 pawn rows and 2 player
                ' rows each.
                SaveAs(F, "first")
                SaveAs(F, "second")
                Dim Listed As String() = Nothing
                OnDialog(Function(d) TypeOf d Is RemoveSaveGames,
                         Sub(d)
                             Dim R = DirectCast(d, RemoveSaveGames)
                             R.lst_savegames.SelectedIndex = 0
                             R.btn_remove.PerformClick()
                             ' The list is read before closing, after btn_remove has re-listed
                             ' what remains.
                             Listed = R.lst_savegames.Items.Cast(Of String).ToArray()
                             R.btn_close.PerformClick()
                         End Sub,
                         Sub() F.ToolStripMenuItem6.PerformClick())
                Assert.Equal({"second"}, Listed)
                Dim Id = Scalar("SELECT ID FROM SAVEGAMES WHERE DESCRIPTION = @p0", "second")
                Assert.Equal(10L, Scalar("SELECT COUNT(*) FROM SAVEGAME_PAWNS WHERE SAVEGAME_ID = @p0", Id))
                Assert.Equal(2L, Scalar("SELECT COUNT(*) FROM SAVEGAME_PLAYERS WHERE SAVEGAME_ID = @p0", Id))
                ' The total of 10 pawn rows shows that the first save's pawn rows were deleted as
                ' well.
                Assert.Equal(10L, Scalar("SELECT COUNT(*) FROM SAVEGAME_PAWNS"))
            End Sub)
    End Sub
End Class
