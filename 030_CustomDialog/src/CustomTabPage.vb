'------------------------------------------'
'グリッドを表示するタブページクラス　追加
'       2014/08/06
'------------------------------------------'
''' <summary>
''' Tab page that draws a dashed grid every GridSize pixels. GridSize 1, the default, draws no grid.
''' </summary>
Public Class CustomTabPage
    Inherits TabPage

    ''' <summary>
    ''' Starts at 1, the value OnPaint treats as grid off.
    ''' </summary>
    Private m_gridSize As Integer = 1

    Public Sub New()

        m_gridSize = 1

    End Sub

    Public Property GridSize() As Integer
        Get
            Return m_gridSize
        End Get
        Set(ByVal value As Integer)
            m_gridSize = value
            ' Repaints at once so a new spacing shows immediately.
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnResize(ByVal eventargs As System.EventArgs)

        MyBase.OnResize(eventargs)
        ' Grid lines span the whole client area, so a size change needs a full repaint.
        Invalidate()

    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        MyBase.OnPaint(e)
        If m_gridSize = 1 Then Exit Sub

        ' Clears what the base paint drew before drawing the lines.
        e.Graphics.Clear(BackColor)

        Dim gridPen As New Pen(Color.DarkGray)
        gridPen.DashStyle = Drawing2D.DashStyle.Dash

        Dim i As Integer
        ' Lines fall at 0, GridSize, 2*GridSize and so on up to the width; for a width of 100 and
        ' GridSize 20, that gives x = 0, 20, 40, 60, 80, 100.
        For i = 0 To ClientRectangle.Width Step GridSize
            e.Graphics.DrawLine(gridPen, i, 0, i, ClientRectangle.Height)
        Next

        For i = 0 To ClientRectangle.Height Step GridSize
            e.Graphics.DrawLine(gridPen, 0, i, ClientRectangle.Width, i)
        Next
        gridPen.Dispose()

    End Sub

End Class
