' The grid's cell replacement under Mono (see MainWindow.Mono.vb).
Partial Class EntryListAddForm

    Private Sub DgvRealList_RowsAdded(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs) Handles DgvRealList.RowsAdded
        MainWindow.KeepOneCellPerColumn(DgvRealList, e)
    End Sub
End Class
