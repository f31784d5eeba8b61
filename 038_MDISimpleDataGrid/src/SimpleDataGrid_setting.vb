' Edits the layout of a data grid and stores it as one settings string. Each cell of dgvMain
' carries a CellData object in its Tag. The editor controls write changes into the current cell's
' CellData and then call UpdateCellValue, which redraws that cell and the one-cell preview in
' dgvSampleCell. SaveSettingData flattens the grid into a SimpleDataGrid.DataDef of per-row
' delimited strings and serializes it into SettingData, and LoadSettingData reverses that. The
' shared isSuspend flag makes the change handlers return at once while the code itself is moving
' controls, so programmatic updates are not written back into cells.
Imports FZ_PanDA
Imports FZ_FormBase
Imports FZ_CustomControl
Public Class SimpleDataGrid_setting
    Inherits FZ_PanDA_MDIBase_Setting

    ''' <summary>
    ''' Set to True around programmatic control changes. Every handler that tests it returns at
    ''' once, so loading values into controls does not write them back into a CellData or rebuild
    ''' the grid.
    ''' </summary>
    Private isSuspend As Boolean = False

    ''' <summary>
    ''' Pairs a display text with an alignment value. The combo box shows the text, and
    ''' cboxCellAlign_SelectedIndexChanged reads Value from the selected item.
    ''' </summary>
    Private Class ContentAligment
        Private m_msg As String
        Private m_value As DataGridViewContentAlignment

        Public Sub New(ByVal message As String, ByVal value As DataGridViewContentAlignment)
            Me.m_value = value

            Me.m_msg = message
        End Sub

        Public ReadOnly Property Value() As DataGridViewContentAlignment
            Get
                Return m_value
            End Get
        End Property


        ''' <summary>
        ''' ComboBox uses ToString to draw its items, so the localized message is what the user
        ''' sees.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return m_msg
        End Function
    End Class


    ''' <summary>
    ''' Fills both combo boxes with localized items. cboxCellDataType's index is cast straight to
    ''' CellData.DataType and set back from it, so its item order must follow the enum's numeric
    ''' values.
    ''' </summary>
    Public Sub New()

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Dim textData As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData("MDI_SimpleDataGrid", 0)
        cboxCellDataType.Items.Add(FZ_FormBase.FZ_FormBase.GetText(textData, "dataTypeFixed"))
        cboxCellDataType.Items.Add(FZ_FormBase.FZ_FormBase.GetText(textData, "dataTypeVariable"))

        ' UpdateCellSettingUI finds an item by matching Value, so this order is not needed for
        ' lookup. The no-selection reset picks index 0, which is TopLeft.
        cboxCellAlign.Items.Add(New ContentAligment(FZ_FormBase.FZ_FormBase.GetText(textData, "TopLeft"), DataGridViewContentAlignment.TopLeft))
        cboxCellAlign.Items.Add(New ContentAligment(FZ_FormBase.FZ_FormBase.GetText(textData, "TopCenter"), DataGridViewContentAlignment.TopCenter))
        cboxCellAlign.Items.Add(New ContentAligment(FZ_FormBase.FZ_FormBase.GetText(textData, "TopRight"), DataGridViewContentAlignment.TopRight))
        cboxCellAlign.Items.Add(New ContentAligment(FZ_FormBase.FZ_FormBase.GetText(textData, "MiddleLeft"), DataGridViewContentAlignment.MiddleLeft))
        cboxCellAlign.Items.Add(New ContentAligment(FZ_FormBase.FZ_FormBase.GetText(textData, "MiddleCenter"), DataGridViewContentAlignment.MiddleCenter))
        cboxCellAlign.Items.Add(New ContentAligment(FZ_FormBase.FZ_FormBase.GetText(textData, "MiddleRight"), DataGridViewContentAlignment.MiddleRight))
        cboxCellAlign.Items.Add(New ContentAligment(FZ_FormBase.FZ_FormBase.GetText(textData, "BottomLeft"), DataGridViewContentAlignment.BottomLeft))
        cboxCellAlign.Items.Add(New ContentAligment(FZ_FormBase.FZ_FormBase.GetText(textData, "BottomCenter"), DataGridViewContentAlignment.BottomCenter))
        cboxCellAlign.Items.Add(New ContentAligment(FZ_FormBase.FZ_FormBase.GetText(textData, "BottomRight"), DataGridViewContentAlignment.BottomRight))

        FZ_FormBase.FZ_FormBase.CloseTextData(textData)
        ' UpdateSampleCellView always reads Rows(0).Cells(0) of the preview grid, so this single
        ' row must exist before any cell is shown.
        dgvSampleCell.RowCount = 1
    End Sub

    ''' <summary>
    ''' Builds a DataDef from the grid and its controls, then serializes it into SettingData.
    ''' Returns False, leaving SettingData unchanged, when serialization gives Nothing or throws.
    ''' </summary>
    Protected Overrides Function SaveSettingData() As Boolean
        Dim data As New SimpleDataGrid.DataDef

        ' The counts come from the numeric controls, not from dgvMain. The Rows(i) and Columns(i)
        ' reads below rely on the value-changed handler having resized the grid to match them.
        data.columnCount = CInt(valColumnCount.Value)
        data.rowCount = CInt(valRowCount.Value)
        data.width = dgvMain.Width
        data.height = dgvMain.Height
        ' ReDim x(n - 1) gives n elements. With a count of 0 it gives an empty array, and the
        ' loops below do not run.
        ReDim data.rowSize(data.rowCount - 1)
        ReDim data.columnSize(data.columnCount - 1)
        Dim i As Integer = 0
        For i = 0 To data.rowCount - 1
            data.rowSize(i) = dgvMain.Rows(i).Height
        Next
        i = 0
        For i = 0 To data.columnCount - 1
            data.columnSize(i) = dgvMain.Columns(i).Width
        Next

        data.autoRowSize = chkAutoRowSize.Checked
        ' Only R, G and B are taken, so alpha becomes 255. For example, R=255, G=0, B=0 is stored
        ' by ToArgb as &HFFFF0000, which is -65536.
        Dim gridColor As System.Drawing.Color = System.Drawing.Color.FromArgb(colorGridLine.R, colorGridLine.G, colorGridLine.B)
        data.gridColor = gridColor.ToArgb()

        ' This value is written back to VarZOrder.Variable in LoadSettingData.
        data.stateZOrder = VarZOrder.Variable
        ' Ten parallel arrays, each holding one string per row. LoadSettingData splits each string
        ' back into columns.
        ReDim data.dataTypeRow(data.rowCount - 1)
        ReDim data.dataRow(data.rowCount - 1)
        ReDim data.foreColorLine(data.rowCount - 1)
        ReDim data.foreColorVarLine(data.rowCount - 1)
        ReDim data.backColorLine(data.rowCount - 1)
        ReDim data.backColorVarLine(data.rowCount - 1)
        ReDim data.fontSizeLine(data.rowCount - 1)
        ReDim data.fontStyleLine(data.rowCount - 1)
        ReDim data.alignLine(data.rowCount - 1)
        ReDim data.formatLine(data.rowCount - 1)

        Dim row As Integer = 0
        Dim col As Integer = 0
        ' Each row's property values are joined across columns. Numeric fields use ";" and the
        ' free-text fields (data and format) use a tab. For example, three columns with font sizes
        ' 9, 12 and 9 give "9;12;9", and data "A", "B;C", "" gives "A<tab>B;C<tab>".
        For row = 0 To data.rowCount - 1
            Dim typeLine As String = ""
            Dim dataLine As String = ""
            Dim foreInt As String = ""
            Dim foreVar As String = ""
            Dim backInt As String = ""
            Dim backVar As String = ""
            Dim fontSizeString As String = ""
            Dim fontStyleString As String = ""
            Dim alignString As String = ""
            Dim formatString As String = ""

            For col = 0 To data.columnCount - 1
                ' A cell whose Tag is not a CellData is written as a default CellData, so every
                ' line still has columnCount fields.
                Dim cell As CellData = Nothing
                If TypeOf (dgvMain.Rows(row).Cells(col).Tag) Is CellData Then
                    cell = DirectCast(dgvMain.Rows(row).Cells(col).Tag, CellData)
                End If
                If cell Is Nothing Then
                    cell = New CellData
                End If
                typeLine &= CType(cell.CellDataType, Integer).ToString()
                dataLine &= cell.CellDataString
                foreInt &= cell.ForeColorInt.ToString()
                foreVar &= cell.ForeColorVar
                backInt &= cell.BackColorInt.ToString()
                backVar &= cell.BackColorVar
                fontSizeString &= cell.FontSize.ToString()
                fontStyleString &= CInt(cell.FontStyle).ToString()
                alignString &= CInt(cell.TextAlign).ToString()
                formatString &= cell.Format
                ' A separator goes only between columns, never after the last one. Splitting on
                ' load therefore yields columnCount parts.
                If col <> data.columnCount - 1 Then
                    typeLine &= ";"
                    dataLine &= vbTab
                    foreInt &= ";"
                    foreVar &= ";"
                    backInt &= ";"
                    backVar &= ";"
                    fontSizeString &= ";"
                    fontStyleString &= ";"
                    alignString &= ";"
                    formatString &= vbTab
                End If
            Next
            data.dataTypeRow(row) = typeLine
            data.dataRow(row) = dataLine
            data.foreColorLine(row) = foreInt
            data.foreColorVarLine(row) = foreVar
            data.backColorLine(row) = backInt
            data.backColorVarLine(row) = backVar
            data.fontSizeLine(row) = fontSizeString
            data.fontStyleLine(row) = fontStyleString
            data.alignLine(row) = alignString
            data.formatLine(row) = formatString
        Next

        ' ObjToString can return Nothing or throw. Both paths return False without touching
        ' SettingData.
        Try
            Dim settingDataString As String = SimpleDataGrid.ObjToString(data)
            If (settingDataString Is Nothing) Then
                Return False
            End If
            SettingData = settingDataString
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    Protected Overrides Sub LoadSettingData()
        ' The template height is set before UpdateCellCount creates rows, so new rows start at the
        ' default height. Saved heights then overwrite it in UpdateCellSize.
        dgvMain.RowTemplate.Height = SimpleDataGrid.DEF_CellHeight
        Dim data As SimpleDataGrid.DataDef = SimpleDataGrid.StringToObj(SettingData)
        ' A setting that cannot be read opens as the default setting.
        If data Is Nothing Then data = SimpleDataGrid.StringToObj(SimpleDataGrid.DefaultSetting)

        ' isSuspend keeps the numeric-control handlers from calling UpdateCellCount and
        ' UpdateCellSettingUI themselves. UpdateCellCount resets the flag to False when it
        ' returns, so control changes after it do fire their handlers. The auto-size and
        ' grid-color handlers apply the same values that this method sets directly.
        isSuspend = True
        dgvMain.Width = data.width
        dgvMain.Height = data.height
        valColumnCount.Value = data.columnCount
        valRowCount.Value = data.rowCount
        ' Rows and columns must exist before UpdateCellSize sets their sizes and before the loop
        ' below indexes Rows(row).Cells(col).
        UpdateCellCount(data.columnCount, data.rowCount)
        ' UpdateCellSize stops at the shorter of the saved array and the grid. Rows without a
        ' saved height keep the template height set above.
        UpdateCellSize(data.columnSize, data.rowSize)

        chkAutoRowSize.Checked = data.autoRowSize
        ' When auto size is on, columns size to their cell contents, which can override the widths
        ' just restored.
        If (data.autoRowSize = True) Then
            dgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader
        Else
            dgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        End If

        VarZOrder.Variable = data.stateZOrder

        ' FromArgb with one Int32 restores the saved alpha as well as R, G and B.
        Dim gridColor As System.Drawing.Color = System.Drawing.Color.FromArgb(data.gridColor)

        SetColorControl(colorGridLine, gridColor)
        dgvMain.GridColor = gridColor

        Dim row As Integer = 0
        Dim col As Integer = 0
        For row = 0 To data.rowCount - 1

            ' Splits each row line back into per-column fields, using the same separators that
            ' SaveSettingData wrote.
            Dim type As String() = Split(data.dataTypeRow(row), ";")
            Dim value As String() = Split(data.dataRow(row), vbTab)
            Dim foreInt As String() = Split(data.foreColorLine(row), ";")
            Dim foreVar As String() = Split(data.foreColorVarLine(row), ";")
            Dim backInt As String() = Split(data.backColorLine(row), ";")
            Dim backVar As String() = Split(data.backColorVarLine(row), ";")
            Dim fontSizeString As String() = Split(data.fontSizeLine(row), ";")
            Dim fontStyleString As String() = Split(data.fontStyleLine(row), ";")
            Dim alignString As String() = Split(data.alignLine(row), ";")
            Dim formatString As String() = Split(data.formatLine(row), vbTab)

            For col = 0 To data.columnCount - 1
                ' A cell is rebuilt only when every field array has an entry for this column. If
                ' any line of the row is shorter, the cell keeps the default CellData that
                ' UpdateCellCount placed there.
                If (type.Length > col AndAlso value.Length > col AndAlso foreInt.Length > col AndAlso foreVar.Length > col AndAlso backInt.Length > col AndAlso backVar.Length > col AndAlso fontSizeString.Length > col AndAlso fontStyleString.Length > col AndAlso alignString.Length > col AndAlso formatString.Length > col) Then
                    Dim cell As New CellData(type(col), value(col), foreInt(col), foreVar(col), backInt(col), backVar(col), fontSizeString(col), fontStyleString(col), alignString(col), formatString(col))
                    dgvMain.Rows(row).Cells(col).Tag = cell
                    UpdateCellValue(dgvMain.Rows(row).Cells(col))
                End If
            Next
        Next

        ' CurrentCellChanged is ignored while isSuspend is True. The group box and buttons are
        ' therefore set to the "nothing selected" state directly.
        dgvMain.CurrentCell = Nothing
        grpCellSetting.Enabled = False
        UpdateButtonStyle()
        isSuspend = False
    End Sub

    ''' <summary>
    ''' Calls the base implementation first, then applies the localized texts. Each toolbar button
    ''' and its matching context-menu item share one text key.
    ''' </summary>
    Protected Overrides Sub SetMessageText()
        MyBase.SetMessageText()

        Dim textData As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData("MDI_SimpleDataGrid", 0)

        Me.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "SettingFormTitle")
        Me.btnCopy.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "menuCopy")
        Me.cmenuCopy.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "menuCopy")
        Me.btnPaste.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "menuPaste")
        Me.cmenuPaste.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "menuPaste")
        Me.btnPasteFormat.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "menuPasteFormat")
        Me.cmenuPasteFormat.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "menuPasteFormat")
        Me.btnPasteHeight.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "menuPasteHeight")
        Me.cmenuPasteHeight.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "menuPasteHeight")
        Me.btnPasteWidth.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "menuPasteWidth")
        Me.cmenuPasteWidth.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "menuPasteWidth")
        Me.btnClear.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "menuClear")
        Me.cmenuClear.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "menuClear")
        Me.grpGeneral.TitleText = FZ_FormBase.FZ_FormBase.GetText(textData, "grpGeneral")
        Me.lblRowCount.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "lblRowCount")
        Me.lblColumnCount.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "lblColumnCount")
        Me.lblAutoCellSize.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "lblAutoCellSize")
        Me.grpGridColor.TitleText = FZ_FormBase.FZ_FormBase.GetText(textData, "grpGridColor")

        Me.grpCellSetting.TitleText = FZ_FormBase.FZ_FormBase.GetText(textData, "grpCellSetting")

        Me.lblCellDataType.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "lblCellDataType")
        Me.lblCellData.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "lblCellData")
        Me.grpFontSet.TitleText = FZ_FormBase.FZ_FormBase.GetText(textData, "grpFontSet")
        Me.sldFontSize.Title = FZ_FormBase.FZ_FormBase.GetText(textData, "sldFontSize")
        Me.lblFontStyle.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "lblFontStyle")
        Me.cbFontStyleBold.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "cbFontStyleBold")
        Me.cbFontStyleItalic.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "cbFontStyleItalic")
        Me.cbFontStyleStrikeout.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "cbFontStyleStrikeout")
        Me.cbFontStyleUnderLine.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "cbFontStyleUnderLine")
        Me.grpCellForeColor.TitleText = FZ_FormBase.FZ_FormBase.GetText(textData, "grpCellForeColor")
        Me.grpCellBackColor.TitleText = FZ_FormBase.FZ_FormBase.GetText(textData, "grpCellBackColor")
        Me.lblForeColorVar.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "lblForeColorVar")
        Me.lblBackColorVar.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "lblBackColorVar")

        Me.grpState.TitleText = FZ_FormBase.FZ_FormBase.GetText(textData, "State")
        Me.lblZOrder.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "StateZOrder")
        Me.grpFormatSet.TitleText = FZ_FormBase.FZ_FormBase.GetText(textData, "grpFormatSet")
        Me.lblCellAlign.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "lblCellAlign")
        Me.lblCellFormat.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "lblCellFormat")

        FZ_FormBase.FZ_FormBase.CloseTextData(textData)
    End Sub

    ''' <summary>
    ''' Copies only R, G and B into the control, so any alpha in color is dropped. The three
    ''' assignments are bracketed by BeginControlUpdate and EndControlUpdate on the control.
    ''' </summary>
    Private Sub SetColorControl(ByVal control As ColorSetControl, ByVal color As System.Drawing.Color)
        Win32Control.BeginControlUpdate(control)
        control.R = color.R
        control.G = color.G
        control.B = color.B
        Win32Control.EndControlUpdate(control)
    End Sub

    ''' <summary>
    ''' Resizes dgvMain and gives each cell without a Tag a fresh CellData. Column auto-size is
    ''' switched off while the counts change and restored afterwards. The method ends with isSuspend
    ''' False whatever its value was on entry.
    ''' </summary>
    Private Sub UpdateCellCount(ByVal columnCount As Integer, ByVal rowCount As Integer)
        isSuspend = True
        Dim keepStyle As DataGridViewAutoSizeColumnsMode = dgvMain.AutoSizeColumnsMode
        dgvMain.SuspendLayout()
        dgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        ' Lowering ColumnCount or RowCount removes trailing columns or rows, and their Tags with
        ' them. Raising it adds cells with no Tag, which the loop below fills.
        dgvMain.ColumnCount = columnCount
        dgvMain.RowCount = rowCount

        '値があるセルは既存キャッシュを利用
        Dim row As Integer = 0
        Dim col As Integer = 0
        For row = 0 To rowCount - 1
            For col = 0 To columnCount - 1
                If dgvMain.Rows(row).Cells(col).Tag Is Nothing Then
                    dgvMain.Rows(row).Cells(col).Tag = New CellData
                    UpdateCellValue(dgvMain.Rows(row).Cells(col))
                End If
            Next
        Next
        dgvMain.AutoSizeColumnsMode = keepStyle
        dgvMain.ResumeLayout()
        isSuspend = False
    End Sub

    ''' <summary>
    ''' Applies the saved sizes to as many rows and columns as both the grid and the array have. Any
    ''' extra entries on either side are ignored.
    ''' </summary>
    Private Sub UpdateCellSize(ByVal columnSize As Integer(), ByVal rowSize As Integer())
        Dim i As Integer = 0
        For i = 0 To dgvMain.RowCount - 1
            If (rowSize.Length <= i) Then
                Exit For
            End If
            dgvMain.Rows(i).Height = rowSize(i)
        Next
        i = 0
        For i = 0 To dgvMain.ColumnCount - 1
            If columnSize.Length <= i Then
                Exit For
            End If
            dgvMain.Columns(i).Width = columnSize(i)
        Next
    End Sub

    Private Sub UpdateGridColor(ByVal gridColor As System.Drawing.Color)
        dgvMain.GridColor = gridColor
    End Sub

    ''' <summary>
    ''' Copy and Clear need a current cell. All four paste actions also need something copied.
    ''' </summary>
    Private Sub UpdateButtonStyle()
        Dim selected As Boolean = (Not dgvMain.CurrentCell Is Nothing)
        Dim copied As Boolean = (Not m_copyCell Is Nothing)

        cmenuCopy.Enabled = selected
        btnCopy.Enabled = selected
        cmenuClear.Enabled = selected
        btnClear.Enabled = selected
        cmenuPaste.Enabled = selected And copied
        btnPaste.Enabled = selected And copied
        cmenuPasteFormat.Enabled = selected And copied
        btnPasteFormat.Enabled = selected And copied
        cmenuPasteHeight.Enabled = selected And copied
        btnPasteHeight.Enabled = selected And copied
        cmenuPasteWidth.Enabled = selected And copied
        btnPasteWidth.Enabled = selected And copied
    End Sub

    ''' <summary>
    ''' Pushes a cell's CellData into its displayed value and style, using a default CellData when
    ''' the Tag is Nothing. It then refreshes the preview, which shows the current cell and not
    ''' necessarily this one.
    ''' </summary>
    Private Sub UpdateCellValue(ByVal cell As DataGridViewCell)
        Dim data As New CellData
        If Not cell.Tag Is Nothing Then
            data = DirectCast(cell.Tag, CellData)
        End If

        cell.Value = data.CellDataString
        cell.Style.ForeColor = data.CellForeColor
        cell.Style.BackColor = data.CellBackColor
        cell.Style.Font = data.Font
        cell.Style.Alignment = data.TextAlign

        UpdateSampleCellView()
    End Sub

    ''' <summary>
    ''' Mirrors the current cell into the one-cell preview, including its size. The preview grid is
    ''' made 2 pixels wider and taller than the cell. The preview shows CellViewString, while the
    ''' main grid shows CellDataString.
    ''' </summary>
    Private Sub UpdateSampleCellView()

        Dim src = dgvMain.CurrentCell
        Dim cell = dgvSampleCell.Rows(0).Cells(0)

        dgvSampleCell.SuspendLayout()
        If Not src Is Nothing Then

            Dim d As New CellData
            If Not src.Tag Is Nothing Then
                d = DirectCast(src.Tag, CellData)
            End If

            cell.Value = d.CellViewString
            cell.Style.ForeColor = d.CellForeColor
            ' Selection colors are set equal to the normal colors, so the preview looks the same
            ' when its only cell is selected.
            cell.Style.SelectionForeColor = d.CellForeColor
            cell.Style.BackColor = d.CellBackColor
            cell.Style.SelectionBackColor = d.CellBackColor
            cell.Style.Font = d.Font
            cell.Style.Alignment = d.TextAlign

            dgvSampleCell.Rows(0).Height = src.Size.Height
            dgvSampleCell.Columns(0).Width = src.Size.Width
            dgvSampleCell.Size = New System.Drawing.Size(src.Size.Width + 2, src.Size.Height + 2)
        Else
            cell.Value = ""
        End If
        dgvSampleCell.ResumeLayout()
    End Sub


    ''' <summary>
    ''' A clone of the copied cell's CellData, together with its column width and row height at copy
    ''' time. Copy sets all three at once, and the paste handlers check m_copyCell first, so the -1
    ''' sizes are never applied.
    ''' </summary>
    Private m_copyCell As CellData = Nothing
    Private m_copyCellHeight As Integer = -1
    Private m_copyCellWidth As Integer = -1

    ''' <summary>
    ''' Loads the current cell's CellData into the editor controls under isSuspend, so their change
    ''' events do not write back. With no current cell it resets the editors to defaults and
    ''' disables the group. The DirectCast expects the Tag that UpdateCellCount guarantees.
    ''' </summary>
    Private Sub UpdateCellSettingUI()
        isSuspend = True

        If Not dgvMain.CurrentCell Is Nothing Then
            grpCellSetting.Enabled = True
            Dim data As CellData = DirectCast(dgvMain.CurrentCell.Tag, CellData)

            'アクティブCellの設定状態をUIに反映
            cboxCellDataType.SelectedIndex = data.CellDataType
            ' Only the editor matching the data type is shown. The hidden one is cleared so it
            ' shows no stale text.
            If data.CellDataType = CellData.DataType.Fixed Then
                skdCellDataText.Visible = True
                skdCellDataText.TextString = data.CellDataString

                valCellDataVariable.Visible = False
                valCellDataVariable.Variable = ""
            Else
                skdCellDataText.Visible = False
                skdCellDataText.TextString = ""

                valCellDataVariable.Visible = True
                valCellDataVariable.Variable = data.CellDataString

            End If

            Dim foreColor As System.Drawing.Color = System.Drawing.Color.FromArgb(data.ForeColorInt)
            SetColorControl(colorCellForeColor, foreColor)
            valCellForeColorVariable.Variable = data.ForeColorVar

            Dim backColor As System.Drawing.Color = System.Drawing.Color.FromArgb(data.BackColorInt)
            SetColorControl(colorCellBackGround, backColor)
            valCellBackColorVariable.Variable = data.BackColorVar

            sldFontSize.Measurement = data.FontSize
            ' Each check box tests its own bit of the style. For example, a FontStyle of 5 (Bold 1
            ' + Underline 4) checks Bold and Underline only.
            cbFontStyleBold.Checked = If((data.FontStyle And FontStyle.Bold) = 0, False, True)
            cbFontStyleItalic.Checked = If((data.FontStyle And FontStyle.Italic) = 0, False, True)
            cbFontStyleStrikeout.Checked = If((data.FontStyle And FontStyle.Strikeout) = 0, False, True)
            cbFontStyleUnderLine.Checked = If((data.FontStyle And FontStyle.Underline) = 0, False, True)

            Dim i As Integer = 0
            ' Selects the item whose alignment matches. If none matches, the previous
            ' SelectedIndex stays.
            For i = 0 To cboxCellAlign.Items.Count - 1
                Dim ca As ContentAligment = DirectCast(cboxCellAlign.Items(i), ContentAligment)
                If ca.Value = data.TextAlign Then
                    cboxCellAlign.SelectedIndex = i
                End If
            Next

            skbCellFormat.TextString = data.Format

        Else
            grpCellSetting.Enabled = False
            cboxCellDataType.SelectedIndex = 0
            skdCellDataText.TextString = ""
            valCellDataVariable.Variable = ""

            SetColorControl(colorCellForeColor, Color.Black)
            valCellForeColorVariable.Variable = ""

            SetColorControl(colorCellBackGround, Color.White)
            valCellBackColorVariable.Variable = ""


            sldFontSize.Measurement = SimpleDataGrid.DEF_FontSize
            cbFontStyleBold.Checked = False
            cbFontStyleItalic.Checked = False
            cbFontStyleStrikeout.Checked = False
            cbFontStyleUnderLine.Checked = False
            cboxCellAlign.SelectedIndex = 0
            skbCellFormat.TextString = ""

        End If

        UpdateSampleCellView()
        isSuspend = False
    End Sub


    ''' <summary>
    ''' Handles both count controls. After the grid is rebuilt the current cell may have changed or
    ''' vanished, so the editors and buttons are refreshed.
    ''' </summary>
    Private Sub valColumnCount_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles valColumnCount.ValueChanged, valRowCount.ValueChanged
        If isSuspend Then Return
        UpdateCellCount(CInt(valColumnCount.Value), CInt(valRowCount.Value))
        UpdateCellSettingUI()
        UpdateButtonStyle()
    End Sub

    Private Sub chkAutoRowSize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoRowSize.CheckedChanged
        If isSuspend Then Return
        If (chkAutoRowSize.Checked = True) Then
            dgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader
        Else
            dgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        End If
    End Sub

    Private Sub colorGridLine_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles colorGridLine.ValueChanged
        If isSuspend Then Return
        Dim gridColor As System.Drawing.Color = System.Drawing.Color.FromArgb(colorGridLine.R, colorGridLine.G, colorGridLine.B)
        UpdateGridColor(gridColor)
    End Sub

    ''' <summary>
    ''' The preview copies the current cell's size, so width and height changes must refresh it.
    ''' </summary>
    Private Sub dgvMain_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgvMain.ColumnWidthChanged
        If isSuspend Then Return
        UpdateSampleCellView()
    End Sub

    Private Sub dgvMain_RowHeightChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvMain.RowHeightChanged
        If isSuspend Then Return
        UpdateSampleCellView()
    End Sub


    Private Sub DataGridView1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMain.CurrentCellChanged
        If isSuspend Then Return
        UpdateCellSettingUI()
        UpdateButtonStyle()
    End Sub

    ''' <summary>
    ''' A right-click selects the cell under the mouse, so context-menu actions apply to it. Header
    ''' clicks carry index -1 and are excluded by the range check.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvMain.CellMouseDown
        If isSuspend Then Return
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If e.RowIndex < dgvMain.RowCount AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex < dgvMain.ColumnCount AndAlso e.ColumnIndex >= 0 Then
                Dim c As DataGridViewCell = dgvMain.Rows(e.RowIndex).Cells(e.ColumnIndex)
                dgvMain.CurrentCell = c
            End If
        End If
    End Sub


    ''' <summary>
    ''' Recomputes which items are enabled just before the menu shows. This handler does not check
    ''' isSuspend.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        UpdateButtonStyle()
    End Sub

    ''' <summary>
    ''' Cloning keeps later edits to the source cell from changing the copied data.
    ''' </summary>
    Private Sub cmenuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click, cmenuCopy.Click
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            Dim src As CellData = DirectCast(dgvMain.CurrentCell.Tag, CellData)
            m_copyCell = CType(src.Clone(), CellData)
            m_copyCellWidth = dgvMain.Columns(dgvMain.CurrentCell.ColumnIndex).Width
            m_copyCellHeight = dgvMain.Rows(dgvMain.CurrentCell.RowIndex).Height

            UpdateButtonStyle()
        End If
    End Sub

    Private Sub cmenuPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click, cmenuPaste.Click
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            If Not m_copyCell Is Nothing Then
                ' Each paste gets its own clone, so cells pasted from one copy do not share a
                ' CellData. Without it, editing one pasted cell would change them all.
                dgvMain.CurrentCell.Tag = m_copyCell.Clone()
                UpdateCellValue(dgvMain.CurrentCell)
                UpdateCellSettingUI()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the style fields only. The target keeps its own data type and data string.
    ''' </summary>
    Private Sub cmenuPasteFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasteFormat.Click, cmenuPasteFormat.Click
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            If Not m_copyCell Is Nothing Then
                Dim dst As CellData = DirectCast(dgvMain.CurrentCell.Tag, CellData)
                dst.ForeColorInt = m_copyCell.ForeColorInt
                dst.ForeColorVar = m_copyCell.ForeColorVar
                dst.BackColorInt = m_copyCell.BackColorInt
                dst.BackColorVar = m_copyCell.BackColorVar
                dst.FontSize = m_copyCell.FontSize
                dst.FontStyle = m_copyCell.FontStyle
                dst.TextAlign = m_copyCell.TextAlign
                dst.Format = m_copyCell.Format

                UpdateCellValue(dgvMain.CurrentCell)
                UpdateCellSettingUI()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the copied cell's column width to the current cell's column.
    ''' </summary>
    Private Sub cmenuPasteWidth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasteWidth.Click, cmenuPasteWidth.Click
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            If Not m_copyCell Is Nothing Then
                dgvMain.Columns(dgvMain.CurrentCell.ColumnIndex).Width = m_copyCellWidth
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the copied cell's row height to the current cell's row.
    ''' </summary>
    Private Sub cmenuPasteHeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasteHeight.Click, cmenuPasteHeight.Click
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            If Not m_copyCell Is Nothing Then
                dgvMain.Rows(dgvMain.CurrentCell.RowIndex).Height = m_copyCellHeight
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the cell's data with a default CellData instead of editing fields one by one.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click, cmenuClear.Click
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            dgvMain.CurrentCell.Tag = New CellData
            UpdateCellValue(dgvMain.CurrentCell)
            UpdateCellSettingUI()
        End If
    End Sub

    ''' <summary>
    ''' The combo index becomes the data type, and the old data string is discarded. The two editors
    ''' are cleared under isSuspend so their ValueChanged handlers do not write back into the cell.
    ''' </summary>
    Private Sub cboxCellDataType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCellDataType.SelectedIndexChanged
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            Dim data As CellData = DirectCast(dgvMain.CurrentCell.Tag, CellData)
            data.CellDataType = CType(cboxCellDataType.SelectedIndex, CellData.DataType)
            data.CellDataString = ""
            UpdateCellValue(dgvMain.CurrentCell)

            If data.CellDataType = CellData.DataType.Fixed Then
                valCellDataVariable.Visible = False
                skdCellDataText.Visible = True
            Else
                valCellDataVariable.Visible = True
                skdCellDataText.Visible = False
            End If
            isSuspend = True
            valCellDataVariable.Variable = ""
            skdCellDataText.TextString = ""
            isSuspend = False
        End If
    End Sub

    Private Sub valCellDataVariable_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles valCellDataVariable.ValueChanged
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            Dim data As CellData = DirectCast(dgvMain.CurrentCell.Tag, CellData)
            data.CellDataString = valCellDataVariable.Variable
            UpdateCellValue(dgvMain.CurrentCell)
        End If
    End Sub

    Private Sub skdCellDataText_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles skdCellDataText.ValueChanged
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            Dim data As CellData = DirectCast(dgvMain.CurrentCell.Tag, CellData)
            ' Tabs are removed because a tab separates columns in the saved data line. A tab
            ' inside the text would shift every later field when the setting is loaded.
            data.CellDataString = skdCellDataText.TextString.Replace(vbTab, "")
            UpdateCellValue(dgvMain.CurrentCell)
        End If
    End Sub

    Private Sub colorCellForeColor_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles colorCellForeColor.ValueChanged
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            Dim data As CellData = DirectCast(dgvMain.CurrentCell.Tag, CellData)
            ' Alpha is forced to 255, because only R, G and B come from the color control.
            data.ForeColorInt = System.Drawing.Color.FromArgb(colorCellForeColor.R, colorCellForeColor.G, colorCellForeColor.B).ToArgb()
            UpdateCellValue(dgvMain.CurrentCell)
        End If
    End Sub

    Private Sub valCellForeColorVariable_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles valCellForeColorVariable.ValueChanged
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            Dim data As CellData = DirectCast(dgvMain.CurrentCell.Tag, CellData)
            data.ForeColorVar = valCellForeColorVariable.Variable
            UpdateCellValue(dgvMain.CurrentCell)
        End If
    End Sub

    Private Sub colorCellBackGround_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles colorCellBackGround.ValueChanged
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            Dim data As CellData = DirectCast(dgvMain.CurrentCell.Tag, CellData)
            data.BackColorInt = System.Drawing.Color.FromArgb(colorCellBackGround.R, colorCellBackGround.G, colorCellBackGround.B).ToArgb()
            UpdateCellValue(dgvMain.CurrentCell)
        End If
    End Sub

    Private Sub valCellBackColorVariable_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles valCellBackColorVariable.ValueChanged
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            Dim data As CellData = DirectCast(dgvMain.CurrentCell.Tag, CellData)
            data.BackColorVar = valCellBackColorVariable.Variable
            UpdateCellValue(dgvMain.CurrentCell)
        End If
    End Sub

    Private Sub sldFontSize_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sldFontSize.ValueChanged
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            Dim data As CellData = DirectCast(dgvMain.CurrentCell.Tag, CellData)
            data.FontSize = CInt(sldFontSize.Measurement)
            UpdateCellValue(dgvMain.CurrentCell)
        End If
    End Sub

    ''' <summary>
    ''' Shared by all four style check boxes. The whole style is rebuilt from all four states each
    ''' time, not toggled one flag at a time.
    ''' </summary>
    Private Sub cbFontStyleBold_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbFontStyleBold.CheckedChanged, cbFontStyleItalic.CheckedChanged, cbFontStyleStrikeout.CheckedChanged, cbFontStyleUnderLine.CheckedChanged
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            Dim data As CellData = DirectCast(dgvMain.CurrentCell.Tag, CellData)
            data.FontStyle = SimpleDataGrid.GetFontStyle(cbFontStyleBold.Checked, cbFontStyleItalic.Checked, cbFontStyleUnderLine.Checked, cbFontStyleStrikeout.Checked)
            UpdateCellValue(dgvMain.CurrentCell)
        End If
    End Sub

    Private Sub cboxCellAlign_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCellAlign.SelectedIndexChanged
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            Dim data As CellData = DirectCast(dgvMain.CurrentCell.Tag, CellData)
            ' The alignment comes from the ContentAligment item, not from the combo's index.
            data.TextAlign = (DirectCast(cboxCellAlign.SelectedItem, ContentAligment)).Value
            UpdateCellValue(dgvMain.CurrentCell)
        End If
    End Sub

    Private Sub skbCellFormat_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles skbCellFormat.ValueChanged
        If isSuspend Then Return
        If Not dgvMain.CurrentCell Is Nothing Then
            Dim data As CellData = DirectCast(dgvMain.CurrentCell.Tag, CellData)
            ' Stores the format text exactly as entered.
            data.Format = skbCellFormat.TextString
            UpdateCellValue(dgvMain.CurrentCell)
        End If
    End Sub
End Class
