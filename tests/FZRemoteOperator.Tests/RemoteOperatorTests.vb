' The remote operator finds its INI file and SearchRemoteFZ.exe beside itself through
' My.Application.Info, which names the entry assembly: here that is the test runner. So each test
' runs the forms in an application domain of bin/ without an entry assembly, where My.Application
' names the program's own assembly, as when the program is started.
Public Class RemoteOperatorTests

    ''' <summary>
    ''' The domain is created on the first call and reused for every later job of the class.
    ''' </summary>
    Private Shared domain As AppDomain

    Private Shared ReadOnly Property BinDir As String
        Get
            ' The bin directory is the folder holding this test assembly, and the program's files
            ' sit there too.
            Return Path.GetDirectoryName(GetType(RemoteOperatorTests).Assembly.Location)
        End Get
    End Property

    ''' <summary>
    ''' The job's method name is passed into the domain with SetData, and RunJob is run there
    ''' through DoCallBack. The job's failure comes back as text in "fault". Nothing there means the
    ''' job passed, and anything else fails the test with that text.
    ''' </summary>
    Private Shared Sub RunInProgram(job As String)
        If domain Is Nothing Then
            Dim setup As New AppDomainSetup()
            setup.ApplicationBase = BinDir
            domain = AppDomain.CreateDomain("FZ_RemoteOperator", Nothing, setup)
        End If
        domain.SetData("job", job)
        domain.DoCallBack(AddressOf RunJob)
        Dim fault = CStr(domain.GetData("fault"))
        If fault IsNot Nothing Then Assert.Fail(fault)
    End Sub

    ' Runs in the program's domain; xunit's exceptions don't cross domains, so the fault goes back
    ' as text.
    Private Shared Sub RunJob()
        Dim current = AppDomain.CurrentDomain
        ' The fault is cleared first because the domain is reused. Otherwise a failure left by an
        ' earlier job would be reported again.
        current.SetData("fault", Nothing)
        Try
            ' The job is looked up by name among the private shared methods. Reflection wraps any
            ' exception the job throws in a TargetInvocationException, and the inner exception
            ' carries the assertion's message.
            GetType(RemoteOperatorTests).GetMethod(CStr(current.GetData("job")), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing)
        Catch ex As Reflection.TargetInvocationException
            current.SetData("fault", ex.InnerException.ToString())
        End Try
    End Sub

    Private Shared Sub WaitFor(done As Func(Of Boolean))
        ' The loop pumps messages every 20 ms so that forms keep updating while they are polled.
        ' After 20 seconds it returns silently, and the caller's assertions report the failure.
        Dim limit = DateTime.Now.AddSeconds(20)
        While Not done() AndAlso DateTime.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Private Shared ReadOnly Property IniPath As String
        Get
            Return Path.Combine(BinDir, "FZ-RemoteOperator.ini")
        End Get
    End Property

    <Fact>
    Public Sub StartSavesTheAddressFirstInTheRecentListAndStartsTheClient()
        RunInProgram(NameOf(StartJob))
    End Sub

    Private Shared Sub StartJob()
        ' The INI file is deleted so that the list of recent addresses starts empty.
        File.Delete(IniPath)
        Environment.CurrentDirectory = BinDir
        For Each entry In {"127.0.0.2:0", "127.0.0.1:1"}
            Using main As New FZ_RemoteOperator.MainForm()
                main.Show()
                Find(Of ComboBox)(main, "cmbIPAddress").Text = entry
                Find(Of Button)(main, "btnStart").PerformClick()
                ' Pressing Start disposes the operator's form.
                Assert.True(main.IsDisposed)
            End Using
        Next
        Using main As New FZ_RemoteOperator.MainForm()
            main.Show()
            ' The address started last comes first in the list.
            Assert.Equal({"127.0.0.1:1", "127.0.0.2:0"}, Find(Of ComboBox)(main, "cmbIPAddress").Items.Cast(Of String)().ToArray())
            main.Close()
        End Using
        File.Delete(IniPath)
        ' Both starts must have launched a client, and each client is killed so that none outlives
        ' the test.
        WaitFor(Function() StartedClients().Length = 2)
        For Each client In StartedClients()
            client.Kill()
        Next
    End Sub

    ' The remote clients that this process started (Mono names each one mono-sgen, so they are
    ' found by parent and command line).
    Private Shared Function StartedClients() As Diagnostics.Process()
        ' In /proc/<pid>/stat, the fourth space-separated field is the parent process id. A
        ' process is kept only when its parent is this process and its command line names
        ' FZ-RemoteClient.exe.
        Dim self = Diagnostics.Process.GetCurrentProcess().Id.ToString()
        Dim found As New List(Of Diagnostics.Process)
        For Each p In Diagnostics.Process.GetProcesses()
            Try
                ' An IOException is caught and skipped, which covers a process that exits before
                ' its /proc files are read.
                If File.ReadAllText("/proc/" & p.Id & "/stat").Split(" "c)(3) = self AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("FZ-RemoteClient.exe") Then found.Add(p)
            Catch ex As IOException
            End Try
        Next
        Return found.ToArray()
    End Function

    <Fact>
    Public Sub StartedClientStaysOpenAfterTheOperatorCloses()
        RunInProgram(NameOf(ClientJob))
    End Sub

    Private Shared Sub ClientJob()
        Environment.CurrentDirectory = BinDir
        Using main As New FZ_RemoteOperator.MainForm()
            main.Show()
            Find(Of ComboBox)(main, "cmbIPAddress").Text = "127.0.0.1:1"
            Find(Of Button)(main, "btnStart").PerformClick()
        End Using
        ' The client is started even though the operator's form is disposed at End Using.
        WaitFor(Function() StartedClients().Length = 1)
        Dim client = StartedClients()(0)
        ' After three seconds the client must still be running. It is then killed and the INI file
        ' removed.
        Threading.Thread.Sleep(3000)
        Assert.False(client.HasExited)
        client.Kill()
        File.Delete(IniPath)
    End Sub

    <Fact>
    Public Sub ControllerPickedFromTheSearchGoesToTheMainFormAsAddressAndLine()
        RunInProgram(NameOf(ListJob))
    End Sub

    Private Shared Sub ListJob()
        Using main As New FZ_RemoteOperator.MainForm()
            main.Show()
            Dim list As New FZ_RemoteOperator.ListForm()
            list.Owner = main
            list.Show()
            Dim grid = Find(Of DataGridView)(list, "DataGridView1")
            ' The search fills the grid asynchronously. The wait ends once the third row has a
            ' value.
            WaitFor(Function() grid.Rows(2).Cells(0).Value IsNot Nothing)
            Assert.Equal("127.0.0.1 (Line1)", grid.Rows(1).Cells(0).Value)
            grid.CurrentCell = grid.Rows(1).Cells(0)
            Find(Of Button)(list, "btnOK").PerformClick()
            Assert.Equal("127.0.0.1:1", Find(Of ComboBox)(main, "cmbIPAddress").Text)
            main.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NetworkSettingGivesTheControllerItsNewAddress()
        RunInProgram(NameOf(NetworkJob))
    End Sub

    Private Shared Sub NetworkJob()
        Dim config = Path.Combine(BinDir, "SearchRemoteFZ.exe.config")
        ' The search's configuration is saved so that the Finally block can restore it after the
        ' network setting changes it.
        Dim saved = File.ReadAllText(config)
        Try
            Using dialog As New FZ_RemoteOperator.NetworkSettingForm()
                dialog.ControllerInformation = "127.0.0.2 (Line0)"
                dialog.Show()
                Find(Of FZ_RemoteOperator.IpAddressControl)(dialog, "txtIpAddress").IPAddress = "127.0.0.5"
                Find(Of FZ_RemoteOperator.IpAddressControl)(dialog, "txtSubnetMask").IPAddress = "255.0.0.0"
                Find(Of FZ_RemoteOperator.IpAddressControl)(dialog, "txtDefaultGateway").IPAddress = "127.0.0.1"
                Find(Of Button)(dialog, "btnOK").PerformClick()
                Assert.Equal(DialogResult.OK, dialog.DialogResult)
            End Using
            Using list As New FZ_RemoteOperator.ListForm()
                list.Show()
                Dim grid = Find(Of DataGridView)(list, "DataGridView1")
                WaitFor(Function() grid.Rows(2).Cells(0).Value IsNot Nothing)
                Assert.Equal("127.0.0.5 (Line0)", grid.Rows(2).Cells(0).Value)
                Find(Of Button)(list, "btnCancel").PerformClick()
            End Using
        Finally
            File.WriteAllText(config, saved)
        End Try
    End Sub

    <Fact>
    Public Sub TransferWidthIsSavedAndAnUnreadableOneFallsBackTo320()
        RunInProgram(NameOf(SettingJob))
    End Sub

    Private Shared Sub SettingJob()
        File.Delete(IniPath)
        ' The file holds nothing but the Unicode encoding's preamble, so no width can be read from
        ' it and the dialog falls back to 320.
        File.WriteAllText(IniPath, "", Text.Encoding.Unicode)
        Using setting As New FZ_RemoteOperator.SettingForm()
            setting.Show()
            Assert.Equal(320D, Find(Of NumericUpDown)(setting, "numTransSizeX").Value)
            ' The width of 640 set here and confirmed with OK must be the value shown when the
            ' dialog opens again.
            Find(Of NumericUpDown)(setting, "numTransSizeX").Value = 640
            Find(Of Button)(setting, "btnOK").PerformClick()
        End Using
        Using setting As New FZ_RemoteOperator.SettingForm()
            setting.Show()
            Assert.Equal(640D, Find(Of NumericUpDown)(setting, "numTransSizeX").Value)
            setting.Close()
        End Using
        File.Delete(IniPath)
    End Sub

    <Fact>
    Public Sub RefreshWhileTheSearchIsStillListingShowsOnlyTheNewList()
        RunInProgram(NameOf(RefreshJob))
    End Sub

    Private Shared Sub RefreshJob()
        Dim config = Path.Combine(BinDir, "SearchRemoteFZ.exe.config")
        Dim saved = File.ReadAllText(config)
        Dim newList = {"127.0.0.1 (Line0)", "127.0.0.1 (Line1)", "127.0.0.2 (Line0)"}
        Try
            ' So many controllers that the first search is still being listed when Refresh is pressed.
            File.WriteAllText(config, saved.Replace(String.Join(";", newList), String.Join(";", Enumerable.Range(0, 500).Select(Function(i) "127.0.0.9 (Line" & i & ")"))))
            Using list As New FZ_RemoteOperator.ListForm()
                list.Show()
                Dim grid = Find(Of DataGridView)(list, "DataGridView1")
                Dim shown = Function() grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).Where(Function(v) Not String.IsNullOrEmpty(v)).ToArray()
                ' Once the first rows appear, the configuration is restored, so the refreshed
                ' search finds the three original entries.
                WaitFor(Function() shown().Length >= 3)
                File.WriteAllText(config, saved)
                Find(Of Button)(list, "btnRefresh").PerformClick()
                ' The grid must come to show exactly the new list, in order.
                WaitFor(Function() shown().SequenceEqual(newList))
                ' Messages keep being pumped for three more seconds so that late rows from the
                ' first search would appear before the final check.
                Dim settle = DateTime.Now.AddSeconds(3)
                While DateTime.Now < settle
                    Application.DoEvents()
                    Threading.Thread.Sleep(5)
                End While
                Assert.Equal(newList, shown())
                Find(Of Button)(list, "btnCancel").PerformClick()
            End Using
        Finally
            ' The configuration is restored even when an assertion fails.
            File.WriteAllText(config, saved)
        End Try
    End Sub

End Class
