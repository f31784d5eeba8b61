''' <summary>
''' Lets the user pick a macro subroutine and edit an ordered list of its arguments, each a kind
''' code plus a value text. The caller fills Subroutine, ArgumentsCount, DataType and DataValue,
''' then shows the form. Load loads the dialog's macro program through InitMacro, lists that
''' program's subroutines in the combo box and turns the arrays into list rows. Add and Edit get
''' each argument from an ArgumentsInputForm, Up and Down reorder rows, and InitControl resets the
''' buttons after each change. Only OK writes the rows back into the four properties, in list order,
''' so after Cancel they keep what the caller set.
''' </summary>
Public Class ArgumentsSettingForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Private _serializer As Serializer
    Private _fileName As String
    Private _dialogID As String
    ''' <summary>
    ''' Macro handler created in the constructor; InitMacro replaces it with a new instance when the
    ''' dialog's macro mode is nonzero, and Load reads the subroutine list from it.
    ''' </summary>
    Private _hMacro As MacroControl

    Private _subroutine As String = ""
    ''' <summary>
    ''' Number of rows Load builds; DataType and DataValue must each hold at least this many
    ''' entries, because Load indexes them from 0 to ArgumentsCount - 1.
    ''' </summary>
    Private _argCount As Integer = 0
    ''' <summary>
    ''' Kind codes as number strings ("0" to "3", see ItemKindNo), paired by index with _dataValue.
    ''' </summary>
    Private _dataType() As String = {""}
    Private _dataValue() As String = {""}

    Public Property Subroutine() As String
        Get
            Return _subroutine
        End Get
        Set(ByVal value As String)
            _subroutine = value
        End Set
    End Property

    Public Property ArgumentsCount() As Integer
        Get
            Return _argCount
        End Get
        Set(ByVal value As Integer)
            _argCount = value
        End Set
    End Property

    Public Property DataType() As String()
        Get
            Return _dataType
        End Get
        Set(ByVal value As String())
            _dataType = value
        End Set
    End Property

    Public Property DataValue() As String()
        Get
            Return _dataValue
        End Get
        Set(ByVal value As String())
            _dataValue = value
        End Set
    End Property

    ''' <summary>
    ''' Argument kind codes stored in DataType; each maps to one Japanese label shown in the Kind
    ''' column.
    ''' </summary>
    Private Enum ItemKindNo
        Num = 0
        Str
        Var
        Parts
    End Enum

    ''' <summary>
    ''' Sub-item indexes of a list row. Data is 0, so it is the row's own text; Limit is the highest
    ''' index and sets how far each new row is padded.
    ''' </summary>
    Private Enum ArgItemListNo
        Data = 0
        No
        Kind
        Value
        Comment
        Limit
    End Enum

    ''' <summary>
    ''' Only stores its inputs and prepares the macro handler; the same serializer is passed on to
    ''' every ArgumentsInputForm opened from this form.
    ''' </summary>
    Public Sub New(ByVal fileName As String, ByVal dialogID As String, ByRef serializer As Serializer)
        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        _fileName = fileName
        _dialogID = dialogID
        _serializer = serializer

        ' マクロ制御情報ハンドラ取得
        _hMacro = New MacroControl
        _hMacro.Initialize2()

    End Sub

    Private Sub ArgumentsSettingForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' InitMacro runs first so that, when a macro mode is set, the program it loads is what
        ' GetSubroutineList reads below; OpenTextData must come before the GetText calls.
        InitMacro()

        'テキストデータ読込
        OpenTextData("CustomDialog")

        'テキストセット
        lblSubroutine.Text = GetText("lblSubroutine")
        listItem.Columns(0).Text = GetText("ItemData")
        btnOK.Text = GetText("btnOK")
        btnCancel.Text = GetText("btnCancel")

        'コンボボックス処理
        cmbSubroutine.DropDownStyle = ComboBoxStyle.DropDownList
        cmbSubroutine.Items.Clear()
        'サブルーチンリスト追加
        Dim ret, cnt, selectedIndex As Integer
        Dim subroutineList() As String = {""}
        ' When ret is negative the combo box stays empty, so OK can never pass
        ' IsInCorrectFormData.
        ret = _hMacro.GetSubroutineList(subroutineList)
        If ret >= 0 Then
            cnt = 0
            selectedIndex = -1
            For Each cmbItem As String In subroutineList
                cmbSubroutine.Items.Add(cmbItem)
                If cmbItem = _subroutine Then
                    selectedIndex = cnt
                End If
                cnt += 1
            Next
            ' If the current Subroutine is not in the list, nothing is selected and the user must
            ' pick one before OK is accepted.
            If selectedIndex <> -1 Then
                cmbSubroutine.SelectedIndex = selectedIndex
            End If
        End If

        listItem.Items.Clear()
        listItem.Columns(ArgItemListNo.Data).Width = 625
        For i As Integer = 0 To _argCount - 1
            Dim item As ListViewItem = New ListViewItem
            ' A new ListViewItem starts with one sub-item (its own text), so this adds five "-"
            ' entries, giving indexes 0 to 5 (Data to Limit) that the assignments below need.
            While item.SubItems.Count <= ArgItemListNo.Limit
                item.SubItems.Add("-")
            End While

            item.SubItems(ArgItemListNo.No).Text = i.ToString
            ' Throws if a DataType entry is not numeric, because the conversion uses CInt; codes
            ' outside 0 to 3 show an empty kind.
            item.SubItems(ArgItemListNo.Kind).Text = TransItemKindNoToItemKindString(_dataType(i))
            item.SubItems(ArgItemListNo.Data).Text = _dataValue(i)
            item.SubItems(ArgItemListNo.Value).Text = "-"
            item.SubItems(ArgItemListNo.Comment).Text = "-"
            listItem.Items.Add(item)
        Next

        InitControl()

    End Sub

    Private Sub InitMacro()
        Dim macroMode As Integer = 0
        Dim macroFname As String = ""
        Dim macroProgram As String
        Dim macroLadder As String

        'マクロメイン情報読込
        _serializer.GetValue("Dialog_" & _dialogID, "MacroMode", GetType(Integer), macroMode)
        _serializer.GetValue("Dialog_" & _dialogID, "MacroFileName", GetType(String), macroFname)

        If macroMode = 0 Then Exit Sub
        _hMacro = New MacroControl

        ' Mode 2, or mode 1 without a file name, loads the program text kept in the serializer;
        ' any other nonzero mode loads the named file from the MacroProgram data folder.
        If (macroMode = 0) Or (macroMode = 2) Or ((macroMode = 1) And (macroFname = "")) Then
            '内部データからマクロのロード
            'DialogID　=> DialogData生成
            Dim fname As String
            Dim fpath As String
            Dim macroFilePath As String
            Dim dataFlg As Boolean
            Dim dirFlg As Boolean

            'テーブルからDialogIDを取得
            fname = ""
            ' The DialogID value names both the serializer section that holds the program and the
            ' temporary .mcr file.
            _serializer.GetValue("Dialog_" & _dialogID, "DialogID", GetType(String), fname)

            'ディレクトリチェック
            fpath = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.Root) & "RAMDisk\temp\"
            dataFlg = False
            dirFlg = False
            ' dirFlg and dataFlg record what this method created, so only those are removed after
            ' loading.
            If FZ_FormBase.FZ_FormBase.IsExistDirectory(fpath) <> 1 Then
                FZ_FormBase.FZ_FormBase.CreateDirectory(fpath)
                dirFlg = True
            End If

            'マクロテンポラリファイルチェック
            If FZ_FormBase.FZ_FormBase.IsExistFile(fpath & fname & ".mcr") <> 1 Then
                macroProgram = ""
                '変数に中身取得
                _serializer.GetValue("Dialog_" & fname & ".Macro", "Program", GetType(String), macroProgram)

                If macroProgram <> "" Then
                    'データ存在していたら出力
                    Dim sw As New System.IO.StreamWriter( _
                                fpath & fname & ".mcr", False, System.Text.Encoding.UTF8)
                    sw.Write(macroProgram)
                    sw.Close()
                    dataFlg = True
                End If
            End If

            'データロード
            macroFilePath = fpath & fname & ".mcr"
            ' The temporary file is removed only after LoadProgram returns, since loading reads it
            ' from this path.
            _hMacro.LoadProgram(macroFilePath)

            If dataFlg = True Then
                FZ_FormBase.FZ_FormBase.RemoveFile(fpath & fname & ".mcr")
            End If

            If dirFlg = True Then
                FZ_FormBase.FZ_FormBase.RemoveFile(fpath)
            End If
        Else
            macroLadder = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.Data) & "MacroProgram\" & macroFname
            _hMacro.LoadProgram(macroLadder)
        End If
    End Sub

    Private Sub UpdateList()
    End Sub

    ''' <summary>
    ''' Recomputes button states from the list: Add is always enabled, Edit and Delete need a
    ''' focused row, and Up or Down need two or more rows plus a neighbour on that side of the
    ''' focused row.
    ''' </summary>
    Private Sub InitControl()
        SetAllButtonControl(False)
        btnAdd.Enabled = True

        'データ0件の場合
        If listItem.Items.Count = 0 Then Exit Sub

        'データ1件の場合
        If listItem.Items.Count = 1 Then
            'データが選択されている時
            If listItem.FocusedItem IsNot Nothing Then
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            End If

            Exit Sub
        End If

        'データが選択されているとき
        If listItem.FocusedItem IsNot Nothing Then
            btnEdit.Enabled = True
            btnDelete.Enabled = True

            ' Example with three rows: focus on index 0 enables only Down, index 2 only Up, index
            ' 1 both. The Up and Down handlers rely on this to keep their neighbour index inside
            ' the list.
            If listItem.FocusedItem.Index = 0 Then
                btnDown.Enabled = True
            ElseIf listItem.FocusedItem.Index = listItem.Items.Count - 1 Then
                btnUp.Enabled = True
            Else
                btnUp.Enabled = True
                btnDown.Enabled = True
            End If
        End If
    End Sub

    Private Sub SetAllButtonControl(ByVal flag As Boolean)
        btnAdd.Enabled = flag
        btnDelete.Enabled = flag
        btnEdit.Enabled = flag
        btnUp.Enabled = flag
        btnDown.Enabled = flag
    End Sub

    ''' <summary>
    ''' Label lookup for a kind code; an empty label from an out-of-range code comes back as "0"
    ''' through TransItemKindStringToItemKindNo.
    ''' </summary>
    Private Function TransItemKindNoToItemKindString(ByVal itemKindNum As String) As String
        Dim kind As String = ""
        Select Case CInt(itemKindNum)
            Case ItemKindNo.Num
                kind = "数値"
            Case ItemKindNo.Str
                kind = "文字列"
            Case ItemKindNo.Var
                kind = "変数"
            Case ItemKindNo.Parts
                kind = "部品データ"
        End Select

        Return kind
    End Function

    ''' <summary>
    ''' Reverses the label mapping and returns the code as a string because DataType stores strings;
    ''' any unmatched label falls through to 0.
    ''' </summary>
    Private Function TransItemKindStringToItemKindNo(ByVal itemKindString As String) As String
        Dim no As Integer = 0
        Select Case itemKindString
            Case "数値"
                no = ItemKindNo.Num
            Case "文字列"
                no = ItemKindNo.Str
            Case "変数"
                no = ItemKindNo.Var
            Case "部品データ"
                no = ItemKindNo.Parts
        End Select
        Return no.ToString
    End Function

    ''' <summary>
    ''' Returns True when the form is not ready to accept, which here only means that no subroutine
    ''' is selected (SelectedIndex -1).
    ''' </summary>
    Private Function IsInCorrectFormData() As Boolean
        Dim rtn As Boolean = False

        'サブルーチンの選択
        If (cmbSubroutine.SelectedIndex >= cmbSubroutine.Items.Count) OrElse (cmbSubroutine.SelectedIndex < 0) Then
            rtn = True
        End If

        Return rtn
    End Function

#Region "コントロールイベント処理"

    Private Sub listItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listItem.SelectedIndexChanged
        InitControl()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim nextDataTypeNum As Integer = 0
        Dim nextDataValue As String = ""

        ' A new argument starts as kind 0 with an empty value; nothing is added unless the input
        ' form closes with OK, and Using disposes it on either path.
        Using fm As New ArgumentsInputForm(_fileName, _dialogID, _serializer)
            fm.DataType = nextDataTypeNum
            fm.DataValue = nextDataValue

            If fm.ShowDialog() <> DialogResult.OK Then Exit Sub

            Dim item As New ListViewItem
            While item.SubItems.Count <= ArgItemListNo.Limit
                item.SubItems.Add("-")
            End While

            ' The No column gets the row count before the add, e.g. 3 for a fourth row; it is not
            ' renumbered later, and OK does not read it.
            item.SubItems(ArgItemListNo.No).Text = listItem.Items.Count
            item.SubItems(ArgItemListNo.Kind).Text = TransItemKindNoToItemKindString(fm.DataType.ToString)
            item.SubItems(ArgItemListNo.Data).Text = fm.DataValue
            item.SubItems(ArgItemListNo.Value).Text = "-"
            item.SubItems(ArgItemListNo.Comment).Text = "-"
            listItem.Items.Add(item)
        End Using

        InitControl()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If listItem.FocusedItem Is Nothing Then Exit Sub

        ' The kind is recovered from the displayed label, since the label text is the only place a
        ' row keeps its kind code.
        Dim targetDataTypeNum As Integer = CInt(TransItemKindStringToItemKindNo(listItem.FocusedItem.SubItems(ArgItemListNo.Kind).Text))
        Dim targetDataValue As String = listItem.FocusedItem.SubItems(ArgItemListNo.Data).Text

        Using fm As New ArgumentsInputForm(_fileName, _dialogID, _serializer)
            fm.DataType = targetDataTypeNum
            fm.DataValue = targetDataValue

            If fm.ShowDialog() <> DialogResult.OK Then Exit Sub

            listItem.FocusedItem.SubItems(ArgItemListNo.Kind).Text = TransItemKindNoToItemKindString(fm.DataType.ToString)
            listItem.FocusedItem.SubItems(ArgItemListNo.Data).Text = fm.DataValue
        End Using

        InitControl()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If listItem.FocusedItem Is Nothing Then Exit Sub

        listItem.Items.RemoveAt(listItem.FocusedItem.Index)

        InitControl()
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        If listItem.FocusedItem Is Nothing Then Exit Sub

        ' Moves the row above to below the focused one instead of moving the focused row, so the
        ' focused item is never removed. With rows A, B, C and C focused at 2: a clone of B goes
        ' in at 3 giving A, B, C, B', then index 1 is removed, leaving A, C, B'.
        Dim currentIndex As Integer = listItem.FocusedItem.Index
        Dim currentItem As ListViewItem = CType(listItem.Items.Item(currentIndex - 1).Clone, ListViewItem)

        listItem.Items.Insert(currentIndex + 1, currentItem)
        listItem.Items.RemoveAt(currentIndex - 1)

        InitControl()
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        If listItem.FocusedItem Is Nothing Then Exit Sub

        ' Mirror of Up: with A, B, C and A focused at 0, a clone of B is inserted at 0 giving B',
        ' A, B, C, and the original B, now at 2, is removed, leaving B', A, C.
        Dim currentIndex As Integer = listItem.FocusedItem.Index
        Dim currentItem As ListViewItem = CType(listItem.Items.Item(currentIndex + 1).Clone, ListViewItem)

        listItem.Items.Insert(currentIndex, currentItem)
        listItem.Items.RemoveAt(currentIndex + 2)

        InitControl()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If IsInCorrectFormData() Then
            MessageBox.Show("サブルーチンが指定されていません")
            Exit Sub
        End If

        _subroutine = cmbSubroutine.SelectedItem.ToString
        _argCount = listItem.Items.Count
        ' With no rows the upper bound is -1, which gives empty arrays rather than an error.
        ReDim _dataType(_argCount - 1)
        ReDim _dataValue(_argCount - 1)

        ' Arrays are filled in current list order, which is the argument order the caller
        ' receives.
        For i As Integer = 0 To _argCount - 1
            _dataType(i) = TransItemKindStringToItemKindNo(listItem.Items(i).SubItems(ArgItemListNo.Kind).Text)
            _dataValue(i) = listItem.Items(i).SubItems(ArgItemListNo.Data).Text
        Next

        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The properties are left as the caller set them, since only OK writes them.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

#End Region

End Class
