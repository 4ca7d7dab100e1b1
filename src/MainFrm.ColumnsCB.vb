Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Windows Forms raises DragEnter on a square only while its AllowDrop is True. The effect that
    ''' DoBoardDragEnter leaves in e.Effect decides whether a drop is accepted. A square left at
    ''' DragDropEffects.None never receives DragDrop.
    ''' </summary>
    Private Sub pb_C1_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C1.DragEnter
        ' The cast holds because this handler is bound only to pb_C1, so sender is always that
        ' PictureBox. Binding it to a control of another type would make CType throw
        ' InvalidCastException.
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        ' DestBox and sender are the same object, so DoBoardDragEnter receives the square twice,
        ' once as Object and once already cast to PictureBox. DragEnter fires each time the drag
        ' crosses into pb_C1, so whatever the shared routine decides about accepting is decided
        ' again on every entry, not once per drag.
        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    ''' <summary>
    ''' Raised only when the effect set during DragEnter or DragOver allowed the drop, so an
    ''' accepted move ends here.
    ''' </summary>
    Private Sub pb_C1_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C1.DragDrop
        ' The moving piece's square arrives through the drag data, while sender is the square
        ' dropped on. GetData looks the data up by the PictureBox type's full name, so SourceBox
        ' is set only when the drag was started with a PictureBox as its data. Otherwise GetData
        ' returns Nothing and CType passes Nothing through.
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        ' This is the drop target, always pb_C1 for this handler.
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        ' Both the origin and the target square are handed over, so the shared logic sees the move
        ' as a pair of squares rather than a single control.
        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    ''' <summary>
    ''' MouseMove is raised repeatedly while the pointer crosses the square, whether or not a button
    ''' is held. Whatever DoBoardMouseMove does runs at that rate, and e.Button shows whether a
    ''' button is down.
    ''' </summary>
    Private Sub pb_C1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C1.MouseMove
        ' No cast is made here, so this call does not depend on sender's type. With no button
        ' held, e.Button is MouseButtons.None, which is what separates a plain hover over pb_C1
        ' from a move with a button down.
        DoBoardMouseMove(sender, e)
    End Sub

    ''' <summary>
    ''' e carries the pressed button and the position within this square, not within the board.
    ''' </summary>
    Private Sub pb_C1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C1.MouseDown
        ' e.Button names the button just pressed, so a right or middle press reaches
        ' DoBoardMouseDown just as a left one does, and any choice by button has to be made inside
        ' the shared routine. A press 5 pixels right of the square's left edge gives e.X = 5
        ' wherever the square sits on the form.
        DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' This method name has no underscore before MouseLeave, unlike the other handlers. That has no
    ''' effect, because the Handles clause, not the name, binds it to pb_C1.MouseLeave. MouseLeave
    ''' supplies plain EventArgs, so no pointer position is available here.
    ''' </summary>
    Private Sub pb_C1MouseLeave(sender As Object, e As System.EventArgs) Handles pb_C1.MouseLeave
        ' Only sender identifies the square here, unlike DragLeave, where pb_C1 is passed a second
        ' time as a typed PictureBox.
        DoBoardMouseLeave(sender, e)
    End Sub

    ''' <summary>
    ''' DragLeave is raised when a drag passes out of this square or when the drag is cancelled
    ''' while over it.
    ''' </summary>
    Private Sub pb_C1_DragLeave(sender As Object, e As System.EventArgs) Handles pb_C1.DragLeave
        ' The square is passed explicitly as well as through sender, and both refer to pb_C1. When
        ' this handler is copied for another square, the third argument has to name that square,
        ' or the shared routine would act on the wrong one.
        DoBoardDragLeave(sender, e, pb_C1)
    End Sub

    ''' <summary>
    ''' MouseUp carries the same MouseEventArgs as MouseDown. The shared routine identifies the
    ''' square only through sender.
    ''' </summary>
    Private Sub pb_C9_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C9.MouseUp
        ' A press and release on pb_C9 without moving calls DoBoardMouseDown and then this
        ' routine, each with pb_C9 as sender and the same e.Location.
        DoBoardMouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' pb_C9 must have AllowDrop set to True for this handler to run, and the Handles clause
    ''' compiles only while pb_C9 is a WithEvents field of MainFrm.
    ''' </summary>
    Private Sub pb_C9_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C9.DragEnter
        ' CType on a reference type only checks the runtime type and converts nothing, so DestBox
        ' is the very control that raised the event.
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    ''' <summary>
    ''' When the drag data is pb_C9 itself, SourceBox and DestBox below are the same object, so
    ''' DoBoardDragDrop is handed a move that starts and ends on one square.
    ''' </summary>
    Private Sub pb_C9_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C9.DragDrop
        ' For data that is not a PictureBox, such as a file dragged in from outside the program
        ' and let through by DragEnter, SourceBox is Nothing and goes on to DoBoardDragDrop
        ' unchanged.
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        ' DoDragDrop on the side that started the drag returns the effect left in e.Effect when
        ' the drop completes, so whatever DoBoardDragDrop sets there is the result that side
        ' receives.
        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    ''' <summary>
    ''' Windows does not report every pixel the pointer crosses, so a fast sweep over pb_C9 can make
    ''' e.Location jump by many pixels between two calls.
    ''' </summary>
    Private Sub pb_C9_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C9.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_C9_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C9.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_C9MouseLeave(sender As Object, e As System.EventArgs) Handles pb_C9.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    ''' <summary>
    ''' As with every DragLeave handler here, the third argument matches the square named in the
    ''' Handles clause.
    ''' </summary>
    Private Sub pb_C9_DragLeave(sender As Object, e As System.EventArgs) Handles pb_C9.DragLeave
        ' When a drag moves from pb_C9 onto pb_C7, DragLeave is raised here and then DragEnter on
        ' pb_C7, so anything DoBoardDragLeave undoes on pb_C9 happens before pb_C7 is asked to
        ' accept.
        DoBoardDragLeave(sender, e, pb_C9)
    End Sub

    ''' <summary>
    ''' Each pb_C7 handler follows the same pattern as the pb_C1 and pb_C9 ones. From one square to
    ''' the next, only the control in the Handles clause and the third argument of DoBoardDragLeave
    ''' change.
    ''' </summary>
    Private Sub pb_C7_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C7.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' e.Data is already readable during DragEnter, and e.AllowedEffect lists the effects the side
    ''' that started the drag permitted, so the accept decision can rest on both before any drop.
    ''' </summary>
    Private Sub pb_C7_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C7.DragEnter
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    ''' <summary>
    ''' Both lines run before anything is checked, so a Nothing SourceBox still reaches
    ''' DoBoardDragDrop, and handling it is left to that routine.
    ''' </summary>
    Private Sub pb_C7_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C7.DragDrop
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        ' e.X and e.Y are screen coordinates, not positions within pb_C7. PointToClient turns them
        ' into square coordinates: with pb_C7's client origin at screen (400, 300), e.X = 425 and
        ' e.Y = 310 map to (25, 10).
        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    ''' <summary>
    ''' e.Location is in pb_C7's coordinates, so two squares that report the same e.Location are at
    ''' different places on the form.
    ''' </summary>
    Private Sub pb_C7_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C7.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_C7_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C7.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_C7MouseLeave(sender As Object, e As System.EventArgs) Handles pb_C7.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_C7_DragLeave(sender As Object, e As System.EventArgs) Handles pb_C7.DragLeave
        DoBoardDragLeave(sender, e, pb_C7)
    End Sub

    Private Sub pb_C6_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C6.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' Every square's DragEnter hands DoBoardDragEnter the same three kinds of argument, so the
    ''' shared routine can tell squares apart only by the DestBox or sender reference, not by which
    ''' handler called it.
    ''' </summary>
    Private Sub pb_C6_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C6.DragEnter
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    Private Sub pb_C6_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C6.DragDrop
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        ' sender and DestBox are the same pb_C6 object, so of the three references passed, only
        ' SourceBox can differ from the other two.
        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    ''' <summary>
    ''' MouseMove fires without a button held too, so sweeping the pointer over pb_C6 and then pb_C5
    ''' runs DoBoardMouseMove for both squares even when nothing is being dragged.
    ''' </summary>
    Private Sub pb_C6_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C6.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_C6_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C6.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_C6MouseLeave(sender As Object, e As System.EventArgs) Handles pb_C6.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_C6_DragLeave(sender As Object, e As System.EventArgs) Handles pb_C6.DragLeave
        DoBoardDragLeave(sender, e, pb_C6)
    End Sub

    ''' <summary>
    ''' Adding a square means repeating this group and changing the control name in each Handles
    ''' clause and in the DragLeave argument. A Handles clause left out means that event is simply
    ''' not handled for the new square, and no error is raised.
    ''' </summary>
    Private Sub pb_C5_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C5.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_C5_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C5.DragEnter
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    ''' <summary>
    ''' This runs only if the effect was not None when the button was released over pb_C5. When a
    ''' square refused in DragEnter, the no-drop cursor shows and the drop never arrives here.
    ''' </summary>
    Private Sub pb_C5_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C5.DragDrop
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    Private Sub pb_C5_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C5.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_C5_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C5.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_C5MouseLeave(sender As Object, e As System.EventArgs) Handles pb_C5.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_C5_DragLeave(sender As Object, e As System.EventArgs) Handles pb_C5.DragLeave
        DoBoardDragLeave(sender, e, pb_C5)
    End Sub

    Private Sub pb_C4_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C4.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_C4_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C4.DragEnter
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        ' DoBoardDragEnter runs on the UI thread inside the blocking DoDragDrop loop, so time
        ' spent there delays the cursor feedback while the pointer moves across squares.
        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    Private Sub pb_C4_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C4.DragDrop
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        ' e.KeyState reports the mouse buttons and the Shift, Ctrl and Alt keys at the moment of
        ' the drop. This handler does not read it but forwards e whole, so DoBoardDragDrop can.
        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    Private Sub pb_C4_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C4.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_C4_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C4.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_C4MouseLeave(sender As Object, e As System.EventArgs) Handles pb_C4.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_C4_DragLeave(sender As Object, e As System.EventArgs) Handles pb_C4.DragLeave
        DoBoardDragLeave(sender, e, pb_C4)
    End Sub

    ''' <summary>
    ''' In a plain click, the order is MouseDown, Click, MouseClick, MouseUp, so by the time
    ''' DoBoardMouseUp runs for pb_C3, any Click handling on the square has already happened.
    ''' </summary>
    Private Sub pb_C3_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C3.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_C3_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C3.DragEnter
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        ' Within one drag, each DragEnter on pb_C3 is later matched by either DragLeave (on exit,
        ' cancel or a refused drop) or DragDrop. Anything DoBoardDragEnter sets up for the square
        ' is therefore followed by exactly one of those two routines.
        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    Private Sub pb_C3_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C3.DragDrop
        ' SourceBox comes from the drag data, which is whatever object was supplied when the drag
        ' began, and it reaches DoBoardDragDrop without any check that it is a board square.
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    Private Sub pb_C3_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C3.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_C3_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C3.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' MouseLeave is raised once per exit and is not raised again until the pointer has entered
    ''' pb_C3 and left once more.
    ''' </summary>
    Private Sub pb_C3MouseLeave(sender As Object, e As System.EventArgs) Handles pb_C3.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_C3_DragLeave(sender As Object, e As System.EventArgs) Handles pb_C3.DragLeave
        DoBoardDragLeave(sender, e, pb_C3)
    End Sub

    Private Sub pb_C8_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C8.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_C8_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C8.DragEnter
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    ''' <summary>
    ''' The drop target is known from sender alone, and the handler body names no square, so the
    ''' same two lines work unchanged for pb_C8.
    ''' </summary>
    Private Sub pb_C8_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C8.DragDrop
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    Private Sub pb_C8_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C8.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_C8_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C8.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_C8MouseLeave(sender As Object, e As System.EventArgs) Handles pb_C8.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_C8_DragLeave(sender As Object, e As System.EventArgs) Handles pb_C8.DragLeave
        ' DragLeave carries plain EventArgs with no position or data, so besides sender, this
        ' named square is the only context DoBoardDragLeave gets.
        DoBoardDragLeave(sender, e, pb_C8)
    End Sub

    Private Sub pb_C2_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C2.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_C2_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C2.DragEnter
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    Private Sub pb_C2_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_C2.DragDrop
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    Private Sub pb_C2_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C2.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_C2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_C2.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_C2MouseLeave(sender As Object, e As System.EventArgs) Handles pb_C2.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_C2_DragLeave(sender As Object, e As System.EventArgs) Handles pb_C2.DragLeave
        DoBoardDragLeave(sender, e, pb_C2)
    End Sub

    ''' <summary>
    ''' The B squares use handler bodies identical to the C squares', so a change to how one square
    ''' forwards an event has to be made in every group to keep the two sets consistent.
    ''' </summary>
    Private Sub pb_B1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B1.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_B1_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B1.DragEnter
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    Private Sub pb_B1_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B1.DragDrop
        ' The same lookup as on every other square: SourceBox is Nothing unless the drag data
        ' holds a PictureBox.
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    Private Sub pb_B1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B1.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    ''' <summary>
    ''' pb_B1's press goes to the same routine as pb_C1's, and DoBoardMouseDown receives no row or
    ''' column value, so any such information has to come from the sender reference itself.
    ''' </summary>
    Private Sub pb_B1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B1.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_B1MouseLeave(sender As Object, e As System.EventArgs) Handles pb_B1.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_B1_DragLeave(sender As Object, e As System.EventArgs) Handles pb_B1.DragLeave
        DoBoardDragLeave(sender, e, pb_B1)
    End Sub

    Private Sub pb_B9_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B9.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_B9_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B9.DragEnter
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    Private Sub pb_B9_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B9.DragDrop
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    Private Sub pb_B9_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B9.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_B9_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B9.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_B9MouseLeave(sender As Object, e As System.EventArgs) Handles pb_B9.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_B9_DragLeave(sender As Object, e As System.EventArgs) Handles pb_B9.DragLeave
        DoBoardDragLeave(sender, e, pb_B9)
    End Sub

    Private Sub pb_B7_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B7.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_B7_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B7.DragEnter
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    Private Sub pb_B7_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B7.DragDrop
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    ''' <summary>
    ''' pb_B7's MouseMove and MouseDown go to the shared routines with no square-specific check, so
    ''' pb_B7 responds to the pointer exactly as the squares before it do.
    ''' </summary>
    Private Sub pb_B7_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B7.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_B7_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B7.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_B7MouseLeave(sender As Object, e As System.EventArgs) Handles pb_B7.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_B7_DragLeave(sender As Object, e As System.EventArgs) Handles pb_B7.DragLeave
        DoBoardDragLeave(sender, e, pb_B7)
    End Sub

    Private Sub pb_B6_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B6.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_B6_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B6.DragEnter
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    ''' <summary>
    ''' For a move from pb_B7 onto pb_B6, it is this pb_B6 handler that fires, with pb_B7 arriving
    ''' only as SourceBox through the drag data, if the drag was started with it.
    ''' </summary>
    Private Sub pb_B6_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B6.DragDrop
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    Private Sub pb_B6_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B6.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_B6_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B6.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_B6MouseLeave(sender As Object, e As System.EventArgs) Handles pb_B6.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_B6_DragLeave(sender As Object, e As System.EventArgs) Handles pb_B6.DragLeave
        DoBoardDragLeave(sender, e, pb_B6)
    End Sub

    Private Sub pb_B5_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B5.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_B5_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B5.DragEnter
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    Private Sub pb_B5_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B5.DragDrop
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    Private Sub pb_B5_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B5.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_B5_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B5.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_B5MouseLeave(sender As Object, e As System.EventArgs) Handles pb_B5.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_B5_DragLeave(sender As Object, e As System.EventArgs) Handles pb_B5.DragLeave
        DoBoardDragLeave(sender, e, pb_B5)
    End Sub

    ''' <summary>
    ''' Two methods with Handles pb_B4.MouseUp would both run for one release, so a new handler must
    ''' not repeat a Handles clause already given for the same square and event.
    ''' </summary>
    Private Sub pb_B4_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B4.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_B4_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B4.DragEnter
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    Private Sub pb_B4_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B4.DragDrop
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    Private Sub pb_B4_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B4.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_B4_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B4.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_B4MouseLeave(sender As Object, e As System.EventArgs) Handles pb_B4.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_B4_DragLeave(sender As Object, e As System.EventArgs) Handles pb_B4.DragLeave
        DoBoardDragLeave(sender, e, pb_B4)
    End Sub

    ''' <summary>
    ''' The order of handlers in the class has no effect, because each is bound by its Handles
    ''' clause, so pb_B3's handlers could be listed anywhere in MainFrm.
    ''' </summary>
    Private Sub pb_B3_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B3.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_B3_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B3.DragEnter
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    Private Sub pb_B3_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B3.DragDrop
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    Private Sub pb_B3_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B3.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_B3_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B3.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_B3MouseLeave(sender As Object, e As System.EventArgs) Handles pb_B3.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_B3_DragLeave(sender As Object, e As System.EventArgs) Handles pb_B3.DragLeave
        DoBoardDragLeave(sender, e, pb_B3)
    End Sub

    Private Sub pb_B8_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B8.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_B8_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B8.DragEnter
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        DoBoardDragEnter(sender, e, DestBox)
    End Sub

    Private Sub pb_B8_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B8.DragDrop
        Dim SourceBox As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        ' A drop here with SourceBox Nothing and a drop from another square differ only in that
        ' argument, and DestBox is pb_B8 in both.
        DoBoardDragDrop(sender, e, SourceBox, DestBox)
    End Sub

    Private Sub pb_B8_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B8.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_B8_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B8.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_B8MouseLeave(sender As Object, e As System.EventArgs) Handles pb_B8.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_B8_DragLeave(sender As Object, e As System.EventArgs) Handles pb_B8.DragLeave
        DoBoardDragLeave(sender, e, pb_B8)
    End Sub

    ''' <summary>
    ''' The shared routines take the square from sender, so this handler needs no square-specific
    ''' code beyond its Handles clause.
    ''' </summary>
    Private Sub pb_B2_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pb_B2.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' The cast relies on pb_B2 being a PictureBox, as the handler's own Handles clause binds it
    ''' only to that control.
    ''' </summary>
    Private Sub pb_B2_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pb_B2.DragEnter
        Dim DestBox As PictureBox = CType(sender, PictureBox)

        ' Like the other squares, pb_B2 passes the same object as both sender and DestBox, so
        ' DoBoardDragEnter sees no difference between it and any other square except that
        ' reference.
        DoBoardDragEnter(sender, e, DestBox)
    End Sub

End Class
