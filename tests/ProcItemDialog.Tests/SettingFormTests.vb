''' <summary>
''' The setting form of each processing item, opened for its unit of the stand-in's scene through
''' the unit setting dialog: it shows the unit's value, a change is the unit's after OK, and Cancel
''' puts the unit back as it was.
''' </summary>
Public Class SettingFormTests

    ''' <summary>Sets a value on the unit, opens its dialog twice (OK, then Cancel) changing the value each time.</summary>
    Private Sub OkWritesCancelRestores(ByVal unitNo As Integer, ByVal ident As String, ByVal start As Double, _
                                       ByVal shown As Func(Of Form, Double), ByVal change As Action(Of Form, Integer), ByVal changed As Double)
        SetDatum(unitNo, ident, start)
        Dim seen As Double = Double.NaN
        Edit(unitNo, DialogResult.OK, Sub(f)
                                          If shown IsNot Nothing Then seen = shown(f)
                                          change(f, 1)
                                      End Sub)
        If shown IsNot Nothing Then Assert.Equal(start, seen)
        Assert.Equal(changed, Datum(unitNo, ident))
        Edit(unitNo, DialogResult.Cancel, Sub(f) change(f, 2))
        Assert.Equal(changed, Datum(unitNo, ident))
    End Sub

    <Fact>
    Public Sub CameraImageMeasuringCamera()
        OkWritesCancelRestores(0, "cameraNo", 1, Function(f) f.GetType().GetField("iSelectCanmeraNo", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), _
                               Sub(f, n) Named(f, "cmbCameraNo").SelectedIndex = 1 + n, 2)
    End Sub

    ''' <summary>The camera's information gives the gain its range, and a gain typed in it is the unit's.</summary>
    <Fact>
    Public Sub CameraImageGainInTheCameraRange()
        SetDatum(0, "cameraNo", 0)
        Edit(0, DialogResult.OK, Sub(f) TypeIn(Named(f, "sldCameraGain"), 7))
        Assert.Equal(7, Datum(0, "gain0"))
    End Sub

    <Fact>
    Public Sub CameraImageHdrShutterCount()
        OkWritesCancelRestores(1, "setShutterNum", 0, Function(f) If(Named(f, "valShutterNum").Enabled, 1, 0), _
                               Sub(f, n) Click(Named(f, "chkShutterNum")), 1)
    End Sub

    <Fact>
    Public Sub CameraImageFhOutputImageCamera()
        OkWritesCancelRestores(2, "cameraNo3", 3, Function(f) Named(f, "cmbCameraNo3").SelectedIndex, _
                               Sub(f, n) Named(f, "cmbCameraNo3").SelectedIndex = 4 + n, 5)
    End Sub

    <Fact>
    Public Sub CameraImageFhTabShowsTheChosenCamera()
        SetDatum(2, "zoom0", 100)
        SetDatum(2, "zoom5", 300)
        Dim zoom As New List(Of Double)
        Edit(2, DialogResult.Cancel, Sub(f)
                                         zoom.Add(Named(f, "sldZoom").Measurement)
                                         Named(f, "tcNormal").SelectedIndex = 5
                                         zoom.Add(Named(f, "sldZoom").Measurement)
                                         zoom.Add(Datum(2, "cameraNo"))
                                     End Sub)
        Assert.Equal(New Double() {100, 300, 5}, zoom.ToArray())
    End Sub

    <Fact>
    Public Sub MultiImagingTimeout()
        OkWritesCancelRestores(3, "timeout", 100, Function(f) Named(f, "numTimeoutTime").Value, _
                               Sub(f, n) TypeIn(Named(f, "numTimeoutTime"), 100 + 100 * n), 200)
    End Sub

    <Fact>
    Public Sub TrapezoidalCorrectionReferenceDisplay()
        OkWritesCancelRestores(4, "referenceDisp", 0, Function(f) If(Named(f, "chkRefDisp").Checked, 1, 0), _
                               Sub(f, n) Click(Named(f, "chkRefDisp")), 1)
    End Sub

    <Fact>
    Public Sub CalibrationSamplingLoop()
        OkWritesCancelRestores(5, "loop", 2, Function(f) Named(f, "valSplLoop").Value, _
                               Sub(f, n) TypeIn(Named(f, "valSplLoop"), 2 + n), 3)
    End Sub

    <Fact>
    Public Sub DnnClassifyReduction()
        OkWritesCancelRestores(6, "scaledImageSize", 128, Nothing, _
                               Sub(f, n) Named(f, "cmbReduction").SelectedIndex = If(n = 1, 3, 1), 0)
    End Sub

    <Fact>
    Public Sub DnnInspectLiteReduction()
        OkWritesCancelRestores(7, "reduction", 8, Function(f) 8 - 4 * Named(f, "cmbReduction").SelectedIndex, _
                               Sub(f, n) Named(f, "cmbReduction").SelectedIndex = If(n = 1, 1, 0), 4)
    End Sub

    <Fact>
    Public Sub StatisticsSavedDataCount()
        OkWritesCancelRestores(8, "saveDataNum", 10, Function(f) Named(f, "vscMaxData").Value, _
                               Sub(f, n) TypeIn(Named(f, "vscMaxData"), 10 + 10 * n), 20)
    End Sub

    ''' <summary>The data count stepped down with its arrow is the unit's after OK, as a typed one is.</summary>
    <Fact>
    Public Sub StatisticsSavedDataCountByArrow()
        SetDatum(8, "saveDataNum", 100)
        Edit(8, DialogResult.OK, Sub(f)
                                     Dim down As Control = Named(f, "vscMaxData").Controls.Find("BtnDown", True)(0)
                                     For i As Integer = 1 To 3
                                         Click(down)
                                     Next
                                 End Sub)
        Assert.Equal(97, Datum(8, "saveDataNum"))
    End Sub

    ''' <summary>Moving the display range down by a step wider than the range shifts both of its limits.</summary>
    <Fact>
    Public Sub StatisticsMoveDownShiftsTheDisplayRange()
        SetDatum(8, "dataNo", 0)
        SetDatum(8, "minVertical0", 0)
        SetDatum(8, "maxVertical0", 10)
        SetDatum(8, "unitVertical0", 20)
        Dim shown As Double() = Nothing
        Edit(8, DialogResult.OK, Sub(f)
                                     Click(Named(f, "btnMoveDown"))
                                     shown = {Named(f, "limGraphArea").LowValue, Named(f, "limGraphArea").UppValue}
                                 End Sub)
        Assert.Equal({-20.0, -10.0}, shown)
        Assert.Equal({-20.0, -10.0}, {Datum(8, "minVertical0"), Datum(8, "maxVertical0")})
    End Sub

    <Fact>
    Public Sub ResultDisplayScale()
        OkWritesCancelRestores(9, "0.dispScale", 0, Function(f) If(Named(f, "chkScaleFlag").Checked, 1, 0), _
                               Sub(f, n) Click(Named(f, "chkScaleFlag")), 1)
    End Sub

    ''' <summary>Add with a display kind chosen makes the list entry of that kind, which OK keeps.</summary>
    <Fact>
    Public Sub ResultDisplayAddsAnEntry()
        Edit(9, DialogResult.OK, Sub(f)
                                     OnDialog(Of ResultDisplay_UI.SelectDisplay)(Sub(d)
                                                                                     Dim list As ListView = Find(Of ListView)(d, "listType")
                                                                                     list.Focus()
                                                                                     list.Items(9).Focused = True
                                                                                     Click(Find(Of Control)(d, "btnOK"))
                                                                                 End Sub)
                                     Click(Named(f, "btnAdd"))
                                 End Sub)
        Dim ident As String = Nothing
        FZ_FormBase.FZ_FormBase.GetUnitData(9, "ident0", ident)
        Assert.Equal("DisplayJudge", ident)
    End Sub

    ''' <summary>Copy on an entry and Paste on another row make that row a copy of the entry (its kind and settings), which the list shows and OK keeps.</summary>
    <Fact>
    Public Sub ResultDisplayPastesACopiedEntry()
        FZ_FormBase.FZ_FormBase.SetUnitData(9, "assign0", "DisplayJudge")
        SetDatum(9, "0.dispScale", 1)
        Dim shown As String = Nothing
        Edit(9, DialogResult.OK, Sub(f)
                                     Dim list As ListView = Named(f, "listDisplay")
                                     For Each row As Integer In {0, 1}
                                         list.Focus()
                                         WaitUntil(Function() list.Focused)
                                         list.Items(row).Focused = True
                                         list.Items(row).Selected = True
                                         Click(Named(f, If(row = 0, "btnCopy", "btnPaste")))
                                     Next
                                     shown = list.Items(1).Text
                                 End Sub)
        Dim ident As String = Nothing
        FZ_FormBase.FZ_FormBase.GetUnitData(9, "ident1", ident)
        Assert.NotEqual("1.", shown)
        Assert.Equal("DisplayJudge", ident)
        Assert.Equal(1, Datum(9, "1.dispScale"))
    End Sub

    ''' <summary>Presses and releases the mouse on the list's row as Mono gets a click (on the window of the list's rows).</summary>
    Private Shared Sub ClickRow(ByVal list As ListView, ByVal row As Integer)
        Dim rows As Control = GetType(ListView).GetField("item_control", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(list)
        Dim at As Drawing.Point = rows.PointToClient(list.PointToScreen(list.Items(row).Bounds.Location))
        For Each msg As Integer In {&H201, &H202}
            GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(rows, _
                New Object() {Message.Create(rows.Handle, msg, New IntPtr(&H203 - msg), New IntPtr((at.Y + 3) << 16 Or (at.X + 5)))})
        Next
    End Sub

    ''' <summary>After Add on row 4, a click on row 5 makes Delete act on row 5.</summary>
    <Fact>
    Public Sub ResultDisplayClickAfterAddPicksTheRow()
        FZ_FormBase.FZ_FormBase.SetUnitData(9, "assign5", "DisplayJudge")
        Edit(9, DialogResult.OK, Sub(f)
                                     Dim list As ListView = Named(f, "listDisplay")
                                     ClickRow(list, 4)
                                     OnDialog(Of ResultDisplay_UI.SelectDisplay)(Sub(d)
                                                                                     Dim kinds As ListView = Find(Of ListView)(d, "listType")
                                                                                     kinds.Focus()
                                                                                     kinds.Items(9).Focused = True
                                                                                     Click(Find(Of Control)(d, "btnOK"))
                                                                                 End Sub)
                                     Click(Named(f, "btnAdd"))
                                     ClickRow(list, 5)
                                     Click(Named(f, "btnClear"))
                                 End Sub)
        Dim idents(1) As String
        FZ_FormBase.FZ_FormBase.GetUnitData(9, "ident4", idents(0))
        FZ_FormBase.FZ_FormBase.GetUnitData(9, "ident5", idents(1))
        Assert.Equal(New String() {"DisplayJudge", ""}, idents)
    End Sub

    ''' <summary>A click on row 3 and the Down key twice make Delete act on row 5.</summary>
    <Fact>
    Public Sub ResultDisplayDownKeyPicksTheRow()
        FZ_FormBase.FZ_FormBase.SetUnitData(9, "assign4", "DisplayJudge")
        FZ_FormBase.FZ_FormBase.SetUnitData(9, "assign5", "DisplayJudge")
        Edit(9, DialogResult.OK, Sub(f)
                                     Dim list As ListView = Named(f, "listDisplay")
                                     ClickRow(list, 3)
                                     For i As Integer = 1 To 2
                                         list.PreProcessMessage(Message.Create(list.Handle, &H100, New IntPtr(Keys.Down), IntPtr.Zero))
                                     Next
                                     Click(Named(f, "btnClear"))
                                 End Sub)
        Dim idents(1) As String
        FZ_FormBase.FZ_FormBase.GetUnitData(9, "ident4", idents(0))
        FZ_FormBase.FZ_FormBase.GetUnitData(9, "ident5", idents(1))
        Assert.Equal(New String() {"DisplayJudge", ""}, idents)
    End Sub

    ''' <summary>The training of both DNN items stops at the licence check, which the controller refuses (before any other check, whose message would differ).</summary>
    <Theory>
    <InlineData(6)>
    <InlineData(7)>
    Public Sub DnnTrainingIsRefusedWithoutLicence(ByVal unitNo As Integer)
        Dim message As Func(Of String) = Nothing
        Edit(unitNo, DialogResult.OK, Sub(f)
                                              message = OnMessageBox()
                                              Click(Named(f, "BtnActiveLearn"))
                                          End Sub)
        Assert.Equal("LICENSE ERROR", message())
    End Sub

    ''' <summary>Draws the first kind offered as the HDR form's adjust area (figure 2) and keeps it with the figure list's OK.</summary>
    Private Shared Sub DrawAdjustArea(ByVal f As Form)
        Click(Named(f, "btnAdjustArea"))
        Dim area As FZ_CustomControl.FigureSetControl = Named(f, "figSetArea")
        Click(FindControl(Of FlowLayoutPanel)(area).Controls(0))
        area.SwitchEditMode()
    End Sub

    ''' <summary>The adjust area offers the point, the form's own kind (the controller gives none for figure 2), stores it and shows it again.</summary>
    <Fact>
    Public Sub CameraImageHdrAdjustAreaShowsTheSavedArea()
        Dim kind As Integer, saved() As Integer = Nothing, shown() As Integer = Nothing
        Edit(1, DialogResult.OK, AddressOf DrawAdjustArea)
        FZ_FormBase.FZ_FormBase.GetUnitFigure(1, 2, kind, saved)
        Edit(1, DialogResult.Cancel, Sub(f)
                                         Click(Named(f, "btnAdjustArea"))
                                         Named(f, "figSetArea").GetFigureData(shown)
                                     End Sub)
        Assert.Equal(1, saved(0) >> 16)
        Assert.Equal(1, saved(1) And &HFFFF)
        Assert.Equal(saved, shown)
    End Sub

    ''' <summary>The form clears figure 0 when it opens and the adjust area changes figure 2: Cancel puts both back.</summary>
    <Fact>
    Public Sub CancelPutsBackEveryFigureOfTheUnit()
        Dim model() As Integer = {65560, 8, 10, 20, 110, 120}, area() As Integer = {65560, 8, 30, 40, 50, 60}
        FZ_FormBase.FZ_FormBase.SetUnitFigure(1, 0, model)
        FZ_FormBase.FZ_FormBase.SetUnitFigure(1, 2, area)
        Edit(1, DialogResult.Cancel, AddressOf DrawAdjustArea)
        Dim kind As Integer, figure0() As Integer = Nothing, figure2() As Integer = Nothing
        FZ_FormBase.FZ_FormBase.GetUnitFigure(1, 0, kind, figure0)
        FZ_FormBase.FZ_FormBase.GetUnitFigure(1, 2, kind, figure2)
        Assert.Equal(model, figure0)
        Assert.Equal(area, figure2)
    End Sub

    ''' <summary>The calibration's search region (figure 1), none when the dialog opens, drawn and kept with the figure list's OK: Cancel leaves none.</summary>
    <Fact>
    Public Sub CancelLeavesNoFigureMadeInTheDialog()
        Edit(5, DialogResult.Cancel, Sub(f)
                                         Click(Named(f, "btnRegion"))
                                         Dim region As FZ_CustomControl.FigureSetControl = Named(f, "figSetArea")
                                         Click(FindControl(Of FlowLayoutPanel)(region).Controls(0))
                                         region.SwitchEditMode()
                                     End Sub)
        Dim kind As Integer, figure() As Integer = Nothing
        FZ_FormBase.FZ_FormBase.GetUnitFigure(5, 1, kind, figure)
        Assert.Equal(0, If(figure Is Nothing, 0, figure(0) >> 16))
    End Sub

    ''' <summary>021's conversion image display, which the unit does not hold when the dialog opens, ticked: after Cancel the unit holds none (1, not found).</summary>
    <Fact>
    Public Sub CancelTakesBackADatumFirstWrittenInTheDialog()
        Edit(4, DialogResult.Cancel, Sub(f) Click(Named(f, "chkConvDisp")))
        Dim value As String = Nothing
        Assert.Equal(1, FZ_FormBase.FZ_FormBase.GetUnitData(4, "convertImageDisp", value))
    End Sub

    ''' <summary>013's area set (white balance page) offers the kinds of the unit's figure 0, and a rectangle drawn there stays the unit's.</summary>
    <Fact>
    Public Sub CameraImageAreaSetOffersKindsAndKeepsTheDrawnArea()
        Dim kinds As Integer
        Edit(0, DialogResult.OK, Sub(f)
                                     Named(f, "tcNormal2").SelectedIndex = 2
                                     Click(Named(f, "btnAreaSet"))
                                     Dim buttons As Control = FindControl(Of FlowLayoutPanel)(Named(f, "figSetArea"))
                                     kinds = buttons.Controls.Count
                                     Click(buttons.Controls(0))
                                     Named(f, "figSetArea").SwitchEditMode()
                                 End Sub)
        Dim kind As Integer, area() As Integer = Nothing
        FZ_FormBase.FZ_FormBase.GetUnitFigure(0, 0, kind, area)
        Assert.Equal(4, kinds)
        Assert.Equal(1, area(0) >> 16)
    End Sub

End Class
