Imports TDM_Editor

Public Class UnitPropertyTests
    ''' <summary>The first unit of the scene with input parameters that take a variable, and their indexes.</summary>
    Private Shared Function AssignableUnit(ByVal model As Model, ByRef indexes As List(Of Integer)) As Integer
        For unitNo As Integer = 0 To model.GetUnitCount() - 1
            ' A fresh list for each unit, so indexes from a unit with fewer than three do not
            ' carry over into the next one.
            indexes = New List(Of Integer)
            Dim params = model.GetUnit(unitNo).InputParams
            For i As Integer = 0 To params.Count - 1
                If params(i).Ident <> "" AndAlso params(i).CanEditVariable AndAlso Not params(i).IsReadOnly Then indexes.Add(i)
            Next
            If indexes.Count >= 3 Then Return unitNo
        Next
        Throw New InvalidOperationException("no unit of the scene has three assignable input parameters")
    End Function

    Private Shared Function HostValue(ByVal unitNo As Integer, ByVal ident As String) As Double
        Dim value As Double = 0
        ' A non-zero return would mean the host has no value under this ident for the unit.
        Assert.Equal(0, FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, ident, value))
        Return value
    End Function

    <Fact>
    Public Sub AVariablesValueTakenIntoAParameterStaysOnOkAndIsUndoneOnCancel()
        Dim model As New Model()
        Dim indexes As List(Of Integer) = Nothing
        Dim unitNo As Integer = AssignableUnit(model, indexes)
        Dim setup = model.GetUnit(unitNo)
        Dim ident As String = setup.InputParams(indexes(0)).Ident
        setup.SetInputAssignVariable(ident, "SC.TDMTESTVALUE&")
        ' The assignment is flushed before any presenter is created on the unit, and every test
        ' here does the same.
        setup.FlushAssignInfo()

        Assert.Equal(0, VariableManager.Variable.SetValue("SC.TDMTESTVALUE&", "7"))
        Dim presenter As New UnitPropertyPresenter(model, unitNo, Program.Mode.Normal)
        ' ApplyVarValue puts the variable's 7 into the parameter, and OK keeps it in the host.
        presenter.ApplyVarValue()
        presenter.EndEditUnitOk()
        Assert.Equal(7.0, HostValue(unitNo, ident))

        ' The second edit applies 9 and is then cancelled, so the host must fall back to the 7
        ' from the edit that was confirmed with OK.
        Assert.Equal(0, VariableManager.Variable.SetValue("SC.TDMTESTVALUE&", "9"))
        presenter = New UnitPropertyPresenter(model, unitNo, Program.Mode.Normal)
        presenter.ApplyVarValue()
        Assert.Equal(9.0, HostValue(unitNo, ident))
        presenter.EndEditUnitCancel()
        Assert.Equal(7.0, HostValue(unitNo, ident))
        ' Cancel undoes the value but not the variable assignment, which was made before this
        ' presenter existed.
        Assert.Equal("SC.TDMTESTVALUE&", model.GetUnit(unitNo).InputParams(indexes(0)).AssignedVariable)
    End Sub

    <Fact>
    Public Sub PastedVariablesAreAssignedAsTheRowsTakeThem()
        Dim model As New Model()
        Dim indexes As List(Of Integer) = Nothing
        Dim unitNo As Integer = AssignableUnit(model, indexes)
        Dim setup = model.GetUnit(unitNo)
        setup.SetInputAssignVariable(setup.InputParams(indexes(0)).Ident, "SC.TDMTESTARRAY&(3)")
        setup.FlushAssignInfo()

        Dim presenter As New UnitPropertyPresenter(model, unitNo, Program.Mode.Normal)
        presenter.CopyInputParam(New Integer() {indexes(0)})
        Assert.True(presenter.IsParamCopied)
        ' Sequential paste counts the last element up a row.
        presenter.PasteSequentialInputParam(New Integer() {indexes(1), indexes(2)})
        presenter.EndEditUnitOk()
        Dim unit = model.GetUnit(unitNo)
        Assert.Equal("SC.TDMTESTARRAY&(3)", unit.InputParams(indexes(1)).AssignedVariable)
        Assert.Equal("SC.TDMTESTARRAY&(4)", unit.InputParams(indexes(2)).AssignedVariable)

        ' Two copied lines on one selected row go to it and the row under it; Cut clears its rows.
        presenter = New UnitPropertyPresenter(model, unitNo, Program.Mode.Normal)
        ' Cutting two rows copies (3) and (4); pasting on the single row indexes(0) fills it and
        ' the next assignable row, and the cut leaves indexes(2) empty.
        presenter.CutInputParam(New Integer() {indexes(1), indexes(2)})
        presenter.PasteInputParam(New Integer() {indexes(0)})
        presenter.EndEditUnitOk()
        unit = model.GetUnit(unitNo)
        Assert.Equal("SC.TDMTESTARRAY&(3)", unit.InputParams(indexes(0)).AssignedVariable)
        Assert.Equal("SC.TDMTESTARRAY&(4)", unit.InputParams(indexes(1)).AssignedVariable)
        Assert.Equal("", unit.InputParams(indexes(2)).AssignedVariable)

        ' The clean-up finds the undefined variable and takes its assignments away.
        Dim info As Model.VariableMissmatchInfo = model.GetVariableMissmatchInfo()
        Assert.Contains(unitNo, info.Units)
        Assert.Contains("SC.TDMTESTARRAY&", info.GetMissmatchVarList(unitNo))
        ' Cleaning up removes every assignment of the undefined variable, after which the unit no
        ' longer appears in the mismatch list.
        model.CleanupVariables(info)
        Assert.Equal("", model.GetUnit(unitNo).InputParams(indexes(0)).AssignedVariable)
        Assert.DoesNotContain(unitNo, model.GetVariableMissmatchInfo().Units)
    End Sub

    ''' <summary>A right click on the Variable cell of the parameter's row, as the grid gets it: mouse down, then the context menu message.</summary>
    Private Shared Sub RightClick(ByVal grid As DataGridView, ByVal presenter As UnitPropertyPresenter, ByVal index As Integer)
        ' Maps a parameter index back to its grid row; First throws if no row shows that
        ' parameter.
        Dim row As Integer = Enumerable.Range(0, grid.RowCount).First(Function(r) presenter.GetInputParamIndexFromRowNo(r) = index)
        Dim cell As Drawing.Rectangle = grid.GetCellDisplayRectangle(grid.Columns("colInputVariable").Index, row, False)
        ' The centre of the Variable cell in grid client coordinates, for example (40, 10) for a
        ' cell at x 20, y 0 that is 40 wide and 20 high.
        Dim at As New Drawing.Point(cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' OnMouseDown is protected, so the right-button press is delivered by reflection before
        ' the menu message, as the grid would receive them.
        GetType(Control).GetMethod("OnMouseDown", flags).Invoke(grid, New Object() {New MouseEventArgs(MouseButtons.Right, 1, at.X, at.Y, 0)})
        Dim screen = grid.PointToScreen(at)
        ' The screen point is packed with Y in the high 16 bits and X in the low 16 bits; for
        ' example, (100, 200) gives 200 << 16 Or 100 = 13107300.
        Dim contextMenu = Message.Create(grid.Handle, &H7B, grid.Handle, New IntPtr(screen.Y << 16 Or screen.X))
        GetType(Control).GetMethod("WndProc", flags).Invoke(grid, New Object() {contextMenu})
    End Sub

    <Fact>
    Public Sub TheVariableMenuOpensOnARightClickAndItsSequentialPasteAssigns()
        Dim model As New Model()
        Dim indexes As List(Of Integer) = Nothing
        Dim unitNo As Integer = AssignableUnit(model, indexes)
        Dim setup = model.GetUnit(unitNo)
        setup.SetInputAssignVariable(setup.InputParams(indexes(0)).Ident, "SC.TDMTESTARRAY&(5)")
        setup.FlushAssignInfo()

        Dim presenter As New UnitPropertyPresenter(model, unitNo, Program.Mode.Normal)
        Using view As UnitPropertyView = presenter.View
            view.Show()
            Dim grid = Find(Of DataGridView)(view, "dgvInput")
            ' The menu belongs to the Variable column, so opening it proves the click reached that
            ' column's cell.
            Dim menu As ContextMenuStrip = grid.Columns("colInputVariable").ContextMenuStrip
            RightClick(grid, presenter, indexes(0))
            Assert.True(menu.Visible)
            menu.Items("cmenuInParamCopy").PerformClick()
            ' Closing the menu between the two clicks means the second Visible check shows that it
            ' opened again.
            menu.Close()
            RightClick(grid, presenter, indexes(1))
            Assert.True(menu.Visible)
            ' A single copied row pasted sequentially onto one row gives that row the copied
            ' element (5) itself.
            menu.Items("cmenuInParamSequentialPaste").PerformClick()
            menu.Close()
            presenter.EndEditUnitOk()
        End Using
        Assert.Equal("SC.TDMTESTARRAY&(5)", model.GetUnit(unitNo).InputParams(indexes(1)).AssignedVariable)
    End Sub
End Class
