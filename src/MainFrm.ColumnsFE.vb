' Routes the mouse and drag-and-drop events of the board's square PictureBoxes to one shared set
' of DoBoard routines, so every square behaves the same and the behaviour lives in one place. Each
' handler only chooses which control to pass along and, for a drop, which control the drag came
' from. Any state the shared routines keep between events belongs to this form and is shared by
' all squares. WinForms decides the call order: MouseDown on the square that is pressed, DragEnter
' and then DragLeave or DragDrop on the squares the pointer passes over, and MouseMove, MouseUp
' and MouseLeave as the pointer moves and is released.
Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

    ' Dragging a piece, or the mouse moving onto one
    Private Sub pb_F9_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_F9.MouseDown
        ' Passes sender rather than pb_F9, so the shared routine can tell which square was
        ' pressed; the MouseEventArgs gives the button and the position relative to this box.
        Call DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' The missing underscore in this handler's name does not matter, because only the Handles
    ''' clause binds it to the event. Renaming the sub leaves the wiring unchanged.
    ''' </summary>
    Private Sub pb_F9MouseLeave(sender As Object, e As EventArgs) Handles pb_F9.MouseLeave
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_F9_DragLeave(sender As Object, e As EventArgs) Handles pb_F9.DragLeave
        ' Reads the field instead of casting sender. The Handles clause binds only pb_F9 here, so
        ' both refer to the same control, and DoBoardDragLeave still gets sender as well.
        Dim pb As PictureBox = pb_F9
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_F7_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_F7.MouseUp
        ' Sends the release on pb_F7 to the same routine every square uses, so the ending of a
        ' click does not depend on which square got it.
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_F7_DragEnter(sender As Object, e As DragEventArgs) Handles pb_F7.DragEnter
        ' Converting sender from Object to PictureBox relies on implicit narrowing (Option Strict
        ' Off). It cannot fail here because only pb_F7 raises this event.
        Dim pb As PictureBox = sender
        ' WinForms raises DragDrop on this box only if an effect other than None is set during
        ' DragEnter or DragOver. Whether a drop can land here therefore depends on what
        ' DoBoardDragEnter does with e.Effect.
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_F7_DragDrop(sender As Object, e As DragEventArgs) Handles pb_F7.DragDrop
        ' GetData with a Type looks up the drag data by that type's full name. It returns Nothing
        ' when no PictureBox was put into the drag, and pbSource is then passed on without a
        ' check.
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        ' sender is the square under the pointer when the button was released. It is the
        ' destination, and it can be the same control as pbSource if the piece is dropped back on
        ' its own square.
        Dim pbTo As PictureBox = sender
        ' Source comes before destination in the call. Swapping pbSource and pbTo would make the
        ' shared routine treat the target as the square the piece came from.
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    Private Sub pb_F7_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_F7.MouseMove
        ' MouseMove fires over and over while the pointer is over pb_F7, even with no button held,
        ' so anything DoBoardMouseMove does runs very often.
        Call DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_F7_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_F7.MouseDown
        ' Every square's press goes through this routine, so whatever it records is set again by
        ' the next square pressed.
        Call DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_F7MouseLeave(sender As Object, e As EventArgs) Handles pb_F7.MouseLeave
        ' Fires when the pointer leaves pb_F7 outside a drag; DragLeave below covers a pointer
        ' that leaves while dragging.
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_F7_DragLeave(sender As Object, e As EventArgs) Handles pb_F7.DragLeave
        ' DragLeave and DragDrop do not both fire for one pass over a box. If the piece is dropped
        ' here, only DragDrop runs, so undoing anything DragEnter did must happen in both
        ' routines.
        Dim pb As PictureBox = pb_F7
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_F6_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_F6.MouseUp
        ' Same forwarding as the other squares; sender identifies pb_F6 to the shared handler.
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_F6_DragEnter(sender As Object, e As DragEventArgs) Handles pb_F6.DragEnter
        ' Drag events reach this box only while its AllowDrop property is True; without it, none
        ' of the Drag handlers for pb_F6 run.
        Dim pb As PictureBox = sender
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_F6_DragDrop(sender As Object, e As DragEventArgs) Handles pb_F6.DragDrop
        ' Worked example: dragging a piece from pb_E2 and releasing it on pb_F6 raises this event
        ' on pb_F6, so sender is pb_F6 and pbSource is pb_E2.
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim pbTo As PictureBox = sender
        ' The DragEventArgs goes along unchanged, so the shared routine can still read the pointer
        ' position and the key state when the piece is released.
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    Private Sub pb_F6_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_F6.MouseMove
        ' The coordinates in e are client coordinates of pb_F6, not of the form. The shared
        ' routine must convert them before comparing positions across squares.
        Call DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_F6_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_F6.MouseDown
        ' Pressing any mouse button raises this event; if only one button should pick up a piece,
        ' the shared routine has to test e.Button.
        Call DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_F6MouseLeave(sender As Object, e As EventArgs) Handles pb_F6.MouseLeave
        ' Passing sender lets one routine undo the hover effect on whichever square the pointer
        ' has just left.
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_F6_DragLeave(sender As Object, e As EventArgs) Handles pb_F6.DragLeave
        ' The field pb_F6 and sender are the same object here, so the extra argument only gives
        ' DoBoardDragLeave a typed PictureBox.
        Dim pb As PictureBox = pb_F6
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_F5_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_F5.MouseUp
        ' Forwarding unchanged keeps pb_F5's release in step with every other square.
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_F5_DragEnter(sender As Object, e As DragEventArgs) Handles pb_F5.DragEnter
        ' DragEnter runs once each time a drag crosses into pb_F5. Moving inside the box without
        ' leaving it does not raise it again.
        Dim pb As PictureBox = sender
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_F5_DragDrop(sender As Object, e As DragEventArgs) Handles pb_F5.DragDrop
        ' The PictureBox comes out of the drag data, not from sender. A drop carrying some other
        ' data format gives Nothing here.
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim pbTo As PictureBox = sender
        ' pbTo is always pb_F5 in this handler, since no other control is bound to it.
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    Private Sub pb_F5_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_F5.MouseMove
        ' Hover tracking for pb_F5 goes to the shared routine along with the other squares, so any
        ' per-square hover state must be keyed by sender there.
        Call DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_F5_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_F5.MouseDown
        ' A press on pb_F5 may be the first step of a drag; the DragEnter and DragDrop handlers
        ' here only run once a drag is under way.
        Call DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_F5MouseLeave(sender As Object, e As EventArgs) Handles pb_F5.MouseLeave
        ' Ends hovering on pb_F5 with the shared leave logic.
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_F5_DragLeave(sender As Object, e As EventArgs) Handles pb_F5.DragLeave
        ' The local variable only names the control for the call; it holds no state once the
        ' handler returns.
        Dim pb As PictureBox = pb_F5
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_F4_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_F4.MouseUp
        ' pb_F4 hands its mouse release to the shared routine.
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_F4_DragEnter(sender As Object, e As DragEventArgs) Handles pb_F4.DragEnter
        ' As on every square, the drop target decides the effect; the effect the source offered is
        ' only an upper limit on what can be chosen.
        Dim pb As PictureBox = sender
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_F4_DragDrop(sender As Object, e As DragEventArgs) Handles pb_F4.DragDrop
        ' pbSource is whatever PictureBox the drag carries, which need not be one of the board's
        ' squares if another control of the form started the drag with a PictureBox as its data.
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim pbTo As PictureBox = sender
        ' The same shared drop routine serves pb_F4, so its rules about which moves are allowed
        ' apply to every square at once.
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    Private Sub pb_F4_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_F4.MouseMove
        ' Forwarded unchanged; e.Button shows whether a button is held while the pointer moves
        ' over pb_F4.
        Call DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_F4_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_F4.MouseDown
        ' The press on pb_F4 and the later release may reach different handlers if the pointer
        ' moves, but both go to shared routines.
        Call DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_F4MouseLeave(sender As Object, e As EventArgs) Handles pb_F4.MouseLeave
        ' The leave event for pb_F4 carries no position, only the sender.
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_F4_DragLeave(sender As Object, e As EventArgs) Handles pb_F4.DragLeave
        ' pb_F4 goes to DoBoardDragLeave as the box the drag has just left.
        Dim pb As PictureBox = pb_F4
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_F3_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_F3.MouseUp
        ' pb_F3 forwards its release like the other squares.
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_F3_DragEnter(sender As Object, e As DragEventArgs) Handles pb_F3.DragEnter
        ' sender here is pb_F3, the box the drag has just entered.
        Dim pb As PictureBox = sender
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_F3_DragDrop(sender As Object, e As DragEventArgs) Handles pb_F3.DragDrop
        ' Worked example: a piece dragged from pb_F9 and released on pb_F3 gives pbSource = pb_F9
        ' and pbTo = pb_F3.
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim pbTo As PictureBox = sender
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    ''' <summary>
    ''' Forwards movement over pb_F3.
    ''' </summary>
    Private Sub pb_F3_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_F3.MouseMove
        Call DoBoardMouseMove(sender, e)
    End Sub

    ''' <summary>
    ''' Forwards the press on pb_F3.
    ''' </summary>
    Private Sub pb_F3_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_F3.MouseDown
        Call DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' Forwards the leave of pb_F3.
    ''' </summary>
    Private Sub pb_F3MouseLeave(sender As Object, e As EventArgs) Handles pb_F3.MouseLeave
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_F3_DragLeave(sender As Object, e As EventArgs) Handles pb_F3.DragLeave
        ' Same field-for-sender pattern as the other DragLeave handlers.
        Dim pb As PictureBox = pb_F3
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_F8_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_F8.MouseUp
        ' pb_F8's handlers sit between pb_F3's and pb_F2's in this file, but the order of handlers
        ' here has no effect on behaviour.
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_F8_DragEnter(sender As Object, e As DragEventArgs) Handles pb_F8.DragEnter
        Dim pb As PictureBox = sender
        ' pb_F8 uses the same DragEnter routine as every other square.
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_F8_DragDrop(sender As Object, e As DragEventArgs) Handles pb_F8.DragDrop
        ' If the drag data holds an object under the PictureBox format that is not a PictureBox,
        ' the implicit conversion throws InvalidCastException.
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim pbTo As PictureBox = sender
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    Private Sub pb_F8_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_F8.MouseMove
        Call DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_F8_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_F8.MouseDown
        Call DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_F8MouseLeave(sender As Object, e As EventArgs) Handles pb_F8.MouseLeave
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_F8_DragLeave(sender As Object, e As EventArgs) Handles pb_F8.DragLeave
        Dim pb As PictureBox = pb_F8
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_F2_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_F2.MouseUp
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_F2_DragEnter(sender As Object, e As DragEventArgs) Handles pb_F2.DragEnter
        Dim pb As PictureBox = sender
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_F2_DragDrop(sender As Object, e As DragEventArgs) Handles pb_F2.DragDrop
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim pbTo As PictureBox = sender
        ' Worked example: a piece moved from pb_F2 back onto pb_F2 passes the same control as both
        ' pbSource and pbTo.
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    Private Sub pb_F2_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_F2.MouseMove
        Call DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_F2_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_F2.MouseDown
        Call DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_F2MouseLeave(sender As Object, e As EventArgs) Handles pb_F2.MouseLeave
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_F2_DragLeave(sender As Object, e As EventArgs) Handles pb_F2.DragLeave
        Dim pb As PictureBox = pb_F2
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_E1_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_E1.MouseUp
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_E1_DragEnter(sender As Object, e As DragEventArgs) Handles pb_E1.DragEnter
        Dim pb As PictureBox = sender
        ' pb_E1 marks the start of the E squares; their handlers match the F squares in form and
        ' order.
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_E1_DragDrop(sender As Object, e As DragEventArgs) Handles pb_E1.DragDrop
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim pbTo As PictureBox = sender
        ' Drops onto pb_E1 go through the same routine as drops onto the F squares, so the file
        ' names of squares carry no special rule here.
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    Private Sub pb_E1_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_E1.MouseMove
        Call DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_E1_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_E1.MouseDown
        Call DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_E1MouseLeave(sender As Object, e As EventArgs) Handles pb_E1.MouseLeave
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_E1_DragLeave(sender As Object, e As EventArgs) Handles pb_E1.DragLeave
        Dim pb As PictureBox = pb_E1
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_E9_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_E9.MouseUp
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_E9_DragEnter(sender As Object, e As DragEventArgs) Handles pb_E9.DragEnter
        Dim pb As PictureBox = sender
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_E9_DragDrop(sender As Object, e As DragEventArgs) Handles pb_E9.DragDrop
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim pbTo As PictureBox = sender
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    Private Sub pb_E9_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_E9.MouseMove
        Call DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_E9_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_E9.MouseDown
        Call DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_E9MouseLeave(sender As Object, e As EventArgs) Handles pb_E9.MouseLeave
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_E9_DragLeave(sender As Object, e As EventArgs) Handles pb_E9.DragLeave
        Dim pb As PictureBox = pb_E9
        ' Even on the last column of the board, DragLeave receives the square's own field.
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_E7_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_E7.MouseUp
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_E7_DragEnter(sender As Object, e As DragEventArgs) Handles pb_E7.DragEnter
        Dim pb As PictureBox = sender
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_E7_DragDrop(sender As Object, e As DragEventArgs) Handles pb_E7.DragDrop
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim pbTo As PictureBox = sender
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    Private Sub pb_E7_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_E7.MouseMove
        Call DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_E7_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_E7.MouseDown
        Call DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_E7MouseLeave(sender As Object, e As EventArgs) Handles pb_E7.MouseLeave
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_E7_DragLeave(sender As Object, e As EventArgs) Handles pb_E7.DragLeave
        Dim pb As PictureBox = pb_E7
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_E6_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_E6.MouseUp
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_E6_DragEnter(sender As Object, e As DragEventArgs) Handles pb_E6.DragEnter
        Dim pb As PictureBox = sender
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_E6_DragDrop(sender As Object, e As DragEventArgs) Handles pb_E6.DragDrop
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim pbTo As PictureBox = sender
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    Private Sub pb_E6_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_E6.MouseMove
        Call DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_E6_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_E6.MouseDown
        Call DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_E6MouseLeave(sender As Object, e As EventArgs) Handles pb_E6.MouseLeave
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_E6_DragLeave(sender As Object, e As EventArgs) Handles pb_E6.DragLeave
        Dim pb As PictureBox = pb_E6
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_E5_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_E5.MouseUp
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_E5_DragEnter(sender As Object, e As DragEventArgs) Handles pb_E5.DragEnter
        Dim pb As PictureBox = sender
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_E5_DragDrop(sender As Object, e As DragEventArgs) Handles pb_E5.DragDrop
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim pbTo As PictureBox = sender
        ' Worked example: dragging from pb_E8 to pb_E5 gives pbSource = pb_E8 and pbTo = pb_E5;
        ' DoBoardDragDrop gets them in that order.
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    Private Sub pb_E5_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_E5.MouseMove
        Call DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_E5_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_E5.MouseDown
        Call DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_E5MouseLeave(sender As Object, e As EventArgs) Handles pb_E5.MouseLeave
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_E5_DragLeave(sender As Object, e As EventArgs) Handles pb_E5.DragLeave
        Dim pb As PictureBox = pb_E5
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_E4_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_E4.MouseUp
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_E4_DragEnter(sender As Object, e As DragEventArgs) Handles pb_E4.DragEnter
        Dim pb As PictureBox = sender
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_E4_DragDrop(sender As Object, e As DragEventArgs) Handles pb_E4.DragDrop
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim pbTo As PictureBox = sender
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    Private Sub pb_E4_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_E4.MouseMove
        Call DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_E4_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_E4.MouseDown
        Call DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_E4MouseLeave(sender As Object, e As EventArgs) Handles pb_E4.MouseLeave
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_E4_DragLeave(sender As Object, e As EventArgs) Handles pb_E4.DragLeave
        Dim pb As PictureBox = pb_E4
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_E3_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_E3.MouseUp
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_E3_DragEnter(sender As Object, e As DragEventArgs) Handles pb_E3.DragEnter
        Dim pb As PictureBox = sender
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_E3_DragDrop(sender As Object, e As DragEventArgs) Handles pb_E3.DragDrop
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim pbTo As PictureBox = sender
        ' A drop on pb_E3 is accepted only if DoBoardDragEnter set an effect for pb_E3 when the
        ' drag entered it.
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    Private Sub pb_E3_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_E3.MouseMove
        Call DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_E3_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_E3.MouseDown
        Call DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_E3MouseLeave(sender As Object, e As EventArgs) Handles pb_E3.MouseLeave
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_E3_DragLeave(sender As Object, e As EventArgs) Handles pb_E3.DragLeave
        Dim pb As PictureBox = pb_E3
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_E8_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_E8.MouseUp
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_E8_DragEnter(sender As Object, e As DragEventArgs) Handles pb_E8.DragEnter
        Dim pb As PictureBox = sender
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_E8_DragDrop(sender As Object, e As DragEventArgs) Handles pb_E8.DragDrop
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim pbTo As PictureBox = sender
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    Private Sub pb_E8_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_E8.MouseMove
        Call DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_E8_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_E8.MouseDown
        Call DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_E8MouseLeave(sender As Object, e As EventArgs) Handles pb_E8.MouseLeave
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_E8_DragLeave(sender As Object, e As EventArgs) Handles pb_E8.DragLeave
        Dim pb As PictureBox = pb_E8
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_E2_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_E2.MouseUp
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_E2_DragEnter(sender As Object, e As DragEventArgs) Handles pb_E2.DragEnter
        Dim pb As PictureBox = sender
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_E2_DragDrop(sender As Object, e As DragEventArgs) Handles pb_E2.DragDrop
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim pbTo As PictureBox = sender
        ' Worked example: a drag from pb_D1 to pb_E2 passes pbSource = pb_D1 and pbTo = pb_E2.
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    Private Sub pb_E2_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_E2.MouseMove
        Call DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_E2_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_E2.MouseDown
        Call DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_E2MouseLeave(sender As Object, e As EventArgs) Handles pb_E2.MouseLeave
        Call DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_E2_DragLeave(sender As Object, e As EventArgs) Handles pb_E2.DragLeave
        Dim pb As PictureBox = pb_E2
        Call DoBoardDragLeave(sender, e, pb)
    End Sub

    Private Sub pb_D1_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_D1.MouseUp
        Call DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_D1_DragEnter(sender As Object, e As DragEventArgs) Handles pb_D1.DragEnter
        Dim pb As PictureBox = sender
        ' pb_D1 gets the same drag-enter handling as the E and F squares.
        Call DoBoardDragEnter(sender, e, pb)
    End Sub

    Private Sub pb_D1_DragDrop(sender As Object, e As DragEventArgs) Handles pb_D1.DragDrop
        Dim pbSource As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim pbTo As PictureBox = sender
        ' pb_D1 drops follow the same forwarding, so the shared routine decides the result.
        Call DoBoardDragDrop(sender, e, pbSource, pbTo)
    End Sub

    Private Sub pb_D1_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_D1.MouseMove
        Call DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_D1_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_D1.MouseDown
        ' A new square needs handlers like these bound to its own PictureBox; without them its
        ' events reach no DoBoard routine at all.
        Call DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_D1MouseLeave(sender As Object, e As EventArgs) Handles pb_D1.MouseLeave
        ' The last of this file's forwarding handlers; pb_D1 leaves through the same shared
        ' routine as the others.
        Call DoBoardMouseLeave(sender, e)
    End Sub

End Class
