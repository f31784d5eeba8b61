Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDASupport

''' <summary>
''' The main window's tool commands: system information, the operation log, data transfer in
''' off-line editing, the add-in tools of ToolMenu.ini (and the window menu's user dialog tool) and
''' the communication settings of the I/O modules, each chosen from its menu and answered as a user
''' would, on a controller of its own.
''' </summary>
Public Class ToolMenuTests

    <Fact>
    Public Sub SystemInformationShowsTheVersionAndOpensTheMemoryCheck()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        Dim shownMemory As String = ""
                        ' The steps follow the dialogs in the order they appear. The information
                        ' form opens the memory check, and that check closes back into the
                        ' information form, so the information form appears twice.
                        Command(main, "SystemInfoToolStripMenuItem", New DialogSteps() _
                                .Add(Of InformationForm)(
                                    Sub(f)
                                        ' The type label must show the program's version as
                                        ' GetApplicationVersion(0) returns it.
                                        Assert.Equal(FZ_PanDAForm.FZ_PanDAForm.GetApplicationVersion(0), Find(Of Control)(f, "lblType").Text)
                                        Press(Find(Of Control)(f, "btnCheckMem"))
                                    End Sub) _
                                .Add(Of CheckMemoryForm)(
                                    Sub(f)
                                        shownMemory = Find(Of Control)(f, "lblValAppMem").Text
                                        Press(Find(Of Control)(f, "btnClose"))
                                    End Sub) _
                                .Add(Of InformationForm)(Sub(f) Press(Find(Of Control)(f, "btnClose"))))
                        ' The memory figure recorded from the memory check must equal the
                        ' application memory as GetMemoryInfo reports it.
                        Assert.Equal(GetMemoryInfo(MemoryInfoKind.AppMemory).ToString(), shownMemory)
                        Assert.True(main.Visible)
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub OperationLogStartsAndStopsTheLog()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        ' Each run of the command presses btnAction once. The first press turns
                        ' the log on ("1") and the second turns it off again ("0"), so the button
                        ' toggles the stored setting.
                        For Each expected As String In {"1", "0"}
                            Command(main, "OperationLogToolStripMenuItem", New DialogSteps().Add(Of OperationLogForm)(Sub(f) Press(Find(Of Control)(f, "btnAction"))))
                            Assert.Equal(expected, SystemData("OperationLog", "enabled"))
                        Next
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub DataTransferAndNonstopSyncStoreTheDataOnlyInOffLineEditing()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        For Each name As String In {"MenuDataTransToolStripMenuItem", "MenuNonstopSyncToolStripMenuItem"}
                            ' The stored file is deleted before each run so that its existence
                            ' afterwards shows the command wrote it.
                            File.Delete(root & "path1/SystemData.ini")
                            ' In operating mode 0, the command must not store the system data.
                            SetSystemData("Configuration", "operatingMode", "0")
                            Command(main, name, New DialogSteps())
                            Assert.False(File.Exists(root & "path1/SystemData.ini"))
                            ' In off-line editing mode, the same command must write
                            ' SystemData.ini.
                            SetSystemData("Configuration", "operatingMode", CInt(OperatingMode.OffLineEdit).ToString())
                            Command(main, name, New DialogSteps())
                            Assert.True(File.Exists(root & "path1/SystemData.ini"))
                        Next
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheToolMenuHoldsTheAddInsOfToolMenuIni()
        Dim ini As String = GetCoreRAPath() & "ToolMenu.ini"
        ' Each entry under [FZ-Controller] takes the form index=name,program and may add an
        ' option. The menu should gain items named "Menu" followed by the entry's name.
        File.WriteAllLines(ini, {"[FZ-Controller]", "0=Custom,CustomDialog.exe", "1=Viewer,Viewer.exeB,NoMeasureStop"})
        Try
            WithNewController(
                Sub(root)
                    WithMainWindow(
                        Sub(main)
                            Dim tool As ToolStripMenuItem = MenuItem(main, "ExToolToolStripMenuItem")
                            ' Both entries must appear as add-in items under the tool menu.
                            Assert.IsType(Of FZ_PanDA.MainWindow.MenuItemAddin)(tool.DropDownItems("MenuCustom"))
                            Assert.IsType(Of FZ_PanDA.MainWindow.MenuItemAddin)(tool.DropDownItems("MenuViewer"))
                        End Sub)
                End Sub)
        Finally
            ' The ini file is deleted even when the test fails, so other tests see the menu
            ' without these add-ins.
            File.Delete(ini)
        End Try
    End Sub

    <Fact>
    Public Sub TheUserDialogToolRunsBesideTheShellWhichMeasuresAgainAfterIt()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        ' The measure count label shows how many measurements the shell has made.
                        Dim count As Control = CType(main.LayoutPanels("MeasureWindow"), Control).Controls.Find("lblCount", True)(0)
                        ' the tool's list editor works on a copy of the dialog list
                        Assert.True(ClickWhileItRuns(MenuItem(main, "MenuCustomDialog.exe"),
                                                     Function() File.Exists(root & "RAMDisk/temp/CustomDialog_Line0.xml")))
                        ' Right after the tool has run, the count is still "0", so the shell did
                        ' not measure while the tool was running.
                        Assert.Equal("0", count.Text)
                        ' Measuring resumes after the tool ends, and the count leaves "0".
                        Assert.True(WaitUntil(Function() count.Text <> "0"))
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub ANoMeasureStopAddInRunsWhileTheShellKeepsMeasuring()
        Dim ini As String = GetCoreRAPath() & "ToolMenu.ini"
        ' The single entry carries the NoMeasureStop option, so the shell is expected to keep
        ' measuring while the program runs.
        File.WriteAllLines(ini, {"[FZ-Controller]", "0=Keyboard,osk.exe,NoMeasureStop"})
        Try
            WithNewController(
                Sub(root)
                    WithMainWindow(
                        Sub(main)
                            Dim count As Control = CType(main.LayoutPanels("MeasureWindow"), Control).Controls.Find("lblCount", True)(0)
                            Dim before As Integer = CInt(count.Text)
                            ' While the add-in runs, the count must rise by at least two. A start
                            ' count of 5, for example, must reach 7.
                            Assert.True(ClickWhileItRuns(MenuItem(main, "ExToolToolStripMenuItem").DropDownItems("MenuKeyboard"),
                                                         Function() CInt(count.Text) >= before + 2))
                        End Sub)
                End Sub)
        Finally
            File.Delete(ini)
        End Try
    End Sub

    <Fact>
    Public Sub EachIoModulesSettingsOpenFromTheToolMenuAndAreStored()
        ' Each tuple holds the module's slot, its ident, its settings dialog type and the section
        ' its settings are stored under.
        Dim modules As Tuple(Of Integer, String, Type, String)() = {
            Tuple.Create(0, "Parallel", GetType(ParallelForm), "ParallelIo"),
            Tuple.Create(1, "SerialNormal", GetType(SerialForm), "SerialNormal"),
            Tuple.Create(1, "SerialPlcLink", GetType(SerialPLCLinkForm), "SerialPlcLink"),
            Tuple.Create(1, "SerialPlcLinkM", GetType(SerialPLCLinkMForm), "SerialPlcLinkM"),
            Tuple.Create(2, "UdpNormal", GetType(EthernetForm), "UdpNormal"),
            Tuple.Create(2, "TcpNormal", GetType(EthernetFormTCP), "TcpNormal"),
            Tuple.Create(2, "TcpClient", GetType(EthernetFormTcpClient), "TcpClient"),
            Tuple.Create(2, "UdpPlcLink", GetType(EtherPLCLinkForm), "UdpPlcLink"),
            Tuple.Create(2, "UdpPlcLinkM", GetType(EtherPLCLinkMForm), "UdpPlcLinkM"),
            Tuple.Create(2, "UdpPlcLinkY", GetType(EtherPLCLinkYForm), "UdpPlcLinkY"),
            Tuple.Create(3, "EtherCAT", GetType(EtherCatForm), "EtherCAT"),
            Tuple.Create(3, "EtherNetIP", GetType(EtherNetIPForm), "EtherNetIP")}
        For Each m As Tuple(Of Integer, String, Type, String) In modules
            WithNewController(
                Sub(root)
                    ' the module alone (the factory data hold the parallel, Ethernet and EtherNet/IP modules)
                    For slot As Integer = 0 To 3
                        ' Only the module's own slot gets its ident, and the other three slots are
                        ' emptied so that no other module takes part.
                        SetSystemData("IoModule", "ioIdent" & slot, If(slot = m.Item1, m.Item2, ""))
                    Next
                    WithMainWindow(
                        Sub(main)
                            Dim tool As ToolStripMenuItem = MenuItem(main, "ExToolToolStripMenuItem")
                            ' The module's settings command is the last item of the tool menu.
                            Dim item As ToolStripItem = tool.DropDownItems(tool.DropDownItems.Count - 1)
                            Using steps As DialogSteps = New DialogSteps().Add(m.Item3, Sub(f) Press(Find(Of Control)(f, "btnOK")))
                                item.PerformClick()
                                ' Prefixing the ident makes the comparison pass only when no
                                ' expected dialog is left and no unexpected one appeared. If it
                                ' fails, the message names the module.
                                Assert.Equal({m.Item2}, {m.Item2}.Concat(steps.Left).Concat(steps.Unexpected).ToArray())
                            End Using
                            ' Saving the system data to a file shows which sections were stored.
                            ' The module's section must be among them.
                            Assert.Equal(0, FZ_PanDAForm.FZ_PanDAForm.SaveSystemData(root & "stored.ini"))
                            Assert.Contains("[" & m.Item4 & "]", File.ReadAllText(root & "stored.ini"))
                        End Sub)
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub ATypedParallelTimeoutIsStoredAndShownWhenTheDialogOpensAgain()
        WithNewController(
            Sub(root)
                Using steps As DialogSteps = New DialogSteps().Add(Of ParallelForm)(
                        Sub(f)
                            ' Typing 25 into the timeout box and pressing OK stores the timeout.
                            Type(f, "numTimeout", "25")
                            Press(f, "btnOK")
                        End Sub), dialog As New ParallelForm()
                    dialog.ShowDialog()
                    Assert.Empty(steps.Left.Concat(steps.Unexpected))
                End Using
                ' The stored value is ten times the typed one: 25 is stored as "250".
                Assert.Equal("250", SystemData("ParallelIo", "timeout"))
                Using dialog As New ParallelForm()
                    ' Reopening the dialog non-modally still loads it, and the box must show the
                    ' typed 25 again.
                    dialog.Show()
                    Assert.Equal(25.0, Find(Of FZ_CustomControl.NumericBox)(dialog, "numTimeout").Value)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub TheEthernetDialogsStoreTheTypedAddressAndPort()
        Dim forms As Tuple(Of String, Type)() = {
            Tuple.Create("UdpNormal", GetType(EthernetForm)),
            Tuple.Create("TcpNormal", GetType(EthernetFormTCP)),
            Tuple.Create("TcpClient", GetType(EthernetFormTcpClient))}
        For Each m As Tuple(Of String, Type) In forms
            WithNewController(
                Sub(root)
                    ' The module is placed in slot 2 so that the dialog edits its settings.
                    SetSystemData("IoModule", "ioIdent2", m.Item1)
                    ' OK saves inside the modal save-progress dialog.
                    Using steps As DialogSteps = New DialogSteps().Add(m.Item2,
                            Sub(f)
                                ' Only the last part of the address is typed, so the stored
                                ' address must end with ".77".
                                Type(f, "numIP4", "77")
                                Type(f, "numPortNumber", "9700")
                                Press(f, "btnOK")
                            End Sub), dialog As Form = CType(Activator.CreateInstance(m.Item2), Form)
                        ' The dialog runs modally, and its first step answers it. OK stores the
                        ' settings before ShowDialog returns.
                        dialog.ShowDialog()
                    End Using
                    Assert.EndsWith(".77", SystemData(m.Item1, "ipAddress"))
                    Assert.Equal("9700", SystemData(m.Item1, "portNo"))
                End Sub)
        Next
    End Sub

End Class
