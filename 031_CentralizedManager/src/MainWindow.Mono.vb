Imports System.IO
Imports System.Runtime.InteropServices

' What the program needs of the platform and Mono's libraries don't give: a named mutex that
' other processes see (Mono's is the process's own), AppActivate that finds no window to activate
' when none has the title (Mono's throws, after the window has closed too), and a grid cell that
' replaces the one at its place (Mono's DataGridView inserts it and moves the row's other cells on).
Partial Class MainWindow

    <DllImport("libc", EntryPoint:="flock", SetLastError:=True)>
    Private Shared Function flock(ByVal fd As Integer, ByVal operation As Integer) As Integer
    End Function

    Private Const LOCK_EX As Integer = 2
    Private Const LOCK_NB As Integer = 4
    Private Shared instanceLock As FileStream

    ''' <summary>
    ''' True when no other process of the program runs: takes a lock on a file in the temp folder,
    ''' which the system drops when the process ends. Where the platform has no such lock, the
    ''' named mutex alone decides.
    ''' </summary>
    Private Shared Function TakeInstanceLock() As Boolean
        Try
            instanceLock = New FileStream(Path.Combine(Path.GetTempPath(), "CentralizedManager.lock"), FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.ReadWrite)
            Return flock(CInt(instanceLock.SafeFileHandle.DangerousGetHandle()), LOCK_EX Or LOCK_NB) = 0
        Catch ex As DllNotFoundException
            Return True
        Catch ex As EntryPointNotFoundException
            Return True
        End Try
    End Function

    ''' <summary>Activates the window with the title; does nothing when there is none.</summary>
    Private Shared Sub AppActivate(ByVal title As String)
        Try
            Microsoft.VisualBasic.Interaction.AppActivate(title)
        Catch ex As ArgumentException
        End Try
    End Sub

    Private Sub DGV_List_RowsAdded(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs) Handles DGV_List.RowsAdded
        KeepOneCellPerColumn(DGV_List, e)
    End Sub

    ''' <summary>
    ''' Has each added row drop the cell that a replaced cell pushed past its place, so that
    ''' grid(column, row) = cell replaces the cell as the forms expect.
    ''' </summary>
    Friend Shared Sub KeepOneCellPerColumn(ByVal grid As DataGridView, ByVal e As DataGridViewRowsAddedEventArgs)
        For r As Integer = e.RowIndex To e.RowIndex + e.RowCount - 1
            Dim cells As DataGridViewCellCollection = grid.Rows(r).Cells
            AddHandler cells.CollectionChanged,
                Sub(s As Object, change As System.ComponentModel.CollectionChangeEventArgs)
                    If change.Action = System.ComponentModel.CollectionChangeAction.Add AndAlso cells.Count > grid.Columns.Count Then
                        cells.RemoveAt(cells.IndexOf(CType(change.Element, DataGridViewCell)) + 1)
                    End If
                End Sub
        Next
    End Sub
End Class
