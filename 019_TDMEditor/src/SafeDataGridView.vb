''' <summary>
''' After a column width change, clamps HorizontalScrollingOffset to the total width of visible
''' columns minus the client width minus 20, never below 0, before the base handler runs; e.g. 900
''' of columns in a 600-wide client caps it at 280.
''' </summary>
Public Class SafeDataGridView
    Inherits System.Windows.Forms.DataGridView

    'カラム幅が自動調整で拡大された場合の処理
    Protected Overrides Sub OnColumnWidthChanged(ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs)
        Dim totalWidth As Integer = 0

        For i As Integer = 0 To Me.ColumnCount - 1
            If Me.Columns(i).Visible = True Then
                totalWidth += Me.Columns(i).Width
            End If
        Next

        Dim maxOffset As Integer = totalWidth - Me.ClientSize.Width - 20

        maxOffset = IIf(maxOffset >= 0, maxOffset, 0)

        If Me.HorizontalScrollingOffset > maxOffset Then
            Me.HorizontalScrollingOffset = maxOffset
        End If

        MyBase.OnColumnWidthChanged(e)
    End Sub

End Class
