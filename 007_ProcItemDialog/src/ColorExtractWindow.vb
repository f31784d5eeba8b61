''' <summary>
''' Edits up to eight HSV color-extraction areas, each kept in unit settings under keys built from
''' templates. LoadSetting reads the key templates from the XML node. After that, every property
''' formats a template with an area index and reads or writes unit data through the base class. User
''' actions in the grid, the color control clrMain, the mask-color combo and the checkboxes each
''' write one setting. Each then calls one of the OnUpdate_ methods, which redraw the grid and
''' detail panel from the stored values and call ImageUpdate. m_isSuspend is raised during those
''' redraws, so the change events they trigger exit early instead of writing the values back.
''' </summary>
Public Class ColorExtractWindow
    Inherits ToolWindow

#Region "定数．列挙"

    ''' <summary>
    ''' Number of extraction areas and of grid rows. SelectedIndex and the cell handlers accept only
    ''' indexes 0 to 7.
    ''' </summary>
    Private Const AREA_COUNT As Integer = 8         '抽出個所

#End Region

#Region "メンバ変数"

    ''' <summary>設定ファイルキー(最大)</summary>
    Private m_ident_upperH As String = ""
    ''' <summary>設定ファイルキー(最小)</summary>
    Private m_ident_lowerH As String = ""
    ''' <summary>設定ファイルキー(最大)</summary>
    Private m_ident_upperS As String = ""
    ''' <summary>設定ファイルキー(最小)</summary>
    Private m_ident_lowerS As String = ""
    ''' <summary>設定ファイルキー(最大)</summary>
    Private m_ident_upperV As String = ""
    ''' <summary>設定ファイルキー(最小)</summary>
    Private m_ident_lowerV As String = ""
    ''' <summary>設定ファイルキー(利用可能？)</summary>
    Private m_ident_enable As String = ""
    ''' <summary>設定ファイルキー(抽出色反転)</summary>
    Private m_ident_orNot As String = ""
    ''' <summary>設定ファイルキー(抽出色の背景色)</summary>
    Private m_ident_backColor As String = ""
    ''' <summary>設定ファイルキー(現在選択されている項目)</summary>
    Private m_ident_selected As String = ""
    ''' <summary>設定ファイルキー(化束色反転)</summary>
    Private m_ident_colorInvert As String = ""

    ''' <summary>設定ファイルキー(再生表示する画像の選択)</summary>
    Private m_ident_dispImage As String = ""

    ''' <summary>処理中フラグ</summary>
    Private m_isSuspend As Boolean = False

    ''' <summary>選択されているカラー抽出index</summary>
    Private m_selectedIndex As Integer = -1

#End Region

#Region "プロパティ"

    ''' <summary>
    ''' 上限の色情報
    ''' </summary>
    ''' <param name="index"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Property UpperH(ByVal index As Integer) As Integer
        Get
            ' The identifier read from the "upperH" attribute is used as a format string. A {0} in
            ' it is replaced by the area index, so index 3 fills {0} with 3 and each area gets its
            ' own key; a template without {0} makes all areas share one key. Every indexed
            ' property below follows this pattern, passing 0 or False as the read default.
            Dim key As String = String.Format(m_ident_upperH, index)
            Return GetUnitDataInt(key, 0)
        End Get
        Set(ByVal value As Integer)
            ' Writes through SetUnitData at once. Callers refresh the display themselves
            ' afterwards with one of the OnUpdate_ methods.
            Dim key As String = String.Format(m_ident_upperH, index)
            SetUnitData(key, value)
        End Set
    End Property

    ''' <summary>
    ''' 下限の色情報
    ''' </summary>
    ''' <param name="index"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Property LowerH(ByVal index As Integer) As Integer
        Get
            Dim key As String = String.Format(m_ident_lowerH, index)
            Return GetUnitDataInt(key, 0)
        End Get
        Set(ByVal value As Integer)
            Dim key As String = String.Format(m_ident_lowerH, index)
            SetUnitData(key, value)
        End Set
    End Property
    ''' <summary>
    ''' 上限の色情報
    ''' </summary>
    ''' <param name="index"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Property UpperS(ByVal index As Integer) As Integer
        Get
            Dim key As String = String.Format(m_ident_upperS, index)
            Return GetUnitDataInt(key, 0)
        End Get
        Set(ByVal value As Integer)
            Dim key As String = String.Format(m_ident_upperS, index)
            SetUnitData(key, value)
        End Set
    End Property

    ''' <summary>
    ''' 下限の色情報
    ''' </summary>
    ''' <param name="index"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Property LowerS(ByVal index As Integer) As Integer
        Get
            Dim key As String = String.Format(m_ident_lowerS, index)
            Return GetUnitDataInt(key, 0)
        End Get
        Set(ByVal value As Integer)
            Dim key As String = String.Format(m_ident_lowerS, index)
            SetUnitData(key, value)
        End Set
    End Property

    ''' <summary>
    ''' 上限の色情報
    ''' </summary>
    ''' <param name="index"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Property UpperV(ByVal index As Integer) As Integer
        Get
            Dim key As String = String.Format(m_ident_upperV, index)
            Return GetUnitDataInt(key, 0)
        End Get
        Set(ByVal value As Integer)
            Dim key As String = String.Format(m_ident_upperV, index)
            SetUnitData(key, value)
        End Set
    End Property

    ''' <summary>
    ''' 下限の色情報
    ''' </summary>
    ''' <param name="index"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Property LowerV(ByVal index As Integer) As Integer
        Get
            Dim key As String = String.Format(m_ident_lowerV, index)
            Return GetUnitDataInt(key, 0)
        End Get
        Set(ByVal value As Integer)
            Dim key As String = String.Format(m_ident_lowerV, index)
            SetUnitData(key, value)
        End Set
    End Property


    ''' <summary>
    ''' 色抽出の有効化
    ''' </summary>
    ''' <param name="index"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Property ColorEnabled(ByVal index As Integer) As Boolean
        Get
            ' A disabled area is grayed out in the grid, skipped when the color pad is painted,
            ' and cannot be reset by its clear button.
            Dim key As String = String.Format(m_ident_enable, index)
            Return GetUnitDataBool(key, False)
        End Get
        Set(ByVal value As Boolean)
            Dim key As String = String.Format(m_ident_enable, index)
            SetUnitData(key, value)
        End Set
    End Property


    ''' <summary>
    ''' 色抽出の反転
    ''' </summary>
    ''' <param name="index"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Property ColorNot(ByVal index As Integer) As Boolean
        Get
            ' When true, the area's name in the grid and its outline on the color pad are drawn in
            ' red instead of black.
            Dim key As String = String.Format(m_ident_orNot, index)
            Return GetUnitDataBool(key, False)
        End Get
        Set(ByVal value As Boolean)
            Dim key As String = String.Format(m_ident_orNot, index)
            SetUnitData(key, value)
        End Set
    End Property

    ''' <summary>
    ''' マスク画像の色を返す
    ''' </summary>
    ''' <param name="index"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Property MaskColor(ByVal index As Integer) As Integer
        Get
            ' Stores the position chosen in cmbBackColor, not a color value. It matches the item
            ' order labelled in SetMessageText, LabelBlack at 0 through LabelBlue at 4.
            Dim key As String = String.Format(m_ident_backColor, index)
            Return GetUnitDataInt(key, 0)
        End Get
        Set(ByVal value As Integer)
            Dim key As String = String.Format(m_ident_backColor, index)
            SetUnitData(key, value)
        End Set
    End Property

    ''' <summary>
    ''' データグリッドビューで選択された項目ID
    ''' </summary>
    ''' <remarks></remarks>
    Private Property SelectedIndex() As Integer
        Get
            ' m_selectedIndex starts at -1, so the first read loads the stored selection (default
            ' 0) and later reads return the cached value.
            If m_selectedIndex < 0 Then
                m_selectedIndex = GetUnitDataInt(m_ident_selected, 0)
            End If

            Return m_selectedIndex
        End Get
        Set(ByVal value As Integer)
            ' Out-of-range values and re-selecting the current area are ignored; for example, 8 or
            ' -1 leaves the selection untouched. So the setting is written, and
            ' clrMain.ClearProtPoint called, only on an actual change.
            If (value < 0) OrElse (value >= AREA_COUNT) OrElse (m_selectedIndex = value) Then
                Exit Property
            End If

            m_selectedIndex = value
            SetUnitData(m_ident_selected, value)

            clrMain.ClearProtPoint()
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Builds the eight grid rows and the localized labels as soon as the designer controls exist.
    ''' This gives the row loops in the update methods rows to index before any setting is loaded.
    ''' </summary>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        SetMessageText()
    End Sub


    ''' <summary>
    ''' Captures each attribute of the node as a key template for the properties above. All of them
    ''' must be set before any property is read, which is why OnUpdate_All runs only at the end.
    ''' </summary>
    Public Overrides Sub LoadSetting(ByVal unitNo As Integer, ByVal info As VariableManager.XmlNodeInfo, ByVal paramDefine As VariableManager.ParamDefinitionCollection)
        MyBase.LoadSetting(unitNo, info, paramDefine)

        m_ident_upperH = info.GetAttribute("upperH")
        m_ident_lowerH = info.GetAttribute("lowerH")
        m_ident_upperS = info.GetAttribute("upperS")
        m_ident_lowerS = info.GetAttribute("lowerS")
        m_ident_upperV = info.GetAttribute("upperV")
        m_ident_lowerV = info.GetAttribute("lowerV")
        m_ident_enable = info.GetAttribute("enable")
        m_ident_orNot = info.GetAttribute("orNot")
        m_ident_backColor = info.GetAttribute("backGroundColor")
        m_ident_selected = info.GetAttribute("selectedIndex")
        m_ident_colorInvert = info.GetAttribute("colorInvert")

        ' The color control gets its own identifier, taken from the "pixelColor" attribute.
        clrMain.DataIdent = info.GetAttribute("pixelColor")

        OnUpdate_All()
    End Sub

    ''' <summary>
    ''' Rows are created directly, not bound to data. The "ExtractColor" text is a format string
    ''' filled with the row index, so row 2 shows it with {0} replaced by 2. Items 0 to 4 of
    ''' cmbBackColor are only relabelled here, so the combo must already hold at least five items.
    ''' </summary>
    Private Sub SetMessageText()
        dgvExtractMulti.RowCount = AREA_COUNT
        For i As Integer = 0 To dgvExtractMulti.RowCount - 1
            dgvExtractMulti.Rows(i).Cells(colName.Index).Value = String.Format(Common.GetText("ExtractColor"), i)
        Next

        chkColorInvert.Text = Common.GetText("Areainv")

        chkOrNot.Text = Common.GetText("Not")
        lblBackColor.Text = Common.GetText("lblBackGround")

        cmbBackColor.Items(0) = Common.GetText("LabelBlack")
        cmbBackColor.Items(1) = Common.GetText("LabelWhite")
        cmbBackColor.Items(2) = Common.GetText("LabelRed")
        cmbBackColor.Items(3) = Common.GetText("LabelGreen")
        cmbBackColor.Items(4) = Common.GetText("LabelBlue")
    End Sub

    ''' <summary>
    ''' Rebuilds the display from stored settings, which may have changed while another window had
    ''' focus. It then connects the shared ImageWindow to clrMain; LostFocusProc disconnects it
    ''' again.
    ''' </summary>
    Public Overrides Sub GotFocusProc()
        MyBase.GotFocusProc()

        OnUpdate_All()

        clrMain.ImageWindow = ImageWindow
    End Sub

    Public Overrides Sub LostFocusProc()
        MyBase.LostFocusProc()
        clrMain.ImageWindow = Nothing
    End Sub


    ''' <summary>
    ''' Runs when values are updated from outside this window and rebuilds every row and the detail
    ''' panel from the stored settings.
    ''' </summary>
    Public Overrides Sub ValueUpdatedProc()
        MyBase.ValueUpdatedProc()

        OnUpdate_All()
    End Sub


    ''' <summary>
    ''' The window counts as read-only as soon as any one of its parameters is read-only. The checks
    ''' pass the key templates unformatted, and the selectedIndex key is not among them.
    ''' </summary>
    Public Overrides ReadOnly Property IsReadOnly() As Boolean
        Get
            Dim isReadOnlyEx As Boolean = ParentPage.EditableParameters.IsReadOnly(m_ident_upperH)
            isReadOnlyEx = isReadOnlyEx Or ParentPage.EditableParameters.IsReadOnly(m_ident_lowerH)

            isReadOnlyEx = isReadOnlyEx Or ParentPage.EditableParameters.IsReadOnly(m_ident_upperS)
            isReadOnlyEx = isReadOnlyEx Or ParentPage.EditableParameters.IsReadOnly(m_ident_lowerS)

            isReadOnlyEx = isReadOnlyEx Or ParentPage.EditableParameters.IsReadOnly(m_ident_upperV)
            isReadOnlyEx = isReadOnlyEx Or ParentPage.EditableParameters.IsReadOnly(m_ident_lowerV)

            isReadOnlyEx = isReadOnlyEx Or ParentPage.EditableParameters.IsReadOnly(m_ident_enable)
            isReadOnlyEx = isReadOnlyEx Or ParentPage.EditableParameters.IsReadOnly(m_ident_orNot)
            isReadOnlyEx = isReadOnlyEx Or ParentPage.EditableParameters.IsReadOnly(m_ident_backColor)

            isReadOnlyEx = isReadOnlyEx Or ParentPage.EditableParameters.IsReadOnly(m_ident_colorInvert)

            Return isReadOnlyEx
        End Get
    End Property

#Region "更新関連"

    ''' <summary>
    ''' 表示内容を更新する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OnUpdate_All()
        ' Raised first, so every checkbox, combo, grid and clrMain change made below is ignored by
        ' the event handlers. It is lowered only after ImageUpdate.
        m_isSuspend = True

        Me.SuspendLayout()

        '共通項目の設定
        chkColorInvert.Checked = ColorInvert

        'カラー抽出エリアリストの設定
        For i As Integer = 0 To dgvExtractMulti.RowCount - 1
            ' Enabled rows get a white name, red text when ColorNot is set, a preview in the
            ' area's average color and an active clear button. Disabled rows are grayed out with a
            ' read-only "---" clear cell, which CellContentClick checks before resetting.
            With dgvExtractMulti.Rows(i)
                '行選択用
                Dim enabled As Boolean = ColorEnabled(i)
                .Cells(colEnable.Index).Value = enabled

                If enabled Then
                    '行の名称
                    .Cells(colName.Index).Style.BackColor = Color.White
                    .Cells(colName.Index).Style.SelectionBackColor = SystemColors.Highlight
                    If ColorNot(i) Then
                        .Cells(colName.Index).Style.ForeColor = Color.Red
                    Else
                        .Cells(colName.Index).Style.ForeColor = Color.Black
                    End If
                    .Cells(colName.Index).Style.SelectionForeColor = SystemColors.HighlightText

                    '行のプレビュー
                    .Cells(colPreview.Index).Style.BackColor = Me.AverageColor(i)
                    .Cells(colPreview.Index).Style.SelectionBackColor = Me.AverageColor(i)

                    'クリアボタン
                    .Cells(colClear.Index).ReadOnly = False
                    .Cells(colClear.Index).Value = Common.GetText("btnClear")
                Else
                    .Cells(colName.Index).Style.BackColor = SystemColors.ControlDark
                    .Cells(colName.Index).Style.SelectionBackColor = SystemColors.Highlight
                    .Cells(colName.Index).Style.ForeColor = Color.Black
                    .Cells(colName.Index).Style.SelectionForeColor = SystemColors.HighlightText

                    .Cells(colPreview.Index).Style.BackColor = SystemColors.ControlDark
                    .Cells(colPreview.Index).Style.SelectionBackColor = SystemColors.ControlDark

                    .Cells(colClear.Index).ReadOnly = True
                    .Cells(colClear.Index).Value = "---"
                End If
            End With
        Next

        'カラー抽出エリア詳細に反映
        Dim index As Integer = Me.SelectedIndex
        ' Moves the grid's current cell to the stored selection only when it differs. The
        ' CurrentCellChanged this raises is ignored because m_isSuspend is set.
        If dgvExtractMulti.CurrentCell Is Nothing OrElse dgvExtractMulti.CurrentCell.RowIndex <> index Then
            dgvExtractMulti.CurrentCell = dgvExtractMulti.Rows(index).Cells(colName.Index)
        End If
        grpSelectedDetail.Text = String.Format(Common.GetText("ExtractColor"), index)
        ' Pushes the selected area's bounds into clrMain in lower, upper order for H, S and V. The
        ' detail checkbox and combo then take that area's ColorNot and mask-color values.
        clrMain.SetHSV(LowerH(index), UpperH(index), LowerS(index), UpperS(index), LowerV(index), UpperV(index))
        chkOrNot.Checked = ColorNot(index)
        cmbBackColor.SelectedIndex = MaskColor(index)

        Me.ResumeLayout()

        ' Called after ResumeLayout, so the image is refreshed from the final state of all
        ' settings.
        ImageUpdate()

        m_isSuspend = False
    End Sub

    ''' <summary>
    ''' 表示内容を更新する．(個別)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OnUpdate_Row(ByVal index As Integer)
        ' Applies the same row formatting as OnUpdate_All, but only to the one area whose setting
        ' just changed.
        m_isSuspend = True

        Me.SuspendLayout()

        With dgvExtractMulti.Rows(index)
            Dim enabled As Boolean = ColorEnabled(index)
            .Cells(colEnable.Index).Value = enabled

            If enabled Then
                '行の名称
                .Cells(colName.Index).Style.BackColor = Color.White
                .Cells(colName.Index).Style.SelectionBackColor = SystemColors.Highlight

                If ColorNot(index) Then
                    .Cells(colName.Index).Style.ForeColor = Color.Red
                Else
                    .Cells(colName.Index).Style.ForeColor = Color.Black
                End If

                .Cells(colName.Index).Style.SelectionForeColor = SystemColors.HighlightText

                '行のプレビュー
                .Cells(colPreview.Index).Style.BackColor = Me.AverageColor(index)
                .Cells(colPreview.Index).Style.SelectionBackColor = Me.AverageColor(index)

                'クリアボタン
                .Cells(colClear.Index).ReadOnly = False
                .Cells(colClear.Index).Value = Common.GetText("btnClear")
            Else
                .Cells(colName.Index).Style.BackColor = SystemColors.ControlDark
                .Cells(colName.Index).Style.SelectionBackColor = SystemColors.Highlight
                .Cells(colName.Index).Style.ForeColor = Color.Black
                .Cells(colName.Index).Style.SelectionForeColor = SystemColors.HighlightText

                .Cells(colPreview.Index).Style.BackColor = SystemColors.ControlDark
                .Cells(colPreview.Index).Style.SelectionBackColor = SystemColors.ControlDark

                .Cells(colClear.Index).ReadOnly = True
                .Cells(colClear.Index).Value = "---"
            End If
        End With

        ' The detail panel is reloaded only when the changed row is the selected one. Toggling
        ' another row's enable box therefore leaves clrMain's ranges alone.
        If index = Me.SelectedIndex Then
            '現在選択されている項目を詳細に反映
            grpSelectedDetail.Text = String.Format(Common.GetText("ExtractColor"), index)
            clrMain.SetHSV(LowerH(index), UpperH(index), LowerS(index), UpperS(index), LowerV(index), UpperV(index))
            chkOrNot.Checked = ColorNot(index)
            cmbBackColor.SelectedIndex = MaskColor(index)
        End If


        Me.ResumeLayout()

        ImageUpdate()


        m_isSuspend = False
    End Sub

    Private Sub OnUpdate_RowColor(ByVal index As Integer)
        ' Refreshes only the enable cell and preview of one row. clrMain_ValueChanged uses this
        ' instead of OnUpdate_Row, so the bounds just read from clrMain are not pushed back into
        ' it with SetHSV.
        m_isSuspend = True

        Me.SuspendLayout()

        With dgvExtractMulti.Rows(index)
            Dim enabled As Boolean = ColorEnabled(index)
            .Cells(colEnable.Index).Value = enabled

            If enabled Then
                '行のプレビュー
                .Cells(colPreview.Index).Style.BackColor = Me.AverageColor(index)
                .Cells(colPreview.Index).Style.SelectionBackColor = Me.AverageColor(index)
            Else
                .Cells(colPreview.Index).Style.BackColor = SystemColors.ControlDark
                .Cells(colPreview.Index).Style.SelectionBackColor = SystemColors.ControlDark
            End If
        End With

        Me.ResumeLayout()

        ImageUpdate()


        m_isSuspend = False
    End Sub


    Private Sub OnUpdate_Common()
        ' Re-syncs only the setting shared by all areas, ColorInvert, and then the image.
        m_isSuspend = True

        Me.SuspendLayout()

        chkColorInvert.Checked = ColorInvert

        Me.ResumeLayout()

        ImageUpdate()

        m_isSuspend = False
    End Sub

    Private ReadOnly Property AverageColor(ByVal index As Integer) As Color
        Get
            ' Reads the area's six stored bounds and lets clrMain compute the preview color from
            ' them. The update methods read this property twice per row, once for the normal back
            ' color and once for the selection back color.
            Dim lh As Integer = LowerH(index)
            Dim uh As Integer = UpperH(index)
            Dim ls As Integer = LowerS(index)
            Dim us As Integer = UpperS(index)
            Dim lv As Integer = LowerV(index)
            Dim uv As Integer = UpperV(index)

            Return clrMain.GetAverageColor(lh, uh, ls, us, lv, uv)
        End Get
    End Property

    Private Property ColorInvert() As Boolean
        Get
            ' Uses a single key with no area index, so one value applies to all areas at once.
            Return GetUnitDataBool(m_ident_colorInvert, False)
        End Get
        Set(ByVal value As Boolean)
            SetUnitData(m_ident_colorInvert, value)
        End Set
    End Property

#End Region

    Private Sub dgvExtractMulti_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvExtractMulti.CurrentCellDirtyStateChanged
        If m_isSuspend Then Exit Sub

        If dgvExtractMulti.IsCurrentCellDirty Then
            ' A checkbox cell only raises CellValueChanged once its edit is committed. Committing
            ' on every dirty change applies an enable toggle immediately instead of when the user
            ' leaves the cell. Mono's checkbox cell never makes the cell dirty, so there the
            ' content click commits the toggle.
            dgvExtractMulti.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Handles content clicks on rows 0 to 7 only. Header clicks arrive with row -1 and are
    ''' ignored.
    ''' </summary>
    Private Sub dgvExtractMulti_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvExtractMulti.CellContentClick
        If m_isSuspend Then Exit Sub

        If e.RowIndex < 0 Then Exit Sub
        If e.RowIndex >= AREA_COUNT Then Exit Sub

        Select Case e.ColumnIndex
            Case colEnable.Index
                ' Commits the toggle, which raises CellValueChanged; that handler then stores the
                ' new value in ColorEnabled.
                dgvExtractMulti.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Case colClear.Index
                ' A read-only clear cell marks a disabled row, so only enabled areas are reset.
                ' The reset widens the area to the full range: H 0-359, S 0-255, V 0-255.
                If Not dgvExtractMulti.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly Then
                    LowerH(e.RowIndex) = 0
                    UpperH(e.RowIndex) = 359
                    LowerS(e.RowIndex) = 0
                    UpperS(e.RowIndex) = 255
                    LowerV(e.RowIndex) = 0
                    UpperV(e.RowIndex) = 255
                End If
        End Select

        ' Runs for whichever column was clicked, so even a click on the name cell redraws that
        ' row, and the detail panel too if the row is selected.
        OnUpdate_Row(e.RowIndex)
    End Sub

    ''' <summary>
    ''' Only the enable column is saved here; value changes in other columns just redraw the row.
    ''' OnUpdate_Row writes the enable cell again, but with m_isSuspend set, so this handler does
    ''' not recurse.
    ''' </summary>
    Private Sub dgvExtractMulti_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvExtractMulti.CellValueChanged
        If m_isSuspend Then Exit Sub

        If e.RowIndex < 0 Then Exit Sub
        If e.RowIndex >= AREA_COUNT Then Exit Sub

        'カラー抽出個所の有効無効
        If e.ColumnIndex = colEnable.Index Then
            ColorEnabled(e.RowIndex) = CBool(dgvExtractMulti.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
        End If

        OnUpdate_Row(e.RowIndex)
    End Sub

    Private Sub dgvExtractMulti_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvExtractMulti.CurrentCellChanged
        If m_isSuspend Then Exit Sub

        Dim cell As DataGridViewCell = dgvExtractMulti.CurrentCell
        If cell Is Nothing Then Exit Sub

        ' Saves the new row as the selection, which clears clrMain's points when the row differs.
        ' OnUpdate_All then loads that area into the detail panel.
        Me.SelectedIndex = cell.RowIndex

        OnUpdate_All()
    End Sub

    Private Sub clrMain_PaintColorPad(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles clrMain.PaintColorPad
        ' Outlines every enabled area on the color pad, the selected one included, using only its
        ' H and S bounds. Inverted areas are drawn red and others black, matching the name colors
        ' in the grid.
        For i As Integer = 0 To AREA_COUNT - 1
            If ColorEnabled(i) = False Then Continue For

            Dim col As Color
            If ColorNot(i) Then
                col = Color.Red
            Else
                col = Color.Black
            End If

            clrMain.DrawOtherColorArea(LowerH(i), UpperH(i), LowerS(i), UpperS(i), col, e.Graphics)
        Next
    End Sub

    Private Sub clrMain_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clrMain.ValueChanged
        ' Changes caused by SetHSV inside the update methods stop here, because m_isSuspend is set
        ' while they run.
        If m_isSuspend Then Exit Sub

        ' Copies all six bounds from clrMain into the selected area each time the control reports
        ' a user change.
        Dim index As Integer = Me.SelectedIndex
        LowerH(index) = clrMain.H_Low
        UpperH(index) = clrMain.H_Upp

        LowerS(index) = clrMain.S_Low
        UpperS(index) = clrMain.S_Upp

        LowerV(index) = clrMain.V_Low
        UpperV(index) = clrMain.V_Upp

        OnUpdate_RowColor(index)
    End Sub

    Private Sub cmbBackColor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBackColor.SelectedIndexChanged
        If m_isSuspend Then Exit Sub

        ' The combo's position itself becomes the stored mask color for the selected area.
        MaskColor(Me.SelectedIndex) = cmbBackColor.SelectedIndex

        OnUpdate_Row(Me.SelectedIndex)
    End Sub

    Private Sub chkOrNot_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOrNot.CheckedChanged
        If m_isSuspend Then Exit Sub

        ColorNot(Me.SelectedIndex) = chkOrNot.Checked

        ' Redraws the row, so the name switches between red and black to match the new setting.
        OnUpdate_Row(Me.SelectedIndex)
    End Sub

    Private Sub chkColorInvert_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkColorInvert.CheckedChanged
        If m_isSuspend Then Exit Sub

        ' Stored once for all areas. OnUpdate_Common then re-syncs only this checkbox and the
        ' image.
        ColorInvert = chkColorInvert.Checked

        OnUpdate_Common()
    End Sub

End Class
