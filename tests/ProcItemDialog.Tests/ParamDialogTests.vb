Imports System.Reflection

''' <summary>
''' The input parameter page (CompatibleInputParamPage) of the Search unit (unit 1 of scene group 2
''' of the stand-in's model), opened through the unit setting dialog: it lists the unit's parameters
''' with its values, and a parameter's "..." opens its setting dialog (LimitSetDialog, PointDialog,
''' CalculationDialog, FigureDialog) on the unit's value; what is set there is the unit's and the
''' row shows it. The tests switch to scene group 2 and back, as the shell's scene group switch does.
''' </summary>
Public Class ParamDialogTests
    Inherits OnScene

    ''' <summary>
    ''' Unit number within the scene group that MyBase.New(2, 0) selects.
    ''' </summary>
    Private Const UNIT As Integer = 1

    Public Sub New()
        MyBase.New(2, 0)
    End Sub

    Private Shared Function Grid() As DataGridView
        ' The open dialog is looked up anew on each call. The tab holding the
        ' CompatibleInputParamPage is selected before its grid is returned, so rows are read from
        ' the page as shown. Casting page.Parent to TabPage requires the page to sit directly on a
        ' tab.
        Dim dialog As ProcItemDialog.ProcItemSettingDialog = Application.OpenForms.OfType(Of ProcItemDialog.ProcItemSettingDialog)().First()
        Dim page As ProcItemDialog.CompatibleInputParamPage = dialog.Pages.OfType(Of ProcItemDialog.CompatibleInputParamPage)().First()
        FindControl(Of TabControl)(dialog).SelectedTab = CType(page.Parent, TabPage)
        Return FindControl(Of DataGridView)(page)
    End Function

    ''' <summary>The page's rows as "name=value".</summary>
    Private Shared Function Rows() As String()
        Dim g As DataGridView = Grid()
        ' Each row becomes name and value joined by "=". CStr turns a Nothing value into "", so a
        ' row without a value reads "Name=".
        Return Enumerable.Range(0, g.RowCount).Select(Function(i) CStr(g.Rows(i).Cells("colInputName").Value) & "=" & CStr(g.Rows(i).Cells("colInputValue").Value)).ToArray()
    End Function

    ''' <summary>Clicks the "..." of the parameter's row while act works the dialog it opens (of type T); gives the rows after.</summary>
    Private Shared Function SetWith(Of T As Form)(ByVal name As String, ByVal act As Action(Of T)) As String()
        ' The row is found by its displayed name, the text before the first "=", so the tests do
        ' not depend on row order. Rows are read again after the dialog closes, so the caller sees
        ' what the page shows then.
        Dim row As Integer = Array.IndexOf(Rows().Select(Function(r) r.Split("="c)(0)).ToArray(), name)
        ClickCell(Grid(), "colInputValueSet", row, act)
        Return Rows()
    End Function

    <Fact>
    Public Sub PageListsTheUnitsParametersWithItsValues()
        ' The datum is set before the dialog opens, so the page is expected to list "Reference
        ' X=310" among its nine parameters.
        SetDatum(UNIT, "referenceX", 310)
        Dim shown As String() = Nothing
        Edit(UNIT, DialogResult.Cancel, Sub(f) shown = Rows())
        ' The expected names in order are the whole list the page is expected to show for this
        ' unit.
        Assert.Equal(New String() {"Region", "Search region registered", "Reference position", "Reference X", "Reference Y",
                                   "Judgement", "Correlation upper limit", "Correlation lower limit", "Judgement expression"}, shown.Select(Function(r) r.Split("="c)(0)).ToArray())
        Assert.Contains("Reference X=310", shown)
    End Sub

    <Fact>
    Public Sub LimitSetDialogSetsTheUnitsLimits()
        ' The upper limit starts at 95, which the slider is expected to show. The dialog opened
        ' from the upper-limit row also carries the lower limit, so both rows and both data change
        ' from one dialog.
        SetDatum(UNIT, "upperCorrelation", 95)
        Dim shown As Double, rows As String() = Nothing
        Edit(UNIT, DialogResult.OK, Sub(f) rows = SetWith(Of ProcItemDialog.LimitSetDialog)("Correlation upper limit", Sub(d)
                                                                                                                          shown = Named(d, "limSlider").UppValue
                                                                                                                          Named(d, "limSlider").UppValue = 90
                                                                                                                          Named(d, "limSlider").LowValue = 70
                                                                                                                          Click(Named(d, "btnOk"))
                                                                                                                      End Sub))
        Assert.Equal(95, shown)
        Assert.Contains("Correlation upper limit=90", rows)
        Assert.Contains("Correlation lower limit=70", rows)
        Assert.Equal(New Double() {90, 70}, {Datum(UNIT, "upperCorrelation"), Datum(UNIT, "lowerCorrelation")})
    End Sub

    ''' <summary>The point set in the dialog is the unit's and shows in the page; the page's Cancel puts the unit's point back.</summary>
    <Fact>
    Public Sub PointDialogSetsTheUnitsPointUntilCancel()
        ' The setting dialog is closed with Cancel. Inside it, the point dialog's OK has already
        ' written 300 to the unit (during), and the page's Cancel restores 320.
        SetDatum(UNIT, "referenceX", 320)
        Dim shown As Double, rows As String() = Nothing, during As Double
        Edit(UNIT, DialogResult.Cancel, Sub(f)
                                            rows = SetWith(Of ProcItemDialog.PointDialog)("Reference X", Sub(d)
                                                                                                             shown = Named(d, "stsPosition").PositionX
                                                                                                             Named(d, "stsPosition").PositionX = 300
                                                                                                             Click(Named(d, "btnOk"))
                                                                                                         End Sub)
                                            during = Datum(UNIT, "referenceX")
                                        End Sub)
        Assert.Equal(320, shown)
        Assert.Contains("Reference X=300", rows)
        Assert.Equal(300, during)
        Assert.Equal(320, Datum(UNIT, "referenceX"))
    End Sub

    <Fact>
    Public Sub CalculationDialogSetsTheUnitsExpression()
        ' The expression is a string datum. It is written with SetUnitData and read back with
        ' GetUnitData, because Datum yields a number in these tests.
        FZ_FormBase.FZ_FormBase.SetUnitData(UNIT, "expression", "1+2")
        Dim shown As String = Nothing, rows As String() = Nothing
        Edit(UNIT, DialogResult.OK, Sub(f) rows = SetWith(Of ProcItemDialog.CalculationDialog)("Judgement expression", Sub(d)
                                                                                                                            shown = d.CalculateStr
                                                                                                                            d.CalculateStr = "ABS(3-4)"
                                                                                                                            ' CalcDialog keeps its OK button in a non-public
                                                                                                                            ' field. The button is fetched by reflection on
                                                                                                                            ' FZ_CustomControl.CalcDialog, the type that
                                                                                                                            ' declares the field, and clicked as a user would.
                                                                                                                            Click(GetType(FZ_CustomControl.CalcDialog).GetField("btnOK", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d))
                                                                                                                        End Sub))
        Dim value As String = Nothing
        FZ_FormBase.FZ_FormBase.GetUnitData(UNIT, "expression", value)
        Assert.Equal("1+2", shown)
        Assert.Contains("Judgement expression=ABS(3-4)", rows)
        Assert.Equal("ABS(3-4)", value)
    End Sub

    ''' <summary>A rectangle drawn in the figure dialog is the unit's region (not refused), and its action marks the region registered.</summary>
    <Fact>
    Public Sub FigureDialogSetsTheUnitsRegion()
        ' The figure and regionFigure are set first so the run starts from known unit data. The
        ' row is then expected to read "Search region registered=1" after the dialog.
        FZ_FormBase.FZ_FormBase.SetUnitFigure(UNIT, 0, New Integer() {4})
        SetDatum(UNIT, "regionFigure", 0)
        Dim drawn As Integer() = Nothing, rows As String() = Nothing
        Edit(UNIT, DialogResult.OK, Sub(f) rows = SetWith(Of ProcItemDialog.FigureDialog)("Search region registered", Sub(d)
                                                                                                                          Dim figures As FZ_CustomControl.FigureSetControl = FindControl(Of FZ_CustomControl.FigureSetControl)(d)
                                                                                                                          ' The BOX button is picked by its Tag among the
                                                                                                                          ' figure control's image buttons. SwitchEditMode is
                                                                                                                          ' called before GetFigureData copies the figure
                                                                                                                          ' array into drawn, which the unit's figure must
                                                                                                                          ' later equal.
                                                                                                                          Click(FindControl(Of FZ_CustomControl.ImageButton)(figures, Function(b) Equals(b.Tag, FZ_CustomControl.FIG_TYPE.BOX)))
                                                                                                                          figures.SwitchEditMode()
                                                                                                                          figures.GetFigureData(drawn)
                                                                                                                          Click(Named(d, "btnClose"))
                                                                                                                      End Sub))
        Dim kind As Integer, figure As Integer() = Nothing
        ' GetUnitFigure is expected to return 0 and to give the unit's figure through ByRef. The
        ' next check reads only the low 16 bits of the figure's second element.
        Assert.Equal(0, FZ_FormBase.FZ_FormBase.GetUnitFigure(UNIT, 0, kind, figure))
        Assert.Equal(drawn, figure)
        Assert.Equal(8, figure(1) And &HFFFF)
        Assert.Contains("Search region registered=1", rows)
    End Sub

    ''' <summary>"U1." typed in the calculation grid's expression cell offers unit 1's data; the first, chosen, is the row's expression and computes.</summary>
    <Fact>
    Public Sub CalculationGridCompletesAUnitsDatum()
        Dim rowXml As New Xml.XmlDocument()
        ' The table is built from a single row element whose expressionPath is "expression", so
        ' GetRow(0) is that row.
        rowXml.LoadXml("<table><row expressionPath=""expression"" /></table>")
        Dim table As ProcItemDialog.CalculationDataTable = ProcItemDialog.CalculationDataTable.CreateCalculationDataTable(UNIT, New VariableManager.XmlNodeInfo(rowXml.DocumentElement), VariableManager.ParamDefinition.GetUnitParamDefinitions(UNIT))
        Using form As New Form(), calc As New ProcItemDialog.CalculationDataGridView()
            calc.DataTable = table
            form.Controls.Add(calc)
            form.Show()
            Dim grid As DataGridView = FindControl(Of DataGridView)(calc)
            grid.CurrentCell = grid.Rows(0).Cells("colExpression")
            ' Editing the colExpression cell exposes a TextBox as the editing control. The caret
            ' is put after "U1" so the next key acts at the end of the text.
            grid.BeginEdit(False)
            Dim box As TextBox = CType(grid.EditingControl, TextBox)
            box.Text = "U1"
            box.SelectionStart = 2
            ' The handler for the IntellisenseForm is given before the "." key press that opens
            ' it. It presses Enter there, taking the first offered entry. The result "U1.JG" is
            ' "U1" plus "." plus that entry.
            OnDialog(Of VariableManager.Control.IntellisenseForm)(Sub(d) GetType(Form).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(d, New Object() {New KeyEventArgs(Keys.Enter)}))
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, New Object() {New KeyPressEventArgs("."c)})
            ' EndEdit commits the cell to the table before the form and grid are disposed. After
            ' that, the row's expression is expected to be "U1.JG" with a non-null calculation
            ' result.
            grid.EndEdit()
        End Using
        Assert.Equal("U1.JG", table.GetRow(0).Expression)
        Assert.NotNull(table.GetRow(0).CalculationResult)
    End Sub

End Class
