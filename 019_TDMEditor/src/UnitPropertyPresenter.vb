''' <summary>
''' The unit's parameter list (UnitPropertyView): the input and output parameters of the unit
''' with their values and assigned variables. Every change is written to the host at once; OK
''' keeps the changes and Cancel writes back what the unit held when the list opened.
''' </summary>
Public Class UnitPropertyPresenter
    Inherits PresenterBase

    ''' <summary>The assigned variables that Copy or Cut took, one a line; shared by all units.</summary>
    Private Shared s_copiedData As String = Nothing

    Private m_view As UnitPropertyView
    Private m_mode As Program.Mode
    Private m_unitNo As Integer
    ''' <summary>
    ''' The unit being edited. Writes go through it, and Reload rereads it from the host by unit
    ''' number.
    ''' </summary>
    Private m_unit As VariableManager.Unit
    ''' <summary>
    ''' Read from the model once, at construction. EndEditUnitCancel writes its parameters'
    ''' assignments and input values back to the host.
    ''' </summary>
    Private m_original As VariableManager.Unit
    ''' <summary>
    ''' True from the end of the constructor until EndEdit, and exposed as IsUnitEditing.
    ''' </summary>
    Private m_isEditing As Boolean = False
    ''' <summary>
    ''' Set by EndEdit just before it assigns the view's DialogResult, so the FormClosing handler
    ''' can tell the close that OK or Cancel starts.
    ''' </summary>
    Private m_ending As Boolean = False
    ''' <summary>
    ''' Reload finds this again by its group and index in the reread lists; it is not kept as the
    ''' same object.
    ''' </summary>
    Private m_selectedParam As VariableManager.UnitParam = Nothing
    Private m_showVariable As Boolean = True
    Private m_showReadOnly As Boolean = False
    ''' <summary>
    ''' Indexes into the unit's InputParams of the rows the list shows, in display order. BuildRows
    ''' rebuilds this after each folding change and each reread of the unit.
    ''' </summary>
    Private m_inputRows As New List(Of Integer)
    Private m_outputRows As New List(Of Integer)
    ''' <summary>
    ''' The fold state last chosen per column for levels 0 and 1. Only SetLevelCollapsed writes it;
    ''' toggling a single group leaves it as it was.
    ''' </summary>
    Private m_inputColumnCollapsed() As Boolean = {False, False}
    Private m_outputColumnCollapsed() As Boolean = {False, False}

    Public Sub New(ByVal model As Model, ByVal unitNo As Integer, ByVal mode As Program.Mode)
        MyBase.New(model)
        m_mode = mode
        m_unitNo = unitNo
        m_unit = model.GetUnit(unitNo)
        m_original = model.GetUnit(unitNo)
        ' The variable column starts visible unless the unit's setting hides variables.
        m_showVariable = Not VariableManager.Unit.IsVariableHidden(unitNo)
        ' Rows are built before the view and the first UpdateView, so the row lists are already
        ' filled when the first refresh runs.
        BuildRows()
        m_view = New UnitPropertyView()
        SetView(m_view)
        AddHandler m_view.FormClosing, AddressOf View_FormClosing
        m_isEditing = True
        UpdateView(RefreshType.ToolMenu Or RefreshType.AssignTable Or RefreshType.UnitParamArea)
    End Sub

    Public ReadOnly Property View() As UnitPropertyView
        Get
            Return m_view
        End Get
    End Property

    ''' <summary>Shows the list until OK or Cancel ends the edit.</summary>
    Public Function ShowDialog(ByVal owner As IWin32Window) As DialogResult
        ' Blocks until EndEdit assigns the view's DialogResult, and returns OK or Cancel from it.
        Return m_view.ShowDialog(owner)
    End Function

