' The error log program's jobs, through its own Main and ErrorLogForm. Its log folder D:\ErrorLog
' lies in the controller's data root (the native stand-in's paths) and, through MONO_IOMAP, in the
' working folder, so each test makes a data root of its own and works in it. The modal dialogs are
' answered by a timer, as the user would.
Public Class ErrorLogTests
    Implements IDisposable

    ''' <summary>
    ''' Per-instance root, so parallel or leftover runs never share logs.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "errorlog-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' "D:" is an ordinary folder name under the root, giving root/D:/ErrorLog for the program's
    ''' log folder.
    ''' </summary>
    Private ReadOnly logs As String = Path.Combine(root, "D:", "ErrorLog")
    ''' <summary>
    ''' Captured before the constructor changes the working folder, so Dispose can restore it.
    ''' </summary>
    Private ReadOnly oldDirectory As String = Environment.CurrentDirectory
    ''' <summary>
    ''' Kept so Dispose can close whatever form the test opened.
    ''' </summary>
    Private form As ErrorLog.ErrorLogForm

    Public Sub New()
        Directory.CreateDirectory(logs)
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", root)
        ' The working folder becomes the root, so the program's D:\ErrorLog path resolves inside
        ' it as well.
        Environment.CurrentDirectory = root
        WriteLog("20261201100000", "Camera timeout")
        WriteLog("20261202110000", "Memory low")
    End Sub

    ''' <summary>
    ''' The form is closed and the working folder moved out before the root is deleted.
    ''' FZ_DEVICE_TYPE is cleared because one test sets it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing Then form.Close()
        Environment.CurrentDirectory = oldDirectory
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", Nothing)
        Environment.SetEnvironmentVariable("FZ_DEVICE_TYPE", Nothing)
        Directory.Delete(root, True)
    End Sub

    Private Sub WriteLog(name As String, text As String)
        ' Each log is a .Log file whose name is the given text, holding the message as its
        ' content.
        File.WriteAllText(Path.Combine(logs, name & ".Log"), text)
    End Sub

    Private Function Open() As ErrorLog.ErrorLogForm
        form = New ErrorLog.ErrorLogForm()
        form.Show()
        Return form
    End Function

    Private Function Listed() As String()
        ' Item texts in display order, which the tests compare against expected name order.
        Return CType(form.Controls.Find("listLog", True)(0), ListView).Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    Private ReadOnly Property Detail As String
        Get
            Return form.Controls.Find("txtLogDetail", True)(0).Text
        End Get
    End Property

    Private Sub Menu(name As String)
        ' Clicks the named item under menuFile, so modal answers must already be queued with
        ' Answer.
        Dim file = CType(CType(form.Controls.Find("MenuStrip1", True)(0), MenuStrip).Items("menuFile"), ToolStripMenuItem)
        file.DropDownItems(name).PerformClick()
    End Sub

    ' Answers the next modal dialog of type T with answer, on the UI thread, once it is shown.
    Private Shared Sub Answer(Of T As Form)(answer As Action(Of T))
        ' Polls every 50 ms and does nothing until a visible form of type T is open. It then stops
        ' and answers once. Setting DialogResult on a modal form closes it.
        Dim timer As New Timer() With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                   If dialog Is Nothing OrElse Not dialog.Visible Then Return
                                   timer.Stop()
                                   answer(dialog)
                               End Sub
        timer.Start()
    End Sub

    Private Shared Function Texts(parent As Control) As IEnumerable(Of String)
        ' Depth-first: each control's text comes before the texts of its children.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c.Text}.Concat(Texts(c)))
    End Function

    <Fact>
    Public Sub LogsAreListedNewestFirstAndTheChosenOneIsShown()
        Open()
        ' Two logs, listed in descending name order; the first is selected and its text shown.
        Assert.Equal({"20261202110000", "20261201100000"}, Listed())
        Assert.Equal("Memory low", Detail)
        Dim list = CType(form.Controls.Find("listLog", True)(0), ListView)
        ' The first item is deselected before the second is selected, so only the second one's
        ' detail remains.
        list.Items(0).Selected = False
        list.Items(1).Selected = True
        Assert.Equal("Camera timeout", Detail)
    End Sub

    <Fact>
    Public Sub GetLogHasTheControllerWriteANewLogThatIsShownFirst()
        Open()
        Menu("menuGetLog")
        Assert.Equal(3, Listed().Length)
        ' All paths share one folder, so the greatest path is the greatest file name: the new log
        ' must be listed first.
        Assert.Equal(Path.GetFileNameWithoutExtension(Directory.GetFiles(logs).Max()), Listed()(0))
        Assert.EndsWith("Error log" & vbCrLf, Detail)
    End Sub

    <Fact>
    Public Sub ExportCopiesTheLogsIntoTheChosenFolder()
        Dim target = Path.Combine(root, "RAMDisk", "saved")
        Directory.CreateDirectory(target)
        Open()
        ' Queued before the menu click, because the export does not return until the folder dialog
        ' is answered.
        Answer(Of FZ_CustomControl.FolderExplorer)(Sub(explorer)
                                                       explorer.SelectedFolder = target
                                                       explorer.DialogResult = DialogResult.OK
                                                   End Sub)
        Menu("menuExportLog")
        Assert.Equal({"20261201100000.Log", "20261202110000.Log"}, Directory.GetFiles(target).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())
        ' The originals remain, so the export copies rather than moves.
        Assert.Equal(2, Directory.GetFiles(logs).Length)
    End Sub

    <Fact>
    Public Sub AnExportWhoseCopyFailsSaysSo()
        Dim target = Path.Combine(root, "RAMDisk", "saved")
        ' A folder of a log's name in the chosen folder: that log cannot be copied there.
        Directory.CreateDirectory(Path.Combine(target, "20261201100000.Log"))
        Open()
        Dim message As String = Nothing
        Answer(Of FZ_CustomControl.FolderExplorer)(Sub(explorer)
                                                       explorer.SelectedFolder = target
                                                       explorer.DialogResult = DialogResult.OK
                                                   End Sub)
        Answer(Of FZ_CustomControl.MessageDialog)(Sub(dialog)
                                                      message = String.Join("|", Texts(dialog))
                                                      dialog.Close()
                                                  End Sub)
        Menu("menuExportLog")
        ' The failure message; a successful export shows none.
        Assert.NotNull(message)
    End Sub

    <Fact>
    Public Sub ClearDeletesEveryLogOnlyWhenConfirmed()
        Open()
        ' Cancel must leave both logs; the second, confirmed run with OK removes every file and
        ' empties the detail.
        Answer(Of FZ_CustomControl.MessageDialog)(Sub(dialog) dialog.DialogResult = DialogResult.Cancel)
        Menu("menuClearLog")
        Assert.Equal(2, Listed().Length)
        Answer(Of FZ_CustomControl.MessageDialog)(Sub(dialog) dialog.DialogResult = DialogResult.OK)
        Menu("menuClearLog")
        Assert.Empty(Listed())
        Assert.Empty(Directory.GetFiles(logs))
        Assert.Equal("", Detail)
    End Sub

    <Fact>
    Public Sub RefreshListsALogWrittenSinceTheListWasMade()
        Open()
        WriteLog("20261203120000", "Fan stopped")
        Menu("menuRefreshList")
        Assert.Equal("20261203120000", Listed()(0))
        Assert.Equal("Fan stopped", Detail)
    End Sub

    <Fact>
    Public Sub OnlyTheSupportedControllersOpenTheListOthersAreToldSo()
        Dim main = GetType(ErrorLog.ErrorLogForm).Assembly.EntryPoint
        Dim message As String = Nothing
        Answer(Of FZ_CustomControl.MessageDialog)(Sub(dialog)
                                                      message = String.Join("|", Texts(dialog))
                                                      dialog.Close()
                                                  End Sub)
        ' No FZ_DEVICE_TYPE is set here, so Main shows only the message.
        main.Invoke(Nothing, New Object() {New String() {}})
        Assert.Contains("This controller does not keep an error log.", message)

        Dim shown = False
        ' With this device type, Main opens the log form instead of the message.
        Environment.SetEnvironmentVariable("FZ_DEVICE_TYPE", "258")
        Answer(Of ErrorLog.ErrorLogForm)(Sub(f)
                                             shown = True
                                             f.Close()
                                         End Sub)
        main.Invoke(Nothing, New Object() {New String() {}})
        Assert.True(shown)
    End Sub

End Class
