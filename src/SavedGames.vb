''' <summary>
''' The saved games in Puluc.db, shared by SaveGame, Restoregame and RemoveSaveGames.
''' </summary>
Module SavedGames
    ''' <summary>
    ''' Opens Connect and creates the saved-game tables when they are missing.
    ''' </summary>
    Public Sub OpenSaveGamesDb()
        ' Opens the shared connection only when it is not already open, so every entry point can
        ' call this first without reopening a live connection.
        If Connect.State <> ConnectionState.Open Then Connect.Open()
        ' All three statements run as one batch, and on an existing database they change nothing.
        ' Pawn and player rows are linked to SAVEGAMES only through SAVEGAME_ID, so
        ' RemoveSavedGame has to delete them itself.
        Using Cmd = NewCommand("CREATE TABLE IF NOT EXISTS SAVEGAMES (ID INTEGER PRIMARY KEY AUTOINCREMENT, GAMESTAGE TEXT, CURRENT_PLAYER INTEGER, TXT_INFO TEXT, STICK1 INTEGER, STICK2 INTEGER, STICK3 INTEGER, STICK4 INTEGER, DESCRIPTION TEXT, BTN_CAST_ENABLED INTEGER);" &
                               "CREATE TABLE IF NOT EXISTS SAVEGAME_PAWNS (SAVEGAME_ID INTEGER, PAWN_INX INTEGER, LOCATION TEXT, CAPTURED INTEGER);" &
                               "CREATE TABLE IF NOT EXISTS SAVEGAME_PLAYERS (SAVEGAME_ID INTEGER, PLAYER_INX INTEGER, ALIAS TEXT, TYPE_OF_PLAYER TEXT, COLOR TEXT);")
            Cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' The values are bound in order as @p0, @p1, ...
    ''' </summary>
    Function NewCommand(ByVal Sql As String, ByVal ParamArray Values() As Object) As SQLite.SQLiteCommand
        ' The command uses the module-level Connect, and the caller owns and disposes it; every
        ' caller here wraps it in Using.
        Dim Cmd As New SQLite.SQLiteCommand(Sql, Connect)
        ' Parameter names come from the argument position. For Values = {Id, 3}, @p0 is Id and @p1
        ' is 3. The SQL may use a name more than once, as RemoveSavedGame does with @p0.
        For x = 0 To Values.Length - 1
            Cmd.Parameters.AddWithValue("@p" & x, Values(x))
        Next
        Return Cmd
    End Function

    ''' <summary>
    ''' Writes one SAVEGAMES row, then one pawn row for each Pawns element and one player row for
    ''' each PlayerSequence element, all keyed by the new row's ID.
    ''' </summary>
    Public Sub SaveCurrentGame(ByVal Description As String)
        OpenSaveGamesDb()
        Dim Id As Long
        ' While this dialog is modal, Mono reports btn_cast.Enabled as False with the main form. The cast
        ' button is enabled exactly when no selection is pending, as btn_cast_MouseEnter shows it.
        Dim CastEnabled As Boolean = Not Waiting4Selection
        ' The INSERT and SELECT last_insert_rowid() run as one command, so ExecuteScalar returns
        ' the AUTOINCREMENT ID just given to this row. The sticks are stored as their numeric Tag,
        ' and CastEnabled becomes an integer column.
        Using Cmd = NewCommand("INSERT INTO SAVEGAMES (GAMESTAGE, CURRENT_PLAYER, TXT_INFO, STICK1, STICK2, STICK3, STICK4, DESCRIPTION, BTN_CAST_ENABLED) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8); SELECT last_insert_rowid();",
                               GameStage, CurrentPlayer, MainFrm.txt_info.Text, CInt(MainFrm.stick1.Tag), CInt(MainFrm.stick2.Tag), CInt(MainFrm.stick3.Tag), CInt(MainFrm.stick4.Tag), Description, CastEnabled)
            Id = Cmd.ExecuteScalar()
        End Using
        ' PAWN_INX is the array position that RestoreSavedGame indexes Pawns with. The location is
        ' stored as a control name so it can be looked up in MainFrm.Controls again.
        For x = 0 To Pawns.Length - 1
            Using Cmd = NewCommand("INSERT INTO SAVEGAME_PAWNS (SAVEGAME_ID, PAWN_INX, LOCATION, CAPTURED) VALUES (@p0, @p1, @p2, @p3)", Id, x, Pawns(x).MyCurrentLocation.Name, Pawns(x).Captured)
                Cmd.ExecuteNonQuery()
            End Using
        Next
        For x = 0 To PlayerSequence.Length - 1
            Using Cmd = NewCommand("INSERT INTO SAVEGAME_PLAYERS (SAVEGAME_ID, PLAYER_INX, ALIAS, TYPE_OF_PLAYER, COLOR) VALUES (@p0, @p1, @p2, @p3, @p4)", Id, x, PlayerSequence(x).myAlias, PlayerSequence(x).myTypeOfPlayer, PlayerSequence(x).myColor)
                Cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub

    ''' <summary>
    ''' Reads the saved games into SaveGameArray and lists their descriptions in Lst.
    ''' </summary>
    Public Sub ListSavedGames(ByVal Lst As ListBox)
        OpenSaveGamesDb()
        Dim Found As New List(Of SavegamesRecord)
        ' ORDER BY ID keeps oldest-first order, so list row i matches SaveGameArray(i), which both
        ' dialogs rely on when they pass SelectedIndex.
        Using Cmd = NewCommand("SELECT ID, GAMESTAGE, CURRENT_PLAYER, TXT_INFO, STICK1, STICK2, STICK3, STICK4, DESCRIPTION, BTN_CAST_ENABLED FROM SAVEGAMES ORDER BY ID"), Rdr = Cmd.ExecuteReader()
            While Rdr.Read()
                Dim Rec As SavegamesRecord
                Rec.ID = Rdr.GetInt32(0)
                Rec.GAMESTAGE = Rdr.GetString(1)
                Rec.CURRENT_PLAYER = Rdr.GetInt32(2)
                Rec.TXT_INFO = Rdr.GetString(3)
                Rec.Stick1 = Rdr.GetInt32(4)
                Rec.Stick2 = Rdr.GetInt32(5)
                Rec.Stick3 = Rdr.GetInt32(6)
                Rec.Stick4 = Rdr.GetInt32(7)
                Rec.DESCRIPTION = Rdr.GetString(8)
                ' Reads back the integer written from CastEnabled as a Boolean.
                Rec.BTN_CAST_ENABLED = Rdr.GetBoolean(9)
                Found.Add(Rec)
            End While
        End Using
        ' The array is replaced wholesale and the ListBox is rebuilt from it, which keeps the two
        ' aligned index for index.
        SaveGameArray = Found.ToArray()
        Lst.Items.Clear()
        For Each Rec In SaveGameArray
            Lst.Items.Add(Rec.DESCRIPTION)
        Next
    End Sub

    ''' <summary>
    ''' Puts the board, the players and the sticks back as SaveCurrentGame stored them. A game saved
    ''' between a throw and its move gets that move again for the same score.
    ''' </summary>
    Public Sub RestoreSavedGame(ByVal Rec As SavegamesRecord)
        ' The connection is not opened here; the Restoregame dialog has already called
        ' ListSavedGames, which opens it.
        ResetBoard()
        Using Cmd = NewCommand("SELECT PLAYER_INX, ALIAS, TYPE_OF_PLAYER, COLOR FROM SAVEGAME_PLAYERS WHERE SAVEGAME_ID = @p0", Rec.ID), Rdr = Cmd.ExecuteReader()
            While Rdr.Read()
                ' PLAYER_INX indexes PlayerSequence directly, so it must lie within that array.
                PlayerSequence(Rdr.GetInt32(0)).myAlias = Rdr.GetString(1)
                PlayerSequence(Rdr.GetInt32(0)).myTypeOfPlayer = Rdr.GetString(2)
                PlayerSequence(Rdr.GetInt32(0)).myColor = Rdr.GetString(3)
            End While
        End Using
        Using Cmd = NewCommand("SELECT PAWN_INX, LOCATION, CAPTURED FROM SAVEGAME_PAWNS WHERE SAVEGAME_ID = @p0", Rec.ID), Rdr = Cmd.ExecuteReader()
            While Rdr.Read()
                Dim x = Rdr.GetInt32(0)
                ' The pawn's home cell is emptied first. If the saved location is that same home
                ' cell, the lines below restore its tag and image. For example, pawn 0 saved on
                ' pb_red_home1 gets Tag "pb_red_home1" and the red image back.
                Pawns(x).MyBaseLocation.Image = Nothing
                Pawns(x).MyBaseLocation.Tag = ""
                Pawns(x).MyCurrentLocation = MainFrm.Controls(Rdr.GetString(1))
                Pawns(x).Captured = Rdr.GetBoolean(2)
                If Pawns(x).MyCurrentLocation IsNot MainFrm.WasteBin Then
                    ' A cell's Tag holds the name of the home cell of the pawn standing on it;
                    ' this is how other code identifies a cell's occupant.
                    Pawns(x).MyCurrentLocation.Tag = Pawns(x).MyBaseLocation.Name
                    ' The key joins the colour with the Boolean's text: "Green" & True gives
                    ' "GreenTrue", which selects the captured green image. Any other combination
                    ' matches no case.
                    Select Case Pawns(x).MyColor & Pawns(x).Captured
                        Case "RedFalse" : Pawns(x).MyCurrentLocation.Image = graphics.pb_red.Image
                        Case "RedTrue" : Pawns(x).MyCurrentLocation.Image = graphics.pb_red_captured.Image
                        Case "GreenFalse" : Pawns(x).MyCurrentLocation.Image = graphics.pb_green.Image
                        Case "GreenTrue" : Pawns(x).MyCurrentLocation.Image = graphics.pb_green_captured.Image
                    End Select
                End If
            End While
        End Using
        CurrentPlayer = Rec.CURRENT_PLAYER
        Dim Sticks() As PictureBox = {MainFrm.stick1, MainFrm.stick2, MainFrm.stick3, MainFrm.stick4}
        Dim Values() As Integer = {Rec.Stick1, Rec.Stick2, Rec.Stick3, Rec.Stick4}
        For s = 0 To 3
            Sticks(s).Tag = Values(s).ToString
            ' A stick with value 1 shows its back; any other value shows its front.
            Sticks(s).Image = If(Values(s) = 1, graphics.stick_back.Image, graphics.stick_front.Image)
        Next
        Info(Rec.TXT_INFO)
        GameStage = Rec.GAMESTAGE
        MainFrm.btn_cast.Enabled = Rec.BTN_CAST_ENABLED
        MainFrm.btn_cast.Image = If(Rec.BTN_CAST_ENABLED, graphics.pb_cast_enabled.Image, graphics.pb_cast_disabled.Image)
        MainFrm.pctCurrPlayer.Image = If(PlayerSequence(CurrentPlayer).myColor = "Red", graphics.pb_red65.Image, graphics.pb_green65.Image)
        ' A game saved while a move was pending has the cast button disabled. The score is rebuilt
        ' from the sticks as the count of 1s, with zero counting as 5. For example, sticks 1,1,0,0
        ' give ProcessThrow(2), and 0,0,0,0 give ProcessThrow(5).
        If GameStage = "Running" And Not Rec.BTN_CAST_ENABLED Then
            Dim Score As Integer = Values.Sum()
            ProcessThrow(If(Score = 0, 5, Score))
        End If
    End Sub

    ''' <summary>
    ''' Deletes the saved game with all of its rows.
    ''' </summary>
    Public Sub RemoveSavedGame(ByVal Rec As SavegamesRecord)
        OpenSaveGamesDb()
        ' Pawn and player rows go before the SAVEGAMES row, all bound to the same @p0, and rows of
        ' other saves are left untouched.
        Using Cmd = NewCommand("DELETE FROM SAVEGAME_PAWNS WHERE SAVEGAME_ID = @p0; DELETE FROM SAVEGAME_PLAYERS WHERE SAVEGAME_ID = @p0; DELETE FROM SAVEGAMES WHERE ID = @p0", Rec.ID)
            Cmd.ExecuteNonQuery()
        End Using
    End Sub
End Module
