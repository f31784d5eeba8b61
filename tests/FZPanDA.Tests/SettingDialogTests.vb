Imports FZ_PanDASupport

''' <summary>
''' The setting dialogs of 034 that the example program shows (no caller in the main window):
''' each opens on the host's system data and stores its settings on OK.
''' </summary>
Public Class SettingDialogTests

    <Fact>
    Public Sub EachSettingDialogStoresItsSettingsOnOK()
        ' Each entry holds a dialog type, the INI section it must write, and a key that must start
        ' a line in that section. For the IEEE1394 entry the key is empty, so the check only
        ' requires the section to exist with a line break in it.
        Dim dialogs As Tuple(Of Type, String, String)() = {
            Tuple.Create(GetType(CameraSettingForm), "CameraControl", "cameraDelay0"),
            Tuple.Create(GetType(CameraSettingAnalogForm), "CameraAnalog0", "cameraType"),
            Tuple.Create(GetType(CameraSettingIEEE1394Form), "CameraIEEE13940", ""),
            Tuple.Create(GetType(STEPSettingForm), "Trigger", "digitalFilter"),
            Tuple.Create(GetType(SetEncoderDataForm), "Trigger", "encoderEnabled"),
            Tuple.Create(GetType(CaptureSettingForm), "Measure", "captureDirectory"),
            Tuple.Create(GetType(LoggingSettingForm), "Logging", "imageLogging"),
            Tuple.Create(GetType(MeasureSettingForm), "Measure", "stepError"),
            Tuple.Create(GetType(OperationLogSettingForm), "OperationLog", "autoEnabled"),
            Tuple.Create(GetType(StartupForm), "Configuration", "operatingMode"),
            Tuple.Create(GetType(OperationViewSettingForm), "PanDA", "OP_Disp_Judge_Visible"),
            Tuple.Create(GetType(ShortCutSettingForm), "PanDA", "SHORTCUT_COUNT"),
            Tuple.Create(GetType(FTPForm), "FTP", "ftpAddress"),
            Tuple.Create(GetType(NetworkDriveSetting), "NetworkDrive", "Drive0"),
            Tuple.Create(GetType(PasswordSettingForm), "PanDA", "passwordUsed")}
        For Each d As Tuple(Of Type, String, String) In dialogs
            ' Each dialog gets a fresh controller, so settings stored by one dialog cannot satisfy
            ' the check for the next.
            WithNewController(
                Sub(root)
                    ' Default data is loaded first, so each dialog opens on a complete set of
                    ' stored settings.
                    SystemDataManager.Instance.SetDefaultPanDASetting()
                    Using dialog As Form = CType(Activator.CreateInstance(d.Item1), Form),
                          steps As DialogSteps = New DialogSteps().Add(d.Item1, Sub(f) Press(f, "btnOK"))
                        ' the startup settings take effect at the next start, which they say
                        If d.Item1 Is GetType(StartupForm) OrElse d.Item1 Is GetType(NetworkDriveSetting) Then steps.Add(Of FZ_CustomControl.MessageDialog)(Answer(DialogResult.OK))
                        ' ShowDialog blocks while the queued steps press OK, and answer the
                        ' restart message for the two startup dialogs.
                        dialog.ShowDialog()
                        ' Comparing against the name with the leftover and unexpected steps
                        ' appended makes a failure message show which dialog went wrong and which
                        ' steps did not match.
                        Assert.Equal({d.Item1.Name}, {d.Item1.Name}.Concat(steps.Left).Concat(steps.Unexpected).ToArray())
                    End Using
                    ' The controller's data is written to a file, so the check reads what would be
                    ' saved and not what is held in memory.
                    Assert.Equal(0, FZ_PanDAForm.FZ_PanDAForm.SaveSystemData(root & "stored.ini"))
                    ' The text after the first "[Section]" header is taken up to the next "[". For
                    ' example, "[Trigger]" followed by "digitalFilter=0" and then "[Measure]"
                    ' leaves a newline, "digitalFilter=0" and a newline. A missing section leaves
                    ' an empty string.
                    Dim section As String = File.ReadAllText(root & "stored.ini").Split({"[" & d.Item2 & "]"}, StringSplitOptions.None).Skip(1).DefaultIfEmpty("").First().Split("["c)(0)
                    ' Putting a line feed before the key means it must start a line, so a key that
                    ' only appears inside another key's value does not count.
                    Assert.True(section.Contains(vbLf & d.Item3), d.Item1.Name & ": " & d.Item2 & "/" & d.Item3)
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub AnOtherAnalogCamerasDetailsOpenOnTheFactoryDataAndAreStoredOnOK()
        WithNewController(
            Sub(root)
                ' The value starts at -1, so the check fails if the detail dialog never opened.
                Dim shown As Integer = -1
                Using dialog As New CameraSettingAnalogForm(),
                      steps As DialogSteps = New DialogSteps().Add(Of CameraSettingAnalogForm)(
                          Sub(f)
                              ' Camera type index 5 is chosen for camera 0 before its detail
                              ' button is pressed. The detail dialog opens inside that press, and
                              ' the next queued step handles it before OK is pressed here.
                              CType(f.Controls.Find("cmbCameraType0", True)(0), ComboBox).SelectedIndex = 5
                              Press(f, "btnSet0")
                              Press(f, "btnOK")
                          End Sub).Add(Of CameraSettingDetailForm)(
                          Sub(f)
                              shown = CType(f.Controls.Find("cmbShutterFunction", True)(0), ComboBox).SelectedIndex
                              Press(f, "btnOK")
                          End Sub)
                    dialog.ShowDialog()
                    Assert.Empty(steps.Unexpected.Concat(steps.Left))
                End Using
                Assert.Equal(0, shown)
                ' The camera type index chosen in the dialog is stored as "5", and the detail
                ' values read back as "1", "0" and "23".
                Assert.Equal({"5", "1", "0", "23"}, {SystemData("CameraAnalog0", "cameraType"), SystemData("CameraAnalog0", "cameraSpeed"), SystemData("CameraAnalog0", "externalVD"), SystemData("CameraAnalog0", "inputImageYTiming")})
            End Sub)
    End Sub

    <Fact>
    Public Sub TheExampleSavesTheDataOfADialogClosedWithOK()
        WithNewController(
            Sub(root)
                Using steps As DialogSteps = New DialogSteps().Add(Of LoggingSettingForm)(Sub(f) Press(f, "btnOK"))
                    ' The example program is started with the form's name as its only argument,
                    ' and the queued step presses OK on the form it shows.
                    FZ_PanDASupportExample.Example.Main({"LoggingSettingForm"})
                    Assert.Empty(steps.Unexpected.Concat(steps.Left))
                End Using
                ' The example writes its data to path1/SystemData.ini under the test root, and the
                ' file must contain the Logging section.
                Assert.Contains("[Logging]", File.ReadAllText(root & "path1/SystemData.ini"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheEthernetDialogsKeepTheStoredMaskGatewayAndDnsOnOKWhenNoFixedAddressIsStored()
        Dim forms As Tuple(Of String, Type)() = {
            Tuple.Create("UdpNormal", GetType(EthernetForm)),
            Tuple.Create("TcpNormal", GetType(EthernetFormTCP)),
            Tuple.Create("TcpClient", GetType(EthernetFormTcpClient))}
        For Each m As Tuple(Of String, Type) In forms
            WithNewController(
                Sub(root)
                    ' a unit that obtains its address automatically and has no fixed one stored
                    FZ_FormBase.FZ_FormBase.SetSystemData("IoModule", "ioIdent2", m.Item1)
                    FZ_FormBase.FZ_FormBase.SetSystemData(m.Item1, "enableDhcp", "1")
                    ' The fixed address is stored empty while DHCP is on. That is the case in
                    ' which the other three values must not be overwritten.
                    FZ_FormBase.FZ_FormBase.SetSystemData(m.Item1, "ipAddress", "")
                    FZ_FormBase.FZ_FormBase.SetSystemData(m.Item1, "subnetMask", "255.255.0.0")
                    FZ_FormBase.FZ_FormBase.SetSystemData(m.Item1, "defaultGateway", "10.1.1.1")
                    FZ_FormBase.FZ_FormBase.SetSystemData(m.Item1, "dns", "10.1.1.2")
                    Using steps As DialogSteps = New DialogSteps().Add(m.Item2, Sub(f) Press(f, "btnOK")),
                          dialog As Form = CType(Activator.CreateInstance(m.Item2), Form)
                        dialog.ShowDialog()
                        Assert.Empty(steps.Unexpected.Concat(steps.Left))
                    End Using
                    ' DHCP stays on, and the mask, gateway and DNS read back exactly as they were
                    ' stored before the dialog opened.
                    Assert.Equal({"1", "255.255.0.0", "10.1.1.1", "10.1.1.2"}, {SystemData(m.Item1, "enableDhcp"), SystemData(m.Item1, "subnetMask"), SystemData(m.Item1, "defaultGateway"), SystemData(m.Item1, "dns")})
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub ALoggingSettingThatCannotBeReadClosesTheLoggingDialogAfterItsMessage()
        WithNewController(
            Sub(root)
                SystemDataManager.Instance.SetDefaultPanDASetting()
                ' An empty image logging judge value cannot be read.
                FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLoggingJudge", "")
                Using dialog As New LoggingSettingForm(),
                      steps As DialogSteps = New DialogSteps().Add(Of FZ_CustomControl.MessageDialog)(Answer(DialogResult.OK))
                    dialog.ShowDialog()
                    Assert.Empty(steps.Unexpected.Concat(steps.Left))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub ImageLoggingToMemoryKeepsItsFolderWhenTheLoggingDialogIsClosedWithOKAgain()
        WithNewController(
            Sub(root)
                SystemDataManager.Instance.SetDefaultPanDASetting()
                ' The main directory is empty and the folder is kept only in the PanDA sub entry.
                ' Pressing OK must leave both values as they were.
                FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLoggingDirectory", "")
                FZ_FormBase.FZ_FormBase.SetSystemData("PanDA", "imageLoggingDirectorySub", "\RAMDisk\imgs\")
                Using dialog As New LoggingSettingForm(),
                      steps As DialogSteps = New DialogSteps().Add(Of LoggingSettingForm)(Sub(f) Press(f, "btnOK"))
                    dialog.ShowDialog()
                    Assert.Empty(steps.Unexpected.Concat(steps.Left))
                End Using
                Assert.Equal({"", "\RAMDisk\imgs\"}, {SystemData("Logging", "imageLoggingDirectory"), SystemData("PanDA", "imageLoggingDirectorySub")})
            End Sub)
    End Sub

    <Fact>
    Public Sub TheOperationLogDialogOpensOnAnEmptyAutoStartSettingAndStoresItOnOK()
        WithNewController(
            Sub(root)
                ' The auto-start value is empty when the dialog opens, and pressing OK must store
                ' it as "0".
                FZ_FormBase.FZ_FormBase.SetSystemData("OperationLog", "autoEnabled", "")
                Using dialog As New OperationLogSettingForm(),
                      steps As DialogSteps = New DialogSteps().Add(Of OperationLogSettingForm)(Sub(f) Press(f, "btnOK"))
                    dialog.ShowDialog()
                    Assert.Empty(steps.Unexpected.Concat(steps.Left))
                End Using
                Assert.Equal("0", SystemData("OperationLog", "autoEnabled"))
            End Sub)
    End Sub

    <Fact>
    Public Sub SavingAllLoggingImagesAsksAgainAfterACancelThatWasTickedForAllFiles()
        WithNewController(
            Sub(root)
                Directory.CreateDirectory(root & "saved")
                ' Image logging is set to 2 before the two measurements, and each run logs its
                ' work image. The "old" files put in the target folder make every save into an
                ' overwrite.
                FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLogging", "2")
                For i As Integer = 0 To 1
                    File.WriteAllText(root & "RAMDisk/work" & i & ".ifz", "BM image " & i)
                    Assert.Equal(0, FZ_PanDAForm.FZ_PanDAForm.Measure(root & "RAMDisk/work" & i & ".ifz", FZ_PanDAForm.FZ_PanDAForm.MeasureWait.NoWait))
                    File.WriteAllText(root & "saved/LoggingImage00" & i & ".ifz", "old")
                Next
                ' One action is used twice: it selects the second tab, chooses all logged images
                ' and the target folder, and presses OK.
                Dim save As Action(Of FileSaveForm) =
                    Sub(f)
                        Find(Of TabControl)(f, "tabFileSave").SelectedIndex = 1
                        Find(Of RadioButton)(f, "rdoLogAll").Checked = True
                        Find(Of FZ_CustomControl.FolderBrowser)(f, "fldLogFolder").FolderName = root & "saved"
                        Press(f, "btnOK")
                    End Sub
                Using dialog As New FileSaveForm(),
                      steps As DialogSteps = New DialogSteps().Add(save).Add(Of FZ_CustomControl.MessageDialog)(
                          Sub(d)
                              ' The message's single check box is ticked and the message is
                              ' cancelled. The queue then expects the save dialog again, which
                              ' shows the ticked Cancel did not end the save.
                              d.Controls.OfType(Of CheckBox)().Single().Checked = True
                              d.DialogResult = DialogResult.Cancel
                          End Sub).Add(save).Add(Of FZ_CustomControl.MessageDialog)(Answer(DialogResult.Yes)).Add(Of FZ_CustomControl.MessageDialog)(Answer(DialogResult.Yes))
                    dialog.ShowDialog()
                    Assert.Empty(steps.Unexpected.Concat(steps.Left))
                End Using
                ' The newest image is saved first. Number 000 holds image 1, which was measured
                ' last, and number 001 holds image 0.
                Assert.Equal({"BM image 1", "BM image 0"}, {File.ReadAllText(root & "saved/LoggingImage000.ifz"), File.ReadAllText(root & "saved/LoggingImage001.ifz")})
            End Sub)
    End Sub

    <Fact>
    Public Sub TheStartupDialogClosesOnOKAndKeepsAStoredOperatingModeThatItDoesNotList()
        WithNewController(
            Sub(root)
                SystemDataManager.Instance.SetDefaultPanDASetting()
                ' The operating mode is set to "9", which the dialog does not list. After OK it
                ' must read back unchanged.
                FZ_FormBase.FZ_FormBase.SetSystemData("Configuration", "operatingMode", "9")
                Using dialog As New StartupForm(),
                      steps As DialogSteps = New DialogSteps().Add(Of StartupForm)(Sub(f) Press(f, "btnOK")).Add(Of FZ_CustomControl.MessageDialog)(Answer(DialogResult.OK))
                    dialog.ShowDialog()
                    Assert.Empty(steps.Unexpected.Concat(steps.Left))
                End Using
                Assert.Equal("9", SystemData("Configuration", "operatingMode"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheSTEPDialogClosesOnOKAndKeepsAStoredFilterThatItDoesNotList()
        WithNewController(
            Sub(root)
                SystemDataManager.Instance.SetDefaultPanDASetting()
                ' The digital filter is set to "7", which the dialog does not list. After OK it
                ' must read back unchanged.
                FZ_FormBase.FZ_FormBase.SetSystemData("Trigger", "digitalFilter", "7")
                Using dialog As New STEPSettingForm(),
                      steps As DialogSteps = New DialogSteps().Add(Of STEPSettingForm)(Sub(f) Press(f, "btnOK"))
                    dialog.ShowDialog()
                    Assert.Empty(steps.Unexpected.Concat(steps.Left))
                End Using
                Assert.Equal("7", SystemData("Trigger", "digitalFilter"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheParallelMonitorStillShowsTheInputsAfterOKRefusedAPeriodShorterThanTheOutput()
        WithNewController(
            Sub(root)
                SystemDataManager.Instance.SetDefaultPanDASetting()
                Dim shown As Drawing.Color = Drawing.Color.Empty
                Using dialog As New ParallelForm(),
                      steps As DialogSteps = New DialogSteps().Add(Of ParallelForm)(
                          Sub(f)
                              ' A period of 2 is entered. When OK is pressed, a message refuses it
                              ' and the dialog stays open, so the next step works on the same
                              ' dialog.
                              Type(f, "numPeriod", "2")
                              Press(f, "btnOK")
                          End Sub).Add(Of FZ_CustomControl.MessageDialog)(Answer(DialogResult.OK)).Add(Of ParallelForm)(
                          Sub(f)
                              CType(f.Controls.Find("tabParallel", True)(0), TabControl).SelectedIndex = 1
                              ' Port 101 of the parallel module is set to 1, which the monitor tab
                              ' must show by turning the step panel red.
                              FZ_FormBase.FZ_FormBase.PutPort("ParallelIo", 101, 1)
                              Dim panel As Control = f.Controls.Find("ipnlStep", True)(0)
                              ' The test waits up to three seconds, handling pending events every
                              ' 20 ms, for the panel to turn red. The colour is recorded either
                              ' way, so a timeout fails the assertion below.
                              Dim until As DateTime = DateTime.Now.AddSeconds(3)
                              While panel.BackColor <> Drawing.Color.Red AndAlso DateTime.Now < until
                                  Application.DoEvents()
                                  Threading.Thread.Sleep(20)
                              End While
                              shown = panel.BackColor
                              ' The port is set back to 0 before Cancel is pressed.
                              FZ_FormBase.FZ_FormBase.PutPort("ParallelIo", 101, 0)
                              Press(f, "btnCancel")
                          End Sub)
                    dialog.ShowDialog()
                    Assert.Empty(steps.Unexpected.Concat(steps.Left))
                End Using
                Assert.Equal(Drawing.Color.Red, shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub CancelInTheParallelAndSerialDialogsPutsBackWhatTheMonitorTabStored()
        WithNewController(
            Sub(root)
                SystemDataManager.Instance.SetDefaultPanDASetting()
                FZ_FormBase.FZ_FormBase.SetSystemData("ParallelIo", "cycleTime", "150")
                FZ_FormBase.FZ_FormBase.SetSystemData("IoModule", "ioIdent1", "SerialNormal")
                FZ_FormBase.FZ_FormBase.SetSystemData("SerialNormal", "timeout", "7")
                ' The parallel and serial dialogs are shown one after the other, and the queued
                ' steps handle them in that order.
                Using dialog As New ParallelForm(), serial As New SerialForm(),
                      steps As DialogSteps = New DialogSteps().Add(Of ParallelForm)(
                          Sub(f)
                              ' A new period is entered and the monitor tab is selected before
                              ' Cancel is pressed. The serial dialog gets the same treatment with
                              ' its timeout.
                              Type(f, "numPeriod", "20")
                              Find(Of TabControl)(f, "tabParallel").SelectedIndex = 1
                              Press(f, "btnCancel")
                          End Sub).Add(Of SerialForm)(
                          Sub(f)
                              Type(f, "numTimeout", "9")
                              Find(Of TabControl)(f, "tabSerial").SelectedIndex = 1
                              Press(f, "btnCancel")
                          End Sub)
                    dialog.ShowDialog()
                    serial.ShowDialog()
                    Assert.Empty(steps.Unexpected.Concat(steps.Left))
                End Using
                ' Cancel puts back the cycle time of 150 and the timeout of 7 that were stored
                ' before each dialog opened.
                Assert.Equal({"150", "7"}, {SystemData("ParallelIo", "cycleTime"), SystemData("SerialNormal", "timeout")})
            End Sub)
    End Sub

End Class
