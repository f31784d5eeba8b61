Imports TDM_Editor

Public Class TestMeasureTests
    <Fact>
    Public Sub MeasuringAnImageFileShowsEachUnitsJudgeInTheFlow()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "tdm-images")
        Directory.CreateDirectory(dir)
        Dim file As String = Path.Combine(dir, "work1.bmp")
        Using bmp As New Drawing.Bitmap(64, 48)
            bmp.Save(file, Drawing.Imaging.ImageFormat.Bmp)
        End Using

        Dim model As New Model()
        Dim main As New MainFormPresenter(model, Program.Mode.Normal, Nothing)
        main.TestMeasure.SelectImageFile(file)
        Assert.Equal(MeasureManager.MeasureType.File, main.TestMeasure.MeasureMode)
        Assert.Equal(file, main.TestMeasure.CurrentImage)
        main.TestMeasure.Measure()

        Dim result As TestMeasureResult = model.MeasureResult
        Assert.NotNull(result)
        For unitNo As Integer = 0 To model.GetUnitCount() - 1
            Assert.True(result.ContainsUnit(unitNo))
            Dim judge As Integer = FZ_FormBase.FZ_FormBase.GetUnitJudge(unitNo)
            Assert.Equal(judge, main.GetUnitJudge(unitNo))
            Assert.StartsWith(TestMeasurePresenter.JudgeText(judge) & "  ", main.GetUnitSubText(unitNo))
        Next
        ' The total line, then a name line and a judge line a unit.
        Assert.Equal(1 + 2 * model.GetUnitCount(), main.TestMeasure.ResultText.Count)
        main.CanClose()
        main.View.Dispose()
    End Sub
End Class
