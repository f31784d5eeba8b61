' Shows the input and output parameters of one unit in two grids and passes the user's actions to
' a UnitPropertyPresenter. The grids hold no row data: OnUpdate sets their row counts from the
' presenter, and the CellValueNeeded, CellFormatting and CellPainting handlers fetch each row's
' parameter through GetInputParam or GetOutputParam. These helpers map a grid row to a parameter
' index and look that index up in the current unit. Group, subgroup and sub-subgroup rows get
' their own text, colours and grid lines. Clipboard keys, expand toggles, variable and value
' buttons, and OK/Cancel go to the presenter, and OnUpdate, driven by refresh flags, brings the
' grids back in line with its state.
Imports System.ComponentModel
Imports FZ_CustomControlXP

Public Class UnitPropertyView
    Inherits AppFrameLib.PanDAView

#Region " Privates "
    ''' <summary>
    ''' Edge length, in pixels, of the square size grip drawn in the bottom-right corner of the
    ''' button panel.
    ''' </summary>
    Private Const SIZEGRIP_SIZE As Integer = 16
    ''' <summary>
    ''' Created on the first paint where the theme defines the status gripper, then reused on later
    ''' paints.
    ''' </summary>
    Private m_sizeGripRenderer As System.Windows.Forms.VisualStyles.VisualStyleRenderer = Nothing

    ''' <summary>
    ''' Bold, underlined version of the form font, used for the name cells of group and subgroup
    ''' rows. It is built once in the constructor so CellFormatting does not create a font for each
    ''' cell.
    ''' </summary>
    Private m_groupHeaderFont As Font = Nothing

    ''' <summary>
    ''' Filled with localised text in SetMessageText.
    ''' </summary>
    Private MESSAGE_DISABLE As String = String.Empty

    ''' <summary>
    ''' Background of group title rows. The same colour is used for the selected state, so selecting
    ''' a title row does not change its look.
    ''' </summary>
    Private TITLE_COLOR As Color = Color.FromArgb(185, 209, 234)
    ''' <summary>
    ''' Background of subgroup rows in every column except the first expand column.
    ''' </summary>
    Private SUBTITLE_COLOR As Color = Color.Honeydew
#End Region
    ''' <summary>
    ''' InitializeComponent must run first, because the header font is derived from Me.Font and
    ''' SetMessageText writes to controls that the designer code creates.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        m_groupHeaderFont = New Font(Me.Font, FontStyle.Bold Or FontStyle.Underline)
        ' The form border does the actual resizing; the grip painted on pnlButtonArea is only
        ' drawn, and no code here hit-tests it.
        Me.FormBorderStyle = FormBorderStyle.Sizable
        SetMessageText()
    End Sub

    ''' <summary>
    ''' Typed access to m_presenter; the handlers below read state from this presenter and send
    ''' actions to it.
    ''' </summary>
    Private ReadOnly Property Presenter() As UnitPropertyPresenter
        Get
            Return m_presenter
        End Get
    End Property

    ''' <summary>
    ''' Loads every caption and header from MessageMgr by key, so the language shown follows the
    ''' message table. The input and output grids share column keys.
    ''' </summary>
    Private Sub SetMessageText()
        btnUpdateAssignVar.Text = MessageMgr.GetText("LinkUnitUpdate")

        tabInputParam.Text = MessageMgr.GetText("Inputparams")
        tabOutputParam.Text = MessageMgr.GetText("OutputParams")
        colInputName.HeaderText = MessageMgr.GetText("ColumnParam")
        colInputVariable.HeaderText = MessageMgr.GetText("ColumnVariable")
        colInputValue.HeaderText = MessageMgr.GetText("ColumnValue")
        colInputDescription.HeaderText = MessageMgr.GetText("ColumnDescription")
        colOutputName.HeaderText = MessageMgr.GetText("ColumnParam")
        colOutputVariable.HeaderText = MessageMgr.GetText("ColumnVariable")
        colOutputValue.HeaderText = MessageMgr.GetText("ColumnValue")
        colOutputDescription.HeaderText = MessageMgr.GetText("ColumnDescription")
        btnOk.Text = MessageMgr.GetText("MenuOK")
        btnCancel.Text = MessageMgr.GetText("MenuCancel")
        chkShowVariable.Text = MessageMgr.GetText("VariableAssignTitle")
        chkShowReadOnly.Text = MessageMgr.GetText("ChkShowReadOnly")
        ' The shortcut hints are literal text. The shortcuts themselves are handled in
        ' dgvInput_KeyDown and dgvOutput_KeyDown, so a change to a key there must be matched here.
        cmenuInParamCut.Text = MessageMgr.GetText("MenuCut") & "  (Ctrl+X)"
        cmenuOutParamCut.Text = MessageMgr.GetText("MenuCut") & "  (Ctrl+X)"
        cmenuInParamCopy.Text = MessageMgr.GetText("MenuCopy") & "  (Ctrl+C)"
        cmenuOutParamCopy.Text = MessageMgr.GetText("MenuCopy") & "  (Ctrl+C)"
        cmenuInParamPaste.Text = MessageMgr.GetText("MenuPaste") & "  (Ctrl+V)"
        cmenuOutParamPaste.Text = MessageMgr.GetText("MenuPaste") & "  (Ctrl+V)"
        cmenuInParamSequentialPaste.Text = MessageMgr.GetText("MenuSequencePaste") & "  (Ctrl+B)"
        cmenuOutParamSequentialPaste.Text = MessageMgr.GetText("MenuSequencePaste") & "  (Ctrl+B)"
        cmenuInParamDelete.Text = MessageMgr.GetText("MenuDelete") & "  (Delete)"
        cmenuOutParamDelete.Text = MessageMgr.GetText("MenuDelete") & "  (Delete)"

        MESSAGE_DISABLE = MessageMgr.GetText("btnEditDisable")

        ' Both grids use the same label text. OnUpdate_AssignTable shows a label only while its
        ' grid has zero rows.
        lblInputNoData.Text = MessageMgr.GetText("lblNoParameter")
        lblOutputNoData.Text = MessageMgr.GetText("lblNoParameter")
    End Sub
    ''' <summary>
    ''' type is a bit mask of RefreshType flags, and each set bit runs one sub-update in a fixed
    ''' order: tool menu, assign table, unit property, parameter selection, parameter area. For
    ''' example, AssignTable Or UnitParamSelect runs OnUpdate_AssignTable and then
    ''' OnUpdate_ParamSelect. That order matters because the selection code checks the row count the
    ''' table update has just set. A type of 0 runs no sub-update, but Update(True) is still called.
    ''' </summary>
    Public Overrides Sub OnUpdate(ByVal sender As Object, ByVal type As Integer)
        Dim refreshMgr As New RefreshManager

        If (type And RefreshType.ToolMenu) <> 0 Then
            OnUpdate_ToolMenu(refreshMgr)
        End If
        If (type And RefreshType.AssignTable) <> 0 Then
            OnUpdate_AssignTable(refreshMgr)
        End If
        If (type And RefreshType.UnitPropertyView) <> 0 Then
            OnUpdate_RefreshUnitProperty(refreshMgr)
        End If
        If (type And RefreshType.UnitParamSelect) <> 0 Then
            OnUpdate_ParamSelect(refreshMgr)
        End If
        If (type And RefreshType.UnitParamArea) <> 0 Then
            OnUpdate_ParamArea(refreshMgr)
        End If
        ' The sub-updates only register their invalidations with refreshMgr; this single call
        ' flushes everything they collected.
        refreshMgr.Update(True)
        refreshMgr = Nothing
    End Sub

    ''' <summary>
    ''' The paste items follow IsParamCopied only while the unit is being edited; outside edit mode
    ''' their Enabled state is left as it was. The Opening handlers below update the plain paste
    ''' items again each time a menu opens.
    ''' </summary>
    Public Sub OnUpdate_ToolMenu(ByVal refreshMgr As RefreshManager)
        Dim unitNo As Integer = Presenter.SetupUnitNo
        If Presenter.IsUnitEditing = True Then
            cmenuInParamPaste.Enabled = Presenter.IsParamCopied
            cmenuOutParamPaste.Enabled = Presenter.IsParamCopied
            cmenuInParamSequentialPaste.Enabled = Presenter.IsParamCopied
            cmenuOutParamSequentialPaste.Enabled = Presenter.IsParamCopied
        End If
    End Sub
    ''' <summary>
    ''' Brings the row counts, no-data labels, variable columns and checkboxes in line with the
    ''' presenter. The grid contents are not copied here: once a grid is invalidated, it asks for
    ''' its values again through CellValueNeeded. Layout is suspended on both grids for the whole
    ''' update, so every exit path must resume it.
    ''' </summary>
    Public Sub OnUpdate_AssignTable(ByVal refreshMgr As RefreshManager)

        dgvInput.SuspendLayout()
        dgvOutput.SuspendLayout()

        Dim unitNo As Integer = Presenter.SetupUnitNo
        dgvInput.Font = Me.Font
        dgvOutput.Font = Me.Font

        Dim unit As VariableManager.Unit = Presenter.GetSetupUnitInfo()
        ' With no unit, both grids are emptied and both no-data labels are shown. This early exit
        ' must resume layout itself, because it skips the ResumeLayout calls at the end.
        If unit Is Nothing Then
            dgvInput.Rows.Clear()
            dgvOutput.Rows.Clear()
            lblInputNoData.Visible = True
            lblOutputNoData.Visible = True
            dgvInput.ResumeLayout()
            dgvOutput.ResumeLayout()
            Exit Sub
        End If

        '-----------------------------
        '   InputParam
        Dim count_input As Integer = Presenter.GetInputParamRowCount()
        ' RowCount is assigned only when it differs, so an unchanged count leaves the existing
        ' rows and the current cell alone. For example, if the presenter still reports 12 rows,
        ' only a repaint follows; if it reports 0, the grid drops to 0 rows and the no-data label
        ' appears.
        If dgvInput.RowCount <> count_input Then
            dgvInput.RowCount = count_input
        End If
        lblInputNoData.Visible = (count_input = 0)
        ' The grid is invalidated even when the count is unchanged, because parameter values may
        ' have changed and a repaint fetches the visible cells again.
        refreshMgr.Invalidate(dgvInput)
        '   OutputParam
        Dim count_output As Integer = Presenter.GetOutputParamRowCount()
        If dgvOutput.RowCount <> count_output Then
            dgvOutput.RowCount = count_output
        End If
        lblOutputNoData.Visible = (count_output = 0)
        refreshMgr.Invalidate(dgvOutput)

        ' Setting Checked can raise CheckedChanged. That handler returns early while IsSuspend is
        ' set; otherwise it writes this same value back to the presenter.
        chkShowVariable.Checked = Presenter.ShowVariable
        ' The variable column and its set-button column are shown or hidden together, in both
        ' grids, following the presenter's ShowVariable flag.
        colInputVariable.Visible = Presenter.ShowVariable
        colInputVariableSet.Visible = Presenter.ShowVariable
        colOutputVariable.Visible = Presenter.ShowVariable
        colOutputVariableSet.Visible = Presenter.ShowVariable
        chkShowReadOnly.Checked = Presenter.ShowReadOnlyParameters

        dgvInput.ResumeLayout()
        dgvOutput.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Moves the current cell to the presenter's selected parameter and scrolls that row to the top
    ''' of its grid. Ordinary parameters select their variable cell when variables are shown, and
    ''' their name cell otherwise, because a DataGridView refuses a hidden cell as the current cell.
    ''' Group rows select the first expand column and subgroup rows select the second. Parameter
    ''' indices and grid rows differ, so the presenter maps one to the other.
    ''' </summary>
    Public Sub OnUpdate_ParamSelect(ByVal refreshMgr As RefreshManager)
        Dim param As VariableManager.UnitParam = Presenter.SetupUnitParam
        ' With no selected parameter, the current selection is kept.
        If param Is Nothing Then : Exit Sub : End If

        Dim colIndex As Integer = 0
        Dim rowNo As Integer = 0
        Dim sourceDgv As DataGridView = Nothing

        If param.Type = VariableManager.UnitParam.ParamType.InputParamGroup Then          '   インプットパラメータ
            sourceDgv = dgvInput
            rowNo = Presenter.GetInputParamRowNoFromIndex(param.Index)
            If Presenter.ShowVariable Then
                colIndex = colInputVariable.Index
            Else
                colIndex = colInputName.Index
            End If
        ElseIf param.Type = VariableManager.UnitParam.ParamType.OutputParamGroup Then    '   アウトプットパラメータ
            sourceDgv = dgvOutput
            rowNo = Presenter.GetOutputParamRowNoFromIndex(param.Index)
            If Presenter.ShowVariable Then
                colIndex = colOutputVariable.Index
            Else
                colIndex = colOutputName.Index
            End If
        ElseIf param.Type = VariableManager.UnitParam.ParamType.ParamGroup Then   '   グループタイトル
            If param.DataGroup = VariableManager.UnitParam.ParamGroup.Input Then
                sourceDgv = dgvInput
                colIndex = colInputExpand.Index
                rowNo = Presenter.GetInputParamRowNoFromIndex(param.Index)
            Else
                sourceDgv = dgvOutput
                colIndex = colOutputExpand.Index
                rowNo = Presenter.GetOutputParamRowNoFromIndex(param.Index)
            End If
        ElseIf param.Type = VariableManager.UnitParam.ParamType.ParamSubGroup Then   '   グループサブタイトル
            If param.DataGroup = VariableManager.UnitParam.ParamGroup.Input Then
                sourceDgv = dgvInput
                colIndex = colInputExpandSub.Index
                rowNo = Presenter.GetInputParamRowNoFromIndex(param.Index)
            Else
                sourceDgv = dgvOutput
                colIndex = colOutputExpandSub.Index
                rowNo = Presenter.GetOutputParamRowNoFromIndex(param.Index)
            End If
        End If
        ' A type not matched above, such as ParamSubSubGroup, leaves sourceDgv as Nothing, and the
        ' selection stays unchanged.
        If sourceDgv Is Nothing Then : Exit Sub : End If

        ' A row number that is negative, or at or past RowCount (for example 5 in a grid of 5
        ' rows), clears the current cell instead of indexing past the rows.
        If sourceDgv.RowCount > rowNo AndAlso rowNo >= 0 Then
            Dim cell As DataGridViewCell = sourceDgv.Rows(rowNo).Cells(colIndex)
            sourceDgv.SuspendLayout()
            sourceDgv.CurrentCell = sourceDgv.Rows(rowNo).Cells(colIndex)
            ' Puts the selected row at the top of the visible area.
            sourceDgv.FirstDisplayedScrollingRowIndex = rowNo
            sourceDgv.ResumeLayout()
        Else
            sourceDgv.CurrentCell = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Sets the window caption to the unit number, a dot and the unit title, with the StatusEditing
    ''' text in front while the unit is being edited. For example, unit 3 with title "Feed" gives
    ''' "3.Feed", and during editing the editing prefix is placed before it. Both grids are then
    ''' marked for repaint.
    ''' </summary>
    Public Sub OnUpdate_ParamArea(ByVal refreshMgr As RefreshManager)
        Dim unitNo As Integer = Presenter.SetupUnitNo
        Dim isEditing As Boolean = Presenter.IsUnitEditing
        Me.Text = unitNo.ToString() & "." & Presenter.SetupUnitTitle
        If isEditing Then
            Me.Text = MessageMgr.GetText("StatusEditing") & Me.Text
        End If
        refreshMgr.Invalidate(dgvInput)
        refreshMgr.Invalidate(dgvOutput)
    End Sub
    ''' <summary>
    ''' Only marks both grids for repaint; row counts are not touched, so adding or removing rows
    ''' needs the AssignTable flag.
    ''' </summary>
    Public Sub OnUpdate_RefreshUnitProperty(ByVal refreshMgr As RefreshManager)
        refreshMgr.Invalidate(dgvInput)
        refreshMgr.Invalidate(dgvOutput)
    End Sub

    ''' <summary>
    ''' Paints the grip into the bottom-right 16-pixel square of the button panel. It uses the
    ''' themed gripper when visual styles are active and define that element, and ControlPaint's
    ''' classic grip otherwise. For example, a 400x40 client area puts the grip at (384, 24) with a
    ''' size of 16x16.
    ''' </summary>
    Private Sub pnlBottom_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlButtonArea.Paint
        Dim sz As Size = pnlButtonArea.ClientSize
        Dim gripRect As New Rectangle(sz.Width - SIZEGRIP_SIZE, sz.Height - SIZEGRIP_SIZE, SIZEGRIP_SIZE, SIZEGRIP_SIZE)

        If Application.RenderWithVisualStyles AndAlso VisualStyles.VisualStyleRenderer.IsElementDefined(VisualStyles.VisualStyleElement.Status.Gripper.Normal) Then
            If m_sizeGripRenderer Is Nothing Then
                m_sizeGripRenderer = New System.Windows.Forms.VisualStyles.VisualStyleRenderer(VisualStyles.VisualStyleElement.Status.Gripper.Normal)
            End If
            m_sizeGripRenderer.DrawBackground(e.Graphics, gripRect)
        Else
            ControlPaint.DrawSizeGrip(e.Graphics, pnlButtonArea.BackColor, gripRect)
        End If
    End Sub

    ''' <summary>
    ''' The grip's position depends on the client size, so the whole panel is repainted on each
    ''' resize; otherwise the old grip could stay at its previous position.
    ''' </summary>
    Private Sub pnlBottom_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlButtonArea.Resize
        pnlButtonArea.Invalidate()
    End Sub

    Private Sub UnitPropertyView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    ''' <summary>
    ''' A close started by the user is cancelled, so the view stays alive and can be shown again.
    ''' Closes for any other CloseReason, such as application exit, still go through.
    ''' </summary>
    Private Sub UnitPropertyView_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If (e.CloseReason = CloseReason.UserClosing) Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Paste is re-checked each time the menu opens, so a copy made since the last refresh is
    ''' picked up. Sequential paste is only updated in OnUpdate_ToolMenu.
    ''' </summary>
    Private Sub cmenuInParam_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmenuInputParam.Opening
        cmenuInParamPaste.Enabled = Presenter.IsParamCopied
    End Sub
    ''' <summary>
    ''' Output-grid counterpart of the input menu check above.
    ''' </summary>
    Private Sub cmenuOutParam_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmenuOutputParam.Opening
        cmenuOutParamPaste.Enabled = Presenter.IsParamCopied
    End Sub
    ''' <summary>
    ''' Like the other user handlers here, this does nothing while IsSuspend is set. Ending the edit
    ''' itself is the presenter's job.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If IsSuspend = True Then : Exit Sub : End If
        Presenter.EndEditUnitOk()
    End Sub

    ''' <summary>
    ''' Discards the edit through the presenter; the view changes nothing itself.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If IsSuspend = True Then : Exit Sub : End If
        Presenter.EndEditUnitCancel()
    End Sub

    ''' <summary>
    ''' Only stores the flag in the presenter; the columns are shown or hidden when
    ''' OnUpdate_AssignTable runs.
    ''' </summary>
    Private Sub chkShowVariable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowVariable.CheckedChanged
        If IsSuspend = True Then : Exit Sub : End If
        Presenter.ShowVariable = chkShowVariable.Checked
    End Sub

    ''' <summary>
    ''' Stores the read-only filter in the presenter; the grid rows change only when a later update
    ''' sets new row counts.
    ''' </summary>
    Private Sub chkShowReadOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowReadOnly.CheckedChanged
        If IsSuspend = True Then : Exit Sub : End If
        Presenter.ShowReadOnlyParameters = chkShowReadOnly.Checked
    End Sub

    ''' <summary>
    ''' The button's caption comes from the "LinkUnitUpdate" key; the work is done entirely by the
    ''' presenter.
    ''' </summary>
    Private Sub btnUpdateAssignVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateAssignVar.Click
        If IsSuspend = True Then : Exit Sub : End If
        Presenter.ApplyVarValue()
    End Sub
    ''' <summary>
    ''' Collects the parameter indices of the selected cells, counting only cells in the variable
    ''' column, so a fully selected row adds its index once. The indices are sorted because
    ''' SelectedCells follows selection order, not row order. For example, selecting the variable
    ''' cells of rows 7, 2 and 4 gives their three indices in ascending order. When no variable cell
    ''' is selected, the array is empty.
    ''' </summary>
    Private Function GetInputSelectedIndex() As Integer()
        Dim result As New List(Of Integer)
        For Each cell As DataGridViewCell In dgvInput.SelectedCells
            If cell.ColumnIndex = colInputVariable.Index Then
                result.Add(Presenter.GetInputParamIndexFromRowNo(cell.RowIndex))
            End If
        Next
        result.Sort()
        Return result.ToArray
    End Function
    ''' <summary>
    ''' Resolves a grid cell to its input parameter, or returns Nothing for a negative column, a
    ''' negative mapped index, a missing unit, an empty list, or an index at or past the list's end.
    ''' The grid handlers exit on Nothing, so a grid row count that is ahead of the parameter list
    ''' cannot index past it.
    ''' </summary>
    Private Function GetInputParam(ByVal rowIndex As Integer, ByVal columnIndex As Integer) As VariableManager.UnitParam
        Dim index As Integer = Presenter.GetInputParamIndexFromRowNo(rowIndex)
        If index < 0 OrElse columnIndex < 0 Then : Return Nothing : End If
        Dim unit As VariableManager.Unit = Presenter.GetSetupUnitInfo()
        If unit Is Nothing Then : Return Nothing : End If
        Dim params As List(Of VariableManager.UnitParam) = unit.InputParams
        If params Is Nothing OrElse params.Count <= 0 Then : Return Nothing : End If
        If params.Count <= index Then : Return Nothing : End If

        Return params(index)
    End Function
    ''' <summary>
    ''' In virtual mode, cell text comes from here. Group rows fill only the expand and name cells,
    ''' with "-" when the group is visible and "+" when it is collapsed. Subgroup rows get the same
    ''' treatment for the second expand column, and then also pass through the ordinary column chain
    ''' below. That chain also gives them variable, value and description text.
    ''' </summary>
    Private Sub dgvInput_CellValueNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dgvInput.CellValueNeeded
        Dim param As VariableManager.UnitParam = GetInputParam(e.RowIndex, e.ColumnIndex)
        If param Is Nothing Then : Exit Sub : End If

        If param.Type = VariableManager.UnitParam.ParamType.ParamGroup Then               '   グループタイトル
            If e.ColumnIndex = colInputExpand.Index Then
                If Presenter.GetInputGroupVisible(param.Index) Then
                    e.Value = "-"
                Else
                    e.Value = "+"
                End If
            ElseIf e.ColumnIndex = colInputName.Index Then
                e.Value = param.DisplayName
            End If
        Else
            If param.Type = VariableManager.UnitParam.ParamType.ParamSubGroup Then        '   グループサブタイトル
                If e.ColumnIndex = colInputExpandSub.Index Then
                    If Presenter.GetInputSubGroupVisible(param.Index) Then
                        e.Value = "-"
                    Else
                        e.Value = "+"
                    End If
                ElseIf e.ColumnIndex = colInputName.Index Then
                    e.Value = param.DisplayName
                End If
            End If
            ' Column values for every non-group row. The arrow label column is fixed text, and the
            ' set buttons show a glyph rather than data.
            If e.ColumnIndex = colInputVariable.Index Then             '   変数
                e.Value = param.AssignedVariable
            ElseIf e.ColumnIndex = colInputVariableSet.Index Then      '   設定ボタン
                e.Value = "..."
            ElseIf e.ColumnIndex = colInputLabel.Index Then            '   ラベル
                e.Value = "→"
            ElseIf e.ColumnIndex = colInputName.Index Then             '   パラメータ名
                e.Value = param.DisplayName
            ElseIf e.ColumnIndex = colInputValue.Index Then            '   値
                e.Value = param.Value
            ElseIf e.ColumnIndex = colInputValueSet.Index Then         '   設定ボタン
                ' The value button shows "..." while no variable is assigned, and a different
                ' glyph once one is.
                If param.AssignedVariable = "" Then
                    e.Value = "..."
                Else
                    e.Value = "◀"
                End If
            ElseIf e.ColumnIndex = colInputDescription.Index Then      '   説明
                e.Value = param.Comment
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chooses colours, fonts and alignment by row type. Title rows use the same colour for normal
    ''' and selected states, so selection does not show on them. For ordinary rows, a disabled
    ''' parameter turns its name, description and unassigned value grey on light grey. Gold marks
    ''' cells that the user cannot change.
    ''' </summary>
    Private Sub dgvInput_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvInput.CellFormatting
        Dim param As VariableManager.UnitParam = GetInputParam(e.RowIndex, e.ColumnIndex)
        If param Is Nothing Then : Exit Sub : End If

        If param.Type = VariableManager.UnitParam.ParamType.ParamGroup Then               '   グループ
            e.CellStyle.BackColor = TITLE_COLOR
            e.CellStyle.SelectionBackColor = TITLE_COLOR
            If e.ColumnIndex = colInputExpand.Index Then
                e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ElseIf e.ColumnIndex = colInputName.Index Then
                e.CellStyle.Font = m_groupHeaderFont
            End If
        ElseIf param.Type = VariableManager.UnitParam.ParamType.ParamSubGroup Then        '   サブグループ
            ' The first expand column of a subgroup row keeps the default style; only the other
            ' columns take the subgroup colour.
            If e.ColumnIndex <> colInputExpand.Index Then
                e.CellStyle.BackColor = SUBTITLE_COLOR
                e.CellStyle.SelectionBackColor = SUBTITLE_COLOR
            End If
            If e.ColumnIndex = colInputExpandSub.Index Then
                e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ElseIf e.ColumnIndex = colInputName.Index Then
                e.CellStyle.Font = m_groupHeaderFont
            End If
        ElseIf param.Type = VariableManager.UnitParam.ParamType.ParamSubSubGroup Then        '   サブグループ
            ' Read-only sub-subgroup rows are gold except in the two expand columns. Otherwise,
            ' the whole row, expand columns included, is light grey.
            If param.IsReadOnly AndAlso e.ColumnIndex <> colInputExpand.Index AndAlso e.ColumnIndex <> colInputExpandSub.Index Then
                e.CellStyle.BackColor = Color.Gold
                e.CellStyle.SelectionBackColor = Color.Gold
            Else
                e.CellStyle.BackColor = Color.LightGray
                e.CellStyle.SelectionBackColor = Color.LightGray
            End If
        Else
            ' These defaults change only for a disabled parameter, and only the name, description
            ' and value columns use them.
            Dim foreColor As Color = Color.Black
            Dim backColor As Color = Color.White
            If param.IsEnable = False Then
                foreColor = Color.Gray
                backColor = Color.LightGray
            End If
            If e.ColumnIndex = colInputVariable.Index Then             '   変数
                ' The text colour of the variable cell depends on the scope string returned for
                ' the assigned variable: "SY" is red, "SC" and anything else are black.
                Dim indet As String = VariableManager.Variable.GetScopeIndet(param.AssignedVariable)
                If indet = "SC" Then
                    e.CellStyle.ForeColor = Color.Black
                ElseIf indet = "SY" Then
                    e.CellStyle.ForeColor = Color.Red
                Else
                    e.CellStyle.ForeColor = Color.Black
                End If
                ' The variable cell and its button are gold when the variable cannot be edited or
                ' the parameter is read-only; the same condition hides the button in CellPainting.
                If param.CanEditVariable = False OrElse param.IsReadOnly Then
                    e.CellStyle.BackColor = Color.Gold
                    e.CellStyle.SelectionBackColor = Color.Gold
                End If
            ElseIf e.ColumnIndex = colInputVariableSet.Index Then      '   設定ボタン
                If param.CanEditVariable = False OrElse param.IsReadOnly Then
                    e.CellStyle.BackColor = Color.Gold
                    e.CellStyle.SelectionBackColor = Color.Gold
                End If
            ElseIf e.ColumnIndex = colInputValue.Index Then            '   値
                ' Read-only takes precedence: a read-only value is gold even when a variable is
                ' assigned. Without an assignment, the value uses the enable-dependent colours.
                ' With an assignment, it uses a fixed highlight colour with black selected text.
                If param.IsReadOnly Then
                    e.CellStyle.ForeColor = foreColor
                    e.CellStyle.BackColor = Color.Gold
                    e.CellStyle.SelectionForeColor = foreColor
                    e.CellStyle.SelectionBackColor = Color.Gold
                ElseIf param.AssignedVariable = "" Then
                    ' 変数割り当てなしの場合
                    e.CellStyle.ForeColor = foreColor
                    e.CellStyle.BackColor = backColor
                    e.CellStyle.SelectionForeColor = foreColor
                    e.CellStyle.SelectionBackColor = backColor
                Else
                    ' 変数に割り当てられている場合
                    e.CellStyle.BackColor = Color.FromArgb(186, 241, 227)
                    e.CellStyle.SelectionBackColor = Color.FromArgb(186, 241, 227)
                    e.CellStyle.SelectionForeColor = Color.Black
                End If
            ElseIf e.ColumnIndex = colInputValueSet.Index Then         '   設定ボタン
                ' A read-only value button only gets a gold background here; CellPainting also
                ' leaves its glyph undrawn.
                If param.IsReadOnly Then
                    e.CellStyle.BackColor = Color.Gold
                    e.CellStyle.SelectionBackColor = Color.Gold
                End If
            ElseIf e.ColumnIndex = colInputName.Index Then       '   パラメータ名
                e.CellStyle.ForeColor = foreColor
                e.CellStyle.SelectionForeColor = foreColor
                If param.IsReadOnly Then
                    e.CellStyle.BackColor = Color.Gold
                    e.CellStyle.SelectionBackColor = Color.Gold
                End If
            ElseIf e.ColumnIndex = colInputDescription.Index Then      '   説明
                e.CellStyle.ForeColor = foreColor
                e.CellStyle.SelectionForeColor = foreColor
                If param.IsReadOnly Then
                    e.CellStyle.BackColor = Color.Gold
                    e.CellStyle.SelectionBackColor = Color.Gold
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' A non-empty ErrorText makes the grid show its error mark in the variable cell when the
    ''' presenter rejects the assigned variable. Other columns never get error text.
    ''' </summary>
    Private Sub dgvInput_CellErrorTextNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellErrorTextNeededEventArgs) Handles dgvInput.CellErrorTextNeeded
        Dim param As VariableManager.UnitParam = GetInputParam(e.RowIndex, e.ColumnIndex)
        If param Is Nothing Then : Exit Sub : End If

        If e.ColumnIndex = colInputVariable.Index Then                   '   変数
            If Presenter.IsCorrectAssignSetting(param.AssignedVariable) = False Then
                e.ErrorText = MessageMgr.GetText("MessageAssignSettingError")
            End If
        End If
    End Sub
    ''' <summary>
    ''' For the header cells of the two expand columns, the header is drawn without its text, and an
    ''' ImageList1 icon is centred in it. Image 0 is used when the column is collapsed and image 1
    ''' otherwise. For example, a cell 20 pixels wide with a 16-pixel image places the icon 2 pixels
    ''' in. Row cells are drawn by row type with their own gray grid lines, and they set Handled, so
    ''' the grid does not paint over them.
    ''' </summary>
    Private Sub dgvInput_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvInput.CellPainting

        If e.RowIndex = -1 Then
            If e.ColumnIndex = colInputExpand.Index OrElse e.ColumnIndex = colInputExpandSub.Index Then
                Dim imgLocation As Point = New Point( _
                    e.CellBounds.X + (e.CellBounds.Width - ImageList1.ImageSize.Width) \ 2, _
                    e.CellBounds.Y + (e.CellBounds.Height - ImageList1.ImageSize.Height) \ 2)
                ' The first expand column reads the Column0 flag and the second the Column1 flag;
                ' these are the same flags toggled in dgvInput_ColumnHeaderMouseClick.
                Dim isCollapsed As Boolean = Presenter.InputColumn0Collapsed
                If e.ColumnIndex = colInputExpandSub.Index Then
                    isCollapsed = Presenter.InputColumn1Collapsed
                End If
                '   ヘッダーのボタンセルをいったん描画
                e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.ContentForeground)
                If isCollapsed Then
                    e.Graphics.DrawImage(ImageList1.Images(0), imgLocation.X, imgLocation.Y, ImageList1.ImageSize.Width, ImageList1.ImageSize.Height)
                Else
                    e.Graphics.DrawImage(ImageList1.Images(1), imgLocation.X, imgLocation.Y, ImageList1.ImageSize.Width, ImageList1.ImageSize.Height)
                End If
                e.Handled = True
                Exit Sub
            End If
        End If

        ' A cell with no parameter behind it falls back to the grid's default painting.
        Dim param As VariableManager.UnitParam = GetInputParam(e.RowIndex, e.ColumnIndex)
        If param Is Nothing Then : Exit Sub : End If

        ' For a group row, only the expand and name cells get their content painted; the other
        ' cells get background only, so the title reads as one band. A top line is drawn at Y-1,
        ' one pixel above the cell's top, and a bottom line at Bottom-1.
        If param.Type = VariableManager.UnitParam.ParamType.ParamGroup Then                 '   グループ
            If e.ColumnIndex = colInputExpand.Index Then               '   ボタン
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                e.Handled = True
            ElseIf e.ColumnIndex = colInputName.Index Then             '   パラメータ名
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                e.Handled = True
            Else
                e.PaintBackground(e.CellBounds, False)
                e.Handled = True
            End If
            e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)   ' 下罫線
            e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Y - 1, e.CellBounds.Right - 1, e.CellBounds.Y - 1)   ' 上罫線
            ' Vertical lines are drawn only for columns whose index is not greater than the second
            ' expand column, so this check depends on column order. Past that point, the band has
            ' no vertical dividers.
            If e.ColumnIndex <= colInputExpandSub.Index Then
                e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Top, e.CellBounds.X, e.CellBounds.Bottom - 1)   ' 左罫線
            End If
        ElseIf param.Type = VariableManager.UnitParam.ParamType.ParamSubGroup Then                 '   サブグループ
            ' For a subgroup row, only the second expand cell and the name cell get content. The
            ' first expand column gets no bottom line, so the parent group's column looks
            ' unbroken.
            If e.ColumnIndex = colInputExpandSub.Index Then
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                e.Handled = True
            ElseIf e.ColumnIndex = colInputName.Index Then             '   パラメータ名
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                e.Handled = True
            Else
                e.PaintBackground(e.CellBounds, False)
                e.Handled = True
            End If
            If e.ColumnIndex <> colInputExpand.Index Then
                e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)   ' 下罫線
            End If
            ' Vertical lines are drawn up to the name column and not after it, so the rest of the
            ' subgroup row stays one band.
            If e.ColumnIndex <= colInputName.Index Then
                e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Top, e.CellBounds.X, e.CellBounds.Bottom - 1)   ' 左罫線
            End If
        ElseIf param.Type = VariableManager.UnitParam.ParamType.ParamSubSubGroup Then                 '   サブグループ
            ' For a sub-subgroup row, the name and description cells get content, and the value
            ' button is drawn only when the row is not read-only. The other cells show background
            ' only, so variable and value text stay hidden.
            If e.ColumnIndex = colInputName.Index Then     '   パラメータ名
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                e.Handled = True
            ElseIf e.ColumnIndex = colInputDescription.Index Then      '   説明
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                e.Handled = True
            ElseIf e.ColumnIndex = colInputValueSet.Index Then         '   設定ボタン
                If param.IsReadOnly Then
                    e.PaintBackground(e.CellBounds, False)
                    e.Handled = True
                Else
                    e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                    e.Handled = True
                End If
            Else
                e.PaintBackground(e.CellBounds, False)
                e.Handled = True
            End If
            If e.ColumnIndex <> colInputExpand.Index AndAlso e.ColumnIndex <> colInputExpandSub.Index Then
                e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)   ' 下罫線
            End If
            ' The variable, variable-button and value cells get no left line, so they read as a
            ' single blank area.
            If e.ColumnIndex <> colInputVariable.Index AndAlso e.ColumnIndex <> colInputVariableSet.Index AndAlso e.ColumnIndex <> colInputValue.Index Then
                e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Top, e.CellBounds.X, e.CellBounds.Bottom - 1)   ' 左罫線
            End If
        Else
            ' For an ordinary row, the expand cells are blank. The value button is drawn only when
            ' the row is not read-only, and the variable button only when the variable is editable
            ' and the row is not read-only. These are the same conditions that CellContentClick
            ' uses, so a hidden button also does nothing.
            If e.ColumnIndex = colInputExpand.Index Then
                e.PaintBackground(e.CellBounds, False)
                e.Handled = True
            ElseIf e.ColumnIndex = colInputExpandSub.Index Then
                e.PaintBackground(e.CellBounds, False)
                e.Handled = True
            ElseIf e.ColumnIndex = colInputValueSet.Index Then         '   設定ボタン
                If param.IsReadOnly Then
                    e.PaintBackground(e.CellBounds, False)
                    e.Handled = True
                Else
                    e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                    e.Handled = True
                End If
            ElseIf e.ColumnIndex = colInputVariableSet.Index Then      '   設定ボタン
                If param.CanEditVariable AndAlso param.IsReadOnly = False Then
                    e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                    e.Handled = True
                Else
                    e.PaintBackground(e.CellBounds, False)
                    e.Handled = True
                End If
            Else
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                e.Handled = True
            End If
            If e.ColumnIndex <> colInputExpand.Index AndAlso e.ColumnIndex <> colInputExpandSub.Index Then
                e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)   ' 下罫線
            End If
            e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Top, e.CellBounds.X, e.CellBounds.Bottom - 1)   ' 左罫線
        End If
    End Sub

    ''' <summary>
    ''' Sends a click to the presenter by row type and column. Group and subgroup rows toggle their
    ''' own visibility. Sub-subgroup rows can only open the value editor, and only when they are not
    ''' read-only. Ordinary rows can open the variable assignment, under the same conditions
    ''' CellPainting uses, or the value editor when they are not read-only.
    ''' </summary>
    Private Sub dgvInput_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvInput.CellContentClick
        If IsSuspend = True Then : Exit Sub : End If
        Dim param As VariableManager.UnitParam = GetInputParam(e.RowIndex, e.ColumnIndex)
        If param Is Nothing Then : Exit Sub : End If

        If param.Type = VariableManager.UnitParam.ParamType.ParamGroup Then               '   グループタイトル
            If e.ColumnIndex = colInputExpand.Index Then               '   ボタン
                Presenter.ChangeInputGroupVisible(param.Index)
            End If
        ElseIf param.Type = VariableManager.UnitParam.ParamType.ParamSubGroup Then        '   グループサブタイトル
            If e.ColumnIndex = colInputExpandSub.Index Then            '   ボタン
                Presenter.ChangeInputSubGroupVisible(param.Index)
            End If
        ElseIf param.Type = VariableManager.UnitParam.ParamType.ParamSubSubGroup Then        '   グループサブタイトル
            If e.ColumnIndex = colInputValueSet.Index AndAlso param.IsReadOnly = False Then         '   設定ボタン
                Presenter.SetInputValue(param.Index)
            End If
        Else
            If e.ColumnIndex = colInputVariableSet.Index Then          '   設定ボタン
                If param.CanEditVariable AndAlso param.IsReadOnly = False Then
                    Presenter.AssignInputVariable(param.Index)
                End If
            ElseIf e.ColumnIndex = colInputValueSet.Index AndAlso param.IsReadOnly = False Then         '   設定ボタン
                Presenter.SetInputValue(param.Index)
            End If
        End If
    End Sub
    Private Sub dgvInput_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvInput.CellMouseDown
        ' The grid shows the menu of its Variable column through its own menu, as Mono's grid
        ' opens no column's menu.
        dgvInput.ContextMenuStrip = If(e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0, dgvInput.Columns(e.ColumnIndex).ContextMenuStrip, Nothing)
        ' A right click on an unselected cell moves the current cell there, so the menu acts on
        ' the clicked row. A right click inside an existing selection keeps that selection, so cut
        ' and copy still cover every selected row.
        If e.Button = MouseButtons.Right AndAlso _
            e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            Dim cell As DataGridViewCell = dgvInput(e.ColumnIndex, e.RowIndex)
            If cell.Selected = False Then
                dgvInput.CurrentCell = cell
            End If
        End If
        ' The whole menu is disabled for group and subgroup rows and whenever the unit is not
        ' being edited. For example, right-clicking a group title while editing opens nothing
        ' useful.
        Dim index As Integer = Presenter.GetInputParamIndexFromRowNo(e.RowIndex)
        If Presenter.IsInputParamGroup(index) OrElse _
            Presenter.IsInputParamSubGroup(index) OrElse _
            (Presenter.IsUnitEditing = False) Then
            cmenuInputParam.Enabled = False
        Else
            cmenuInputParam.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Clicking either expand header flips its collapse flag in the presenter; the header icon
    ''' painted in dgvInput_CellPainting reads the same flag.
    ''' </summary>
    Private Sub dgvInput_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvInput.ColumnHeaderMouseClick
        If IsSuspend = True Then : Exit Sub : End If
        If e.ColumnIndex = colInputExpand.Index Then
            Presenter.InputColumn0Collapsed = Not Presenter.InputColumn0Collapsed
        ElseIf e.ColumnIndex = colInputExpandSub.Index Then
            Presenter.InputColumn1Collapsed = Not Presenter.InputColumn1Collapsed
        End If
    End Sub

    ''' <summary>
    ''' Active only while the unit is being edited. KeyData is compared whole, so Ctrl+C is Keys.C
    ''' Or Keys.Control and matches, while Ctrl+Shift+C matches no case. Delete acts without a
    ''' modifier. Each action receives the sorted indices from GetInputSelectedIndex.
    ''' </summary>
    Private Sub dgvInput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvInput.KeyDown
        If IsSuspend = True Then : Exit Sub : End If
        If Presenter.IsUnitEditing = False Then : Exit Sub : End If
        Select Case e.KeyData
            Case Keys.C Or Keys.Control
                Presenter.CopyInputParam(GetInputSelectedIndex())
            Case Keys.X Or Keys.Control
                Presenter.CutInputParam(GetInputSelectedIndex())
            Case Keys.V Or Keys.Control
                Presenter.PasteInputParam(GetInputSelectedIndex())
            Case Keys.B Or Keys.Control
                Presenter.PasteSequentialInputParam(GetInputSelectedIndex())
            Case Keys.Delete
                Presenter.DeleteInputParam(GetInputSelectedIndex())
        End Select
    End Sub

    ''' <summary>
    ''' The context menu items use the same selection helper as the shortcut keys, so both routes
    ''' act on the same parameters. Unlike the keys, these items do not check IsUnitEditing here;
    ''' they rely on dgvInput_CellMouseDown disabling the menu.
    ''' </summary>
    Private Sub cmenuInParamCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmenuInParamCut.Click
        If IsSuspend = True Then : Exit Sub : End If
        Presenter.CutInputParam(GetInputSelectedIndex())
    End Sub

    Private Sub cmenuInParamCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmenuInParamCopy.Click
        If IsSuspend = True Then : Exit Sub : End If
        Presenter.CopyInputParam(GetInputSelectedIndex())
    End Sub

    Private Sub cmenuInParamPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmenuInParamPaste.Click
        If IsSuspend = True Then : Exit Sub : End If
        Presenter.PasteInputParam(GetInputSelectedIndex())
    End Sub

    ''' <summary>
    ''' Sequential paste gets the same sorted index list as a normal paste; how the copied values
    ''' are spread over it is up to the presenter.
    ''' </summary>
    Private Sub cmenuInParamSequentialPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmenuInParamSequentialPaste.Click
        If IsSuspend = True Then : Exit Sub : End If
        Presenter.PasteSequentialInputParam(GetInputSelectedIndex())
    End Sub

    Private Sub cmenuInParamDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmenuInParamDelete.Click
        If IsSuspend = True Then : Exit Sub : End If
        Presenter.DeleteInputParam(GetInputSelectedIndex())
    End Sub

    ''' <summary>
    ''' Output version of GetInputSelectedIndex: only selected variable-column cells count, and the
    ''' indices are returned in ascending order.
    ''' </summary>
    Private Function GetOutputSelectedIndex() As Integer()
        Dim result As New List(Of Integer)
        For Each cell As DataGridViewCell In dgvOutput.SelectedCells
            If cell.ColumnIndex = colOutputVariable.Index Then
                result.Add(Presenter.GetOutputParamIndexFromRowNo(cell.RowIndex))
            End If
        Next

        result.Sort()
        Return result.ToArray
    End Function
    ''' <summary>
    ''' Output version of GetInputParam, reading from the unit's OutputParams with the same guards.
    ''' </summary>
    Private Function GetOutputParam(ByVal rowIndex As Integer, ByVal columnIndex As Integer) As VariableManager.UnitParam
        Dim index As Integer = Presenter.GetOutputParamIndexFromRowNo(rowIndex)
        If index < 0 OrElse columnIndex < 0 Then : Return Nothing : End If
        Dim unit As VariableManager.Unit = Presenter.GetSetupUnitInfo()
        If unit Is Nothing Then : Return Nothing : End If
        Dim params As List(Of VariableManager.UnitParam) = unit.OutputParams
        If params Is Nothing OrElse params.Count <= 0 Then : Return Nothing : End If
        If params.Count <= index Then : Return Nothing : End If

        Return params(index)
    End Function
    ''' <summary>
    ''' Output text has no subgroup branch, so subgroup rows fill their cells through the ordinary
    ''' chain. There is no value-button column here. Group rows show "-" when visible and "+" when
    ''' collapsed.
    ''' </summary>
    Private Sub dgvOutput_CellValueNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dgvOutput.CellValueNeeded
        Dim param As VariableManager.UnitParam = GetOutputParam(e.RowIndex, e.ColumnIndex)
        If param Is Nothing Then : Exit Sub : End If

        If param.Type = VariableManager.UnitParam.ParamType.ParamGroup Then               '   グループタイトル
            If e.ColumnIndex = colOutputExpand.Index Then
                If Presenter.GetOutputGroupVisible(param.Index) Then : e.Value = "-" : Else : e.Value = "+" : End If
            ElseIf e.ColumnIndex = colOutputName.Index Then
                e.Value = param.DisplayName
            End If
        Else
            If e.ColumnIndex = colOutputVariable.Index Then            '   変数
                e.Value = param.AssignedVariable
            ElseIf e.ColumnIndex = colOutputVariableSet.Index Then     '   設定ボタン
                e.Value = "..."
            ElseIf e.ColumnIndex = colOutputLabel.Index Then           '   ラベル
                e.Value = "→"
            ElseIf e.ColumnIndex = colOutputName.Index Then            '   パラメータ名
                e.Value = param.DisplayName
            ElseIf e.ColumnIndex = colOutputValue.Index Then           '   値
                e.Value = param.Value
            ElseIf e.ColumnIndex = colOutputDescription.Index Then     '   説明
                e.Value = param.Comment
            End If
        End If
    End Sub
    ''' <summary>
    ''' For output group rows, the header font is applied to every column except the first expand
    ''' column, not just the name column. Output rows have no read-only or disabled colouring. Value
    ''' cells are light grey while unassigned and use the highlight colour once a variable is
    ''' assigned.
    ''' </summary>
    Private Sub dgvOutput_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvOutput.CellFormatting
        Dim param As VariableManager.UnitParam = GetOutputParam(e.RowIndex, e.ColumnIndex)
        If param Is Nothing Then : Exit Sub : End If

        If param.Type = VariableManager.UnitParam.ParamType.ParamGroup Then               '   グループ
            e.CellStyle.BackColor = TITLE_COLOR
            e.CellStyle.SelectionBackColor = TITLE_COLOR
            If e.ColumnIndex = colOutputExpand.Index Then
                e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Else
                e.CellStyle.Font = m_groupHeaderFont
            End If
        ElseIf param.Type = VariableManager.UnitParam.ParamType.ParamSubGroup Then        '   サブグループ
            If e.ColumnIndex <> colOutputExpand.Index Then
                e.CellStyle.BackColor = SUBTITLE_COLOR
                e.CellStyle.SelectionBackColor = SUBTITLE_COLOR
            End If
            If e.ColumnIndex = colOutputExpandSub.Index Then
                e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ElseIf e.ColumnIndex = colOutputName.Index Then
                e.CellStyle.Font = m_groupHeaderFont
            End If
        Else
            If e.ColumnIndex = colOutputVariable.Index Then            '   変数
                Dim indet As String = VariableManager.Variable.GetScopeIndet(param.AssignedVariable)
                If indet = "SC" Then
                    e.CellStyle.ForeColor = Color.Black
                ElseIf indet = "SY" Then
                    e.CellStyle.ForeColor = Color.Red
                Else
                    e.CellStyle.ForeColor = Color.Black
                End If
                ' Only CanEditVariable decides the gold background here; the same condition hides
                ' the output variable button in CellPainting and blocks it in CellContentClick.
                If param.CanEditVariable = False Then
                    e.CellStyle.BackColor = Color.Gold
                    e.CellStyle.SelectionBackColor = Color.Gold
                End If
            ElseIf e.ColumnIndex = colOutputVariableSet.Index Then     '   設定ボタン
                If param.CanEditVariable = False Then
                    e.CellStyle.BackColor = Color.Gold
                    e.CellStyle.SelectionBackColor = Color.Gold
                End If
            ElseIf e.ColumnIndex = colOutputValue.Index Then           '   値
                If param.AssignedVariable = "" Then
                    ' 変数割り当てなしの場合
                    e.CellStyle.BackColor = Color.LightGray
                    e.CellStyle.SelectionBackColor = Color.LightGray
                Else
                    ' 変数割り当てありの場合
                    e.CellStyle.BackColor = Color.FromArgb(186, 241, 227)
                    e.CellStyle.SelectionBackColor = Color.FromArgb(186, 241, 227)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same check as in the input grid: the variable cell shows the localised error text when the
    ''' presenter rejects the assignment.
    ''' </summary>
    Private Sub dgvOutput_CellErrorTextNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellErrorTextNeededEventArgs) Handles dgvOutput.CellErrorTextNeeded
        Dim param As VariableManager.UnitParam = GetOutputParam(e.RowIndex, e.ColumnIndex)
        If param Is Nothing Then : Exit Sub : End If

        If e.ColumnIndex = colOutputVariable.Index Then                   '   変数
            If Presenter.IsCorrectAssignSetting(param.AssignedVariable) = False Then
                e.ErrorText = MessageMgr.GetText("MessageAssignSettingError")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same header icon drawing as the input grid, reading the output collapse flags.
    ''' Output rows have no sub-subgroup branch, so every row that is neither a group nor a subgroup
    ''' is painted as an ordinary row.
    ''' </summary>
    Private Sub dgvOutput_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvOutput.CellPainting
        If e.RowIndex = -1 Then
            If e.ColumnIndex = colOutputExpand.Index OrElse e.ColumnIndex = colOutputExpandSub.Index Then
                Dim imgLocation As Point = New Point( _
                    e.CellBounds.X + (e.CellBounds.Width - ImageList1.ImageSize.Width) \ 2, _
                    e.CellBounds.Y + (e.CellBounds.Height - ImageList1.ImageSize.Height) \ 2)
                Dim isCollapsed As Boolean = Presenter.OutputColumn0Collapsed
                If e.ColumnIndex = colOutputExpandSub.Index Then
                    isCollapsed = Presenter.OutputColumn1Collapsed
                End If

                '   ヘッダーのボタンセルをいったん描画
                e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.ContentForeground)
                If isCollapsed Then
                    e.Graphics.DrawImage(ImageList1.Images(0), imgLocation.X, imgLocation.Y, ImageList1.ImageSize.Width, ImageList1.ImageSize.Height)
                Else
                    e.Graphics.DrawImage(ImageList1.Images(1), imgLocation.X, imgLocation.Y, ImageList1.ImageSize.Width, ImageList1.ImageSize.Height)
                End If
                e.Handled = True
                Exit Sub
            End If
        End If

        Dim param As VariableManager.UnitParam = GetOutputParam(e.RowIndex, e.ColumnIndex)
        If param Is Nothing Then : Exit Sub : End If

        ' For a group row, only the expand and name cells get content, with lines above and below
        ' the band.
        If param.Type = VariableManager.UnitParam.ParamType.ParamGroup Then         '   グループ
            If e.ColumnIndex = colOutputExpand.Index Then              '   ボタン
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                e.Handled = True
            ElseIf e.ColumnIndex = colOutputName.Index Then            '   パラメータ名
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                e.Handled = True
            Else
                e.PaintBackground(e.CellBounds, False)
                e.Handled = True
            End If
            e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)   ' 下罫線
            e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Y - 1, e.CellBounds.Right - 1, e.CellBounds.Y - 1)   ' 上罫線
            ' As in the input grid, vertical lines stop after the second expand column, which
            ' depends on column order.
            If e.ColumnIndex <= colOutputExpandSub.Index Then
                e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Top, e.CellBounds.X, e.CellBounds.Bottom - 1)   ' 左罫線
            End If
        ElseIf param.Type = VariableManager.UnitParam.ParamType.ParamSubGroup Then          '   サブグループ
            ' For a subgroup row, the second expand cell and the name cell get content; the first
            ' expand column gets no bottom line.
            If e.ColumnIndex = colOutputExpandSub.Index Then           '   ボタン
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                e.Handled = True
            ElseIf e.ColumnIndex = colOutputName.Index Then            '   パラメータ名
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                e.Handled = True
            Else
                e.PaintBackground(e.CellBounds, False)
                e.Handled = True
            End If
            If e.ColumnIndex <> colOutputExpand.Index Then
                e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)   ' 下罫線
            End If
            If e.ColumnIndex <= colOutputName.Index Then
                e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Top, e.CellBounds.X, e.CellBounds.Bottom - 1)   ' 左罫線
            End If
        Else
            ' For an ordinary output row, the expand cells are blank, and the variable button is
            ' drawn only when CanEditVariable is true.
            If e.ColumnIndex = colOutputExpand.Index Then
                e.PaintBackground(e.CellBounds, False)
                e.Handled = True
            ElseIf e.ColumnIndex = colOutputExpandSub.Index Then
                e.PaintBackground(e.CellBounds, False)
                e.Handled = True
            ElseIf e.ColumnIndex = colOutputVariableSet.Index Then      '   設定ボタン
                If param.CanEditVariable Then
                    e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                    e.Handled = True
                Else
                    e.PaintBackground(e.CellBounds, False)
                    e.Handled = True
                End If
            Else
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                e.Handled = True
            End If
            If e.ColumnIndex <> colOutputExpand.Index AndAlso e.ColumnIndex <> colOutputExpandSub.Index Then
                e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)   ' 下罫線
            End If
            e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Top, e.CellBounds.X, e.CellBounds.Bottom - 1)   ' 左罫線
        End If
    End Sub
    ''' <summary>
    ''' On output rows, clicks can only toggle groups and subgroups or start variable assignment.
    ''' There is no value editor, and assignment needs only CanEditVariable.
    ''' </summary>
    Private Sub dgvOutput_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvOutput.CellContentClick
        If IsSuspend = True Then : Exit Sub : End If
        Dim param As VariableManager.UnitParam = GetOutputParam(e.RowIndex, e.ColumnIndex)
        If param Is Nothing Then : Exit Sub : End If

        If param.Type = VariableManager.UnitParam.ParamType.ParamGroup Then             '   グループ
            If e.ColumnIndex = colOutputExpand.Index Then              '   ボタン
                Presenter.ChangeOutputGroupVisible(param.Index)
            End If
        ElseIf param.Type = VariableManager.UnitParam.ParamType.ParamSubGroup Then          '   サブグループ
            If e.ColumnIndex = colOutputExpandSub.Index Then           '   ボタン
                Presenter.ChangeOutputSubGroupVisible(param.Index)
            End If
        Else
            If e.ColumnIndex = colOutputVariableSet.Index AndAlso param.CanEditVariable Then   '   設定ボタン
                Presenter.AssignOutputVariable(param.Index)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same right-click handling as the input grid. The menu is disabled only for group rows or
    ''' outside editing, since no subgroup check is made for output rows.
    ''' </summary>
    Private Sub dgvOutput_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvOutput.CellMouseDown
        dgvOutput.ContextMenuStrip = If(e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0, dgvOutput.Columns(e.ColumnIndex).ContextMenuStrip, Nothing)
        If e.Button = MouseButtons.Right AndAlso _
            e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            Dim cell As DataGridViewCell = dgvOutput(e.ColumnIndex, e.RowIndex)
            If cell.Selected = False Then
                dgvOutput.CurrentCell = cell
            End If
        End If
        If Presenter.IsOutputParamGroup(Presenter.GetOutputParamIndexFromRowNo(e.RowIndex)) OrElse _
            Presenter.IsUnitEditing = False Then
            cmenuOutputParam.Enabled = False
        Else
            cmenuOutputParam.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Flips the output collapse flags that dgvOutput_CellPainting reads for the header icons.
    ''' </summary>
    Private Sub dgvOutput_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvOutput.ColumnHeaderMouseClick
        If IsSuspend = True Then : Exit Sub : End If
        If e.ColumnIndex = colOutputExpand.Index Then
            Presenter.OutputColumn0Collapsed = Not Presenter.OutputColumn0Collapsed
        ElseIf e.ColumnIndex = colOutputExpandSub.Index Then
            Presenter.OutputColumn1Collapsed = Not Presenter.OutputColumn1Collapsed
        End If
    End Sub

    ''' <summary>
    ''' Same key mapping as dgvInput_KeyDown, acting on the output parameters selected through their
    ''' variable cells.
    ''' </summary>
    Private Sub dgvOutput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvOutput.KeyDown
        If IsSuspend = True Then : Exit Sub : End If
        If Presenter.IsUnitEditing = False Then : Exit Sub : End If
        Select Case e.KeyData
            Case Keys.C Or Keys.Control
                Presenter.CopyOutputParam(GetOutputSelectedIndex())
            Case Keys.X Or Keys.Control
                Presenter.CutOutputParam(GetOutputSelectedIndex())
            Case Keys.V Or Keys.Control
                Presenter.PasteOutputParam(GetOutputSelectedIndex())
            Case Keys.B Or Keys.Control
                Presenter.PasteSequentialOutputParam(GetOutputSelectedIndex())
            Case Keys.Delete
                Presenter.DeleteOutputParam(GetOutputSelectedIndex())
        End Select
    End Sub

    ''' <summary>
    ''' Like the other output menu items, this uses GetOutputSelectedIndex; an empty selection is
    ''' passed to the presenter as an empty array.
    ''' </summary>
    Private Sub cmenuOutParamCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmenuOutParamCut.Click
        If IsSuspend = True Then : Exit Sub : End If
        Presenter.CutOutputParam(GetOutputSelectedIndex())
    End Sub

    Private Sub cmenuOutParamCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmenuOutParamCopy.Click
        If IsSuspend = True Then : Exit Sub : End If
        Presenter.CopyOutputParam(GetOutputSelectedIndex())
    End Sub

    Private Sub cmenuOutParamPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmenuOutParamPaste.Click
        If IsSuspend = True Then : Exit Sub : End If
        Presenter.PasteOutputParam(GetOutputSelectedIndex())
    End Sub

    ''' <summary>
    ''' Sequential paste for output parameters, sent to the presenter with the sorted selected
    ''' indices.
    ''' </summary>
    Private Sub cmenuOutParamSequentialPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmenuOutParamSequentialPaste.Click
        If IsSuspend = True Then : Exit Sub : End If
        Presenter.PasteSequentialOutputParam(GetOutputSelectedIndex())
    End Sub

    ''' <summary>
    ''' Delete from the menu behaves like the Delete key, apart from the editing check that KeyDown
    ''' makes.
    ''' </summary>
    Private Sub cmenuOutParamDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmenuOutParamDelete.Click
        If IsSuspend = True Then : Exit Sub : End If
        Presenter.DeleteOutputParam(GetOutputSelectedIndex())
    End Sub


End Class
