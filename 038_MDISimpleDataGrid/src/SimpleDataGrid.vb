' Shows a grid panel whose cells are configured one by one from a JSON settings string, then
' refreshed during measurement. StringToObj parses SettingData into a DataDef. SettingDataChange
' then sizes the grid, builds a CellData for each cell from the delimited per-row lists and keeps
' it in the cell's Tag. MeasureInitProc and MeasureDispProc call UpdateCellValue, which re-applies
' only the variable-driven parts of those stored CellData objects and then applies a Z-order read
' from a named variable. MakeSettingData writes the Z-order variable name and panel size back
' through ObjToString, which refuses strings that are too long.
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Json

''' <summary>
''' データグリッド
''' </summary>
''' <remarks>
'''　セルの設定はセル一つずつに全ての要素(前景色,背景色,フォント,テキスト配置...)を指定します。<br/>
'''　Option機能は設定値の更新のみ(再描画は測定更新時)<br/>
''' </remarks>
Partial Public Class SimpleDataGrid
    Inherits FZ_PanDA.FZ_PanDA_MDIBase

    ' 24: a row of 20 is too low for a 12-point line under Mono, which then draws no text
    Public Const DEF_CellHeight = 24
    Public Const DEF_CellWidth = 100
    Public Const DEF_FontName = "ＭＳ ゴシック"
    Public Const DEF_FontSize = 12
    ''' <summary>
    ''' Text fields (dataRow and formatLine) are split on tab, and all other per-cell lists on
    ''' semicolon, so a cell's text may contain semicolons. For example, the dataRow "a;b" &amp;
    ''' vbTab &amp; "c" yields two cells, "a;b" and "c".
    ''' </summary>
    Public Const DEF_STRDelimiter As String = vbTab
    Public Const DEF_NUMDelimiter As String = ";"

    ''' <summary>
    ''' Name of the variable whose value decides the Z-order. It is set from the settings in
    ''' SettingDataChange, read by UpdateCellValue and written back by MakeSettingData; empty means
    ''' the Z-order is never changed.
    ''' </summary>
    Dim m_stateZorder As String = ""

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' DataGridView の DoubleBuffered プロパティを true に設定する
        Dim dgvType As Type = GetType(DataGridView)
        ' DoubleBuffered is not public on DataGridView, so it is reached by reflection with
        ' NonPublic binding. If the property is not found, the grid stays unbuffered and nothing
        ' fails.
        Dim pi As System.Reflection.PropertyInfo = dgvType.GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.IgnoreCase)
        If pi IsNot Nothing Then
            pi.SetValue(DataGridView1, True, Nothing)
        End If

        '透過設定を行える
        CanTransparentSetting = True
    End Sub

    ''' <summary>
    ''' デフォルト設定
    ''' </summary>
    Public Shared ReadOnly Property DefaultSetting As String
        Get
            ' Builds a one-cell grid: a 100 by 24 cell in a 600 by 200 panel, black on white, with
            ' no colour variables and no Z-order variable. Every per-row array has exactly one
            ' entry because rowCount is 1.
            Dim data As New DataDef

            data.columnCount = 1
            data.rowCount = 1
            data.autoRowSize = False
            data.columnSize = {DEF_CellWidth}
            data.rowSize = {DEF_CellHeight}

            data.gridColor = SystemColors.ControlDark.ToArgb

            data.dataTypeRow = {0.ToString}
            data.dataRow = {""}

            data.foreColorLine = {Color.Black.ToArgb.ToString}
            data.foreColorVarLine = {""}

            data.backColorLine = {Color.White.ToArgb.ToString}
            data.backColorVarLine = {""}

            data.fontSizeLine = {DEF_FontSize.ToString}
            data.fontStyleLine = {0.ToString}

            data.alignLine = {"16"}

            data.formatLine = {"{0}"}

            data.stateZOrder = ""

            data.width = 600
            data.height = 200
            Return ObjToString(data)
        End Get
    End Property

    ''' <summary>
    ''' 設定変更に伴う動作
    ''' </summary>
    Protected Overrides Sub SettingDataChange()
        MyBase.SettingDataChange()

        Dim settingVal As DataDef = StringToObj(SettingData)
        ' When SettingData is empty or cannot be parsed, the grid is left exactly as it was.
        If settingVal Is Nothing Then Return

        DataGridView1.SuspendLayout()
        ' Auto sizing is switched off while cells are filled, so widths are not re-measured on
        ' every assignment. The mode chosen by autoRowSize is applied after the loops.
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        '行列数の設定
        DataGridView1.RowCount = settingVal.rowCount
        ' Both counts must be set before the loops below, which address cells as Rows(i).Cells(j).
        DataGridView1.ColumnCount = settingVal.columnCount

        '行・列サイズの設定
        For i As Integer = 0 To settingVal.rowCount - 1
            ' Sizes are applied only for indexes the arrays cover, and rows or columns beyond them
            ' keep their current size. For example, rowCount 3 with rowSize {30} sets only row 0
            ' to 30.
            If settingVal.rowSize.Length > 0 AndAlso settingVal.rowSize.Length > i Then
                DataGridView1.Rows(i).Height = settingVal.rowSize(i)
            End If
        Next
        For j As Integer = 0 To settingVal.columnCount - 1
            If settingVal.columnSize.Length > 0 AndAlso settingVal.columnSize.Length > j Then
                DataGridView1.Columns(j).Width = settingVal.columnSize(j)
            End If
        Next

        '線の色の設定
        Dim lineColor As Color = Color.FromArgb(settingVal.gridColor)
        DataGridView1.GridColor = lineColor

        '各セルの要素設定
        For i As Integer = 0 To settingVal.rowCount - 1
            '行(項目名の;区切りを配列へ変換)
            Dim dataTypeLine() As String
            Dim dataLine() As String

            Dim foreColorLine() As String
            Dim foreColorVarLine() As String

            Dim backColorLine() As String
            Dim backColorVarLine() As String

            Dim fontSizeLine() As String
            Dim fontStyleLine() As String

            Dim alignLine() As String
            Dim formatLine() As String

            ' Row i of each array is split into per-column values. For example, fontSizeLine(0) =
            ' "12;14" gives 12 for column 0 and 14 for column 1.
            dataTypeLine = Split(settingVal.dataTypeRow(i), DEF_NUMDelimiter)
            dataLine = Split(settingVal.dataRow(i), DEF_STRDelimiter)

            foreColorLine = Split(settingVal.foreColorLine(i), DEF_NUMDelimiter)
            foreColorVarLine = Split(settingVal.foreColorVarLine(i), DEF_NUMDelimiter)

            backColorLine = Split(settingVal.backColorLine(i), DEF_NUMDelimiter)
            backColorVarLine = Split(settingVal.backColorVarLine(i), DEF_NUMDelimiter)

            fontSizeLine = Split(settingVal.fontSizeLine(i), DEF_NUMDelimiter)
            fontStyleLine = Split(settingVal.fontStyleLine(i), DEF_NUMDelimiter)

            alignLine = Split(settingVal.alignLine(i), DEF_NUMDelimiter)
            formatLine = Split(settingVal.formatLine(i), DEF_STRDelimiter)

            For j As Integer = 0 To settingVal.columnCount - 1
                'セル
                If dataTypeLine.Length > j AndAlso dataLine.Length > j _
                    AndAlso foreColorLine.Length > j AndAlso foreColorVarLine.Length > j _
                    AndAlso backColorLine.Length > j AndAlso backColorVarLine.Length > j _
                    AndAlso fontSizeLine.Length > j AndAlso fontStyleLine.Length > j _
                    AndAlso alignLine.Length > j AndAlso formatLine.Length > j Then

                    ' A cell is filled only when all ten per-cell lists reach column j. A
                    ' cell whose lists are shorter keeps its previous value and style.
                    Dim cData As New CellData(dataTypeLine(j), dataLine(j) _
                                            , foreColorLine(j), foreColorVarLine(j) _
                                            , backColorLine(j), backColorVarLine(j) _
                                            , fontSizeLine(j), fontStyleLine(j) _
                                            , alignLine(j), formatLine(j))

                    DataGridView1.Rows(i).Cells(j).Value = cData.CellViewString
                    DataGridView1.Rows(i).Cells(j).Style.ForeColor = cData.CellForeColor
                    ' Selection colours get the same values so that a selected cell looks like an
                    ' unselected one.
                    DataGridView1.Rows(i).Cells(j).Style.SelectionForeColor = cData.CellForeColor

                    DataGridView1.Rows(i).Cells(j).Style.BackColor = cData.CellBackColor
                    DataGridView1.Rows(i).Cells(j).Style.SelectionBackColor = cData.CellBackColor

                    DataGridView1.Rows(i).Cells(j).Style.Font = cData.Font

                    DataGridView1.Rows(i).Cells(j).Style.Alignment = cData.TextAlign

                    ' The CellData is kept in Tag so UpdateCellValue can refresh variable-driven
                    ' text and colours later without reparsing the settings.
                    DataGridView1.Rows(i).Cells(j).Tag = cData
                End If
            Next
        Next

        ' When autoRowSize is True, columns are fitted to their cell contents (header excluded);
        ' otherwise the widths from columnSize stay.
        If settingVal.autoRowSize Then
            DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader
        Else
            DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        End If

        DataGridView1.ResumeLayout()
        m_stateZorder = settingVal.stateZOrder

    End Sub

    ''' <summary>
    ''' セルの表示値更新
    ''' </summary>
    Public Sub UpdateCellValue()
        DataGridView1.SuspendLayout()
        ' The current auto-size mode is saved and switched off for the refresh, then restored at
        ' the end, so the choice made in SettingDataChange survives.
        Dim autoSizeMode As DataGridViewAutoSizeColumnsMode = DataGridView1.AutoSizeColumnsMode
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        For i As Integer = 0 To DataGridView1.RowCount - 1
            For j As Integer = 0 To DataGridView1.ColumnCount - 1
                ' Exceptions are caught per cell, so one failing cell does not stop the rest from
                ' updating.
                Try
                    Dim cData As CellData = Nothing
                    ' Cells with no CellData in Tag were never filled by SettingDataChange and are
                    ' skipped.
                    If TypeOf DataGridView1.Rows(i).Cells(j).Tag Is CellData Then
                        cData = DataGridView1.Rows(i).Cells(j).Tag
                    End If
                    If cData Is Nothing Then Continue For

                    ' Only Variable-type cells get new text; other cells keep the text set in
                    ' SettingDataChange. Colours are refreshed only where a colour variable name
                    ' is set.
                    If cData.CellDataType = CellData.DataType.Variable Then
                        DataGridView1.Rows(i).Cells(j).Value = cData.CellViewString
                    End If

                    If cData.ForeColorVar <> "" Then
                        DataGridView1.Rows(i).Cells(j).Style.ForeColor = cData.CellForeColor
                        DataGridView1.Rows(i).Cells(j).Style.SelectionForeColor = cData.CellForeColor
                    End If

                    If cData.BackColorVar <> "" Then
                        DataGridView1.Rows(i).Cells(j).Style.BackColor = cData.CellBackColor
                        DataGridView1.Rows(i).Cells(j).Style.SelectionBackColor = cData.CellBackColor
                    End If

                Catch ex As Exception
                    '例外なら何もしない
                End Try
            Next
        Next
        DataGridView1.AutoSizeColumnsMode = autoSizeMode

        DataGridView1.ResumeLayout()

        'レイヤーの状態
        Select Case GetZorderState(m_stateZorder)
            ' This runs after the grid refresh on every call. While the Z-order variable stays
            ' nonzero, the panel is moved to the front or back again on each measurement pass.
            Case State_Zorder.NoAction
            Case State_Zorder.BringToFront
                Me.BringToFront()
            Case State_Zorder.SendToBack
                Me.SendToBack()
        End Select
    End Sub

    ''' <summary>
    ''' The values mirror the sign of the Z-order variable: negative sends the panel back, positive
    ''' brings it forward, and zero does nothing.
    ''' </summary>
    Private Enum State_Zorder
        NoAction = 0
        BringToFront = 1
        SendToBack = -1
    End Enum
    ''' <summary>
    ''' 状態変数からレイヤーの状態を値取得
    ''' </summary>
    ''' <param name="stateVar">状態変数名</param>
    ''' <returns>取得した数値></returns>
    Private Function GetZorderState(ByVal stateVar As String) As State_Zorder
        If stateVar Is Nothing OrElse stateVar = "" Then Return State_Zorder.NoAction

        Dim result As Integer
        Dim resultValue As Integer
        Dim valueText As String = "0"

        ' A result of 0 is treated as a successful read; any other result, or non-numeric text,
        ' gives NoAction. CInt rounds, so "2.6" becomes 3 (BringToFront), while "0.4" and "-0.5"
        ' both round to 0 and give NoAction.
        result = VariableManager.Variable.GetValue(stateVar, valueText)
        If result = 0 AndAlso IsNumeric(valueText) Then
            resultValue = CInt(valueText)
            If resultValue < 0 Then
                Return State_Zorder.SendToBack
            ElseIf resultValue > 0 Then
                Return State_Zorder.BringToFront

            Else
                Return State_Zorder.NoAction
            End If
        Else
            Return State_Zorder.NoAction
        End If
    End Function

    ''' <summary>
    ''' 設定を保持しているプロパティに保存
    ''' </summary>
    Protected Overrides Sub MakeSettingData()
        ' Only the Z-order variable and the panel size are taken from the live control. Every
        ' other field is carried over from the current SettingData. A SettingData that cannot be
        ' read is kept as it is.
        Dim sData As DataDef = StringToObj(SettingData)
        If sData Is Nothing Then Return

        sData.stateZOrder = m_stateZorder

        sData.width = Me.Width
        sData.height = Me.Height
        SettingData = ObjToString(sData)
    End Sub
    ''' <summary>
    ''' TextLanguageDataの設定
    ''' </summary>
    Protected Overrides Sub SetMessageText()
        MyBase.SetMessageText()
        ' Loads the message texts for this control under the "MDI_SimpleDataGrid" key.
        OpenTextData("MDI_SimpleDataGrid")
    End Sub

    ''' <summary>
    ''' オプション画面を開き、更新があった場合呼び出される
    ''' </summary>
    ''' <param name="eventNo">オプション画面に指定された番号</param>
    ''' <param name="parameter">0:Cancel,1:Refresh,2:Enter</param>
    Public Overrides Sub OptionEventProc(eventNo As Integer, parameter As Integer)
        ' There is no option handling of its own; only the base behaviour runs.
        MyBase.OptionEventProc(eventNo, parameter)

    End Sub
    ''' <summary>
    ''' 計測開始時に呼ばれる
    ''' </summary>
    Public Overrides Sub MeasureInitProc()
        MyBase.MeasureInitProc()
        ' Applies the current variable values to the cells when measurement starts.
        UpdateCellValue()
    End Sub

    ''' <summary>
    ''' 計測前半で呼ばれる
    ''' </summary>
    Public Overrides Sub MeasureDispProc()
        MyBase.MeasureDispProc()
        ' Refreshes the cells and the Z-order again on every display pass of a measurement.
        UpdateCellValue()
    End Sub

    ''' <summary>
    ''' 画面遷移時に呼ばれる
    ''' </summary>
    ''' <param name="initial">初回フラグ(アプリケーションの起動)</param>
    ''' <remarks>計測開始時のシーン:初回フラグ=True<br/></remarks>
    Public Overrides Sub SceneChangeProc(initial As Boolean)
        MyBase.SceneChangeProc(initial)
    End Sub

    ''' <summary>
    ''' 文字列データの変換(文字列へ変換)
    ''' </summary>
    ''' <param name="obj">設定値のオブジェクト</param>
    ''' <returns>文字列</returns>
    Public Shared Function ObjToString(obj As DataDef) As String
        ' Returns Nothing for a Nothing argument and for a serialized string that fails
        ' chkSettingLen. Only the second case shows a message.
        Dim serializer As New DataContractJsonSerializer(GetType(DataDef))
        Dim ms As New IO.MemoryStream
        If obj IsNot Nothing Then
            serializer.WriteObject(ms, obj)
            Dim result As String = System.Text.Encoding.UTF8.GetString(ms.ToArray)
            If chkSettingLen(result) Then
                Return result
            Else
                ' The text handle is opened only for this message and closed right after it.
                Dim hData As IntPtr = OpenTextData("MDI_SimpleDataGrid", 0)
                FZ_CustomControl.MessageDialog.Show(GetText(hData, "ErrorDataSize0") & vbCrLf & GetText(hData, "ErrorDataSize1"))
                CloseTextData(hData)
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' 文字列データの変換(オブジェクトへ変換)
    ''' </summary>
    ''' <param name="strData">文字列</param>
    ''' <returns>設定値オブジェクト</returns>
    Public Shared Function StringToObj(strData As String) As DataDef
        ' Empty or Nothing input returns Nothing without a message. Malformed JSON returns Nothing
        ' after showing ErrorDataLoad.
        If String.IsNullOrEmpty(strData) Then Return Nothing

        Try
            Dim ms As New IO.MemoryStream(System.Text.Encoding.UTF8.GetBytes(strData))
            Dim serializer As New DataContractJsonSerializer(GetType(DataDef))
            Dim obj As DataDef = serializer.ReadObject(ms)

            ' Settings saved without alignLine get one entry per row, each made of "16" per column
            ' joined by semicolons. For rowCount 2 and columnCount 3, both rows become "16;16;16".
            If obj.alignLine Is Nothing Then
                '前のバージョンの配置設定[ver,1,5]までの対応
                ReDim obj.alignLine(obj.rowCount - 1)
                Dim defaultRow As String = ""
                For i As Integer = 0 To obj.columnCount - 1
                    defaultRow &= "16"
                    If i <> obj.columnCount - 1 Then
                        defaultRow &= ";"
                    End If
                Next
                For i As Integer = 0 To obj.rowCount - 1
                    obj.alignLine(i) = defaultRow
                Next
            End If
            ' A missing formatLine is filled the same way but with "{0}" per column joined by
            ' tabs. For two columns, each row becomes "{0}" & vbTab & "{0}".
            If obj.formatLine Is Nothing Then
                '前のバージョンのフォーマット設定[ver,1,5]までの対応
                ReDim obj.formatLine(obj.rowCount - 1)
                Dim defaultRow As String = ""
                For i As Integer = 0 To obj.columnCount - 1
                    defaultRow &= "{0}"
                    If i <> obj.columnCount - 1 Then
                        defaultRow &= vbTab
                    End If
                Next
                For i As Integer = 0 To obj.rowCount - 1
                    obj.formatLine(i) = defaultRow
                Next
            End If

            Return obj
        Catch
            Dim hData As IntPtr = OpenTextData("MDI_SimpleDataGrid", 0)
            FZ_CustomControl.MessageDialog.Show(GetText(hData, "ErrorDataLoad"))
            CloseTextData(hData)
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' 設定の文字数チェック
    ''' </summary>
    ''' <param name="str">文字列数</param>
    ''' <returns>指定文字数未満ならTrue。</returns>
    Public Shared Function chkSettingLen(str As String) As Boolean
        Dim moduleName As String = IO.Path.GetFileName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        Dim typeIns As Type = GetType(SimpleDataGrid)
        ' The check adds a prefix count to the JSON length. The prefix is "LayoutSettingX_X=" (17
        ' characters), plus the assembly file name, namespace and type name with one separator
        ' each, plus DEF_CellHeight. The sum must stay under 1,000,000; for example, with a prefix
        ' of 100 the JSON may be at most 999,899 characters.
        Dim prefixLength As Integer = "LayoutSettingX_X=".Length + moduleName.Length + 1 + typeIns.Namespace.Length + 1 + typeIns.Name.Length + 1 + DEF_CellHeight

        If prefixLength + str.Length < 1000000 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    '''　FontStyleの値取得
    ''' </summary>
    ''' <param name="bold">→太字</param>
    ''' <param name="itaric">→斜体</param>
    ''' <param name="underLine">→下線</param>
    ''' <param name="strikeout">→取消線</param>
    ''' <returns>設定されたFontStyle</returns>
    Public Shared Function GetFontStyle(bold As Boolean, itaric As Boolean, underLine As Boolean, strikeout As Boolean) As FontStyle
        ' Flags are combined with Or, so bold and underline together give Bold Or Underline, and
        ' all False gives Regular.
        Dim fs As FontStyle = FontStyle.Regular

        If bold Then
            fs = fs Or FontStyle.Bold
        End If
        If itaric Then
            fs = fs Or FontStyle.Italic
        End If
        If underLine Then
            fs = fs Or FontStyle.Underline
        End If
        If strikeout Then
            fs = fs Or FontStyle.Strikeout
        End If

        Return fs
    End Function


#Region "コントロール固有設定値"
    ''' <summary>
    ''' Serialized with DataContractJsonSerializer, so the field names are the JSON keys. Each
    ''' per-row string array is indexed by row, and each entry joins that row's per-column values
    ''' with DEF_NUMDelimiter, or with DEF_STRDelimiter for dataRow and formatLine.
    ''' </summary>
    <DataContract()>
    Public Class DataDef
        <DataMember()>
        Public columnCount As Integer
        <DataMember()>
        Public rowCount As Integer
        <DataMember()>
        Public autoRowSize As Boolean
        <DataMember()>
        Public columnSize() As Integer
        <DataMember()>
        Public rowSize() As Integer

        <DataMember()>
        Public gridColor As Integer

        <DataMember()>
        Public dataTypeRow() As String
        <DataMember()>
        Public dataRow() As String

        <DataMember()>
        Public foreColorLine() As String
        <DataMember()>
        Public foreColorVarLine() As String

        <DataMember()>
        Public backColorLine() As String
        <DataMember()>
        Public backColorVarLine() As String
        <DataMember()>
        Public fontSizeLine() As String
        <DataMember()>
        Public fontStyleLine() As String
        <DataMember()>
        Public alignLine() As String
        <DataMember()>
        Public formatLine() As String
        <DataMember()>
        Public stateZOrder As String
        <DataMember()>
        Public width As Integer
        <DataMember()>
        Public height As Integer
    End Class
#End Region

End Class

''' <summary>
''' These separate subclasses share all behaviour. Each shadows DefaultSetting to return the same
''' default as the base class.
''' </summary>
Public Class SimpleDataGrid_1 : Inherits SimpleDataGrid
    Public Shared Shadows ReadOnly Property DefaultSetting As String
        Get
            Return SimpleDataGrid.DefaultSetting
        End Get
    End Property
End Class
Public Class SimpleDataGrid_2 : Inherits SimpleDataGrid
    Public Shared Shadows ReadOnly Property DefaultSetting As String
        Get
            Return SimpleDataGrid.DefaultSetting
        End Get
    End Property
End Class
Public Class SimpleDataGrid_3 : Inherits SimpleDataGrid
    Public Shared Shadows ReadOnly Property DefaultSetting As String
        Get
            Return SimpleDataGrid.DefaultSetting
        End Get
    End Property
End Class
