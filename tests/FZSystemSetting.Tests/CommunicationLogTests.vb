Imports System.Reflection
Imports FZ_CustomControl
Imports FZ_SystemSetting
Imports Sys = FZ_FormBase.FZ_FormBase

''' <summary>
''' The communication log page on a host form as a communication settings screen joins it
''' (Initial, SetText, LoadSetting; SaveSetting on OK), for the I/O module "UdpPlcLink" whose
''' settings are system data in a data root of the test's own.
''' </summary>
Public Class CommunicationLogTests
    Implements IDisposable

    Private Const IoModule As String = "UdpPlcLink"
    Private ReadOnly oldRoot As String = Environment.GetEnvironmentVariable("FZ_DATA_ROOT")
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "clog" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The host and its page are made with each test instance, so every test gets its own pair.
    ''' </summary>
    Private ReadOnly host As New FZ_PanDAForm.FZ_PanDAForm()
    Private ReadOnly page As New CommunicationLog()

    Public Sub New()
        Directory.CreateDirectory(root)
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", root)
        ' The auto start is stored as off before LoadSetting, so the check box starts unticked and
        ' ticking it in the test is a change.
        Sys.SetSystemData(IoModule, "logAutoEnabled", "0")
        host.Controls.Add(page)
        host.Show()
        page.Initial(host, IoModule)
        page.SetText()
        page.LoadSetting()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing the host also disposes the page it holds.
        host.Dispose()
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", oldRoot)
        Directory.Delete(root, True)
    End Sub

    <Fact>
    Public Sub AutoStartAndFolderAreSavedAsTheModulesSystemDataAndReadBack()
        Dim changes As Integer = 0
        ' Counts SettingChanged; the tick and the folder change below make 2.
        AddHandler page.SettingChanged, Sub() changes += 1
        Find(Of CheckBoxEx)("chkStartedBoot").Checked = True
        Dim folder As FolderBrowser = Find(Of FolderBrowser)("flbFolderName")
        folder.FolderName = "COMLOG"          ' as the folder picker's OK does
        folder.OnValueChanged(EventArgs.Empty)
        page.SaveSetting()

        Assert.Equal(2, changes)
        Assert.Equal("1", SystemData("logAutoEnabled"))
        Assert.Equal("COMLOG", SystemData("logDirectory"))
        ' Unticking and then loading again shows the tick comes back from the stored "1", not from
        ' the box.
        Find(Of CheckBoxEx)("chkStartedBoot").Checked = False
        page.LoadSetting()
        Assert.True(Find(Of CheckBoxEx)("chkStartedBoot").Checked)
    End Sub

    <Fact>
    Public Sub TheButtonStartsAndStopsRecording()
        Dim state As LabelEx = Find(Of LabelEx)("lblCurrentState")
        ' The text of the stopped state, compared after each click.
        Dim stopped As String = state.Text
        ' Each click flips logEnabled between "1" and "0" in the module's system data, and the
        ' state label with it.
        Click("btnRecording")
        Assert.Equal("1", SystemData("logEnabled"))
        Assert.NotEqual(stopped, state.Text)
        Click("btnRecording")
        Assert.Equal("0", SystemData("logEnabled"))
        Assert.Equal(stopped, state.Text)
    End Sub

    Private Shared Function SystemData(ByVal ident As String) As String
        Dim data As String = ""
        Sys.GetSystemData(IoModule, ident, data)
        Return data
    End Function

    Private Sub Click(ByVal name As String)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(Of Control)(name), New Object() {EventArgs.Empty})
    End Sub

    Private Function Find(Of T As Control)(ByVal name As String) As T
        ' Searches every nested control of the page; no match throws on index 0, and a control of
        ' the wrong type throws on the cast.
        Return CType(page.Controls.Find(name, True)(0), T)
    End Function
End Class
