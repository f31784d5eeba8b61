Imports FZ_CustomControl
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_PanDASupport

''' <summary>
''' The main window's function menu: scenes and scene groups, layouts, clearing counts, screen
''' capture, each chosen from its menu and answered as a user would, on a controller of its own.
''' </summary>
Public Class FunctionMenuTests

    <Fact>
    Public Sub SceneChangeSwitchesTheSceneAndTheSceneGroup()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        ' Picking index 2 in the scene list and pressing OK switches to scene 2,
                        ' as GetSceneNo then reports.
                        Command(main, "ScnChangeToolStripMenuItem", New DialogSteps().Add(Of SceneSwitchForm)(
                            Sub(f)
                                Find(Of ComboBox)(f, "cmbScene").SelectedIndex = 2
                                Press(Find(Of Control)(f, "btnOK"))
                            End Sub))
                        Assert.Equal(2, GetSceneNo())
                        ' The switch button opens the group dialog while the scene dialog's step
                        ' is still running; the scene dialog stays busy until that step returns,
                        ' so the group step runs on the newer form and the third step runs on the
                        ' scene dialog shown afterwards.
                        Command(main, "ScnChangeToolStripMenuItem", New DialogSteps() _
                                .Add(Of SceneSwitchForm)(Sub(f) Press(Find(Of Control)(f, "btnSwitch"))) _
                                .Add(Of SceneGroupSwitchForm)(
                                    Sub(f)
                                        Find(Of ComboBox)(f, "cmbSceneGroup").SelectedIndex = 1
                                        ' The group dialog is confirmed through its AcceptButton,
                                        ' the button Enter would press, using the public
                                        ' PerformClick instead of reflection.
                                        CType(f.AcceptButton, Button).PerformClick()
                                    End Sub) _
                                .Add(Of SceneSwitchForm)(
                                    Sub(f)
                                        ' After group 1 is chosen, the scene list holds a single
                                        ' entry, so the list is rebuilt for the new group.
                                        Assert.Equal(1, Find(Of ComboBox)(f, "cmbScene").Items.Count)
                                        Press(Find(Of Control)(f, "btnOK"))
                                    End Sub))
                        Assert.Equal(1, GetSceneGroupNo())
                        ' The information window's label shows the group as its number and title
                        ' joined by a dot, SG 1.SceneGroup1 for group 1.
                        Assert.Equal("SG 1.SceneGroup1", CType(main.LayoutPanels("InformationWindow"), Control).Controls.Find("lblSceneGroup", True)(0).Text)
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub SceneMaintenanceCopiesPastesAndClearsScenes()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        ' The maintenance form stays open for the whole session: each confirmation
                        ' is answered, control then returns to the same form type for its next
                        ' step, and only the last step closes it.
                        Command(main, "ScnMaintenanceToolStripMenuItem", New DialogSteps() _
                                .Add(Of SceneMaintenanceForm)(
                                    Sub(f)
                                        Dim scenes As ListBox = Find(Of ListBox)(f, "lstScene")
                                        scenes.SelectedIndex = 0
                                        ' Copy takes the selected scene 0 and Paste puts it onto
                                        ' scene 2; the paste asks for confirmation, which the
                                        ' following step answers Yes.
                                        Press(Find(Of Control)(f, "btnCopy"))
                                        scenes.SelectedIndex = 2
                                        Press(Find(Of Control)(f, "btnPaste"))
                                    End Sub) _
                                .Add(Of MessageDialog)(Answer(DialogResult.Yes)) _
                                .Add(Of SceneMaintenanceForm)(
                                    Sub(f)
                                        ' List entries read index, dot, title, so 2.Scene0 shows
                                        ' that scene 2 now carries scene 0's title.
                                        Assert.Equal("2.Scene0", Find(Of ListBox)(f, "lstScene").Items(2).ToString())
                                        Find(Of ListBox)(f, "lstScene").SelectedIndex = 3
                                        Press(Find(Of Control)(f, "btnClear"))
                                    End Sub) _
                                .Add(Of MessageDialog)(Answer(DialogResult.Yes)) _
                                .Add(Of SceneMaintenanceForm)(Sub(f) Press(Find(Of Control)(f, "btnClose"))))
                        ' The paste copied the units as well as the title, and the cleared scene 3
                        ' has an empty title while the scene count still reads 4.
                        Assert.Equal("Scene0", GetSceneTitle(2))
                        Assert.Equal(GetUnitCount(0), GetUnitCount(2))
                        Assert.Equal("", GetSceneTitle(3))
                        Assert.Equal(4, GetSceneCount())
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub SceneMaintenanceEditsSceneInfoTheGroupNameAndTheGroups()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        ' One maintenance session drives three sub-dialogs in turn; each is opened
                        ' by a button whose step blocks until the sub-dialog closes, and then the
                        ' maintenance form takes the next step.
                        Command(main, "ScnMaintenanceToolStripMenuItem", New DialogSteps() _
                                .Add(Of SceneMaintenanceForm)(
                                    Sub(f)
                                        Find(Of ListBox)(f, "lstScene").SelectedIndex = 1
                                        Press(Find(Of Control)(f, "btnSceneEdit"))
                                    End Sub) _
                                .Add(Of SceneInfoMaintenanceForm)(
                                    Sub(f)
                                        ' The soft keyboards' TextString is set directly instead
                                        ' of typing on them.
                                        Find(Of SoftKeyboard2)(f, "skbScene").TextString = "Edited"
                                        Find(Of SoftKeyboard2)(f, "skbCreator").TextString = "me"
                                        Find(Of SoftKeyboard2)(f, "skbNote").TextString = "a note"
                                        Press(Find(Of Control)(f, "btnOK"))
                                    End Sub) _
                                .Add(Of SceneMaintenanceForm)(Sub(f) Press(Find(Of Control)(f, "btnSgpNameEdit"))) _
                                .Add(Of SgpNameEditForm)(
                                    Sub(f)
                                        Find(Of TextBox)(f, "txtName").Text = "Line A"
                                        CType(f.AcceptButton, Button).PerformClick()
                                    End Sub) _
                                .Add(Of SceneMaintenanceForm)(Sub(f) Press(Find(Of Control)(f, "btnEdit"))) _
                                .Add(Of SceneGroupMaintenanceForm)(
                                    Sub(f)
                                        ' Group 0 already carries the new name when it is copied
                                        ' onto group 1, because the name edit ran first; that
                                        ' order is why both titles read Line A at the end.
                                        Dim groups As ListBox = Find(Of ListBox)(f, "lstSceneGroup")
                                        groups.SelectedIndex = 0
                                        Press(Find(Of Control)(f, "btnCopy"))
                                        groups.SelectedIndex = 1
                                        Press(Find(Of Control)(f, "btnPaste"))
                                    End Sub) _
                                .Add(Of MessageDialog)(Answer(DialogResult.Yes)) _
                                .Add(Of SceneGroupMaintenanceForm)(Sub(f) Press(Find(Of Control)(f, "btnClose"))) _
                                .Add(Of SceneMaintenanceForm)(Sub(f) Press(Find(Of Control)(f, "btnClose"))))
                        ' The arrays are compared element by element, so scene 1's title, creator
                        ' and note are checked in one assert.
                        Assert.Equal({"Edited", "me", "a note"}, {GetSceneTitle(1), GetSceneMaker(1), GetSceneDescription(1)})
                        Assert.Equal({"Line A", "Line A"}, {GetSceneGroupTitle(0), GetSceneGroupTitle(1)})
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub LayoutChangeShowsTheLayoutPicked()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        ' Index 1 in the layout list, confirmed with the accept button, becomes
                        ' the window's layout number 1.
                        Command(main, "LayoutChangeToolStripMenuItem", New DialogSteps().Add(Of FZ_PanDA.SelectLayout)(
                            Sub(f)
                                Find(Of ListBox)(f, "lstLayout").SelectedIndex = 1
                                CType(f.AcceptButton, Button).PerformClick()
                            End Sub))
                        Assert.Equal(1, main.GetLayoutNo)
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub BackFromLayout8TheToolWindowsButtonsAreEnabledWithTheirItems()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        ' The path under test is going to layout 8 and back to 0; afterwards the
                        ' Measure command must be enabled both in the menu and as the tool window
                        ' button of the same name.
                        For Each layout As Integer In {8, 0}
                            Command(main, "LayoutChangeToolStripMenuItem", New DialogSteps().Add(Of FZ_PanDA.SelectLayout)(
                                Sub(f)
                                    Find(Of ListBox)(f, "lstLayout").SelectedIndex = layout
                                    CType(f.AcceptButton, Button).PerformClick()
                                End Sub))
                        Next
                        Dim buttons As Control = CType(main.LayoutPanels("ToolWindow"), Control).Controls("pnlButtons")
                        Assert.True(MenuItem(main, "MeasureToolStripMenuItem").Enabled)
                        Assert.True(buttons.Controls("MeasureToolStripMenuItem").Enabled)
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClearingTheMeasureDataAndTheImageLogCountAfterAConfirm()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        ' The Measure item below is clicked directly instead of through Command,
                        ' so no DialogSteps is running while it measures.
                        MeasureStop()
                        SetSystemData("Logging", "imageLogging", "1")
                        ' The count read before measuring is the base, so the later check expects
                        ' exactly one more logged image.
                        Dim logged As Integer = GetImageLogInfo(1)
                        MenuItem(main, "MeasureToolStripMenuItem").PerformClick()
                        Dim judge As Control = CType(main.LayoutPanels("JudgeWindow"), Control).Controls.Find("lblJudge", True)(0)
                        Assert.Equal("OK", judge.Text)
                        Assert.Equal(logged + 1, GetImageLogInfo(1))
                        ' Cancel on the clear question leaves the one judgement counted; OK then
                        ' resets the total to 0 and the judge label to --.
                        Command(main, "MeasDataClrToolStripMenuItem", New DialogSteps().Add(Of MessageDialog)(Answer(DialogResult.Cancel)))
                        Assert.Equal(1, GetTotalJudge())
                        Command(main, "MeasDataClrToolStripMenuItem", New DialogSteps().Add(Of MessageDialog)(Answer(DialogResult.OK)))
                        Assert.Equal(0, GetTotalJudge())
                        Assert.Equal("--", judge.Text)
                        ' Clearing the image log count also asks first, and after OK the count
                        ' reads 0.
                        Command(main, "LoggingImgClrToolStripMenuItem", New DialogSteps().Add(Of MessageDialog)(Answer(DialogResult.OK)))
                        Assert.Equal(0, GetImageLogInfo(1))
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveLastImageWritesTheImageFileLastMeasuredWithImageLogging()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        SetSystemData("Logging", "imageLogging", "2")
                        ' The work image is plain text so that the saved copy can be compared with
                        ' it as text.
                        File.WriteAllText(root & "RAMDisk/work.ifz", "work image")
                        ' Measure is called with NoWait on the written work file, with image
                        ' logging set to 2, and is expected to return 0.
                        Assert.Equal(0, Measure(root & "RAMDisk/work.ifz", MeasureWait.NoWait))
                        Command(main, "SaveLastImageToolStripMenuItem", New DialogSteps().Add(Of FileExplorer)(
                            Sub(f)
                                ' The explorer is answered by setting its chosen file and its
                                ' DialogResult directly; the bare name saved.ifz ends up in the
                                ' RAMDisk folder beside the work file, with the same contents.
                                f.SelectedFile = "saved.ifz"
                                f.DialogResult = DialogResult.OK
                            End Sub))
                        Assert.Equal("work image", File.ReadAllText(root & "RAMDisk/saved.ifz"))
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub ScreenCaptureWritesABitmapIntoTheCaptureFolder()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        Directory.CreateDirectory(root & "capture")
                        SetSystemData("Measure", "captureDirectory", root & "capture")
                        ' An empty DialogSteps means the capture must open no dialog: any modal
                        ' dialog would be cancelled after about five seconds and listed in
                        ' Unexpected, which fails Command.
                        Command(main, "CaptureToolStripMenuItem", New DialogSteps())
                        Dim files As String() = Directory.GetFiles(root & "capture", "*.bmp")
                        Assert.Single(files)
                        ' Exactly one bitmap is written, named by the pattern four digits, two
                        ' dash-joined pairs, an underscore, three more dash-joined pairs and three
                        ' digits.
                        Assert.Matches("^\d{4}-\d\d-\d\d_\d\d-\d\d-\d\d-\d{3}\.bmp$", Path.GetFileName(files(0)))
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub AUnitValueTheFlowEditorSetsReachesTheShellsMeasurementAndSaveData()
        WithNewController(
            Sub(root)
                ' a scene whose unit 0 lies above its upper limit, as the flow editor takes it in (its /t start)
                File.WriteAllText(root & "edited.scn", "[Scene]" & vbLf & "title=Edited" & vbLf & "[Scene.Unit0]" & vbLf &
                                  "@item=CameraImage" & vbLf & "@title=Camera Image" & vbLf & "focus=700" & vbLf & "upperfocus=600" & vbLf)
                WithMainWindow(
                    Sub(main)
                        ' The flow window's list is fetched before the other program starts, so
                        ' the wait below can poll it.
                        Dim flow As ListView = CType(CType(main.LayoutPanels("FlowWindow"), Control).Controls.Find("lstFlow", True)(0), ListView)
                        ' FZ-Flow.exe is given /t 0 and the scene file, and the check waits until
                        ' the shell's flow list shows exactly one unit whose second column reads
                        ' NG, the judgement for focus 700 above the upper limit 600.
                        WithOtherProgram("FZ-Flow.exe", "/t 0 " & root & "edited.scn",
                            Sub() Assert.True(WaitUntil(Function() flow.Items.Count = 1 AndAlso flow.Items(0).SubItems(1).Text = "NG")))
                        ' Saving afterwards shows the edited value reached the shell's own data,
                        ' since focus=700 must then appear in SceneModel.ini.
                        Command(main, "SaveDataToolStripMenuItem", New DialogSteps().Add(Of MessageDialog)(Answer(DialogResult.OK)))
                        Assert.Contains("focus=700", File.ReadAllText(root & "path1/SceneModel.ini"))
                    End Sub)
            End Sub)
    End Sub
End Class
