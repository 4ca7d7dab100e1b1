Option Explicit On
Imports System.Data.SQLite
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D

Partial Public Class MainFrm
    Inherits Form

    ''' <summary>
    ''' WinForms raises DragLeave only on a control that got DragEnter earlier in the same drag. A
    ''' drop on that control raises DragDrop instead, so every square a drag enters ends with
    ''' exactly one of the two.
    ''' </summary>
    Private Sub pb_D1_DragLeave(sender As Object, e As EventArgs) Handles pb_D1.DragLeave
        ' This is a local, so the handler keeps nothing between events. DoBoardDragLeave learns
        ' which square was left only through targetBox and sender.
        Dim targetBox As PictureBox

        ' DragLeave gives only EventArgs, so the square is passed as this field. Because the
        ' Handles clause binds only pb_D1, the field and sender are the same control. Copying this
        ' handler to another square means changing the field as well; DragEnter avoids that by
        ' taking sender.
        targetBox = pb_D1
        ' e is plain EventArgs, with no Data, Effect or position. DoBoardDragLeave cannot tell
        ' from it what was being dragged, so anything it needs about the drag must come from its
        ' other arguments or from form state.
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    ''' <summary>
    ''' Mouse events pass sender through unchanged, so the shared routines must tell the squares
    ''' apart from sender.
    ''' </summary>
    Private Sub pb_D9_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_D9.MouseUp
        ' Pressing a square makes WinForms capture the mouse for it. MouseUp is then raised on the
        ' square where the press began, even when the button is released over another square, so
        ' sender names the pressed square.
        DoBoardMouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' DragDrop fires on this square only when AllowDrop is true and the Effect left on e by
    ''' DragEnter or DragOver is not None. The shared DragEnter routine therefore decides whether a
    ''' drop here is possible.
    ''' </summary>
    Private Sub pb_D9_DragEnter(sender As Object, e As DragEventArgs) Handles pb_D9.DragEnter
        Dim targetBox As PictureBox

        ' Taking the box from sender rather than from the field lets this body be copied to
        ' another square unchanged.
        targetBox = CType(sender, PictureBox)
        ' DragEventArgs is a class, so an Effect that DoBoardDragEnter sets on e is the value
        ' WinForms reads once this handler returns. If it sets nothing, Effect keeps the value e
        ' arrived with.
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    ''' <summary>
    ''' Nothing here checks which square the drag began on. A drop onto pb_D9 from any square
    ''' reaches the same DoBoardDragDrop, and whether the move is accepted is decided there and by
    ''' the Effect set during DragEnter.
    ''' </summary>
    Private Sub pb_D9_DragDrop(sender As Object, e As DragEventArgs) Handles pb_D9.DragDrop
        Dim targetBox As PictureBox
        ' This is the dragged box read back from the drag data, not the square under the pointer.
        ' It is the same control as targetBox when a square is dropped back onto itself.
        Dim sourceBox As PictureBox

        ' GetData yields Nothing when the drag holds no object in the PictureBox format, such as a
        ' drag started outside this form. CType passes Nothing through without throwing, so
        ' DoBoardDragDrop can receive sourceBox as Nothing.
        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        ' Only pb_D9 is bound, so sender is pb_D9. CType throws InvalidCastException on a sender
        ' that is not a PictureBox, unlike the Nothing that GetData returns for absent data.
        targetBox = CType(sender, PictureBox)

        ' sender and targetBox are the same object here, and both are passed. sourceBox goes
        ' through exactly as read, Nothing included, with no check in this handler.
        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_D9_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_D9.MouseMove
        ' MouseMove is raised for each pointer movement over the square, whether or not a button
        ' is held. Any test for a held button must read e.Button, which is MouseButtons.None while
        ' the pointer merely hovers.
        DoBoardMouseMove(sender, e)
    End Sub

    ''' <summary>
    ''' MouseDown, MouseMove and MouseUp on one square share routines with every other square. Any
    ''' drag state kept between them belongs to the form, not to the square.
    ''' </summary>
    Private Sub pb_D9_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_D9.MouseDown
        ' There is no button filter here: left, right and middle presses all reach
        ' DoBoardMouseDown. The second press of a double-click arrives with e.Clicks equal to 2.
        DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' The missing underscore in this name has no effect, because the Handles clause alone binds
    ''' the event. The same holds for every MouseLeave handler below.
    ''' </summary>
    Private Sub pb_D9MouseLeave(sender As Object, e As EventArgs) Handles pb_D9.MouseLeave
        ' Plain pointer exit goes to DoBoardMouseLeave, while a drag leaving the square is
        ' reported through DragLeave to DoBoardDragLeave. The square therefore has two separate
        ' exit paths into shared code.
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_D9_DragLeave(sender As Object, e As EventArgs) Handles pb_D9.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_D9
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    ''' <summary>
    ''' Like pb_D9 above, this square and every square through pb_H2 has the same seven handlers in
    ''' the same order, each only forwarding its arguments. Any behaviour that must differ between
    ''' squares has to come from the shared routines reading sender or targetBox.
    ''' </summary>
    Private Sub pb_D7_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_D7.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_D7_DragEnter(sender As Object, e As DragEventArgs) Handles pb_D7.DragEnter
        Dim targetBox As PictureBox

        ' DragEnter, like every drag event, reaches this handler only while pb_D7.AllowDrop is
        ' True. With it False, the square never becomes a drop target.
        targetBox = CType(sender, PictureBox)
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    Private Sub pb_D7_DragDrop(sender As Object, e As DragEventArgs) Handles pb_D7.DragDrop
        Dim targetBox As PictureBox
        Dim sourceBox As PictureBox

        ' GetData(Type) looks up the format named by the type's full name. sourceBox is therefore
        ' found only when the drag data holds a PictureBox stored under that type, as when a
        ' PictureBox object itself is handed to DoDragDrop.
        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        targetBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_D7_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_D7.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_D7_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_D7.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_D7MouseLeave(sender As Object, e As EventArgs) Handles pb_D7.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_D7_DragLeave(sender As Object, e As EventArgs) Handles pb_D7.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_D7
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    ''' <summary>
    ''' The pb_D6 handlers repeat pb_D7's line for line; only the control named in each Handles
    ''' clause and in the DragLeave field changes. An edit to one square's handlers has to be
    ''' repeated on all the others.
    ''' </summary>
    Private Sub pb_D6_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_D6.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_D6_DragEnter(sender As Object, e As DragEventArgs) Handles pb_D6.DragEnter
        Dim targetBox As PictureBox

        targetBox = CType(sender, PictureBox)
        ' The Effect left on e here picks the cursor shown over pb_D6. It also decides whether the
        ' DragDrop handler below is raised at all.
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    Private Sub pb_D6_DragDrop(sender As Object, e As DragEventArgs) Handles pb_D6.DragDrop
        Dim targetBox As PictureBox
        Dim sourceBox As PictureBox

        ' GetType(PictureBox) ties this lookup to the PictureBox type. Data stored only under some
        ' other type or string format yields Nothing here.
        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        targetBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_D6_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_D6.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_D6_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_D6.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_D6MouseLeave(sender As Object, e As EventArgs) Handles pb_D6.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    ''' <summary>
    ''' A WithEvents field such as pb_D6 carries its Handles bindings with it. Assigning another box
    ''' to the field moves this handler to that box, so the field read below and sender still agree.
    ''' </summary>
    Private Sub pb_D6_DragLeave(sender As Object, e As EventArgs) Handles pb_D6.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_D6
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    ''' <summary>
    ''' A click without movement can raise MouseDown and then MouseUp with no MouseMove between
    ''' them. In that case DoBoardMouseUp runs straight after DoBoardMouseDown for pb_D5.
    ''' </summary>
    Private Sub pb_D5_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_D5.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_D5_DragEnter(sender As Object, e As DragEventArgs) Handles pb_D5.DragEnter
        Dim targetBox As PictureBox

        targetBox = CType(sender, PictureBox)
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    Private Sub pb_D5_DragDrop(sender As Object, e As DragEventArgs) Handles pb_D5.DragDrop
        Dim targetBox As PictureBox
        Dim sourceBox As PictureBox

        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        targetBox = CType(sender, PictureBox)

        ' This is reached only when the button is released over pb_D5 with an Effect other than
        ' None. On that path the square gets no DragLeave, so DoBoardDragDrop is the last drag
        ' routine called for the drop.
        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_D5_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_D5.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_D5_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_D5.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_D5MouseLeave(sender As Object, e As EventArgs) Handles pb_D5.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_D5_DragLeave(sender As Object, e As EventArgs) Handles pb_D5.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_D5
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    Private Sub pb_D4_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_D4.MouseUp
        ' A right-button release also arrives here, with e.Button set to MouseButtons.Right. The
        ' handler passes every release on unchanged.
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_D4_DragEnter(sender As Object, e As DragEventArgs) Handles pb_D4.DragEnter
        Dim targetBox As PictureBox

        ' DragEnter fires once each time the drag crosses into pb_D4. Moving within the square
        ' raises DragOver instead, not this handler.
        targetBox = CType(sender, PictureBox)
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    Private Sub pb_D4_DragDrop(sender As Object, e As DragEventArgs) Handles pb_D4.DragDrop
        Dim targetBox As PictureBox
        Dim sourceBox As PictureBox

        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        targetBox = CType(sender, PictureBox)

        ' The X and Y of DragEventArgs are screen coordinates, unlike the client coordinates of
        ' MouseEventArgs. Any position taken from e must go through PointToClient before it can be
        ' measured within this square.
        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_D4_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_D4.MouseMove
        ' MouseEventArgs.X and Y are relative to pb_D4's own top-left corner. The same values over
        ' two different squares therefore name different places on the form.
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_D4_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_D4.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_D4MouseLeave(sender As Object, e As EventArgs) Handles pb_D4.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_D4_DragLeave(sender As Object, e As EventArgs) Handles pb_D4.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_D4
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    Private Sub pb_D3_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_D3.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_D3_DragEnter(sender As Object, e As DragEventArgs) Handles pb_D3.DragEnter
        Dim targetBox As PictureBox

        targetBox = CType(sender, PictureBox)
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    Private Sub pb_D3_DragDrop(sender As Object, e As DragEventArgs) Handles pb_D3.DragDrop
        Dim targetBox As PictureBox
        Dim sourceBox As PictureBox

        ' e.Data is the same data object for every square the drag crosses. What GetData returns
        ' here does not depend on which square receives the drop.
        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        targetBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_D3_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_D3.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_D3_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_D3.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_D3MouseLeave(sender As Object, e As EventArgs) Handles pb_D3.MouseLeave
        ' MouseLeave's e carries no position or button. DoBoardMouseLeave learns which square the
        ' pointer left only through sender.
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_D3_DragLeave(sender As Object, e As EventArgs) Handles pb_D3.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_D3
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    ''' <summary>
    ''' The pb_D8 block sits between pb_D3 and pb_D2, but declaration order has no effect. Each
    ''' Handles clause ties its handler to its own square.
    ''' </summary>
    Private Sub pb_D8_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_D8.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_D8_DragEnter(sender As Object, e As DragEventArgs) Handles pb_D8.DragEnter
        Dim targetBox As PictureBox

        targetBox = CType(sender, PictureBox)
        ' e.KeyState and e.AllowedEffect arrive with the drag. They are available to
        ' DoBoardDragEnter alongside the data, giving the modifier keys held and the effects the
        ' source offers.
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    Private Sub pb_D8_DragDrop(sender As Object, e As DragEventArgs) Handles pb_D8.DragDrop
        Dim targetBox As PictureBox
        Dim sourceBox As PictureBox

        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        targetBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_D8_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_D8.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_D8_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_D8.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_D8MouseLeave(sender As Object, e As EventArgs) Handles pb_D8.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_D8_DragLeave(sender As Object, e As EventArgs) Handles pb_D8.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_D8
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    Private Sub pb_D2_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_D2.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_D2_DragEnter(sender As Object, e As DragEventArgs) Handles pb_D2.DragEnter
        Dim targetBox As PictureBox

        targetBox = CType(sender, PictureBox)
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    Private Sub pb_D2_DragDrop(sender As Object, e As DragEventArgs) Handles pb_D2.DragDrop
        Dim targetBox As PictureBox
        Dim sourceBox As PictureBox

        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        targetBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_D2_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_D2.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_D2_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_D2.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_D2MouseLeave(sender As Object, e As EventArgs) Handles pb_D2.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_D2_DragLeave(sender As Object, e As EventArgs) Handles pb_D2.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_D2
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    ''' <summary>
    ''' The H-named squares use the same four mouse routines and three drag routines as the D-named
    ''' ones. At this level a drag may run from one group into the other, and nothing in these
    ''' handlers keeps the groups apart.
    ''' </summary>
    Private Sub pb_H1_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_H1.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_H1_DragEnter(sender As Object, e As DragEventArgs) Handles pb_H1.DragEnter
        Dim targetBox As PictureBox

        targetBox = CType(sender, PictureBox)
        ' If DoBoardDragEnter leaves Effect at None for pb_H1, the pointer shows a no-drop cursor
        ' over it. Releasing there then ends the drag without raising DragDrop on this square.
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    Private Sub pb_H1_DragDrop(sender As Object, e As DragEventArgs) Handles pb_H1.DragDrop
        Dim targetBox As PictureBox
        Dim sourceBox As PictureBox

        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        targetBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_H1_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_H1.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_H1_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_H1.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_H1MouseLeave(sender As Object, e As EventArgs) Handles pb_H1.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_H1_DragLeave(sender As Object, e As EventArgs) Handles pb_H1.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_H1
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    Private Sub pb_H9_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_H9.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_H9_DragEnter(sender As Object, e As DragEventArgs) Handles pb_H9.DragEnter
        Dim targetBox As PictureBox

        targetBox = CType(sender, PictureBox)
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    Private Sub pb_H9_DragDrop(sender As Object, e As DragEventArgs) Handles pb_H9.DragDrop
        Dim targetBox As PictureBox
        Dim sourceBox As PictureBox

        ' Only the PictureBox entry is asked for. Any other formats that e.Data may hold are
        ' ignored by this handler.
        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        targetBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_H9_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_H9.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_H9_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_H9.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_H9MouseLeave(sender As Object, e As EventArgs) Handles pb_H9.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_H9_DragLeave(sender As Object, e As EventArgs) Handles pb_H9.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_H9
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    Private Sub pb_H7_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_H7.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_H7_DragEnter(sender As Object, e As DragEventArgs) Handles pb_H7.DragEnter
        Dim targetBox As PictureBox

        targetBox = CType(sender, PictureBox)
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    Private Sub pb_H7_DragDrop(sender As Object, e As DragEventArgs) Handles pb_H7.DragDrop
        Dim targetBox As PictureBox
        Dim sourceBox As PictureBox

        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        targetBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_H7_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_H7.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_H7_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_H7.MouseDown
        ' While capture holds after a press on pb_H7, moving off the square keeps raising
        ' MouseMove on pb_H7. The coordinates can then fall outside the square, including negative
        ' values.
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_H7MouseLeave(sender As Object, e As EventArgs) Handles pb_H7.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_H7_DragLeave(sender As Object, e As EventArgs) Handles pb_H7.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_H7
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    Private Sub pb_H6_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_H6.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_H6_DragEnter(sender As Object, e As DragEventArgs) Handles pb_H6.DragEnter
        Dim targetBox As PictureBox

        targetBox = CType(sender, PictureBox)
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    Private Sub pb_H6_DragDrop(sender As Object, e As DragEventArgs) Handles pb_H6.DragDrop
        Dim targetBox As PictureBox
        Dim sourceBox As PictureBox

        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        targetBox = CType(sender, PictureBox)

        ' If the drag was started on this form with Control.DoDragDrop, that call has not yet
        ' returned when this handler runs. It returns only after DoBoardDragDrop finishes.
        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_H6_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_H6.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_H6_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_H6.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_H6MouseLeave(sender As Object, e As EventArgs) Handles pb_H6.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_H6_DragLeave(sender As Object, e As EventArgs) Handles pb_H6.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_H6
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    Private Sub pb_H5_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_H5.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_H5_DragEnter(sender As Object, e As DragEventArgs) Handles pb_H5.DragEnter
        Dim targetBox As PictureBox

        targetBox = CType(sender, PictureBox)
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    Private Sub pb_H5_DragDrop(sender As Object, e As DragEventArgs) Handles pb_H5.DragDrop
        Dim targetBox As PictureBox
        Dim sourceBox As PictureBox

        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        targetBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_H5_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_H5.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_H5_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_H5.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_H5MouseLeave(sender As Object, e As EventArgs) Handles pb_H5.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_H5_DragLeave(sender As Object, e As EventArgs) Handles pb_H5.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_H5
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    Private Sub pb_H4_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_H4.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_H4_DragEnter(sender As Object, e As DragEventArgs) Handles pb_H4.DragEnter
        Dim targetBox As PictureBox

        targetBox = CType(sender, PictureBox)
        ' Dragging back and forth across pb_H4 raises a fresh DragEnter on every re-entry, each
        ' after a DragLeave from the previous exit. DoBoardDragEnter can therefore run many times
        ' for a single drag.
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    Private Sub pb_H4_DragDrop(sender As Object, e As DragEventArgs) Handles pb_H4.DragDrop
        Dim targetBox As PictureBox
        Dim sourceBox As PictureBox

        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        targetBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_H4_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_H4.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_H4_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_H4.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_H4MouseLeave(sender As Object, e As EventArgs) Handles pb_H4.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_H4_DragLeave(sender As Object, e As EventArgs) Handles pb_H4.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_H4
        ' DragLeave is also raised when the drag is cancelled, for example with Escape, while the
        ' pointer is over pb_H4. In that case DoBoardDragLeave runs and no drop follows.
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    Private Sub pb_H3_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_H3.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_H3_DragEnter(sender As Object, e As DragEventArgs) Handles pb_H3.DragEnter
        Dim targetBox As PictureBox

        targetBox = CType(sender, PictureBox)
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    Private Sub pb_H3_DragDrop(sender As Object, e As DragEventArgs) Handles pb_H3.DragDrop
        Dim targetBox As PictureBox
        Dim sourceBox As PictureBox

        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        targetBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_H3_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_H3.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_H3_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_H3.MouseDown
        ' Every press on pb_H3 passes through here first, whether or not a drag follows.
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_H3MouseLeave(sender As Object, e As EventArgs) Handles pb_H3.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_H3_DragLeave(sender As Object, e As EventArgs) Handles pb_H3.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_H3
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    Private Sub pb_H8_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_H8.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_H8_DragEnter(sender As Object, e As DragEventArgs) Handles pb_H8.DragEnter
        Dim targetBox As PictureBox

        targetBox = CType(sender, PictureBox)
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    Private Sub pb_H8_DragDrop(sender As Object, e As DragEventArgs) Handles pb_H8.DragDrop
        Dim targetBox As PictureBox
        Dim sourceBox As PictureBox

        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        targetBox = CType(sender, PictureBox)

        ' If the drag was started with DoDragDrop, the Effect on e when DoBoardDragDrop returns
        ' becomes that call's return value. That is how the starting code sees the result of the
        ' drop.
        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_H8_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_H8.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_H8_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_H8.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_H8MouseLeave(sender As Object, e As EventArgs) Handles pb_H8.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_H8_DragLeave(sender As Object, e As EventArgs) Handles pb_H8.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_H8
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    Private Sub pb_H2_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_H2.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub pb_H2_DragEnter(sender As Object, e As DragEventArgs) Handles pb_H2.DragEnter
        Dim targetBox As PictureBox

        targetBox = CType(sender, PictureBox)
        DoBoardDragEnter(sender, e, targetBox)
    End Sub

    Private Sub pb_H2_DragDrop(sender As Object, e As DragEventArgs) Handles pb_H2.DragDrop
        Dim targetBox As PictureBox
        Dim sourceBox As PictureBox

        sourceBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)
        targetBox = CType(sender, PictureBox)

        DoBoardDragDrop(sender, e, sourceBox, targetBox)
    End Sub

    Private Sub pb_H2_MouseMove(sender As Object, e As MouseEventArgs) Handles pb_H2.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub pb_H2_MouseDown(sender As Object, e As MouseEventArgs) Handles pb_H2.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub pb_H2MouseLeave(sender As Object, e As EventArgs) Handles pb_H2.MouseLeave
        DoBoardMouseLeave(sender, e)
    End Sub

    Private Sub pb_H2_DragLeave(sender As Object, e As EventArgs) Handles pb_H2.DragLeave
        Dim targetBox As PictureBox

        targetBox = pb_H2
        ' As in every DragLeave handler in this class, the field named in the Handles clause is
        ' read here, so targetBox and sender are the same control.
        DoBoardDragLeave(sender, e, targetBox)
    End Sub

    ''' <summary>
    ''' pb_C1 routes only MouseUp here, through the same routine as the board squares. The Handles
    ''' clause requires pb_C1 to be a WithEvents field of this class.
    ''' </summary>
    Private Sub pb_C1_MouseUp(sender As Object, e As MouseEventArgs) Handles pb_C1.MouseUp
        ' Mouse capture means a MouseUp on pb_C1 follows a press on pb_C1 itself, not on a board
        ' square. DoBoardMouseUp therefore receives pb_C1 as sender with no MouseDown for it
        ' routed through this class.
        DoBoardMouseUp(sender, e)
    End Sub
End Class
