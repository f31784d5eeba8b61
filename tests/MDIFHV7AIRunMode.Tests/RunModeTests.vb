Imports FHV7AI_Common
Imports FZ_PanDA
Imports Base = FZ_FormBase.FZ_FormBase
Imports PanDA = FZ_PanDAForm.FZ_PanDAForm

''' <summary>The run-mode window as the main window shows it in a layout.</summary>
Public Class RunModeTests

    Private Const DLL As String = "MDI_FHV7AI_RunMode.dll"
    Private Const TYPE_NAME As String = "MDI_FHV7AI_RunMode.MDI_FHV7AI_RunMode"

    Private Shared Function Rows(ByVal window As Control, ByVal area As String) As String()
        ' Every DataValue under the named area becomes "Title=Value", in the order FindAll returns
        ' them.
        Return FindAll(Of DataValue)(Find(Of Control)(window, area)).Select(Function(d) d.Title & "=" & d.Value).ToArray()
    End Function

    ''' <summary>One measurement, shown as the main window passes it on.</summary>
    Private Shared Sub Measure(ByVal window As FZ_PanDA_MDIBase)
        ' Measures without waiting, then hands the result to the window as the main window does.
        PanDA.Measure(FZ_PanDAForm.FZ_PanDAForm.MeasureWait.NoWait)
        window.MeasureDispProc()
    End Sub

    <Fact>
    Public Sub ShowsTheJobTheJudgesAndStatisticsThatCountUp()
        InNewDataRoot(
            Sub()
                ' Measurement is stopped first, so only the test's own Measure calls produce
                ' results.
                PanDA.MeasureStop()
                ' The title holds semicolon-separated fields; the labels checked below show "Cap
                ' check" after the group number, and "AI inspection" as the program.
                PanDA.SetSceneGroupTitle(PanDA.GetSceneGroupNo(), "Cap check;FHV7AI_Adjust_AiDnnInspectLite;1")
                ' Units 0 and 1 are judged and listed, which gives the two rows of areaResult.
                Base.SetSceneData("DISPJUDGEUNITSNO$", "0;1")
                ' unit 1 is NG while its level lies above its upper limit
                Base.SetUnitData(1, "level", 80.0)
                Base.SetUnitData(1, "upperlevel", 50.0)
                Dim window As FZ_PanDA_MDIBase = AddWindow(DLL, TYPE_NAME, "GetDefault")
                Try
                    window.MeasureInitProc()
                    Assert.Equal(PanDA.GetSceneGroupNo() & ".Cap check", Find(Of Control)(window, "lblJob").Text)
                    Assert.Equal("AI inspection", Find(Of Control)(window, "lblProgram").Text)
                    ' Before any measurement, the judge shows "--".
                    Assert.Equal("--", Find(Of Control)(window, "lblJudge").Text)

                    Measure(window)
                    Assert.Equal("NG", Find(Of Control)(window, "lblJudge").Text)
                    Assert.Equal("Measure time  " & Base.GetMeasureTime() & " ms", Find(Of Control)(window, "lblMeasureTime").Text)
                    Assert.Equal({"Camera Image=OK", "Camera Image HDR=NG"}, Rows(window, "areaResult"))
                    ' One NG out of one gives a total of 1 and an OK rate of 0/1 = 0.0%.
                    Assert.Equal({"Total=1", "OK=0", "NG=1", "OK rate=0.0%"}, Rows(window, "areaStatistics"))

                    ' The level of 80 now lies under the upper limit of 100, so unit 1 and the
                    ' overall judge turn OK.
                    Base.SetUnitData(1, "upperlevel", 100.0)
                    Measure(window)
                    Assert.Equal("OK", Find(Of Control)(window, "lblJudge").Text)
                    ' The counts carry over: 2 in total, 1 OK, and 1/2 = 50.0%.
                    Assert.Equal({"Total=2", "OK=1", "NG=1", "OK rate=50.0%"}, Rows(window, "areaStatistics"))
                    ' the window keeps no settings of its own: the layout stores its empty JSON
                    Assert.Equal("{}", window.SettingData)
                Finally
                    ' Closed in Finally, so a failed assertion does not leave the window open.
                    Shell.Close(window)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ResetOfStatisticsAsksThePasswordThenTheConfirmation()
        InNewDataRoot(
            Sub()
                PanDA.MeasureStop()
                ' Security is switched on and a user with password "secret" is made, so the reset
                ' asks for that password.
                Base.SetSystemData("macro_sy", "SECURITY_SETTING&&", "1")
                Assert.Equal(0, Base.SetUserAccount("", "", "User", 0, "secret"))
                Dim window As FZ_PanDA_MDIBase = AddWindow(DLL, TYPE_NAME, "GetDefault")
                Try
                    window.MeasureInitProc()
                    Measure(window)
                    Measure(window)
                    ' Two measurements give a total of 2 to reset.
                    Assert.Equal("Total=2", Rows(window, "areaStatistics")(0))

                    Dim refused As Boolean = False
                    Dim confirmation As String = ""
                    ' One handler serves the password dialog and answers it twice, first with a
                    ' wrong password.
                    OnDialog(Of NDialog)(
                        Sub(d)
                            Dim password As PasswordControl = FindAll(Of PasswordControl)(d)(0)
                            password.PasswordText = "wrong"
                            Click(d.btnOK)
                            ' After the wrong password, the dialog must still be shown and its
                            ' password box must show the error.
                            refused = d.Visible AndAlso password.DispError
                            ' The confirmation handler is set up before the right password's OK,
                            ' so it is in place when the confirmation appears.
                            OnDialog(Of NDialog)(
                                Sub(c)
                                    ' The first label on the confirmation's main panel holds its
                                    ' message.
                                    confirmation = FindAll(Of NLabel)(c.pnlMain)(0).Text
                                    Click(c.btnOK)
                                End Sub)
                            password.PasswordText = "secret"
                            Click(d.btnOK)
                        End Sub)
                    Click(Find(Of Control)(window, "btnResetStatistics"))

                    Assert.True(refused)
                    Assert.StartsWith("The statistics are set back to 0.", confirmation)
                    ' With a total of 0, the OK rate shows "--%" instead of a percentage.
                    Assert.Equal({"Total=0", "OK=0", "NG=0", "OK rate=--%"}, Rows(window, "areaStatistics"))
                    Dim total As String = ""
                    ' The stored total in the scene data is reset too, not only the window's
                    ' display.
                    Base.GetSceneData("TOTAL_COUNT&", total)
                    Assert.Equal("0", total)
                Finally
                    Shell.Close(window)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub SwitchJobListsTheJobsAndChangesToThePickedOne()
        InNewDataRoot(
            Sub()
                PanDA.MeasureStop()
                ' Group 1 is made as a copy of group 0, so there are two jobs to switch between.
                Assert.Equal(0, PanDA.CopySceneGroup(0, 1))
                PanDA.SetSceneGroupTitle(0, "Cap check;FHV7AI_Adjust_AiDnnInspectLite;1")
                PanDA.SetSceneGroupTitle(1, "Label check;FHV7AI_Adjust_DnnClassify;1")
                ' the job list shows the groups saved in the program folder
                Dim programPath As String = Base.GetFzPath(Base.FzPathKind.FzProgramPath)
                ' Saves each group as SceneGroupN.scg in the program folder, where the job list
                ' looks.
                For group As Integer = 0 To 1
                    PanDA.SaveSceneGroup(group, programPath & "SceneGroup" & group & ".scg")
                Next
                ' Starts on group 0, so switching to group 1 is a change.
                PanDA.ChangeSceneGroup(0)
                Dim window As FZ_PanDA_MDIBase = AddWindow(DLL, TYPE_NAME, "GetDefault")
                Try
                    window.MeasureInitProc()
                    Dim listed As New List(Of String)
                    OnDialog(Of NDialog)(
                        Sub(d)
                            Dim jobs As ListView = Find(Of ListView)(d, "lvJobList")
                            For Each item As ListViewItem In jobs.Items
                                ' Each row is listed as "number.title (program)", read from the
                                ' first three columns.
                                listed.Add(item.Text & "." & item.SubItems(1).Text & " (" & item.SubItems(2).Text & ")")
                            Next
                            ' Picks the second row, group 1, and confirms.
                            jobs.Items(1).Selected = True
                            Click(d.btnOK)
                        End Sub)
                    Click(Find(Of Control)(window, "btnSwitch"))
                    ' Stops measuring again after the switch, before the checks.
                    PanDA.MeasureStop()

                    ' The list holds the two saved groups followed by two more entries.
                    Assert.Equal({"0.Cap check (AI inspection)", "1.Label check (AI classification)", "2.AI inspection (AI inspection)", "3.AI classification (AI classification)"}, listed)
                    Assert.Equal(1, PanDA.GetSceneGroupNo())
                    ' Initialised again so the labels show the new group.
                    window.MeasureInitProc()
                    Assert.Equal("1.Label check", Find(Of Control)(window, "lblJob").Text)
                    Assert.Equal("AI classification", Find(Of Control)(window, "lblProgram").Text)
                Finally
                    ' Returns to group 0 before the window is closed, whether or not the checks
                    ' passed.
                    PanDA.ChangeSceneGroup(0)
                    Shell.Close(window)
                End Try
            End Sub)
    End Sub

End Class
