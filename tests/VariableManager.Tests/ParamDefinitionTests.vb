Imports VariableManager

Public Class ParamDefinitionTests
    ''' <summary>The first unit of the scene whose item has definitions, and its parameter page's input list.</summary>
    Private Shared Function DefinedUnit(ByRef inputList As XmlNodeInfo) As Integer
        ' Units are scanned from 0 upward, and units whose item has no SETTINGUI definition are
        ' skipped, so the first defined unit wins.
        For unitNo As Integer = 0 To FZ_FormBase.FZ_FormBase.GetUnitCount() - 1
            Dim ui As XmlNodeInfo = UiDefinitions.GetDefine(FZ_FormBase.FZ_FormBase.GetUnitItemIdent(unitNo), "TDM", "SETTINGUI")
            If ui Is Nothing Then Continue For
            ' Child(1) is the parameter page, which UiDefinitionsTests shows has the type
            ' ProcItemDialog.ParamListPage; its paramList input node lists the page's input
            ' entries.
            inputList = ui.Child(1).Child("paramList").Child("input")
            Return unitNo
        Next
        ' Throwing makes dependent tests fail here instead of going on with a Nothing input list.
        Throw New InvalidOperationException("no unit of the scene has definitions")
    End Function

    <Fact>
    Public Sub UnitParameterDefinitionsHoldEveryParameterOfItsPage()
        Dim inputList As XmlNodeInfo = Nothing
        Dim unitNo As Integer = DefinedUnit(inputList)
        Dim defs As ParamDefinitionCollection = ParamDefinition.GetUnitParamDefinitions(unitNo)
        For i As Integer = 0 To inputList.ChildCount - 1
            ' Every input entry's path attribute must resolve through the collection's indexer.
            Assert.NotNull(defs(inputList.Child(i).GetAttribute("path")))
        Next
        ' An unknown key gives Nothing rather than throwing.
        Assert.Null(defs("noSuchParameter"))
        Dim unit As New Unit()
        unit.UpdateUnitInfo(unitNo)
        ' A Unit refreshed for the same number exposes one input parameter per input entry; for
        ' example, a page with two inputs gives a Count of 2.
        Assert.Equal(inputList.ChildCount, unit.InputParams.Count)
    End Sub

    <Fact>
    Public Sub VariableAssignedInTheParameterListIsKeptByTheUnit()
        Dim inputList As XmlNodeInfo = Nothing
        Dim unitNo As Integer = DefinedUnit(inputList)
        Dim defs As ParamDefinitionCollection = ParamDefinition.GetUnitParamDefinitions(unitNo)
        ' The table has one row per input entry and stores its assignments under
        ' "inputAssignment".
        Dim table As ParamDataTable = ParamDataTable.CreateParamDataTable(unitNo, inputList, defs, "inputAssignment")
        Assert.Equal(inputList.ChildCount, table.RowCount)
        table.GetRow(0).AssignedVariable = "SC.TESTUNDEFINED&"
        ' Flush persists the assignment, so a second table built from the same arguments reads it
        ' back.
        table.AssignedVariables.Flush()
        Dim again As ParamDataTable = ParamDataTable.CreateParamDataTable(unitNo, inputList, defs, "inputAssignment")
        Assert.Equal("SC.TESTUNDEFINED&", again.GetRow(0).AssignedVariable)
        ' The variable was never set, so the row keeps the text but reports the assignment as
        ' incorrect.
        Assert.False(again.GetRow(0).IsCorrectAssign)
        ' The assignment is cleared and flushed so the unit is not left holding the test variable.
        again.GetRow(0).AssignedVariable = ""
        again.AssignedVariables.Flush()
    End Sub
End Class
