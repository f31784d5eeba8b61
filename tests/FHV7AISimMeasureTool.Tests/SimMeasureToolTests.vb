' The tool bar's jobs, through its MainForm as the program shows it: the file dialog and the themed
' error are modal, so a timer answers them as the user would.
Public Class SimMeasureToolTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own folder with a unique name, because xUnit creates a new instance of
    ''' the class for every test.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "simmeasure-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly bar As New FHV7AI_SimMeasureTool.MainForm()
    ''' <summary>
    ''' This display is linked to the bar through userForm, and each MeasureDisp event adds one to
    ''' measured. The tests read that counter as the number of measure requests.
    ''' </summary>
    Private ReadOnly measureDisp As New FZ_PanDAForm.MeasureDisp()
    Private measured As Integer
    Private dialogText As String

    Public Sub New()
        Directory.CreateDirectory(folder)
        ' The files hold plain text, not image data. The tests check only paths, counts and the
        ' error text.
        For Each name In {"a.ifz", "b.ifz", "c.ifz"}
            File.WriteAllText(Path.Combine(folder, name), "image")
        Next
        bar.Show()
        measureDisp.userForm = bar
        AddHandler measureDisp.MeasureDisp, Sub() measured += 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        bar.Close()
        Directory.Delete(folder, True)
    End Sub

    Private Function Find(Of T As Control)(name As String) As T
        Return CType(bar.Controls.Find(name, True)(0), T)
    End Function

    ' Answers the next modal dialog of type T with answer, on the UI thread, once it is shown.
    Private Sub Answer(Of T As Form)(answer As Action(Of T))
        ' The timer polls every 50 ms on the UI thread until a visible T is open. It stops before
        ' calling answer so the dialog is answered only once.
        Dim timer As New Timer() With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                   If dialog Is Nothing OrElse Not dialog.Visible Then Return
                                   timer.Stop()
                                   answer(dialog)
                               End Sub
        timer.Start()
    End Sub

    Private Sub SelectFile(name As String)
        Answer(Of FZ_CustomControl.FileExplorer)(Sub(explorer)
                                                     explorer.SelectedFolder = folder
                                                     explorer.SelectedFile = name
                                                     explorer.DialogResult = DialogResult.OK
                                                 End Sub)
        ' The answer is queued before PerformClick because the click opens the explorer modally.
        ' The click returns only after the timer has answered and closed it.
        Find(Of Button)("btnSelectFile").PerformClick()
    End Sub

    Private ReadOnly Property Shown As String
        Get
            Return Find(Of Label)("lblImagePath").Text
        End Get
    End Property

    <Fact>
    Public Sub TheBarSitsOnTopAtTheBottomOfTheScreen()
        Assert.Equal(Screen.PrimaryScreen.Bounds.Bottom, bar.Bottom)
        Assert.True(bar.TopMost)
    End Sub

    <Fact>
    Public Sub ASelectedImageIsMeasuredWithItsPathHandedToTheController()
        SelectFile("b.ifz")
        Assert.Equal(Path.Combine(folder, "b.ifz"), Shown)
        Assert.Equal(1, measured)
        Dim remeasurePath As String = Nothing
        FZ_FormBase.FZ_FormBase.GetGlobalData("FHV7AI_RemeasurePath", remeasurePath)
        Assert.Equal(Path.Combine(folder, "b.ifz"), remeasurePath)
    End Sub

    <Fact>
    Public Sub PreviousMeasureAndNextWalkTheFolderRoundTheEnds()
        ' From c, next wraps to a, and two previous steps wrap back round to b. The selection,
        ' next, both previous steps and the explicit measure each count once, which makes 5.
        SelectFile("c.ifz")
        Find(Of Button)("btnNext").PerformClick()
        Assert.Equal(Path.Combine(folder, "a.ifz"), Shown)
        Find(Of Button)("btnPrev").PerformClick()
        Find(Of Button)("btnPrev").PerformClick()
        Assert.Equal(Path.Combine(folder, "b.ifz"), Shown)
        Find(Of Button)("btnMeasure").PerformClick()
        Assert.Equal(Path.Combine(folder, "b.ifz"), Shown)
        Assert.Equal(5, measured)
    End Sub

    <Fact>
    Public Sub AVanishedImageShowsTheErrorAndLeavesTheList()
        SelectFile("a.ifz")
        ' b.ifz is deleted after the folder is listed. Next finds it missing, shows the error,
        ' measures nothing and moves on to c. Two more next steps then go round the shortened
        ' list, a and then c.
        File.Delete(Path.Combine(folder, "b.ifz"))
        Answer(Of FHV7AI_Common.NDialog)(Sub(dialog)
                                             dialogText = dialog.pnlMain.Controls(0).Text
                                             dialog.btnOK.PerformClick()
                                         End Sub)
        Find(Of Button)("btnNext").PerformClick()
        Assert.Contains("not found", dialogText)
        Assert.Equal(1, measured)
        Assert.Equal(Path.Combine(folder, "c.ifz"), Shown)
        Find(Of Button)("btnNext").PerformClick()
        Find(Of Button)("btnNext").PerformClick()
        Assert.Equal(Path.Combine(folder, "c.ifz"), Shown)
    End Sub

End Class
