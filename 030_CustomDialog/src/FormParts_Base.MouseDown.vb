''' <summary>
''' The start of a drag on a part in the layout designer: a press on one of the four strips begins
''' a move, a press on a handle begins a resize from that edge or corner. The MouseMove and MouseUp
''' handlers of FormParts_Base.vb read the state and the press point (in the pressed panel's
''' coordinates) set here.
''' </summary>
Partial Public Class FormParts_Base

    Private Sub BeginDrag(ByVal e As MouseEventArgs, ByVal state As MoveState)
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        Me._startPoint = e.Location
        Me._moveFlag = state
    End Sub

    Private Sub pnlLock_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        BeginDrag(e, MoveState.Move)
        ' The designer frames the other selected parts, which follow this one.
        If Me._moveFlag = MoveState.Move Then RaiseEvent DragStart(Me, EventArgs.Empty)
    End Sub

    Private Sub pnlResizeRightBottom_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        BeginDrag(e, MoveState.Resize_RightBottom)
    End Sub

    Private Sub pnlResizeLeftBottom_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        BeginDrag(e, MoveState.Resize_LeftBottom)
    End Sub

    Private Sub pnlResizeLeftTop_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        BeginDrag(e, MoveState.Resize_LeftTop)
    End Sub

    Private Sub pnlResizeRightTop_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        BeginDrag(e, MoveState.Resize_RightTop)
    End Sub

    Private Sub pnlResizeLeft_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        BeginDrag(e, MoveState.Resize_Left)
    End Sub

    Private Sub pnlResizeBottom_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        BeginDrag(e, MoveState.Resize_Bottom)
    End Sub

    Private Sub pnlResizeRight_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        BeginDrag(e, MoveState.Resize_Right)
    End Sub

    Private Sub pnlResizeTop_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        BeginDrag(e, MoveState.Resize_Top)
    End Sub

End Class
