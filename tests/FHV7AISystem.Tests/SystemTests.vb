Imports FHV7AI_Common
Imports Base = FZ_FormBase.FZ_FormBase
Imports PanDA = FZ_PanDAForm.FZ_PanDAForm

''' <summary>The system settings program (009): its pages on the controller's data.</summary>
Public Class SystemTests

    ''' <summary>
    ''' Shows the window and pumps pending messages once, so the form's load and show handlers have
    ''' run before a test reads or clicks any of its controls.
    ''' </summary>
    Private Shared Function OpenSettings() As FHV7AI_System.MainForm
        Dim form As New FHV7AI_System.MainForm()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Shows a page through its button in the menu on the left.</summary>
    Private Shared Sub ShowPage(ByVal form As Form, ByVal title As String)
        ' Only buttons inside pnlLeftArea are searched, nested ones included, and the first whose
        ' Text equals the title exactly is clicked; First throws InvalidOperationException when no
        ' button carries that title, which fails the test at once.
        Click(FindAll(Of NButton)(Find(Of Control)(form, "pnlLeftArea")).First(Function(b) b.Text = title))
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Reads one key of the system data through the program's own accessor rather than the ini
    ''' file, so it sees values not yet written to disk.
    ''' </summary>
    Private Shared Function SystemData(ByVal section As String, ByVal key As String) As String
        ' Starts empty and is returned as GetSystemData leaves it.
        Dim value As String = ""
        Base.GetSystemData(section, key, value)
        Return value
    End Function

    <Fact>
    Public Sub GeneralPageStoresLanguageWindowAndStartUpJobAndClosingOffersTheRestart()
        ' Each test runs in its own empty data root, so stored settings cannot leak from one test
        ' into the next.
        InNewDataRoot(
            Sub(root)
                ' the job list shows the jobs saved in the program folder
                Dim programPath As String = Base.GetFzPath(Base.FzPathKind.FzProgramPath)
                ' Saves four scene groups, numbered 0 to 3, as SceneGroup0.scg to SceneGroup3.scg,
                ' so the job picker below has entries to list.
                For job As Integer = 0 To 3
                    PanDA.SaveSceneGroup(job, programPath & "SceneGroup" & job & ".scg")
                Next
                Dim form As FHV7AI_System.MainForm = OpenSettings()
                ' The answer is registered before the click that opens the dialog; the handler
                ' picks the first ComboBox in depth-first order, and IndexOf needs the item's
                ' exact text, trailing space included.
                OnDialog(Of NDialog)(
                    Sub(d)
                        Dim combo As ComboBox = FindAll(Of ComboBox)(d)(0)
                        combo.SelectedIndex = combo.Items.IndexOf("German ")
                        Click(d.btnOK)
                    End Sub)
                Click(Find(Of Control)(form, "btnSetLanguage"))
                ' The language choice is stored as the code deu, not as the text shown in the
                ' list.
                Assert.Equal("deu", SystemData("Configuration", "language"))

                OnDialog(Of NDialog)(
                    Sub(d)
                        ' The first toggle switch in the dialog turns the fixed maximised window
                        ' on.
                        FindAll(Of NToggleSwitch)(d)(0).Checked = True
                        Click(d.btnOK)
                    End Sub)
                Click(Find(Of Control)(form, "btnSetWindowSize"))
                Assert.Equal("1", SystemData("PanDA", "fixMaxWindow"))
                ' The test expects this exact stored string for layout 0 once the window size is
                ' fixed.
                Assert.Equal("0\0\1024\768\True\True\False", SystemData("PanDA", "Layout0_WindowSetting"))

                OnDialog(Of NDialog)(
                    Sub(d)
                        ' Picking the list's second row must store scene group number 3, which
                        ' pins how a row maps to a job number.
                        Find(Of ListView)(d, "lvJobList").Items(1).Selected = True
                        Click(d.btnOK)
                    End Sub)
                Click(Find(Of Control)(form, "btn_SelectProgram"))
                Assert.Equal("3", SystemData("Configuration", "initialSceneGroupNo"))

                ' closing asks about the restart the changes need; OK stores them and restarts
                Dim asked As String = ""
                ' The handler records the dialog's title before confirming, so the assertion below
                ' can check which question closing raised.
                OnDialog(Of NDialog)(
                    Sub(d)
                        asked = d.Text
                        Click(d.btnOK)
                    End Sub)
                ' Messages are pumped after Close so the restart handling runs before the
                ' assertions.
                form.Close()
                Application.DoEvents()
                Assert.Equal("Restart", asked)
                Assert.False(form.Visible)
                ' Unlike the earlier reads through SystemData, this checks the ini file on disk,
                ' proving that OK wrote the changes out.
                Assert.Contains("language=deu", File.ReadAllText(Path.Combine(root, "path1", "SystemData.ini")))
            End Sub)
    End Sub

    <Fact>
    Public Sub WindowSizeOnAfterTheShellMadeItsLayoutsStartsTheShellMaximised()
        InNewDataRoot(
            Sub(root)
                ' the shell's start makes its default layouts
                Dim main As New FZ_PanDA.MainWindow()
                ' Showing and closing the shell once writes its default layouts into the fresh
                ' data root, which the window size setting then changes.
                main.Show()
                main.Close()
                Dim form As FHV7AI_System.MainForm = OpenSettings()
                OnDialog(Of NDialog)(
                    Sub(d)
                        FindAll(Of NToggleSwitch)(d)(0).Checked = True
                        Click(d.btnOK)
                    End Sub)
                Click(Find(Of Control)(form, "btnSetWindowSize"))
                ' Here no restart question is answered, yet the settings window must stay open
                ' after the change.
                Assert.True(form.Visible)
                form.Dispose()
                ' the shell's next start reads the maximised state of layout 0
                main = New FZ_PanDA.MainWindow()
                Try
                    main.Show()
                    ' A maximised window fills the screen bounds, so equal bounds show that layout
                    ' 0's maximised state was read.
                    Assert.Equal(Screen.GetBounds(main), main.Bounds)
                Finally
                    ' Closed in Finally so a failed assertion does not leave the shell window open
                    ' for later tests.
                    main.Close()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub SecurityPageSetsTheUserPasswordTypedTwice()
        InNewDataRoot(
            Sub(root)
                Dim form As FHV7AI_System.MainForm = OpenSettings()
                Try
                    ShowPage(form, "Security")
                    Dim refused As Boolean = False
                    ' The error dialog's answer is registered inside the first handler, so it is
                    ' ready before the first OK, which is refused.
                    OnDialog(Of NDialog)(
                        Sub(d)
                            FindAll(Of NToggleSwitch)(d)(0).Checked = True
                            Dim boxes As List(Of TextBox) = FindAll(Of TextBox)(d)
                            boxes(0).Text = "secret1"
                            boxes(1).Text = "secret2"
                            ' the two differ: the error is shown and the dialog stays
                            OnDialog(Of NDialog)(Sub(e) Click(e.btnClose), d)
                            Click(d.btnOK)
                            ' Read straight after the refused OK: a still-visible dialog shows the
                            ' mismatch kept it open.
                            refused = d.Visible
                            boxes(1).Text = "secret1"
                            Click(d.btnOK)
                        End Sub)
                    ' The page's own Apply button stores the password; the first SecuritySetting
                    ' in the form is the page shown.
                    Click(Find(Of Control)(FindAll(Of FHV7AI_System.SecuritySetting)(form)(0), "btnApply"))
                    Assert.True(refused)
                    Assert.Equal("1", SystemData("macro_sy", "SECURITY_SETTING&&"))
                    ' A return of 0 from UserLogin is taken as a successful login with the stored
                    ' password.
                    Assert.Equal(0, Base.UserLogin("User", "secret1"))
                Finally
                    ' Logging out in Finally keeps the login from carrying into later tests in the
                    ' same process.
                    Base.UserLogout()
                    form.Close()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub LoggingAndCommunicationPagesWriteTheImageLoggingAndTheControllerAddress()
        InNewDataRoot(
            Sub(root)
                ' Job 1 is made current, so the image logging folder checked below ends in
                ' LOGGING\1\RUN.
                PanDA.ChangeSceneGroup(1)
                ' the controller's Ethernet module and its address
                Base.SetSystemData("IoModule", "ioIdent2", "TcpNormal")
                Base.SetSystemData("TcpNormal", "ipAddress2", "127.0.0.1")
                Base.SetSystemData("TcpNormal", "subnetMask2", "255.0.0.0")
                Base.SetSystemData("TcpNormal", "defaultGateway2", "0.0.0.0")
                Base.SetSystemData("TcpNormal", "portNo", "9600")
                Dim form As FHV7AI_System.MainForm = OpenSettings()
                Try
                    ShowPage(form, "Logging")
                    Find(Of NToggleSwitch)(form, "ToggleSwitch1").Checked = True
                    ' The switch alone stores 2; choosing the NG-only radio button then stores 1.
                    Assert.Equal("2", SystemData("Logging", "imageLogging"))
                    Find(Of RadioButton)(form, "rdoImgCaseNG").Checked = True
                    Assert.Equal("1", SystemData("Logging", "imageLogging"))
                    ' Forward slashes are turned into backslashes first, so the suffix check holds
                    ' whichever separator the stored path uses.
                    Assert.EndsWith("LOGGING\1\RUN", SystemData("Logging", "imageLoggingDirectory").Replace("/", "\"))

                    ShowPage(form, "Communication")
                    Assert.Equal("9600", Find(Of TextBox)(form, "txtBoxPortNo").Text)
                    ' The new port is only typed here; the assertions after btnSetIPAddr show it
                    ' is stored along with the address.
                    Find(Of TextBox)(form, "txtBoxPortNo").Text = "9876"

                    OnDialog(Of NDialog)(
                        Sub(d)
                            Dim fields As List(Of FHV7AI_System.IpAddressControl) = FindAll(Of FHV7AI_System.IpAddressControl)(d)
                            fields(0).IPAddress = "10.0.0.5"
                            fields(1).IPAddress = "255.255.255.0"
                            fields(2).IPAddress = "10.0.0.1"
                            ' the change needs a restart, which is confirmed
                            OnDialog(Of NDialog)(Sub(c) Click(c.btnOK), d)
                            Click(d.btnOK)
                        End Sub)
                    Click(Find(Of Control)(form, "btnSetIPAddr"))
                    Assert.Equal("10.0.0.5", SystemData("TcpNormal", "ipAddress2"))
                    Assert.Equal("255.255.255.0", SystemData("TcpNormal", "subnetMask2"))
                    Assert.Equal("10.0.0.1", SystemData("TcpNormal", "defaultGateway2"))
                    Assert.Equal("9876", SystemData("TcpNormal", "portNo"))
                Finally
                    ' Answers any question closing the form raises, then switches back to job 0 so
                    ' later tests start on it.
                    OnDialog(Of NDialog)(Sub(c) Click(c.btnOK))
                    form.Close()
                    PanDA.ChangeSceneGroup(0)
                End Try
            End Sub)
    End Sub

    ''' <summary>On the factory data the communication page keeps a port and a handshake, and the information page shows the controller's address and date.</summary>
    <Fact>
    Public Sub CommunicationAndInformationPagesOpenOnTheFactoryData()
        InNewDataRoot(
            Sub(root)
                Dim form As FHV7AI_System.MainForm = OpenSettings()
                Try
                    ShowPage(form, "Communication")
                    Dim page As Control = FindAll(Of FHV7AI_System.CommSetting)(form)(0)
                    Dim port As TextBox = Find(Of TextBox)(page, "txtBoxPortNo")
                    port.Text = "9876"
                    ' The port is stored when the box is left, and Leave does not fire without a
                    ' real focus change, so OnLeave is invoked through reflection.
                    GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(port, New Object() {EventArgs.Empty})
                    Click(Find(Of Control)(page, "ToggleSwitch1"))
                    ' Both values are compared as one array, so a failure shows the port and the
                    ' handshake together.
                    Assert.Equal({"9876", "1"}, {SystemData("TcpNormal", "portNo"), SystemData("EtherNetIP", "handshake")})

                    ShowPage(form, "Information")
                    ' On the factory data the controller's address reads 127.0.0.1.
                    Assert.Equal("127.0.0.1", Find(Of Control)(form, "lblIPAddress_Controller_Value").Text)
                    ' The shown date must parse and lie within the last minute, so the page shows
                    ' the current clock, not a stored value.
                    Assert.InRange(Date.Parse(Find(Of Control)(form, "lblDateTime_Value").Text), Date.Now.AddMinutes(-1), Date.Now)
                    Dim storage As FHV7AI_Common.StorageCapacity = FindAll(Of FHV7AI_Common.StorageCapacity)(form)(0)
                    ' The storage control's private _labelText field is read by reflection; any
                    ' digit in it counts as a shown capacity.
                    Assert.Matches("\d", CStr(storage.GetType().GetField("_labelText", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(storage)))
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub APortOutOfRangeIsNotStoredOnLeavingTheBox()
        InNewDataRoot(
            Sub(root)
                Dim form As FHV7AI_System.MainForm = OpenSettings()
                Dim port As TextBox = Nothing
                Try
                    ShowPage(form, "Communication")
                    port = Find(Of TextBox)(FindAll(Of FHV7AI_System.CommSetting)(form)(0), "txtBoxPortNo")
                    ' 70000 exceeds 65535, the largest TCP port number, so the value must be
                    ' refused when the box is left.
                    port.Text = "70000"
                    GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(port, New Object() {EventArgs.Empty})
                    ' The factory port 9600 must survive the refused entry.
                    Assert.Equal("9600", SystemData("TcpNormal", "portNo"))
                Finally
                    ' Puts the box back to the stored value before the form closes.
                    If port IsNot Nothing Then port.Text = "9600"
                    form.Close()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub DateAndTimePageSetsTheControllerClock()
        InNewDataRoot(
            Sub(root)
                Dim form As FHV7AI_System.MainForm = OpenSettings()
                Try
                    ShowPage(form, "Date and time")
                    ' Only the date part is set; the assertion checks year, month and day alone.
                    Find(Of DateTimePicker)(form, "dtpDate").Value = New Date(2031, 5, 6)
                    Click(Find(Of Control)(FindAll(Of FHV7AI_System.DateTimeSetting)(form)(0), "btnApply"))
                    Dim clock As New Base.SystemTime
                    ' The clock is read back from the controller, not from the picker, so the test
                    ' proves Apply set it.
                    Base.GetTime(Base.TimeKind.LocalTime, clock)
                    Assert.Equal({2031, 5, 6}, {CInt(clock.Year), CInt(clock.Month), CInt(clock.Day)})
                Finally
                    ' Puts the controller clock back to the current time so later tests see a
                    ' correct date.
                    Base.SetTime(Base.TimeKind.LocalTime, ToSystemTime(Date.Now))
                    form.Close()
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' Copies the date and time fields one by one; milliseconds and the weekday keep their
    ''' defaults.
    ''' </summary>
    Private Shared Function ToSystemTime(ByVal d As Date) As Base.SystemTime
        Dim t As New Base.SystemTime
        ' CShort is enough, since every part of a Date, even year 9999, fits in a Short.
        t.Year = CShort(d.Year) : t.Month = CShort(d.Month) : t.Day = CShort(d.Day)
        t.Hour = CShort(d.Hour) : t.Minute = CShort(d.Minute) : t.Second = CShort(d.Second)
        Return t
    End Function

    <Fact>
    Public Sub SettingResetDeletesTheStoredDataAndEndsWithTheResetCode()
        InNewDataRoot(
            Sub(root)
                ' An image folder and a changed start job are created and saved, so the reset has
                ' both files and stored data to remove.
                Directory.CreateDirectory(Path.Combine(root, "IMAGES", "1"))
                Base.SetSystemData("Configuration", "initialSceneGroupNo", "2")
                PanDA.SaveSystemData()
                Dim form As FHV7AI_System.MainForm = OpenSettings()
                Try
                    ShowPage(form, "Setting reset")
                    OnDialog(Of NDialog)(
                        Sub(d)
                            ' The second confirmation is registered inside the first, so each of
                            ' the two questions is answered in turn.
                            OnDialog(Of NDialog)(Sub(c) Click(c.btnOK), d)
                            Click(d.btnOK)
                        End Sub)
                    Click(Find(Of Control)(form, "btnSystemReset"))
                    Application.DoEvents()
                    ' The test expects exit code 100, the reset code, after the reset.
                    Assert.Equal(100, Environment.ExitCode)
                    Assert.False(Directory.Exists(Path.Combine(root, "IMAGES")))
                    ' the controller restarts on its factory data
                    Assert.Equal("0", SystemData("Configuration", "initialSceneGroupNo"))
                Finally
                    ' Puts the exit code back to 0 so the process does not end with the reset
                    ' code.
                    Environment.ExitCode = 0
                    ' the program closes its own window (the default instance); this one is the test's
                    form.Close()
                    ' InNewDataRoot deletes root afterwards and Directory.Delete throws on a
                    ' missing folder, so root is recreated in case the reset removed it.
                    Directory.CreateDirectory(root)
                End Try
            End Sub)
    End Sub
    <Fact>
    Public Sub SettingDataLoadEndsTheProgramWithTheResetCode()
        InNewDataRoot(
            Sub(root)
                ' on the simulator (-1) the setting manager loads straight from the folder; it is
                ' started by name from the working folder, the application folder
                Dim oldDir As String = Environment.CurrentDirectory
                ' The application folder becomes the working folder, so the setting manager can be
                ' started by name.
                Environment.CurrentDirectory = Path.GetDirectoryName(GetType(FHV7AI_System.MainForm).Assembly.Location)
                Environment.SetEnvironmentVariable("FZ_DEVICE_TYPE", "-1")
                ' Runs the setting manager to completion with root and proj as arguments; the load
                ' below then reads root\proj.
                Diagnostics.Process.Start("FZ-SettingManager.exe", "1 """ & root & """ proj").WaitForExit()
                ' the program's own window (its default instance), which the load ends
                Dim myForms As Object = GetType(FHV7AI_System.MainForm).Assembly.GetType("FHV7AI_System.My.MyProject").GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
                ' Reads MainForm from the Forms property of the program's My.MyProject type, found
                ' by reflection, to get the program's default window rather than a new one.
                Dim form As Form = CType(myForms.GetType().GetProperty("MainForm").GetValue(myForms), Form)
                Try
                    form.Show()
                    ShowPage(form, "Setting data")
                    Find(Of TextBox)(form, "txtLoadFileSelect").Text = Path.Combine(root, "proj")
                    ' confirm; then "loaded" and "restarts now"
                    OnDialog(Of NDialog)(
                        Sub(d)
                            ' The three answers nest: confirm, then close the loaded message and,
                            ' inside it, the restart message.
                            OnDialog(Of NDialog)(
                                Sub(m)
                                    OnDialog(Of NDialog)(Sub(r) Click(r.btnClose), m)
                                    Click(m.btnClose)
                                End Sub, d)
                            Click(d.btnOK)
                        End Sub)
                    Click(Find(Of Control)(form, "btnLoad"))
                    Application.DoEvents()
                    Assert.Equal(100, Environment.ExitCode)
                    ' The default window must be hidden after the load, since ending the program
                    ' closes it.
                    Assert.False(form.Visible)
                Finally
                    Environment.ExitCode = 0
                    Environment.SetEnvironmentVariable("FZ_DEVICE_TYPE", Nothing)
                    ' Restores the device type, working folder and exit code changed above, so
                    ' later tests start from the usual state.
                    Environment.CurrentDirectory = oldDir
                    form.Close()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub LoggedImagesPageDeletesTheRunImagesOfTheChosenJob()
        InNewDataRoot(
            Sub(root)
                Dim form As FHV7AI_System.MainForm = OpenLoggedImagesOfJob2(root)
                Try
                    Assert.Equal("The logged images were deleted.", PressOnLoggedImages(form, "btnDelete"))
                    ' The whole RUN folder of job 2 is gone, not only the file in it.
                    Assert.False(Directory.Exists(Path.Combine(root, "E:", "LOGGING", "2", "RUN")))
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub LoggedImagesPageSavesTheRunImagesOfTheChosenJobFromTheControllersFtpServer()
        InNewDataRoot(
            Sub(root)
                Dim folder As String = Path.Combine(root, "pc")
                ' The FTP server serves this root on its own loopback address, so the save reads
                ' a.ifz through the server, not straight from disk.
                WithControllerFtp(root,
                    Sub()
                        Dim form As FHV7AI_System.MainForm = OpenLoggedImagesOfJob2(root)
                        Try
                            Find(Of TextBox)(form, "txtBoxSaveDir").Text = folder
                            Assert.Equal("The logged images were saved.", PressOnLoggedImages(form, "btnSave"))
                            ' The saved copy lands in a subfolder named after the job, here 2,
                            ' with its content unchanged.
                            Assert.Equal("image", File.ReadAllText(Path.Combine(folder, "2", "a.ifz")))
                        Finally
                            form.Close()
                        End Try
                    End Sub)
            End Sub)
    End Sub

    ''' <summary>The settings on the logged images page with job 2 picked, whose run folder holds a.ifz (the controller's SDDisk\LOGGING\2\RUN: its drive E:, the data root's folder E:).</summary>
    Private Function OpenLoggedImagesOfJob2(ByVal root As String) As FHV7AI_System.MainForm
        ' Path.Combine keeps E: as an ordinary folder name inside the data root.
        Dim run As String = Path.Combine(root, "E:", "LOGGING", "2", "RUN")
        Directory.CreateDirectory(run)
        File.WriteAllText(Path.Combine(run, "a.ifz"), "image")
        Dim form As FHV7AI_System.MainForm = OpenSettings()
        ShowPage(form, "Logged images")
        OnDialog(Of NDialog)(
            Sub(d)
                ' Selecting the list's first row picks job 2.
                Find(Of ListView)(d, "lvJobList").Items(0).Selected = True
                Click(d.btnOK)
            End Sub)
        Click(Find(Of Control)(form, "btnPickup"))
        Return form
    End Function

    ''' <summary>Presses the page's button, confirms, and answers the message that ends the transfer.</summary>
    Private Function PressOnLoggedImages(ByVal form As FHV7AI_System.MainForm, ByVal button As String) As String
        Dim finished As String = ""
        OnDialog(Of NDialog)(
            Sub(d)
                OnDialog(Of NDialog)(
                    Sub(c)
                        ' The message shown when the transfer ends is taken from the first NLabel
                        ' of the inner dialog, depth-first, before that dialog is closed.
                        finished = FindAll(Of NLabel)(c)(0).Text
                        Click(c.btnClose)
                    End Sub, d)
                Click(d.btnOK)
            End Sub)
        ' The button is looked up inside the LogImageTransfer page, so the name cannot match a
        ' like-named control on another page.
        Click(Find(Of Control)(FindAll(Of FHV7AI_System.LogImageTransfer)(form)(0), button))
        Return finished
    End Function

    <Fact>
    Public Sub SettingDataSaveFetchesTheSavedSettingsFromTheControllersFtpServer()
        InNewDataRoot(
            Sub(root)
                ' the setting manager is started by name from the working folder, the application folder
                Dim oldDir As String = Environment.CurrentDirectory
                Environment.CurrentDirectory = Path.GetDirectoryName(GetType(FHV7AI_System.MainForm).Assembly.Location)
                ' Set in memory only, so finding it in the saved file shows the save took the
                ' current settings.
                Base.SetSystemData("Configuration", "initialSceneGroupNo", "3")
                WithControllerFtp(root,
                    Sub()
                        Dim form As FHV7AI_System.MainForm = OpenSettings()
                        Try
                            ShowPage(form, "Setting data")
                            Find(Of TextBox)(form, "txtSavePath").Text = root
                            Find(Of TextBox)(form, "txtSaveFileName").Text = "proj"
                            Dim finished As String = ""
                            OnDialog(Of NDialog)(
                                Sub(d)
                                    OnDialog(Of NDialog)(
                                        Sub(c)
                                            finished = FindAll(Of NLabel)(c)(0).Text
                                            Click(c.btnClose)
                                        End Sub, d)
                                    Click(d.btnOK)
                                End Sub)
                            Click(Find(Of Control)(FindAll(Of FHV7AI_System.SettingDataTransfer)(form)(0), "btnSave"))
                            Assert.Equal("The setting data was saved.", finished)
                            ' The saved project holds the system data at
                            ' proj\Data0\Root\SystemData.ini.
                            Assert.Contains("initialSceneGroupNo=3", File.ReadAllText(Path.Combine(root, "proj", "Data0", "Root", "SystemData.ini")))
                        Finally
                            Environment.CurrentDirectory = oldDir
                            form.Close()
                        End Try
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub ShutDownRestartsTheControllerAfterTheConfirmation()
        InNewDataRoot(
            Sub(root)
                Dim form As FHV7AI_System.MainForm = OpenSettings()
                Try
                    ShowPage(form, "Shut down")
                    ' a change that is not saved does not outlive the restart
                    Base.SetSceneData("BRIGHTLEVEL&&", "6")
                    OnDialog(Of NDialog)(Sub(d) Click(d.btnOK))
                    Click(Find(Of Control)(form, "btnShutDown"))
                    Dim value As String = ""
                    ' Read back after the shutdown; anything but 6 shows the unsaved value was
                    ' dropped.
                    Base.GetSceneData("BRIGHTLEVEL&&", value)
                    Assert.NotEqual("6", value)
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub
End Class
