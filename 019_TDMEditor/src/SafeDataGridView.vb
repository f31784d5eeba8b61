Public Class SafeDataGridView
    Inherits System.Windows.Forms.DataGridView

    'カラム幅が自動調整で拡大された場合の処理
    Protected Overrides Sub OnColumnWidthChanged(ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs)
        Dim w As Integer = 0

        For i As Integer = 0 To Me.ColumnCount - 1
            If Me.Columns(i).Visible = True Then
                w += Me.Columns(i).Width
            End If
        Next

        ' Largest allowed scroll offset: visible column widths minus the client width, less 20,
        ' never below 0. Columns 500 wide with client 300 give 180.
        Dim t As Integer = w - Me.ClientSize.Width - 20

        t = IIf(t >= 0, t, 0)

        ' Clamped before the base handler runs, so the grid is never left scrolled past its
        ' columns.
        If Me.HorizontalScrollingOffset > t Then
            Me.HorizontalScrollingOffset = t
        End If

        MyBase.OnColumnWidthChanged(e)
    End Sub

End Class
