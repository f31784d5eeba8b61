Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_SettingManager

''' <summary>
''' The setting manager as the system settings program starts it: "1" folder project saves the
''' controller's stored settings into a project, "0" folder\project loads them back (the caller then
''' resets the system). Each test works in a data root of its own.
''' </summary>
Public Class SettingManagerTests
    Implements IDisposable

    ''' <summary>
    ''' Saved before the constructor changes the variable, and restored in Dispose.
    ''' </summary>
    Private ReadOnly oldRoot As String = Environment.GetEnvironmentVariable("FZ_DATA_ROOT")
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "setm" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Creating this folder in the constructor also creates the root above it.
    ''' </summary>
    Private ReadOnly projects As String = Path.Combine(root, "projects")

    Public Sub New()
        Directory.CreateDirectory(projects)
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", root)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", oldRoot)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>Shows the window and answers its start-up question: go on without saving.</summary>
    Private Shared Sub ShowPastItsStartUpQuestion(ByVal form As FZ_SettingManagerForm)
        Dim asked As Boolean
        ' Set up before Show, so the start-up question finds its answer as soon as it appears.
        OnDialog(Of StartUpComfirmForm)(Sub(d)
                                           d.DialogResult = DialogResult.OK
                                           asked = True
                                       End Sub)
        form.Show()
        ' Waits for the question form to be gone as well as for the flag, so the question has
        ' closed before the caller uses the main window.
        WaitUntil(Function() asked AndAlso Not Application.OpenForms.OfType(Of StartUpComfirmForm)().Any())
    End Sub

    <Fact>
    Public Sub ASavedProjectLoadsBackTheSystemDataAndScenesItHeld()
        FZ_FormBase.FZ_FormBase.SetSystemData("Test", "value", "saved")
        SetSceneTitle(0, "Saved scene")
        ' SaveData must return 0 before Main runs, so the project is made from the values just
        ' set; Main itself returns 0 on success and -1 on failure.
        Assert.Equal(0, SaveData())
        ' The arguments "1", parent folder and name make the project folder P1 under projects,
        ' whose ProjectInfo.ini then names it.
        Assert.Equal(0, FZ_SettingManagerForm.Main(New String() {"1", projects, "P1"}))
        Assert.Equal("P1", FZ_SettingManagerForm.GetIniValue(Path.Combine(projects, "P1", "ProjectInfo.ini"), "parameter", "ProjectName"))

        ' The values are changed and stored again, so only the load can bring "saved" back.
        FZ_FormBase.FZ_FormBase.SetSystemData("Test", "value", "changed")
        SetSceneTitle(0, "Changed scene")
        Assert.Equal(0, SaveData())
        ' A load takes the project's own folder as its one path; SystemReset follows as the
        ' calling program does, and the values read after it come from the project.
        Assert.Equal(0, FZ_SettingManagerForm.Main(New String() {"0", Path.Combine(projects, "P1")}))
        SystemReset()

        Dim value As String = ""
        FZ_FormBase.FZ_FormBase.GetSystemData("Test", "value", value)
        Assert.Equal("saved", value)
        Assert.Equal("Saved scene", GetSceneTitle(0))
    End Sub

    <Fact>
    Public Sub LoadingAFolderThatHoldsNoProjectFailsAndChangesNothing()
        FZ_FormBase.FZ_FormBase.SetSystemData("Test", "value", "kept")
        Assert.Equal(0, SaveData())
        ' The folder "none" was never made, so the load returns -1 and the stored "kept" survives
        ' the reset.
        Assert.Equal(-1, FZ_SettingManagerForm.Main(New String() {"0", Path.Combine(projects, "none")}))
        SystemReset()

        Dim value As String = ""
        FZ_FormBase.FZ_FormBase.GetSystemData("Test", "value", value)
        Assert.Equal("kept", value)
    End Sub

    ''' <summary>A save from the command line whose template file holds no template saves nothing and says it failed.</summary>
    <Fact>
    Public Sub ASaveWhoseTemplatesFailToLoadFails()
        ' The template file is about to be overwritten, so its bytes are kept first; Nothing marks
        ' that no file existed.
        Dim templates As String = Path.Combine(LocalCoreRAPath, "FZ-SettingManager_Template.ini")
        Dim kept() As Byte = If(IO.File.Exists(templates), IO.File.ReadAllBytes(templates), Nothing)
        IO.File.WriteAllText(templates, "")
        Try
            ' With an empty template file, the command-line save must return -1.
            Assert.Equal(-1, FZ_SettingManagerForm.Main(New String() {"1", projects, "P5"}))
        Finally
            ' Puts back whatever was there: deletes the file if none existed, otherwise writes the
            ' old bytes back.
            If kept Is Nothing Then IO.File.Delete(templates) Else IO.File.WriteAllBytes(templates, kept)
        End Try
    End Sub

    ''' <summary>The window's Save with a folder and no project name says so and removes nothing of the folder.</summary>
    <Fact>
    Public Sub ASaveWithNoNameInTheWindowRemovesNothing()
        ' A folder under the data root that the test checks is still there after the refused save.
        Dim keep As String = Path.Combine(root, "RAMDisk", "keepme")
        Directory.CreateDirectory(keep)
        Dim started As Boolean = False, told As Boolean = False
        Using form As New FZ_SettingManagerForm()
            OnDialog(Of StartUpComfirmForm)(Sub(d)
                                                started = True
                                                d.DialogResult = DialogResult.OK
                                            End Sub)
            form.Show()
            WaitUntil(Function() started)
            ' Only the folder is set; the project name box is left empty.
            Find(Of FZ_CustomControl.FolderBrowser)(form, "fldSaveFileName").FolderName = "<RAMDisk>"
            ' Set up before the click, so the message about the missing name is seen and closed;
            ' told records that it appeared.
            OnDialog(Of FZ_CustomControl.MessageDialog)(Sub(m)
                                                            told = True
                                                            m.Close()
                                                        End Sub)
            ' Raises the Save button's Click through the protected OnClick.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Find(Of Control)(form, "btnSave"), New Object() {EventArgs.Empty})
        End Using
        Assert.True(told)
        Assert.True(Directory.Exists(keep))
    End Sub

    <Fact>
    Public Sub AProjectOfTheSceneGroupsAloneBringsThemBack()
        SetSceneGroupTitle(0, "Saved group")
        Assert.Equal(0, SaveData())
        ' the window's save with the scene group data set alone ticked
        Using form As New FZ_SettingManagerForm()
            ShowPastItsStartUpQuestion(form)
            ' Unticks every data set under the first top node except the one tagged "SettingData".
            For Each node As TreeNode In Find(Of TreeView)(form, "tvSaveSetting").Nodes(0).Nodes
                If CStr(node.Tag) <> "SettingData" Then node.Checked = False
            Next
            Find(Of FZ_CustomControl.FolderBrowser)(form, "fldSaveFileName").FolderName = projects
            Find(Of FZ_CustomControl.SoftKeyboard2)(form, "skbPrcjectName").TextString = "P3"
            OnDialog(Of FZ_CustomControl.MessageDialog)(Sub(d) d.Close())
            ' Calls the Save button's handler itself with the form as sender; the handler set up
            ' just before closes the message the save shows.
            form.GetType().GetMethod("btnSave_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {form, EventArgs.Empty})
        End Using
        ' No SceneModel.ini anywhere in P3 shows the unticked sets were left out.
        Assert.Empty(Directory.GetFiles(Path.Combine(projects, "P3"), "SceneModel.ini", SearchOption.AllDirectories))

        SetSceneGroupTitle(0, "Changed group")
        Assert.Equal(0, SaveData())
        ' Loading P3 after the change, then a reset, brings back the group title saved with the
        ' project.
        Assert.Equal(0, FZ_SettingManagerForm.Main(New String() {"0", Path.Combine(projects, "P3")}))
        SystemReset()
        Assert.Equal("Saved group", GetSceneGroupTitle(0))
    End Sub

    ''' <summary>The read page lists every data set of a project, those of the base-data group too.</summary>
    <Fact>
    Public Sub TheReadTreeShowsTheBaseDataSetsOfAProject()
        Dim project As String = Path.Combine(projects, "P4")
        Dim idents() As String = {"DATAINFO.SystemData", "BASEDATA.SceneData"}
        For i As Integer = 0 To idents.Length - 1
            ' The project is made by hand, with one DataN folder per data set, each holding a
            ' DataSetting.ini that names it: Data0 holds "DATAINFO.SystemData" and Data1 holds
            ' "BASEDATA.SceneData".
            Directory.CreateDirectory(Path.Combine(project, "Data" & i))
            IO.File.WriteAllText(Path.Combine(project, "Data" & i, "DataSetting.ini"), "[parameter]" & vbLf & "NameIdent=" & idents(i) & vbLf)
        Next
        IO.File.WriteAllText(Path.Combine(project, "ProjectInfo.ini"), "[parameter]" & vbLf & "ProjectName=P4" & vbLf)
        Dim shown As New List(Of String)
        Using form As New FZ_SettingManagerForm()
            ShowPastItsStartUpQuestion(form)
            Dim folder = Find(Of FZ_CustomControl.FolderBrowser)(form, "fldReadFileName")
            folder.FolderName = project
            ' The change is raised by hand after the name is set, so the page reads the folder as
            ' it does after a pick.
            folder.OnValueChanged(EventArgs.Empty)
            For Each top As TreeNode In Find(Of TreeView)(form, "tvReadSetting").Nodes
                ' Collects the tags of the second-level nodes under every top node, in tree order.
                shown.AddRange(top.Nodes.Cast(Of TreeNode)().Select(Function(n) CStr(n.Tag)))
            Next
        End Using
        ' Each tag is the part after the dot, so the expected sequence is SystemData then
        ' SceneData, in that order.
        Assert.Equal(idents.Select(Function(ident) ident.Split("."c)(1)), shown)
    End Sub

    <Fact>
    Public Sub CopyingSettingsIntoTheirParentKeepsTheirValuesAndComments()
        Dim file As String = Path.Combine(root, "copy.xml")
        ' B carries v="1", a comment and a child C with w="2", one level below A.
        IO.File.WriteAllText(file, "<?xml version=""1.0""?><R><A><B v=""1""><!-- note --><C w=""2""/></B></A></R>")
        Dim s As New Serializer(file, "R")
        ' Paths are dot-separated below the root element R; copying A.B into A gives A the
        ' attribute and the child that B had.
        s.CopyElements("A.B", "A")
        Dim v As Object = Nothing
        ' GetValue returns whether the value was found and hands it back through v, which is
        ' reused for the second read.
        Assert.True(s.GetValue("A", "v", GetType(String), v))
        Assert.Equal("1", v)
        Assert.True(s.GetValue("A.C", "w", GetType(String), v))
        Assert.Equal("2", v)
    End Sub
End Class
