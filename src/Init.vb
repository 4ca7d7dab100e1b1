''' <summary>
''' Holds the shared game state for a two-player board game played on PictureBox cells of MainFrm,
''' along with the routines that reset and query that state. A cell's Tag is its occupancy marker:
''' an empty Tag means the cell is free, and a home cell holding its pawn carries its own name as
''' Tag. InitPawns fills the Pawns table, and ResetBoard clears every "pb_" cell before putting back
''' the corridor markers and the home pawns. SetUpNewGame builds on ResetBoard and then hands the
''' first turn to player 0. GetPawnInx, GetFreeRedcell and GetFreeGreenCell read the Tags and the
''' Pawns table to find pawns and free cells.
''' </summary>
Module Init
    ''' <summary>
    ''' One entry per pawn, kept in the Pawns array; its PictureBox fields point at form cells
    ''' rather than copies of them.
    ''' </summary>
    Public Structure PawnRecord
        Dim MyCurrentLocation As PictureBox     ' location van de Pawn; object verplaatsen met behulp van PB.location = PB2.location
        Dim MyBaseLocation As PictureBox        ' home position waar de Pawn uit komt van het bord; deze is nodig in geval van "terug sturen naar home"
        Dim MyColor As String                   ' al of niet te gebruiken; Pb.Tag, bevat het handhaven van het al of niet van toepassing zijn van een Pawn van uitmaken
        Dim CanMove As Boolean                  ' kan door Pawn verplaatst worden
        Dim Destination As PictureBox           ' zet hier de doel PB tijdens de betreffende herijking.
        Dim PawnOnDestinationInx As Integer     ' indien on het bord op destination geplaats, de overmand, dan de index van de verwijderde Pawn
        Dim Captured As Boolean                 ' = true, als pawn eruit is om naar home te gaan voor verdere actie
    End Structure 'pawnrecord
    ''' <summary>
    ''' InitPawns puts the red pawns at indexes 0 to 4 and the green pawns at 5 to 9, each starting
    ''' on its own home cell.
    ''' </summary>
    Public Pawns(9) As PawnRecord               ' hierin zitten de 10 Pawns, 5 rood en 5 groen

    ''' <summary>
    ''' Entry 0 always moves first, because ResetBoard sets CurrentPlayer back to 0.
    ''' </summary>
    Public PlayerSequence(1) As PlayerSequenceRecord
    Public Structure PlayerSequenceRecord
        Dim myAlias As String
        Dim myTypeOfPlayer As String
        Dim myColor As String
        Dim InitScore As Integer
    End Structure 'playersequencerecord
    Public CurrentPlayer As Integer = 0
    ''' <summary>
    ''' Set to "Running" by SetUpNewGame; "Idle" until a game has been set up.
    ''' </summary>
    Public GameStage As String = "Idle"
    Public MouseIsDown As Boolean
    ''' <summary>
    ''' Starts with a single slot at index 0.
    ''' </summary>
    Public SaveGameArray(0) As SavegamesRecord
    Public UserBreaksOffGame As Boolean

    Public Structure SavegamesRecord
        Dim ID As Integer
        Dim GAMESTAGE As String
        Dim CURRENT_PLAYER As Integer
        Dim TXT_INFO As String
        Dim Stick1 As Integer
        Dim Stick2 As Integer
        Dim Stick3 As Integer
        Dim Stick4 As Integer
        Dim DESCRIPTION As String
        Dim BTN_CAST_ENABLED As Boolean
    End Structure

    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until an array is assigned to it.
    ''' </summary>
    Public PossibleMoves() As PossibleMovesRecord
    Public Structure PossibleMovesRecord
        Dim PawnID As Integer
        Dim Source As PictureBox
        Dim Destination As PictureBox
        Dim PawnOnDestinatonInx As Integer ' Pawn that is on the Cell where PawnID wants to go, index pawns
        Dim Profit As Integer
    End Structure
    Public CancelWasPressed As Boolean = False
    Public DiceClickBeingProcessed = False
    Public Waiting4Selection As Boolean = False

    Public Const HumanOpponent As String = "Human Opponent"
    Public Const ComputerOpponent As String = "Computer Opponent"
    ''' <summary>
    ''' Written by GetPawnInx as a side result: the colour of the pawn found on the searched cell,
    ''' or "none" when no pawn is there.
    ''' </summary>
    Public CellPopulationColor As String = ""
    Public MaxLogrecords2Store = 200
    Public LogDir As String = ""
    Public DebugLogFile As String = ""
    ''' <summary>
    ''' While True, GetPawnInx writes its caught errors to the log.
    ''' </summary>
    Public Debugrun As Boolean = True

    ''' <summary>
    ''' The relative data source is resolved against the process's current directory; the connection
    ''' is only created here, not opened.
    ''' </summary>
    Public Connect As New SQLite.SQLiteConnection("Data Source=Puluc.db;version=3;")
    ''' <summary>
    ''' Starts a fresh game: resets the board, clears the log list, shows the colour of the current
    ''' player and asks for the sticks to be cast.
    ''' </summary>
    Public Sub SetUpNewGame()
        ResetBoard()
        MainFrm.lst_log.Items.Clear()
        ' ResetBoard has just set CurrentPlayer to 0, so this shows player 0's colour. A colour
        ' other than "Red" or "Green" leaves the previous image in place.
        Select Case PlayerSequence(CurrentPlayer).myColor
            Case "Red"
                MainFrm.pctCurrPlayer.Image = graphics.pb_red65.Image
            Case "Green"
                MainFrm.pctCurrPlayer.Image = graphics.pb_green65.Image
        End Select
        Info("Game on" & vbCrLf &
             PlayerSequence(CurrentPlayer).myAlias & " please cast the Sticks.")

        UserBreaksOffGame = False
        MainFrm.btn_cast.Enabled = True
        MainFrm.btn_cast.Image = graphics.pb_cast_enabled.Image
        ' The cast button is enabled before the computer check below, so a computer player's
        ' simulated click finds it ready.
        GameStage = "Running"
        MainFrm.pctCurrPlayer.Select()
        ' For a computer player the first cast is started at once by calling the click handler
        ' directly, with no sender or event arguments.
        If PlayerSequence(CurrentPlayer).myTypeOfPlayer = ComputerOpponent Then
            MainFrm.btn_cast_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Returns the first free cell in column Letter, searching rows 6 to 9 in that order, or
    ''' Nothing when all four hold a Tag. For example, with Letter "C", if pb_C6 is occupied and
    ''' pb_C7 has an empty Tag, pb_C7 is returned.
    ''' </summary>
    Public Function GetFreeRedcell(ByVal Letter As String) As PictureBox
        Dim Pb As PictureBox = Nothing
        Dim Pc As PictureBox = Nothing

        For x = 6 To 9
            Pc = TryCast(MainFrm.Controls("pb_" & Letter & x.ToString), PictureBox)
            ' Names that do not resolve to a PictureBox are skipped rather than treated as free.
            If Pc IsNot Nothing AndAlso Pc.Tag = "" Then
                Pb = Pc
                Exit For
            Else
                Continue For
            End If
        Next
        Return Pb
    End Function

    ''' <summary>
    ''' Mirror of GetFreeRedcell for the green side: it searches rows 4 down to 1, so the row
    ''' nearest the middle is tried first, and it returns Nothing when none is free.
    ''' </summary>
    Public Function GetFreeGreenCell(ByVal Letter As String) As PictureBox
        Dim Pb As PictureBox = Nothing
        Dim Pc As PictureBox = Nothing

        For x = 4 To 1 Step -1
            Pc = TryCast(MainFrm.Controls("pb_" & Letter & x.ToString), PictureBox)
            If Pc IsNot Nothing AndAlso Pc.Tag = "" Then
                Pb = Pc
                Exit For
            Else
                Continue For
            End If
        Next
        Return Pb
    End Function


    ''' <summary>
    ''' Counts the pawns of colour Kleur whose Captured flag is set. For example, with two red pawns
    ''' captured, "Red" gives 2. A colour that no pawn has gives 0.
    ''' </summary>
    Public Function AantalCaptured(ByVal Kleur As String) As Integer
        Dim total As Integer = 0
        For Each P In Pawns
            If P.MyColor = Kleur And P.Captured Then total = total + 1
        Next
        Return total
    End Function

    ''' <summary>
    ''' Sets both seats to human opponents, with Player1 playing red in seat 0 and Player2 playing
    ''' green in seat 1.
    ''' </summary>
    Public Sub Initplayers()
        PlayerSequence(0).myAlias = "Player1"
        PlayerSequence(0).myTypeOfPlayer = HumanOpponent
        PlayerSequence(0).myColor = "Red"
        PlayerSequence(0).InitScore = 0
        PlayerSequence(1).myAlias = "Player2"
        PlayerSequence(1).myTypeOfPlayer = HumanOpponent
        PlayerSequence(1).myColor = "Green"
        PlayerSequence(1).InitScore = 0
    End Sub

    ''' <summary>
    ''' Puts every pawn back on its home cell, clears its Captured flag and marks the home cell as
    ''' occupied by giving it its own name as Tag.
    ''' </summary>
    Public Sub InitPawns()
        Pawns(0).MyBaseLocation = MainFrm.pb_red_home1
        Pawns(0).MyCurrentLocation = MainFrm.pb_red_home1
        Pawns(0).MyCurrentLocation.Tag = Pawns(0).MyBaseLocation.Name
        Pawns(0).MyColor = "Red"
        Pawns(0).Captured = False

        Pawns(1).MyBaseLocation = MainFrm.pb_red_home2
        Pawns(1).MyCurrentLocation = MainFrm.pb_red_home2
        Pawns(1).MyCurrentLocation.Tag = Pawns(1).MyBaseLocation.Name
        Pawns(1).MyColor = "Red"
        Pawns(1).Captured = False

        Pawns(2).MyBaseLocation = MainFrm.pb_red_home3
        Pawns(2).MyCurrentLocation = MainFrm.pb_red_home3
        Pawns(2).MyCurrentLocation.Tag = Pawns(2).MyBaseLocation.Name
        Pawns(2).MyColor = "Red"
        Pawns(2).Captured = False

        Pawns(3).MyBaseLocation = MainFrm.pb_red_home4
        Pawns(3).MyCurrentLocation = MainFrm.pb_red_home4
        Pawns(3).MyCurrentLocation.Tag = Pawns(3).MyBaseLocation.Name
        Pawns(3).MyColor = "Red"
        Pawns(3).Captured = False

        Pawns(4).MyBaseLocation = MainFrm.pb_red_home5
        Pawns(4).MyCurrentLocation = MainFrm.pb_red_home5
        Pawns(4).MyCurrentLocation.Tag = Pawns(4).MyBaseLocation.Name
        Pawns(4).MyColor = "Red"
        Pawns(4).Captured = False


        Pawns(5).MyBaseLocation = MainFrm.pb_green_home1
        Pawns(5).MyCurrentLocation = MainFrm.pb_green_home1
        Pawns(5).MyCurrentLocation.Tag = Pawns(5).MyBaseLocation.Name
        Pawns(5).MyColor = "Green"
        Pawns(5).Captured = False

        Pawns(6).MyBaseLocation = MainFrm.pb_green_home2
        Pawns(6).MyCurrentLocation = MainFrm.pb_green_home2
        Pawns(6).MyCurrentLocation.Tag = Pawns(6).MyBaseLocation.Name
        Pawns(6).MyColor = "Green"
        Pawns(6).Captured = False

        Pawns(7).MyBaseLocation = MainFrm.pb_green_home3
        Pawns(7).MyCurrentLocation = MainFrm.pb_green_home3
        Pawns(7).MyCurrentLocation.Tag = Pawns(7).MyBaseLocation.Name
        Pawns(7).MyColor = "Green"
        Pawns(7).Captured = False

        Pawns(8).MyBaseLocation = MainFrm.pb_green_home4
        Pawns(8).MyCurrentLocation = MainFrm.pb_green_home4
        Pawns(8).MyCurrentLocation.Tag = Pawns(8).MyBaseLocation.Name
        Pawns(8).MyColor = "Green"
        Pawns(8).Captured = False

        Pawns(9).MyBaseLocation = MainFrm.pb_green_home5
        Pawns(9).MyCurrentLocation = MainFrm.pb_green_home5
        Pawns(9).MyCurrentLocation.Tag = Pawns(9).MyBaseLocation.Name
        Pawns(9).MyColor = "Green"
        Pawns(9).Captured = False
    End Sub

    ''' <summary>
    ''' Puts the placeholder image back on the nine corridor cells pb_A5 to pb_I5. Each of these
    ''' controls must exist on MainFrm, or the image assignment fails on Nothing.
    ''' </summary>
    Public Sub RestoreCorridorMarkers()
        For A = 65 To 73 ' codes voor A .. I
            Dim Pb As PictureBox = TryCast(MainFrm.Controls("pb_" & Chr(A) & "5"), PictureBox)
            Pb.Image = graphics.pb_placeholder.Image
        Next
    End Sub

    ''' <summary>
    ''' Returns the board to its starting layout. The order of the steps matters, because the
    ''' clearing loop also wipes the home cells' Tags that InitPawns has just set.
    ''' </summary>
    Public Sub ResetBoard()
        MainFrm.crown.Visible = False
        MainFrm.crown.SendToBack()
        CurrentPlayer = 0
        InitPawns()
        Waiting4Selection = False
        DiceClickBeingProcessed = False
        ' Every cell whose name starts with "pb_" is emptied, including the home cells, and this
        ' step erases the corridor images too.
        For Each C As PictureBox In MainFrm.Controls.OfType(Of PictureBox)()
            If Strings.Left(C.Name, 3) = "pb_" Then
                C.Image = Nothing
                C.Tag = ""
            End If
        Next
        RestoreCorridorMarkers()
        ' The pawn records are copies here, but MyBaseLocation refers to the form's control, so
        ' the image and Tag set below do reach the real cell.
        For Each Pawn As PawnRecord In Pawns
            Select Case Pawn.MyColor
                Case "Green"
                    Pawn.MyBaseLocation.Image = graphics.pb_green.Image
                Case "Red"
                    Pawn.MyBaseLocation.Image = graphics.pb_red.Image
            End Select
            ' Sets again the occupancy marker that the clearing loop removed.
            Pawn.MyBaseLocation.Tag = Pawn.MyBaseLocation.Name
        Next
    End Sub

    ''' <summary>
    ''' Finds which pawn currently stands on Pb by comparing control names. It returns that pawn's
    ''' index and sets CellPopulationColor, or returns -1 with "none" when no pawn is found.
    ''' </summary>
    Public Function GetPawnInx(ByRef Pb As PictureBox) As Integer
        GetPawnInx = -1
        Try
            CellPopulationColor = "none"
            For x = 0 To Pawns.Length - 1
                If Pawns(x).MyCurrentLocation.Name = Pb.Name Then
                    CellPopulationColor = Pawns(x).MyColor
                    GetPawnInx = x
                    ' The first match wins; a later pawn on the same cell is not reported.
                    Exit For
                End If
            Next
        Catch ex As Exception
            If Debugrun Then
                WriteLog("[GetPawnInx] error: " & ex.Message)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Writes to the log, as text, the source of seven event handlers for each "pb_" control. Each
    ''' handler forwards the control's mouse or drag event to the matching DoBoard routine. Nothing
    ''' is attached to any control at run time.
    ''' </summary>
    Public Sub GenerateVeldenDefinitie()
        For Each C As PictureBox In MainFrm.Controls.OfType(Of PictureBox)()
            If Strings.Left(C.Name, 3) = "pb_" Then
                WriteLog("Private sub " & C.Name & "_MouseUp(sender As Object, e As MouseEventArgs) Handles " & C.Name & ".MouseUp")
                WriteLog("DoBoardMouseUp(sender, e)")
                WriteLog("End Sub" & vbCrLf & vbCrLf)

                WriteLog("Private sub " & C.Name & "_DragEnter(sender As Object, e As DragEventArgs) Handles " & C.Name & ".DragEnter")
                WriteLog("Dim pb As PictureBox = sender")
                WriteLog("DoBoardDragEnter(sender, e, pb)")
                WriteLog("End Sub" & vbCrLf & vbCrLf)

                WriteLog("Private sub " & C.Name & "_DragDrop(sender As Object, e As DragEventArgs) Handles " & C.Name & ".DragDrop")
                WriteLog("Dim pb_source As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)")
                WriteLog("Dim pb_sender As PictureBox = sender")
                WriteLog("DoBoardDragDrop(sender, e, pb_source, pb_sender)")
                WriteLog("End Sub" & vbCrLf & vbCrLf)

                WriteLog("Private sub " & C.Name & "_MouseMove(sender As Object, e As MouseEventArgs) Handles " & C.Name & ".MouseMove")
                WriteLog("DoBoardMouseMove(sender, e)")
                WriteLog("End Sub" & vbCrLf & vbCrLf)

                WriteLog("Private sub " & C.Name & "_MouseDown(sender As Object, e As MouseEventArgs) Handles " & C.Name & ".MouseDown")
                WriteLog("DoBoardMouseDown(sender, e)")
                WriteLog("End Sub" & vbCrLf & vbCrLf)

                WriteLog("Private sub " & C.Name & "MouseLeave(sender As Object, e As EventArgs) Handles " & C.Name & ".MouseLeave")
                WriteLog("DoBoardMouseLeave(sender, e)")
                WriteLog("End Sub" & vbCrLf & vbCrLf)

                WriteLog("Private sub " & C.Name & "_DragLeave(sender As Object, e As EventArgs) Handles " & C.Name & ".DragLeave")
                ' In this handler the PictureBox comes from the control name itself rather than
                ' from the sender.
                WriteLog("Dim pb As PictureBox =" & C.Name)
                WriteLog("DoBoardDragLeave(sender, e, pb)")
                WriteLog("End Sub" & vbCrLf & vbCrLf)
            End If
        Next
    End Sub

End Module
