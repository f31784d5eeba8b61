''' <summary>
''' Runs a two-stage learning job. On load it asks the owning form to initialise, then FXTimer polls
''' feature extraction one image per tick until the increment reports zero, after which
''' LearningTimer polls training progress until a finished or error status arrives. Progress comes
''' either from an ActiveLearnProc instance, created only when the "startLearnProcFrmmUI" setting is
''' nonzero, or from unit-data keys on the owning form, and each branch checks ALProc for Nothing to
''' pick one. Failure paths funnel into CanselCose, while success ends in OKClose with DialogResult
''' OK. One stopwatch spans both stages to split extraction and training times.
''' </summary>
Public Class LearnProcForm

    Private normForm As NormalForm
    ''' <summary>
    ''' Last iteration number for which the message text and graph were refreshed; starting at 0
    ''' means an iteration 0 report causes no redraw, so the graph drawn at load stays in place.
    ''' </summary>
    Private beforeiteration As Integer = 0

    Private ALProc As ActiveLearnProc = Nothing

    ''' <summary>
    ''' Started at load and never reset, so its elapsed time is cumulative: the value read when
    ''' extraction ends is the extraction time, and the training time is later derived by
    ''' subtraction.
    ''' </summary>
    Private sw As New System.Diagnostics.Stopwatch

    Public Sub New(ByRef form As NormalForm)

        InitializeComponent()

        normForm = form
    End Sub
    ''' <summary>
    ''' Shared cancel path: disables both timers first so no further tick runs during shutdown,
    ''' closes the training process if one was created, tells the owning form via
    ''' "activeLearnCansel" (its result is ignored), then closes with DialogResult Cancel.
    ''' </summary>
    Private Sub CanselCose()
        FXTimer.Enabled = False
        LearningTimer.Enabled = False
        If ALProc IsNot Nothing Then
            ALProc.Close()
        End If

        Dim dmy As Double
        normForm.GetUnitData("activeLearnCansel", dmy)

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Success path; the Cancel button is disabled so it cannot fire while finishing. A return of
    ''' -11 from "activeLearnFinish" shows the localised bad-temp-data text and any other nonzero
    ''' value a generic message, but the dialog still closes with OK in every case.
    ''' </summary>
    Private Sub OKClose()
        FXTimer.Enabled = False
        LearningTimer.Enabled = False
        btnCansel.Enabled = False

        Dim prm As Double
        Dim ret As Integer = normForm.GetUnitData("activeLearnFinish", prm)
        If ret = -11 Then
            MsgBox(normForm.GetText("BadTempDataMessage"))
        ElseIf ret <> 0 Then
            MsgBox("error: activeLearnFinish")
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub LearnProcForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' ALProc must be decided before setMessage, which picks a different attention text when it
        ' exists.
        If normForm.UnitDataN("startLearnProcFrmmUI") <> 0 Then
            ALProc = New ActiveLearnProc()
        End If

        'メッセージセット
        setMessage()

        Dim prm As Double
        ' Initialisation codes: -10 bad image, -11 bad temp directory, otherwise the owning form's
        ' file-write flag decides between the file-write text and a generic one; any failure
        ' cancels before a timer starts.
        Dim ret As Integer = normForm.GetUnitData("activeLearnInit", prm)
        If ret <> 0 Then
            If ret = -10 Then
                MsgBox(normForm.GetText("BadImageMessage"))
            ElseIf ret = -11 Then
                MsgBox(normForm.GetText("BadTempDirPathMessage"))
            Else
                If normForm.UnitDataN("checkFileWriteError") <> 0 Then
                    MsgBox(normForm.GetText("FileWriteError"))
                Else
                    MsgBox("error: activeLearnInit")
                End If
            End If
            CanselCose()
            Return
        End If

        ' The bar's range is the total number of NG plus OK images, e.g. 30 NG and 70 OK give
        ' 0..100.
        ProgressBarExtraction.Maximum = CInt(normForm.UnitDataN("NGDataCnt") + normForm.UnitDataN("OKDataCnt"))

        ' OK stays disabled until training reports status 1.
        btnOK.Enabled = False

        'フィーチャー抽出
        FXTimer.Enabled = True
        lblFeatureExtraction.ForeColor = Drawing.Color.Red
        sw.Start()
        ' Draws the history graph in mode 0 with no process, before any iteration data exists.
        Graph.DrawHistory(PictureBox1, normForm, 0, Nothing)
    End Sub
    ''' <summary>
    ''' Each tick asks for the next image path; an empty path or nonzero return does nothing this
    ''' tick, so the timer simply tries again. A non-empty path is measured with TestMeasure, then
    ''' the write flag, count, JG result and per-tick increment are checked in turn, any failure
    ''' cancelling.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FXTimer.Tick
        Try
            Dim imagefilepath As String = ""
            If normForm.GetUnitData("activeLearnExtractionFilepath", imagefilepath) = 0 And imagefilepath.Length > 0 Then
                ' Holds 101 elements, indices 0 to 100, for TestMeasure to fill.
                Dim ngok(100) As Integer
                If FZ_PanDAForm.FZ_PanDAForm.TestMeasure(imagefilepath, 1, ngok) <> 0 Then
                    FXTimer.Enabled = False
                    ' A JG value of -12 after a failed measure is reported as running out of
                    ' memory.
                    If normForm.UnitDataN("JG") = -12 Then
                        MsgBox(normForm.GetText("RunOutOfMemory"))
                    Else
                        MsgBox("error: TestMeasure")
                    End If
                    CanselCose()
                    Return
                End If
                If normForm.UnitDataN("checkFileWriteError") <> 0 Then
                    FXTimer.Enabled = False
                    MsgBox(normForm.GetText("FileWriteError"))
                    CanselCose()
                    Return
                End If

                Dim extractionCount As Double
                If normForm.GetUnitData("activeLearnExtractionCnt", extractionCount) <> 0 Then
                    FXTimer.Enabled = False
                    MsgBox("error: activeLearnExtractionCnt")
                    CanselCose()
                    Return
                End If

                ' Once a count is available, JG must be 1; any other value stops extraction, with
                ' -10 reported as a bad image and the rest as a skipped measure.
                If extractionCount >= 0 And normForm.UnitDataN("JG") <> 1 Then
                    FXTimer.Enabled = False
                    If normForm.UnitDataN("JG") = -10 Then
                        MsgBox(normForm.GetText("BadImageMessage"))
                    Else
                        MsgBox(normForm.GetText("MeasureProcSkipped"))
                    End If

                    CanselCose()
                    Return
                End If

                ' If extractionCount falls outside Minimum..Maximum, the assignment throws, and the Catch below
                ' turns that into a cancel.
                ProgressBarExtraction.Value = CInt(extractionCount)
                ' For example, a count of 42 with Maximum 100 shows "42/100 images".
                TextBoxMessage.Text = extractionCount.ToString & "/" & ProgressBarExtraction.Maximum.ToString() & " images"

                Dim inc As Double
                If normForm.GetUnitData("activeLearnExtractionIncriment", inc) <> 0 Then
                    FXTimer.Enabled = False
                    MsgBox("error: activeLearnExtractionIncriment")
                    CanselCose()
                    Return
                End If

                ' An increment of zero marks extraction as complete: the bar is forced full, the
                ' extraction label turns black, and training is started on the owning form and
                ' then, if present, through ActiveLearnProc.
                If inc = 0 Then
                    ProgressBarExtraction.Value = CInt(normForm.UnitDataN("NGDataCnt") + normForm.UnitDataN("OKDataCnt"))
                    FXTimer.Enabled = False
                    lblFeatureExtraction.ForeColor = Drawing.Color.Black

                    '学習プロセス開始
                    Dim dmy As Double
                    If normForm.GetUnitData("activeLearnProcStart", dmy) <> 0 Then
                        FXTimer.Enabled = False
                        MsgBox("error: activeLearnProcStart")
                        CanselCose()
                        Return
                    End If

                    If ALProc IsNot Nothing Then
                        If ALProc.BeginTrainProcess() = False Then
                            FXTimer.Enabled = False
                            MsgBox("error: BeginTrainProcess")
                            CanselCose()
                            Return
                        End If
                    End If

                    TextBoxMessage.Text = "Please wait..."
                    ' Enabling LearningTimer here is what begins the second stage; Stop becomes
                    ' usable only from this point.
                    LearningTimer.Enabled = True
                    lblLearning.ForeColor = Drawing.Color.Red
                    btnStop.Enabled = True
                    ' Stopwatch.Start resumes rather than resets, so timer(1) gets the extraction
                    ' time and the clock keeps running for training; e.g. 4000 ms here and 10000
                    ' ms at finish give timer(2) = 6000.
                    sw.Stop()
                    normForm.timer(1) = sw.ElapsedMilliseconds
                    sw.Start()


                End If
            End If
        Catch ex As Exception
            FXTimer.Enabled = False
            MsgBox(ex.ToString & " " & ex.Message)
            CanselCose()
        End Try
    End Sub
    ''' <summary>
    ''' Polls training once per tick. Status 0 means running, 1 finished, -1 failed; any other value
    ''' is only shown in a message box, and since the timer stays enabled it is polled again next
    ''' tick.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LearningTimer.Tick
        Dim NewLine As String = vbCrLf
        Try

            '進捗表示
            Dim status As Double
            Dim iteration As Integer                           '現在学習中の繰り返し数
            Dim phase As Integer                          '現在学習中の実行フェーズ
            Dim testProgressRatio As Single               'テスト進行度
            Dim trainProgressRatio As Single              '学習進行度
            Dim progress As ActiveLearnProc.ACTIVE_LEARN_PROGRESS

            ' With ActiveLearnProc, one progress structure supplies all five values and a failed
            ' read cancels without a message; otherwise each value is read from a separate
            ' unit-data key.
            If ALProc IsNot Nothing Then
                If ALProc.getActiveLearnProgress(progress) = False Then
                    LearningTimer.Enabled = False
                    CanselCose()
                    Return
                End If

                status = progress.status
                iteration = progress.iteration
                phase = progress.phase
                testProgressRatio = progress.testProgressRatio
                trainProgressRatio = progress.trainProgressRatio

            Else

                If normForm.GetUnitData("activeLearnProcCheck", status) <> 0 Then
                    LearningTimer.Enabled = False
                    MsgBox("error: activeLearnProcCheck")
                    CanselCose()
                    Return
                End If

                iteration = CInt(normForm.UnitDataN("activeLearnProcIteration"))
                phase = CInt(normForm.UnitDataN("activeLearnProcPhase"))
                testProgressRatio = CSng(normForm.UnitDataN("activeLearnTestProgress"))
                trainProgressRatio = CSng(normForm.UnitDataN("activeLearnTrainProgress"))
            End If


            If status = 0 Then

                ' A negative phase or iteration leaves the status text unchanged. Phase below 3
                ' uses the first message, exactly 3 the second, above 3 the third.
                If phase >= 0 And iteration >= 0 Then

                    If phase < 3 Then
                        TextTrainStatus.Text = normForm.GetText("IterationMessage1") & iteration.ToString
                    Else
                        If phase = 3 Then
                            TextTrainStatus.Text = normForm.GetText("IterationMessage2") & iteration.ToString
                        Else
                            TextTrainStatus.Text = normForm.GetText("IterationMessage3") & iteration.ToString
                        End If
                    End If
                End If

                ' Ratios are scaled to percent and written only if inside the bar range, so
                ' out-of-range values are skipped instead of throwing; e.g. 0.37 gives 37, while
                ' 1.2 gives 120 and is ignored when Maximum is 100.
                Dim testProg As Integer = CInt(100 * testProgressRatio)
                If testProg >= ProgressBarTestProgress.Minimum And testProg <= ProgressBarTestProgress.Maximum Then
                    ProgressBarTestProgress.Value = testProg
                End If

                Dim trainProg As Integer = CInt(100 * trainProgressRatio)
                If trainProg >= ProgressBarTrainProgress.Minimum And trainProg <= ProgressBarTrainProgress.Maximum Then
                    ProgressBarTrainProgress.Value = trainProg
                End If

                ' Message text and graph are redrawn only when the iteration number changes, not
                ' on every tick.
                If iteration <> beforeiteration Then

                    If ALProc IsNot Nothing Then
                        TextBoxMessage.Text = ALProc.createMessage(normForm)


                    Else
                        ' The unit-data message uses "|" as a line separator, turned into CRLF
                        ' here.
                        TextBoxMessage.Text = normForm.UnitDataS("activeLearnMessage").Replace("|", NewLine)
                    End If

                    ' Graph mode follows the same phase split as the status text: 0 below 3, 1 at
                    ' 3, 2 above.
                    If phase < 3 Then
                        Graph.DrawHistory(PictureBox1, normForm, 0, ALProc)
                    ElseIf phase < 4 Then
                        Graph.DrawHistory(PictureBox1, normForm, 1, ALProc)
                    Else
                        Graph.DrawHistory(PictureBox1, normForm, 2, ALProc)
                    End If

                    beforeiteration = iteration
                End If

            ElseIf status = 1 Then

                ' The timer is disabled first so this finish block runs once; test progress is
                ' forced to 100 and OK is enabled.
                LearningTimer.Enabled = False
                ProgressBarTestProgress.Value = 100
                btnOK.Enabled = True
                lblFeatureExtraction.ForeColor = Drawing.Color.Black
                lblLearning.ForeColor = Drawing.Color.Black
                TextTrainStatus.Text = normForm.GetText("IterationMessage4")
                btnStop.Enabled = False
                sw.Stop()
                ' Total elapsed time minus the extraction time stored earlier gives the training
                ' time.
                normForm.timer(2) = sw.ElapsedMilliseconds - normForm.timer(1)

                ' Optional timing breakdown, each millisecond figure divided by 1000, e.g. 4000
                ' shows as 4[sec]; the load line adds RemoteLoader's download and upload times.
                If normForm.UnitDataN("showHiddenParam") <> 0 Then
                    TextBoxMessage.Text = TextBoxMessage.Text & NewLine
                    TextBoxMessage.Text = TextBoxMessage.Text & "check annot    :" & (normForm.timer(0) / 1000).ToString & "[sec]  " & NewLine
                    TextBoxMessage.Text = TextBoxMessage.Text & "extract feature:" & (normForm.timer(1) / 1000).ToString & "[sec]  " & NewLine
                    TextBoxMessage.Text = TextBoxMessage.Text & "load files     :" & ((RemoteLoader.dltime + RemoteLoader.ultime) / 1000).ToString & "[sec]  " & NewLine
                    TextBoxMessage.Text = TextBoxMessage.Text & "training       :" & (normForm.timer(2) / 1000).ToString & "[sec]  " & NewLine
                End If

                learningFinishMessage.Visible = True
                ' Refresh paints the notice at once, since OKClose runs immediately after on the
                ' same thread.
                learningFinishMessage.Refresh()

                ' The dialog closes here without waiting for the user to press OK.
                OKClose()

            Else
                'エラー終了
                If status = -1 Then
                    LearningTimer.Enabled = False

                    Dim errStatus As Double
                    If ALProc IsNot Nothing Then
                        Dim errorProgress As ActiveLearnProc.ACTIVE_LEARN_PROGRESS
                        ' The return value is not checked; errStatus is taken from errorProgress
                        ' regardless.
                        ALProc.getActiveLearnProgress(errorProgress)
                        errStatus = errorProgress.error_status

                    Else
                        normForm.GetUnitData("activeLearnProcErrorStatus", errStatus)
                    End If


                    ' Error codes: 1 out of memory, 2 file write, 3 feature extraction, anything
                    ' else a generic message.
                    If errStatus = 1 Then
                        MsgBox(normForm.GetText("RunOutOfMemory"))
                    ElseIf errStatus = 2 Then
                        MsgBox(normForm.GetText("FileWriteError"))
                    ElseIf errStatus = 3 Then
                        MsgBox(normForm.GetText("FeatureExtractError"))
                    Else
                        MsgBox("error xxx")
                    End If
                    CanselCose()

                Else
                    MsgBox(status.ToString)
                End If
            End If

        Catch ex As Exception
            LearningTimer.Enabled = False
            MsgBox(ex.ToString & " " & ex.Message)
            CanselCose()
        End Try
    End Sub

    Private Sub ButtonCansel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCansel.Click
        CanselCose()
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        OKClose()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        ' A stop request is sent only while training is being polled; the red colour marks that it
        ' was sent, and the dialog keeps polling until a status ends it.
        If LearningTimer.Enabled = True Then
            Dim dmy As Double
            normForm.GetUnitData("activeLearnStopItteration", dmy)
            btnStop.BackColor = Drawing.Color.Red
        End If
    End Sub

    '言語を設定する
    Private Sub setMessage()

        ' Localised texts come from the owning form; the attention text is replaced by its second
        ' variant when ActiveLearnProc is in use.
        Me.Text = normForm.GetText("LearnProcForm")
        lblFeatureExtraction.Text = normForm.GetText("lblFeatureExtraction")
        lblLearning.Text = normForm.GetText("lblLearning")
        lblStatus.Text = normForm.GetText("lblStatus")
        lblTraining.Text = normForm.GetText("lblTraining")
        lblTesting.Text = normForm.GetText("lblTesting")
        btnStop.Text = normForm.GetText("btnStop")
        btnOK.Text = normForm.GetText("OK")
        btnCansel.Text = normForm.GetText("Cancel")
        txtLearnMessage.Text = normForm.GetText("learningAttention")

        If ALProc IsNot Nothing Then
            txtLearnMessage.Text = normForm.GetText("learningAttention2")
        End If
        txtLearnMessage.ForeColor = Drawing.Color.Red
        learningFinishMessage.Text = normForm.GetText("resultSettingMessage")
    End Sub

    Private Sub LearnProcForm_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing by any route also closes the training process, so on the cancel path Close is
        ' reached both from CanselCose and here.
        If ALProc IsNot Nothing Then
            ALProc.Close()
        End If
    End Sub
End Class
