' Routes mouse and drag-and-drop events from a grid of picture boxes to one set of board routines,
' so each square behaves the same way and the logic lives in a single place. Each handler is
' attached with a Handles clause, works out which PictureBox is involved and passes it on with the
' original sender and event arguments. A drag involves mouse down and move on a source box, an
' enter as the pointer reaches each box, a leave as it exits, and a drop that sends the dragged
' box, read back from the drag data, together with the box that received it. The boxes covered
' here are pb_B2, pb_A1 to pb_A9 and pb_I1 to pb_I9, except pb_I2.
Option Strict On
Option Explicit On

Imports System.IO.Ports
Imports System.Data.SQLite
Imports System.Net.Sockets

Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the drop for pb_B2. GetData(GetType(PictureBox)) returns the PictureBox placed in
    ''' the drag data when the drag began. If the drag carries no PictureBox format, GetData returns
    ''' Nothing and DirectCast passes Nothing on without throwing, so the board routine can receive
    ''' a Nothing source, for example when something is dragged in from outside the form.
    ''' </summary>
    Private Sub pb_B2_DragDrop(sender As Object, e As DragEventArgs) Handles pb_B2.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        ' Only pb_B2's DragDrop is wired to this handler, so sender is always pb_B2 and the cast
        ' cannot fail here. Wiring another control type to this handler would throw
        ' InvalidCastException.
        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        ' The argument order is sender, event args, then the dragged box and then the receiving
        ' box. Every DragDrop handler in the class uses this order, so it must stay the same for
        ' all squares.
        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    ''' <summary>
    ''' Mouse movement is passed on unchanged with sender still typed as Object. MouseMove fires
    ''' over and over while the pointer moves across the box, so whatever the board routine does
    ''' runs often.
    ''' </summary>
    Private Sub pb_B2_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_B2.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    ''' <summary>
    ''' Mouse down arrives before any movement, so it is the first event a drag from this box can
    ''' see. The sender and button data pass straight through.
    ''' </summary>
    Private Sub pb_B2_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_B2.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    ''' <summary>
    ''' The handler name has no underscore before MouseLeave. Binding comes only from the Handles
    ''' clause, so the odd name does not change which event it receives.
    ''' </summary>
    Private Sub pb_B2MouseLeave(sender As Object, e As EventArgs) Handles pb_B2.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' DragLeave supplies plain EventArgs with no drag data and no location, so the box being left
    ''' cannot come from the event arguments.
    ''' </summary>
    Private Sub pb_B2_DragLeave(sender As Object, e As EventArgs) Handles pb_B2.DragLeave

        ' The field pb_B2 is the same object as sender for this event. Reading the field directly
        ' avoids a cast and ties this handler to exactly one square.
        Dim leavebox As PictureBox = pb_B2
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    Private Sub pb_A1_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_A1.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    ''' <summary>
    ''' DragEnter runs each time the pointer carries a drag onto pb_A1. WinForms raises drag events
    ''' on a control only when its AllowDrop property is True. The Effect value left in e after this
    ''' event decides whether a drop on the box is allowed.
    ''' </summary>
    Private Sub pb_A1_DragEnter(sender As Object, e As DragEventArgs) Handles pb_A1.DragEnter

        ' The box being entered is the drop candidate. It is taken from sender because
        ' DragEventArgs does not say which control raised the event.
        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        ' Passing e lets the board routine read the drag data and set e.Effect. If Effect stays
        ' None, WinForms shows the no-drop cursor and does not raise DragDrop for this box.
        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' This is the same drop path as pb_B2's handler. The source is whatever box started the drag,
    ''' which may be pb_A1 itself if the pointer left and came back before release.
    ''' </summary>
    Private Sub pb_A1_DragDrop(sender As Object, e As DragEventArgs) Handles pb_A1.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    ''' <summary>
    ''' MouseMove on pb_A1 goes to the shared routine. Changes to drag thresholds or cursor handling
    ''' belong there rather than in the separate handlers.
    ''' </summary>
    Private Sub pb_A1_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_A1.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    Private Sub pb_A1_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_A1.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    ''' <summary>
    ''' The mouse-leave handler for pb_A1 passes sender through unchanged. This differs from
    ''' DragLeave, which supplies the box from the field.
    ''' </summary>
    Private Sub pb_A1MouseLeave(sender As Object, e As EventArgs) Handles pb_A1.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' Plain mouse leave and drag leave are separate WinForms events. While a drag is active, the
    ''' drag family of events fires, so both kinds need a handler.
    ''' </summary>
    Private Sub pb_A1_DragLeave(sender As Object, e As EventArgs) Handles pb_A1.DragLeave

        Dim leavebox As PictureBox = pb_A1
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    ''' <summary>
    ''' pb_A9 follows the same seven-handler pattern as pb_A1, even though it comes second in the
    ''' file. The order of declaration has no effect on how events are delivered.
    ''' </summary>
    Private Sub pb_A9_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_A9.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    ''' <summary>
    ''' pb_A9 as a drop candidate works the same way as pb_A1.
    ''' </summary>
    Private Sub pb_A9_DragEnter(sender As Object, e As DragEventArgs) Handles pb_A9.DragEnter

        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' The drop onto pb_A9 reads the dragged box from the data object, not from a form field. Any
    ''' box that put itself into the drag data can therefore arrive here as the source.
    ''' </summary>
    Private Sub pb_A9_DragDrop(sender As Object, e As DragEventArgs) Handles pb_A9.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    Private Sub pb_A9_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_A9.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    Private Sub pb_A9_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_A9.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    Private Sub pb_A9MouseLeave(sender As Object, e As EventArgs) Handles pb_A9.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' The field used here must name the same box as the Handles clause. Copying a block without
    ''' changing both would report the wrong square as left.
    ''' </summary>
    Private Sub pb_A9_DragLeave(sender As Object, e As EventArgs) Handles pb_A9.DragLeave

        Dim leavebox As PictureBox = pb_A9
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    ''' <summary>
    ''' pb_A7 uses the same forwarding. Each square has its own handlers instead of one handler
    ''' listing every box, so a new square needs a full block of its own.
    ''' </summary>
    Private Sub pb_A7_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_A7.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    ''' <summary>
    ''' Entering pb_A7 during a drag calls the shared enter logic with pb_A7 as the target.
    ''' </summary>
    Private Sub pb_A7_DragEnter(sender As Object, e As DragEventArgs) Handles pb_A7.DragEnter

        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' A drop on pb_A7 passes both the dragged box and pb_A7 along. Changes between the two boxes
    ''' are made in the shared routine.
    ''' </summary>
    Private Sub pb_A7_DragDrop(sender As Object, e As DragEventArgs) Handles pb_A7.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    Private Sub pb_A7_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_A7.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    Private Sub pb_A7_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_A7.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    Private Sub pb_A7MouseLeave(sender As Object, e As EventArgs) Handles pb_A7.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' pb_A7 is named directly here. DragLeave has no sender-based cast like the one DragEnter
    ''' uses.
    ''' </summary>
    Private Sub pb_A7_DragLeave(sender As Object, e As EventArgs) Handles pb_A7.DragLeave

        Dim leavebox As PictureBox = pb_A7
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    ''' <summary>
    ''' The handlers for pb_A6 start here, in the same order as the other A boxes.
    ''' </summary>
    Private Sub pb_A6_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_A6.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    ''' <summary>
    ''' DragEnter for pb_A6 sets which box is the current target.
    ''' </summary>
    Private Sub pb_A6_DragEnter(sender As Object, e As DragEventArgs) Handles pb_A6.DragEnter

        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' DragDrop fires only on the box under the pointer when the button is released, so only one of
    ''' these DragDrop handlers runs for each completed drop.
    ''' </summary>
    Private Sub pb_A6_DragDrop(sender As Object, e As DragEventArgs) Handles pb_A6.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    Private Sub pb_A6_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_A6.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    Private Sub pb_A6_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_A6.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    Private Sub pb_A6MouseLeave(sender As Object, e As EventArgs) Handles pb_A6.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' Drag leave for pb_A6 supplies the field, matching its Handles clause.
    ''' </summary>
    Private Sub pb_A6_DragLeave(sender As Object, e As EventArgs) Handles pb_A6.DragLeave

        Dim leavebox As PictureBox = pb_A6
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    ''' <summary>
    ''' The handlers for pb_A5 start here. Mouse up is passed on as it is.
    ''' </summary>
    Private Sub pb_A5_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_A5.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    Private Sub pb_A5_DragEnter(sender As Object, e As DragEventArgs) Handles pb_A5.DragEnter

        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' The drop on pb_A5 follows the same source-then-target order as every other square.
    ''' </summary>
    Private Sub pb_A5_DragDrop(sender As Object, e As DragEventArgs) Handles pb_A5.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    Private Sub pb_A5_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_A5.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    Private Sub pb_A5_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_A5.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    Private Sub pb_A5MouseLeave(sender As Object, e As EventArgs) Handles pb_A5.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' The field in this block is pb_A5, matching the event source.
    ''' </summary>
    Private Sub pb_A5_DragLeave(sender As Object, e As EventArgs) Handles pb_A5.DragLeave

        Dim leavebox As PictureBox = pb_A5
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    ''' <summary>
    ''' The handlers for pb_A4 start here, with the same structure as the other A squares.
    ''' </summary>
    Private Sub pb_A4_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_A4.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    Private Sub pb_A4_DragEnter(sender As Object, e As DragEventArgs) Handles pb_A4.DragEnter

        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' The drop on pb_A4 gets the source from the drag data, which may be Nothing if no PictureBox
    ''' was packaged.
    ''' </summary>
    Private Sub pb_A4_DragDrop(sender As Object, e As DragEventArgs) Handles pb_A4.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    Private Sub pb_A4_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_A4.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    Private Sub pb_A4_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_A4.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    Private Sub pb_A4MouseLeave(sender As Object, e As EventArgs) Handles pb_A4.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' Drag leave on pb_A4 names the field explicitly.
    ''' </summary>
    Private Sub pb_A4_DragLeave(sender As Object, e As EventArgs) Handles pb_A4.DragLeave

        Dim leavebox As PictureBox = pb_A4
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    ''' <summary>
    ''' The handlers for pb_A3 start here.
    ''' </summary>
    Private Sub pb_A3_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_A3.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    Private Sub pb_A3_DragEnter(sender As Object, e As DragEventArgs) Handles pb_A3.DragEnter

        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' The drop on pb_A3 goes through the shared drop routine.
    ''' </summary>
    Private Sub pb_A3_DragDrop(sender As Object, e As DragEventArgs) Handles pb_A3.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    Private Sub pb_A3_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_A3.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    Private Sub pb_A3_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_A3.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    Private Sub pb_A3MouseLeave(sender As Object, e As EventArgs) Handles pb_A3.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' The field pb_A3 is supplied as the box being left.
    ''' </summary>
    Private Sub pb_A3_DragLeave(sender As Object, e As EventArgs) Handles pb_A3.DragLeave

        Dim leavebox As PictureBox = pb_A3
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    ''' <summary>
    ''' pb_A8 is declared after pb_A3 and before pb_A2. Only the Handles clauses matter, not where a
    ''' block sits in the file.
    ''' </summary>
    Private Sub pb_A8_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_A8.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    ''' <summary>
    ''' Entering pb_A8 marks it as the target for the shared enter logic.
    ''' </summary>
    Private Sub pb_A8_DragEnter(sender As Object, e As DragEventArgs) Handles pb_A8.DragEnter

        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' The drop on pb_A8 passes along the dragged box and pb_A8.
    ''' </summary>
    Private Sub pb_A8_DragDrop(sender As Object, e As DragEventArgs) Handles pb_A8.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    Private Sub pb_A8_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_A8.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    Private Sub pb_A8_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_A8.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    Private Sub pb_A8MouseLeave(sender As Object, e As EventArgs) Handles pb_A8.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' Drag leave for pb_A8 supplies its own field.
    ''' </summary>
    Private Sub pb_A8_DragLeave(sender As Object, e As EventArgs) Handles pb_A8.DragLeave

        Dim leavebox As PictureBox = pb_A8
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    ''' <summary>
    ''' pb_A2 is the last of the A group in this class.
    ''' </summary>
    Private Sub pb_A2_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_A2.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    Private Sub pb_A2_DragEnter(sender As Object, e As DragEventArgs) Handles pb_A2.DragEnter

        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' The drop on pb_A2 goes through the same cast and call as the other squares.
    ''' </summary>
    Private Sub pb_A2_DragDrop(sender As Object, e As DragEventArgs) Handles pb_A2.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    Private Sub pb_A2_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_A2.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    Private Sub pb_A2_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_A2.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    Private Sub pb_A2MouseLeave(sender As Object, e As EventArgs) Handles pb_A2.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' The field pb_A2 is passed for drag leave, matching the Handles clause.
    ''' </summary>
    Private Sub pb_A2_DragLeave(sender As Object, e As EventArgs) Handles pb_A2.DragLeave

        Dim leavebox As PictureBox = pb_A2
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    Private Sub pb_I1_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_I1.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    ''' <summary>
    ''' Entering pb_I1 calls the same enter routine as the A squares, so a drag can cross from one
    ''' group to the other.
    ''' </summary>
    Private Sub pb_I1_DragEnter(sender As Object, e As DragEventArgs) Handles pb_I1.DragEnter

        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' A drop on pb_I1 can receive a source box from either group, because the source comes from
    ''' the drag data and not from a group-specific field.
    ''' </summary>
    Private Sub pb_I1_DragDrop(sender As Object, e As DragEventArgs) Handles pb_I1.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    Private Sub pb_I1_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_I1.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    Private Sub pb_I1_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_I1.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    Private Sub pb_I1MouseLeave(sender As Object, e As EventArgs) Handles pb_I1.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' Drag leave for pb_I1 uses the pb_I1 field.
    ''' </summary>
    Private Sub pb_I1_DragLeave(sender As Object, e As EventArgs) Handles pb_I1.DragLeave

        Dim leavebox As PictureBox = pb_I1
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    ''' <summary>
    ''' The handlers for pb_I9 start here, in the same order as pb_I1.
    ''' </summary>
    Private Sub pb_I9_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_I9.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    Private Sub pb_I9_DragEnter(sender As Object, e As DragEventArgs) Handles pb_I9.DragEnter

        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' The drop on pb_I9 is passed on with source then target.
    ''' </summary>
    Private Sub pb_I9_DragDrop(sender As Object, e As DragEventArgs) Handles pb_I9.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    Private Sub pb_I9_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_I9.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    Private Sub pb_I9_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_I9.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    Private Sub pb_I9MouseLeave(sender As Object, e As EventArgs) Handles pb_I9.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' Drag leave for pb_I9 names the field directly.
    ''' </summary>
    Private Sub pb_I9_DragLeave(sender As Object, e As EventArgs) Handles pb_I9.DragLeave

        Dim leavebox As PictureBox = pb_I9
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    ''' <summary>
    ''' The handlers for pb_I7 start here.
    ''' </summary>
    Private Sub pb_I7_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_I7.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    Private Sub pb_I7_DragEnter(sender As Object, e As DragEventArgs) Handles pb_I7.DragEnter

        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' The drop on pb_I7 is passed to the shared routine.
    ''' </summary>
    Private Sub pb_I7_DragDrop(sender As Object, e As DragEventArgs) Handles pb_I7.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    Private Sub pb_I7_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_I7.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    Private Sub pb_I7_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_I7.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    Private Sub pb_I7MouseLeave(sender As Object, e As EventArgs) Handles pb_I7.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' The field pb_I7 is supplied as the box being left.
    ''' </summary>
    Private Sub pb_I7_DragLeave(sender As Object, e As EventArgs) Handles pb_I7.DragLeave

        Dim leavebox As PictureBox = pb_I7
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    ''' <summary>
    ''' The handlers for pb_I6 start here.
    ''' </summary>
    Private Sub pb_I6_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_I6.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    Private Sub pb_I6_DragEnter(sender As Object, e As DragEventArgs) Handles pb_I6.DragEnter

        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' The drop on pb_I6 follows the same pattern.
    ''' </summary>
    Private Sub pb_I6_DragDrop(sender As Object, e As DragEventArgs) Handles pb_I6.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    Private Sub pb_I6_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_I6.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    Private Sub pb_I6_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_I6.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    Private Sub pb_I6MouseLeave(sender As Object, e As EventArgs) Handles pb_I6.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' Drag leave for pb_I6 passes its field.
    ''' </summary>
    Private Sub pb_I6_DragLeave(sender As Object, e As EventArgs) Handles pb_I6.DragLeave

        Dim leavebox As PictureBox = pb_I6
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    ''' <summary>
    ''' The handlers for pb_I5 start here.
    ''' </summary>
    Private Sub pb_I5_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_I5.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    Private Sub pb_I5_DragEnter(sender As Object, e As DragEventArgs) Handles pb_I5.DragEnter

        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' The drop on pb_I5 passes the dragged box and pb_I5.
    ''' </summary>
    Private Sub pb_I5_DragDrop(sender As Object, e As DragEventArgs) Handles pb_I5.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    Private Sub pb_I5_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_I5.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    Private Sub pb_I5_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_I5.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    Private Sub pb_I5MouseLeave(sender As Object, e As EventArgs) Handles pb_I5.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' The field pb_I5 matches the Handles clause.
    ''' </summary>
    Private Sub pb_I5_DragLeave(sender As Object, e As EventArgs) Handles pb_I5.DragLeave

        Dim leavebox As PictureBox = pb_I5
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    ''' <summary>
    ''' The handlers for pb_I4 start here.
    ''' </summary>
    Private Sub pb_I4_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_I4.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    Private Sub pb_I4_DragEnter(sender As Object, e As DragEventArgs) Handles pb_I4.DragEnter

        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' The drop on pb_I4 is passed on unchanged.
    ''' </summary>
    Private Sub pb_I4_DragDrop(sender As Object, e As DragEventArgs) Handles pb_I4.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    Private Sub pb_I4_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_I4.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    Private Sub pb_I4_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_I4.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    Private Sub pb_I4MouseLeave(sender As Object, e As EventArgs) Handles pb_I4.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' Drag leave for pb_I4 supplies its field.
    ''' </summary>
    Private Sub pb_I4_DragLeave(sender As Object, e As EventArgs) Handles pb_I4.DragLeave

        Dim leavebox As PictureBox = pb_I4
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    ''' <summary>
    ''' The handlers for pb_I3 start here.
    ''' </summary>
    Private Sub pb_I3_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_I3.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    Private Sub pb_I3_DragEnter(sender As Object, e As DragEventArgs) Handles pb_I3.DragEnter

        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' The drop on pb_I3 goes to the shared drop routine.
    ''' </summary>
    Private Sub pb_I3_DragDrop(sender As Object, e As DragEventArgs) Handles pb_I3.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

    Private Sub pb_I3_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_I3.MouseMove

        DoBoardMouseMove(sender, e)

    End Sub

    Private Sub pb_I3_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_I3.MouseDown

        DoBoardMouseDown(sender, e)

    End Sub

    Private Sub pb_I3MouseLeave(sender As Object, e As EventArgs) Handles pb_I3.MouseLeave

        DoBoardMouseLeave(sender, e)

    End Sub

    ''' <summary>
    ''' The field pb_I3 is passed for drag leave.
    ''' </summary>
    Private Sub pb_I3_DragLeave(sender As Object, e As EventArgs) Handles pb_I3.DragLeave

        Dim leavebox As PictureBox = pb_I3
        DoBoardDragLeave(sender, e, leavebox)

    End Sub

    ''' <summary>
    ''' pb_I8 wires only MouseUp, DragEnter and DragDrop in this class. Its mouse-move, mouse-down
    ''' and leave events reach no handler here.
    ''' </summary>
    Private Sub pb_I8_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_I8.MouseUp

        DoBoardMouseUp(sender, e)

    End Sub

    ''' <summary>
    ''' Entering pb_I8 still sets e through the shared enter routine, so drops onto it can be
    ''' accepted.
    ''' </summary>
    Private Sub pb_I8_DragEnter(sender As Object, e As DragEventArgs) Handles pb_I8.DragEnter

        Dim targetbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragEnter(sender, e, targetbox)

    End Sub

    ''' <summary>
    ''' The drop on pb_I8 passes source then target, the same as every other square.
    ''' </summary>
    Private Sub pb_I8_DragDrop(sender As Object, e As DragEventArgs) Handles pb_I8.DragDrop

        Dim sourcebox As PictureBox = DirectCast(e.Data.GetData(GetType(PictureBox)), PictureBox)

        Dim sendingbox As PictureBox = DirectCast(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourcebox, sendingbox)

    End Sub

End Class
