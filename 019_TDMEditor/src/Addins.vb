' Paints a size grip in the bottom-right corner of a panel, using the visual-style gripper when
' available and a classic grip otherwise; resizing repaints it so the grip follows the corner. A
' button column that uses DataGridViewDisableButtonCell as its cell type is also defined.
Imports PanDA
Imports PanDA.Drawing.Design
Imports PanDA.Design
Imports CircularFlow
Imports FZ.CustomControl
Imports PanDA.Figure
Imports FZ.Windows.Forms
Imports PanDA.FlowControl
Imports PanDA.Configuration
Imports System.Windows.Forms.VisualStyles

Public Class DrawGripPanel
    Inherits System.Windows.Forms.Panel

    ''' <summary>
    ''' Grip side in pixels; if the client area is narrower than this, the rectangle starts at a
    ''' negative coordinate.
    ''' </summary>
    Const SIZEGRIP_SIZE As Int32 = 16

    Private m_sizeGripRenderer As VisualStyleRenderer = Nothing

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        MyBase.OnPaint(e)

        '打ち合わせ時点ではパネル内右下にSIZEGRIP_SIZE＊SIZEGRIP_SIZEの大きさで表示とする。
        '右下とは言え、１６ｘ１６がかろうじて表示できる最小
        Dim gripRect As New Rectangle(Me.ClientSize.Width - SIZEGRIP_SIZE, _
                                      Me.ClientSize.Height - SIZEGRIP_SIZE, _
                                      SIZEGRIP_SIZE, SIZEGRIP_SIZE)

        'ビジュアルスタイルを使用し表示する。
        If Application.RenderWithVisualStyles _
        AndAlso VisualStyleRenderer.IsElementDefined(VisualStyleElement.Status.Gripper.Normal) Then
            ' The renderer is created on the first styled paint and reused afterwards.
            If (m_sizeGripRenderer Is Nothing) Then
                m_sizeGripRenderer = New VisualStyleRenderer(VisualStyleElement.Status.Gripper.Normal)
            End If

            m_sizeGripRenderer.DrawBackground(e.Graphics, gripRect)
        Else
            ' Used when visual styles are off or the gripper element is undefined.
            ControlPaint.DrawSizeGrip(e.Graphics, Me.BackColor, gripRect)
        End If
    End Sub

    ''' <summary>
    ''' The grip's rectangle comes from ClientSize, so the whole panel is invalidated; otherwise the
    ''' old grip could stay drawn.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal eventargs As System.EventArgs)

        MyBase.OnResize(eventargs)

        '再描画する
        Me.Invalidate()
    End Sub
End Class

Public Class DataGridViewDisableButtonColumn
    Inherits DataGridViewButtonColumn

    Public Sub New()
        ' New cells in this column are cloned from this template.
        CellTemplate = New DataGridViewDisableButtonCell()
    End Sub
End Class
