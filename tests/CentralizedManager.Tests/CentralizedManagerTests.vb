Imports System.Diagnostics
Imports System.Reflection
Imports CentralizedManager

''' <summary>
''' The manager's jobs as a user does them: its window on a data root of its own (FZ_DATA_ROOT),
''' the unit list from CentralizedManager.ini and SearchRemoteFZ.exe (whose setting answers
''' 127.0.0.1 and 127.0.0.2, not 127.0.0.9), and the units' files through an FTP server that the
''' tests start on this machine (pyftpdlib, serving the data root).
''' </summary>
Public Class CentralizedManagerTests
    Implements IDisposable, IClassFixture(Of FtpServer)

    ''' <summary>
    ''' The folder name carries the process id, so two test runs at once each get their own data
    ''' root. The FTP server serves this same folder.
    ''' </summary>
    Friend Shared ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "cm-tests-" & Process.GetCurrentProcess().Id.ToString())

    ''' <summary>
    ''' This is a property rather than a field, so the path is worked out on each read, after the
    ''' constructor has set FZ_DATA_ROOT.
    ''' </summary>
    Private Shared ReadOnly Property IniPath As String
        Get
            Return Path.Combine(MainWindow.GetDataPath(3), "CommonData", "CentralizedManager.ini")
        End Get
    End Property

    ''' <summary>
    ''' The field initializer runs before the constructor body, so this keeps the value from before
    ''' the test. Dispose puts it back after each test, since xUnit creates one instance per test.
    ''' </summary>
    Private ReadOnly oldRoot As String = Environment.GetEnvironmentVariable("FZ_DATA_ROOT")
    Private ReadOnly ftp As FtpServer

    ''' <summary>
    ''' xUnit passes in the class fixture, so one FTP server serves every test of the class.
    ''' </summary>
    Public Sub New(ByVal ftp As FtpServer)
        Me.ftp = ftp
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", Root)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", oldRoot)
    End Sub

    ' ---- driving the forms ----

    ''' <summary>A private field or WithEvents member of a form.</summary>
    Private Shared Function Member(Of T)(ByVal obj As Object, ByVal name As String) As T
        ' A WithEvents member is compiled as a property over a hidden backing field, so properties
        ' are looked up first and plain fields after. A name that is neither makes GetField return
        ' Nothing, and the call then throws.
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim p As PropertyInfo = obj.GetType().GetProperty(name, flags)
        If p IsNot Nothing Then Return CType(p.GetValue(obj), T)
        Return CType(obj.GetType().GetField(name, flags).GetValue(obj), T)
    End Function

    Private Shared Sub Click(ByVal ctrl As Control)
        ' Calls the protected OnClick directly, which raises Click without PerformClick's check
        ' that the control can be selected.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Works the next visible form that fits (a message box, a dialog) on its own thread.</summary>
    Private Shared Sub OnForm(ByVal fits As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        ' Polls every 100 ms through the forms message loop. The caller starts it before the step
        ' that opens a modal form, and it keeps ticking while that form's own loop runs. It keeps
        ' polling until some form fits.
        Dim timer As New Timer()
        timer.Interval = 100
        AddHandler timer.Tick, Sub()
                                   ' The list is copied first because the action can close forms
                                   ' and change OpenForms. The timer stops at the first fit, so
                                   ' the action runs once, and BeginInvoke runs it after the tick
                                   ' handler returns.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                       If f.Visible AndAlso fits(f) Then
                                           timer.Stop()
                                           f.BeginInvoke(Sub() act(f))
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    Private Shared Function IsMessageBox(ByVal f As Form) As Boolean
        ' Matched by type name only, so any form class named MessageBoxForm counts.
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    Private Shared Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim limit As DateTime = DateTime.Now.AddSeconds(30)
        ' DoEvents lets the window handle messages and work posted back by its threads while the
        ' test waits, for up to 30 seconds. The final assertion checks done once more, so a
        ' timeout fails the test.
        While Not done() AndAlso DateTime.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.True(done(), "timed out")
    End Sub

    ''' <summary>Opens the window on the list and waits for its search.</summary>
    Private Shared Function Open(ByVal ParamArray entries As String()) As MainWindow
        If entries.Length > 0 Then
            Directory.CreateDirectory(Path.GetDirectoryName(IniPath))
            File.WriteAllLines(IniPath, {"[Entry]"}.Concat(entries.Select(Function(e, i) "IPAddress" & (i + 1).ToString() & "=" & e)).ToArray(), Text.Encoding.Unicode)
        End If
        Dim window As New MainWindow()
        window.Show()
        ' Showing the window starts its search on workerThread, and the grid's rows are complete
        ' only when that thread has ended.
        WaitForWorker(window, "workerThread")
        Return window
    End Function

    Private Shared Sub WaitForWorker(ByVal window As MainWindow, ByVal field As String)
        WaitFor(Function()
                    ' A field still Nothing counts as done, as for a thread never started.
                    Dim t As Threading.Thread = Member(Of Threading.Thread)(window, field)
                    Return t Is Nothing OrElse Not t.IsAlive
                End Function)
        ' One more pass handles whatever the finished thread posted to the grid before the caller
        ' asserts on it.
        Application.DoEvents()
    End Sub

    Private Shared Function Rows(ByVal window As MainWindow) As DataGridViewRowCollection
        Return Find(Of DataGridView)(window, "DGV_List").Rows
    End Function

    Private Shared Function Cell(ByVal window As MainWindow, ByVal row As Integer, ByVal column As String) As String
        Return CStr(Rows(window)(row).Cells(column).Value)
    End Function

    Private Shared Function Entries() As String()
        Dim list As New Collections.ArrayList()
        ' Reads the entries back with the program's own IniFile reader, so the assertions see what
        ' the next start of the window would load.
        Call New IniFile(IniPath, Text.Encoding.Unicode).ReadIPAddress(list)
        Return list.Cast(Of String)().ToArray()
    End Function

    ' ---- the jobs ----

    <Fact>
    Public Sub StartShowsTheSavedUnitsAndMarksThoseTheSearchFinds()
        Using window As MainWindow = Open("127.0.0.9:0", "127.0.0.1:1")
            Assert.Equal("127.0.0.9 (Line0) ----------- ------- --------", Cell(window, 0, "IPAddress"))
            Assert.Equal("Not connected", Cell(window, 0, "ConnectState"))
            Assert.Equal("127.0.0.1 (Line1)", Cell(window, 1, "IPAddress"))
            Assert.Equal("Connected", Cell(window, 1, "ConnectState"))
        End Using
    End Sub

    <Fact>
    Public Sub AddedUnitKeepsItsOctetsInRangeSurvivesARestartAndCanBeDeleted()
        Using window As MainWindow = Open("127.0.0.1:0")
            ' Registered before the menu click, because the add dialog is modal and PerformClick
            ' returns only after it closes.
            OnForm(Function(f) TypeOf f Is EntryListAddForm,
                   Sub(f)
                       Find(Of RadioButton)(f, "RBtnManual").Checked = True
                       Find(Of NumericUpDown)(f, "IpAdOct1").Text = "300"
                       Find(Of NumericUpDown)(f, "IpAdOct2").Value = 0
                       Find(Of NumericUpDown)(f, "IpAdOct3").Value = 0
                       Find(Of NumericUpDown)(f, "IpAdOct4").Value = 7
                       Find(Of NumericUpDown)(f, "lineNo").Value = 2
                       Click(Find(Of Button)(f, "BtnOk"))
                   End Sub)
            Member(Of ToolStripMenuItem)(window, "AddConfigurationToolStripMenuItem").PerformClick()
            WaitForWorker(window, "workerThread")
        End Using
        ' After the window is disposed, the new unit is saved after the existing one.
        Assert.Equal({"127.0.0.1:0", "255.0.0.7:2"}, Entries())

        ' With no entries, the window reopens on the file saved above, which checks that the unit
        ' survives a restart.
        Using window As MainWindow = Open()
            Assert.Equal("255.0.0.7 (Line2) ----------- ------- --------", Cell(window, 1, "IPAddress"))
            Rows(window)(1).Cells("checkBox").Value = True
            ' Confirms the delete question with OK before the menu item is clicked.
            OnForm(AddressOf IsMessageBox, Sub(f) f.DialogResult = DialogResult.OK)
            Member(Of ToolStripMenuItem)(window, "DeleteConfigurationToolStripMenuItem").PerformClick()
            WaitForWorker(window, "workerThread")
            Assert.Equal(1, Rows(window).Count)
        End Using
        Assert.Equal({"127.0.0.1:0"}, Entries())
    End Sub

    <Fact>
    Public Sub SortingTheListSavesItInTheNewOrder()
        Using window As MainWindow = Open("127.0.0.2:0", "127.0.0.1:1", "127.0.0.1:0")
            ' a click on the address column's header: the grid sorts, then the window saves
            Dim grid As DataGridView = Find(Of DataGridView)(window, "DGV_List")
            GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, New Object() {New DataGridViewCellMouseEventArgs(1, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
        End Using
        Assert.Equal({"127.0.0.1:0", "127.0.0.1:1", "127.0.0.2:0"}, Entries())
    End Sub

    <Fact>
    Public Sub BackupFetchesEachCheckedUnitsSystemSettingsIntoTheFolder()
        Dim folder As String = Path.Combine(Root, "backup")
        Directory.CreateDirectory(folder)
        ' Failing here names the missing FTP server instead of leaving a later backup result
        ' unexplained.
        Assert.True(ftp.Running, "the FTP server (python3-pyftpdlib) is not running on port 21")
            Using window As MainWindow = Open("127.0.0.1:0", "127.0.0.2:0")
                Rows(window)(0).Cells("checkBox").Value = True
                Find(Of TabControl)(window, "TabRunAct").SelectedIndex = 2
                Find(Of ComboBox)(window, "BacktgtMode").SelectedIndex = 0
                Find(Of TextBox)(window, "BackFolderName").Text = folder
                Click(Find(Of Button)(window, "BackRunBtn"))
                ' Backup runs on backUpThread, not on workerThread.
                WaitForWorker(window, "backUpThread")
                Assert.Equal("Backup done", Cell(window, 0, "Result"))
                ' Only the checked row gets a result, and the unchecked one shows "-".
                Assert.Equal("-", Cell(window, 1, "Result"))
            End Using
        Dim expected As String = Path.Combine(Root, "expected.ini")
        Assert.Equal(0, FZ_PanDAForm.FZ_PanDAForm.SaveSystemData(expected))
        ' The fetched file is named address_LineN_SysSet.ini and must match what SaveSystemData
        ' writes on this machine.
        Assert.Equal(File.ReadAllText(expected), File.ReadAllText(Path.Combine(folder, "127.0.0.1_Line0_SysSet.ini")))
        ' The work file placed in the units' RAMDisk folder must be gone afterwards.
        Assert.False(File.Exists(Path.Combine(Root, "RAMDisk", "work.ini")))
    End Sub

    <Fact>
    Public Sub ReflectSkipsAUnitThatFailsAndLoadsTheVariablesIntoTheOther()
        Dim csv As String = Path.Combine(Root, "vars.csv")
        ' One variable line. After the run, the variable is read back below as SY.CMTEST with the
        ' value "42".
        File.WriteAllLines(csv, {"CMTEST,0,reflected,42"})
        Assert.True(ftp.Running, "the FTP server (python3-pyftpdlib) is not running on port 21")
        Dim asked As Integer = 0
            Using window As MainWindow = Open("127.0.0.9:0", "127.0.0.1:0")
                Click(Find(Of Button)(window, "btnAllOn"))
                Find(Of ComboBox)(window, "ReftgtMode").SelectedIndex = 0
                Find(Of TextBox)(window, "RefFileName").Text = csv
                ' The window also keeps the file's bare name in a private field, and the test sets
                ' it to match the path in the box.
                GetType(MainWindow).GetField("RefFileNameStr", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(window, "vars.csv")
                OnForm(AddressOf IsMessageBox,
                       Sub(f)
                           f.DialogResult = DialogResult.OK
                           OnForm(Function(d) TypeOf d Is ConfirmForm, Sub(d)
                                                                            asked += 1
                                                                            Click(Find(Of Button)(d, "SkipBtn"))
                                                                        End Sub)
                       End Sub)
                Click(Find(Of Button)(window, "RefRunBtn"))
                ' WaitForWorker treats a Nothing thread as done, so the test first waits until the
                ' run has created backUpThread.
                WaitFor(Function() Member(Of Threading.Thread)(window, "backUpThread") IsNot Nothing)
                WaitForWorker(window, "backUpThread")
                Assert.Equal(1, asked)
                Assert.Equal("Error", Cell(window, 0, "Result"))
                Assert.Equal("Done", Cell(window, 1, "Result"))
            End Using
        Dim value As String = ""
        ' GetValue returns 0 on success and fills value.
        Assert.Equal(0, VariableManager.Variable.GetValue("SY.CMTEST", value))
        Assert.Equal("42", value)
        Assert.False(File.Exists(Path.Combine(Root, "RAMDisk", "vars.csv")))
    End Sub

    <Fact>
    Public Sub CollationOfSystemSettingsKeepsTheMasterFile()
        Dim master As String = Path.Combine(Root, "master.ini")
        ' A master file made from this machine's current settings, so collating the unit against
        ' it should report Done.
        Assert.Equal(0, FZ_PanDAForm.FZ_PanDAForm.SaveSystemData(master))
        Using window As MainWindow = Open("127.0.0.1:0")
            Rows(window)(0).Cells("checkBox").Value = True
            Find(Of TabControl)(window, "TabRunAct").SelectedIndex = 1
            Find(Of ComboBox)(window, "ColltgtMode").SelectedIndex = 0
            Find(Of TextBox)(window, "CollFileName").Text = master
            GetType(MainWindow).GetField("CollFileNameStr", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(window, "master.ini")
            Click(Find(Of Button)(window, "CollRunBtn"))
            ' Asserted right after the click, with no thread wait.
            Assert.Equal("Done", Cell(window, 0, "Result"))
        End Using
        ' The collation must leave the master file in place.
        Assert.True(File.Exists(master))
    End Sub

    <Fact>
    Public Sub VersionUpRefusesAToolWithoutTheMakersVersionInformation()
        Using window As MainWindow = Open("127.0.0.1:0")
            Dim check As MethodInfo = GetType(MainWindow).GetMethod("IsValidAssemblyInformation", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' The test assembly itself is passed as the tool and must be refused.
            Assert.False(CBool(check.Invoke(window, New Object() {GetType(MainWindow).Assembly.Location})))
        End Using
    End Sub

    <Fact>
    Public Sub ASecondStartShowsItsMessageAndEndsQuietly()
        Dim held As New Threading.ManualResetEvent(False)
        Dim release As New Threading.ManualResetEvent(False)
        ' A Mutex can be released only by the thread that holds it, so a separate thread takes the
        ' named mutex and releases it. held tells the test the mutex is taken before Main runs.
        Dim owner As New Threading.Thread(Sub()
                                              Using m As New Threading.Mutex(False, "CentralizedManager")
                                                  m.WaitOne()
                                                  held.Set()
                                                  release.WaitOne()
                                                  m.ReleaseMutex()
                                              End Using
                                          End Sub)
        owner.Start()
        held.WaitOne()
        Dim caption As String = Nothing
        Try
            ' Main should show a message box captioned with the program's name. Answering it lets
            ' Main return.
            OnForm(AddressOf IsMessageBox, Sub(f)
                                               caption = f.Text
                                               f.DialogResult = DialogResult.OK
                                           End Sub)
            MainWindow.Main()
        Finally
            ' Releases the mutex and joins the owner even when Main throws, so later tests can
            ' take the mutex.
            release.Set()
            owner.Join()
        End Try
        Assert.Equal("CentralizedManager", caption)
    End Sub
End Class

''' <summary>An FTP server on this machine for the tests of the class, serving the data root as the units' file area.</summary>
Public Class FtpServer
    Implements IDisposable

    Private ReadOnly server As Process
    Public ReadOnly Running As Boolean

    Public Sub New()
        ' The RAMDisk folder under the root must exist before the server starts serving the root.
        Directory.CreateDirectory(Path.Combine(CentralizedManagerTests.Root, "RAMDisk"))
        Dim psi As New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p 21 -w -d """ & CentralizedManagerTests.Root & """")
        psi.UseShellExecute = False
        psi.RedirectStandardError = True
        server = Process.Start(psi)
        ' Standard error is redirected and read asynchronously, so a full pipe cannot block the
        ' server.
        server.BeginErrorReadLine()
        ' Tries to connect up to 100 times at 100 ms, about 10 seconds. Running is set only when a
        ' connection succeeds while the process is alive, and the loop stops early if the process
        ' has exited.
        For i As Integer = 1 To 100
            Try
                Using client As New Net.Sockets.TcpClient("127.0.0.1", 21)
                End Using
                Running = Not server.HasExited
                Exit For
            Catch ex As Net.Sockets.SocketException
                If server.HasExited Then Exit For
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kills the server only if it is still running, then waits for it to end before the next
        ' class's fixture starts.
        If Not server.HasExited Then server.Kill()
        server.WaitForExit()
    End Sub
End Class