#Region "Unit"
    Public ReadOnly Property SetupUnitNo() As Integer
        Get
            Return m_unitNo
        End Get
    End Property

    Public ReadOnly Property SetupUnitTitle() As String
        Get
            Return m_model.GetUnitTitle(m_unitNo)
        End Get
    End Property

    Public Function GetSetupUnitInfo() As VariableManager.Unit
        Return m_unit
    End Function

    ''' <summary>True from the opening of the list until OK or Cancel.</summary>
    Public ReadOnly Property IsUnitEditing() As Boolean
        Get
            Return m_isEditing
        End Get
    End Property

    ''' <summary>The parameter the list shows selected.</summary>
    Public ReadOnly Property SetupUnitParam() As VariableManager.UnitParam
        Get
            Return m_selectedParam
        End Get
    End Property

    Public Function IsCorrectAssignSetting(ByVal assignText As String) As Boolean
        Return Model.IsCorrectAssignSetting(assignText)
    End Function

    ''' <summary>Reads the unit anew after a change was written, keeping the selection.</summary>
    Private Sub Reload(ByVal selected As VariableManager.UnitParam)
        ' Rereads the unit from the host, then finds the selection again by its group and index.
        ' If that index is past the end of the new list, nothing stays selected. Rows are rebuilt
        ' after that because they index the reread lists.
        m_unit.UpdateUnitInfo(m_unitNo)
        m_selectedParam = Nothing
        If selected IsNot Nothing Then
            Dim list As List(Of VariableManager.UnitParam) = ParamList(selected.DataGroup)
            If selected.Index < list.Count Then m_selectedParam = list(selected.Index)
        End If
        BuildRows()
        UpdateView(RefreshType.ToolMenu Or RefreshType.AssignTable Or RefreshType.UnitParamSelect Or RefreshType.UnitPropertyView)
    End Sub

    Private Function ParamList(ByVal group As VariableManager.UnitParam.ParamGroup) As List(Of VariableManager.UnitParam)
        ' With no unit, a new empty list comes back, so callers see zero parameters and anything
        ' added to it is discarded.
        If m_unit Is Nothing Then Return New List(Of VariableManager.UnitParam)
        If group = VariableManager.UnitParam.ParamGroup.Input Then Return m_unit.InputParams
        Return m_unit.OutputParams
    End Function
#End Region

#Region "OK and Cancel"
    ''' <summary>Keeps what was written and closes the list.</summary>
    Public Sub EndEditUnitOk()
        ' OK only flushes the pending assignments, since values were written to the host as they
        ' changed.
        If m_unit IsNot Nothing Then m_unit.FlushAssignInfo()
        EndEdit(DialogResult.OK)
    End Sub

    ''' <summary>Writes back the values and assignments the unit held when the list opened, and closes the list.</summary>
    Public Sub EndEditUnitCancel()
        If m_unit IsNot Nothing Then
            ' Each original input parameter with an identifier gets its assigned variable back.
            ' Its value is written back only when a definition exists, the original held a value
            ' and the host's value now differs, so unchanged values are not written again. Output
            ' parameters get only their assignment back, and one flush sends all assignments.
            Dim defs As VariableManager.ParamDefinitionCollection = VariableManager.ParamDefinition.GetUnitParamDefinitions(m_unitNo)
            For Each param As VariableManager.UnitParam In m_original.InputParams
                If param.Ident = "" Then Continue For
                m_unit.SetInputAssignVariable(param.Ident, param.AssignedVariable)
                Dim def As VariableManager.ParamDefinition = defs(param.Ident)
                If def IsNot Nothing AndAlso param.HasValue AndAlso def.GetValue(m_unitNo) <> param.Value Then
                    def.SetValue(m_unitNo, -1, param.Value)
                End If
            Next
            For Each param As VariableManager.UnitParam In m_original.OutputParams
                If param.Ident <> "" Then m_unit.SetOutputAssignVariable(param.Ident, param.AssignedVariable)
            Next
            m_unit.FlushAssignInfo()
        End If
        EndEdit(DialogResult.Cancel)
    End Sub

    Private Sub EndEdit(ByVal result As DialogResult)
        ' NotifyUnitDataChanged runs before the close. m_ending must be set before DialogResult,
        ' because assigning DialogResult to a modal form starts its close, which raises
        ' FormClosing, and that handler reads m_ending.
        m_isEditing = False
        m_model.NotifyUnitDataChanged()
        m_ending = True
        m_view.DialogResult = result
    End Sub

    ''' <summary>
    ''' The list refuses the user's close; the close that OK and Cancel start goes through (also
    ''' where the runtime counts it as the user's).
    ''' </summary>
    Private Sub View_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        ' Clears a pending cancel only for the close that EndEdit started; for any other close,
        ' Cancel keeps the value it already holds.
        If m_ending Then e.Cancel = False
    End Sub
#End Region

#Region "Rows"
    Public Property ShowVariable() As Boolean
        Get
            Return m_showVariable
        End Get
        Set(ByVal value As Boolean)
            ' Only the variable column's visibility changes; the rows stay as they are.
            m_showVariable = value
            UpdateView(RefreshType.AssignTable)
        End Set
    End Property

    Public Property ShowReadOnlyParameters() As Boolean
        Get
            Return m_showReadOnly
        End Get
        Set(ByVal value As Boolean)
            m_showReadOnly = value
            ' Rows are rebuilt because FillRows is where read-only parameters are filtered out.
            BuildRows()
            UpdateView(RefreshType.AssignTable)
        End Set
    End Property

    ''' <summary>
    ''' The shown rows: a folded group hides the rows up to the next group of its level or
    ''' above; read-only parameters show only with ShowReadOnlyParameters.
    ''' </summary>
    Private Sub BuildRows()
        FillRows(ParamList(VariableManager.UnitParam.ParamGroup.Input), m_inputRows)
        FillRows(ParamList(VariableManager.UnitParam.ParamGroup.Output), m_outputRows)
    End Sub

    ''' <summary>
    ''' hiddenLevel holds the level of the folded group whose rows are being skipped;
    ''' Integer.MaxValue means none. A row at that level or an outer one ends the skip, and a folded
    ''' group starts one. Example: [folded group, param, subgroup, param, expanded group, param]
    ''' gives rows {0, 4, 5}.
    ''' </summary>
    Private Sub FillRows(ByVal params As List(Of VariableManager.UnitParam), ByVal rows As List(Of Integer))
        rows.Clear()
        Dim hiddenLevel As Integer = Integer.MaxValue
        For i As Integer = 0 To params.Count - 1
            Dim param As VariableManager.UnitParam = params(i)
            Dim level As Integer = GroupLevel(param)
            ' A group of the same level or an outer one closes the folded range. When nothing is
            ' folded, this assignment changes nothing.
            If level <= hiddenLevel Then hiddenLevel = Integer.MaxValue
            If hiddenLevel <> Integer.MaxValue Then Continue For
            ' The read-only filter applies to plain parameters only; groups are always shown
            ' unless folded away.
            If level = Integer.MaxValue - 1 AndAlso param.IsReadOnly AndAlso Not m_showReadOnly Then Continue For
            rows.Add(i)
            ' The folded group itself stays shown; only the rows below it are skipped.
            If level < Integer.MaxValue - 1 AndAlso Not param.IsExpand Then hiddenLevel = level
        Next
    End Sub

    ''' <summary>0, 1, 2 for the levels of groups; a parameter comes below them all.</summary>
    Private Shared Function GroupLevel(ByVal param As VariableManager.UnitParam) As Integer
        ' Parameters get Integer.MaxValue - 1, which sits below every group level yet stays
        ' distinct from the MaxValue that FillRows uses as its nothing-folded marker.
        Select Case param.Type
            Case VariableManager.UnitParam.ParamType.ParamGroup
                Return 0
            Case VariableManager.UnitParam.ParamType.ParamSubGroup
                Return 1
            Case VariableManager.UnitParam.ParamType.ParamSubSubGroup
                Return 2
        End Select
        Return Integer.MaxValue - 1
    End Function

    Public Function GetInputParamRowCount() As Integer
        Return m_inputRows.Count
    End Function

    Public Function GetOutputParamRowCount() As Integer
        Return m_outputRows.Count
    End Function

    Public Function GetInputParamIndexFromRowNo(ByVal rowNo As Integer) As Integer
        ' Returns -1 for a row number outside the shown rows.
        If rowNo < 0 OrElse rowNo >= m_inputRows.Count Then Return -1
        Return m_inputRows(rowNo)
    End Function

    Public Function GetOutputParamIndexFromRowNo(ByVal rowNo As Integer) As Integer
        If rowNo < 0 OrElse rowNo >= m_outputRows.Count Then Return -1
        Return m_outputRows(rowNo)
    End Function

    Public Function GetInputParamRowNoFromIndex(ByVal index As Integer) As Integer
        ' Returns -1 when the parameter is folded away, filtered out or absent.
        Return m_inputRows.IndexOf(index)
    End Function

    Public Function GetOutputParamRowNoFromIndex(ByVal index As Integer) As Integer
        Return m_outputRows.IndexOf(index)
    End Function

    Private Function GetParam(ByVal group As VariableManager.UnitParam.ParamGroup, ByVal index As Integer) As VariableManager.UnitParam
        Dim list As List(Of VariableManager.UnitParam) = ParamList(group)
        ' A bad index gives Nothing, so every public helper that takes an index accepts any value.
        If index < 0 OrElse index >= list.Count Then Return Nothing
        Return list(index)
    End Function

    Private Function IsOfType(ByVal group As VariableManager.UnitParam.ParamGroup, ByVal index As Integer, ByVal type As VariableManager.UnitParam.ParamType) As Boolean
        Dim param As VariableManager.UnitParam = GetParam(group, index)
        Return param IsNot Nothing AndAlso param.Type = type
    End Function

    Public Function IsInputParamGroup(ByVal index As Integer) As Boolean
        Return IsOfType(VariableManager.UnitParam.ParamGroup.Input, index, VariableManager.UnitParam.ParamType.ParamGroup)
    End Function

    Public Function IsInputParamSubGroup(ByVal index As Integer) As Boolean
        Return IsOfType(VariableManager.UnitParam.ParamGroup.Input, index, VariableManager.UnitParam.ParamType.ParamSubGroup)
    End Function

    Public Function IsOutputParamGroup(ByVal index As Integer) As Boolean
        Dim param As VariableManager.UnitParam = GetParam(VariableManager.UnitParam.ParamGroup.Output, index)
        ' Unlike the input checks, which each match one exact type, any of the three group levels
        ' counts as a group here.
        Return param IsNot Nothing AndAlso GroupLevel(param) < Integer.MaxValue - 1
    End Function

    Public Function GetInputGroupVisible(ByVal index As Integer) As Boolean
        Dim param As VariableManager.UnitParam = GetParam(VariableManager.UnitParam.ParamGroup.Input, index)
        Return param IsNot Nothing AndAlso param.IsExpand
    End Function

    Public Function GetInputSubGroupVisible(ByVal index As Integer) As Boolean
        ' Groups and subgroups share the same IsExpand flag, so both questions have the same
        ' answer.
        Return GetInputGroupVisible(index)
    End Function

    Public Function GetOutputGroupVisible(ByVal index As Integer) As Boolean
        Dim param As VariableManager.UnitParam = GetParam(VariableManager.UnitParam.ParamGroup.Output, index)
        Return param IsNot Nothing AndAlso param.IsExpand
    End Function

    ''' <summary>
    ''' Flips the group's fold state, makes the group the selection and rebuilds the rows; the
    ''' column-wide flags are left unchanged.
    ''' </summary>
    Private Sub ToggleGroup(ByVal group As VariableManager.UnitParam.ParamGroup, ByVal index As Integer)
        Dim param As VariableManager.UnitParam = GetParam(group, index)
        If param Is Nothing Then Return
        param.IsExpand = Not param.IsExpand
        m_selectedParam = param
        BuildRows()
        UpdateView(RefreshType.AssignTable Or RefreshType.UnitParamSelect)
    End Sub

    Public Sub ChangeInputGroupVisible(ByVal index As Integer)
        ToggleGroup(VariableManager.UnitParam.ParamGroup.Input, index)
    End Sub

    Public Sub ChangeInputSubGroupVisible(ByVal index As Integer)
        ToggleGroup(VariableManager.UnitParam.ParamGroup.Input, index)
    End Sub

    Public Sub ChangeOutputGroupVisible(ByVal index As Integer)
        ToggleGroup(VariableManager.UnitParam.ParamGroup.Output, index)
    End Sub

    Public Sub ChangeOutputSubGroupVisible(ByVal index As Integer)
        ToggleGroup(VariableManager.UnitParam.ParamGroup.Output, index)
    End Sub

    ''' <summary>Folds (or unfolds) every group of one level at once.</summary>
    Private Sub SetLevelCollapsed(ByVal group As VariableManager.UnitParam.ParamGroup, ByVal level As Integer, ByVal collapsed As Boolean)
        If group = VariableManager.UnitParam.ParamGroup.Input Then
            ' level indexes a two-entry array, so only the values 0 and 1 fit; those are the
            ' values the four column properties pass.
            m_inputColumnCollapsed(level) = collapsed
        Else
            m_outputColumnCollapsed(level) = collapsed
        End If
        For Each param As VariableManager.UnitParam In ParamList(group)
            ' Only groups of exactly this level change. Deeper groups keep their own state, though
            ' they stay hidden while an outer group is folded.
            If GroupLevel(param) = level Then param.IsExpand = Not collapsed
        Next
        BuildRows()
        UpdateView(RefreshType.AssignTable)
    End Sub

    Public Property InputColumn0Collapsed() As Boolean
        Get
            Return m_inputColumnCollapsed(0)
        End Get
        Set(ByVal value As Boolean)
            SetLevelCollapsed(VariableManager.UnitParam.ParamGroup.Input, 0, value)
        End Set
    End Property

    Public Property InputColumn1Collapsed() As Boolean
        Get
            Return m_inputColumnCollapsed(1)
        End Get
        Set(ByVal value As Boolean)
            SetLevelCollapsed(VariableManager.UnitParam.ParamGroup.Input, 1, value)
        End Set
    End Property

    Public Property OutputColumn0Collapsed() As Boolean
        Get
            Return m_outputColumnCollapsed(0)
        End Get
        Set(ByVal value As Boolean)
            SetLevelCollapsed(VariableManager.UnitParam.ParamGroup.Output, 0, value)
        End Set
    End Property

    Public Property OutputColumn1Collapsed() As Boolean
        Get
            Return m_outputColumnCollapsed(1)
        End Get
        Set(ByVal value As Boolean)
            SetLevelCollapsed(VariableManager.UnitParam.ParamGroup.Output, 1, value)
        End Set
    End Property
#End Region

#Region "Values and variables"
    ''' <summary>Asks for the parameter's value and writes it to the unit.</summary>
    Public Sub SetInputValue(ByVal index As Integer)
        Dim param As VariableManager.UnitParam = GetParam(VariableManager.UnitParam.ParamGroup.Input, index)
        ' Rows without an identifier, and read-only parameters, can't take a value.
        If param Is Nothing OrElse param.Ident = "" OrElse param.IsReadOnly Then Return
        Dim form As IInitialValueSetForm = New ValueSetForm(param.DisplayName, param.Value)
        If form.ShowDialog() <> DialogResult.OK Then Return
        ' A nonzero return shows an error, but Reload still runs so the list shows what the host
        ' now holds.
        If WriteValue(param, form.InitialValue) <> 0 Then
            ShowError("MessageErrorParam")
        End If
        Reload(param)
    End Sub

    Private Function WriteValue(ByVal param As VariableManager.UnitParam, ByVal value As String) As Integer
        ' The definition is looked up by identifier among this unit's definitions. A missing
        ' definition gives -1; otherwise SetValue's own return is passed through, and callers
        ' treat 0 as success.
        Dim def As VariableManager.ParamDefinition = VariableManager.ParamDefinition.GetUnitParamDefinitions(m_unitNo)(param.Ident)
        If def Is Nothing Then Return -1
        Return def.SetValue(m_unitNo, -1, value)
    End Function

    ''' <summary>Takes into each input parameter the present value of its assigned variable.</summary>
    Public Sub ApplyVarValue()
        If m_unit Is Nothing Then Return
        ' Loops over a copy of the list. It skips parameters without a variable, read-only ones,
        ' and ones whose variable can't be read (GetValue returns nonzero). Write results are
        ' ignored, and a single Reload at the end shows the outcome.
        For Each param As VariableManager.UnitParam In m_unit.InputParams.ToArray()
            If param.AssignedVariable = "" OrElse param.IsReadOnly Then Continue For
            Dim value As String = ""
            If VariableManager.Variable.GetValue(param.AssignedVariable, value) <> 0 Then Continue For
            WriteValue(param, value)
        Next
        Reload(m_selectedParam)
    End Sub

    Public Sub AssignInputVariable(ByVal index As Integer)
        AssignVariable(VariableManager.UnitParam.ParamGroup.Input, index)
    End Sub

    Public Sub AssignOutputVariable(ByVal index As Integer)
        AssignVariable(VariableManager.UnitParam.ParamGroup.Output, index)
    End Sub

    ''' <summary>Chooses the parameter's variable in the assign dialog and writes it to the unit.</summary>
    Private Sub AssignVariable(ByVal group As VariableManager.UnitParam.ParamGroup, ByVal index As Integer)
        Dim param As VariableManager.UnitParam = GetParam(group, index)
        If param Is Nothing OrElse Not param.CanEditVariable Then Return
        ' A cancelled dialog returns inside the Using block, which still disposes the dialog and
        ' skips the flush and Reload below.
        Using dialog As New VariableManager.Control.VariableAssignForm(param.AssignedVariable, "*")
            If dialog.ShowDialog(m_view) <> DialogResult.OK Then Return
            SetAssigned(param, dialog.AssignedVariable)
        End Using
        ' The new assignment is flushed to the host before Reload rereads the unit.
        m_unit.FlushAssignInfo()
        Reload(param)
    End Sub

    Private Sub SetAssigned(ByVal param As VariableManager.UnitParam, ByVal variable As String)
        ' The setter is chosen by the parameter's own DataGroup, not by the group the caller
        ' passed.
        If param.DataGroup = VariableManager.UnitParam.ParamGroup.Input Then
            m_unit.SetInputAssignVariable(param.Ident, variable)
        Else
            m_unit.SetOutputAssignVariable(param.Ident, variable)
        End If
    End Sub

    ''' <summary>The parameters of the indexes whose variable can be set.</summary>
    Private Function Assignable(ByVal group As VariableManager.UnitParam.ParamGroup, ByVal indexes() As Integer) As List(Of VariableManager.UnitParam)
        Dim list As New List(Of VariableManager.UnitParam)
        For Each index As Integer In indexes
            Dim param As VariableManager.UnitParam = GetParam(group, index)
            ' Keeps only parameters with an identifier, an editable variable and no read-only
            ' flag; bad indexes are dropped.
            If param IsNot Nothing AndAlso param.Ident <> "" AndAlso param.CanEditVariable AndAlso Not param.IsReadOnly Then list.Add(param)
        Next
        Return list
    End Function

    Public ReadOnly Property IsParamCopied() As Boolean
        Get
            ' The copied data is shared by every instance, so variables copied in one unit's list
            ' can be pasted in another's.
            Return s_copiedData IsNot Nothing
        End Get
    End Property

    Public Sub CopyInputParam(ByVal indexes() As Integer)
        Copy(VariableManager.UnitParam.ParamGroup.Input, indexes)
    End Sub

    Public Sub CopyOutputParam(ByVal indexes() As Integer)
        Copy(VariableManager.UnitParam.ParamGroup.Output, indexes)
    End Sub

    ''' <summary>Takes the assigned variables of the rows, one a line (an empty line for a row without).</summary>
    Private Sub Copy(ByVal group As VariableManager.UnitParam.ParamGroup, ByVal indexes() As Integer)
        Dim lines As New List(Of String)
        For Each index As Integer In indexes
            Dim param As VariableManager.UnitParam = GetParam(group, index)
            ' A row without a variable gives an empty line, so positions are kept for Paste. A bad
            ' index gives no line, and with no lines at all the shared copied data keeps its old
            ' content.
            If param IsNot Nothing Then lines.Add(param.AssignedVariable)
        Next
        If lines.Count = 0 Then Return
        ' Lines are joined with the platform newline, the same separator that Paste and
        ' PasteSequential split on.
        s_copiedData = String.Join(Environment.NewLine, lines.ToArray())
        UpdateView(RefreshType.ToolMenu)
    End Sub

    Public Sub CutInputParam(ByVal indexes() As Integer)
        ' Cut copies every given row but clears only the rows Assignable accepts, so a read-only
        ' row's variable is copied and also kept.
        CopyInputParam(indexes)
        DeleteInputParam(indexes)
    End Sub

    Public Sub CutOutputParam(ByVal indexes() As Integer)
        CopyOutputParam(indexes)
        DeleteOutputParam(indexes)
    End Sub

    Public Sub DeleteInputParam(ByVal indexes() As Integer)
        Delete(VariableManager.UnitParam.ParamGroup.Input, indexes)
    End Sub

    Public Sub DeleteOutputParam(ByVal indexes() As Integer)
        Delete(VariableManager.UnitParam.ParamGroup.Output, indexes)
    End Sub

    ''' <summary>Removes the assigned variables of the rows.</summary>
    Private Sub Delete(ByVal group As VariableManager.UnitParam.ParamGroup, ByVal indexes() As Integer)
        Dim params As List(Of VariableManager.UnitParam) = Assignable(group, indexes)
        ' Every variable is cleared before a single flush. The first cleared parameter becomes the
        ' selection after Reload.
        If params.Count = 0 Then Return
        For Each param As VariableManager.UnitParam In params
            SetAssigned(param, "")
        Next
        m_unit.FlushAssignInfo()
        Reload(params(0))
    End Sub

    Public Sub PasteInputParam(ByVal indexes() As Integer)
        Paste(VariableManager.UnitParam.ParamGroup.Input, indexes)
    End Sub

    Public Sub PasteOutputParam(ByVal indexes() As Integer)
        Paste(VariableManager.UnitParam.ParamGroup.Output, indexes)
    End Sub

    ''' <summary>
    ''' One copied line goes to every selected row; several lines with one selected row go to the
    ''' rows from it down; as many lines as selected rows pair up in order. Anything else is refused.
    ''' </summary>
    Private Sub Paste(ByVal group As VariableManager.UnitParam.ParamGroup, ByVal indexes() As Integer)
        If s_copiedData Is Nothing OrElse indexes.Length = 0 Then Return
        ' Empty lines are allowed and clear a row's variable. Any other line must yield at least
        ' one strict variable name, or nothing is pasted.
        Dim lines() As String = Split(s_copiedData, Environment.NewLine)
        For Each line As String In lines
            If line <> "" AndAlso VariableManager.Unit.GetVarStrictNamesFromAssignText(line).Length = 0 Then
                ShowError("MessageErrorPasteVar")
                Return
            End If
        Next
        Dim targets As New List(Of Integer)
        Dim values As New List(Of String)
        ' Example: one line pasted onto rows 3, 5 and 7 gives all three rows that line.
        If lines.Length = 1 Then
            For Each index As Integer In indexes
                targets.Add(index)
                values.Add(lines(0))
            Next
        ElseIf indexes.Length = 1 Then
            ' The rows from the selected one down, in the list's order.
            Dim row As Integer = If(group = VariableManager.UnitParam.ParamGroup.Input, GetInputParamRowNoFromIndex(indexes(0)), GetOutputParamRowNoFromIndex(indexes(0)))
            ' row is the selected parameter's shown position. Three lines from shown row 2 go to
            ' shown rows 2, 3 and 4, mapped back to parameter indexes, so folded rows are passed
            ' over. The loop stops after the last shown row, and a selected parameter that isn't
            ' shown (row -1) receives nothing.
            For i As Integer = 0 To lines.Length - 1
                Dim index As Integer = If(group = VariableManager.UnitParam.ParamGroup.Input, GetInputParamIndexFromRowNo(row + i), GetOutputParamIndexFromRowNo(row + i))
                If index < 0 Then Exit For
                targets.Add(index)
                values.Add(lines(i))
            Next
        ElseIf lines.Length = indexes.Length Then
            ' Otherwise the lines and the selected rows must match in count, and they pair up in
            ' selection order; two lines onto three rows is refused.
            targets.AddRange(indexes)
            values.AddRange(lines)
        Else
            ShowError("MessageWarnningPasteVarMulti")
            Return
        End If
        ' Targets that can't take a variable are skipped in SetAssignedList.
        SetAssignedList(group, targets, values)
    End Sub

    Public Sub PasteSequentialInputParam(ByVal indexes() As Integer)
        PasteSequential(VariableManager.UnitParam.ParamGroup.Input, indexes)
    End Sub

    Public Sub PasteSequentialOutputParam(ByVal indexes() As Integer)
        PasteSequential(VariableManager.UnitParam.ParamGroup.Output, indexes)
    End Sub

    ''' <summary>
    ''' One copied variable goes to the selected rows in order, its last numeric element counted
    ''' up a row: "SC.A&amp;(3)" gives (3), (4), (5).
    ''' </summary>
    Private Sub PasteSequential(ByVal group As VariableManager.UnitParam.ParamGroup, ByVal indexes() As Integer)
        If s_copiedData Is Nothing OrElse indexes.Length = 0 Then Return
        Dim lines() As String = Split(s_copiedData, Environment.NewLine)
        If lines.Length <> 1 Then
            ShowError("MessageWarnningPasteVarMulti")
            Return
        End If
        Dim text As String = lines(0)
        ' The last ( and the last ) delimit the element list. Text without both, with ) before (,
        ' or without a strict variable name is refused.
        Dim open As Integer = text.LastIndexOf("("c)
        Dim close As Integer = text.LastIndexOf(")"c)
        If VariableManager.Unit.GetVarStrictNamesFromAssignText(text).Length = 0 OrElse open < 0 OrElse close < open Then
            ShowError("MessageErrorPasteVar")
            Return
        End If
        ' Elements are searched from the end for the last numeric one, and that element counts up.
        ' Example: X(2,7) pasted onto three rows gives X(2,7), X(2,8) and X(2,9). Without any
        ' numeric element nothing is pasted.
        Dim elems() As String = Split(text.Substring(open + 1, close - open - 1), ",")
        Dim counter As Integer = -1
        For i As Integer = elems.Length - 1 To 0 Step -1
            If IsNumeric(elems(i)) Then
                counter = i
                Exit For
            End If
        Next
        If counter < 0 Then
            ShowError("MessageErrorPasteVar")
            Return
        End If
        Dim start As Integer = CInt(elems(counter))
        Dim targets As New List(Of Integer)
        Dim values As New List(Of String)
        ' Counting follows the order of the indexes as given, not the rows' shown order.
        For i As Integer = 0 To indexes.Length - 1
            elems(counter) = (start + i).ToString()
            targets.Add(indexes(i))
            ' Each value is the text up to and including (, then the rejoined elements, then ) and
            ' anything after it.
            values.Add(text.Substring(0, open + 1) & String.Join(",", elems) & text.Substring(close))
        Next
        SetAssignedList(group, targets, values)
    End Sub

    Private Sub SetAssignedList(ByVal group As VariableManager.UnitParam.ParamGroup, ByVal indexes As List(Of Integer), ByVal values As List(Of String))
        Dim first As VariableManager.UnitParam = Nothing
        For i As Integer = 0 To indexes.Count - 1
            Dim param As VariableManager.UnitParam = GetParam(group, indexes(i))
            ' Applies the same checks as Assignable; targets that fail them are skipped and the
            ' others still get their values.
            If param Is Nothing OrElse param.Ident = "" OrElse Not param.CanEditVariable OrElse param.IsReadOnly Then Continue For
            SetAssigned(param, values(i))
            If first Is Nothing Then first = param
        Next
        ' When no target took a value, nothing is flushed or reloaded. Otherwise the first changed
        ' parameter stays selected after Reload.
        If first Is Nothing Then Return
        m_unit.FlushAssignInfo()
        Reload(first)
    End Sub

    Private Sub ShowError(ByVal key As String)
        VariableManager.MessageDialog.ShowMessageDialog(m_view, MessageMgr.GetText(key), MessageMgr.GetText("ErrorTitle"), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
#End Region

End Class
