Imports FHV7AI_Common
Imports Base = FZ_FormBase.FZ_FormBase
Imports PanDA = FZ_PanDAForm.FZ_PanDAForm

''' <summary>The adjust program (005) with the wizard of the current job (003, 004).</summary>
Public Class AdjustTests

    ''' <summary>
    ''' Runs the same checks for job 2 and job 3, each in a new, empty data root. The header text
    ''' and the wizard type chosen for one job therefore cannot carry over into the other pass.
    ''' </summary>
    <Fact>
    Public Sub ShowsTheJobAndTheWizardOfItsProgramWithTheStepsGuidance()
        For Each job As Integer In {2, 3}
            InNewDataRoot(job,
                Sub(root)
                    Dim form As Form = OpenAdjust()
                    Try
                        ' The header is the first CommonHeader found depth-first in the form's
                        ' control tree. The wizard is the first UserControlCommon under the panel
                        ' named pnlMain.
                        Dim header As CommonHeader = FindAll(Of CommonHeader)(form)(0)
                        Dim wizard As UserControlCommon = FindAll(Of UserControlCommon)(Find(Of Panel)(form, "pnlMain"))(0)
                        ' Job 2 must show the inspection wizard and job 3 the classification
                        ' wizard. Swapping the two makes both passes fail.
                        If job = 2 Then
                            Assert.Equal("2.AI inspection", header.Job)
                            Assert.IsType(Of FHV7AI_Adjust_AiDnnInspectLite.MainControl)(wizard)
                        Else
                            Assert.Equal("3.AI classification", header.Job)
                            Assert.IsType(Of FHV7AI_Adjust_DnnClassify.MainControl)(wizard)
                        End If
                        ' On opening, the guidance is the text for the first step, index 0. Going
                        ' to step 1 must replace it, which shows that the header follows the
                        ' wizard's step changes rather than keeping the text it started with.
                        Assert.StartsWith("The state of the adjustment of this job.", header.GuideText)
                        GoToStep(form, 1)
                        Assert.StartsWith("Choose the brightness level", header.GuideText)
                    Finally
                        ' Closing in Finally means a failed assertion does not leave the window
                        ' open when InNewDataRoot restores the variable and deletes the folder.
                        form.Close()
                    End Try
                End Sub)
        Next
    End Sub

    ''' <summary>On a scene group that is no job (the factory job 0) the job switch comes first.</summary>
    <Fact>
    Public Sub OnASceneGroupThatIsNoJobTheJobSwitchOpensTheChosenJob()
        ' InNewDataRoot is given scene group 0, so the program starts on no job. OK is clicked
        ' without choosing an entry, and the window is expected to end up on job 2 with the
        ' inspection wizard.
        InNewDataRoot(0,
            Sub(root)
                ' The answer is registered before OpenAdjust because the job switch comes up while
                ' the window is opening. The assertions below only hold if it has been answered by
                ' the time OpenAdjust returns.
                OnDialog(Of NDialog)(Sub(d) Click(d.btnOK))
                Dim form As Form = OpenAdjust()
                Try
                    Assert.Equal("2.AI inspection", FindAll(Of CommonHeader)(form)(0).Job)
                    Assert.IsType(Of FHV7AI_Adjust_AiDnnInspectLite.MainControl)(FindAll(Of UserControlCommon)(Find(Of Panel)(form, "pnlMain"))(0))
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub BrightnessLevelSetsTheSceneAndTheCameraFromTheTablesAndMeasures()
        InNewDataRoot(2,
            Sub(root)
                Dim form As Form = OpenAdjust()
                Try
                    GoToStep(form, 1)
                    ' The buttons are collected in control-tree order, so levels(5) is the sixth
                    ' NButton inside SelectBrightness. The expected scene value "5" relies on that
                    ' order counting the levels from 0.
                    Dim levels As List(Of NButton) = FindAll(Of NButton)(FindAll(Of SelectBrightness)(form)(0))
                    Click(levels(5))
                    ' The same variable is reused for every read, so each Get call must overwrite
                    ' it for the next assertion to be meaningful.
                    Dim value As String = ""
                    Base.GetSceneData("BRIGHTLEVEL&&", value)
                    Assert.Equal("5", value)
                    ' For level 5, unit 0 is expected to hold gain0 3.5 and exposureTime0 3200,
                    ' the values the level buttons take from their tables.
                    Base.GetUnitData(0, "gain0", value)
                    Assert.Equal("3.5", value)
                    Base.GetUnitData(0, "exposureTime0", value)
                    Assert.Equal("3200", value)
                    ' A TOTAL_COUNT& of 1 in a new data root shows that choosing the level also
                    ' ran exactly one measurement.
                    Base.GetSceneData("TOTAL_COUNT&", value)
                    Assert.Equal("1", value)
                    ' The on-screen exposure must agree with the unit data read above, shown in
                    ' μsec.
                    Assert.EndsWith("3200 μsec", Find(Of Control)(form, "lblExposureTime").Text)
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub
    ''' <summary>
    ''' Three paths run in order on step 2: register from the last test image, delete after
    ''' confirmation, then register from a file. Each later part needs the state the previous one
    ''' left behind.
    ''' </summary>
    <Fact>
    Public Sub MasterImageComesFromTheLastTestImageOrAFileWithTheRegionAndIsDeletedOnConfirmation()
        InNewDataRoot(2,
            Sub(root)
                Dim live As String = Path.Combine(root, "RAMDisk", "live.bmp")
                WriteImage(live, 128)
                ' the test-measure tool names the image it measured last
                Base.SetGlobalData("FHV7AI_RemeasurePath", live)
                Dim form As Form = OpenAdjust()
                Try
                    GoToStep(form, 2)
                    ' The registered copy keeps the source file name and is stored under IMAGES,
                    ' then the job number, then STANDARD, which here gives
                    ' IMAGES/2/STANDARD/live.bmp.
                    Click(Find(Of Control)(form, "btnRegisterStandardImage"))
                    Dim master As String = Path.Combine(root, "IMAGES", "2", "STANDARD", "live.bmp")
                    Assert.True(File.Exists(master))
                    ' The step shows the delete button only while a master exists. After the
                    ' delete, the register button takes its place again.
                    Assert.True(Find(Of Control)(form, "btnDeleteMasterImage").Visible)

                    ' After picking the rectangle, the test leaves the step and reads figure 0 of
                    ' unit 3. That checks the region was stored in the unit data and not only
                    ' shown on screen.
                    Click(Find(Of Control)(form, "btnRectangle"))
                    GoToStep(form, 0)
                    Dim kind As Integer
                    ' The array starts with one element, so a length above 1 afterwards proves
                    ' that GetUnitFigure replaced it with the stored figure.
                    Dim region As Integer() = New Integer(0) {}
                    Base.GetUnitFigure(3, 0, kind, region)
                    Assert.True(region.Length > 1)

                    GoToStep(form, 2)
                    ' Registered before the delete click because the delete asks for confirmation.
                    ' The file check after the click depends on that prompt having been answered
                    ' with OK.
                    OnDialog(Of NDialog)(Sub(d) Click(d.btnOK))
                    Click(Find(Of Control)(form, "btnDeleteMasterImage"))
                    Assert.False(File.Exists(master))
                    Assert.True(Find(Of Control)(form, "btnRegisterStandardImage").Visible)

                    ' or from an image file
                    OnDialog(Of FZ_CustomControl.FileExplorer)(
                        Sub(d)
                            ' The explorer is answered with the same RAMDisk image and kind 0.
                            ' Registering from the file therefore yields the same master path that
                            ' was just deleted, and the File.Exists check below tests it again.
                            d.SelectedFolder = Path.GetDirectoryName(live)
                            d.SelectedFile = "live.bmp"
                            d.SelectedFileKind = 0
                            d.DialogResult = DialogResult.OK
                        End Sub)
                    Click(Find(Of Control)(form, "btnRegisterImageFile"))
                    Assert.True(File.Exists(master))
                    Assert.True(Find(Of Control)(form, "btnDeleteMasterImage").Visible)
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub
    ''' <summary>Selects image n of a gallery as a click on its thumbnail does.</summary>
    Private Shared Sub SelectThumbnail(ByVal gallery As ThumbnailGallery, ByVal n As Integer)
        ' Setting Selected on the gallery's first ListView item raises the ListView's selection
        ' events, just as a click does. DoEvents then processes pending messages so the gallery
        ' has updated before the caller presses a move, undo or delete button.
        FindAll(Of ListView)(gallery)(0).Items(n).Selected = True
        Application.DoEvents()
    End Sub

    Private Shared Sub Mouse(ByVal ctrl As Control, ByVal handler As String, ByVal x As Integer, ByVal y As Integer)
        ' Calls the protected mouse method of Control named by handler through reflection, with a
        ' left-button event at (x, y). This lets the mask editor receive a drag without a real
        ' pointer, in the same way Click in Ui raises OnClick.
        GetType(Control).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctrl, New Object() {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    ''' <summary>
    ''' a.ifz and b.ifz start uncategorised. a goes to OK; b goes to NG with a mask drawn in the
    ''' editor and is then undone back to TRAIN.
    ''' </summary>
    <Fact>
    Public Sub TrainingImagesMoveBetweenTheGalleriesWithTheMaskOfAnNGImageAndBack()
        InNewDataRoot(2,
            Sub(root)
                Dim train As String = Path.Combine(root, "IMAGES", "2", "TRAIN")
                WriteImage(Path.Combine(train, "a.ifz"), 100)
                WriteImage(Path.Combine(train, "b.ifz"), 200)
                Dim form As Form = OpenAdjust()
                Try
                    GoToStep(form, 4)
                    Dim uncategorised As ThumbnailGallery = Find(Of ThumbnailGallery)(form, "tnUncategorised")
                    Assert.Equal(2, uncategorised.PathImages.Length)
                    ' The first thumbnail is a.ifz, as the OK check below confirms. Once a has
                    ' moved, b.ifz is the only item left, so index 0 is used again for the NG
                    ' move.
                    SelectThumbnail(uncategorised, 0)
                    Click(Find(Of Control)(form, "btnMoveToOK"))
                    ' an image moved to NG opens the mask editor: a stroke marks its defect
                    OnDialog(Of NDialog)(
                        Sub(d)
                            ' The drawing surface is the first SetupImageWindow inside the
                            ' dialog's first DrawAnnotationMask. A press at (20, 20), a move to
                            ' (30, 25) and a release there make one stroke before the editor is
                            ' closed.
                            Dim window As Control = FindAll(Of FZ_CustomControl.SetupImageWindow)(FindAll(Of FHV7AI_Adjust_AiDnnInspectLite.DrawAnnotationMask)(d)(0))(0)
                            Mouse(window, "OnMouseDown", 20, 20)
                            Mouse(window, "OnMouseMove", 30, 25)
                            Mouse(window, "OnMouseUp", 30, 25)
                            Click(d.btnClose)
                        End Sub)
                    SelectThumbnail(uncategorised, 0)
                    Click(Find(Of Control)(form, "btnMoveToNG"))
                    ' The mask is saved as NG/MASK with the image's base name and a .txt
                    ' extension, so b.ifz gets b.txt.
                    Assert.True(File.Exists(Path.Combine(train, "NG", "MASK", "b.txt")))
                    Assert.True(File.Exists(Path.Combine(train, "OK", "a.ifz")))
                    Assert.True(File.Exists(Path.Combine(train, "NG", "b.ifz")))
                    Assert.Empty(uncategorised.PathImages)

                    ' Undo in the NG gallery must move b.ifz back into TRAIN itself, out of NG,
                    ' and list it as uncategorised again.
                    SelectThumbnail(Find(Of ThumbnailGallery)(form, "tnImageNG"), 0)
                    Click(Find(Of Control)(form, "btnUndoImageNG"))
                    Assert.True(File.Exists(Path.Combine(train, "b.ifz")))
                    Assert.False(File.Exists(Path.Combine(train, "NG", "b.ifz")))
                    Assert.Equal(1, uncategorised.PathImages.Length)
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub

    ''' <summary>A file the training step's upload offers is listed again when the program starts anew.</summary>
    <Fact>
    Public Sub UploadedTrainingImagesAreListedAfterARestart()
        InNewDataRoot(2,
            Sub(root)
                ' Two files are placed in RAMDisk. Which one gets uploaded depends on the
                ' explorer's list order, since the answer takes its last entry.
                WriteImage(Path.Combine(root, "RAMDisk", "a.ifz"), 90)
                WriteImage(Path.Combine(root, "RAMDisk", "b.png"), 90)
                Dim form As Form = OpenAdjust()
                Try
                    GoToStep(form, 4)
                    ' the last file the upload lists in the folder it opens on (RAMDisk)
                    OnDialog(Of FZ_CustomControl.FileExplorer)(
                        Sub(d)
                            Dim files As ListView = Find(Of ListView)(d, "listFile")
                            d.SelectedFolder = Path.Combine(root, "RAMDisk")
                            ' The answer reads the explorer's own file list, so it needs the
                            ' dialog to be built and filled when the handler runs.
                            d.SelectedFile = files.Items(files.Items.Count - 1).Text
                            d.SelectedFileIndex = -1
                            d.DialogResult = DialogResult.OK
                        End Sub)
                    Click(Find(Of Control)(form, "btnOpenTestMeasImage"))
                Finally
                    form.Close()
                End Try
                ' The data root outlives the first window, so the second window lists what the
                ' first one stored. Exactly one uncategorised image is expected: the single
                ' uploaded file.
                form = OpenAdjust()
                Try
                    GoToStep(form, 4)
                    Assert.Equal(1, Find(Of ThumbnailGallery)(form, "tnUncategorised").PathImages.Length)
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub TrainingLearnsFromTheSortedImagesAndShowsTheScores()
        InNewDataRoot(2,
            Sub(root)
                Dim train As String = Path.Combine(root, "IMAGES", "2", "TRAIN")
                For Each shade As Integer In {100, 104}
                    WriteImage(Path.Combine(train, "OK", "ok" & shade & ".ifz"), shade)
                Next
                For Each shade As Integer In {10, 250}
                    WriteImage(Path.Combine(train, "NG", "ng" & shade & ".ifz"), shade)
                    ' This runs on both passes. The second call has no effect, because
                    ' CreateDirectory leaves an existing folder as it is.
                    Directory.CreateDirectory(Path.Combine(train, "NG", "MASK"))
                    File.WriteAllText(Path.Combine(train, "NG", "MASK", "ng" & shade & ".txt"), "8,8,10,1" & vbLf)
                Next
                Dim form As Form = OpenAdjust()
                Try
                    ' the inspection region
                    GoToStep(form, 2)
                    ' Training refuses to run without an inspection region, as the test of the
                    ' region kinds shows, so the rectangle is chosen on step 2 before moving to
                    ' step 4.
                    Click(Find(Of Control)(form, "btnRectangle"))
                    GoToStep(form, 4)
                    Dim histogram As String = Nothing
                    Dim charts As Integer = 0
                    ' The result dialog's title and its number of ChartHistogram controls are
                    ' captured inside the handler. They are asserted after the click, which relies
                    ' on the handler running before btnTrainExec's click returns.
                    OnDialog(Of NDialog)(
                        Sub(d)
                            histogram = d.Text
                            charts = FindAll(Of FHV7AI_Adjust_AiDnnInspectLite.ChartHistogram)(d).Count
                            Click(d.btnClose)
                        End Sub)
                    Click(Find(Of Control)(form, "btnTrainExec"))
                    Assert.Equal("Training result", histogram)
                    Assert.Equal(1, charts)
                    Dim trained As String = ""
                    Base.GetUnitData(3, "IsTrained", trained)
                    Assert.Equal("1", trained)
                    ' an NG image scores above the good ones
                    Base.SetUnitData(3, "imageFileLabel", 0)
                    Base.SetUnitData(3, "imageFileN", 0)
                    Dim ngScore As Double
                    Base.GetUnitData(3, "imageFileNgScore", ngScore)
                    Assert.True(ngScore > 50)
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub
    <Fact>
    Public Sub MasterImageStepOffersTheRegionKindsAndTrainingWaitsForARegion()
        InNewDataRoot(2,
            Sub(root)
                Dim form As Form = OpenAdjust()
                Try
                    ' the unit's figure kinds show the rectangle and the ellipse; none is picked
                    GoToStep(form, 2)
                    Assert.True(Find(Of Control)(form, "btnRectangle").Visible)
                    Assert.True(Find(Of Control)(form, "btnCircle").Visible)
                    GoToStep(form, 4)
                    Dim message As String = Nothing
                    OnDialog(Of NDialog)(
                        Sub(d)
                            ' The message is the first NLabel in the dialog, read before the
                            ' dialog is closed.
                            message = FindAll(Of FHV7AI_Common.NLabel)(d)(0).Text
                            Click(d.btnClose)
                        End Sub)
                    Click(Find(Of Control)(form, "btnTrainExec"))
                    Assert.Equal("Set the inspection region first.", message)
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub
    <Fact>
    Public Sub TestMeasuresAnImageFileThenTheNextAndThePreviousOfItsFolder()
        InNewDataRoot(2,
            Sub(root)
                Dim folder As String = Path.Combine(root, "USBDisk")
                ' The three files have equal content, so the test checks only names and the
                ' measurement count, not results.
                For Each name As String In {"a", "b", "c"}
                    WriteImage(Path.Combine(folder, name & ".ifz"), 120)
                Next
                Dim form As Form = OpenAdjust()
                Try
                    GoToStep(form, 5)
                    OnDialog(Of FZ_CustomControl.FileExplorer)(
                        Sub(d)
                            d.SelectedFolder = folder
                            d.SelectedFile = "a.ifz"
                            d.SelectedFileKind = 0
                            d.DialogResult = DialogResult.OK
                        End Sub)
                    Click(Find(Of Control)(form, "btnMeasureFile"))
                    Dim fileName As Control = Find(Of Control)(form, "lblFileName")
                    Dim total As String = ""
                    ' The count is taken after the first file measurement, so the expected rise of
                    ' 2 covers exactly the next and previous steps.
                    Base.GetSceneData("TOTAL_COUNT&", total)
                    ' After the first measurement the label only has to end with the name. After
                    ' next and previous it must equal the bare file name.
                    Assert.EndsWith("a.ifz", fileName.Text)
                    Click(Find(Of Control)(form, "btnMeasureNext"))
                    Assert.Equal("b.ifz", fileName.Text)
                    Click(Find(Of Control)(form, "btnMeasurePrev"))
                    Assert.Equal("a.ifz", fileName.Text)
                    Dim after As String = ""
                    Base.GetSceneData("TOTAL_COUNT&", after)
                    Assert.Equal(CInt(total) + 2, CInt(after))
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub
    <Fact>
    Public Sub HeaderSwitchesTheJobToTheWizardOfTheOtherProgramAndSavesTheSettings()
        InNewDataRoot(2,
            Sub(root)
                ' a new controller's job list holds its two AI jobs (2 and 3)
                Dim form As Form = OpenAdjust()
                ' Filled inside the dialog handler and compared after the click, once the job list
                ' has been read.
                Dim listed As String() = Nothing
                Try
                    OnDialog(Of NDialog)(
                        Sub(d)
                            Dim jobs As ListView = Find(Of ListView)(d, "lvJobList")
                            listed = jobs.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
                            ' Item 1 is job 3, given the list order {"2", "3"} checked below.
                            jobs.Items(1).Selected = True
                            Click(d.btnOK)
                        End Sub)
                    Click(Find(Of Control)(form, "btnJobSwitch"))
                    Assert.Equal({"2", "3"}, listed)
                    ' The switch must change the controller's scene group as well as the header
                    ' text and the wizard type.
                    Assert.Equal(3, PanDA.GetSceneGroupNo())
                    Assert.Equal("3.AI classification", FindAll(Of CommonHeader)(form)(0).Job)
                    Assert.IsType(Of FHV7AI_Adjust_DnnClassify.MainControl)(FindAll(Of UserControlCommon)(Find(Of Panel)(form, "pnlMain"))(0))

                    ' The value is set directly and then saved. The check reads
                    ' path1/SceneModel.ini under the data root and expects the line
                    ' BRIGHTLEVEL&&=6.
                    Base.SetSceneData("BRIGHTLEVEL&&", "6")
                    Click(Find(Of Control)(form, "btnSave"))
                    Assert.Contains("BRIGHTLEVEL&&=6", File.ReadAllText(Path.Combine(root, "path1", "SceneModel.ini")))
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub
    <Fact>
    Public Sub ClassificationTrainingLabelsTheSortedImagesAndLearns()
        InNewDataRoot(3,
            Sub(root)
                Dim train As String = Path.Combine(root, "IMAGES", "3", "TRAIN")
                ' Unlike the inspection test, the NG images get no mask files here. The label file
                ' checked below is written by the training itself.
                For Each shade As Integer In {100, 104}
                    WriteImage(Path.Combine(train, "OK", "ok" & shade & ".ifz"), shade)
                Next
                For Each shade As Integer In {10, 250}
                    WriteImage(Path.Combine(train, "NG", "ng" & shade & ".ifz"), shade)
                Next
                Dim form As Form = OpenAdjust()
                Try
                    GoToStep(form, 2)
                    Click(Find(Of Control)(form, "btnRectangle"))
                    GoToStep(form, 4)
                    Dim histogram As String = Nothing
                    OnDialog(Of NDialog)(
                        Sub(d)
                            histogram = d.Text
                            Click(d.btnClose)
                        End Sub)
                    Click(Find(Of Control)(form, "btnTrainExec"))
                    Assert.Equal("Training result", histogram)
                    Dim trained As String = ""
                    Base.GetUnitData(3, "IsTrained", trained)
                    Assert.Equal("1", trained)
                    ' each image got its class label: 0 good, 1 NG
                    Assert.Equal("1", File.ReadAllText(Path.Combine(train, "LABELED", "MASK", "ng10.txt")).Trim())
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub
    <Fact>
    Public Sub DeletingAnImageOfTheOKGalleryRemovesItWithoutCopyingItBack()
        InNewDataRoot(2,
            Sub(root)
                ' The image starts in OK, so deleting it must neither leave it there nor return it
                ' to TRAIN or to the uncategorised gallery.
                Dim train As String = Path.Combine(root, "IMAGES", "2", "TRAIN")
                WriteImage(Path.Combine(train, "OK", "a.ifz"), 100)
                Dim form As Form = OpenAdjust()
                Try
                    GoToStep(form, 4)
                    SelectThumbnail(Find(Of ThumbnailGallery)(form, "tnImageOK"), 0)
                    ' OK answers the confirmation that the delete asks for.
                    OnDialog(Of NDialog)(Sub(d) Click(d.btnOK))
                    Click(Find(Of Control)(form, "btnDeleteImageOK"))
                    Assert.False(File.Exists(Path.Combine(train, "OK", "a.ifz")))
                    Assert.False(File.Exists(Path.Combine(train, "a.ifz")))
                    Assert.Empty(Find(Of ThumbnailGallery)(form, "tnUncategorised").PathImages)
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub
    <Fact>
    Public Sub ExitKeepsTheProgramOpenAndSaysSoWhenTheSaveFails()
        InNewDataRoot(2,
            Sub(root)
                Dim form As Form = OpenAdjust()
                Try
                    GoToStep(form, 6)
                    ' the system data file can't be written
                    Directory.CreateDirectory(Path.Combine(root, "path1", "SystemData.ini"))
                    Dim message As String = Nothing
                    OnDialog(Of NDialog)(
                        Sub(d)
                            message = FindAll(Of FHV7AI_Common.NLabel)(d)(0).Text
                            Click(d.btnOK)
                        End Sub)
                    ' The exit button is the first NButton inside the ExitAdjust control shown on
                    ' step 6.
                    Click(FindAll(Of NButton)(FindAll(Of FHV7AI_Adjust_AiDnnInspectLite.ExitAdjust)(form)(0))(0))
                    Assert.Equal("A file could not be written.", message)
                    ' The window must still exist after the failed save. Close in Finally then
                    ' ends it.
                    Assert.False(form.IsDisposed)
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub
End Class
