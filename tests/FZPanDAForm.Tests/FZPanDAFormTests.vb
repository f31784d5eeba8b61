Imports FZ_PanDAForm.FZ_PanDAForm

''' <summary>
''' Exercises FZ_PanDAForm's shared calls through a ShellWindow that counts the events the calls
''' raise.
''' </summary>
Public Class FZPanDAFormTests

    ''' <summary>A shell window wired as the shell wires itself: event sources in WithEvents fields, userForm = Me.</summary>
    Private Class ShellWindow
        Inherits FZ_PanDAForm.FZ_PanDAForm
        ''' <summary>
        ''' The WithEvents fields let the Handles clauses below subscribe to each source as soon as
        ''' it is assigned in the constructor.
        ''' </summary>
        Private WithEvents _measureDisp As FZ_PanDAForm.MeasureDisp
        Private WithEvents _sceneChange As FZ_PanDAForm.SceneChange
        Private WithEvents _optionEvent As FZ_PanDAForm.OptionEvent
        ''' <summary>
        ''' These counters and lists are public so that the tests can read what each handler saw.
        ''' </summary>
        Public displays As Integer = 0
        Public sceneChanges As Integer = 0
        ''' <summary>
        ''' sceneSeen stays -1 until the first scene change.
        ''' </summary>
        Public sceneSeen As Integer = -1
        Public options As New List(Of String)

        Public Sub New()
            _measureDisp = New FZ_PanDAForm.MeasureDisp
            _sceneChange = New FZ_PanDAForm.SceneChange
            _optionEvent = New FZ_PanDAForm.OptionEvent
            ' Each event source is given this window as its userForm, as the shell does.
            _measureDisp.userForm = Me
            _sceneChange.userForm = Me
            _optionEvent.userForm = Me
        End Sub
        Private Sub MeasureDispProc() Handles _measureDisp.MeasureDisp
            displays += 1
        End Sub
        Private Sub SceneChangeProc() Handles _sceneChange.SceneChange
            sceneChanges += 1
            ' The scene number is read inside the handler. The test compares it with the target,
            ' which shows the new scene is already current when the event is raised.
            sceneSeen = GetSceneNo()
        End Sub
        Private Sub OptionEventProc(ByVal eventNo As Integer, ByVal parameter As Integer) Handles _optionEvent.OptionEvent
            options.Add(eventNo & "," & parameter)
        End Sub
    End Class

    <Fact>
    Public Sub AMeasureIsShownOnceAndTheTotalJudgeFollowsTheUnits()
        Using shell As New ShellWindow()
            ' A unit is NG while one of its numbers lies above its upper limit.
            FZ_FormBase.FZ_FormBase.SetUnitData(0, "level", 80.0)
            FZ_FormBase.FZ_FormBase.SetUnitData(0, "upperlevel", 50.0)
            ' A measurement that does not wait returns 0 and raises the display event once.
            Assert.Equal(0, Measure(MeasureWait.NoWait))
            Assert.Equal(1, shell.displays)
            ' With the level above the limit, the total judge is -1. After the limit is raised to
            ' 100, it becomes 1.
            Assert.Equal(-1, FZ_FormBase.FZ_FormBase.GetTotalJudge())

            FZ_FormBase.FZ_FormBase.SetUnitData(0, "upperlevel", 100.0)
            Measure(MeasureWait.NoWait)
            Assert.Equal(2, shell.displays)
            Assert.Equal(1, FZ_FormBase.FZ_FormBase.GetTotalJudge())
        End Using
    End Sub

    <Fact>
    Public Sub ChangeSceneTellsTheShellAndMakesTheSceneCurrent()
        Dim before As Integer = GetSceneNo()
        ' The target is 0, or 1 when the current scene is 0, so it always differs from the current
        ' scene.
        Dim target As Integer = If(before = 0, 1, 0)
        ' Copying gives the target scene valid contents before the change.
        Assert.Equal(0, CopyScene(before, target))
        Using shell As New ShellWindow()
            Assert.Equal(0, ChangeScene(target))
            ' Exactly one scene-change event reaches the shell.
            Assert.Equal(1, shell.sceneChanges)
            Assert.Equal(target, shell.sceneSeen)
            Assert.Equal(target, GetSceneNo())
        End Using
        ' The original scene is restored after the shell is disposed.
        ChangeScene(before)
    End Sub

    <Fact>
    Public Sub ASceneSavedAndLoadedBackKeepsItsTitle()
        Dim file As String = Path.Combine(Path.GetTempPath(), "bases-scene.scn")
        Dim sceneNo As Integer = GetSceneNo()
        Dim title As String = GetSceneTitle(sceneNo)
        Assert.Equal(0, SetSceneTitle(sceneNo, "Saved title"))
        ' The scene is saved with the title "Saved title". It is then renamed, so only loading the
        ' file can bring that title back.
        Assert.Equal(0, SaveScene(sceneNo, file))
        SetSceneTitle(sceneNo, "Changed title")
        Assert.Equal(0, LoadScene(sceneNo, file))
        Assert.Equal("Saved title", GetSceneTitle(sceneNo))
        ' The original title is put back and the temporary scene file is removed.
        SetSceneTitle(sceneNo, title)
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub MeasurementCannotBeStoppedWhileTheStopIsLocked()
        Assert.Equal(0, LockMeasureStop(0))
        ' A second lock fails while the first one holds.
        Assert.NotEqual(0, LockMeasureStop(0))
        ' While measuring is locked, MeasureStop is refused with a nonzero result. After
        ' UnlockMeasureStop, the same call returns 0.
        Assert.NotEqual(0, MeasureStop(0))
        UnlockMeasureStop()
        Assert.Equal(0, MeasureStop(0))
    End Sub

    <Fact>
    Public Sub MeasuringALoggedImageAgainLogsNoNewImage()
        ' Image logging is switched on so that each file measured below is logged.
        FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLogging", "1")
        Try
            For n As Integer = 1 To 3
                Dim file As String = Path.Combine(Path.GetTempPath(), "bases-log" & n & ".ifz")
                IO.File.WriteAllText(file, "image " & n)
                Assert.Equal(0, Measure(file, MeasureWait.NoWait))
            Next
            ' The log count after the three file measurements is the baseline.
            Dim logged As Integer = GetImageLogInfo(ImageLogInfoKind.ImageLogCount)
            ' Measuring an already logged image again must leave the log count unchanged.
            Assert.Equal(0, Measure(1, MeasureWait.NoWait))
            Assert.Equal(logged, GetImageLogInfo(ImageLogInfoKind.ImageLogCount))
        Finally
            ' Image logging is switched off again even when an assertion fails.
            FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLogging", "0")
        End Try
    End Sub

    <Fact>
    Public Sub AnOptionEventRaisedInTheProgramReachesItsSubscribers()
        Using shell As New ShellWindow()
            ' Event 511 with parameter -1 must reach the shell exactly once, recorded as "511,-1".
            RaiseOptionEvent(511, -1)
            Assert.Equal(New String() {"511,-1"}, shell.options.ToArray())
        End Using
    End Sub

End Class
