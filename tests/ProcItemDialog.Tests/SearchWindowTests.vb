''' <summary>
''' The Search unit's basic page (unit 1 of the AI inspection job, scene group 2) in the unit setting
''' dialog: each tool window, opened from the page's menu, shows and sets the unit's data.
''' </summary>
Public Class SearchWindowTests
    Inherits OnScene

    Private Const UNIT As Integer = 1

    Public Sub New()
        MyBase.New(2, 0)
    End Sub

    ''' <summary>Opens the tool window of the title from the open dialog's page menu (shown: the unit's data are editable); its content.</summary>
    Private Shared Function OpenWindow(ByVal title As String) As Control
        Dim dialog As ProcItemDialog.ProcItemSettingDialog = Application.OpenForms.OfType(Of ProcItemDialog.ProcItemSettingDialog)().First()
        Dim item As ToolStripMenuItem = FindControl(Of MenuStrip)(dialog.Pages(0)).Items.OfType(Of ToolStripMenuItem)().First(Function(i) i.Text = title)
        Assert.True(item.Available)
        item.PerformClick()
        Return CType(item.Tag, ProcItemDialog.ToolWindowForm).Content
    End Function

    ''' <summary>Adds the first kind the window's figure list offers, ends the edit with its OK and closes the window; the count of kinds offered.</summary>
    Private Shared Function DrawFirstKind(ByVal window As Control) As Integer
        Dim figures As FZ_CustomControl.FigureSetControl = Find(Of FZ_CustomControl.FigureSetControl)(window, "figMain")
        Dim kinds As Control = FindControl(Of FlowLayoutPanel)(figures)
        Try
            Click(kinds.Controls(0))
            figures.SwitchEditMode()
        Finally
            CType(window, ProcItemDialog.ToolWindow).FormClose()
        End Try
        Return kinds.Controls.Count
    End Function

    ''' <summary>The search region (figure 0, which the unit does not hold yet) offers the region kinds; the rectangle drawn is the unit's after OK, and the window's action marks the region registered.</summary>
    <Fact>
    Public Sub FigureWindowDrawsTheSearchRegion()
        Dim kinds As Integer
        FZ_FormBase.FZ_FormBase.SetUnitFigure(UNIT, 0, New Integer() {4})
        SetDatum(UNIT, "regionFigure", 0)
        Edit(UNIT, DialogResult.OK, Sub(f) kinds = DrawFirstKind(OpenWindow("Search region")))
        Dim kind As Integer, figure() As Integer = Nothing
        FZ_FormBase.FZ_FormBase.GetUnitFigure(UNIT, 0, kind, figure)
        Assert.Equal(4, kinds)
        Assert.Equal(New Integer() {1, 8}, New Integer() {figure(0) >> 16, figure(1) And &HFFFF})
        Assert.Equal(1, Datum(UNIT, "regionFigure"))
    End Sub

    ''' <summary>The model's figure 1 takes circles, which the model window (in arc mode) offers; the circle drawn is registered.</summary>
    <Fact>
    Public Sub ModelWindowRegistersTheModel()
        Dim kinds As Integer
        Edit(UNIT, DialogResult.OK, Sub(f) kinds = DrawFirstKind(OpenWindow("Model")))
        Dim kind As Integer, figure() As Integer = Nothing
        FZ_FormBase.FZ_FormBase.GetUnitFigure(UNIT, 1, kind, figure)
        Assert.Equal(1, kinds)
        Assert.Equal(New Integer() {1, 32}, New Integer() {figure(0) >> 16, figure(1) And &HFFFF})
    End Sub

    ''' <summary>The point window shows the unit's reference point and sets the X typed in; Cancel puts the unit's back.</summary>
    <Fact>
    Public Sub PointWindowSetsTheReferencePoint()
        SetDatum(UNIT, "referenceX", 30)
        Dim shown As Double, written As Double
        Edit(UNIT, DialogResult.Cancel, Sub(f)
                                            Dim point As FZ_CustomControl.StandardSet = Find(Of FZ_CustomControl.StandardSet)(OpenWindow("Reference point"), "stdMain")
                                            shown = point.PositionX
                                            TypeIn(Find(Of Control)(point, "PointX"), 120)
                                            written = Datum(UNIT, "referenceX")
                                        End Sub)
        Assert.Equal(New Double() {30, 120, 30}, New Double() {shown, written, Datum(UNIT, "referenceX")})
    End Sub

    ''' <summary>A limit set through the parameter list's value button, in the limit dialog its setting node names, is the unit's after OK.</summary>
    <Fact>
    Public Sub ParamListWindowSetsAValue()
        SetDatum(UNIT, "lowerCorrelation", 60)
        Edit(UNIT, DialogResult.OK, Sub(f)
                                        Dim grid As DataGridView = FindControl(Of DataGridView)(OpenWindow("Judgement"))
                                        ClickCell(Of ProcItemDialog.LimitSetDialog)(grid, "colValueSet", 0, Sub(d)
                                                                                                           Named(d, "limSlider").LowValue = 70
                                                                                                           Click(Named(d, "btnOk"))
                                                                                                       End Sub)
                                    End Sub)
        Assert.Equal(70, Datum(UNIT, "lowerCorrelation"))
    End Sub

    ''' <summary>The figure and model windows' parameter menu lists their parameters with the unit's values.</summary>
    <Theory>
    <InlineData("Search region", "lowerCorrelation")>
    <InlineData("Model", "referenceX")>
    Public Sub ParamListDialogShowsTheUnitsParameters(ByVal title As String, ByVal ident As String)
        SetDatum(UNIT, ident, 55)
        Dim values As New List(Of String)
        Edit(UNIT, DialogResult.Cancel, Sub(f)
                                            Dim window As Control = OpenWindow(title)
                                            OnDialog(Of ProcItemDialog.ParamListDialog)(Sub(d)
                                                                                            Try
                                                                                                For Each row As DataGridViewRow In FindControl(Of DataGridView)(d).Rows
                                                                                                    values.Add(CStr(row.Cells("colValue").Value))
                                                                                                Next
                                                                                            Finally
                                                                                                d.Close()
                                                                                            End Try
                                                                                        End Sub)
                                            CType(window.Controls.Find("menuMain", True)(0), MenuStrip).Items(0).PerformClick()
                                            CType(window, ProcItemDialog.ToolWindow).FormClose()
                                        End Sub)
        Assert.Equal(2, values.Count)
        Assert.Equal("55", values(0))
    End Sub

    ''' <summary>A tool window shown again in one dialog keeps its client size (its buttons stay in view).</summary>
    <Fact>
    Public Sub ToolWindowShownAgainKeepsItsSize()
        Dim sizes As New List(Of Drawing.Size)
        Edit(UNIT, DialogResult.Cancel, Sub(f)
                                            For i As Integer = 1 To 2
                                                Dim window As Control = OpenWindow("Reference point")
                                                Application.DoEvents()
                                                sizes.Add(window.FindForm().ClientSize)
                                                CType(window, ProcItemDialog.ToolWindow).FormClose()
                                            Next
                                        End Sub)
        Assert.Equal(sizes(0), sizes(1))
    End Sub

End Class
