' The analyzer's jobs, through FZ_AnalyzerForm as its Main opens it, on a scene of its own: a
' camera unit and a measurement unit whose datum X is judged against upperX/lowerX (the
' measurement item's data are described, as the controller does, by MEASUREMENT_UnitData.xml in
' the application folder). Images lie in <RAMDisk>\imgs with OK and NG subfolders. Modal dialogs
' are answered by a timer, as the user would.
Public Class AnalyzerTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own temporary root, since a new instance is made for every test.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "analyzer-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly images As String = Path.Combine(root, "RAMDisk", "imgs")
    ''' <summary>
    ''' Written into the application folder, shared by all tests, and deleted again in Dispose.
    ''' </summary>
    Private ReadOnly itemXml As String = Path.Combine(Path.GetDirectoryName(GetType(AnalyzerTests).Assembly.Location), "MEASUREMENT_UnitData.xml")
    ''' <summary>
    ''' Captured before the constructor changes the working folder, so Dispose can restore it.
    ''' </summary>
    Private ReadOnly oldDirectory As String = Environment.CurrentDirectory
    Private form As FZ_Analyzer.FZ_AnalyzerForm

    Public Sub New()
        ' Three images go in OK and two in NG, plus x1.ifz at the top, which belongs to neither
        ' folder.
        For Each name In {"OK\ok1.ifz", "OK\ok2.ifz", "OK\ok3.ifz", "NG\ng1.ifz", "NG\ng2.ifz", "x1.ifz"}
            ' Backslashes become the platform separator, so the same names work on any system.
            Dim file = Path.Combine(images, name.Replace("\", Path.DirectorySeparatorChar))
            Directory.CreateDirectory(Path.GetDirectoryName(file))
            IO.File.WriteAllText(file, "image")
        Next
        ' Declares the measurement datum X as analyzable and names upperX and lowerX as its
        ' limits.
        IO.File.WriteAllText(itemXml, "<?xml version=""1.0"" encoding=""utf-8""?><Reference><UNITDATA>" &
                             "<X no=""1"" ident=""X"" getEnable=""1"" analyzable=""1"" LowerDataIdent=""lowerX"" UpperDataIdent=""upperX"" />" &
                             "</UNITDATA></Reference>")
        ' The default scene, X = 5, lies inside the limits 0 to 10.
        Scene(5, True)
        Environment.CurrentDirectory = root
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only tests that opened the form set this field, so the check skips the rest.
        If form IsNot Nothing Then form.Close()
        Environment.CurrentDirectory = oldDirectory
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", Nothing)
        IO.File.Delete(itemXml)
        Directory.Delete(root, True)
    End Sub

    ' The scene model of the data root: the two units, X = value, limits 0 to 10.
    Private Sub Scene(value As Double, withUnits As Boolean)
        ' The model is plain ini text with LF line ends: an item list, then scene group 0 with
        ' scene 0.
        Dim model = "[Items]" & vbLf & "CameraImage=1,Camera Image" & vbLf & "Measurement=0,Measurement" & vbLf &
                    "[SceneGroup0]" & vbLf & "title=SceneGroup0" & vbLf & "[SceneGroup0.Scene0]" & vbLf & "title=Scene0" & vbLf
        ' With withUnits False the scene holds no unit at all, which the last test needs.
        If withUnits Then
            model &= "[SceneGroup0.Scene0.Unit0]" & vbLf & "@item=CameraImage" & vbLf & "@title=Camera Image" & vbLf & "JG=0" & vbLf &
                     "[SceneGroup0.Scene0.Unit1]" & vbLf & "@item=Measurement" & vbLf & "@title=Measurement" & vbLf & "JG=0" & vbLf &
                     "X=" & value.ToString(Globalization.CultureInfo.InvariantCulture) & vbLf & "upperX=10" & vbLf & "lowerX=0" & vbLf
        End If
        Directory.CreateDirectory(Path.Combine(root, "path1"))
        IO.File.WriteAllText(Path.Combine(root, "path1", "SceneModel.ini"), model)
        ' The stand-in reads the model again when its data root changes.
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", Nothing)
        ' Called only to make the model be read again; its result is not used.
        FZ_FormBase.FZ_FormBase.GetUnitCount()
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", root)
    End Sub

    ' The form's control of that name (its WithEvents field).
    Private Function Find(Of T As Control)(name As String) As T
        ' The control is read as a property, public or not; an unknown name makes GetProperty
        ' return Nothing and GetValue then throws.
        Return CType(GetType(FZ_Analyzer.FZ_AnalyzerForm).GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form), T)
    End Function

    Private Shared Sub Answer(Of T As Form)(answer As Action(Of T))
        ' Polls every 50 ms on the UI thread, whose timers still tick while a modal dialog runs,
        ' so it must be set up before the click that opens the dialog.
        Dim timer As New Timer() With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                   ' Waits until a dialog of type T exists and is visible.
                                   If dialog Is Nothing OrElse Not dialog.Visible Then Return
                                   ' Stopped before answering, so the answer runs only once.
                                   timer.Stop()
                                   answer(dialog)
                               End Sub
        timer.Start()
    End Sub

    ' What a click on the control does (the form's buttons are 036's ImageButtons).
    Private Sub Click(name As String)
        Click(Find(Of Control)(name))
    End Sub

    Private Shared Sub Click(button As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(button, New Object() {EventArgs.Empty})
    End Sub

    Private Function Shown(name As String) As String
        Return Find(Of Control)(name).Text
    End Function

    Private Shared Function Texts(parent As Control) As IEnumerable(Of String)
        ' Depth-first: each control's own text comes before its children's.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c.Text}.Concat(Texts(c)))
    End Function

    ' Opens the form, picks the image folder as the folder picker does, and re-measures all.
    Private Sub RemeasureFolder()
        form = New FZ_Analyzer.FZ_AnalyzerForm()
        form.Show()
        Find(Of RadioButton)("rdImageFile").Checked = True
        Dim picker = Find(Of FZ_CustomControl.FolderBrowser)("foldImagePath")
        picker.FolderName = "<RAMDisk>\imgs"
        ' The value-changed handler is raised by hand, as the picker does after a user's choice.
        picker.OnValueChanged(EventArgs.Empty)
        Click("btnReMeasureAll")
    End Sub

    ' Row r of a judge-count list: OK count, NG count.
    Private Function Counts(list As String, row As Integer) As String
        Dim item = Find(Of ListView)(list).Items(row)
        ' SubItems 1 and 2 are the OK and NG counts, joined as for example 3/0.
        Return item.SubItems(1).Text & "/" & item.SubItems(2).Text
    End Function

    <Fact>
    Public Sub AFolderIsRemeasuredAndItsJudgesCountedByFolder()
        RemeasureFolder()
        ' The top-level x1.ifz sits in no OK or NG folder, giving the one unclassified image.
        Assert.Equal({"3", "2", "1"}, {Shown("lblImageCountOK"), Shown("lblImageCountNG"), Shown("lblImageCountUC")})
        ' X = 5 lies within 0..10: every image is judged OK, so the NG folder's two are misjudged.
        Assert.Equal("3/0", Counts("ListViewFlow", 0))
        ' The NG folder's two images, judged OK, count 2/0.
        Assert.Equal("2/0", Counts("ListViewFlow", 1))
        ' The six images have indexes 0 to 5, and the index ends on the last one.
        Assert.Equal(5.0, Find(Of FZ_CustomControl.ValueSetControl)("numDataIndex").Value)
    End Sub

    <Fact>
    Public Sub ADatumOutsideItsLimitsJudgesTheDataAndTheUnitNG()
        ' X = 12 exceeds upperX = 10, so every image is judged NG.
        Scene(12, True)
        RemeasureFolder()
        Find(Of ComboBox)("cmbUnit").SelectedIndex = 1
        ' The datum is listed by its title entry, DataTitle_X.
        Assert.Equal("DataTitle_X", Find(Of ComboBox)("cmbData").Text)
        Assert.Equal("0/3", Counts("ListViewUnit", 0))
        Assert.Equal("0/2", Counts("ListViewUnit", 1))
        Assert.Equal("0/3", Counts("ListViewFlow", 0))
        ' The value is shown with four decimals.
        Assert.Equal("12.0000", Shown("lblValue"))
    End Sub

    <Fact>
    Public Sub ASecondClickCancelsTheRemeasureAfterTheImageInHand()
        Dim disp As New FZ_PanDAForm.MeasureDisp()
        AddHandler disp.MeasureDisp, Sub()
                                         ' Handled on each measurement: while the button reads
                                         ' Cancel, a second click stops the run after the image in
                                         ' hand.
                                         If Find(Of Control)("btnReMeasureAll").Text = "Cancel" Then Click("btnReMeasureAll")
                                     End Sub
        form = New FZ_Analyzer.FZ_AnalyzerForm()
        disp.userForm = form
        form.Show()
        Find(Of RadioButton)("rdImageFile").Checked = True
        Dim picker = Find(Of FZ_CustomControl.FolderBrowser)("foldImagePath")
        picker.FolderName = "<RAMDisk>\imgs"
        picker.OnValueChanged(EventArgs.Empty)
        Click("btnReMeasureAll")
        ' A maximum index of 0 shows only one image was measured before the cancel.
        Assert.Equal(0.0, Find(Of FZ_CustomControl.ValueSetControl)("numDataIndex").MaxValue)
        Assert.Equal("ok1.ifz", Shown("lblMeasureingFileName"))
        Assert.Equal("Re-measure all", Shown("btnReMeasureAll"))
    End Sub

    <Fact>
    Public Sub TheImageLogIsRemeasuredImageByImage()
        ' Turning on image logging for two measurements fills the log with two images.
        FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLogging", "1")
        Try
            FZ_PanDAForm.FZ_PanDAForm.Measure(FZ_PanDAForm.FZ_PanDAForm.MeasureWait.NoWait)
            FZ_PanDAForm.FZ_PanDAForm.Measure(FZ_PanDAForm.FZ_PanDAForm.MeasureWait.NoWait)
        Finally
            ' Reset in Finally so later measurements do not log.
            FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLogging", "0")
        End Try
        form = New FZ_Analyzer.FZ_AnalyzerForm()
        form.Show()
        Find(Of RadioButton)("rdImageFile").Checked = True
        Find(Of RadioButton)("rdImageLogging").Checked = True
        Assert.Equal("2", Shown("lblImageCountUC"))
        Click("btnReMeasureAll")
        ' The two logged images have indexes 0 and 1.
        Assert.Equal(1.0, Find(Of FZ_CustomControl.ValueSetControl)("numDataIndex").MaxValue)
        Assert.Equal("LOG_1", Shown("lblMeasureingFileName"))
    End Sub

    <Fact>
    Public Sub AClickInTheZoomedGraphChoosesThatImageAndUnit()
        RemeasureFolder()
        Find(Of ComboBox)("cmbMagnification").SelectedIndex = 4
        Dim graph = Find(Of PictureBox)("pictGraph")
        ' One row is the font height plus 6 pixels.
        Dim row = form.Font.Height + 6
        GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(graph,
            New Object() {New MouseEventArgs(MouseButtons.Left, 1, 180 + 2 * 10 + 5, 30 + row + 2, 0)})
        Assert.Equal(2.0, Find(Of FZ_CustomControl.ValueSetControl)("numDataIndex").Value)
        Assert.Equal("1.Measurement", Find(Of ComboBox)("cmbUnit").Text)
    End Sub

    <Fact>
    Public Sub TheChosenImageIsPreviewedPageByPage()
        Using bmp As New Drawing.Bitmap(8, 8)
            ' Overwrites x1.ifz with an 8 by 8 PNG so it can be drawn.
            bmp.Save(Path.Combine(images, "x1.ifz"), Drawing.Imaging.ImageFormat.Png)
        End Using
        RemeasureFolder()
        Assert.Equal("x1.ifz", Shown("lblMeasureingFileName"))
        Assert.NotNull(Find(Of PictureBox)("PictureBox1").Image)
        Click("btnImagePageNext")
        ' With one page, Next keeps the counter at 1 / 1.
        Assert.Equal("1 / 1", Shown("lblImagePageNo"))
    End Sub

    <Fact>
    Public Sub AMisjudgedImageMovesToTheOtherFolder()
        RemeasureFolder()
        Dim down = Find(Of FZ_CustomControl.ValueSetControl)("numDataIndex").Controls.Find("BtnDown", True)(0)
        Click(down)
        ' Two steps back from the last image land on ng1.ifz.
        Click(down)
        Assert.Equal("ng1.ifz", Shown("lblMeasureingFileName"))
        Click("btnSendOK")
        ' Send OK moves the file, so it exists only in the OK folder.
        Assert.True(IO.File.Exists(Path.Combine(images, "OK", "ng1.ifz")))
        Assert.False(IO.File.Exists(Path.Combine(images, "NG", "ng1.ifz")))
        Click("btnSendNG")
        Assert.True(IO.File.Exists(Path.Combine(images, "NG", "ng1.ifz")))
    End Sub

    <Fact>
    Public Sub StatisticsAndValuesAreSavedAsCsv()
        RemeasureFolder()
        Find(Of ComboBox)("cmbUnit").SelectedIndex = 1
        ' The file dialog is answered with a folder, a name and OK.
        Answer(Of FZ_CustomControl.FileExplorer)(Sub(explorer)
                                                     explorer.SelectedFolder = root
                                                     explorer.SelectedFile = "values.csv"
                                                     explorer.DialogResult = DialogResult.OK
                                                 End Sub)
        Click("btnCSVSave")
        Dim lines = IO.File.ReadAllLines(Path.Combine(root, "values.csv"))
        Assert.Equal("Unit,1.Measurement", lines(3))
        Assert.Equal("Maximum,5", lines(5))
        Assert.Equal({"0,5", "1,5", "2,5", "3,5", "4,5", "5,5"}, lines.Skip(12).ToArray())
    End Sub

    <Fact>
    Public Sub SetupOnTheImageTellsWhenTheUnitHasNoSettingWindow()
        RemeasureFolder()
        Find(Of ComboBox)("cmbUnit").SelectedIndex = 1
        Dim message As String = Nothing
        Answer(Of FZ_CustomControl.MessageDialog)(Sub(dialog)
                                                      ' Texts of all the dialog's controls are joined with
                                                      ' a bar so one Contains can search them.
                                                      message = String.Join("|", Texts(dialog))
                                                      dialog.Close()
                                                  End Sub)
        Click("btnSetupOnSelectImage")
        Assert.Contains("The unit setting could not be opened.", message)
    End Sub

    <Fact>
    Public Sub SetupOnAnImageOpensTheFileDialogThenTheUnitSetup()
        form = New FZ_Analyzer.FZ_AnalyzerForm()
        form.Show()
        Find(Of ComboBox)("cmbUnit").SelectedIndex = 1
        Dim message As String = Nothing
        ' The file dialog goes to RAMDisk, then imgs, and picks x1.ifz; the message answer below
        ' waits for its own type, so both can be registered ahead.
        Answer(Of FZ_CustomControl.FileExplorer)(Sub(dialog)
                                                     Dim tree = CType(dialog.Controls.Find("treeFolder", True)(0), TreeView)
                                                     Dim ram = tree.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "RAMDisk")
                                                     ram.Expand()
                                                     tree.SelectedNode = ram.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "imgs")
                                                     CType(dialog.Controls.Find("listFile", True)(0), ListView).Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "x1.ifz").Selected = True
                                                     Click(dialog.Controls.Find("btnOK", True)(0))
                                                 End Sub)
        Answer(Of FZ_CustomControl.MessageDialog)(Sub(dialog)
                                                      message = String.Join("|", Texts(dialog))
                                                      dialog.Close()
                                                  End Sub)
        Click("btnSetupOnBaseImage")
        Assert.Contains("The unit setting could not be opened.", message)
    End Sub

    <Fact>
    Public Sub WithoutAUnitTheProgramSaysSoAndEnds()
        ' A scene without units makes Main report and end.
        Scene(0, False)
        Dim message As String = Nothing
        Answer(Of FZ_CustomControl.MessageDialog)(Sub(dialog)
                                                      message = String.Join("|", Texts(dialog))
                                                      dialog.Close()
                                                  End Sub)
        ' Main returns 0 even though it ends without analyzing.
        Assert.Equal(0, FZ_Analyzer.FZ_AnalyzerForm.Main(New String() {}))
        Assert.Contains("The scene holds no unit to analyze.", message)
    End Sub
End Class
