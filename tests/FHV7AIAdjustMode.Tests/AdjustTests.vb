Imports FHV7AI_Common
Imports Base = FZ_FormBase.FZ_FormBase
Imports PanDA = FZ_PanDAForm.FZ_PanDAForm

''' <summary>The adjust program (005) with the wizard of the current job (003, 004).</summary>
Public Class AdjustTests

    <Fact>
    Public Sub ShowsTheJobAndTheWizardOfItsProgramWithTheStepsGuidance()
        For Each job As Integer In {1, 2}
            InNewDataRoot(job,
                Sub(root)
                    Dim form As Form = OpenAdjust()
                    Try
                        Dim header As CommonHeader = FindAll(Of CommonHeader)(form)(0)
                        Dim wizard As UserControlCommon = FindAll(Of UserControlCommon)(Find(Of Panel)(form, "pnlMain"))(0)
                        If job = 1 Then
                            Assert.Equal("1.AI inspection", header.Job)
                            Assert.IsType(Of FHV7AI_Adjust_AiDnnInspectLite.MainControl)(wizard)
                        Else
                            Assert.Equal("2.AI classification", header.Job)
                            Assert.IsType(Of FHV7AI_Adjust_DnnClassify.MainControl)(wizard)
                        End If
                        Assert.StartsWith("The state of the adjustment of this job.", header.GuideText)
                        GoToStep(form, 1)
                        Assert.StartsWith("Choose the brightness level", header.GuideText)
                    Finally
                        form.Close()
                    End Try
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub BrightnessLevelSetsTheSceneAndTheCameraFromTheTablesAndMeasures()
        InNewDataRoot(1,
            Sub(root)
                Dim form As Form = OpenAdjust()
                Try
                    GoToStep(form, 1)
                    Dim levels As List(Of NButton) = FindAll(Of NButton)(FindAll(Of SelectBrightness)(form)(0))
                    Click(levels(5))
                    Dim value As String = ""
                    Base.GetSceneData("BRIGHTLEVEL&&", value)
                    Assert.Equal("5", value)
                    Base.GetUnitData(0, "gain0", value)
                    Assert.Equal("3.5", value)
                    Base.GetUnitData(0, "exposureTime0", value)
                    Assert.Equal("3200", value)
                    Base.GetSceneData("TOTAL_COUNT&", value)
                    Assert.Equal("1", value)
                    Assert.EndsWith("3200 μsec", Find(Of Control)(form, "lblExposureTime").Text)
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub
    <Fact>
    Public Sub MasterImageComesFromTheLastTestImageWithTheRegionAndIsDeletedOnConfirmation()
        InNewDataRoot(1,
            Sub(root)
                Dim live As String = Path.Combine(root, "RAMDisk", "live.bmp")
                WriteImage(live, 128)
                ' the test-measure tool names the image it measured last
                Base.SetGlobalData("FHV7AI_RemeasurePath", live)
                Dim form As Form = OpenAdjust()
                Try
                    GoToStep(form, 2)
                    Click(Find(Of Control)(form, "btnRegisterStandardImage"))
                    Dim master As String = Path.Combine(root, "IMAGES", "1", "STANDARD", "live.bmp")
                    Assert.True(File.Exists(master))
                    Assert.True(Find(Of Control)(form, "btnDeleteMasterImage").Visible)

                    Click(Find(Of Control)(form, "btnRectangle"))
                    GoToStep(form, 0)
                    Dim kind As Integer
                    Dim region As Integer() = New Integer(0) {}
                    Base.GetUnitFigure(3, 0, kind, region)
                    Assert.True(region.Length > 1)

                    GoToStep(form, 2)
                    OnDialog(Of NDialog)(Sub(d) Click(d.btnOK))
                    Click(Find(Of Control)(form, "btnDeleteMasterImage"))
                    Assert.False(File.Exists(master))
                    Assert.True(Find(Of Control)(form, "btnRegisterStandardImage").Visible)
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub
End Class
