' Runs the turn logic and board interaction of a two-player race-and-capture game drawn as
' PictureBoxes on MainFrm. A throw enters through ProcessThrow, which resets every pawn's move
' data, lets GetPossibleMovesRed or GetPossibleMovesGreen fill the shared PossibleMoves array and
' sort it by profit, and then either waits for a human drag or lets a computer player take entry
' 0. The mouse handlers arm a drag only toward the chosen pawn's Destination. DoBoardDragDrop then
' applies the move in a fixed order: capture, animated move, freeing compatriots, shifting stacked
' column pieces or sweeping an inner city, and finally a win check or SwapPlayers. State is shared
' through module-level globals such as Pawns, PlayerSequence, CurrentPlayer, GameStage,
' MouseIsDown and Waiting4Selection, and the code keeps an occupied cell's Tag as the occupying
' pawn's base-location name and an empty cell's Tag as an empty string.
Option Explicit On

Imports System.IO
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Threading
Imports System.Windows.Forms.TextRenderer

Module MainMod
    ''' <summary>
    ''' Hides the focus frame once a drag leaves a board cell, so the frame does not stay on a cell
    ''' that is no longer the drop target.
    ''' </summary>
    Sub DoBoardDragLeave(ByRef sender As Object, ByRef e As System.EventArgs, ByRef pb As PictureBox)
        MainFrm.focus_kader.Visible = False
    End Sub

    ''' <summary>
    ''' A plain mouse leave hides the frame, but not while a press is armed, because the frame then
    ''' marks the selected pawn's destination and must stay visible while the drag begins.
    ''' </summary>
    Sub DoBoardMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not MouseIsDown Then
            MainFrm.focus_kader.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Handles a press on any board cell. The left button arms a drag for a movable pawn of the
    ''' current player, and the right button shows a diagnostic box with the cell and pawn state.
    ''' MouseIsDown, set here, is consumed by DoBoardMouseMove.
    ''' </summary>
    Sub DoBoardMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim IAmThisIndex As Integer = -1
        Dim mypb As PictureBox = sender
        Dim myFocusKader As PictureBox = MainFrm.focus_kader

        ' An empty Tag means an empty cell, so no pawn lookup is done; a tagged cell without a
        ' matching pawn is reported and the handler stops.
        If mypb.Tag = "" Then
            IAmThisIndex = -1
        Else
            IAmThisIndex = GetPawnInx(mypb)
            If IAmThisIndex = -1 Then
                MsgBox("Could not find Pawn Index for " & mypb.Tag)
                Exit Sub
            End If
        End If

        ' The left-button branch needs a pawn (index 0 or more) and a game that is not Idle.
        If e.Button = MouseButtons.Left And IAmThisIndex >= 0 Then
            If GameStage <> "Idle" Then
                ' Every drop target is cleared first, so only the one destination enabled below
                ' can accept the drop; if the pawn is not eligible, no cell accepts a drop at all.
                DisAllowDropOnAll()
                ' Three conditions must hold: the pawn has the colour of the player to move, the
                ' move search marked it CanMove, and Waiting4Selection is set, which ProcessThrow
                ' turns on after a throw and SwapPlayers turns off.
                If (Pawns(IAmThisIndex).MyColor = PlayerSequence(CurrentPlayer).myColor And Pawns(IAmThisIndex).CanMove = True) And Waiting4Selection Then
                    MouseIsDown = True
                    Pawns(IAmThisIndex).Destination.AllowDrop = True
                    ' The focus frame is reparented into the destination PictureBox at offset 0,0,
                    ' so it outlines the single legal target.
                    myFocusKader.Parent = Pawns(IAmThisIndex).Destination
                    myFocusKader.Top = 0
                    myFocusKader.Left = 0
                    myFocusKader.BringToFront()
                    myFocusKader.Visible = True
                End If
                ' Lets the frame repaint before the mouse moves and the drag starts.
                Application.DoEvents()
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim myMsg As String = ""
            ' For an empty cell only its name and drop flag mean anything, so the shorter report
            ' is shown.
            If IAmThisIndex = -1 Then   ' Empty Cell
                myMsg = "Empty Cell:" & vbCrLf
                myMsg = myMsg & "Location Clicked :" & mypb.Name & vbCrLf
                myMsg = myMsg & "Allow DragDrop : " & mypb.AllowDrop & vbCrLf
                MsgBox(myMsg, MsgBoxStyle.Information, "Game says")
            Else
                myMsg = "Cell:" & vbCrLf
                myMsg = myMsg & "Location Clicked :" & mypb.Name & vbCrLf
                myMsg = myMsg & "My Current Location :" & Pawns(IAmThisIndex).MyCurrentLocation.Name & vbCrLf
                myMsg = myMsg & "My Array Index :" & IAmThisIndex.ToString & vbCrLf
                myMsg = myMsg & "Colour :" & Pawns(IAmThisIndex).MyColor & vbCrLf
                myMsg = myMsg & "Allow DragDrop : " & mypb.AllowDrop & vbCrLf
                myMsg = myMsg & "Tag : " & mypb.Tag & vbCrLf
                myMsg = myMsg & "Can Move: " & Pawns(IAmThisIndex).CanMove & vbCrLf
                ' Destination is Nothing for pawns without a legal move, so its name is read only
                ' when it is set.
                If Pawns(IAmThisIndex).Destination IsNot Nothing Then myMsg = myMsg & "Destination : " & Pawns(IAmThisIndex).Destination.Name & vbCrLf Else myMsg = myMsg & "Destination : " & vbCrLf
                myMsg = myMsg & "DestinationInx : " & Pawns(IAmThisIndex).PawnOnDestinationInx & vbCrLf
                MsgBox(myMsg, MsgBoxStyle.Information, "Game says")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts the actual drag when the mouse moves after an armed press. MouseIsDown is cleared on
    ''' every path, so one press yields at most one DoDragDrop.
    ''' </summary>
    Sub DoBoardMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If MouseIsDown Then
            ' A press that began on an empty cell has nothing to drag, so the armed state is
            ' dropped.
            If CType(sender, PictureBox).Tag = "" Then
                MouseIsDown = False
                Exit Sub
            End If

            If e.Button = MouseButtons.Left And MouseIsDown Then
                ' The PictureBox itself is the drag data and the effect is Copy, matching
                ' DoBoardDragEnter. DoDragDrop blocks until the drag ends, so MouseIsDown is reset
                ' only after the drop or cancel has completed.
                sender.DoDragDrop(sender, DragDropEffects.Copy)
            End If
            MouseIsDown = False
        End If
    End Sub

    ''' <summary>
    ''' Processes one throw value for the current player. It stops the game when UserBreaksOffGame
    ''' is set. Otherwise it logs the throw, locks the cast button, clears old move data and builds
    ''' the sorted PossibleMoves for the player's colour. It then passes the turn when there is no
    ''' move, prompts a human, or plays entry 0 for a computer.
    ''' </summary>
    Sub ProcessThrow(ByVal StickValue As Integer)
        Dim MyTxt As String
        ' Breaking off leaves the game Idle with the cast button disabled and Waiting4Selection
        ' off, so neither the button nor a left-button press can start anything further.
        If UserBreaksOffGame Then
            ' ==================================================
            '    USER BREAKS OFF THE GAME
            ' ==================================================
            GameStage = "Idle"
            MyTxt = "User has ended this Game"
            log(MyTxt)
            Info("Game Idle")
            MainFrm.btn_cast.Image = graphics.pb_cast_disabled.Image
            Application.DoEvents()
            MainFrm.btn_cast.Enabled = False    ' door spelen wordt pb_cast_disabled plaatje getoond.
            Waiting4Selection = False
            Exit Sub
        End If

        '
        ' Populate the Quick History Listbox
        '
        MyTxt = ""
        MyTxt = PlayerSequence(CurrentPlayer).myAlias & " threw " & StickValue
        log(MyTxt)

        ' The button is disabled before the move search, so a second throw cannot be processed
        ' while this one waits for its move.
        MainFrm.btn_cast.Image = graphics.pb_cast_disabled.Image
        MainFrm.btn_cast.Enabled = False    ' door spelen wordt pb_cast_disabled plaatje getoond.
        ' From here until SwapPlayers resets it, DoBoardMouseDown may arm a drag.
        Waiting4Selection = True
        ' Moves of an earlier throw no longer count.
        For x = 0 To Pawns.Length - 1
            ' Every pawn starts with no move; the colour-specific search then sets CanMove and
            ' Destination only for the pawns it can move, so a pawn of the other colour never
            ' keeps a stale target.
            Pawns(x).CanMove = False
            Pawns(x).Destination = Nothing
        Next

        ' =====================================
        ' By now, the StickValue is known.
        ' =====================================
        Select Case PlayerSequence(CurrentPlayer).myColor
            ' Only the colour of the player to move is searched; both search routines rebuild
            ' PossibleMoves from scratch.
            Case "Red"
                GetPossibleMovesRed(StickValue)
            Case "Green"
                GetPossibleMovesGreen(StickValue)
        End Select

        ' Both searches set PossibleMoves to Nothing at their start and allocate it only when a
        ' move is added, so Nothing here means no pawn can move by StickValue and the turn passes.
        If PossibleMoves Is Nothing Then
            MyTxt = PlayerSequence(CurrentPlayer).myAlias & " has no pieces the can move " & StickValue.ToString & " places and looses the turn."
            log(MyTxt)
            SwapPlayers()
            Exit Sub
        End If


        ' =====================================
        ' We allow the player to drag and drop on the expected location.
        ' We do not use in this game a randomized set of allowed dropplaces.
        ' For this reason, we do not preselect allowDrop here.
        ' =====================================
        Select Case PlayerSequence(CurrentPlayer).myTypeOfPlayer
            ' A human only gets a prompt and must drag; a computer plays at once from the sorted
            ' list.
            Case HumanOpponent
                Info(PlayerSequence(CurrentPlayer).myAlias & " please make your move.")
            Case ComputerOpponent
                Info(PlayerSequence(CurrentPlayer).myAlias & " makes his move.")
                Select Case PlayerSequence(CurrentPlayer).myColor
                    Case "Red"
                        DoRedMove()
                    Case "Green"
                        DoGreenMove()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Hands the turn to the other of the two entries in PlayerSequence, re-enables the cast
    ''' button, clears the selection flags and shows the new player's colour. For a computer player
    ''' in a running game it also triggers the throw.
    ''' </summary>
    Sub SwapPlayers()
        '
        ' We have SwapPlayers
        '
        If Debugrun Then WriteLog("[SwapPlayers] start")

        ' The index alternates 0, 1, 0: from 1 it becomes 2 and wraps to 0.
        CurrentPlayer = CurrentPlayer + 1
        If CurrentPlayer = 2 Then CurrentPlayer = 0

        ' =====================================
        ' Determine the current player.
        ' Populate the Quick History Listbox
        ' =====================================
        log("Turn goes to " & PlayerSequence(CurrentPlayer).myAlias)

        ' =====================================
        ' Next move is enabled. Before his teammove, the user has to select one stick as a throw.
        ' =====================================
        MainFrm.btn_cast.Enabled = True
        MainFrm.btn_cast.Image = graphics.pb_cast_enabled.Image
        ' Clearing both flags reopens the throw step; until the next throw, left-button presses
        ' arm no drag.
        Waiting4Selection = False
        DiceClickBeingProcessed = False

        ' =====================================
        ' Current player tells 'throw the stick'
        ' =====================================
        Dim MyTxt As String = ""

        ' The prompt text is the same for both colours; only the current-player picture differs.
        MyTxt = PlayerSequence(CurrentPlayer).myAlias & " please throw the Sticks."    ' default prompt

        Select Case PlayerSequence(CurrentPlayer).myColor
            Case "Red"
                MainFrm.pctCurrPlayer.Image = graphics.pb_red65.Image
                MainFrm.txt_info.Text = MyTxt
            Case "Green"
                MainFrm.pctCurrPlayer.Image = graphics.pb_green65.Image
                MainFrm.txt_info.Text = MyTxt
        End Select

        ' =====================================
        ' In a Stickgame with two humans, we do not automatically throw for the player.
        ' =====================================
        If GameStage = "Running" And PlayerSequence(CurrentPlayer).myTypeOfPlayer = ComputerOpponent Then
            ' Calling the cast button's click handler directly, with Nothing for both arguments,
            ' makes a computer player throw without any input; this happens only while GameStage
            ' is Running.
            MainFrm.btn_cast_Click(Nothing, Nothing)
        End If
        MainFrm.pctCurrPlayer.Select()

        If Debugrun Then WriteLog("[SwapPlayers] einde")
    End Sub

    ''' <summary>
    ''' Plays the computer's Red move. Entry 0 of PossibleMoves is used because SortPossiblesMoves
    ''' puts the highest profit there. The move goes through DoBoardDragDrop with the destination as
    ''' both sender and target and no event arguments.
    ''' </summary>
    Sub DoRedMove()
        Dim MySource As PictureBox = PossibleMoves(0).Source
        Dim MyDestination As PictureBox = PossibleMoves(0).Destination

        DoBoardDragDrop(MyDestination, Nothing, MySource, MyDestination)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Green counterpart of DoRedMove; the two differ only by name, since the sorted list already
    ''' holds only the moving colour's moves.
    ''' </summary>
    Sub DoGreenMove()
        Dim MySource As PictureBox = PossibleMoves(0).Source
        Dim MyDestination As PictureBox = PossibleMoves(0).Destination

        DoBoardDragDrop(MyDestination, Nothing, MySource, MyDestination)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Builds PossibleMoves for the Red pawns and one throw, and marks each candidate pawn with
    ''' CanMove, Destination and PawnOnDestinationInx. Red travels along the route cells named pb_
    ''' plus a letter plus 5 toward lower letter codes, and passing the low end leads into
    ''' pb_green_home3.
    ''' </summary>
    Sub GetPossibleMovesRed(ByVal StickValue As Integer)
        '
        ' Vraag te verdedigen allowed moves op voor de RED pawns af op de gegeven StickValue.
        '
        If Debugrun Then WriteLog("[GetPossibleMovesRed] start")

        ' PossibleMoves is cleared so that Nothing after the loop means no move was found.
        If PossibleMoves IsNot Nothing Then
            PossibleMoves = Nothing
        End If
        ' PMx is the last used index; it stays 0 for the first move, which is allocated without an
        ' increment.
        Dim PMx As Integer = 0
        Dim huid As Integer = 0
        Dim nieuw As Integer = 0
        Dim BestemmingInx As Integer = -1
        Dim Bestemming As PictureBox = Nothing

        For targetpawnInx As Integer = 0 To Pawns.Length - 1
            ' Only Red pawns still in play (not in WasteBin) that stand on a home cell or on a
            ' route cell ending in 5 are candidates; pieces stacked in the column cells 1 to 4 and
            ' 6 to 9 never move on their own.
            If Pawns(targetpawnInx).MyColor = "Red" And Pawns(targetpawnInx).MyCurrentLocation.Name <> "WasteBin" And (InStr(Pawns(targetpawnInx).MyCurrentLocation.Name, "home") <> 0 Or Right(Pawns(targetpawnInx).MyCurrentLocation.Name, 1) = "5") Then    ' pakweg "pb_I5"
                Bestemming = Nothing
                Pawns(targetpawnInx).CanMove = False
                Pawns(targetpawnInx).Destination = Nothing

                '
                ' Bepaal de index (=positie) op de route van de RED Pawn:
                '
                If InStr(Pawns(targetpawnInx).MyCurrentLocation.Name, "home") <> 0 Then
                    ' A pawn still at home counts as position 74, its start before the route.
                    huid = 74
                Else
                    ' The fourth character of the cell name is the column letter, and its
                    ' character code is the route position; for pb_I5 that gives Asc("I") = 73.
                    huid = Asc(Mid(Pawns(targetpawnInx).MyCurrentLocation.Name, 4, 1))
                End If
                '
                ' Standaard uitkomst:
                '
                nieuw = huid - StickValue
                '
                ' Afwijkend is de uitkomst:
                If nieuw <= 64 Then
                    '
                    ' We belanden in de inner city.
                    '
                    Bestemming = MainFrm.pb_green_home3
                    ' A new position of 64 or below leaves the route for pb_green_home3, scored
                    ' with the fixed profit 1000000 so the sort prefers it over route moves.
                    ' Example: a Red pawn on pb_B5 (66) with StickValue 2 reaches 64 and targets
                    ' pb_green_home3.
                    If PossibleMoves Is Nothing Then
                        ' The array grows by one slot per move with ReDim Preserve, so earlier
                        ' entries stay intact.
                        ReDim Preserve PossibleMoves(PMx)
                    Else
                        PMx = PMx + 1
                        ReDim Preserve PossibleMoves(PMx)
                    End If
                    Pawns(targetpawnInx).CanMove = True
                    Pawns(targetpawnInx).Destination = Bestemming
                    ' -1 records that this move captures no pawn.
                    Pawns(targetpawnInx).PawnOnDestinationInx = -1

                    PossibleMoves(PMx).PawnID = targetpawnInx
                    PossibleMoves(PMx).Source = Pawns(targetpawnInx).MyCurrentLocation
                    PossibleMoves(PMx).Destination = Bestemming
                    PossibleMoves(PMx).PawnOnDestinatonInx = -1
                    PossibleMoves(PMx).Profit = 1000000
                Else
                    '
                    ' Normaal geval, eindbestemming op route. Al of niet bezet:
                    '
                    Bestemming = TryCast(MainFrm.Controls("pb_" & Chr(nieuw) & "5"), PictureBox)
                    ' Example: a Red pawn on pb_I5 (73) with StickValue 2 gives 71 and looks up
                    ' the control pb_G5 by name. TryCast leaves Bestemming Nothing if no such
                    ' PictureBox exists. The code treats a BestemmingInx of -1 as an empty target.
                    BestemmingInx = GetPawnInx(Bestemming)
                    ' A pawn whose target is judged, through the global CellPopulationColor, to
                    ' hold its own colour gets no move.
                    If CellPopulationColor = PlayerSequence(CurrentPlayer).myColor Then

                        ' De promised land van het recept.
                        ' Kunnen geen logische waarde bedenken voor BestemmingInx

                        Pawns(targetpawnInx).CanMove = False
                    Else
                        If PossibleMoves Is Nothing Then
                            ReDim Preserve PossibleMoves(PMx)
                        Else
                            PMx = PMx + 1
                            ReDim Preserve PossibleMoves(PMx)
                        End If
                        Pawns(targetpawnInx).CanMove = True
                        Pawns(targetpawnInx).Destination = Bestemming
                        ' A value other than -1 here makes DoBoardDragDrop capture that pawn when
                        ' the move is played.
                        Pawns(targetpawnInx).PawnOnDestinationInx = BestemmingInx

                        PossibleMoves(PMx).PawnID = targetpawnInx
                        PossibleMoves(PMx).Source = Pawns(targetpawnInx).MyCurrentLocation
                        PossibleMoves(PMx).Destination = Bestemming
                        PossibleMoves(PMx).PawnOnDestinatonInx = BestemmingInx
                        ' Route moves are scored by DetermineProfit and ordered by
                        ' SortPossiblesMoves below.
                        PossibleMoves(PMx).Profit = DetermineProfit(targetpawnInx, BestemmingInx, Bestemming)

                    End If
                End If
            End If
        Next
        ' In ADT POV is 0 the best and sinister, therefor we reverse.
        SortPossiblesMoves()
    End Sub

    ''' <summary>
    ''' Sorts PossibleMoves in place by descending Profit with a comb sort, so index 0 holds the
    ''' move that DoRedMove and DoGreenMove play. Nothing and single-entry arrays are left as they
    ''' are.
    ''' </summary>
    Sub SortPossiblesMoves()
        If PossibleMoves Is Nothing Then
            ' Nothing to sort
        ElseIf PossibleMoves.Length <= 1 Then
            ' Already sorted
        Else
            Dim Gap As Long = PossibleMoves.Length - 1 ' Initialize gap size
            Dim Flipped As Integer

            ' Each pass first shrinks the gap by the factor 1.3 and truncates it, with a floor of
            ' 1; for five moves the gap starts at 4 and the passes use 3, 2, 1, 1 and so on.
            Do
                ' Update the gap value for a next comb
                Gap = Int(Gap / 1.3)
                If Gap < 1 Then
                    ' minimum gap is 1
                    Gap = 1
                End If
                ' Flipped counts the swaps of one pass; the loop ends only when a pass with gap 1
                ' makes none, which means the array is fully ordered.
                Flipped = 0
                Dim temp As PossibleMovesRecord
                Dim lower As Long
                For i As Long = 0 To PossibleMoves.Length - 1 - Gap
                    lower = i + Gap
                    ' The less-than test moves the lower profit behind, giving descending order;
                    ' equal profits are never swapped.
                    If PossibleMoves(i).Profit < PossibleMoves(lower).Profit Then
                        temp = PossibleMoves(i)
                        PossibleMoves(i) = PossibleMoves(lower)
                        PossibleMoves(lower) = temp
                        Flipped = Flipped + 1
                    End If
                Next
            Loop Until Flipped = 0 And Gap = 1
        End If
    End Sub

    ''' <summary>
    ''' Mirror of GetPossibleMovesRed for Green: Green starts at position 64 and moves toward higher
    ''' letter codes, and at 74 or above it leaves the route for pb_red_home3 with profit 1000000.
    ''' </summary>
    Sub GetPossibleMovesGreen(ByVal StickValue As Integer)
        '
        ' Vraag te verdedigen allowed moves op voor de GREEN pawns af op de gegeven StickValue.
        '
        If Debugrun Then WriteLog("[GetPossibleMovesGreen] start")

        If PossibleMoves IsNot Nothing Then
            PossibleMoves = Nothing
        End If
        Dim PMx As Integer = 0
        Dim huid As Integer = 0
        Dim nieuw As Integer = 0
        Dim BestemmingInx As Integer = -1
        Dim Bestemming As PictureBox = Nothing

        For targetpawnInx As Integer = 0 To Pawns.Length - 1
            ' Same candidate rule as for Red: Green pawns in play on a home cell or on a route
            ' cell ending in 5.
            If Pawns(targetpawnInx).MyColor = "Green" And Pawns(targetpawnInx).MyCurrentLocation.Name <> "WasteBin" And (InStr(Pawns(targetpawnInx).MyCurrentLocation.Name, "home") <> 0 Or Right(Pawns(targetpawnInx).MyCurrentLocation.Name, 1) = "5") Then    ' pakweg "pb_I5"
                Bestemming = Nothing
                Pawns(targetpawnInx).CanMove = False
                Pawns(targetpawnInx).Destination = Nothing

                '
                ' Bepaal de index (=positie) op de route van de GREEN Pawn:
                '
                If InStr(Pawns(targetpawnInx).MyCurrentLocation.Name, "home") <> 0 Then
                    ' Example: from home with StickValue 3, 64 + 3 = 67 and the target is pb_C5.
                    huid = 64
                Else
                    huid = Asc(Mid(Pawns(targetpawnInx).MyCurrentLocation.Name, 4, 1))
                End If
                '
                ' Standaard uitkomst:
                '
                nieuw = huid + StickValue
                '
                ' Afwijkend is de uitkomst:
                If nieuw >= 74 Then
                    '
                    ' We belanden in de inner city.
                    '
                    Bestemming = MainFrm.pb_red_home3
                    ' Example: a Green pawn on pb_I5 (73) with StickValue 1 reaches 74 and targets
                    ' pb_red_home3.
                    If PossibleMoves Is Nothing Then
                        ReDim Preserve PossibleMoves(PMx)
                    Else
                        PMx = PMx + 1
                        ReDim Preserve PossibleMoves(PMx)
                    End If
                    Pawns(targetpawnInx).CanMove = True
                    Pawns(targetpawnInx).Destination = Bestemming
                    Pawns(targetpawnInx).PawnOnDestinationInx = -1

                    PossibleMoves(PMx).PawnID = targetpawnInx
                    PossibleMoves(PMx).Source = Pawns(targetpawnInx).MyCurrentLocation
                    PossibleMoves(PMx).Destination = Bestemming
                    PossibleMoves(PMx).PawnOnDestinatonInx = -1
                    PossibleMoves(PMx).Profit = 1000000
                Else
                    '
                    ' Normaal geval, eindbestemming op route. Al of niet bezet:
                    '
                    Bestemming = TryCast(MainFrm.Controls("pb_" & Chr(nieuw) & "5"), PictureBox)
                    ' The pawn found on the route cell, if any, becomes the capture target through
                    ' PawnOnDestinationInx.
                    BestemmingInx = GetPawnInx(Bestemming)
                    ' As for Red, a target held by the mover's own colour according to
                    ' CellPopulationColor yields no move.
                    If CellPopulationColor = PlayerSequence(CurrentPlayer).myColor Then

                        ' De promised land van het recept.
                        ' Kunnen geen logische waarde bedenken voor BestemmingInx

                        Pawns(targetpawnInx).CanMove = False
                    Else
                        If PossibleMoves Is Nothing Then
                            ReDim Preserve PossibleMoves(PMx)
                        Else
                            PMx = PMx + 1
                            ReDim Preserve PossibleMoves(PMx)
                        End If
                        Pawns(targetpawnInx).CanMove = True
                        Pawns(targetpawnInx).Destination = Bestemming
                        Pawns(targetpawnInx).PawnOnDestinationInx = BestemmingInx

                        PossibleMoves(PMx).PawnID = targetpawnInx
                        PossibleMoves(PMx).Source = Pawns(targetpawnInx).MyCurrentLocation
                        PossibleMoves(PMx).Destination = Bestemming
                        PossibleMoves(PMx).PawnOnDestinatonInx = BestemmingInx
                        PossibleMoves(PMx).Profit = DetermineProfit(targetpawnInx, BestemmingInx, Bestemming)
                    End If
                End If
            End If
        Next
        '
        ' In ADT POV is 0 the best and sinister, therefor we reverse.
        '
        SortPossiblesMoves()
    End Sub

    ''' <summary>
    ''' Scores one route move, with higher scores sorting first. Hundreds count how far the
    ''' destination letter lies from the player's start, thousands count each pawn whose cell shares
    ''' the destination's column letter (only when the move captures), and leaving a home cell adds
    ''' 1000. The ByRef parameters are only read.
    ''' </summary>
    Function DetermineProfit(ByRef i As Integer, ByRef BestemmingInx As Integer, ByRef Destination As PictureBox) As Integer
        Dim MyProfit As Integer = 0
        Dim MyResult As Integer = 0
        Dim DestinationPartCompare As String = Mid(Destination.Name, 4, 1)
        Dim DestinationPartCompareInx As Integer = 0
        '
        ' -----------------------------------------------------
        ' The amount of moves left
        ' -----------------------------------------------------
        '
        Select Case PlayerSequence(CurrentPlayer).myColor
            Case "Red"
                ' Example: a Red move to pb_G5 scores (74 - 71) * 100 = 300; a Green move to pb_C5
                ' scores (67 - 64) * 100 = 300.
                MyProfit = (74 - Asc(DestinationPartCompare)) * 100
            Case "Green"
                MyProfit = (Asc(DestinationPartCompare) - 64) * 100
        End Select
        '
        ' -----------------------------------------------------
        ' Find the number of Pawns on the same column and multiply that by 1000
        ' -----------------------------------------------------
        '
        If BestemmingInx <> -1 Then     ' PawnOnDestination
            ' The count covers pawns of both colours whose current cell has the same fourth
            ' character, including the pawn on the destination; a capture on a column holding the
            ' target plus two stacked pieces adds 3000.
            For PawnLoopInx As Integer = 0 To Pawns.Length - 1
                If Mid(Pawns(PawnLoopInx).MyCurrentLocation.Name, 4, 1) = DestinationPartCompare Then
                    DestinationPartCompareInx = DestinationPartCompareInx + 1
                End If
            Next
            MyResult = DestinationPartCompareInx * 1000
            MyProfit = MyProfit + MyResult
        End If
        '
        ' -----------------------------------------------------
        ' Avoid the home fields for a bit
        ' -----------------------------------------------------
        '
        If InStr(Pawns(i).MyCurrentLocation.Name, "home") <> 0 Then
            ' Example: a Red move from home to an empty pb_G5 totals 300 + 1000 = 1300.
            MyProfit = MyProfit + 1000
        End If
        '
        ' -----------------------------------------------------
        ' That will be the return of this function.
        ' -----------------------------------------------------
        '
        Return MyProfit
    End Function

    ''' <summary>
    ''' Sets the Copy effect on every cell entered, but moves the focus frame onto the cell only
    ''' when AllowDrop is set, which DoBoardMouseDown enables for the selected pawn's destination
    ''' alone.
    ''' </summary>
    Sub DoBoardDragEnter(ByRef sender As Object, ByRef e As System.Windows.Forms.DragEventArgs, ByVal pb As PictureBox)
        Dim mypb As PictureBox = CType(sender, PictureBox)
        Dim myFocusKader As PictureBox = MainFrm.focus_kader
        e.Effect = DragDropEffects.Copy
        If mypb.AllowDrop = True Then
            myFocusKader.Parent = sender
            myFocusKader.Top = 0
            myFocusKader.Left = 0
            myFocusKader.BringToFront()
            myFocusKader.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Repaints pb_red_home3 and restores its Tag for each Red pawn still recorded there;
    ''' MoveFromA2B calls it right after blanking a source cell, so the home cell keeps showing
    ''' while a Red pawn is registered on it.
    ''' </summary>
    Sub CorrectRedHome()
        For Each Pawn In Pawns
            If Pawn.MyCurrentLocation.Name = "pb_red_home3" And Pawn.MyColor = "Red" Then
                Pawn.MyCurrentLocation.Image = graphics.pb_red.Image
                Pawn.MyCurrentLocation.Tag = Pawn.MyBaseLocation.Name
            End If
        Next
    End Sub

    ''' <summary>
    ''' Green counterpart of CorrectRedHome, for pb_green_home3.
    ''' </summary>
    Sub CorrectGreenHome()
        For Each Pawn In Pawns
            If Pawn.MyCurrentLocation.Name = "pb_green_home3" And Pawn.MyColor = "Green" Then
                Pawn.MyCurrentLocation.Image = graphics.pb_green.Image
                Pawn.MyCurrentLocation.Tag = Pawn.MyBaseLocation.Name
            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies one move from pb_source to the destination; DoRedMove and DoGreenMove call it with e
    ''' as Nothing. sender and pb_sender are both the destination cell: sender is the animation
    ''' target, and pb_sender supplies names and the pawn's new location. The steps must run in this
    ''' order: capture, animate, update locations and Tags, free compatriots, shift column pieces or
    ''' sweep the inner city, then end the game or pass the turn.
    ''' </summary>
    Sub DoBoardDragDrop(ByRef sender As Object, ByRef e As System.Windows.Forms.DragEventArgs, ByVal pb_source As PictureBox, ByVal pb_sender As PictureBox)
        '
        ' Get the pawn index of the source location, that we can move as (maybe)
        '
        Dim PawnInx = GetPawnInx(pb_source)
        ' PawnInx comes from the source cell, and the log line already reads Pawns(PawnInx), so
        ' the source must hold a pawn.
        If Debugrun Then WriteLog("[DoBoardDragDrop] start fro pawn " & PawnInx & " met DestinationPawnIndex " & Pawns(PawnInx).PawnOnDestinationInx)
        '
        ' The BronLetter <> BestemmingLetter, on which side do we move, check:
        '
        Dim BestemmingLetter As String = Mid(pb_sender.Name, 4, 1)
        ' Both letters are fourth characters of cell names; for pb_red_home3 and pb_green_home3
        ' they are "r" and "g", which the column shift below uses to detect a move off a home
        ' cell.
        Dim BronLetter As String = Mid(pb_source.Name, 4, 1)
        '
        ' The index of the opponent of the current player
        '
        Dim Winner As Integer = -1
        '
        ' Do checks first, ie licit move?
        ' Illicit move, do we capture?, move normally?
        '
        If pb_sender.Name = pb_source.Name Then
            '==============================================================
            ' Drop on self.
            '==============================================================
            If Debugrun Then WriteLog("[DoBoardDragDrop] drop on self")
            ' Dropping on the source cell changes nothing and keeps the turn with the same player.
            Exit Sub
        Else
            ' Clear The Kader
            MainFrm.focus_kader.Visible = False
            '
            ' So far, the check for DROP ON ALLOWED, has been processed
            ' Now we have a move that MIGHT be a capture, to the Inner City or simply a move to a location not populated.
            '
            ' First, check for a capture:
            '
            If Pawns(PawnInx).PawnOnDestinationInx <> -1 Then
                '=================================================================
                'CAPTURE capture CAPTURE capture CAPTURE capture
                'CAPTURE capture CAPTURE capture CAPTURE capture
                '=================================================================
                Select Case PlayerSequence(CurrentPlayer).myColor
                    ' The capture runs before the mover arrives: when a gap exists, the captured
                    ' pawn is moved off the destination into its column, which frees the
                    ' destination cell for MoveFromA2B. Red captures Green and Green captures Red.
                    Case "Red"
                        CaptureGreenPawn(Pawns(PawnInx).PawnOnDestinationInx)
                    Case "Green"
                        CaptureRedPawn(Pawns(PawnInx).PawnOnDestinationInx)
                End Select

            End If
            '
            ' Move the piece from source A to destination B
            '
            MoveFromA2B(pb_source, sender)
            '
            ' Clean source pawn
            '
            Pawns(PawnInx).MyCurrentLocation.Image = Nothing
            ' The old cell loses its Tag and the destination gets the mover's base-location name,
            ' so a Tag keeps naming the occupying pawn and an empty Tag keeps meaning an empty
            ' cell.
            Pawns(PawnInx).MyCurrentLocation.Tag = ""
            Pawns(PawnInx).MyCurrentLocation = pb_sender
            Pawns(PawnInx).MyCurrentLocation.Tag = Pawns(PawnInx).MyBaseLocation.Name
            '
            If Debugrun Then WriteLog("[DoBoardDragDrop] 1")
            ' Example: a Red pawn capturing on pb_G5 then runs FreeRed("G"), so the Red pieces
            ' held captured from pb_G6 upward are marked free again.
            If Pawns(PawnInx).PawnOnDestinationInx <> -1 Then
                '
                ' Destination ALREADY occupied, we FREE a COMPATRIOT
                '
                Select Case PlayerSequence(CurrentPlayer).myColor
                    Case "Red"
                        FreeRed(BestemmingLetter)
                    Case "Green"
                        FreeGreen(BestemmingLetter)
                End Select
            End If

            ' Reaching either inner-city home sweeps the column of the cell the mover came from: a
            ' Red mover entering pb_green_home3 triggers DoInnerCityGreen, and a Green mover
            ' triggers DoInnerCityRed.
            If pb_sender.Name = MainFrm.pb_red_home3.Name Or pb_sender.Name = MainFrm.pb_green_home3.Name Then
                '
                ' In case the Pawn Destination is an inner city pawn, the move is always allowed, that is defined initially.
                ' SO here, just move them all in the right direction
                '
                Select Case PlayerSequence(CurrentPlayer).myColor
                    Case "Red"
                        DoInnerCityGreen(PawnInx, BronLetter)
                    Case "Green"
                        DoInnerCityRed(PawnInx, BronLetter)
                End Select
            Else
                '
                ' We move the WHOLE ROW from Letter BronLetter to letter BestemmingLetter
                ' EXCEPT : when one moves to the other inner city home (the green red small circle).
                ' Then, unconditional, it is a Inner City move towards a COMPATRIOT PIECE. Not just moving compatriots up (or down) a notch
                '
                If InStr("rg", BronLetter) = 0 Then
                    ' Only a move from a route cell carries stacked pieces along; a pawn leaving a
                    ' home cell has the letter "r" or "g" and no column behind it. Example: moving
                    ' from pb_I5 to pb_G5 carries the unbroken Green run from pb_I4 downward and
                    ' the Red run from pb_I6 upward to free cells in column G.
                    MoveGreen(BronLetter, BestemmingLetter)
                    MoveRed(BronLetter, BestemmingLetter)
                End If
            End If
            ' The capture routines set Completed; the game then turns Idle, the crown is shown and
            ' SwapPlayers is skipped, so no further throw is prompted.
            If GameStage = "Completed" Then
                GameStage = "Idle"
                ' Winner holds the other player's index and is used only in the log text.
                Select Case CurrentPlayer
                    Case 0
                        Winner = 1
                    Case 1
                        Winner = 0
                End Select
                Info("Game over.")
                log(PlayerSequence(CurrentPlayer).myAlias & " has captured all pieces of " & PlayerSequence(Winner).myAlias)
                log(PlayerSequence(CurrentPlayer).myAlias & " has won the Game.")
                log("Game Over.")
                MainFrm.crown.Visible = True
                MainFrm.crown.BringToFront()
                Waiting4Selection = False
                Application.DoEvents()
                MsgBox("Game over, " & PlayerSequence(CurrentPlayer).myAlias & " wins the Game.")
            Else
                SwapPlayers()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves the Red pieces stacked in column BronLetter from cell 6 upward to free cells of column
    ''' Letter chosen by GetFreeRedcell. The scan stops at the first empty cell, so only the
    ''' unbroken run next to the route is carried. Each moved piece clears its old Tag and tags its
    ''' new cell.
    ''' </summary>
    Sub MoveRed(ByVal BronLetter As String, ByVal Letter As String)
        Dim aPb As PictureBox = Nothing
        Dim aNewBestemming As PictureBox = Nothing
        Dim piecex As Integer = -1
        ' =========================
        ' All RED Pieces
        ' =========================
        For InnerCirc As Integer = 6 To 9
            aPb = TryCast(MainFrm.Controls("pb_" & BronLetter & InnerCirc.ToString), PictureBox)
            piecex = GetPawnInx(aPb)
            If piecex <> -1 Then
                aNewBestemming = GetFreeRedcell(Letter)
                ' When no free cell is returned, the piece stays where it is and only a message is
                ' shown.
                If aNewBestemming Is Nothing Then
                    MsgBox("Geen vrije bestemming gevonden voor Red in Kolom " & Letter)
                Else
                    MoveFromA2B(aPb, aNewBestemming)
                    aPb.Tag = ""
                    Pawns(piecex).MyCurrentLocation = aNewBestemming
                    aNewBestemming.Tag = Pawns(piecex).MyBaseLocation.Name
                End If
            Else
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Green counterpart of MoveRed, scanning cells 4 down to 1 and asking GetFreeGreenCell for
    ''' targets in column Letter.
    ''' </summary>
    Sub MoveGreen(ByVal BronLetter As String, ByVal Letter As String)
        Dim aPb As PictureBox = Nothing
        Dim aNewBestemming As PictureBox = Nothing
        Dim piecex As Integer = -1
        ' =========================
        ' All GREEN Pieces
        ' =========================
        For InnerCirc As Integer = 4 To 1 Step -1
            aPb = TryCast(MainFrm.Controls("pb_" & BronLetter & InnerCirc.ToString), PictureBox)
            piecex = GetPawnInx(aPb)
            If piecex <> -1 Then
                aNewBestemming = GetFreeGreenCell(Letter)
                If aNewBestemming Is Nothing Then
                    MsgBox("Geen vrije bestemming gevonden voor Green in Kolom " & Letter)
                Else
                    MoveFromA2B(aPb, aNewBestemming)
                    aPb.Tag = ""
                    Pawns(piecex).MyCurrentLocation = aNewBestemming
                    aNewBestemming.Tag = Pawns(piecex).MyBaseLocation.Name
                End If
            Else
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Releases the unbroken run of Red pieces in column Letter from cell 6 upward: Captured
    ''' becomes False and the normal Red image replaces the captured one, while the pieces stay in
    ''' their cells.
    ''' </summary>
    Sub FreeRed(Letter As String)
        Dim aPb As PictureBox = Nothing
        Dim piecex As Integer = -1
        '
        ' Look for all RED Pieces, free and move
        '
        For InnerCirc As Integer = 6 To 9
            aPb = TryCast(MainFrm.Controls("pb_" & Letter & InnerCirc.ToString), PictureBox)
            piecex = GetPawnInx(aPb)
            If piecex <> -1 Then
                log(PlayerSequence(CurrentPlayer).myAlias & " liberates a Compatriot.")
                Pawns(piecex).Captured = False
                aPb.Image = graphics.pb_red.Image
            Else
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Green counterpart of FreeRed, scanning cells 4 down to 1.
    ''' </summary>
    Sub FreeGreen(Letter As String)
        '
        ' Look for all GREEN Pieces, free and move
        '
        Dim aPb As PictureBox = Nothing
        Dim piecex As Integer = -1
        For InnerCirc As Integer = 4 To 1 Step -1
            aPb = TryCast(MainFrm.Controls("pb_" & Letter & InnerCirc.ToString), PictureBox)
            piecex = GetPawnInx(aPb)
            If piecex <> -1 Then
                log(PlayerSequence(CurrentPlayer).myAlias & " liberates a Compatriot.")
                Pawns(piecex).Captured = False
                aPb.Image = graphics.pb_green.Image
            Else
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Captures the Red pawn with index PawnInx: every Red piece already stacked from cell 6 upward
    ''' in its column is marked captured, and the pawn itself is animated into the first empty cell
    ''' of that run and shown with the captured image.
    ''' </summary>
    Sub CaptureRedPawn(ByVal PawnInx As Integer)
        log(PlayerSequence(CurrentPlayer).myAlias & " captured a Red Piece.")
        Dim aPb As PictureBox = Nothing
        Dim piecex As Integer = -1
        Dim A2BMoved As Boolean = False
        ' The column is the letter of the route cell where the Red pawn was caught.
        Dim MyLetter = Mid(Pawns(PawnInx).MyCurrentLocation.Name, 4, 1)
        '
        ' Determine the first Red Pawn in the Inner City
        ' Replace that one into the gap
        '
        For InnerCirc As Integer = 6 To 9
            aPb = TryCast(MainFrm.Controls("pb_" & MyLetter & InnerCirc.ToString), PictureBox)
            piecex = GetPawnInx(aPb)
            If piecex <> -1 Then
                ' The pieces in front of the gap are captured along with the new one.
                Pawns(piecex).MyCurrentLocation.Image = graphics.pb_red_captured.Image
                Pawns(piecex).Captured = True
            Else
                '
                ' We move captured pawn to the inner city
                '
                MoveFromA2B(Pawns(PawnInx).MyCurrentLocation, aPb)
                ' The Tag bookkeeping moves with the pawn: the old cell becomes empty and the new
                ' cell is tagged with the base-location name.
                Pawns(PawnInx).MyCurrentLocation.Tag = ""
                Pawns(PawnInx).MyCurrentLocation = aPb
                Pawns(PawnInx).MyCurrentLocation.Tag = Pawns(PawnInx).MyBaseLocation.Name
                ' The captured image is set after MoveFromA2B, because that call copies the normal
                ' image across from the source.
                Pawns(PawnInx).MyCurrentLocation.Image = graphics.pb_red_captured.Image
                A2BMoved = True
                Pawns(PawnInx).Captured = True
                Exit For
            End If
        Next
        ' The game ends when cells 6 to 9 were all full, so the pawn found no gap, or when
        ' AantalCaptured reports 5 captured Red pieces. Example: with pb_G6 to pb_G9 all occupied,
        ' A2BMoved stays False and GameStage becomes Completed.
        If A2BMoved = False Or AantalCaptured("Red") = 5 Then
            '
            ' No RED on the City left (and we can loop through 10 piecew) so the game is over
            '
            GameStage = "Completed"
        End If
    End Sub

    ''' <summary>
    ''' Green counterpart of CaptureRedPawn: it fills the column from cell 4 down to 1 and ends the
    ''' game when no gap exists or AantalCaptured("Green") is 5.
    ''' </summary>
    Sub CaptureGreenPawn(ByVal PawnInx As Integer)

        log(PlayerSequence(CurrentPlayer).myAlias & " captured a Green Piece.")
        Dim aPb As PictureBox = Nothing
        Dim piecex As Integer = -1
        Dim A2BMoved As Boolean = False
        Dim MyLetter = Mid(Pawns(PawnInx).MyCurrentLocation.Name, 4, 1)
        '
        ' Determine the first Green Pawn in the Inner City
        ' Replace that one into the gap
        '
        For InnerCirc As Integer = 4 To 1 Step -1
            aPb = TryCast(MainFrm.Controls("pb_" & MyLetter & InnerCirc.ToString), PictureBox)
            piecex = GetPawnInx(aPb)
            If piecex <> -1 Then
                Pawns(piecex).MyCurrentLocation.Image = graphics.pb_green_captured.Image
                Pawns(piecex).Captured = True
            Else
                '
                ' We move captured pawn to the inner city
                '
                MoveFromA2B(Pawns(PawnInx).MyCurrentLocation, aPb)
                Pawns(PawnInx).MyCurrentLocation.Tag = ""
                Pawns(PawnInx).MyCurrentLocation = aPb
                Pawns(PawnInx).MyCurrentLocation.Tag = Pawns(PawnInx).MyBaseLocation.Name
                Pawns(PawnInx).MyCurrentLocation.Image = graphics.pb_green_captured.Image
                Pawns(PawnInx).Captured = True
                A2BMoved = True
                Exit For
            End If
        Next
        If A2BMoved = False Or AantalCaptured("Green") = 5 Then
            '
            ' No GREEN on the City left (and we can loop through 10 piecew) so the game is over
            '
            GameStage = "Completed"
        End If
    End Sub

    ''' <summary>
    ''' Releasing the button disarms a pending drag, so a later mouse move does not start one.
    ''' </summary>
    Sub DoBoardMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MouseIsDown = False
    End Sub

    ''' <summary>
    ''' Clears AllowDrop on every PictureBox whose name starts with pb_ and that is a direct child
    ''' of MainFrm; Controls.OfType does not descend into nested containers.
    ''' </summary>
    Sub DisAllowDropOnAll()
        ' =======================================
        ' Done at Board Mode
        ' =======================================
        Dim pbs = MainFrm.Controls.OfType(Of PictureBox)()
        For Each pb In pbs
            If Left(pb.Name, 3) = "pb_" Then
                pb.AllowDrop = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs when a Green pawn enters pb_red_home3. The mover returns to its base location, the Red
    ''' pieces stacked in column BronLetter from cell 6 upward leave the game, and the Green pieces
    ''' from cell 4 downward are also sent back to their base locations.
    ''' </summary>
    Sub DoInnerCityRed(ByRef PawnInx As Integer, ByRef BronLetter As String)
        If Debugrun Then WriteLog("[DoInnerCityRed] start, letter=" & BronLetter & " en de Green staat nu op " & Pawns(PawnInx).MyCurrentLocation.Name)
        log(PlayerSequence(CurrentPlayer).myAlias & " reaches the Red Inner City.")

        '
        ' Move the piece from source A to destination B
        '
        MoveFromA2B(Pawns(PawnInx).MyCurrentLocation, Pawns(PawnInx).MyBaseLocation)
        '
        ' Clean source pawn
        ' Set new lostish location of green pawn
        '
        Pawns(PawnInx).MyCurrentLocation.Tag = ""
        ' The mover's current location becomes its base, and the base cell's Tag is set so that
        ' later lookups find the pawn there.
        Pawns(PawnInx).MyCurrentLocation = Pawns(PawnInx).MyBaseLocation
        Pawns(PawnInx).MyCurrentLocation.Tag = Pawns(PawnInx).MyBaseLocation.Name
        '
        ' Walk the colum in search for RED Pawns and flush them
        '
        CorrectRedHome()    ' First, set/reset the tag of the Home location, so we can find it again later.

        Dim aPb As PictureBox = Nothing

        Dim piecex As Integer = 0

        ' Each removed piece shows the ghost image for one second before disappearing; DoEvents
        ' paints the ghost, and the sleep blocks the form meanwhile. Its location becomes
        ' WasteBin, which excludes it from every later move search.
        For InnerCirc As Integer = 6 To 9
            aPb = TryCast(MainFrm.Controls("pb_" & BronLetter & InnerCirc.ToString), PictureBox)
            piecex = GetPawnInx(aPb)
            If piecex <> -1 Then
                aPb.Image = MainFrm.ghost.Image
                aPb.BringToFront()
                log(PlayerSequence(CurrentPlayer).myAlias & " removes a Red Piece from the Game.")
                Application.DoEvents()
                Pawns(piecex).MyCurrentLocation = MainFrm.WasteBin
                aPb.Tag = ""
                Thread.Sleep(1000)
                aPb.Image = Nothing
            Else
                Exit For
            End If
        Next
        '
        ' Correct the "green" bar GREEN pieces
        '
        For InnerCirc As Integer = 4 To 1 Step -1
            ' Example: when the mover came from pb_I5, the Green run in pb_I4, pb_I3 and onward
            ' returns to base, stopping at the first empty cell.
            aPb = TryCast(MainFrm.Controls("pb_" & BronLetter & InnerCirc.ToString), PictureBox)
            piecex = GetPawnInx(aPb)
            If piecex <> -1 Then
                '
                ' Move the piece from source A to destination B
                '
                MoveFromA2B(Pawns(piecex).MyCurrentLocation, Pawns(piecex).MyBaseLocation)
                '
                ' Clean source pawn
                ' Set new lostish location of green pawn
                '
                Pawns(piecex).MyCurrentLocation.Tag = ""
                Pawns(piecex).MyCurrentLocation = Pawns(piecex).MyBaseLocation
                Pawns(piecex).MyCurrentLocation.Tag = Pawns(piecex).MyBaseLocation.Name
            Else
                ' No more to do here
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Red counterpart of DoInnerCityRed, run when a Red pawn enters pb_green_home3: the Green run
    ''' from cell 4 downward leaves the game and the Red run from cell 6 upward returns to base.
    ''' </summary>
    Sub DoInnerCityGreen(ByRef PawnInx As Integer, ByRef BronLetter As String)
        If Debugrun Then WriteLog("[DoInnerCityGreen] start, letter=" & BronLetter & " en de Rode staat nu op " & Pawns(PawnInx).MyCurrentLocation.Name)
        log(PlayerSequence(CurrentPlayer).myAlias & " reaches the Green Inner City.")

        MoveFromA2B(Pawns(PawnInx).MyCurrentLocation, Pawns(PawnInx).MyBaseLocation)
        '
        ' Clean source pawn
        ' Set new lostish location of red pawn
        '
        Pawns(PawnInx).MyCurrentLocation.Tag = ""
        Pawns(PawnInx).MyCurrentLocation = Pawns(PawnInx).MyBaseLocation
        Pawns(PawnInx).MyCurrentLocation.Tag = Pawns(PawnInx).MyBaseLocation.Name

        CorrectGreenHome()    ' First, set/reset the tag of the Home location, so we can find it again later.
        '
        ' Walk the colum in search for GREEN Pawns and flush them
        '
        Dim aPb As PictureBox = Nothing

        Dim piecex As Integer = 0

        '
        ' Walk the inner circle and schuuf alles op!
        '
        For InnerCirc As Integer = 4 To 1 Step -1
            aPb = TryCast(MainFrm.Controls("pb_" & BronLetter & InnerCirc.ToString), PictureBox)
            piecex = GetPawnInx(aPb)
            If piecex <> -1 Then
                aPb.Image = MainFrm.ghost.Image
                aPb.BringToFront()
                log(PlayerSequence(CurrentPlayer).myAlias & " removes a Green Piece from the Game.")
                Application.DoEvents()
                Pawns(piecex).MyCurrentLocation = MainFrm.WasteBin
                aPb.Tag = ""
                Thread.Sleep(1000)
                aPb.Image = Nothing
            Else
                Exit For
            End If
        Next

        '
        ' Correct the "RED" bar Red pieces.
        '
        For InnerCirc As Integer = 6 To 9
            aPb = TryCast(MainFrm.Controls("pb_" & BronLetter & InnerCirc.ToString), PictureBox)
            piecex = GetPawnInx(aPb)
            If piecex <> -1 Then
                '
                ' Move the piece from source A to destination B
                '
                MoveFromA2B(Pawns(piecex).MyCurrentLocation, Pawns(piecex).MyBaseLocation)
                '
                ' Clean source pawn
                ' Set new lostish location of red pawn
                '
                Pawns(piecex).MyCurrentLocation.Tag = ""
                Pawns(piecex).MyCurrentLocation = Pawns(piecex).MyBaseLocation
                Pawns(piecex).MyCurrentLocation.Tag = Pawns(piecex).MyBaseLocation.Name
            Else
                ' No more RED to do here
                Exit For
            End If
        Next
        If Debugrun Then WriteLog("[DoInnerCityGreen] einde")
    End Sub

    ''' <summary>
    ''' Animates a piece image from Bron to Bestemming with the shared pb_temp PictureBox on
    ''' MainFrm, then copies the image into Bestemming. Bron is blanked and its Tag cleared at the
    ''' start, and callers set the new Tag and pawn location themselves. Errors are written to the
    ''' debug log when Debugrun is set and shown in a message box.
    ''' </summary>
    Sub MoveFromA2B(ByRef Bron As PictureBox, ByRef Bestemming As PictureBox)
        If Debugrun Then WriteLog("[MoveFromA2B] start")
        Try
            MainFrm.pb_temp.Image = Bron.Image
            MainFrm.pb_temp.Parent = MainFrm
            MainFrm.pb_temp.Location = Bron.Location
            Application.DoEvents()
            MainFrm.pb_temp.Visible = True

            Dim X, Y, stepY As Single
            Dim stepX As Long
            Dim waitloop As Integer = 5
            Dim speedstep = 25
            '
            ' NU ZOEKEN
            '
            MainFrm.pb_temp.BringToFront()
            ' The source is emptied before the flight, and both home cells are then repainted, so
            ' a home cell still holding pawns of its colour is not left blank.
            Bron.Image = Nothing
            Bron.Tag = ""
            CorrectGreenHome()
            CorrectRedHome()
            Dim xBegin As Long = MainFrm.pb_temp.Location.X
            Dim yBegin As Long = MainFrm.pb_temp.Location.Y
            Dim xEinde As Long = Bestemming.Location.X
            Dim yEinde As Long = Bestemming.Location.Y
            xBegin = MainFrm.pb_temp.Location.X
            yBegin = MainFrm.pb_temp.Location.Y
            xEinde = Bestemming.Location.X
            yEinde = Bestemming.Location.Y
            '
            If yBegin = yEinde Then
                ' Same row: the piece slides horizontally 5 pixels at a time with a 5 ms pause per
                ' step, and the final Left snaps to the destination because the loop may stop
                ' short of it.
                stepY = 1
                If xEinde > xBegin Then
                    stepX = 5
                Else
                    stepX = -5
                End If
                Y = yBegin
                For X = xBegin To xEinde Step stepX * stepY
                    MainFrm.pb_temp.Location = New Point(X, Y)
                    Application.DoEvents()
                    Thread.Sleep(waitloop)
                    MainFrm.pb_temp.BringToFront()
                Next
                MainFrm.pb_temp.Left = Bestemming.Left
            Else
                '
                ' Walk stepX by stepX
                '
                If yEinde > yBegin Then
                    stepX = 10
                Else
                    stepX = -10
                End If
                ' Different rows: Y steps by 10 toward the target and X advances by the slope
                ' times 10, with 25 ms per step. Example: from (100, 200) to (160, 260) the slope
                ' is 60 / 60 = 1, so each step adds 10 to both. The final Left and Top snap to the
                ' destination.
                stepY = (xEinde - xBegin) / (Math.Abs(yBegin - yEinde))
                X = xBegin
                For Y = yBegin To yEinde Step stepX
                    X = X + (stepY * Math.Abs(stepX))
                    MainFrm.pb_temp.Location = New Point(X, Y)
                    Application.DoEvents()
                    Thread.Sleep(speedstep)
                    MainFrm.pb_temp.BringToFront()
                Next
                MainFrm.pb_temp.Left = Bestemming.Left
                MainFrm.pb_temp.Top = Bestemming.Top
            End If

            ' The image is copied into the destination, and pb_temp is hidden and parked at 0,0
            ' for the next animation.
            MainFrm.pb_temp.BringToFront()
            Bestemming.BringToFront()
            Bestemming.Image = MainFrm.pb_temp.Image
            MainFrm.pb_temp.Visible = False
            MainFrm.pb_temp.Location = New Point(0, 0)

            If Debugrun Then WriteLog("[MoveFromA2B] einde")
        Catch ex As Exception
            If Debugrun Then WriteLog("------ERROR DUMP------")
            If Debugrun Then WriteLog("[MoveFromA2B] Error")
            If Debugrun Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun Then WriteLog(ex.Message)
            If Debugrun Then WriteLog(ex.StackTrace)
            If Debugrun Then WriteLog("----------------------")
            MsgBox("[MoveFromA2B] Error: " & ex.Message)
        End Try
    End Sub

    Sub Info(ByVal tekst As String)
        '===========================================
        ' Laat tracking, toestand en richting zien.
        '===========================================
        MainFrm.txt_info.Text = tekst
    End Sub

    Sub Clear_Info()
        MainFrm.txt_info.Text = ""
    End Sub

    ''' <summary>
    ''' Inserting at index 0 puts the newest entry at the top of the history list.
    ''' </summary>
    Sub log(ByRef Txt As String)
        ' Do the actual logging to the listbox
        MainFrm.lst_log.Items.Insert(0, Txt)
    End Sub

    ''' <summary>
    ''' Builds a stack trace from the exception with file information and reports the line of its
    ''' top frame; the number is 0 when no line information is available.
    ''' </summary>
    Function GetErrorLineNumber(ByRef ex As Exception) As String
        Dim line As String

        Dim st As New StackTrace(True)
        st = New StackTrace(ex, True)

        line = "Error at Line: " + st.GetFrame(0).GetFileLineNumber().ToString()

        Return line
    End Function

    ''' <summary>
    ''' Appends one line to DebugLogFile, creating LogDir first when it is missing. The writer is
    ''' flushed and disposed on each call, so every message is written out before the call returns.
    ''' A failure shows a message box instead of throwing.
    ''' </summary>
    Sub WriteLog(ByVal Msg As String)
        Try
            If Not IO.Directory.Exists(LogDir) Then
                IO.Directory.CreateDirectory(LogDir)
            End If
            Using w As StreamWriter = File.AppendText(DebugLogFile)
                w.Write(Msg & vbCrLf)
                ' Update the underlying file.
                w.Flush()
            End Using
        Catch ex As Exception
            MsgBox("[WriteLog] error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shortens MyString to fit Width pixels in Font. With ModifyString in the flags, MeasureText
    ''' rewrites the string passed to it, for example with an ellipsis depending on FormatFlags, so
    ''' a copy is measured to keep the caller's string unchanged.
    ''' </summary>
    Public Function CompactString(ByVal MyString As String, ByVal Width As Integer, ByVal Font As Font, ByVal FormatFlags As TextFormatFlags) As String

        Dim textToMeasure As String = String.Copy(MyString)
        MeasureText(textToMeasure, Font, New Size(Width, 0), FormatFlags Or TextFormatFlags.ModifyString)
        Return textToMeasure
    End Function

End Module
