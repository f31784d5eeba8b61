''' <summary>
''' What the main window joins that its other files leave out: the communication setting dialogs of
''' 034 (FZ_SharedClass.MakeIoMenu, one IoMenuItem per I/O module of the startup setting) in the tool
''' menu, and the file drop that DragDropFile loads.
''' </summary>
Partial Public Class MainWindow

    ''' <summary>Adds the I/O modules' setting items to miTool; each click is the IoMenuItem's own.</summary>
    Private Sub MakeIoMenu(ByVal miTool As ToolStripMenuItem)
        Dim ioMenu As New MenuItem()
        FZ_SharedClass.MakeIoMenu(ioMenu)
        For Each item As MenuItem In ioMenu.MenuItems
            Dim io As MenuItem = item
            miTool.DropDownItems.Add(io.Text, Nothing, Sub(sender, e) io.PerformClick()).Enabled = io.Enabled
        Next
    End Sub

    Private Sub MainWindow_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

End Class
