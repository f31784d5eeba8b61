' A user control that shows a ParamDataTable as a grouped grid. Rows at levels 0 to 2 are drawn as
' collapsible group bands, and deeper rows are drawn as ordinary parameter cells. Every cell
' value, style, error text and painting step is pulled from the table on demand through the
' dgvMain event handlers. Table events and property setters all go through OnUpdate, which either
' resets the row count and column layout or only repaints. Variable assignments are copied, cut,
' pasted and cleared through the clipboard as one text line per selected row of the variable
' column, from both keys and the context menu, and each bulk change ends with one Flush of the
' table's AssignedVariables. Collapse state is kept per row in the table and per level in three
' header flags here.
Imports VariableManager

Partial Public Class ParamDataGridView

    ''' <summary>
    ''' Caps how many characters of a row's display value reach the value column. For example, a
    ''' 1500-character value shows only its first 1024 characters.
    ''' </summary>
    Private Const VALUE_LENGTH_MAX As Integer = 1024

#Region "Property"

    ''' <summary>
    ''' Raised from dgvMain_CellEnter with the table row under the entered cell. The row is passed
    ''' exactly as GetRow returns it, without the Nothing check the other handlers make, so
    ''' subscribers should be ready for Nothing.
    ''' </summary>
    Public Event CellEnter(sender As Object, row As VariableManager.ParamDataRow)

    ''' <summary>
    ''' Read only by RowPostPaint to draw group row titles. The constructor derives it from the
    ''' control's font at construction time, so later changes to the control's Font do not reach it
    ''' unless this property is set again.
    ''' </summary>
    Dim m_groupHeaderFont As Font = Nothing
    Public Property GroupHeaderFont As Font
        Get
            Return m_groupHeaderFont
        End Get
        Set(value As Font)
            m_groupHeaderFont = value
        End Set
    End Property

    ''' <summary>
    ''' Declared WithEvents so the TableChanged, TableRebuild and TableValueChanged handlers below
    ''' attach to whichever table is assigned. It may be Nothing, and every grid handler checks for
    ''' that first.
    ''' </summary>
    Private WithEvents m_dataTable As ParamDataTable = Nothing
    ''' <summary>
    ''' Assigning a table, or Nothing, immediately resets the grid row count from it through
    ''' OnUpdate. The grid holds no rows of its own; cell contents are fetched by index when needed.
    ''' </summary>
    Public Property DataTable As ParamDataTable
        Get
            Return m_dataTable
        End Get
        Set(value As ParamDataTable)
            m_dataTable = value
            OnUpdate(UPDATE_TYPE.TABLE)
        End Set
    End Property

    Dim m_variableAssignVisible As Boolean = True
    ''' <summary>
    ''' Shows or hides the variable column and its "..." button column together; each change re-runs
    ''' the table layout.
    ''' </summary>
    Public Property VariableAssignVisible As Boolean
        Get
            Return m_variableAssignVisible
        End Get
        Set(value As Boolean)
            m_variableAssignVisible = value
            OnUpdate(UPDATE_TYPE.TABLE)

        End Set
    End Property

    Dim m_collapseVisible As Boolean = True
    ''' <summary>
    ''' Shows or hides all three collapse columns together, then re-runs the table layout.
    ''' </summary>
    Public Property CollapseVisible As Boolean
        Get
            Return m_collapseVisible
        End Get
        Set(value As Boolean)
            m_collapseVisible = value
            OnUpdate(UPDATE_TYPE.TABLE)
        End Set
    End Property

    ''' <summary>
    ''' Sets Width and FillWeight to the same number because OnUpdate_Table leaves the grid in Fill
    ''' mode, where columns share free space by weight. For example, name 100, value 200 and
    ''' variable 100 split the space among them roughly 1:2:1.
    ''' </summary>
    Public Property NameColumnWidth As Integer
        Get
            Return colParamName.Width
        End Get
        Set(value As Integer)
            colParamName.Width = value
            colParamName.FillWeight = value
        End Set
    End Property

    Public Property ValueColumnWidth As Integer
        Get
            Return colValue.Width
        End Get
        Set(value As Integer)
            colValue.Width = value
            colValue.FillWeight = value
        End Set
    End Property

    Public Property VariableColumnWidth As Integer
        Get
            Return colVariable.Width
        End Get
        Set(value As Integer)
            colVariable.Width = value
            colVariable.FillWeight = value
        End Set
    End Property

    ''' <summary>
    ''' Clipboard text in the line format written by CreateCopiedData, or Nothing when the clipboard
    ''' holds no text. Paste and the context menu read it; copy and cut write it.
    ''' </summary>
    Private Property CopiedData As String
        Get
            If Not Clipboard.ContainsText Then Return Nothing
            Dim txt As String = Clipboard.GetText()
            ' A clipboard holding only one line break reads back as an empty string. Copying a
            ' single unassigned row produces exactly that, so pasting it clears the target rows.
            If txt = Environment.NewLine Then Return ""
            ' Drops only the final line break that CreateCopiedData appends after each entry, so
            ' Split later yields one entry per copied row. For example, a, NewLine, NewLine, b,
            ' NewLine becomes a, NewLine, NewLine, b, which splits into a, an empty entry and b.
            If txt.EndsWith(Environment.NewLine) Then txt = txt.Substring(0, txt.LastIndexOf(Environment.NewLine))
            Return txt
        End Get
        Set(value As String)
            If value Is Nothing Then Clipboard.Clear()
            ' Clipboard.SetText rejects an empty string, so an empty copy is written as a single
            ' space.
            If value = "" Then value = " "
            Clipboard.SetText(value)
        End Set
    End Property

#End Region

#Region "lifecycle"
    ''' <summary>
    ''' Computes the end points of one edge line of a cell from its bounds, shifted one pixel onto
    ''' the grid line. With left 10, top 20, width 50 and height 22: Left is (9,20)-(9,40), Right is
    ''' (59,20)-(59,40), Top is (9,19)-(58,19) and Bottom is (9,41)-(58,41).
    ''' </summary>
    Private Class BorderLine
        Private m_x1 As Integer
        Private m_y1 As Integer
        Private m_x2 As Integer
        Private m_y2 As Integer

        Public Sub New(cellBounds As Rectangle, type As LineType)
            Select Case type
                Case LineType.Left
                    m_x1 = cellBounds.Left - 1
                    m_y1 = cellBounds.Top
                    m_x2 = cellBounds.Left - 1
                    m_y2 = cellBounds.Bottom - 2
                Case LineType.Right
                    m_x1 = cellBounds.Right - 1
                    m_y1 = cellBounds.Top
                    m_x2 = cellBounds.Right - 1
                    m_y2 = cellBounds.Bottom - 2
                Case LineType.Top
                    m_x1 = cellBounds.Left - 1
                    m_y1 = cellBounds.Top - 1
                    m_x2 = cellBounds.Right - 2
                    m_y2 = cellBounds.Top - 1
                Case LineType.Bottom
                    m_x1 = cellBounds.Left - 1
                    m_y1 = cellBounds.Bottom - 1
                    m_x2 = cellBounds.Right - 2
                    m_y2 = cellBounds.Bottom - 1
            End Select

        End Sub

        Public ReadOnly Property X1 As Integer
            Get
                Return m_x1
            End Get
        End Property

        Public ReadOnly Property Y1 As Integer
            Get
                Return m_y1
            End Get
        End Property

        Public ReadOnly Property X2 As Integer
            Get
                Return m_x2
            End Get
        End Property

        Public ReadOnly Property Y2 As Integer
            Get
                Return m_y2
            End Get
        End Property

        Public Sub DrawLine(g As Graphics, linePen As Pen)
            g.DrawLine(linePen, m_x1, m_y1, m_x2, m_y2)
        End Sub

    End Class

    ''' <summary>
    ''' Selects which edge of the cell bounds a BorderLine covers.
    ''' </summary>
    Public Enum LineType
        Left
        Right
        Top
        Bottom
    End Enum

    ''' <summary>
    ''' Background colors by group level. Indexes 0 to 2 belong to row levels 0 to 2 in
    ''' CellFormatting. Index 3 is used for deeper rows and for the collapse strips. The read-only
    ''' color applies to rows deeper than level 2 whose ReadOnly flag is set.
    ''' </summary>
    Dim m_backColor0 As Color = Color.FromArgb(149, 179, 215)
    Dim m_backColor1 As Color = Color.FromArgb(185, 205, 229)
    Dim m_backColor2 As Color = Color.FromArgb(220, 230, 242)
    Dim m_backColor3 As Color = SystemColors.Control
    Dim m_backColorReadOnly As Color = Color.Gold

    ''' <summary>
    ''' Each pen uses the background color of the same index. A line drawn with pens 0 to 2 carries
    ''' a level's color band across a grid border. Pen 3 blends a border into the collapse strip
    ''' behind it.
    ''' </summary>
    Dim m_linePen0 As Pen = New Pen(m_backColor0)
    Dim m_linePen1 As Pen = New Pen(m_backColor1)
    Dim m_linePen2 As Pen = New Pen(m_backColor2)
    Dim m_linePen3 As Pen = New Pen(m_backColor3)
    ''' <summary>
    ''' Per-level collapse flags, toggled by clicking a collapse column header. They pick the header
    ''' image in CellPainting and are reset to False whenever the table is rebuilt. Toggling single
    ''' rows does not change them.
    ''' </summary>
    Dim m_columnCollapse0 As Boolean = False
    Dim m_columnCollapse1 As Boolean = False
    Dim m_columnCollapse2 As Boolean = False

    ''' <summary>
    ''' Error texts for the variable and parameter-name columns. They are loaded in OnLoad at run
    ''' time and stay empty in the designer.
    ''' </summary>
    Dim MSG_ERROR_VAR As String = ""
    Dim MSG_ERROR_PARAM As String = ""

    ''' <summary>
    ''' Creates the designer components first, so the control's Font is available when the bold,
    ''' underlined group header font is derived from it.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        m_groupHeaderFont = New Font(Me.Font, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    ''' <summary>
    ''' Localized column headers, tooltips, error texts and menu captions are filled in only outside
    ''' design mode. The shortcut shown in each menu caption matches a key handled in
    ''' dgvMain_KeyDown.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        If Not Me.DesignMode Then
            MSG_ERROR_VAR = Common.GetText("MessageAssignSettingError")
            MSG_ERROR_PARAM = Common.GetText("MessageErrorParam")

            colParamName.HeaderText = Common.GetText("ColumnParam")
            colParamName.ToolTipText = Common.GetText("ColumnParam")
            colValue.HeaderText = Common.GetText("ColumnValue")
            colValue.ToolTipText = Common.GetText("ColumnValue")
            colVariable.HeaderText = Common.GetText("ColumnVariable")
            colVariable.ToolTipText = Common.GetText("ColumnVariable")

            menuCut.Text = Common.GetText("MenuCut") & "  (Ctrl+X)"
            menuCopy.Text = Common.GetText("MenuCopy") & "  (Ctrl+C)"
            menuPaste.Text = Common.GetText("MenuPaste") & "  (Ctrl+V)"
            menuPasteSequential.Text = Common.GetText("MenuSequencePaste") & "  (Ctrl+B)"
            menuDelete.Text = Common.GetText("MenuDelete") & "  (Delete)"

        End If

        MyBase.OnLoad(e)
    End Sub

#End Region

#Region "DataGridView"

    ''' <summary>
    ''' Returns the rows that copy, cut, paste and delete act on. Only selected cells in the
    ''' variable column count, one per row, sorted ascending, so clipboard order follows table order
    ''' whatever order the cells were selected in. A selection lying wholly in other columns gives
    ''' an empty array.
    ''' </summary>
    Private Function GetSelectedIndexes() As Integer()
        Dim indexList As New List(Of Integer)
        Dim dgvc As DataGridViewCell
        For Each dgvc In dgvMain.SelectedCells
            If dgvc.ColumnIndex = colVariable.Index Then
                indexList.Add(dgvc.RowIndex)
            End If
        Next
        indexList.Sort()
        Return indexList.ToArray()

    End Function

    ''' <summary>
    ''' Writes each listed row's AssignedVariable followed by a line break, empty assignments
    ''' included. Three rows therefore always give three lines, and PasteCopiedData can match them
    ''' back one to one. An empty index array yields an empty string.
    ''' </summary>
    Private Function CreateCopiedData(indexes() As Integer) As String

        Dim copyTxt As String = ""
        Dim index As Integer
        For Each index In indexes
            Dim r = m_dataTable.GetRow(index)
            copyTxt = copyTxt & r.AssignedVariable & Environment.NewLine
        Next


        Return copyTxt

    End Function

    ''' <summary>
    ''' Empties the assignment of each listed row that both accepts an assignment and allows editing
    ''' it; other rows are left untouched. AssignedVariables is then flushed once for the whole
    ''' batch rather than per row.
    ''' </summary>
    Private Sub ClearAssignVariables(indexes() As Integer)
        Dim index As Integer
        For Each index In indexes
            Dim r = m_dataTable.GetRow(index)
            If r.CanAssignVariable AndAlso r.CanEditAssignment Then
                r.AssignedVariable = ""
            End If
        Next
        m_dataTable.AssignedVariables.Flush()

    End Sub

    ''' <summary>
    ''' Spreads the clipboard entries over destIndexes according to the counts. One entry goes to
    ''' every selected row. Several entries with one selected row fill consecutive rows starting
    ''' there. Several entries with as many selected rows map one to one. Any other mix shows a
    ''' warning and changes nothing. Each entry is checked with Variable.Parse, and an empty entry
    ''' is allowed and clears the row.
    ''' </summary>
    Public Sub PasteCopiedData(destIndexes() As Integer)

        Dim txt As String = CopiedData
        If txt Is Nothing Then Return
        ' Split always returns at least one element, so an empty clipboard text becomes one empty
        ' entry and takes the first branch.
        Dim variableDataList() As String = Split(txt, Environment.NewLine)
        If variableDataList.Length = 1 Then

            '1件のみの場合はそのまま張り付ける
            Dim variableData As String = variableDataList(0)
            Dim variable As Variable = Nothing
            ' A parse that throws and a parse that returns Nothing are treated the same way.
            Try
                variable = Variable.Parse(variableDataList(0))
            Catch ex As Exception
                variable = Nothing
            End Try
            ' Only a non-empty entry that fails to parse is an error. The whole paste is then
            ' abandoned before any row changes.
            If variable Is Nothing AndAlso variableData <> "" Then
                MessageDialog.ShowMessageDialog(Me, Common.GetText("TDM-Editor", "MessageErrorPasteVar"), Common.GetText("TDM-Editor", "ErrorTitle"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            For index As Integer = 0 To destIndexes.Length - 1
                Dim row = m_dataTable.GetRow(destIndexes(index))
                ' Rows missing from the table, or locked against assignment, are skipped without a
                ' message, so pasting over a mixed selection fills only the assignable rows.
                If Not row Is Nothing AndAlso row.CanAssignVariable AndAlso row.CanEditAssignment Then
                    row.AssignedVariable = variableData
                End If
            Next
            m_dataTable.AssignedVariables.Flush()

        ElseIf destIndexes.Length = 1 Then

            '選択が1件のみで張り付けデータが複数の場合は選択項目に順次張り付ける
            For index As Integer = 0 To variableDataList.Length - 1
                Dim variable As Variable = Nothing
                Try
                    variable = Variable.Parse(variableDataList(index))
                Catch ex As Exception
                    variable = Nothing
                End Try
                ' A bad entry stops the loop, but entries before it are already assigned and the
                ' flush below still runs. For example, entries a, bad and c pasted from row 4 set
                ' only row 4.
                If variable Is Nothing AndAlso variableDataList(index) <> "" Then
                    MessageDialog.ShowMessageDialog(Me, Common.GetText("TDM-Editor", "MessageErrorPasteVar"), Common.GetText("TDM-Editor", "ErrorTitle"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit For
                End If
                ' Consecutive rows are counted from the first selected row in table order,
                ' whatever their level. A row for which GetRow returns Nothing, or that takes no
                ' variable, is skipped.
                Dim row = m_dataTable.GetRow(destIndexes(0) + index)
                If Not row Is Nothing AndAlso row.CanAssignVariable AndAlso row.CanEditAssignment Then
                    row.AssignedVariable = variableDataList(index)
                End If
            Next

            m_dataTable.AssignedVariables.Flush()

        ElseIf variableDataList.Length = destIndexes.Length Then

            ' Entry k goes to destIndexes(k), and both are in ascending order. Selecting rows 2, 5
            ' and 9 for three entries assigns the first line to row 2, the second to row 5 and the
            ' third to row 9.
            For index As Integer = 0 To variableDataList.Length - 1
                Dim variable As Variable = Nothing
                Try
                    variable = Variable.Parse(variableDataList(index))
                Catch ex As Exception
                    variable = Nothing
                End Try
                ' Same stop-on-first-error rule as the previous branch: earlier rows keep their
                ' new values.
                If variable Is Nothing AndAlso variableDataList(index) <> "" Then
                    MessageDialog.ShowMessageDialog(Me, Common.GetText("TDM-Editor", "MessageErrorPasteVar"), Common.GetText("TDM-Editor", "ErrorTitle"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit For
                End If
                Dim row = m_dataTable.GetRow(destIndexes(index))
                If Not row Is Nothing AndAlso row.CanAssignVariable AndAlso row.CanEditAssignment Then
                    row.AssignedVariable = variableDataList(index)
                End If
            Next
            m_dataTable.AssignedVariables.Flush()

        Else
            ' Reached when several entries meet a selection of a different size other than one,
            ' for example three lines pasted onto two rows.
            MessageDialog.ShowMessageDialog(Me, Common.GetText("TDM-Editor", "MessageWarnningPasteVarMulti"), Common.GetText("TDM-Editor", "ErrorTitle"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

    End Sub

    ''' <summary>
    ''' Builds a numbered series from one copied variable. Its element text is split at commas, and
    ''' the last purely numeric element becomes the start number. Each selected row, in ascending
    ''' order, receives the same text with that number increased by the row's position in the
    ''' selection. Unlike PasteCopiedData, an empty or unparsable entry is an error here, and
    ''' clipboard text with several lines is refused.
    ''' </summary>
    Public Sub PasteCopiedDataSequential(destIndexes() As Integer)

        Dim txt As String = CopiedData
        If txt Is Nothing Then Return
        Dim variableDataList() As String = Split(txt, Environment.NewLine)
        If variableDataList.Length = 1 Then
            Dim variableData As String = variableDataList(0)
            Dim originalVariable As Variable = Nothing
            Try
                originalVariable = Variable.Parse(variableDataList(0))
            Catch ex As Exception
                originalVariable = Nothing
            End Try
            If originalVariable Is Nothing Then
                MessageDialog.ShowMessageDialog(Me, Common.GetText("TDM-Editor", "MessageErrorPasteVar"), Common.GetText("TDM-Editor", "ErrorTitle"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            ' sequencialIndex holds the start number. found stays True until a numeric element has
            ' been taken, so only the rightmost numeric element is replaced.
            Dim sequencialIndex As Integer = -1
            Dim elemText As String = originalVariable.Type.GetVarElemTextFromIdent(variableData)
            Dim elems() As String = Split(elemText, ",")
            Dim formatText As String = ""
            Dim found As Boolean = True
            ' Walks the elements right to left, rebuilding the text with commas and swapping the
            ' first numeric element met for the {0} placeholder. For element text x,2,5 this gives
            ' start 5 and format x,2,{0}; the earlier 2 is kept as it stands.
            For i As Integer = elems.Length - 1 To 0 Step -1
                If formatText <> "" Then formatText = "," & formatText
                If found AndAlso IsNumeric(elems(i)) Then
                    sequencialIndex = CType(elems(i), Integer)
                    found = False
                    formatText = "{0}" & formatText
                Else
                    formatText = elems(i) & formatText
                End If
            Next
            ' Without a numeric element there is nothing to count up, so the paste is refused
            ' before any row changes.
            If found Then
                MessageDialog.ShowMessageDialog(Me, Common.GetText("TDM-Editor", "MessageErrorSeqPasteVar"), Common.GetText("TDM-Editor", "ErrorTitle"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            ' Row k of the selection gets the start number plus k, so three selected rows with
            ' start 5 get 5, 6 and 7 regardless of gaps between them. The formatted element text
            ' is turned back into assignment text by ScopedDataText of the parsed variable.
            For index As Integer = 0 To destIndexes.Length - 1
                Dim row = m_dataTable.GetRow(destIndexes(index))
                If row.CanAssignVariable AndAlso row.CanEditAssignment Then
                    row.AssignedVariable = originalVariable.ScopedDataText(String.Format(formatText, sequencialIndex + index))
                End If
            Next
            m_dataTable.AssignedVariables.Flush()
        Else
            MessageDialog.ShowMessageDialog(Me, Common.GetText("TDM-Editor", "MessageWarnningPasteVarMulti"), Common.GetText("TDM-Editor", "ErrorTitle"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return

        End If


    End Sub

    ''' <summary>
    ''' A general table change resets the row count and column layout, since rows may have been
    ''' added, removed or hidden.
    ''' </summary>
    Private Sub m_dataTable_TableChanged() Handles m_dataTable.TableChanged
        OnUpdate(UPDATE_TYPE.TABLE)
    End Sub

    ''' <summary>
    ''' A rebuild also clears the per-level header collapse flags, so every collapse header shows
    ''' its expanded image again and the next header click collapses.
    ''' </summary>
    Private Sub m_dataTable_TableRebuild() Handles m_dataTable.TableRebuild
        Me.m_columnCollapse0 = False
        Me.m_columnCollapse1 = False
        Me.m_columnCollapse2 = False
        OnUpdate(UPDATE_TYPE.TABLE)
    End Sub

    ''' <summary>
    ''' A value-only change keeps the row count and only repaints, which fetches fresh values
    ''' through CellValueNeeded.
    ''' </summary>
    Private Sub m_dataTable_TableValueChanged() Handles m_dataTable.TableValueChanged
        OnUpdate(UPDATE_TYPE.VALUE)
    End Sub
    ''' <summary>
    ''' Flags enum: TABLE Or VALUE, which is 3, asks for both a layout reset and a repaint in one
    ''' OnUpdate call.
    ''' </summary>
    <Flags()>
    Public Enum UPDATE_TYPE
        [TABLE] = 1
        [VALUE] = 2
    End Enum

    ''' <summary>
    ''' Each flag is tested separately, so a combined value runs the table update first and the
    ''' value update second.
    ''' </summary>
    Public Sub OnUpdate(type As UPDATE_TYPE)

        If type And UPDATE_TYPE.TABLE Then
            OnUpdate_Table()
        End If

        If type And UPDATE_TYPE.VALUE Then
            OnUpdate_Values()
        End If

    End Sub

    ''' <summary>
    ''' Fill sizing is switched off while the row count and column visibility change, then restored.
    ''' Sizing is therefore worked out under Fill, with the FillWeight values set by the width
    ''' properties, only for the final set of visible columns. With no table, the grid is emptied.
    ''' </summary>
    Public Sub OnUpdate_Table()
        dgvMain.SuspendLayout()
        dgvMain.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        If Not m_dataTable Is Nothing Then
            dgvMain.RowCount = m_dataTable.RowCount
        Else
            dgvMain.RowCount = 0
        End If
        colVariable.Visible = m_variableAssignVisible
        colVariableSet.Visible = m_variableAssignVisible
        colCollapse0.Visible = m_collapseVisible
        colCollapse1.Visible = m_collapseVisible
        colCollapse2.Visible = m_collapseVisible

        dgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvMain.ResumeLayout()
        dgvMain.Invalidate()
    End Sub

    ''' <summary>
    ''' Only repaints and leaves the row count alone, so it fits changes that neither add nor remove
    ''' rows.
    ''' </summary>
    Public Sub OnUpdate_Values()
        dgvMain.Invalidate()
    End Sub

    ''' <summary>
    ''' Clicking a collapse column header toggles that level for the whole table through
    ''' CollapseLevel or ExpandLevel. The flag flips first, so the first click after a rebuild
    ''' collapses. Clicks on other headers are ignored.
    ''' </summary>
    Private Sub dgvMain_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvMain.ColumnHeaderMouseClick
        If m_dataTable Is Nothing Then Return

        Select Case e.ColumnIndex
            Case colCollapse0.Index
                m_columnCollapse0 = Not m_columnCollapse0
                If m_columnCollapse0 Then
                    m_dataTable.CollapseLevel(0)
                Else
                    m_dataTable.ExpandLevel(0)
                End If

            Case colCollapse1.Index
                m_columnCollapse1 = Not m_columnCollapse1
                If m_columnCollapse1 Then
                    m_dataTable.CollapseLevel(1)
                Else
                    m_dataTable.ExpandLevel(1)
                End If

            Case colCollapse2.Index
                m_columnCollapse2 = Not m_columnCollapse2
                If m_columnCollapse2 Then
                    m_dataTable.CollapseLevel(2)
                Else
                    m_dataTable.ExpandLevel(2)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Supplies error icon texts on demand. The variable column shows MSG_ERROR_VAR when the row's
    ''' assignment is not correct. The name column shows MSG_ERROR_PARAM when the row is in error.
    ''' Other columns get no text.
    ''' </summary>
    Private Sub dgvMain_CellErrorTextNeeded(sender As Object, e As System.Windows.Forms.DataGridViewCellErrorTextNeededEventArgs) Handles dgvMain.CellErrorTextNeeded
        If m_dataTable Is Nothing Then Return

        Dim r = m_dataTable.GetRow(e.RowIndex)
        If r Is Nothing Then Return

        Select Case e.ColumnIndex
            Case colVariable.Index
                If Not r.IsCorrectAssign Then
                    e.ErrorText = MSG_ERROR_VAR
                End If
            Case colParamName.Index
                If r.IsError Then
                    e.ErrorText = MSG_ERROR_PARAM
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Draws the grouped look by hand. Each of levels 0 to 2 owns one collapse column, and group
    ''' rows carry their band color across cell borders. Every body cell whose row is found ends
    ''' with e.Handled set, so the grid's default painting does not run for it.
    ''' </summary>
    Private Sub dgvMain_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvMain.CellPainting
        If m_dataTable Is Nothing Then Return

        'カラムセル(ヘッダー部分)の描画
        If e.RowIndex = -1 AndAlso (e.ColumnIndex = colCollapse0.Index OrElse e.ColumnIndex = colCollapse1.Index OrElse e.ColumnIndex = colCollapse2.Index) Then
            Dim columnCollapse As Boolean = False
            Select Case e.ColumnIndex
                Case colCollapse0.Index
                    columnCollapse = Me.m_columnCollapse0

                Case colCollapse1.Index
                    columnCollapse = Me.m_columnCollapse1

                Case colCollapse2.Index
                    columnCollapse = Me.m_columnCollapse2

            End Select

            ' Paints everything but the header text, then draws image 0 when the level is
            ' collapsed and image 1 when it is expanded. The image sits 2 pixels from the left
            ' edge and is centered vertically by integer division; for example, a 22-pixel header
            ' with a 16-pixel image puts it 3 pixels down.
            e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.ContentForeground)
            Dim imgRect As New Rectangle(e.CellBounds.X + 2, e.CellBounds.Y, e.CellBounds.Width, e.CellBounds.Height)
            If columnCollapse Then
                e.Graphics.DrawImage(ImageList1.Images(0), imgRect.X, (imgRect.Height - ImageList1.ImageSize.Height) \ 2, ImageList1.ImageSize.Width, ImageList1.ImageSize.Height)
            Else
                e.Graphics.DrawImage(ImageList1.Images(1), imgRect.X, (imgRect.Height - ImageList1.ImageSize.Height) \ 2, ImageList1.ImageSize.Width, ImageList1.ImageSize.Height)
            End If
            e.Handled = True
            Return
        End If

        Dim leftBorderLine = New BorderLine(e.CellBounds, LineType.Left)
        Dim rightBorderLine = New BorderLine(e.CellBounds, LineType.Right)
        Dim topBorderLine = New BorderLine(e.CellBounds, LineType.Top)
        Dim bottomBorderLine = New BorderLine(e.CellBounds, LineType.Bottom)

        Dim row = m_dataTable.GetRow(e.RowIndex)
        If row Is Nothing Then Return

        ' The neighbouring rows decide whether the horizontal border between two rows is painted
        ' over. GetRow gives Nothing past either end of the table, and the checks below allow for
        ' that.
        Dim upperRow = m_dataTable.GetRow(e.RowIndex - 1)
        Dim lowerRow = m_dataTable.GetRow(e.RowIndex + 1)
        Dim parentRow = row.ParentRow

        Select Case e.ColumnIndex
            ' In the level-0 collapse column, only level-0 rows paint content, which is the + or -
            ' sign. Nested rows paint background only and cover their top and bottom borders with
            ' pen 3, which matches the strip background set in CellFormatting, so a run of nested
            ' rows reads as one unbroken strip.
            Case colCollapse0.Index
                Select Case row.Level
                    Case 0
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                        leftBorderLine.DrawLine(e.Graphics, m_linePen0)
                    Case 1
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.ErrorIcon Or DataGridViewPaintParts.Focus Or DataGridViewPaintParts.SelectionBackground)
                        If Not upperRow Is Nothing AndAlso upperRow.Level > 0 Then
                            topBorderLine.DrawLine(e.Graphics, m_linePen3)
                        End If
                        If Not lowerRow Is Nothing AndAlso lowerRow.Level > 0 Then
                            bottomBorderLine.DrawLine(e.Graphics, m_linePen3)
                        End If
                    Case Else
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.ErrorIcon Or DataGridViewPaintParts.Focus Or DataGridViewPaintParts.SelectionBackground)
                        ' For rows deeper than level 1, the right border is covered only when the
                        ' parent is level 0, which joins this strip to the empty level-1 strip
                        ' beside it.
                        If Not parentRow Is Nothing AndAlso parentRow.Level < 1 Then
                            rightBorderLine.DrawLine(e.Graphics, m_linePen3)
                        End If

                        leftBorderLine.DrawLine(e.Graphics, m_linePen3)
                        If Not upperRow Is Nothing AndAlso upperRow.Level > 0 Then
                            topBorderLine.DrawLine(e.Graphics, m_linePen3)
                        End If
                        If Not lowerRow Is Nothing AndAlso lowerRow.Level > 0 Then
                            bottomBorderLine.DrawLine(e.Graphics, m_linePen3)
                        End If
                End Select

            ' In the level-1 column, level-0 rows continue their band color across both side
            ' borders, and level-1 rows show their sign. Level-2 rows join vertically with
            ' neighbours deeper than 1. Deeper rows cover side borders depending on how deep their
            ' parent sits.
            Case colCollapse1.Index
                Select Case row.Level
                    Case 0
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.ErrorIcon Or DataGridViewPaintParts.Focus Or DataGridViewPaintParts.SelectionBackground)
                        leftBorderLine.DrawLine(e.Graphics, m_linePen0)
                        rightBorderLine.DrawLine(e.Graphics, m_linePen0)
                    Case 1
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                        rightBorderLine.DrawLine(e.Graphics, m_linePen1)
                    Case 2
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.ErrorIcon Or DataGridViewPaintParts.Focus Or DataGridViewPaintParts.SelectionBackground)
                        If Not upperRow Is Nothing AndAlso upperRow.Level > 1 Then
                            topBorderLine.DrawLine(e.Graphics, m_linePen3)
                        End If
                        If Not lowerRow Is Nothing AndAlso lowerRow.Level > 1 Then
                            bottomBorderLine.DrawLine(e.Graphics, m_linePen3)
                        End If
                    Case Else
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.ErrorIcon Or DataGridViewPaintParts.Focus Or DataGridViewPaintParts.SelectionBackground)
                        If Not parentRow Is Nothing AndAlso parentRow.Level < 1 Then
                            leftBorderLine.DrawLine(e.Graphics, m_linePen3)
                        End If
                        If Not parentRow Is Nothing AndAlso parentRow.Level < 2 Then
                            rightBorderLine.DrawLine(e.Graphics, m_linePen3)
                        End If
                        If Not upperRow Is Nothing AndAlso upperRow.Level > 1 Then
                            ' The top border is covered when both rows share a parent, or when the
                            ' row above hangs under a level-2 group.
                            If parentRow Is upperRow.ParentRow OrElse upperRow.ParentRow.Level = 2 Then
                                topBorderLine.DrawLine(e.Graphics, m_linePen3)
                            End If
                        End If
                        If Not lowerRow Is Nothing AndAlso lowerRow.Level > 1 Then
                            ' The bottom border is covered when both rows share a parent, or when
                            ' this row's parent is itself a level-2 group.
                            If parentRow Is lowerRow.ParentRow OrElse parentRow.Level = 2 Then
                                bottomBorderLine.DrawLine(e.Graphics, m_linePen3)
                            End If
                        End If
                End Select
            ' In the level-2 column, level-0 and level-1 rows carry their band colors across, and
            ' level-2 rows show their sign. Deeper rows cover borders only toward neighbours with
            ' the same parent.
            Case colCollapse2.Index
                Select Case row.Level
                    Case 0
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.ErrorIcon Or DataGridViewPaintParts.Focus Or DataGridViewPaintParts.SelectionBackground)
                        leftBorderLine.DrawLine(e.Graphics, m_linePen0)
                        rightBorderLine.DrawLine(e.Graphics, m_linePen0)
                    Case 1
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.ErrorIcon Or DataGridViewPaintParts.Focus Or DataGridViewPaintParts.SelectionBackground)
                        leftBorderLine.DrawLine(e.Graphics, m_linePen1)
                        rightBorderLine.DrawLine(e.Graphics, m_linePen1)
                    Case 2
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                        rightBorderLine.DrawLine(e.Graphics, m_linePen2)
                    Case Else
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.ErrorIcon Or DataGridViewPaintParts.Focus Or DataGridViewPaintParts.SelectionBackground)
                        If Not upperRow Is Nothing AndAlso upperRow.Level > 2 Then
                            If parentRow Is upperRow.ParentRow Then
                                topBorderLine.DrawLine(e.Graphics, m_linePen3)
                            End If
                        End If
                        If Not lowerRow Is Nothing AndAlso lowerRow.Level > 2 Then
                            If parentRow Is lowerRow.ParentRow Then
                                bottomBorderLine.DrawLine(e.Graphics, m_linePen3)
                            End If
                        End If
                End Select

            ' Group rows paint no text here because RowPostPaint draws their title across the row,
            ' and their side borders are covered with the band color. Deeper rows paint their name
            ' normally.
            Case colParamName.Index
                Select Case row.Level
                    Case 0
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.ErrorIcon Or DataGridViewPaintParts.Focus Or DataGridViewPaintParts.SelectionBackground)
                        leftBorderLine.DrawLine(e.Graphics, m_linePen0)
                        rightBorderLine.DrawLine(e.Graphics, m_linePen0)

                    Case 1
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.ErrorIcon Or DataGridViewPaintParts.Focus Or DataGridViewPaintParts.SelectionBackground)
                        leftBorderLine.DrawLine(e.Graphics, m_linePen1)
                        rightBorderLine.DrawLine(e.Graphics, m_linePen1)

                    Case 2
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.ErrorIcon Or DataGridViewPaintParts.Focus Or DataGridViewPaintParts.SelectionBackground)
                        leftBorderLine.DrawLine(e.Graphics, m_linePen2)
                        rightBorderLine.DrawLine(e.Graphics, m_linePen2)
                    Case Else
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                End Select

            ' Every level paints the assignment text. Group levels also cover the side borders
            ' with their band color.
            Case colVariable.Index
                Select Case row.Level
                    Case 0
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                        leftBorderLine.DrawLine(e.Graphics, m_linePen0)
                        rightBorderLine.DrawLine(e.Graphics, m_linePen0)

                    Case 1
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                        leftBorderLine.DrawLine(e.Graphics, m_linePen1)
                        rightBorderLine.DrawLine(e.Graphics, m_linePen1)

                    Case 2
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                        leftBorderLine.DrawLine(e.Graphics, m_linePen2)
                        rightBorderLine.DrawLine(e.Graphics, m_linePen2)

                    Case Else
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                End Select

            ' The "..." button is painted only for rows whose assignment can be edited; other rows
            ' show background only. Level-0 rows draw their side lines directly here, running from
            ' Top+1 to Bottom-1 instead of BorderLine's end points.
            Case colVariableSet.Index
                If row.Level = 0 Then
                    e.Paint(e.ClipBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.ErrorIcon Or DataGridViewPaintParts.Focus Or DataGridViewPaintParts.SelectionBackground)
                    e.Graphics.DrawLine(m_linePen0, e.CellBounds.Left - 1, e.CellBounds.Top + 1, e.CellBounds.Left - 1, e.CellBounds.Bottom - 1)
                    e.Graphics.DrawLine(m_linePen0, e.CellBounds.Right - 1, e.CellBounds.Top + 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)

                ElseIf row.CanAssignVariable AndAlso row.CanEditAssignment Then
                    e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                Else
                    e.Paint(e.ClipBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.ErrorIcon Or DataGridViewPaintParts.Focus Or DataGridViewPaintParts.SelectionBackground)
                End If

            Case colValue.Index
                e.Paint(e.ClipBounds, DataGridViewPaintParts.All)

            ' The value button is painted only for editable, non-read-only rows. This is the same
            ' condition dgvMain_CellContentClick uses before opening a value dialog.
            Case colValueSet.Index
                If row.CanEdit AndAlso Not row.ReadOnly Then
                    e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                Else
                    e.Paint(e.ClipBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.ErrorIcon Or DataGridViewPaintParts.Focus Or DataGridViewPaintParts.SelectionBackground)
                End If
        End Select
        e.Handled = True

    End Sub

    ''' <summary>
    ''' Colors each cell by column and row level. Selection colors are mostly set equal to the
    ''' normal colors, so selecting those cells leaves their look unchanged. An editable variable
    ''' cell is the one case that keeps a visible selection highlight.
    ''' </summary>
    Private Sub dgvMain_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvMain.CellFormatting
        If m_dataTable Is Nothing Then Return

        Dim row = m_dataTable.GetRow(e.RowIndex)
        If row Is Nothing Then Return

        Select Case e.ColumnIndex
            ' The level-0 strip always uses color 3, which is the color of pen 3 used in
            ' CellPainting to hide borders.
            Case colCollapse0.Index
                e.CellStyle.BackColor = m_backColor3
                e.CellStyle.SelectionBackColor = m_backColor3
                e.CellStyle.ForeColor = Color.Black
                e.CellStyle.SelectionForeColor = Color.Black

            Case colCollapse1.Index
                Select Case row.Level
                    Case 0
                        e.CellStyle.BackColor = m_backColor0
                        e.CellStyle.SelectionBackColor = m_backColor0
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black

                    Case Else
                        e.CellStyle.BackColor = m_backColor3
                        e.CellStyle.SelectionBackColor = m_backColor3
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black

                End Select
            Case colCollapse2.Index
                Select Case row.Level
                    Case 0
                        e.CellStyle.BackColor = m_backColor0
                        e.CellStyle.SelectionBackColor = m_backColor0
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black

                    Case 1
                        e.CellStyle.BackColor = m_backColor1
                        e.CellStyle.SelectionBackColor = m_backColor1
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black

                    Case Else
                        e.CellStyle.BackColor = m_backColor3
                        e.CellStyle.SelectionBackColor = m_backColor3
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black

                End Select

            Case colParamName.Index
                Select Case row.Level
                    Case 0
                        e.CellStyle.BackColor = m_backColor0
                        e.CellStyle.SelectionBackColor = m_backColor0
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black

                    Case 1

                        e.CellStyle.BackColor = m_backColor1
                        e.CellStyle.SelectionBackColor = m_backColor1
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black

                    Case 2
                        e.CellStyle.BackColor = m_backColor2
                        e.CellStyle.SelectionBackColor = m_backColor2
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black

                    Case Else
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black
                        If row.ReadOnly Then
                            e.CellStyle.BackColor = m_backColorReadOnly
                            e.CellStyle.SelectionBackColor = m_backColorReadOnly
                        Else
                            e.CellStyle.BackColor = m_backColor3
                            e.CellStyle.SelectionBackColor = m_backColor3
                        End If

                End Select

            Case colVariable.Index
                Dim cellForeColor As Color = Color.Black
                ' The scope prefix of the assigned variable sets the text color. SY shows red;
                ' anything else, including no assignment, shows black.
                Select Case Variable.GetScopeIndet(row.AssignedVariable)
                    Case "SC"
                        cellForeColor = Color.Black
                    Case "SY"
                        cellForeColor = Color.Red
                    Case Else
                        cellForeColor = Color.Black
                End Select

                Select Case row.Level
                    Case 0
                        e.CellStyle.BackColor = m_backColor0
                        e.CellStyle.SelectionBackColor = m_backColor0
                        e.CellStyle.ForeColor = cellForeColor
                        e.CellStyle.SelectionForeColor = cellForeColor
                    Case 1
                        e.CellStyle.BackColor = m_backColor1
                        e.CellStyle.SelectionBackColor = m_backColor1
                        e.CellStyle.ForeColor = cellForeColor
                        e.CellStyle.SelectionForeColor = cellForeColor

                    Case 2
                        e.CellStyle.BackColor = m_backColor2
                        e.CellStyle.SelectionBackColor = m_backColor2
                        e.CellStyle.ForeColor = cellForeColor
                        e.CellStyle.SelectionForeColor = cellForeColor

                    Case Else
                        e.CellStyle.ForeColor = cellForeColor
                        e.CellStyle.SelectionForeColor = cellForeColor
                        If row.ReadOnly Then
                            e.CellStyle.BackColor = m_backColorReadOnly
                            e.CellStyle.SelectionBackColor = m_backColorReadOnly
                        Else
                            e.CellStyle.BackColor = m_backColor3
                            e.CellStyle.SelectionBackColor = m_backColor3
                        End If

                End Select

                ' An editable assignment overrides the level colors with white and the system
                ' highlight, so it stands apart from read-only and group cells.
                If row.CanAssignVariable And row.CanEditAssignment Then
                    e.CellStyle.BackColor = Color.White
                    e.CellStyle.SelectionBackColor = SystemColors.Highlight
                    e.CellStyle.ForeColor = cellForeColor
                    e.CellStyle.SelectionForeColor = SystemColors.HighlightText
                End If

            Case colVariableSet.Index
                Select Case row.Level
                    Case 0
                        e.CellStyle.BackColor = m_backColor0
                        e.CellStyle.SelectionBackColor = m_backColor0
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black
                    Case 1
                        e.CellStyle.BackColor = m_backColor1
                        e.CellStyle.SelectionBackColor = m_backColor1
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black

                    Case 2
                        e.CellStyle.BackColor = m_backColor2
                        e.CellStyle.SelectionBackColor = m_backColor2
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black

                    Case Else
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black
                        If row.ReadOnly Then
                            e.CellStyle.BackColor = m_backColorReadOnly
                            e.CellStyle.SelectionBackColor = m_backColorReadOnly
                        Else
                            e.CellStyle.BackColor = m_backColor3
                            e.CellStyle.SelectionBackColor = m_backColor3
                        End If

                End Select

            ' For rows deeper than level 2 that are not read-only, the value cell gets a separate
            ' background once a variable is assigned, which marks the rows carrying an assignment.
            Case colValue.Index
                Dim valueBackColor As Color = Color.White
                If Not String.IsNullOrEmpty(row.AssignedVariable) Then
                    valueBackColor = Color.FromArgb(186, 241, 227)
                End If
                Select Case row.Level
                    Case 0
                        e.CellStyle.BackColor = m_backColor0
                        e.CellStyle.SelectionBackColor = m_backColor0
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black

                    Case 1
                        e.CellStyle.BackColor = m_backColor1
                        e.CellStyle.SelectionBackColor = m_backColor1
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black

                    Case 2
                        e.CellStyle.BackColor = m_backColor2
                        e.CellStyle.SelectionBackColor = m_backColor2
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black

                    Case Else
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black
                        If row.ReadOnly Then
                            e.CellStyle.BackColor = m_backColorReadOnly
                            e.CellStyle.SelectionBackColor = m_backColorReadOnly
                        Else
                            e.CellStyle.BackColor = valueBackColor
                            e.CellStyle.SelectionBackColor = valueBackColor
                        End If

                End Select

            Case colValueSet.Index
                Select Case row.Level
                    Case 0
                        e.CellStyle.BackColor = m_backColor0
                        e.CellStyle.SelectionBackColor = m_backColor0
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black

                    Case 1
                        e.CellStyle.BackColor = m_backColor1
                        e.CellStyle.SelectionBackColor = m_backColor1
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black

                    Case 2
                        e.CellStyle.BackColor = m_backColor2
                        e.CellStyle.SelectionBackColor = m_backColor2
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black

                    Case Else

                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black
                        If row.ReadOnly Then
                            e.CellStyle.BackColor = m_backColorReadOnly
                            e.CellStyle.SelectionBackColor = m_backColorReadOnly
                        Else
                            e.CellStyle.BackColor = m_backColor3
                            e.CellStyle.SelectionBackColor = m_backColor3
                        End If

                End Select
                ' An editable value button always ends with color 3, whatever the level branch
                ' above chose.
                If row.CanEdit AndAlso Not row.ReadOnly Then
                    e.CellStyle.BackColor = m_backColor3
                    e.CellStyle.SelectionBackColor = m_backColor3
                    e.CellStyle.ForeColor = Color.Black
                    e.CellStyle.SelectionForeColor = Color.Black
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Supplies every displayed value from the table row at that index. A collapse column shows +
    ''' or - only for collapsible rows of its own level. The name and assignment columns show the
    ''' row's text and assignment. The button columns show captions only where the action applies.
    ''' </summary>
    Private Sub dgvMain_CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs) Handles dgvMain.CellValueNeeded
        If m_dataTable Is Nothing Then Return

        Dim r = m_dataTable.GetRow(e.RowIndex)
        If r Is Nothing Then Return

        Select Case e.ColumnIndex
            Case colCollapse0.Index
                If r.Level = 0 AndAlso r.CanCollapse Then
                    If r.Collapse Then
                        e.Value = "+"
                    Else
                        e.Value = "-"
                    End If
                Else
                    e.Value = ""
                End If

            Case colCollapse1.Index
                If r.Level = 1 AndAlso r.CanCollapse Then
                    If r.Collapse Then
                        e.Value = "+"
                    Else
                        e.Value = "-"
                    End If
                Else
                    e.Value = ""
                End If

            Case colCollapse2.Index
                If r.Level = 2 AndAlso r.CanCollapse Then
                    If r.Collapse Then
                        e.Value = "+"
                    Else
                        e.Value = "-"
                    End If
                Else
                    e.Value = ""
                End If

            Case colParamName.Index
                e.Value = r.Text

            Case colVariable.Index
                e.Value = r.AssignedVariable

            Case colVariableSet.Index
                If r.CanAssignVariable Then
                    e.Value = "..."
                Else
                    e.Value = ""
                End If

            ' Long values are cut only for display; this code leaves the row's DisplayValue
            ' unchanged.
            Case colValue.Index
                Dim v As String = r.DisplayValue
                If v.Length > VALUE_LENGTH_MAX Then
                    v = v.Substring(0, VALUE_LENGTH_MAX)
                End If
                e.Value = v

            ' The value button reads ◀ instead of ... once a variable is assigned. A click still
            ' opens the value dialog, because the click handler checks only CanEdit and ReadOnly.
            Case colValueSet.Index
                If r.CanEdit Then
                    If String.IsNullOrEmpty(r.AssignedVariable) Then
                        e.Value = "..."
                    Else
                        e.Value = "◀"
                    End If
                Else
                    e.Value = ""
                End If

        End Select

    End Sub

    ''' <summary>
    ''' A sign in a row's own collapse column toggles that row. The value button opens the dialog
    ''' made by ValueDialogFactory, and the variable button opens an assignment form chosen by the
    ''' parameter type. Every click, whatever the column, ends with OnUpdate_Table, so a row count
    ''' changed by collapsing is picked up.
    ''' </summary>
    Private Sub dgvMain_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMain.CellContentClick
        If m_dataTable Is Nothing Then Return

        Dim row = m_dataTable.GetRow(e.RowIndex)
        If row Is Nothing Then Return

        Select Case e.ColumnIndex
            Case colCollapse0.Index
                If row.Level = 0 AndAlso row.CanCollapse Then
                    row.Collapse = Not row.Collapse
                End If

            Case colCollapse1.Index
                If row.Level = 1 AndAlso row.CanCollapse Then
                    row.Collapse = Not row.Collapse
                End If

            Case colCollapse2.Index
                If row.Level = 2 AndAlso row.CanCollapse Then
                    row.Collapse = Not row.Collapse
                End If

            Case colValueSet.Index
                If row.CanEdit AndAlso Not row.ReadOnly Then

                    ' The factory may return no dialog for a row, and then nothing opens; Using
                    ' disposes any dialog it does return.
                    Using dialog As IValueDialog = ValueDialogFactory.CreateValueDialog(row)
                        If Not dialog Is Nothing Then
                            dialog.ShowValueDialog(Me.ParentForm)
                        End If
                    End Using
                End If


            Case colVariableSet.Index
                If row.CanAssignVariable AndAlso row.CanEditAssignment Then
                    ' Figure parameters get the figure assignment form, which also takes the row's
                    ' FigureType; every other type gets the general variable form. The "*"
                    ' argument is passed to both unchanged.
                    If row.Definition.Type = VariableManager.ParamDataType.svf_fig Then
                        Using dialog As New VariableManager.Control.FigureAssignForm(row.AssignedVariable, row.FigureType, "*")
                            dialog.Text = row.Text

                            ' Only OK writes the new assignment and flushes it; cancelling leaves
                            ' the row as it was.
                            If dialog.ShowDialog(Me.ParentForm) = Windows.Forms.DialogResult.OK Then
                                row.AssignedVariable = dialog.AssignedVariable
                                m_dataTable.AssignedVariables.Flush()
                            End If
                        End Using
                    Else
                        Using dialog As New VariableManager.Control.VariableAssignForm(row.AssignedVariable, "*")
                            dialog.Text = row.Text

                            If dialog.ShowDialog(Me.ParentForm) = Windows.Forms.DialogResult.OK Then
                                row.AssignedVariable = dialog.AssignedVariable
                                m_dataTable.AssignedVariables.Flush()
                            End If
                        End Using
                    End If
                End If
        End Select
        OnUpdate_Table()
    End Sub

    Private Sub dgvMain_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMain.CellEnter
        If m_dataTable Is Nothing Then Return

        Dim row = m_dataTable.GetRow(e.RowIndex)
        RaiseEvent CellEnter(sender, row)

    End Sub

    ''' <summary>
    ''' Any button press on an unselected cell makes that cell current. A press inside the existing
    ''' selection leaves it alone, so a selection of several rows survives and the context menu acts
    ''' on all of it.
    ''' </summary>
    Private Sub dgvMain_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvMain.CellMouseDown
        'Make mouse right click same as left click
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            Dim cell As DataGridViewCell = dgvMain(e.ColumnIndex, e.RowIndex)
            If Not cell.Selected Then
                dgvMain.CurrentCell = cell
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws each group row's title in the group header font after the row is painted. The title
    ''' starts 4 pixels right of the collapse columns up to the row's own level and runs over the
    ''' following cells; for example, with collapse columns 20 pixels wide, a level-1 title starts
    ''' at x 44. Rows deeper than level 2 draw nothing here.
    ''' </summary>
    Private Sub dgvMain_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvMain.RowPostPaint
        If m_dataTable Is Nothing Then Return

        Dim row = m_dataTable.GetRow(e.RowIndex)
        If row Is Nothing Then Return

        'Grouping Label
        Select Case row.Level
            Case 0
                e.Graphics.DrawString(row.Text, m_groupHeaderFont, Brushes.Black, 4 + colCollapse0.Width, e.RowBounds.Y)
            Case 1
                e.Graphics.DrawString(row.Text, m_groupHeaderFont, Brushes.Black, 4 + colCollapse0.Width + colCollapse1.Width, e.RowBounds.Y)
            Case 2
                e.Graphics.DrawString(row.Text, m_groupHeaderFont, Brushes.Black, 4 + colCollapse0.Width + colCollapse1.Width + colCollapse2.Width, e.RowBounds.Y)
        End Select
    End Sub

    ''' <summary>
    ''' Reads the selection before looking at the key, then maps Ctrl+C, Ctrl+X, Ctrl+V, Ctrl+B and
    ''' Delete to the same steps as the context menu. KeyData must match exactly, so a combination
    ''' with an extra modifier such as Shift does nothing.
    ''' </summary>
    Private Sub dgvMain_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvMain.KeyDown

        Dim indexes() As Integer = GetSelectedIndexes()

        Select Case e.KeyData

            Case Keys.C Or Keys.Control
                CopiedData = CreateCopiedData(indexes)

            Case Keys.X Or Keys.Control
                ' Cut copies before clearing; in the other order the clipboard would receive empty
                ' lines.
                CopiedData = CreateCopiedData(indexes)
                ClearAssignVariables(indexes)
                OnUpdate_Values()

            Case Keys.V Or Keys.Control
                PasteCopiedData(indexes)
                ' A repaint is enough after pasting, because assignments change without any change
                ' to the row count.
                OnUpdate_Values()

            Case Keys.B Or Keys.Control
                PasteCopiedDataSequential(indexes)
                OnUpdate_Values()

            Case Keys.Delete
                ClearAssignVariables(indexes)
                OnUpdate_Values()

        End Select

    End Sub

    ''' <summary>
    ''' The paste items are enabled whenever the clipboard holds any text, even text that later
    ''' fails to parse as a variable.
    ''' </summary>
    Private Sub cmenuMain_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmenuMain.Opening
        If Not Me.CopiedData Is Nothing Then
            menuPaste.Enabled = True
            menuPasteSequential.Enabled = True
        Else
            menuPaste.Enabled = False
            menuPasteSequential.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Each menu item repeats the matching key branch of dgvMain_KeyDown on the current selection,
    ''' including the repaint after each change.
    ''' </summary>
    Private Sub menuCut_Click(sender As System.Object, e As System.EventArgs) Handles menuCut.Click
        Dim indexes() As Integer = GetSelectedIndexes()
        CopiedData = CreateCopiedData(indexes)
        ClearAssignVariables(indexes)
        OnUpdate_Values()
    End Sub

    Private Sub menuCopy_Click(sender As System.Object, e As System.EventArgs) Handles menuCopy.Click
        Dim indexes() As Integer = GetSelectedIndexes()
        CopiedData = CreateCopiedData(indexes)
    End Sub

    Private Sub menuPaste_Click(sender As System.Object, e As System.EventArgs) Handles menuPaste.Click
        Dim indexes() As Integer = GetSelectedIndexes()
        PasteCopiedData(indexes)
        OnUpdate_Values()
    End Sub

    Private Sub menuPasteSequential_Click(sender As System.Object, e As System.EventArgs) Handles menuPasteSequential.Click
        Dim indexes() As Integer = GetSelectedIndexes()
        PasteCopiedDataSequential(indexes)
        OnUpdate_Values()
    End Sub

    Private Sub menuDelete_Click(sender As System.Object, e As System.EventArgs) Handles menuDelete.Click
        Dim indexes() As Integer = GetSelectedIndexes()
        ClearAssignVariables(indexes)
        OnUpdate_Values()
    End Sub

#End Region

End Class
