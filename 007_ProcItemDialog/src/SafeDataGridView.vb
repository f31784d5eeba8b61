' Double-buffers painting, and whenever a column width changes it pulls the horizontal scroll
' offset back so the offset cannot exceed the total visible column width minus the client width
' minus 20.
Option Strict On
Option Explicit On

Imports System.Windows.Forms

Public Class SafeDataGridView
    Inherits DataGridView

    Protected Overrides Sub OnColumnWidthChanged(ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs)
        Dim VisibleColWidths As Integer = 0
        For i As Integer = 0 To Me.ColumnCount - 1
            If Columns(i).Visible Then VisibleColWidths += Columns(i).Width
        Next

        ' For example, visible widths of 500 and a client width of 400 give a Gap of 80, so an
        ' offset of 120 becomes 80. A negative Gap is raised to 0.
        Dim Gap As Integer = VisibleColWidths - Me.ClientSize.Width - 20
        Gap = CType(IIf(Gap >= 0, Gap, 0), Integer)
        If Me.HorizontalScrollingOffset > Gap Then
            Me.HorizontalScrollingOffset = Gap
        End If

        MyBase.OnColumnWidthChanged(e)
    End Sub

    Public Sub New()
        MyBase.New()
        DoubleBuffered = True
    End Sub
End Class
