' Runs a stick-throwing board game's main form: a throw draws four random values in 0..59, and
' each even value counts one point, with no even values counting as five. Before the final draw, a
' random run of animation frames plays on the UI thread, kept visible by DoEvents. The score then
' goes to lbl_score and to ProcessThrow. The menu commands for new game, save, restore and exit
' check the string GameStage against "Running" and read the shared CancelWasPressed flag after
' each modal dialog returns, resetting it to False. Each board field's picture box forwards its
' mouse and drag events to shared DoBoard routines, so board behaviour lives there rather than in
' these per-field wrappers.
Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

    'Helper function to mock sticks while 
    'throwing: Show images of backside and frontside of sticks randomly
    Private Sub Mock_sticks()
        ' Each stick gets its own Floor(60 * Rnd()) value in 0..59. An even value shows the back
        ' image and an odd one the front, so 30 of the 60 values lead to each face. No Tag or
        ' score is touched here; only the four images change, giving the visual churn that
        ' btn_cast_Click repeats before its scoring draw.
        Dim dice1, dice2, dice3, dice4 As Integer

        ' Randomize with no argument reseeds the generator from the system timer before every one
        ' of the four draws.
        Randomize()
        dice1 = Math.Floor(60 * Rnd())
        Randomize()
        dice2 = Math.Floor(60 * Rnd())
        Randomize()
        dice3 = Math.Floor(60 * Rnd())
        Randomize()
        dice4 = Math.Floor(60 * Rnd())

        ' Parity picks the face: for example, 42 is even and shows stick_back, while 17 is odd and
        ' shows stick_front.
        If dice1 Mod 2 = 0 Then
            dice1 = 0
            stick1.Image = graphics.stick_back.Image
        Else
            dice1 = 1
            stick1.Image = graphics.stick_front.Image
        End If

        If dice2 Mod 2 = 0 Then
            dice2 = 0
            stick2.Image = graphics.stick_back.Image
        Else
            stick2.Image = graphics.stick_front.Image
            dice2 = 1
        End If

        If dice3 Mod 2 = 0 Then
            dice3 = 0
            stick3.Image = graphics.stick_back.Image
        Else
            dice3 = 1
            stick3.Image = graphics.stick_front.Image
        End If

        If dice4 Mod 2 = 0 Then
            stick4.Image = graphics.stick_back.Image
        Else
            stick4.Image = graphics.stick_front.Image
        End If
        ' btn_cast_Click calls this in a loop on the UI thread with a sleep between calls, so
        ' pumping messages here is what lets each frame's images actually repaint.
        Application.DoEvents()
    End Sub


    ' throw dice to create a move-score (number of fields to move)
    ' random move of stones in turns
    Public Sub btn_cast_Click(sender As System.Object, e As System.EventArgs) Handles btn_cast.Click
        ' Works in three stages: guard against a second entry or a pending selection, play a
        ' random-length animation, then draw four scoring values whose count of even values
        ' becomes the score passed to ProcessThrow.
        Dim score As Integer
        Dim theDice As Integer
        Dim dice1, dice2, dice3, dice4 As Integer
        Dim numSteps As Integer
        ' The DoEvents calls in this handler and in Mock_sticks can let a second Click be
        ' dispatched while the first is still animating; this flag makes that nested call return
        ' at once.
        If DiceClickBeingProcessed Then
            Exit Sub
        End If
        DiceClickBeingProcessed = True
        ' While a selection is pending no throw is allowed, and the flag is cleared on this path
        ' so that later clicks are not blocked.
        If Waiting4Selection Then
            DiceClickBeingProcessed = False
            Exit Sub
        End If
        ' The disabled picture is painted before the button is disabled, and the button stays
        ' disabled when this handler returns, because nothing here re-enables it.
        btn_cast.Image = graphics.pb_cast_disabled.Image
        Application.DoEvents()
        btn_cast.Enabled = False
        score = 0
        theDice = CInt(Math.Floor(12 * Rnd())) + 1

        ' now mock throwing sticks
        Randomize()
        ' numSteps falls in 1..25, and each frame is followed by a 100 ms sleep, so the animation
        ' holds the UI thread for roughly 0.1 to 2.5 seconds.
        numSteps = CInt(Math.Floor(25 * Rnd())) + 1
        For Q As Integer = 1 To numSteps
            Mock_sticks()
            System.Threading.Thread.Sleep(100)
        Next

        ' Same 0..59 draws as Mock_sticks, but these four values decide the score and the saved
        ' Tags.
        Randomize()
        dice1 = Math.Floor(60 * Rnd())
        Randomize()
        dice2 = Math.Floor(60 * Rnd())
        Randomize()
        dice3 = Math.Floor(60 * Rnd())
        Randomize()
        dice4 = Math.Floor(60 * Rnd())


        ' An even value scores a point, shows the back image and stores Tag "1"; an odd value
        ' shows the front and stores "0". The first stick assigns 1 instead of adding, which is
        ' equivalent because score was just set to 0. Example: values 14, 33, 8, 51 are even, odd,
        ' even, odd, giving score 2 and Tags "1", "0", "1", "0".
        If dice1 Mod 2 = 0 Then
            score = 1
            stick1.Image = graphics.stick_back.Image
            stick1.Tag = "1" 'save last status
        Else
            stick1.Image = graphics.stick_front.Image
            stick1.Tag = "0" 'save last status
        End If

        If dice2 Mod 2 = 0 Then
            score += 1
            stick2.Image = graphics.stick_back.Image
            stick2.Tag = "1" 'save last status
        Else
            stick2.Image = graphics.stick_front.Image
            stick2.Tag = "0" 'save last status
        End If

        If dice3 Mod 2 = 0 Then
            score += 1
            stick3.Tag = "1" 'save last status
            stick3.Image = graphics.stick_back.Image
        Else
            stick3.Image = graphics.stick_front.Image
            stick3.Tag = "0" 'save last status
        End If

        If dice4 Mod 2 = 0 Then
            score += 1
            stick4.Image = graphics.stick_back.Image
            stick4.Tag = "1" 'save last status
        Else
            stick4.Image = graphics.stick_front.Image
            stick4.Tag = "0" 'save last status
        End If

        ' With no even value, all four sticks show the front and the throw counts as 5, so scores
        ' run from 1 to 5. Example: 3, 21, 45, 59 are all odd, so the score goes from 0 to 5.
        If score = 0 Then
            score = 5
        End If

        lbl_score.Text = score.ToString
        Application.DoEvents()
        ' The flag is cleared before ProcessThrow, so it only guards the throw itself and not the
        ' move handling that follows.
        DiceClickBeingProcessed = False
        ProcessThrow(score)
    End Sub

    ''' <summary>
    ''' Delegates to GenerateVeldenDefinitie; unlike the other handlers in this class, it carries no
    ''' Handles clause.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        GenerateVeldenDefinitie()
    End Sub

    'mouse enters the new-game button area
    Private Sub btn_new_game_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btn_new_game.MouseEnter
        btn_new_game.Image = graphics.pb_new_game_gotfocus.Image
    End Sub

    'mouse moves away from the new-game button area
    Private Sub btn_new_game_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btn_new_game.MouseLeave
        btn_new_game.Image = graphics.pb_new_game_active.Image
    End Sub

    'mouse enters the cast button area
    Private Sub btn_cast_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btn_cast.MouseEnter
        ' Shows the focus image only when a game is running and no selection is pending, which is
        ' the same state in which btn_cast_Click accepts a throw; otherwise the button keeps its
        ' disabled look.
        If GameStage = "Running" And Waiting4Selection = False Then
            btn_cast.Image = graphics.pb_cast_gotfocus.Image
        Else
            btn_cast.Image = graphics.pb_cast_disabled.Image
        End If
    End Sub

    'mouse leaves the cast button area
    Private Sub btn_cast_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btn_cast.MouseLeave
        ' Uses the same condition as MouseEnter, so moving the mouse away never gives a
        ' disabled-looking button an active image.
        If GameStage = "Running" And Waiting4Selection = False Then
            btn_cast.Image = graphics.pb_cast_enabled.Image
        Else
            btn_cast.Image = graphics.pb_cast_disabled.Image
        End If
    End Sub

    'Clear Game Info button
    Private Sub btn_clear_Click(sender As System.Object, e As System.EventArgs) Handles btn_clear.Click
        ' Empties both the info area, through Clear_Info, and the lst_log list.
        Clear_Info()
        lst_log.Items.Clear()
    End Sub

#Region "Menu buttons pushed"
    ''' <summary>
    ''' Asks for confirmation only while a game is running, then opens ChoosePlayers modally.
    ''' CancelWasPressed is read after the dialog returns and is reset to False, so a stale True
    ''' cannot abort the next dialog-driven command. SetUpNewGame runs only when the dialog was not
    ''' cancelled.
    ''' </summary>
    Private Sub btn_new_game_Click(sender As System.Object, e As System.EventArgs) Handles btn_new_game.Click
        Dim dialogResult As MsgBoxResult

        If GameStage = "Running" Then
            ' Any answer other than Yes keeps the current game, logs that it continues and leaves
            ' without opening the dialog.
            dialogResult = MsgBox("Realy stop current game and reset board?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Game interrupted by user")
            If dialogResult = MsgBoxResult.Yes Then
                ChoosePlayers.ShowDialog()
                If CancelWasPressed = True Then
                    CancelWasPressed = False
                    Exit Sub
                End If
                SetUpNewGame()
            Else
                log("Game continues..")
                Exit Sub
            End If
        Else
            ' With no game running, the confirmation is skipped and the player dialog opens
            ' directly.
            ChoosePlayers.ShowDialog()
            If CancelWasPressed = True Then
                CancelWasPressed = False
                Exit Sub
            End If
            SetUpNewGame()
        End If
    End Sub

    ''' <summary>
    ''' Repeats btn_new_game_Click step for step, so a change to one belongs in both.
    ''' </summary>
    Private Sub NewGameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewGameToolStripMenuItem.Click
        Dim dialogResult As MsgBoxResult

        If GameStage = "Running" Then
            dialogResult = MsgBox("Realy stop current game and reset board?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Game interrupted by user")
            If dialogResult = MsgBoxResult.Yes Then
                ChoosePlayers.ShowDialog()
                If CancelWasPressed = True Then
                    CancelWasPressed = False
                    Exit Sub
                End If
                SetUpNewGame()
            Else
                log("Game continues..")
                Exit Sub
            End If
        Else
            ChoosePlayers.ShowDialog()
            If CancelWasPressed = True Then
                CancelWasPressed = False
                Exit Sub
            End If
            SetUpNewGame()
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' Saving is refused unless GameStage is exactly "Running"; an information box is shown and
        ' SaveGame never opens.
        If GameStage <> "Running" Then
            MsgBox("One can only save running Games.", MsgBoxStyle.Information, "Alquerque says:")
            Exit Sub
        End If
        SaveGame.ShowDialog()
        ' The reset keeps the shared flag from cancelling the next command; nothing else runs
        ' after the dialog either way.
        If CancelWasPressed = True Then
            CancelWasPressed = False
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Dim dialogResult As MsgBoxResult

        If GameStage = "Running" Then
            ' Only a Yes answer continues to Restoregame; when no game is running, the restore
            ' dialog opens without asking.
            dialogResult = MsgBox("Realy stop current game and restore a previous game?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Game interrupted by user")
            Select Case dialogResult
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.No
                    Exit Sub
            End Select
        End If

        Restoregame.ShowDialog()
        If CancelWasPressed = True Then
            CancelWasPressed = False
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Opens RemoveSaveGames with no GameStage check, so it is available in every stage.
        RemoveSaveGames.ShowDialog()
    End Sub

    '#Close button clicked by user 
    Private Sub ExitGameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitGameToolStripMenuItem.Click
        ' Exits the application, asking first only when a game is running.
        Dim dialogresult As MsgBoxResult

        ' The box offers OK and Cancel, so OK is the confirming answer; any other result, such as
        ' Cancel, returns and the game continues.
        If GameStage = "Running" Then
            dialogresult = MsgBox(" Please confirm to Stop and Exit this game.", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Puluc asks:")
            Select Case dialogresult
                Case MsgBoxResult.Ok, MsgBoxResult.Yes
                    ' Marks the game stopped before closing. The End statement after
                    ' Application.Exit then halts the process at once, so no code after it runs.
                    GameStage = "Idle"
                    Me.Close()
                    Application.Exit()
                    End
                Case Else
                    Exit Sub
            End Select
        Else
            ' With no game running, the form closes and the process ends without a prompt.
            Me.Close()
            Application.Exit()
            End
        End If

    End Sub
#End Region

#Region "Board click handlers"
    ''' <summary>
    ''' Field G1's wrappers forward each event unchanged to the shared DoBoard routines, and every
    ''' field below repeats this pattern, so any change to how the board reacts belongs in those
    ''' routines.
    ''' </summary>
    Private Sub pb_G1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G1.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' Passes the field twice, as the raw sender and as a typed PictureBox, so DoBoardDragEnter
    ''' receives the target field without casting again.
    ''' </summary>
    Private Sub pb_G1_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G1.DragEnter
        Dim mysender As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, mysender)
    End Sub

    Private Sub pb_G1_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G1.DragDrop

        ' The dragged field is read from the drag payload by type. If the payload holds no
        ' PictureBox, GetData yields Nothing and DoBoardDragDrop receives Nothing as the dragged
        ' field. pbDroppedAt is always the field this handler belongs to.
        Dim pbDragged As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim pbDroppedAt As PictureBox = CType(sender, PictureBox)
        DoBoardDragDrop(sender, e, pbDragged, pbDroppedAt)
    End Sub

    Private Sub pb_G1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G1.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    ' left-MOUSE button is down -> user is dragging - move image and make it semi-transparent
    Private Sub pb_G1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G1.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    'mouse or drag-drop moves away from the field
    Private Sub pb_G1MouseLeave(sender As Object, e As System.EventArgs) Handles pb_G1.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_G1_DragLeave(sender As Object, e As System.EventArgs) Handles pb_G1.DragLeave
        ' Passes pb_G1 by name as the third argument instead of casting sender; both refer to the
        ' same control because this handler is bound only to pb_G1.
        DoBoardDragLeave(sender, e, pb_G1)
    End Sub
    ''' <summary>
    ''' Field G9 uses the same forwarding; its wrappers must stay identical to G1's apart from the
    ''' control named in Handles and in DragLeave.
    ''' </summary>
    Private Sub pb_G9_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G9.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_G9_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G9.DragEnter
        Dim mysender As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, mysender)
    End Sub

    Private Sub pb_G9_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G9.DragDrop

        Dim pbDragged As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim pbDroppedAt As PictureBox = CType(sender, PictureBox)
        ' As with G1, a payload without a PictureBox reaches DoBoardDragDrop as Nothing.
        DoBoardDragDrop(sender, e, pbDragged, pbDroppedAt)
    End Sub

    Private Sub pb_G9_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G9.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    ' left-MOUSE button is down -> user is dragging - move image and make it semi-transparent
    Private Sub pb_G9_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G9.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    'mouse or drag-drop moves away from the field
    Private Sub pb_G9MouseLeave(sender As Object, e As System.EventArgs) Handles pb_G9.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_G9_DragLeave(sender As Object, e As System.EventArgs) Handles pb_G9.DragLeave
        ' The explicit control must match the Handles target, or DoBoardDragLeave would act on a
        ' different field than the one the drag left.
        DoBoardDragLeave(sender, e, pb_G9)
    End Sub
    ''' <summary>
    ''' Field G7 wrappers follow the same pattern as G1.
    ''' </summary>
    Private Sub pb_G7_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G7.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_G7_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G7.DragEnter
        Dim mysender As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, mysender)
    End Sub

    Private Sub pb_G7_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G7.DragDrop

        Dim pbDragged As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim pbDroppedAt As PictureBox = CType(sender, PictureBox)
        DoBoardDragDrop(sender, e, pbDragged, pbDroppedAt)
    End Sub

    Private Sub pb_G7_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G7.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    ' left-MOUSE button is down -> user is dragging - move image and make it semi-transparent
    Private Sub pb_G7_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G7.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    'mouse or drag-drop moves away from the field
    Private Sub pb_G7MouseLeave(sender As Object, e As System.EventArgs) Handles pb_G7.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_G7_DragLeave(sender As Object, e As System.EventArgs) Handles pb_G7.DragLeave
        ' The third argument names pb_G7, the control this handler is bound to.
        DoBoardDragLeave(sender, e, pb_G7)
    End Sub
    ''' <summary>
    ''' Field G6 wrappers follow the same pattern as G1.
    ''' </summary>
    Private Sub pb_G6_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G6.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_G6_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G6.DragEnter
        Dim mysender As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, mysender)
    End Sub

    Private Sub pb_G6_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G6.DragDrop

        Dim pbDragged As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim pbDroppedAt As PictureBox = CType(sender, PictureBox)
        DoBoardDragDrop(sender, e, pbDragged, pbDroppedAt)
    End Sub

    Private Sub pb_G6_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G6.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    ' left-MOUSE button is down -> user is dragging - move image and make it semi-transparent
    Private Sub pb_G6_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G6.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    'mouse or drag-drop moves away from the field
    Private Sub pb_G6MouseLeave(sender As Object, e As System.EventArgs) Handles pb_G6.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_G6_DragLeave(sender As Object, e As System.EventArgs) Handles pb_G6.DragLeave
        ' The third argument names pb_G6, the control this handler is bound to.
        DoBoardDragLeave(sender, e, pb_G6)
    End Sub
    ''' <summary>
    ''' Field G5 wrappers follow the same pattern as G1.
    ''' </summary>
    Private Sub pb_G5_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G5.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_G5_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G5.DragEnter
        Dim mysender As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, mysender)
    End Sub

    Private Sub pb_G5_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G5.DragDrop

        Dim pbDragged As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim pbDroppedAt As PictureBox = CType(sender, PictureBox)
        DoBoardDragDrop(sender, e, pbDragged, pbDroppedAt)
    End Sub

    Private Sub pb_G5_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G5.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    ' left-MOUSE button is down -> user is dragging - move image and make it semi-transparent
    Private Sub pb_G5_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G5.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    'mouse or drag-drop moves away from the field
    Private Sub pb_G5MouseLeave(sender As Object, e As System.EventArgs) Handles pb_G5.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_G5_DragLeave(sender As Object, e As System.EventArgs) Handles pb_G5.DragLeave
        ' The third argument names pb_G5, the control this handler is bound to.
        DoBoardDragLeave(sender, e, pb_G5)
    End Sub
    ''' <summary>
    ''' Field G4 wrappers follow the same pattern as G1.
    ''' </summary>
    Private Sub pb_G4_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G4.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_G4_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G4.DragEnter
        Dim mysender As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, mysender)
    End Sub

    Private Sub pb_G4_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G4.DragDrop

        Dim pbDragged As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim pbDroppedAt As PictureBox = CType(sender, PictureBox)
        DoBoardDragDrop(sender, e, pbDragged, pbDroppedAt)
    End Sub

    Private Sub pb_G4_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G4.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    ' left-MOUSE button is down -> user is dragging - move image and make it semi-transparent
    Private Sub pb_G4_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G4.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    'mouse or drag-drop moves away from the field
    Private Sub pb_G4MouseLeave(sender As Object, e As System.EventArgs) Handles pb_G4.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_G4_DragLeave(sender As Object, e As System.EventArgs) Handles pb_G4.DragLeave
        ' The third argument names pb_G4, the control this handler is bound to.
        DoBoardDragLeave(sender, e, pb_G4)
    End Sub
    ''' <summary>
    ''' Field G3 wrappers follow the same pattern as G1.
    ''' </summary>
    Private Sub pb_G3_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G3.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_G3_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G3.DragEnter
        Dim mysender As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, mysender)
    End Sub

    Private Sub pb_G3_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G3.DragDrop

        Dim pbDragged As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim pbDroppedAt As PictureBox = CType(sender, PictureBox)
        DoBoardDragDrop(sender, e, pbDragged, pbDroppedAt)
    End Sub

    Private Sub pb_G3_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G3.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    ' left-MOUSE button is down -> user is dragging - move image and make it semi-transparent
    Private Sub pb_G3_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G3.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    'mouse or drag-drop moves away from the field
    Private Sub pb_G3MouseLeave(sender As Object, e As System.EventArgs) Handles pb_G3.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_G3_DragLeave(sender As Object, e As System.EventArgs) Handles pb_G3.DragLeave
        ' The third argument names pb_G3, the control this handler is bound to.
        DoBoardDragLeave(sender, e, pb_G3)
    End Sub
    ''' <summary>
    ''' Field G8 wrappers follow the same pattern as G1.
    ''' </summary>
    Private Sub pb_G8_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G8.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_G8_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G8.DragEnter
        Dim mysender As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, mysender)
    End Sub

    Private Sub pb_G8_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G8.DragDrop

        Dim pbDragged As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim pbDroppedAt As PictureBox = CType(sender, PictureBox)
        DoBoardDragDrop(sender, e, pbDragged, pbDroppedAt)
    End Sub

    Private Sub pb_G8_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G8.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    ' left-MOUSE button is down -> user is dragging - move image and make it semi-transparent
    Private Sub pb_G8_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G8.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    'mouse or drag-drop moves away from the field
    Private Sub pb_G8MouseLeave(sender As Object, e As System.EventArgs) Handles pb_G8.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_G8_DragLeave(sender As Object, e As System.EventArgs) Handles pb_G8.DragLeave
        ' The third argument names pb_G8, the control this handler is bound to.
        DoBoardDragLeave(sender, e, pb_G8)
    End Sub
    ''' <summary>
    ''' Field G2 wrappers follow the same pattern as G1.
    ''' </summary>
    Private Sub pb_G2_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G2.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_G2_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G2.DragEnter
        Dim mysender As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, mysender)
    End Sub

    Private Sub pb_G2_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_G2.DragDrop

        Dim pbDragged As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim pbDroppedAt As PictureBox = CType(sender, PictureBox)
        DoBoardDragDrop(sender, e, pbDragged, pbDroppedAt)
    End Sub

    Private Sub pb_G2_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G2.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    ' left-MOUSE button is down -> user is dragging - move image and make it semi-transparent
    Private Sub pb_G2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_G2.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    'mouse or drag-drop moves away from the field
    Private Sub pb_G2MouseLeave(sender As Object, e As System.EventArgs) Handles pb_G2.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_G2_DragLeave(sender As Object, e As System.EventArgs) Handles pb_G2.DragLeave
        ' The third argument names pb_G2, the control this handler is bound to.
        DoBoardDragLeave(sender, e, pb_G2)
    End Sub
    ''' <summary>
    ''' Field F1 wrappers use the same shared routines as the G fields, so F and G fields react
    ''' identically to mouse and drag input.
    ''' </summary>
    Private Sub pb_F1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_F1.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_F1_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_F1.DragEnter
        Dim mysender As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, mysender)
    End Sub

    Private Sub pb_F1_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_F1.DragDrop

        Dim pbDragged As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim pbDroppedAt As PictureBox = CType(sender, PictureBox)
        DoBoardDragDrop(sender, e, pbDragged, pbDroppedAt)
    End Sub

    Private Sub pb_F1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_F1.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    ' left-MOUSE button is down -> user is dragging - move image and make it semi-transparent
    Private Sub pb_F1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_F1.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    'mouse or drag-drop moves away from the field
    Private Sub pb_F1MouseLeave(sender As Object, e As System.EventArgs) Handles pb_F1.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_F1_DragLeave(sender As Object, e As System.EventArgs) Handles pb_F1.DragLeave
        ' The third argument names pb_F1, the control this handler is bound to.
        DoBoardDragLeave(sender, e, pb_F1)
    End Sub
    ''' <summary>
    ''' Field F9 forwards mouse-up, drag-enter, drop and mouse-move events through the same routines
    ''' as the other fields.
    ''' </summary>
    Private Sub pb_F9_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_F9.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_F9_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_F9.DragEnter
        Dim mysender As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, mysender)
    End Sub

    Private Sub pb_F9_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_F9.DragDrop

        ' The dragged and target fields are resolved exactly as for the G fields before being
        ' handed on.
        Dim pbDragged As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim pbDroppedAt As PictureBox = CType(sender, PictureBox)
        DoBoardDragDrop(sender, e, pbDragged, pbDroppedAt)
    End Sub

    ''' <summary>
    ''' Mouse movement over F9 goes to DoBoardMouseMove with the unchanged sender and arguments.
    ''' </summary>
    Private Sub pb_F9_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_F9.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

#End Region


End Class
