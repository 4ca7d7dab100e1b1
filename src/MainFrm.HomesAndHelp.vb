' Routes mouse and drag-and-drop events from the board's picture boxes into the form's shared
' DoBoard routines, and handles the help menu items. The board controls are pb_I8, pb_I2 and five
' home squares each for green and red. Every board handler only forwards its arguments, so
' behaviour for all these controls lives in the shared routines, and changing one of them changes
' every square wired here. For drag targets, Windows Forms raises DragEnter when a drag arrives,
' then either DragDrop on release or DragLeave if the pointer exits. DragEnter and DragDrop hand
' over the receiving PictureBox, and DragDrop also takes the dragged PictureBox out of the drag
' data. The menu handlers open an about dialog, a second dialog form, a PDF guide beside the
' executable, and a compiled help file.
Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form


  ''' <summary>
  ''' Because the handler only forwards, DoBoardMouseMove must work out which square is involved
  ''' from sender. The same shared routine serves every MouseMove in this file.
  ''' </summary>
  Private Sub pb_I8_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_I8.MouseMove
    DoBoardMouseMove(sender, e)


  End Sub

  ''' <summary>
  ''' Any decision about starting a drag from this square is left to DoBoardMouseDown, which
  ''' receives the pressed button and cursor position in e.
  ''' </summary>
  Private Sub pb_I8_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_I8.MouseDown
    DoBoardMouseDown(sender, e)

  End Sub

  ''' <summary>
  ''' MouseLeave carries plain EventArgs with no position, so only sender identifies the square to
  ''' DoBoardMouseLeave.
  ''' </summary>
  Private Sub pb_I8MouseLeave(sender As Object, e As EventArgs) Handles pb_I8.MouseLeave
    DoBoardMouseLeave(sender, e)

  End Sub

  ''' <summary>
  ''' Passes the pb_I8 field itself rather than casting sender. Both refer to the same control,
  ''' because the Handles clause ties this handler only to pb_I8.
  ''' </summary>
  Private Sub pb_I8_DragLeave(sender As Object, e As EventArgs) Handles pb_I8.DragLeave
    DoBoardDragLeave(sender, e, pb_I8)

  End Sub

  ''' <summary>
  ''' Forwards the button release, with its position and button in e, to the shared DoBoardMouseUp.
  ''' </summary>
  Private Sub pb_I2_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_I2.MouseUp
   DoBoardMouseUp(sender, e)
  End Sub

  ''' <summary>
  ''' The implicit narrowing from Object to PictureBox compiles only without Option Strict. It would
  ''' throw InvalidCastException if sender were not a PictureBox, which the Handles clause rules out
  ''' here.
  ''' </summary>
  Private Sub pb_I2_DragEnter(sender As Object, e As DragEventArgs) Handles pb_I2.DragEnter
    Dim pb As PictureBox = sender
    DoBoardDragEnter(sender, e, pb)
  End Sub

 ''' <summary>
 ''' pb_source is the piece being dragged and pb_sender is the square it lands on, which is always
 ''' the sender here.
 ''' </summary>
 Private Sub pb_I2_DragDrop(sender As Object, e As DragEventArgs) Handles pb_I2.DragDrop

    ' Both variables are typed PictureBox, so the Object values from GetData and sender are
    ' converted on assignment.
    Dim pb_source, pb_sender As System.Windows.Forms.PictureBox
    ' GetData asks for data stored under the PictureBox type's format. It yields Nothing when the
    ' drag carries nothing in that format, such as a file dragged in from outside the program, so
    ' DoBoardDragDrop can receive a Nothing source.
    pb_source = e.Data.GetData(GetType(PictureBox))
    pb_sender = sender
    DoBoardDragDrop(sender, e, pb_source, pb_sender)

  End Sub

  ''' <summary>
  ''' pb_I2 gets the same forwarding set as the home squares, so moving the pointer over it reaches
  ''' DoBoardMouseMove exactly as for them.
  ''' </summary>
  Private Sub pb_I2_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_I2.MouseMove
    DoBoardMouseMove(sender, e)
  End Sub

  Private Sub pb_I2_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_I2.MouseDown
    DoBoardMouseDown(sender, e)
  End Sub

  Private Sub pb_I2MouseLeave(sender As Object, e As EventArgs) Handles pb_I2.MouseLeave
    DoBoardMouseLeave(sender, e)
  End Sub

  Private Sub pb_I2_DragLeave(sender As Object, e As EventArgs) Handles pb_I2.DragLeave
    DoBoardDragLeave(sender, e, pb_I2)
  End Sub


  ''' <summary>
  ''' Each green home square, 1 to 5, repeats the same seven-handler group. Adding a square means
  ''' adding a matching group with its own Handles clauses.
  ''' </summary>
  Private Sub pb_green_home2_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_green_home2.MouseUp
    DoBoardMouseUp(sender, e)
  End Sub

  Private Sub pb_green_home2_DragEnter(sender As Object, e As DragEventArgs) Handles pb_green_home2.DragEnter
    Dim pb As PictureBox = sender
    DoBoardDragEnter(sender, e, pb)

  End Sub

  ''' <summary>
  ''' Same drop path as pb_I2: the source comes from the drag data, and the target is this home
  ''' square receiving the drop.
  ''' </summary>
  Private Sub pb_green_home2_DragDrop(sender As Object, e As DragEventArgs) Handles pb_green_home2.DragDrop


    Dim pb_source, pb_sender As System.Windows.Forms.PictureBox
    pb_source = e.Data.GetData(GetType(PictureBox))
    pb_sender = sender
    DoBoardDragDrop(sender, e, pb_source, pb_sender)

  End Sub

  Private Sub pb_green_home2_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_green_home2.MouseMove
    DoBoardMouseMove(sender, e)

  End Sub

  Private Sub pb_green_home2_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_green_home2.MouseDown
    DoBoardMouseDown(sender, e)
  End Sub

  Private Sub pb_green_home2MouseLeave(sender As Object, e As EventArgs) Handles pb_green_home2.MouseLeave
    DoBoardMouseLeave(sender, e)
  End Sub
  Private Sub pb_green_home2_DragLeave(sender As Object, e As EventArgs) Handles pb_green_home2.DragLeave

    ' Hands over pb_green_home2 explicitly, so renaming the control means changing both the
    ' Handles clause and this argument.
    DoBoardDragLeave(sender, e, pb_green_home2)
  End Sub

  ''' <summary>
  ''' Green home 3 mirrors home 2; only the control named in each Handles clause and DragLeave
  ''' argument differs.
  ''' </summary>
  Private Sub pb_green_home3_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_green_home3.MouseUp
    DoBoardMouseUp(sender, e)
  End Sub

  Private Sub pb_green_home3_DragEnter(sender As Object, e As DragEventArgs) Handles pb_green_home3.DragEnter
    Dim pb As PictureBox = sender
    DoBoardDragEnter(sender, e, pb)

  End Sub

  Private Sub pb_green_home3_DragDrop(sender As Object, e As DragEventArgs) Handles pb_green_home3.DragDrop

    Dim pb_source, pb_sender As System.Windows.Forms.PictureBox
    pb_source = e.Data.GetData(GetType(PictureBox))
    pb_sender = sender
    DoBoardDragDrop(sender, e, pb_source, pb_sender)
  End Sub

  Private Sub pb_green_home3_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_green_home3.MouseMove
    DoBoardMouseMove(sender, e)

  End Sub

  Private Sub pb_green_home3_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_green_home3.MouseDown
    DoBoardMouseDown(sender, e)

  End Sub

  Private Sub pb_green_home3MouseLeave(sender As Object, e As EventArgs) Handles pb_green_home3.MouseLeave
    DoBoardMouseLeave(sender, e)
  End Sub

  Private Sub pb_green_home3_DragLeave(sender As Object, e As EventArgs) Handles pb_green_home3.DragLeave
    DoBoardDragLeave(sender, e, pb_green_home3)
  End Sub


  Private Sub pb_green_home4_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_green_home4.MouseUp
    DoBoardMouseUp(sender, e)
  End Sub

  ''' <summary>
  ''' Whatever DoBoardDragEnter sets in e.Effect decides whether Windows Forms later raises DragDrop
  ''' on this square, since an effect left at None rejects the drop.
  ''' </summary>
  Private Sub pb_green_home4_DragEnter(sender As Object, e As DragEventArgs) Handles pb_green_home4.DragEnter
    Dim pb As PictureBox = sender
    DoBoardDragEnter(sender, e, pb)

  End Sub

  Private Sub pb_green_home4_DragDrop(sender As Object, e As DragEventArgs) Handles pb_green_home4.DragDrop

    Dim pb_source, pb_sender As System.Windows.Forms.PictureBox
    pb_source = e.Data.GetData(GetType(PictureBox))
    pb_sender = sender
    DoBoardDragDrop(sender, e, pb_source, pb_sender)


  End Sub

  Private Sub pb_green_home4_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_green_home4.MouseMove
    DoBoardMouseMove(sender, e)

  End Sub

  Private Sub pb_green_home4_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_green_home4.MouseDown
    DoBoardMouseDown(sender, e)

  End Sub

  Private Sub pb_green_home4MouseLeave(sender As Object, e As EventArgs) Handles pb_green_home4.MouseLeave
    DoBoardMouseLeave(sender, e)

  End Sub

  Private Sub pb_green_home4_DragLeave(sender As Object, e As EventArgs) Handles pb_green_home4.DragLeave
    DoBoardDragLeave(sender, e, pb_green_home4)
  End Sub

  ''' <summary>
  ''' The green home 5 handlers follow the same order and forwarding as homes 2 to 4.
  ''' </summary>
  Private Sub pb_green_home5_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_green_home5.MouseUp
    DoBoardMouseUp(sender, e)
  End Sub

  Private Sub pb_green_home5_DragEnter(sender As Object, e As DragEventArgs) Handles pb_green_home5.DragEnter
    Dim pb As PictureBox = sender
    DoBoardDragEnter(sender, e, pb)

  End Sub

  Private Sub pb_green_home5_DragDrop(sender As Object, e As DragEventArgs) Handles pb_green_home5.DragDrop


    Dim pb_source, pb_sender As System.Windows.Forms.PictureBox
    pb_source = e.Data.GetData(GetType(PictureBox))
    pb_sender = sender
    DoBoardDragDrop(sender, e, pb_source, pb_sender)

  End Sub

  Private Sub pb_green_home5_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_green_home5.MouseMove
    DoBoardMouseMove(sender, e)

  End Sub

  Private Sub pb_green_home5_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_green_home5.MouseDown
    DoBoardMouseDown(sender, e)
  End Sub

  Private Sub pb_green_home5MouseLeave(sender As Object, e As EventArgs) Handles pb_green_home5.MouseLeave
    DoBoardMouseLeave(sender, e)
  End Sub

  Private Sub pb_green_home5_DragLeave(sender As Object, e As EventArgs) Handles pb_green_home5.DragLeave
    DoBoardDragLeave(sender, e, pb_green_home5)
  End Sub



  ''' <summary>
  ''' Green home 1 sits after home 5 in the file but is wired identically; the order of handler
  ''' groups in the file has no effect on behaviour.
  ''' </summary>
  Private Sub pb_green_home1_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_green_home1.MouseUp
    DoBoardMouseUp(sender, e)
  End Sub

  Private Sub pb_green_home1_DragEnter(sender As Object, e As DragEventArgs) Handles pb_green_home1.DragEnter
    Dim pb As PictureBox = sender
    DoBoardDragEnter(sender, e, pb)
  End Sub

  ''' <summary>
  ''' e is passed along as well, so DoBoardDragDrop can still read the drop point and allowed
  ''' effects from the DragEventArgs.
  ''' </summary>
  Private Sub pb_green_home1_DragDrop(sender As Object, e As DragEventArgs) Handles pb_green_home1.DragDrop

    Dim pb_source, pb_sender As System.Windows.Forms.PictureBox

    pb_source = e.Data.GetData(GetType(PictureBox))
    pb_sender = sender

    DoBoardDragDrop(sender, e, pb_source, pb_sender)


  End Sub

  Private Sub pb_green_home1_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_green_home1.MouseMove
    DoBoardMouseMove(sender, e)
  End Sub

  Private Sub pb_green_home1_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_green_home1.MouseDown
    DoBoardMouseDown(sender, e)
  End Sub

  Private Sub pb_green_home1MouseLeave(sender As Object, e As EventArgs) Handles pb_green_home1.MouseLeave
    DoBoardMouseLeave(sender, e)
  End Sub

  Private Sub pb_green_home1_DragLeave(sender As Object, e As EventArgs) Handles pb_green_home1.DragLeave
    DoBoardDragLeave(sender, e, pb_green_home1)
  End Sub


  ''' <summary>
  ''' Red home squares 1 to 5 use the same seven handlers as green. No colour argument is passed
  ''' here; the shared routines get only sender, e and, for drag events, the PictureBox references.
  ''' </summary>
  Private Sub pb_red_home2_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_red_home2.MouseUp
    DoBoardMouseUp(sender, e)
  End Sub

  Private Sub pb_red_home2_DragEnter(sender As Object, e As DragEventArgs) Handles pb_red_home2.DragEnter
    Dim pb As PictureBox = sender
    DoBoardDragEnter(sender, e, pb)
  End Sub

  Private Sub pb_red_home2_DragDrop(sender As Object, e As DragEventArgs) Handles pb_red_home2.DragDrop

    Dim pb_source, pb_sender As System.Windows.Forms.PictureBox

    pb_source = e.Data.GetData(GetType(PictureBox))
    pb_sender = sender

    DoBoardDragDrop(sender, e, pb_source, pb_sender)

  End Sub

  Private Sub pb_red_home2_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_red_home2.MouseMove
    DoBoardMouseMove(sender, e)
  End Sub

  Private Sub pb_red_home2_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_red_home2.MouseDown
    DoBoardMouseDown(sender, e)
  End Sub

  Private Sub pb_red_home2MouseLeave(sender As Object, e As EventArgs) Handles pb_red_home2.MouseLeave
    DoBoardMouseLeave(sender, e)
  End Sub

  Private Sub pb_red_home2_DragLeave(sender As Object, e As EventArgs) Handles pb_red_home2.DragLeave
    DoBoardDragLeave(sender, e, pb_red_home2)
  End Sub

  ''' <summary>
  ''' Red home 3 is wired like red home 2, with only the control name changed.
  ''' </summary>
  Private Sub pb_red_home3_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_red_home3.MouseUp
    DoBoardMouseUp(sender, e)
  End Sub

  Private Sub pb_red_home3_DragEnter(sender As Object, e As DragEventArgs) Handles pb_red_home3.DragEnter
    Dim pb As PictureBox = sender
    DoBoardDragEnter(sender, e, pb)
  End Sub

  Private Sub pb_red_home3_DragDrop(sender As Object, e As DragEventArgs) Handles pb_red_home3.DragDrop

    Dim pb_source, pb_sender As System.Windows.Forms.PictureBox

    pb_source = e.Data.GetData(GetType(PictureBox))
    pb_sender = sender

    DoBoardDragDrop(sender, e, pb_source, pb_sender)

  End Sub

  Private Sub pb_red_home3_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_red_home3.MouseMove
    DoBoardMouseMove(sender, e)
  End Sub

  Private Sub pb_red_home3_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_red_home3.MouseDown
    DoBoardMouseDown(sender, e)
  End Sub

  Private Sub pb_red_home3MouseLeave(sender As Object, e As EventArgs) Handles pb_red_home3.MouseLeave
    DoBoardMouseLeave(sender, e)

  End Sub

  Private Sub pb_red_home3_DragLeave(sender As Object, e As EventArgs) Handles pb_red_home3.DragLeave
    DoBoardDragLeave(sender, e, pb_red_home3)

  End Sub

  ''' <summary>
  ''' Red home 4 follows the same pattern; its DragLeave passes pb_red_home4 as the third argument.
  ''' </summary>
  Private Sub pb_red_home4_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_red_home4.MouseUp
    DoBoardMouseUp(sender, e)

  End Sub

  Private Sub pb_red_home4_DragEnter(sender As Object, e As DragEventArgs) Handles pb_red_home4.DragEnter
    Dim pb As PictureBox = sender
    DoBoardDragEnter(sender, e, pb)
  End Sub

  Private Sub pb_red_home4_DragDrop(sender As Object, e As DragEventArgs) Handles pb_red_home4.DragDrop

    Dim pb_source, pb_sender As System.Windows.Forms.PictureBox

    pb_source = e.Data.GetData(GetType(PictureBox))
    pb_sender = sender

    DoBoardDragDrop(sender, e, pb_source, pb_sender)

  End Sub

  Private Sub pb_red_home4_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_red_home4.MouseMove
    DoBoardMouseMove(sender, e)

  End Sub

  Private Sub pb_red_home4_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_red_home4.MouseDown
    DoBoardMouseDown(sender, e)
  End Sub

  Private Sub pb_red_home4MouseLeave(sender As Object, e As EventArgs) Handles pb_red_home4.MouseLeave
    DoBoardMouseLeave(sender, e)

  End Sub

  Private Sub pb_red_home4_DragLeave(sender As Object, e As EventArgs) Handles pb_red_home4.DragLeave
    DoBoardDragLeave(sender, e, pb_red_home4)
  End Sub

  ''' <summary>
  ''' Red home 5 handlers forward to the same shared routines as every other square.
  ''' </summary>
  Private Sub pb_red_home5_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_red_home5.MouseUp
    DoBoardMouseUp(sender, e)

  End Sub

  Private Sub pb_red_home5_DragEnter(sender As Object, e As DragEventArgs) Handles pb_red_home5.DragEnter
    Dim pb As PictureBox = sender
    DoBoardDragEnter(sender, e, pb)
  End Sub

  Private Sub pb_red_home5_DragDrop(sender As Object, e As DragEventArgs) Handles pb_red_home5.DragDrop

    Dim pb_source, pb_sender As System.Windows.Forms.PictureBox

    pb_source = e.Data.GetData(GetType(PictureBox))
    pb_sender = sender

    DoBoardDragDrop(sender, e, pb_source, pb_sender)

  End Sub

  Private Sub pb_red_home5_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_red_home5.MouseMove
    DoBoardMouseMove(sender, e)
  End Sub

  Private Sub pb_red_home5_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_red_home5.MouseDown
    DoBoardMouseDown(sender, e)

  End Sub

  Private Sub pb_red_home5MouseLeave(sender As Object, e As EventArgs) Handles pb_red_home5.MouseLeave
    DoBoardMouseLeave(sender, e)

  End Sub

  Private Sub pb_red_home5_DragLeave(sender As Object, e As EventArgs) Handles pb_red_home5.DragLeave
    DoBoardDragLeave(sender, e, pb_red_home5)
  End Sub


  ''' <summary>
  ''' Red home 1 appears last among the red groups but behaves the same as homes 2 to 5.
  ''' </summary>
  Private Sub pb_red_home1_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_red_home1.MouseUp
    DoBoardMouseUp(sender, e)

  End Sub

  Private Sub pb_red_home1_DragEnter(sender As Object, e As DragEventArgs) Handles pb_red_home1.DragEnter
    Dim pb As PictureBox = sender
    DoBoardDragEnter(sender, e, pb)
  End Sub

  Private Sub pb_red_home1_DragDrop(sender As Object, e As DragEventArgs) Handles pb_red_home1.DragDrop

    Dim pb_source, pb_sender As System.Windows.Forms.PictureBox

    pb_source = e.Data.GetData(GetType(PictureBox))
    pb_sender = sender

    DoBoardDragDrop(sender, e, pb_source, pb_sender)

  End Sub

  Private Sub pb_red_home1_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_red_home1.MouseMove
    DoBoardMouseMove(sender, e)

  End Sub

  Private Sub pb_red_home1_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_red_home1.MouseDown
    DoBoardMouseDown(sender, e)
  End Sub

  Private Sub pb_red_home1MouseLeave(sender As Object, e As EventArgs) Handles pb_red_home1.MouseLeave
    DoBoardMouseLeave(sender, e)
  End Sub

  ''' <summary>
  ''' This is the final board handler in the file; like every DragLeave here, it passes its own
  ''' control field.
  ''' </summary>
  Private Sub pb_red_home1_DragLeave(sender As Object, e As EventArgs) Handles pb_red_home1.DragLeave
    DoBoardDragLeave(sender, e, pb_red_home1)
  End Sub


    Private Sub AboutAgonTheQueensGuardsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutAgonTheQueensGuardsToolStripMenuItem.Click
        ' ShowDialog on the form's default instance blocks the main form until the about box
        ' closes.
        frmAbout.ShowDialog()
    End Sub

    Private Sub ProfessorFinkelsAgonGameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfessorFinkelsAgonGameToolStripMenuItem.Click
        ' Looks for the guide next to the running executable rather than in the current directory,
        ' so it is still found when the working folder differs. Any exception from building the
        ' path or launching the file is shown in a message box instead of escaping the handler.
        Try
            ' Name of the guide file shipped with the game
            Dim fileName As String = "Puluc.pdf"

            ' The guide is expected in the executable's directory
            Dim installedPath As String = System.IO.Path.Combine(My.Application.Info.DirectoryPath, fileName)

            ' Open the file if it exists
            If System.IO.File.Exists(installedPath) Then
                ' Starting a process on a document path relies on shell execution to open the file
                ' in whatever viewer is registered for .pdf. If that fails, the exception falls
                ' into the Catch below.
                Process.Start(installedPath)
            Else
                ' Inform the user if the file is not found
                MsgBox("PDF file not found", vbInformation, "The game says:")
            End If
        Catch ex As Exception
            ' Handle any errors that occur while trying to open the file
            MsgBox("Error opening file: " & ex.Message, vbExclamation, "The Game says:")
        End Try
    End Sub

Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        ' Opens this dialog form modally through its default instance, the same way the about box
        ' is shown.
        Finkel.ShowDialog()

End Sub

  Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
    Dim helper As String
    ' GetCommandLineArgs(0) is the path of the running program, so the help file is looked for in
    ' the executable's folder, as the PDF guide is.
    helper = System.IO.Path.GetDirectoryName(Environment.GetCommandLineArgs(0)) & "\Rules.chm"
    ' Help.ShowHelp hands the .chm path to the HTML Help viewer, with this form as the parent
    ' window.
    Help.ShowHelp(Me, helper)
  End Sub
End Class
