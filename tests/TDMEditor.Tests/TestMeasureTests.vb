Imports TDM_Editor

Public Class TestMeasureTests
    <Fact>
    Public Sub MeasuringAnImageFileShowsEachUnitsJudgeInTheFlow()
        ' Images go to a fixed temp subfolder; CreateDirectory does nothing if the folder already
        ' exists.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "tdm-images")
        Directory.CreateDirectory(dir)
        Dim file As String = Path.Combine(dir, "work1.bmp")
        ' A blank 64×48 bitmap is enough, because the test checks only that every unit gets a
        ' judge, not what the judge is.
        Using bmp As New Drawing.Bitmap(64, 48)
            bmp.Save(file, Drawing.Imaging.ImageFormat.Bmp)
        End Using

        Dim model As New Model()
        Dim main As New MainFormPresenter(model, Program.Mode.Normal, Nothing)
        ' Selecting a file switches the measure mode to File and makes the path the current image,
        ' as the next two asserts check.
        main.TestMeasure.SelectImageFile(file)
        Assert.Equal(MeasureManager.MeasureType.File, main.TestMeasure.MeasureMode)
        Assert.Equal(file, main.TestMeasure.CurrentImage)
        main.TestMeasure.Measure()

        Dim result As TestMeasureResult = model.MeasureResult
        Assert.NotNull(result)
        ' With a scene of zero units the loop is skipped and only the line-count check below still
        ' applies.
        For unitNo As Integer = 0 To model.GetUnitCount() - 1
            Assert.True(result.ContainsUnit(unitNo))
            Dim judge As Integer = FZ_FormBase.FZ_FormBase.GetUnitJudge(unitNo)
            Assert.Equal(judge, main.GetUnitJudge(unitNo))
            ' Each unit's sub text is the judge text followed by two spaces, so the presenter's
            ' judge and the host's judge must agree.
            Assert.StartsWith(TestMeasurePresenter.JudgeText(judge) & "  ", main.GetUnitSubText(unitNo))
        Next
        ' The total line, then a name line and a judge line a unit.
        Assert.Equal(1 + 2 * model.GetUnitCount(), main.TestMeasure.ResultText.Count)
        ' The presenter and its view are closed at the end so that nothing is left over for the
        ' next test.
        main.CanClose()
        main.View.Dispose()
    End Sub

    <Fact>
    Public Sub ALoggedImagePickedInTheSelectDialogIsMeasuredAndNextStepsThroughTheLog()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "tdm-images")
        Directory.CreateDirectory(dir)
        Dim model As New Model()
        Dim main As New MainFormPresenter(model, Program.Mode.Normal, Nothing)
        ' Image logging is switched on so that each file measured below adds an entry to the image
        ' log; the Finally block switches it off again.
        FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLogging", "1")
        Try
            For n As Integer = 1 To 3
                Dim file As String = Path.Combine(dir, "log" & n & ".bmp")
                ' The widths 8, 16 and 24 make the three logged images differ.
                Using bmp As New Drawing.Bitmap(8 * n, 8)
                    bmp.Save(file, Drawing.Imaging.ImageFormat.Bmp)
                End Using
                main.TestMeasure.SelectImageFile(file)
                main.TestMeasure.Measure()
            Next
            ' The log count is taken before the dialog, so the check after the re-measurement can
            ' show that no entry was added.
            Dim logged As Integer = FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.Count)

            ' Registered before ShowSelectForm so it acts on the select dialog once it opens; OK
            ' is clicked through the protected OnClick by reflection.
            OnDialog(Of FZ_PanDASupport.SelectImageForm)(Sub(d)
                                                              Find(Of RadioButton)(d, "rdoLogging").Checked = True
                                                              ' Index 1 of the logging list is the entry the
                                                              ' following assertion expects to see as Logged image
                                                              ' No.1.
                                                              Find(Of ComboBox)(d, "cmbLoggingNo").SelectedIndex = 1
                                                              GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Find(Of Control)(d, "btnOK"), New Object() {EventArgs.Empty})
                                                          End Sub)
            main.TestMeasure.ShowSelectForm()
            Assert.Equal("Logged image No.1", main.TestMeasure.CurrentImage)
            main.TestMeasure.Measure()
            Assert.True(model.MeasureResult.ContainsUnit(0))
            ' The logged image is measured again, not logged again.
            Assert.Equal(logged, FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.Count))
            ' Next steps through the log to the following entry, No.2, instead of back to a file.
            main.TestMeasure.Next()
            Assert.Equal("Logged image No.2", main.TestMeasure.CurrentImage)
        Finally
            ' Runs even when an assertion fails, so logging never stays on for other tests.
            FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLogging", "0")
            main.CanClose()
            main.View.Dispose()
        End Try
    End Sub
End Class
