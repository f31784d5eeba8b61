Imports FZ_PanDA

''' <summary>
''' The main program's jobs, through its main window as the start makes it: the default layout,
''' a measurement from the measure command, a scene change and a host error.
''' </summary>
Public Class ShellTests

    ''' <summary>Opens the main window as the program's start does, runs body on it and closes it.</summary>
    Private Shared Sub WithMainWindow(ByVal body As Action(Of MainWindow))
        ' Showing the window and then pumping queued messages with DoEvents lets its start-up work
        ' finish before body inspects it. The Finally block closes and disposes the window even
        ' when an assertion in body throws, so each test starts from a window of its own.
        Dim main As New MainWindow()
        Try
            main.Show()
            Application.DoEvents()
            body(main)
        Finally
            main.Close()
            main.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the layout window that LayoutPanels holds under name and casts it to the layout
    ''' base type. If the entry is of another type, the cast throws InvalidCastException.
    ''' </summary>
    Private Shared Function Window(ByVal main As MainWindow, ByVal name As String) As FZ_PanDA_MDIBase
        Return CType(main.LayoutPanels(name), FZ_PanDA_MDIBase)
    End Function

    ''' <summary>
    ''' Controls.Find with True searches every nested control, and the first match's text is
    ''' returned. If no control has that name, the empty result array makes the (0) index throw
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private Shared Function Shown(ByVal window As Control, ByVal name As String) As String
        Return window.Controls.Find(name, True)(0).Text
    End Function

    <Fact>
    Public Sub StartShowsTheDefaultLayoutsWindows()
        WithMainWindow(
            Sub(main)
                ' Only the visible windows are collected, by full type name. They are sorted
                ' before the comparison so that the order in which LayoutPanels enumerates them
                ' does not matter.
                Dim visible As New List(Of String)
                For Each window As Control In main.LayoutPanels
                    If window.Visible Then visible.Add(window.GetType().FullName)
                Next
                Assert.Equal({"FZ_PanDA.FlowWindow", "FZ_PanDA.ImageContainerWindow", "FZ_PanDA.InformationWindow",
                              "FZ_PanDA.JudgeWindow", "FZ_PanDA.MeasureWindow", "FZ_PanDA.TextWindow", "FZ_PanDA.ToolWindow"},
                             visible.OrderBy(Function(n) n).ToArray())
                ' The default start layout is number 0.
                Assert.Equal(0, main.GetLayoutNo)
            End Sub)
    End Sub

    <Fact>
    Public Sub MeasureCommandShowsTheJudgeAndTheMeasureTime()
        WithMainWindow(
            Sub(main)
                ' Measuring is stopped first so that the judge and the measure count change only
                ' through the clicks below. The expected count of "2" depends on this.
                FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
                Dim judge As FZ_PanDA_MDIBase = Window(main, "JudgeWindow")
                Dim measure As FZ_PanDA_MDIBase = Window(main, "MeasureWindow")
                ' The measure command is an item of the Tool menu's drop-down. PerformClick runs
                ' its Click handlers as a user's click would.
                Dim command As ToolStripItem = CType(main.MainMenuStrip.Items("ToolToolStripMenuItem"), ToolStripMenuItem).DropDownItems("MeasureToolStripMenuItem")
                ' Before any measurement in this window, the judge label shows "--".
                Assert.Equal("--", Shown(judge, "lblJudge"))
                ' Unit 0 is NG while its level lies above its upper limit.
                FZ_FormBase.FZ_FormBase.SetUnitData(0, "level", 80.0)
                FZ_FormBase.FZ_FormBase.SetUnitData(0, "upperlevel", 50.0)
                command.PerformClick()
                Assert.Equal("NG", Shown(judge, "lblJudge"))
                ' Raising the limit to 100 puts the level of 80 below it, so the next measurement
                ' judges OK.
                FZ_FormBase.FZ_FormBase.SetUnitData(0, "upperlevel", 100.0)
                command.PerformClick()
                Assert.Equal("OK", Shown(judge, "lblJudge"))
                ' Two clicks give a count of 2.
                Assert.Equal("2", Shown(measure, "lblCount"))
                ' The time label reads the last measure time followed by " ms". GetMeasureTime is
                ' read after the second click, so both sides refer to the same measurement.
                Assert.Equal(FZ_FormBase.FZ_FormBase.GetMeasureTime() & " ms", Shown(measure, "lblTime"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheTextWindowGoesOnRecordingAndClearingWhileItsTextIsSelectedUpwards()
        WithMainWindow(
            Sub(main)
                FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
                Dim record As TextBox = CType(Window(main, "TextWindow").Controls.Find("txtRecord", True)(0), TextBox)
                ' Thirty measurements fill the record with enough lines for the drag below to
                ' select across several of them.
                For i As Integer = 1 To 30
                    MenuItem(main, "MeasureToolStripMenuItem").PerformClick()
                Next
                ' the user drags from the record's bottom line to its top
                Dim mouse As Action(Of String, Integer) =
                    Sub(name, y) GetType(Control).GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(record, {New MouseEventArgs(MouseButtons.Left, 1, 5, y, 0)})
                ' The drag calls the protected mouse handlers of Control through reflection with
                ' the left button at x = 5. It presses 5 pixels above the record's bottom edge,
                ' then moves and releases 5 pixels below its top edge. Setting Capture keeps the
                ' move and the release routed to the record, as during a real drag.
                Dim drag As Action = Sub()
                                         record.Focus()
                                         mouse("OnMouseDown", record.ClientSize.Height - 5)
                                         record.Capture = True
                                         mouse("OnMouseMove", 5)
                                         mouse("OnMouseUp", 5)
                                     End Sub
                drag()
                ' The record must keep the focus, and the selection must span more than one line.
                Assert.True(record.Focused)
                Assert.Contains(vbLf, record.SelectedText)
                Dim before As Integer = record.Lines.Length
                MenuItem(main, "MeasureToolStripMenuItem").PerformClick()
                ' A measurement made while text is selected still appends exactly one line.
                Assert.Equal(before + 1, record.Lines.Length)
                drag()
                ' The clear command's confirmation is a MessageDialog, which DialogSteps answers
                ' with OK. After that the record must be empty even though text was selected.
                Command(main, "MeasDataClrToolStripMenuItem", New DialogSteps().Add(Of FZ_CustomControl.MessageDialog)(Answer(DialogResult.OK)))
                Assert.Equal("", record.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheShellHoldsNoKeyboardFocusWhileFlowEditRuns()
        WithMainWindow(
            Sub(main)
                Dim record As TextBox = CType(Window(main, "TextWindow").Controls.Find("txtRecord", True)(0), TextBox)
                ' The record is given the focus before flow edit starts so that the test can check
                ' the focus returns to it afterwards.
                record.Focus()
                ' while it runs, the shell's window gets the focus back (Mono activates it)
                Dim activate As Func(Of Boolean) =
                    Function()
                        ' The message is delivered to the main window, and the function reports
                        ' success only once the record has lost the focus.
                        Deliver(main, &H6, 1)
                        Return Not record.Focused
                    End Function
                Assert.True(ClickWhileItRuns(MenuItem(main, "FlowEditToolStripMenuItem"), activate))
                ' After flow edit ends, the focus must be back on the record.
                Assert.True(record.Focused)
            End Sub)
    End Sub

    <Fact>
    Public Sub AMeasurementAnotherProgramMadeShowsInTheJudgeWindow()
        WithMainWindow(
            Sub(main)
                FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
                FZ_FormBase.FZ_FormBase.SetUnitData(0, "level", 80.0)
                FZ_FormBase.FZ_FormBase.SetUnitData(0, "upperlevel", 50.0)
                ' the controller measures as for another program: not through this program's FZ_PanDAForm
                FZ_FormBase.FZ_FormBase.ExecuteMeasureProc(-1)
                Assert.True(WaitUntil(Function() Shown(Window(main, "JudgeWindow"), "lblJudge") = "NG"))
                ' Restoring the limit above the level of 80 keeps unit 0 from judging NG in later
                ' tests.
                FZ_FormBase.FZ_FormBase.SetUnitData(0, "upperlevel", 100.0)
            End Sub)
    End Sub

    <Fact>
    Public Sub SceneChangeShowsInTheInformationWindow()
        Dim before As Integer = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()
        ' The target differs from the current scene: it is 1, or 0 when the current scene is 1.
        Dim target As Integer = If(before = 1, 0, 1)
        ' Copying the current scene into the target gives the target valid contents. CopyScene
        ' returns 0 on success.
        Assert.Equal(0, FZ_PanDAForm.FZ_PanDAForm.CopyScene(before, target))
        FZ_PanDAForm.FZ_PanDAForm.SetSceneTitle(target, "Other scene")
        WithMainWindow(
            Sub(main)
                Assert.Equal(0, FZ_PanDAForm.FZ_PanDAForm.ChangeScene(target))
                ' The label joins the number and the title, for example "Scene 1.Other scene" when
                ' the target is 1.
                Assert.Equal(String.Format("Scene {0}.Other scene", target), Shown(Window(main, "InformationWindow"), "lblScene"))
            End Sub)
        ' The original scene is restored after the window has closed.
        FZ_PanDAForm.FZ_PanDAForm.ChangeScene(before)
    End Sub

    <Fact>
    Public Sub DoubleClickingAUnitInTheFlowWindowOpensItsSettings()
        WithMainWindow(
            Sub(main)
                FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
                Dim list As ListView = CType(Window(main, "FlowWindow").Controls.Find("lstFlow", True)(0), ListView)
                ' The dialog type comes from ProcItemDialog.dll in the core path, so the timer can
                ' recognise the setting dialog among the open forms.
                Dim dialog As Type = Reflection.Assembly.LoadFrom(Path.Combine(FZ_FormBase.FZ_FormBase.GetCoreRAPath(), "ProcItemDialog.dll")).GetType("ProcItemDialog.ProcItemSettingDialog")
                Dim opened As String = Nothing
                ' The unit setting dialog (not the unit's form it hosts) is cancelled once it shows.
                Using timer As New Timer() With {.Interval = 100}
                    ' Every 100 ms the open forms are scanned. The first visible instance of the
                    ' dialog type stops the timer, has its title recorded and is closed by setting
                    ' its DialogResult to Cancel.
                    AddHandler timer.Tick, Sub()
                                               For Each f As Form In Application.OpenForms
                                                   If dialog.IsInstanceOfType(f) AndAlso f.Visible Then
                                                       timer.Stop()
                                                       opened = f.Text
                                                       f.DialogResult = DialogResult.Cancel
                                                       Exit For
                                                   End If
                                               Next
                                           End Sub
                    timer.Start()
                    ' Item 3 is selected before the double click so that the double click opens
                    ' that unit's settings.
                    list.Items(3).Selected = True
                    ' OnDoubleClick is protected, so it is called through reflection as if the
                    ' list view had been double-clicked.
                    GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(list, {EventArgs.Empty})
                End Using
                ' The dialog's title is the unit number, a period, a space and the unit's title,
                ' for example "3. " followed by the title of unit 3.
                Assert.Equal("3. " & FZ_FormBase.FZ_FormBase.GetUnitTitle(3), opened)
            End Sub)
    End Sub

    <Fact>
    Public Sub HostErrorReachesTheErrorDisplayAsItsKindSays()
        Dim kind As FZ_PanDAForm.ErrorProc.ErrorKind = FZ_PanDAForm.ErrorProc.ErrorKind.ErrorSwitchGroupExec
        ' The key pads the kind's number to five digits. A kind with value 12, for example, gives
        ' "ErrorKind00012".
        Dim key As String = "ErrorKind" & CInt(kind).ToString("00000")
        Dim setting As String = ""
        ' The current setting is read so that the Finally block can restore it.
        FZ_FormBase.FZ_FormBase.GetSystemData("ErrorProc", key, setting)
        Try
            ' Layout 8 (shared by local and remote operation) holds an error window and shows no dialog.
            FZ_FormBase.FZ_FormBase.SetSystemData("PanDA", "initialLayoutNo", "8")
            For Each display As String In {"1,0", "1,2"}
                FZ_FormBase.FZ_FormBase.SetSystemData("ErrorProc", key, display)
                WithMainWindow(
                    Sub(main)
                        Dim errors As ListBox = CType(Window(main, "ErrorWindow").Controls.Find("lstError", True)(0), ListBox)
                        ' A scene group number 10 past the group count is out of range, so
                        ' ChangeSceneGroup returns nonzero and raises the error.
                        Assert.NotEqual(0, FZ_PanDAForm.FZ_PanDAForm.ChangeSceneGroup(FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupCount() + 10))
                        ' The display setting decides the outcome. With "1,0" nothing reaches the
                        ' error list. With "1,2" exactly one entry appears, and it ends with the
                        ' kind's name.
                        If display = "1,0" Then
                            Assert.Equal(0, errors.Items.Count)
                        Else
                            Assert.Equal(1, errors.Items.Count)
                            Assert.EndsWith(kind.ToString(), errors.Items(0).ToString())
                        End If
                    End Sub)
            Next
        Finally
            ' Both settings are restored even when an assertion fails, so later windows start in
            ' layout 0 with the original error handling.
            FZ_FormBase.FZ_FormBase.SetSystemData("PanDA", "initialLayoutNo", "0")
            FZ_FormBase.FZ_FormBase.SetSystemData("ErrorProc", key, setting)
        End Try
    End Sub

    <Fact>
    Public Sub ALayoutWhoseGalleryFileIsMissingShowsTheErrorLayout()
        Try
            FZ_FormBase.FZ_FormBase.SetSystemData("PanDA", "initialLayoutNo", "3")
            ' Layout 3's gallery setting names a file that does not exist, which makes the window
            ' fall back to the error layout.
            FZ_FormBase.FZ_FormBase.SetSystemData("PanDA", "Layout3_Gallery", "missing.lod")
            WithMainWindow(
                Sub(main)
                    Dim label As FZ_PanDA_MDIBase = Window(main, "LabelWindow")
                    Assert.True(label.Visible)
                    ' The label window shows the layout-error text.
                    Assert.Equal("レイアウトが異常です。", Shown(label, "lblText"))
                    Dim buttons As Control = Window(main, "ToolWindow").Controls("pnlButtons")
                    ' Only two buttons are left on the tool window, in this order: the layout
                    ' change and the layout manager.
                    Assert.Equal({"LayoutChangeToolStripMenuItem", "BeginLayoutManagerToolStripMenuItem"},
                                 buttons.Controls.Cast(Of Control)().Select(Function(b) b.Name).ToArray())
                    ' In the error layout, the main menu is hidden.
                    Assert.False(main.MainMenuStrip.Visible)
                End Sub)
        Finally
            FZ_FormBase.FZ_FormBase.SetSystemData("PanDA", "initialLayoutNo", "0")
            ' Clearing layout 3's settings removes the missing gallery name again.
            LayoutSetting.ClearLayoutSettingData(3)
        End Try
    End Sub

    <Fact>
    Public Sub AStartLayoutThatCannotBeBuiltIsReportedWhenTheWindowLoads()
        WithNewController(
            Sub(root)
                ' layouts are 0 to 8: the window holds no settings for a ninth
                FZ_FormBase.FZ_FormBase.SetSystemData("PanDA", "initialLayoutNo", "9")
                ' Exactly one MessageDialog, answered with OK, is expected. The assertion fails if
                ' any other dialog appeared or if the expected one never did.
                Using steps As DialogSteps = New DialogSteps().Add(Of FZ_CustomControl.MessageDialog)(Answer(DialogResult.OK))
                    WithMainWindow(Sub(main) Assert.Empty(steps.Unexpected.Concat(steps.Left)))
                End Using
            End Sub)
    End Sub

End Class
