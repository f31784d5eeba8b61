''' <summary>
''' A Panel that draws an ellipse filling its area: an interior whose fill color depends on whether
''' the panel has focus, and an outline of configurable color and width. Each property setter calls
''' Refresh, as do both focus handlers, so a changed value or focus switch repaints at once. All
''' drawing happens in OnPaintBackground, on top of the base background.
''' </summary>
Public Class CirclePanel
    Inherits Panel

#Region "Properties"
    Private _lineWidth As Integer = 1
    Private _lineColor As Color = Color.Black
    Private _insideColor As Color = SystemColors.Control
    Private _insideColorFocused As Color = SystemColors.Control

    Public Property LineColor() As Color
        Get
            Return _lineColor
        End Get
        Set(ByVal value As Color)
            _lineColor = value
            Me.Refresh()
        End Set
    End Property

    Public Property LineWidth() As Integer
        Get
            Return _lineWidth
        End Get
        Set(ByVal value As Integer)
            _lineWidth = value
            Me.Refresh()
        End Set
    End Property

    Public Property InsideColor() As Color
        Get
            Return _insideColor
        End Get
        Set(ByVal value As Color)
            _insideColor = value
            Me.Refresh()
        End Set
    End Property

    Public Property InsideColorFocused() As Color
        Get
            Return _insideColorFocused
        End Get
        Set(ByVal value As Color)
            _insideColorFocused = value
            Me.Refresh()
        End Set
    End Property

#End Region

#Region "Overrided Methods"
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)
        ' Focused picks the fill color in OnPaintBackground, so a repaint is needed when focus
        ' moves.
        Me.Refresh()
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        MyBase.OnLostFocus(e)
        Me.Refresh()
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' The base paints BackColor first, and that color shows in the corners outside the
        ' ellipse.
        MyBase.OnPaintBackground(e)

        If Me.Focused Then
            Using b As New SolidBrush(InsideColorFocused)
                ' The ellipse is inset by LineWidth on every side: with Width 100 and LineWidth 2,
                ' x is 2 and the width is 100 - 4 - 1 = 95.
                e.Graphics.FillEllipse(b, LineWidth, LineWidth, Me.Width - (LineWidth * 2) - 1, Me.Height - (LineWidth * 2) - 1)
            End Using
        Else
            Using b As New SolidBrush(InsideColor)
                e.Graphics.FillEllipse(b, LineWidth, LineWidth, Me.Width - (LineWidth * 2) - 1, Me.Height - (LineWidth * 2) - 1)
            End Using
        End If

        ' The outline is drawn after the fill and on the same rectangle, so it covers the fill's
        ' edge.
        Using p As New Pen(LineColor, _lineWidth)
            e.Graphics.DrawEllipse(p, LineWidth, LineWidth, Me.Width - (LineWidth * 2) - 1, Me.Height - (LineWidth * 2) - 1)
        End Using
    End Sub
#End Region
End Class
