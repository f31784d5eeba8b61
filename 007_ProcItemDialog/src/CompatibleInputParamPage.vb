' Shows the input parameters of one unit in a virtual-mode grid and passes user actions to a
' CompatiblePagePresenter, which holds the data and the copy buffer. LoadSettings must run first,
' because it creates the presenter and the header font that later members rely on. The presenter
' reports changes through its OnUpdate event with a set of flags. The handler then refreshes the
' menu, row count, selection or cell values, and m_isSuspend makes the user-event handlers ignore
' anything that refresh triggers. The grid requests each cell's text, style, error text and
' painting by row, and every request resolves the row to a parameter through GetInputParam.
Imports System.ComponentModel

Public Class CompatibleInputParamPage

    ''' <summary>
    ''' Background of group header rows, applied to both the normal and the selected style so that
    ''' selecting a group row does not change how it looks.
    ''' </summary>
    Private TITLE_COLOR As Color = Color.FromArgb(&HB9, &HD1, &HEA)
    ''' <summary>
    ''' Background of subgroup rows in every column except the group expand column, again for both
    ''' normal and selected style.
    ''' </summary>
    Private SUBTITLE_COLOR As Color = Color.Honeydew
    Private Const SIZEGRIP_SIZE As Integer = 16
    Private m_sizeGripRenderer As System.Windows.Forms.VisualStyles.VisualStyleRenderer = Nothing

    ''' <summary>
    ''' Bold underlined variant of the page font, created in LoadSettings and used both for the name
    ''' cell style and for the group names drawn in RowPostPaint; it is Nothing until LoadSettings
    ''' has run.
    ''' </summary>
    Private m_groupHeaderFont As Font = Nothing
    Private MESSAGE_DISABLE As String = ""
    Private m_title As String = ""

    ''' <summary>
    ''' Declared WithEvents so that assigning a presenter in LoadSettings hooks presenter_OnUpdate
    ''' to its OnUpdate event.
    ''' </summary>
    Private WithEvents m_presenter As CompatiblePagePresenter = Nothing
    ''' <summary>
    ''' True only while presenter_OnUpdate is running; clicks, key presses and menu handlers return
    ''' early when it is set, so changes the refresh makes to the grid are not sent back to the
    ''' presenter.
    ''' </summary>
    Private m_isSuspend As Boolean = False
    Public Sub New()
        MyBase.New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Empty until LoadSettings fills it with the localized page title.
    ''' </summary>
    Public Overrides ReadOnly Property Title() As String
        Get
            Return m_title
        End Get
    End Property

    ''' <summary>
    ''' Sets up the page: captions first, then the presenter, which receives this page, the unit
    ''' number and the system and scene variable managers.
    ''' </summary>
    Public Overrides Sub LoadSettings(ByVal unitNo As Integer, _
                             ByVal pageInfo As VariableManager.XmlNodeInfo, _
                             ByVal paramDef As VariableManager.ParamDefinitionCollection)

        MyBase.LoadSettings(unitNo, pageInfo, paramDef)

        m_title = Common.GetText("Inputparams")

        ' The font is derived from Me.Font once, here; a later change of the page font does not
        ' alter the group header font.
        m_groupHeaderFont = New Font(Me.Font, FontStyle.Underline Or FontStyle.Bold)

        SetMessageText()

        ' The presenter is created after the base load and the captions. Presenter-based members
        ' such as IsEmpty or ContainParameter read it without a Nothing check, so they depend on
        ' this call having run.
        m_presenter = New CompatiblePagePresenter(unitNo, Me, VariableManager.VariableManager.GetSystemVariableManager(), VariableManager.VariableManager.GetSceneVariableManager(), 16, 16)
        ' Copies the base flag explicitly, because a ShowReadOnlyParameters set before this point
        ' could not be forwarded while the presenter was still Nothing.
        m_presenter.ShowReadOnlyParameters = MyBase.ShowReadOnlyParameters

        ' Turning off ShowVariable hides the variable and variable-set columns at the next table
        ' update in OnUpdate_AssignTable.
        If Common.IsAuditTrailMode Then
            m_presenter.ShowVariable = False
        End If


    End Sub

    ''' <summary>
    ''' Refreshes the presenter's editable-state and unit information each time the page gets focus,
    ''' so values changed elsewhere appear when the user returns.
    ''' </summary>
    Public Overrides Sub GotFocusProc()
        MyBase.GotFocusProc()

        m_presenter.UpdateEditableInfo()
        m_presenter.UpdateUnitInfo()

    End Sub

    ''' <summary>
    ''' Called when a value was updated; the presenter refreshes its target data and may raise
    ''' OnUpdate to redraw the grid.
    ''' </summary>
    Public Overrides Sub ValueUpdatedProc()
        m_presenter.UpdateTargetData()
    End Sub

    ''' <summary>
    ''' 読み取り専用パラメータが存在するときtrueを返す
    ''' </summary>
    Public Overrides ReadOnly Property SupportReadOnlyViewMode() As Boolean
        Get
            ' Read directly from the presenter, so this requires LoadSettings to have run.
            Return Presenter.ExistReadOnlyParameters
        End Get
    End Property

    ''' <summary>
    ''' The setter is the only presenter-facing member here that tolerates a missing presenter: it
    ''' always stores the flag in the base class and forwards it only once the presenter exists.
    ''' </summary>
    Public Overrides Property ShowReadOnlyParameters() As Boolean
        Get
            Return MyBase.ShowReadOnlyParameters
        End Get
        Set(ByVal value As Boolean)
            MyBase.ShowReadOnlyParameters = value
            If Presenter IsNot Nothing Then
                Presenter.ShowReadOnlyParameters = value
            End If

        End Set
    End Property

    ''' <summary>
    ''' Lookup, naming and selection by ident are all answered by the presenter's input-parameter
    ''' list; selecting also moves the grid through OnUpdate_ParamSelect when the presenter raises
    ''' ParamSelect.
    ''' </summary>
    Public Overrides Function ContainParameter(ByVal ident As String) As Boolean
        Return Presenter.ContainInputParam(ident)
    End Function

    Public Overrides Function GetParameterName(ByVal ident As String) As String
        Return Presenter.GetInputParamName(ident)
    End Function

    Public Overrides Function SelectParameter(ByVal ident As String) As Boolean
        Return Presenter.SelectInputParam(ident)
    End Function

    ''' <summary>
    ''' パラメータデフォルトテンプレートモード時、パラメータ設定のための操作が可能にする
    ''' </summary>
    Public Overrides Property TemplateMode() As Boolean
        Get
            ' Template mode is the presenter's ShowEditableSettings flag, which OnUpdate_ToolMenu
            ' uses to show or hide the lock column.
            Return Presenter.ShowEditableSettings
        End Get
        Set(ByVal value As Boolean)
            Presenter.ShowEditableSettings = value
        End Set
    End Property

    ''' <summary>
    ''' 対象の設定ページに表示対象のパラメータがないときtrueを返す
    ''' </summary>
    Public Overrides ReadOnly Property IsEmpty() As Boolean
        Get
            ' Counts parameters, not grid rows, so the page counts as empty only when the
            ' presenter reports zero input parameters, however many group rows might be displayed.
            Return Presenter.GetInputParamCount() = 0
        End Get
    End Property

#Region "プロパティ"

    Private ReadOnly Property Presenter() As CompatiblePagePresenter
        Get
            Return m_presenter
        End Get
    End Property

#End Region

#Region "メッセージテキスト"

    ''' <summary>
    ''' Fills column headers and menu captions with localized text; the shortcut suffixes shown on
    ''' the menu items are the same keys handled in dgvInput_KeyDown.
    ''' </summary>
    Private Sub SetMessageText()
        colInputName.HeaderText = Common.GetText("ColumnParam")
        colInputVariable.HeaderText = Common.GetText("ColumnVariable")
        colInputValue.HeaderText = Common.GetText("ColumnValue")
        colInputDescription.HeaderText = Common.GetText("ColumnDescription")

        cmenuInParamCut.Text = Common.GetText("MenuCut") + "  (Ctrl+X)"
        cmenuInParamCopy.Text = Common.GetText("MenuCopy") + "  (Ctrl+C)"
        cmenuInParamPaste.Text = Common.GetText("MenuPaste") + "  (Ctrl+V)"
        cmenuInParamSequentialPaste.Text = Common.GetText("MenuSequencePaste") + "  (Ctrl+B)"
        cmenuInParamDelete.Text = Common.GetText("MenuDelete") + "  (Delete)"

        MESSAGE_DISABLE = Common.GetText("btnEditDisable")
        lblInputNoData.Text = Common.GetText("lblNoParameter")
    End Sub

#End Region

#Region "プレゼンターイベント"

    ''' <summary>
    ''' The flags are a bit set, so one event can request several refreshes; for example ToolMenu Or
    ''' ParamSelect runs only those two. The table is resized before the selection is applied so
    ''' OnUpdate_ParamSelect checks the row index against the new row count.
    ''' </summary>
    Private Sub presenter_OnUpdate(ByVal type As CompatiblePagePresenter.UPDATE_TYPE) Handles m_presenter.OnUpdate

        ' Raised for the whole refresh so that events fired by setting CurrentCell or RowCount are
        ' ignored by the user handlers.
        m_isSuspend = True
        If type And CompatiblePagePresenter.UPDATE_TYPE.ToolMenu Then
            Call OnUpdate_ToolMenu()
        End If
        If type And CompatiblePagePresenter.UPDATE_TYPE.UnitPropertyTable Then
            Call OnUpdate_AssignTable()
        End If
        If type And CompatiblePagePresenter.UPDATE_TYPE.ParamSelect Then
            Call OnUpdate_ParamSelect()
        End If
        If type And CompatiblePagePresenter.UPDATE_TYPE.UnitPropertyValue Then
            Call OnUpdate_RefreshUnitProperty()
        End If
        m_isSuspend = False
    End Sub

    ''' <summary>
    ''' Paste and sequential paste are enabled only when the presenter holds copied parameters; the
    ''' lock column appears only in template mode.
    ''' </summary>
    Public Sub OnUpdate_ToolMenu()
        Dim unitNo As Integer = Presenter.SetupUnitNo

        cmenuInParamPaste.Enabled = Presenter.IsParamCopied()
        cmenuInParamSequentialPaste.Enabled = Presenter.IsParamCopied()

        colEditable.Visible = Presenter.ShowEditableSettings
    End Sub

    ''' <summary>
    ''' The grid is in virtual mode: only RowCount is set here, and the cell text is requested later
    ''' through dgvInput_CellValueNeeded.
    ''' </summary>
    Public Sub OnUpdate_AssignTable()

        dgvInput.SuspendLayout()

        Dim unitNo As Integer = Presenter.SetupUnitNo
        dgvInput.Font = Me.Font
        Dim unit As VariableManager.Unit = Presenter.GetSetupUnitInfo()

        ' With no unit the grid is emptied and the no-data label is shown; ResumeLayout is called
        ' before returning so the SuspendLayout above stays balanced.
        If unit Is Nothing Then
            dgvInput.Rows.Clear()
            lblInputNoData.Visible = True
            dgvInput.ResumeLayout()
            Return
        End If

        Dim inputRowCount As Integer = Presenter.GetInputParamRowCount()

        ' RowCount is assigned only when it differs from the presenter's row count.
        If dgvInput.RowCount <> inputRowCount Then
            dgvInput.RowCount = inputRowCount
        End If

        lblInputNoData.Visible = (inputRowCount = 0)
        ' Invalidate makes the grid request all cell values again, so contents change even when
        ' the row count is unchanged.
        dgvInput.Invalidate()

        colInputVariable.Visible = Presenter.ShowVariable
        colInputVariableSet.Visible = Presenter.ShowVariable

        dgvInput.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Values are not cached in the grid, so repainting is enough to pick up new property values.
    ''' </summary>
    Public Sub OnUpdate_RefreshUnitProperty()
        dgvInput.Invalidate()
    End Sub

    ''' <summary>
    ''' Moves the current cell to the name column of the parameter the presenter has selected and
    ''' scrolls that row to the top of the view.
    ''' </summary>
    Public Sub OnUpdate_ParamSelect()
        Dim param As VariableManager.UnitParam = Presenter.SetupUnitParam

        If param Is Nothing Then
            Return
        End If

        Dim colIndex As Integer = colInputName.Index
        ' A parameter type not listed below keeps row 0, so it selects the first row if the grid
        ' has any rows.
        Dim rowIndex As Integer = 0
        If param.Type = VariableManager.UnitParam.ParamType.AssignParam _
        OrElse param.Type = VariableManager.UnitParam.ParamType.ParamReadOnly Then
            rowIndex = Presenter.GetInputParamRowNoFromIndex(param.Index)
        ElseIf param.Type = VariableManager.UnitParam.ParamType.Group Then
            rowIndex = Presenter.GetInputParamRowNoFromIndex(param.Index)
        ElseIf param.Type = VariableManager.UnitParam.ParamType.SubGroup Then
            rowIndex = Presenter.GetInputParamRowNoFromIndex(param.Index)
        End If

        ' A negative row number, or one beyond the current row count, clears the current cell
        ' instead of throwing.
        If dgvInput.RowCount > rowIndex AndAlso _
           rowIndex >= 0 Then
            Dim cell As DataGridViewCell = dgvInput.Rows(rowIndex).Cells(colIndex)

            dgvInput.SuspendLayout()
            dgvInput.CurrentCell = dgvInput.Rows(rowIndex).Cells(colIndex)
            dgvInput.FirstDisplayedScrollingRowIndex = rowIndex
            dgvInput.ResumeLayout()

        Else
            dgvInput.CurrentCell = Nothing
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Paste availability is checked again each time the menu opens, since the copy buffer may have
    ''' changed after the last tool-menu refresh.
    ''' </summary>
    Private Sub cmenuInParam_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmenuInputParam.Opening
        cmenuInParamPaste.Enabled = Presenter.IsParamCopied()

    End Sub

#Region "メニュー「切り取り」"

    ''' <summary>
    ''' Cut, copy, paste, sequential paste and delete all act on the sorted parameter indexes from
    ''' GetInputSelectedIndex; the presenter decides what the operation does.
    ''' </summary>
    Private Sub cmenuInParamCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmenuInParamCut.Click
        If m_isSuspend Then
            Return
        End If
        Presenter.CutInputParam(GetInputSelectedIndex())
    End Sub

#End Region

#Region "メニュー「コピー」"

    Private Sub cmenuInParamCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmenuInParamCopy.Click
        If m_isSuspend Then
            Return
        End If
        Presenter.CopyInputParam(GetInputSelectedIndex())
    End Sub

#End Region

#Region "メニュー「貼り付け」"

    Private Sub cmenuInParamPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmenuInParamPaste.Click
        If m_isSuspend Then
            Return
        End If
        Presenter.PasteInputParam(GetInputSelectedIndex())
    End Sub


    Private Sub cmenuInParamSequentialPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmenuInParamSequentialPaste.Click
        If m_isSuspend Then
            Return
        End If
        Presenter.PasteSequentialInputParam(GetInputSelectedIndex())
    End Sub

#End Region

#Region "メニュー「削除」"

    Private Sub cmenuInParamDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmenuInParamDelete.Click
        If m_isSuspend Then
            Return
        End If
        Presenter.DeleteInputParam(GetInputSelectedIndex())

    End Sub

#End Region

    ''' <summary>
    ''' Collects a parameter index only for selected cells in the variable column, so a selection
    ''' with no cell in that column gives an empty array. At most one index is added per row, and
    ''' the result is sorted ascending: selecting rows 7 and 3 yields their indexes in ascending
    ''' order.
    ''' </summary>
    Private Function GetInputSelectedIndex() As Integer()
        Dim index As New List(Of Integer)

        For Each cell As DataGridViewCell In dgvInput.SelectedCells
            ' 選択行から変数を取得する
            ' 変数がない場合はパラメータ操作用context menuは動作しない
            If cell.ColumnIndex = colInputVariable.Index Then
                index.Add(Presenter.GetInputParamIndexFromRowNo(cell.RowIndex))
            End If
        Next

        index.Sort()
        Return index.ToArray
    End Function

    ''' <summary>
    ''' Maps a grid row to a parameter of the current unit. It returns Nothing when the presenter
    ''' gives a negative index, when there is no unit, or when the list is empty or shorter than the
    ''' index; for example index 5 with five parameters returns Nothing. Every grid handler stops on
    ''' Nothing.
    ''' </summary>
    Private Function GetInputParam(ByVal rowIndex As Integer) As VariableManager.UnitParam
        Dim index As Integer = Presenter.GetInputParamIndexFromRowNo(rowIndex)

        If index < 0 Then
            Return Nothing
        End If

        Dim unit As VariableManager.Unit = Presenter.GetSetupUnitInfo
        If unit Is Nothing Then
            Return Nothing
        End If

        Dim inputParams As List(Of VariableManager.UnitParam) = unit.InputParams
        If inputParams Is Nothing OrElse inputParams.Count <= 0 OrElse _
           inputParams.Count <= index Then
            Return Nothing
        End If

        Return inputParams.Item(index)

    End Function

    ''' <summary>
    ''' Supplies the text of each virtual cell. Group rows fill only the expand and name columns.
    ''' Subgroup rows fill their expand column and then go through the same column switch as
    ''' ordinary rows.
    ''' </summary>
    Private Sub dgvInput_CellValueNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dgvInput.CellValueNeeded
        Dim param As VariableManager.UnitParam = GetInputParam(e.RowIndex)
        If param Is Nothing Then
            Return
        End If

        If param.Type = VariableManager.UnitParam.ParamType.Group Then
            If e.ColumnIndex = colInputExpand.Index Then
                ' "-" marks an expanded group and "+" a collapsed one, using the visibility state
                ' the presenter keeps per group index.
                If Presenter.GetInputGroupVisible(param.Index) Then
                    e.Value = "-"
                Else
                    e.Value = "+"
                End If
            ElseIf e.ColumnIndex = colInputName.Index Then
                e.Value = param.DisplayName
            End If
        Else
            If param.Type = VariableManager.UnitParam.ParamType.SubGroup Then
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

            ' Columns tied to a value stay blank when the parameter has no value, so rows without
            ' a value show only name and description.
            Select Case e.ColumnIndex
                Case colInputVariable.Index
                    If param.HasValue Then
                        e.Value = param.AssignedVariable
                    Else
                        e.Value = ""
                    End If
                Case colInputVariableSet.Index
                    If param.HasValue Then
                        e.Value = "..."
                    Else
                        e.Value = ""
                    End If
                Case colInputLabel.Index
                    If param.HasValue Then
                        e.Value = "→"
                    Else
                        e.Value = ""
                    End If
                Case colInputName.Index
                    e.Value = param.DisplayName
                Case colInputValue.Index
                    If param.HasValue Then
                        e.Value = param.Value
                    Else
                        e.Value = ""
                    End If
                Case colInputValueSet.Index
                    ' The value button appears only when a setting dialog exists. It shows "..."
                    ' when no variable is assigned and "◀" when the value comes from an assigned
                    ' variable.
                    If param.HasValue AndAlso param.HasSettingDialog Then
                        If param.AssignedVariable = "" Then
                            e.Value = "..."
                        Else
                            e.Value = "◀"
                        End If
                    Else
                        e.Value = ""
                    End If
                Case colInputDescription.Index
                    e.Value = param.Comment
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Sets colors per cell. Later checks override earlier ones within a column: no value gives
    ''' LightGray, and read-only or a non-editable variable turns the cell Gold on top of that.
    ''' </summary>
    Private Sub dgvInput_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvInput.CellFormatting
        Dim param As VariableManager.UnitParam = GetInputParam(e.RowIndex)
        If param Is Nothing Then
            Return
        End If

        If param.Type = VariableManager.UnitParam.ParamType.Group Then
            e.CellStyle.ForeColor = Color.Black
            e.CellStyle.SelectionForeColor = Color.Black
            e.CellStyle.BackColor = TITLE_COLOR
            e.CellStyle.SelectionBackColor = TITLE_COLOR
            If e.ColumnIndex = colInputExpand.Index Then
                e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ElseIf e.ColumnIndex = colInputName.Index Then
                e.CellStyle.Font = m_groupHeaderFont
            End If
        ElseIf param.Type = VariableManager.UnitParam.ParamType.SubGroup Then
            ' The group expand column keeps its default colors on subgroup rows, so the group
            ' level is visually separate from the subgroup header.
            If e.ColumnIndex <> colInputExpand.Index Then
                e.CellStyle.ForeColor = Color.Black
                e.CellStyle.SelectionForeColor = Color.Black
                e.CellStyle.BackColor = SUBTITLE_COLOR
                e.CellStyle.SelectionBackColor = SUBTITLE_COLOR
            End If
            If e.ColumnIndex = colInputExpandSub.Index Then
                e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ElseIf e.ColumnIndex = colInputName.Index Then
                e.CellStyle.Font = m_groupHeaderFont
            End If
        ElseIf param.Type = VariableManager.UnitParam.ParamType.ParamReadOnly Then
            ' Read-only rows are Gold except in the two expand columns; a row of this type whose
            ' IsReadOnly is false gets LightGray in every column.
            If param.IsReadOnly() AndAlso _
                e.ColumnIndex <> colInputExpand.Index AndAlso _
                e.ColumnIndex <> colInputExpandSub.Index Then
                e.CellStyle.BackColor = Color.Gold
            Else
                e.CellStyle.BackColor = Color.LightGray
            End If
        Else
            Dim fore As Color = Color.Black
            Dim back As Color = Color.White

            ' Disabled parameters use gray text on LightGray. Only the name, description and
            ' unassigned value columns apply these two colors.
            If Not param.IsEnable Then
                fore = Color.Gray
                back = Color.LightGray
            End If

            Select Case e.ColumnIndex
                Case colInputVariable.Index
                    Dim scope As String = VariableManager.Variable.GetScopeIndet(param.AssignedVariable)

                    ' Variables whose scope ident is "SY" are drawn in red; every other scope,
                    ' including an empty one, is black.
                    If scope = "SC" Then
                        e.CellStyle.ForeColor = Color.Black
                    ElseIf scope = "SY" Then
                        e.CellStyle.ForeColor = Color.Red
                    Else
                        e.CellStyle.ForeColor = Color.Black
                    End If

                    If Not param.HasValue Then
                        e.CellStyle.BackColor = Color.LightGray
                        e.CellStyle.SelectionBackColor = Color.LightGray
                    End If

                    If Not param.CanEditVariable OrElse param.IsReadOnly Then
                        e.CellStyle.BackColor = Color.Gold
                        e.CellStyle.SelectionBackColor = Color.Gold
                    End If

                Case colInputVariableSet.Index
                    If Not param.HasValue Then
                        e.CellStyle.BackColor = Color.LightGray
                        e.CellStyle.SelectionBackColor = Color.LightGray
                    End If

                    If Not param.CanEditVariable OrElse param.IsReadOnly Then
                        e.CellStyle.BackColor = Color.Gold
                        e.CellStyle.SelectionBackColor = Color.Gold
                    End If

                Case colInputValue.Index
                    ' A value taken from an assigned variable gets a fixed tinted background
                    ' regardless of the enabled state; only an unassigned value uses the enabled
                    ' or disabled colors.
                    If param.AssignedVariable = "" Then
                        e.CellStyle.ForeColor = fore
                        e.CellStyle.BackColor = back
                        e.CellStyle.SelectionForeColor = fore
                        e.CellStyle.SelectionBackColor = back
                    Else
                        e.CellStyle.BackColor = Color.FromArgb(&HBA, &HF1, &HE3)
                        e.CellStyle.SelectionBackColor = Color.FromArgb(&HBA, &HF1, &HE3)
                        e.CellStyle.SelectionForeColor = Color.Black
                    End If

                    If Not param.HasValue Then
                        e.CellStyle.BackColor = Color.LightGray
                        e.CellStyle.SelectionBackColor = Color.LightGray
                    End If

                    ' Read-only is checked last so Gold wins; a read-only parameter without a
                    ' value ends up Gold, not LightGray.
                    If param.IsReadOnly Then
                        e.CellStyle.ForeColor = fore
                        e.CellStyle.BackColor = Color.Gold
                        e.CellStyle.SelectionForeColor = fore
                        e.CellStyle.SelectionBackColor = Color.Gold
                    End If

                Case colInputValueSet.Index
                    If Not param.HasValue Then
                        e.CellStyle.BackColor = Color.LightGray
                        e.CellStyle.SelectionBackColor = Color.LightGray
                    End If

                    If param.IsReadOnly Then
                        e.CellStyle.BackColor = Color.Gold
                        e.CellStyle.SelectionBackColor = Color.Gold
                    End If

                Case colInputName.Index
                    e.CellStyle.ForeColor = fore

                    If param.IsReadOnly Then
                        e.CellStyle.BackColor = Color.Gold
                    End If

                Case colInputDescription.Index
                    e.CellStyle.ForeColor = fore
                    e.CellStyle.SelectionForeColor = fore
                    If param.IsReadOnly Then
                        e.CellStyle.BackColor = Color.Gold
                        e.CellStyle.SelectionBackColor = Color.Gold
                    End If

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Shows an error mark in the variable cell when the presenter rejects the assigned variable;
    ''' no other column gets error text.
    ''' </summary>
    Private Sub dgvInput_CellErrorTextNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellErrorTextNeededEventArgs) Handles dgvInput.CellErrorTextNeeded
        Dim param As VariableManager.UnitParam = GetInputParam(e.RowIndex)
        If param Is Nothing Then
            Return
        End If

        If e.ColumnIndex = colInputVariable.Index _
        AndAlso Not Presenter.IsCorrectAssignSetting(param.AssignedVariable) Then
            e.ErrorText = Common.GetText("MessageAssignSettingError")
        End If
    End Sub


    ''' <summary>
    ''' Paints cells by hand so that buttons, images and borders match each row's kind. Every branch
    ''' sets Handled, so the grid's default painting is skipped for those cells.
    ''' </summary>
    Private Sub dgvInput_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvInput.CellPainting
        ' Centers the image in the cell: a cell 20 pixels wide with a 16-pixel image gives an X
        ' offset of (20 - 16) \ 2 = 2.
        Dim imagePoint As New Point( _
            e.CellBounds.X + (e.CellBounds.Width - Me.ImageList1.ImageSize.Width) \ 2, _
            e.CellBounds.Y + (e.CellBounds.Height - Me.ImageList1.ImageSize.Height) \ 2)

        ' Header row: the expand headers draw image 0 when collapsed and image 1 when expanded,
        ' based on the presenter flags toggled in dgvInput_ColumnHeaderMouseClick; the lock column
        ' header draws image 2. The content foreground is excluded so the image replaces the
        ' header text.
        If e.RowIndex = -1 Then
            Select Case e.ColumnIndex
                Case colInputExpand.Index, colInputExpandSub.Index
                    Dim collapse As Boolean = Presenter.InputColumn0Collapsed
                    If e.ColumnIndex = colInputExpandSub.Index Then
                        collapse = Presenter.InputColumn1Collapsed
                    End If

                    e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.ContentForeground)
                    If collapse Then
                        ' "+"
                        e.Graphics.DrawImage(Me.ImageList1.Images(0), imagePoint.X, imagePoint.Y, Me.ImageList1.ImageSize.Width, Me.ImageList1.ImageSize.Height)
                    Else
                        ' "-"
                        e.Graphics.DrawImage(Me.ImageList1.Images(1), imagePoint.X, imagePoint.Y, Me.ImageList1.ImageSize.Width, Me.ImageList1.ImageSize.Height)

                    End If
                    e.Handled = True
                Case colEditable.Index
                    e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.ContentForeground)
                    e.Graphics.DrawImage(Me.ImageList1.Images(2), imagePoint.X, imagePoint.Y, Me.ImageList1.ImageSize.Width, Me.ImageList1.ImageSize.Height)
                    e.Handled = True
            End Select
        End If

        Dim param As VariableManager.UnitParam = GetInputParam(e.RowIndex)
        If param Is Nothing Then
            Return
        End If

        ' Group rows paint only backgrounds, except the expand cell, which shows "+" or "-"; the
        ' group name itself is drawn across the cells in dgvInput_RowPostPaint.
        If param.Type = VariableManager.UnitParam.ParamType.Group Then
            Select Case e.ColumnIndex
                Case colInputExpand.Index
                    e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                    e.Handled = True
                Case colInputName.Index
                    e.PaintBackground(e.CellBounds, False)
                    e.Handled = True
                Case Else
                    e.PaintBackground(e.CellBounds, False)
                    e.Handled = True
            End Select

            e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
            ' The top line at Y - 1 lies on the previous row's edge, framing the group header from
            ' above as well as below.
            e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Y - 1, e.CellBounds.Right - 1, e.CellBounds.Y - 1)
            ' Vertical borders are drawn only up to the subgroup expand column, so the rest of the
            ' group header reads as one band.
            If e.ColumnIndex <= colInputExpandSub.Index Then
                e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Top, e.CellBounds.X, e.CellBounds.Bottom - 1)
            End If

        ElseIf param.Type = VariableManager.UnitParam.ParamType.SubGroup Then
            Select Case e.ColumnIndex
                Case colInputExpandSub.Index
                    e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                    e.Handled = True
                Case colInputName.Index
                    e.PaintBackground(e.CellBounds, False)
                    e.Handled = True
                Case Else
                    e.PaintBackground(e.CellBounds, False)
                    e.Handled = True
            End Select

            ' The bottom line is left out in the group expand column so that column looks
            ' continuous beside the subgroup.
            If e.ColumnIndex <> colInputExpand.Index Then
                e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
            End If

            If e.ColumnIndex <= colInputName.Index Then
                e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Top, e.CellBounds.X, e.CellBounds.Bottom - 1)
            End If

        ElseIf param.Type = VariableManager.UnitParam.ParamType.ParamReadOnly Then
            Select Case e.ColumnIndex
                Case colInputName.Index
                    ' Read-only rows show only name and description text. Variable and value cells
                    ' paint background only, and the value button is painted only when a dialog
                    ' exists.
                    e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                    e.Handled = True
                Case colInputDescription.Index
                    e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                    e.Handled = True
                Case colInputValueSet.Index
                    If param.IsReadOnly OrElse Not param.HasValue OrElse Not param.HasSettingDialog Then
                        e.PaintBackground(e.CellBounds, False)
                        e.Handled = True
                    Else
                        e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                        e.Handled = True
                    End If
                Case colEditable.Index
                    If param.HasEditable Then
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                        ' Image 4 is drawn while the parameter is unlocked and image 3 while it is
                        ' locked, one pixel left of center.
                        If Presenter.IsEditable(param.Ident) Then
                            ' Lock解除中画像
                            e.Graphics.DrawImage(Me.ImageList1.Images(4), imagePoint.X - 1, imagePoint.Y, Me.ImageList1.ImageSize.Width, Me.ImageList1.ImageSize.Height)
                        Else
                            ' Lock中画像
                            e.Graphics.DrawImage(Me.ImageList1.Images(3), imagePoint.X - 1, imagePoint.Y, Me.ImageList1.ImageSize.Width, Me.ImageList1.ImageSize.Height)
                        End If
                    Else
                        e.PaintBackground(e.CellBounds, False)
                    End If
                    e.Handled = True
                Case Else
                    e.PaintBackground(e.CellBounds, False)
                    e.Handled = True
            End Select

            If e.ColumnIndex <> colInputExpand.Index AndAlso _
               e.ColumnIndex <> colInputExpandSub.Index Then
                e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
            End If
            ' No left border in the variable, variable-set and value columns, so those blank cells
            ' of a read-only row read as one area.
            If e.ColumnIndex <> colInputVariable.Index AndAlso _
               e.ColumnIndex <> colInputVariableSet.Index AndAlso _
               e.ColumnIndex <> colInputValue.Index Then
                e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Top, e.CellBounds.X, e.CellBounds.Bottom - 1)
            End If

        Else
            Select Case e.ColumnIndex
                Case colInputExpand.Index
                    e.PaintBackground(e.CellBounds, False)
                    e.Handled = True
                Case colInputExpandSub.Index
                    e.PaintBackground(e.CellBounds, False)
                    e.Handled = True
                Case colInputValueSet.Index
                    ' The value and variable-set buttons are painted only under the same
                    ' conditions that make dgvInput_CellContentClick act on them, so a blank cell
                    ' never responds.
                    If param.IsReadOnly OrElse Not param.HasValue OrElse Not param.HasSettingDialog Then
                        e.PaintBackground(e.CellBounds, False)
                        e.Handled = True
                    Else
                        e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                        e.Handled = True
                    End If
                Case colInputVariableSet.Index
                    If Not param.CanEditVariable OrElse param.IsReadOnly OrElse Not param.HasValue Then
                        e.PaintBackground(e.CellBounds, False)
                        e.Handled = True
                    Else
                        e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                        e.Handled = True
                    End If
                Case colEditable.Index
                    If param.HasEditable Then
                        e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                        If Presenter.IsEditable(param.Ident) Then
                            ' Lock解除中画像
                            e.Graphics.DrawImage(Me.ImageList1.Images(4), imagePoint.X - 1, imagePoint.Y, Me.ImageList1.ImageSize.Width, Me.ImageList1.ImageSize.Height)
                        Else
                            ' Lock中画像
                            e.Graphics.DrawImage(Me.ImageList1.Images(3), imagePoint.X - 1, imagePoint.Y, Me.ImageList1.ImageSize.Width, Me.ImageList1.ImageSize.Height)
                        End If
                    Else
                        e.PaintBackground(e.CellBounds, False)
                    End If
                    e.Handled = True
                Case Else
                    e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                    e.Handled = True
            End Select

            If e.ColumnIndex <> colInputExpand.Index AndAlso _
               e.ColumnIndex <> colInputExpandSub.Index Then
                e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
            End If
            ' Ordinary rows get a left border in every column, including the blank expand columns.
            e.Graphics.DrawLine(Pens.Gray, e.CellBounds.X, e.CellBounds.Top, e.CellBounds.X, e.CellBounds.Bottom - 1)
        End If
    End Sub

    ''' <summary>
    ''' Sends button clicks to the presenter. The conditions match the ones dgvInput_CellPainting
    ''' uses to show each button, and the presenter's change comes back through OnUpdate to redraw.
    ''' </summary>
    Private Sub dgvInput_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvInput.CellContentClick
        If m_isSuspend Then
            Return
        End If

        Dim param As VariableManager.UnitParam = GetInputParam(e.RowIndex)
        If param Is Nothing Then
            Return
        End If

        If param.Type = VariableManager.UnitParam.ParamType.Group Then
            If e.ColumnIndex = colInputExpand.Index Then
                Presenter.ChangeInputGroupVisible(param.Index)
            End If
        ElseIf param.Type = VariableManager.UnitParam.ParamType.SubGroup Then
            If e.ColumnIndex = colInputExpandSub.Index Then
                Presenter.ChangeInputSubGroupVisible(param.Index)
            End If
        ElseIf param.Type = VariableManager.UnitParam.ParamType.ParamReadOnly Then
            Select Case e.ColumnIndex
                Case colInputValueSet.Index
                    If Not param.IsReadOnly AndAlso param.HasValue AndAlso param.HasSettingDialog Then
                        Presenter.SetInputValue(param.Index)
                    End If

                Case colEditable.Index
                    If param.HasEditable Then
                        ' Toggles the lock by passing the opposite of the current editable state
                        ' for this ident.
                        Presenter.SetEditableState(param.Ident, Not Presenter.IsEditable(param.Ident))
                    End If
            End Select
        Else
            Select Case e.ColumnIndex
                Case colInputVariableSet.Index
                    If param.CanEditVariable AndAlso Not param.IsReadOnly AndAlso param.HasValue Then
                        Presenter.AssignInputVariable(param.Index)
                    End If
                Case colInputValueSet.Index
                    If Not param.IsReadOnly AndAlso param.HasValue AndAlso param.HasSettingDialog Then
                        Presenter.SetInputValue(param.Index)
                    End If
                Case colEditable.Index
                    If param.HasEditable Then
                        Presenter.SetEditableState(param.Ident, Not Presenter.IsEditable(param.Ident))
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Draws group and subgroup names after the cells are painted, so the text can run across
    ''' column borders. Group names start at 4 + expand width (24 for a 20-pixel column); subgroup
    ''' names are indented further by the subgroup expand width, both 2 pixels below the row top.
    ''' </summary>
    Private Sub dgvInput_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvInput.RowPostPaint
        Dim param As VariableManager.UnitParam = GetInputParam(e.RowIndex)
        If param Is Nothing Then
            Return
        End If

        If param.Type = VariableManager.UnitParam.ParamType.Group Then
            e.Graphics.DrawString(param.DisplayName, m_groupHeaderFont, Brushes.Black, 4 + colInputExpand.Width, 2 + e.RowBounds.Y)
        ElseIf param.Type = VariableManager.UnitParam.ParamType.SubGroup Then
            e.Graphics.DrawString(param.DisplayName, m_groupHeaderFont, Brushes.Black, 4 + colInputExpand.Width + colInputExpandSub.Width, 2 + e.RowBounds.Y)
        End If

    End Sub

    ''' <summary>
    ''' A right click on an unselected cell makes it current, so the context menu acts on it;
    ''' right-clicking inside an existing selection keeps that selection.
    ''' </summary>
    Private Sub dgvInput_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvInput.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso _
            e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            ' マウスの右ボタンの時は セルを選択する 
            Dim cell As DataGridViewCell = dgvInput.Item(e.ColumnIndex, e.RowIndex)
            If Not cell.Selected Then
                dgvInput.CurrentCell = cell
            End If
        End If

        ' Runs for every button and also for header clicks, enabling the context menu according to
        ' whether the clicked row's parameter variable can be edited.
        Dim inParamIndex As Integer = Presenter.GetInputParamIndexFromRowNo(e.RowIndex)
        cmenuInputParam.Enabled = Presenter.IsInputCanEditVariable(inParamIndex)

    End Sub

#Region "カラムヘッダメニュー表示"

    ''' <summary>
    ''' Expand headers toggle the presenter's collapse flags, which the header painting reads; the
    ''' lock header toggles the editable state of all parameters.
    ''' </summary>
    Private Sub dgvInput_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvInput.ColumnHeaderMouseClick
        If m_isSuspend Then
            Return
        End If
        Select Case e.ColumnIndex
            Case colInputExpand.Index
                Presenter.InputColumn0Collapsed = Not Presenter.InputColumn0Collapsed
            Case colInputExpandSub.Index
                Presenter.InputColumn1Collapsed = Not Presenter.InputColumn1Collapsed

            Case colEditable.Index
                Presenter.ToggleAllEditableState()
        End Select
    End Sub

#End Region


#Region "入力パラメータ・キー操作"

    Private Sub dgvInput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvInput.KeyDown
        If m_isSuspend Then
            Return
        End If

        ' KeyData includes the modifiers, so only exactly Ctrl+C, Ctrl+X, Ctrl+V, Ctrl+B or Delete
        ' match; Ctrl+Shift+C, for example, does nothing. Each shortcut makes the same presenter
        ' call as its menu item.
        Select Case e.KeyData
            Case Keys.Control Or Keys.C
                Presenter.CopyInputParam(GetInputSelectedIndex())
            Case Keys.Control Or Keys.X
                Presenter.CutInputParam(GetInputSelectedIndex())
            Case Keys.Control Or Keys.V
                Presenter.PasteInputParam(GetInputSelectedIndex())
            Case Keys.Control Or Keys.B
                Presenter.PasteSequentialInputParam(GetInputSelectedIndex())
            Case Keys.Delete
                Presenter.DeleteInputParam(GetInputSelectedIndex())
        End Select
    End Sub

#End Region


End Class
