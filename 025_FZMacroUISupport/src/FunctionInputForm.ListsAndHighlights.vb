' Implements the function catalogue, syntax highlighting, variable discovery, reference-variable
' files, the label list and the clear command of the macro input form. CreateFunctionsList reads
' the function reference file, splits functions into user and non-user sets, and builds the
' category tree. It then derives the two keyword lists that SetKeyWord turns into highlight rules
' on txtMacro. GetVariables and AddVariables merge settings-defined constants with variables found
' in the macro text. The reference buttons write the current _refValue array to an XML file or
' rebuild that array from one, and then refresh the list view, the buttons and the value panel.
Imports System.Text.RegularExpressions
Imports System.IO
Imports FZ_FormBase.FZ_FormBase

Partial Public Class FunctionInputForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Any exception stops the build and adds the ErrorXMLRef line to errMsg. Nodes added before
    ''' the failure stay in the tree.
    ''' </summary>
    Private Sub CreateFunctionsList(ByRef errMsg As String)
        Try
            _functions = FunctionInfo.CreateFunctions(SettingData.Serializer(_functionRefFile))

            'topkey情報の取得
            Dim tmpdisplayorder() As String

            ' The DisplayOrder child names give one top-level category each. A function's
            ' DisplayOrder is read as a zero-based position in this list.
            tmpdisplayorder = SettingData.Serializer("").GetChildName("DisplayOrder")

            Dim ptr As Integer = 0
            Dim tmp As String
            Dim toptree As TreeNode
            Dim hasUserFunction As Boolean
            Dim rootitem As New List(Of TreeNode)

            ' A function counts as user-visible only when func.User And Me.UserFlag is true.
            ' Everything else goes to the non-user list, whose keywords are highlighted as
            ' unavailable.
            For Each func As FunctionInfo In _functions
                If func.User And Me.UserFlag Then
                    _userFunctionInfo.Add(func)
                Else
                    _notUserFunctionInfo.Add(func)
                End If
            Next

            'Top階層の構築
            If tmpdisplayorder.Length > 0 Then
                ' ptr follows disp, so entry N becomes root N. For example, with three entries and
                ' user functions at DisplayOrder 0 and 2, roots 0 and 2 go into ItemTree1 and root
                ' 1 is built but never shown.
                For disp As Integer = 0 To tmpdisplayorder.Length - 1
                    tmp = ""

                    SettingData.Serializer("").GetValue("DisplayOrder" & Serializer.Delimiter & tmpdisplayorder(disp), "description", GetType(String), tmp)
                    toptree = New TreeNode(GetText(tmp))
                    rootitem.Add(toptree)

                    hasUserFunction = False
                    For i As Integer = 0 To _userFunctionInfo.Count - 1
                        If _userFunctionInfo(i).DisplayOrder = ptr Then
                            hasUserFunction = True
                            Exit For
                        End If
                    Next

                    If hasUserFunction Then
                        ItemTree1.Nodes.Add(toptree)
                    End If

                    ptr = ptr + 1
                Next
            Else
                ' With no DisplayOrder entries the method returns here. The function lists are
                ' already split, but no keyword lists are built and no _backupValiables snapshot
                ' is taken.
                Exit Sub
            End If

            'サブノード登録
            Dim newsub As TreeNode
            For Each info As FunctionInfo In _userFunctionInfo
                newsub = New TreeNode(info.Text)
                newsub.Tag = info
                ' Orders outside 0 to ptr-1 are skipped, such as -1 or 5 when there are three
                ' roots. Any order in range already made its root visible, so each attached node
                ' appears in the tree.
                If info.DisplayOrder >= 0 And info.DisplayOrder < ptr Then
                    rootitem.Item(info.DisplayOrder).Nodes.Add(newsub)
                End If
            Next

            ItemTree1.ResumeLayout()

            ' This runs after the user and non-user lists are filled, because CreateKeyWordList
            ' reads both.
            CreateKeyWordList()

            ' The snapshot combines user-flagged ConstValue entries with variables found in the
            ' editor text at load time.
            _backupValiables = GetVariables()
        Catch ex As Exception
            errMsg = errMsg & GetText("ErrorXMLRef") & ControlChars.CrLf
        End Try
    End Sub

    ''' <summary>
    ''' Each Keyword value is a ";"-separated list. Empty pieces, such as those from a trailing ";",
    ''' are ignored.
    ''' </summary>
    Private Sub CreateKeyWordList()
        Dim keywords() As String
        For Each item As FunctionInfo In _userFunctionInfo
            keywords = item.Keyword.Split(";")

            For i As Integer = 0 To keywords.Length - 1
                If keywords(i) <> "" Then
                    ' The keywords are later placed inside regex patterns, where a bare "$" would
                    ' be an end anchor. "LEFT$" therefore becomes "LEFT\$". Only a trailing "$" is
                    ' escaped.
                    If keywords(i).EndsWith("$") Then
                        keywords(i) = keywords(i).Substring(0, keywords(i).Length - 1) & "\" & "$"
                    End If

                    If Not _userKywordList.Contains(keywords(i)) Then
                        _userKywordList.Add(keywords(i))
                    End If
                End If
            Next
        Next

        Dim keywordsnonuser As String()
        For Each item As FunctionInfo In _notUserFunctionInfo
            keywordsnonuser = item.Keyword.Split(";")

            For i As Integer = 0 To keywordsnonuser.Length - 1
                If keywordsnonuser(i) <> "" Then
                    If keywordsnonuser(i).EndsWith("$") Then
                        keywordsnonuser(i) = keywordsnonuser(i).Substring(0, keywordsnonuser(i).Length - 1) & "\" & "$"
                    End If
                    ' A keyword that already appears in the user list is not added here. A keyword
                    ' shared by both kinds of function therefore gets only the blue user
                    ' highlight. The match is case-sensitive.
                    If Not Me._userKywordList.Contains(keywordsnonuser(i)) And Not Me._notUserKeywordList.Contains(keywordsnonuser(i)) Then
                        Me._notUserKeywordList.Add(keywordsnonuser(i))
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' A failure to read the system reference data adds a message but does not stop the column
    ''' setup or the list fill.
    ''' </summary>
    Private Sub SetRefValueList(ByRef errMsg As String)
        'リファレンスセクション以外ならデータ設定しない
        If Me._refValueAreaValid Then
            Dim refdata As Serializer = Nothing
            Try
                refdata = New Serializer(Me._sysRefFile, "Reference")
                Me._sysData = ReferenceDataInfo.CreateDataList(refdata, "SystemData")
            Catch ex As Exception
                errMsg = errMsg & Me.GetText("ErrorXMLSystem") & ControlChars.CrLf
            End Try

            'ListView表示設定及びデータ表示部分
            With Me.RefValueListView
                Dim index As Object
                .BeginUpdate()
                .Columns.Add(Me.GetText("RefValueListName"), 70, HorizontalAlignment.Left)
                .Columns.Add(Me.GetText("RefValueListType"), 70, HorizontalAlignment.Left)
                .Columns.Add(Me.GetText("RefValueListParm0"), 120, HorizontalAlignment.Left)
                .Columns.Add(Me.GetText("RefValueListParm1"), 120, HorizontalAlignment.Left)
                .Columns.Add(Me.GetText("RefValueListValue"), 90, HorizontalAlignment.Left)
                .FullRowSelect = True 'クリックした時に行全体が選択されるようにする
                .EndUpdate()

                Try
                    ' A negative result from GetRefValueList counts as a load error. The list view
                    ' is still rebuilt from whatever _refValue holds.
                    index = Me.GetRefValueList()

                    Me.CreateRefValueListView()

                    If index < 0 Then
                        errMsg = errMsg & Me.GetText("ErrorRefValue") & ControlChars.CrLf
                    End If
                Catch ex As Exception
                    errMsg = errMsg & Me.GetText("ErrorRefValue") & ControlChars.CrLf
                End Try
            End With
            ' Button states are updated even when errors were collected.
            Me.RefBtnCtrl()
        End If
    End Sub

    ''' <summary>
    ''' Registers display substitutions rather than colour rules. Full-width spaces, tabs and CRLF
    ''' pairs are drawn as gray marker glyphs so invisible characters show in the editor.
    ''' </summary>
    Private Sub SetVisibleString()
        Dim target As HightLight
        ' target is used without New and then reassigned, so HightLight must be a value type here.
        ' Each Add stores a copy, which lets one variable be refilled for the next rule.
        target.target = "　"
        target.isRegex = False
        target.replaceText = "□"
        target.color = Color.Gray
        target.options = RegexOptions.IgnoreCase
        txtMacro.CodeCharInfo.Add(target)

        target.target = ControlChars.Tab
        target.isRegex = False
        target.replaceText = "→"
        target.color = Color.Gray
        target.options = RegexOptions.IgnoreCase
        txtMacro.CodeCharInfo.Add(target)

        target.target = ControlChars.CrLf
        target.isRegex = False
        target.replaceText = "↓"
        target.color = Color.Gray
        target.options = RegexOptions.IgnoreCase
        txtMacro.CodeCharInfo.Add(target)

    End Sub

    ''' <summary>
    ''' Non-user keywords are drawn red with strikeout and user keywords blue. Each keyword is
    ''' wrapped in the shared before and after patterns and matched case-insensitively.
    ''' </summary>
    Private Sub SetKeyWord()
        Dim target As HightLight

        For i As Integer = 0 To Me._notUserKeywordList.Count - 1
            target.target = REGEX_MATCH_KEYWORD_BEFORE & Me._notUserKeywordList(i) & REGEX_MATCH_KEYWORD_AFTER
            target.isRegex = True
            target.replaceText = ""
            target.color = Color.Red
            target.strikeout = True
            target.options = RegexOptions.IgnoreCase
            txtMacro.HighLightInfo.Add(target)
        Next

        ' target still carries strikeout = True from the red loop, so it must be reset explicitly
        ' for the blue rules.
        For i As Integer = 0 To Me._userKywordList.Count - 1
            target.target = REGEX_MATCH_KEYWORD_BEFORE & Me._userKywordList(i) & REGEX_MATCH_KEYWORD_AFTER
            target.isRegex = True
            target.replaceText = ""
            target.color = Color.Blue
            target.strikeout = False 'Blueの時、取り消し線を載せない

            target.options = RegexOptions.IgnoreCase
            txtMacro.HighLightInfo.Add(target)
        Next
    End Sub

    Private Sub SetSubRoutine()
        Dim target As HightLight
        ' Marks a subroutine label line: optional leading whitespace, exactly one "*", then
        ' letters, digits, "_" or ".". The "(\r|$)" alternative handles CRLF text, where Multiline
        ' "$" would stop before "\n". For example, "  *Sub1\r\n" matches up to and including the
        ' "\r".
        target.target = "^\s*?\*{1}[0-9a-zA-Z_\.]*?(\r|$)"
        target.isRegex = True
        target.replaceText = ""
        target.color = Color.Blue
        target.options = RegexOptions.IgnoreCase Or RegexOptions.Multiline
        txtMacro.HighLightInfo.Add(target)
        'サブルーチン行

        target.target = "^\s*?Return(\r|$)"
        ' The same line-end handling applies to a line that holds only Return.
        target.isRegex = True
        target.replaceText = ""
        target.color = Color.Blue
        target.options = RegexOptions.IgnoreCase Or RegexOptions.Multiline
        txtMacro.HighLightInfo.Add(target)
    End Sub

    Private Sub SetComment()
        'コメントを追加
        Dim target As HightLight

        ' Only whole-line comments are coloured: "REM " or "'" after optional indentation. A
        ' comment that follows code on the same line does not match.
        target.target = "^\s*?REM .*$"
        target.isRegex = True
        target.replaceText = ""
        target.color = Color.Green
        target.options = RegexOptions.IgnoreCase Or RegexOptions.Multiline
        txtMacro.HighLightInfo.Add(target)

        'コメントを追加
        target.target = "^\s*?'.*$"
        target.isRegex = True
        target.replaceText = ""
        target.color = Color.Green
        target.options = RegexOptions.IgnoreCase Or RegexOptions.Multiline
        txtMacro.HighLightInfo.Add(target)
    End Sub

#Region "ConstValue, Reserved, コンボボックスからVariableの一覧取得のメソッド定義"

    ''' <summary>
    ''' Returns user-flagged constants from ConstValue plus variables found in the current macro
    ''' text. The name, type and user values are read per key into variables that are not cleared
    ''' between keys.
    ''' </summary>
    Private Function GetVariables() As List(Of IValueInfo)
        Dim retValue As New List(Of IValueInfo)
        Dim unit As String() 'チャイルドノード数を格納するための配列
        Dim type As Integer
        Dim text As String
        Dim user As Integer

        text = ""

        unit = SettingData.Serializer("").GetChildName("ConstValue")
        type = 0
        user = 0
        Dim key As String
        For Each key In unit
            SettingData.Serializer("").GetValue("ConstValue" & Serializer.Delimiter & key, "name", GetType(String), text)
            SettingData.Serializer("").GetValue("ConstValue" & Serializer.Delimiter & key, "type", GetType(Integer), type)
            SettingData.Serializer("").GetValue("ConstValue" & Serializer.Delimiter & key, "user", GetType(Integer), user)
            If user And Me.UserFlag Then
                retValue.Add(New VariableInfo(type, text))
            End If

        Next

        ' Existing names are passed in so that AddVariables does not list a constant a second time
        ' as a discovered variable.
        Me.AddVariables(retValue, Me.txtMacro.Text)
        Return retValue
    End Function

#End Region
    ''' <summary>
    ''' Appends to varList the variables inferred from their type suffix: "&amp;" Int32, "#" Double,
    ''' "$" String. Names matching user-flagged Reserved entries or names already in varList are
    ''' excluded. Comparisons are made in upper case, so "a&amp;" and "A&amp;" count once.
    ''' </summary>
    Private Sub AddVariables(ByVal varList As List(Of IValueInfo), ByVal code As String)
        Try
            Dim nameList As New List(Of String)

            '保存済みのデータで予約語は除外
            Dim values() As String = SettingData.Serializer("").GetChildName("Reserved")
            Dim text As String = ""
            Dim user As Integer = 0
            For Each key As String In values
                SettingData.Serializer("").GetValue("Reserved" & Serializer.Delimiter & key, "name", GetType(String), text)
                SettingData.Serializer("").GetValue("Reserved" & Serializer.Delimiter & key, "user", GetType(Integer), user)
                If user And Me.UserFlag Then
                    nameList.Add(text.ToUpper())
                End If
            Next

            '予約語で登録されている変数名は除外
            For Each var As IValueInfo In varList
                nameList.Add(var.Name.ToUpper())
            Next

            Dim reg As Regex
            Dim matches As MatchCollection

            ' The lookahead needs one more character that is not the suffix or "(". "X& = 1"
            ' yields "X&", while "B&(2)" is left for the array passes, and a name at the very end
            ' of the text is not found.
            reg = New Regex("\b[a-zA-Z][a-zA-Z0-9]*?\&(?=[^&(])", System.Text.RegularExpressions.RegexOptions.Compiled)
            matches = reg.Matches(code)
            For Each m As Match In matches
                If Not nameList.Contains(m.Value.ToUpper()) Then
                    nameList.Add(m.Value.ToUpper())
                    ' The scalar passes run before the array passes. A name used both as "A& = 1"
                    ' and as "Dim A&(3)" is therefore recorded as Int32, not ArrayInt32.
                    varList.Add(New VariableInfo(ValueType.Int32, m.Value))
                End If
            Next

            reg = New Regex("\b[a-zA-Z][a-zA-Z0-9]*?\#(?=[^#(])", System.Text.RegularExpressions.RegexOptions.Compiled)
            matches = reg.Matches(code)
            For Each m As Match In matches
                If Not nameList.Contains(m.Value.ToUpper()) Then
                    nameList.Add(m.Value.ToUpper())
                    varList.Add(New VariableInfo(ValueType.Double, m.Value))
                End If
            Next

            reg = New Regex("\b[a-zA-Z][a-zA-Z0-9]*?\$(?=[^$(])", System.Text.RegularExpressions.RegexOptions.Compiled)
            matches = reg.Matches(code)
            For Each m As Match In matches
                If Not nameList.Contains(m.Value.ToUpper()) Then
                    nameList.Add(m.Value.ToUpper())
                    varList.Add(New VariableInfo(ValueType.String, m.Value))
                End If
            Next

            ' Arrays are recognised only in declarations: "Dim", spaces or tabs, the suffixed
            ' name, then optional whitespace and "(". "dim Arr#  (5)" yields ArrayDouble "Arr#".
            reg = New Regex("(?<=Dim[ \t]+)[a-zA-Z][a-zA-Z0-9]*?\&(?=[ \t]*?\()", System.Text.RegularExpressions.RegexOptions.Compiled Or RegexOptions.IgnoreCase)
            matches = reg.Matches(code)
            For Each m As Match In matches
                If Not nameList.Contains(m.Value.ToUpper()) Then
                    nameList.Add(m.Value.ToUpper())
                    varList.Add(New VariableInfo(ValueType.ArrayInt32, m.Value))
                End If
            Next

            reg = New Regex("(?<=Dim[ \t]+)[a-zA-Z][a-zA-Z0-9]*?\#(?=[ \t]*?\()", System.Text.RegularExpressions.RegexOptions.Compiled Or RegexOptions.IgnoreCase)
            matches = reg.Matches(code)
            For Each m As Match In matches
                If Not nameList.Contains(m.Value.ToUpper()) Then
                    nameList.Add(m.Value.ToUpper())
                    varList.Add(New VariableInfo(ValueType.ArrayDouble, m.Value))
                End If
            Next

            reg = New Regex("(?<=Dim[ \t]+)[a-zA-Z][a-zA-Z0-9]*?\$(?=[ \t]*?\()", System.Text.RegularExpressions.RegexOptions.Compiled Or RegexOptions.IgnoreCase)
            matches = reg.Matches(code)
            For Each m As Match In matches
                If Not nameList.Contains(m.Value.ToUpper()) Then
                    nameList.Add(m.Value.ToUpper())
                    varList.Add(New VariableInfo(ValueType.ArrayString, m.Value))
                End If
            Next

        Catch ex As Exception
            ' Errors are dropped silently. varList keeps whatever was added before the failure.
            Return
        End Try
    End Sub

    Private Sub txtMacro_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMacro.LostFocus
        ' The value panel is rebuilt when the editor loses focus, so it reflects variables typed
        ' since the last refresh.
        Me.RefreshValuePanel()
    End Sub

#Region "ソースコード保存/読み込みボタンに左クリックイベント"

    ''' <summary>
    ''' Writes each reference in _refValue as a RefVariable child with its full name and an encoded
    ''' refIdent. Any failure, including the save itself, shows the access-error dialog.
    ''' </summary>
    Private Sub btnParaSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParaSave.Click
        Dim filebox As New FZ_CustomControl.FileExplorer

        Dim Msg As String
        Dim caption As String
        Dim FilePath As String
        Dim ident1 As String
        Dim ident0 As String
        Dim length As Integer
        Dim val As String


        Me.InitXMLFileExplorer(filebox, False)
        If DialogResult.OK = filebox.ShowDialog Then
            Try
                FilePath = filebox.SelectedFolder & "\" & filebox.SelectedFile

                Dim value As Serializer = New Serializer("Reference")

                For Each ref As RefValue In Me._refValue
                    length = ref.Name.Length
                    ' The key is the name without its last character, its dots (the path
                    ' delimiter) become "-", while the full name is still kept in "name". An empty
                    ' name throws and ends in the access-error dialog.
                    val = ref.Name.Substring(0, length - 1).Replace(".", "-")
                    ident0 = ref.ident0
                    ident1 = ref.ident1
                    ' refIdent formats are "U<ident0>.<ident1>" with no dot after U,
                    ' "S.<ident0>.<ident1>" and "G.<ident0>.<ident1>". btnParaLoad_Click parses
                    ' these back. References of any other type are not written.
                    If ref.Type = RefValueTypeUnit Then 'ユーザー定義参照の場合
                        value.SetValue("RefVariable" & Serializer.Delimiter & val, "name", GetType(String), ref.Name)
                        value.SetValue("RefVariable" & Serializer.Delimiter & val, "refIdent", GetType(String), "U" & ident0 & "." & ident1)
                    ElseIf ref.Type = RefValueTypeSystem Then 'システムからの参照している場合
                        value.SetValue("RefVariable" & Serializer.Delimiter & val, "name", GetType(String), ref.Name)
                        value.SetValue("RefVariable" & Serializer.Delimiter & val, "refIdent", GetType(String), "S." & ident0 & "." & ident1)
                    ElseIf ref.Type = RefValueTypeGlobal Then 'ノードアイテムの場合
                        value.SetValue("RefVariable" & Serializer.Delimiter & val, "name", GetType(String), ref.Name)
                        value.SetValue("RefVariable" & Serializer.Delimiter & val, "refIdent", GetType(String), "G." & ident0 & "." & ident1)
                    End If
                Next

                value.Save(FilePath)
            Catch ex As Exception
                caption = Me.GetText("ErrorTitle")
                Msg = Me.GetText("ErrorAccess1") & ControlChars.CrLf & Me.GetText("ErrorAccess2")
                FZ_CustomControl.MessageDialog.Show(Msg, caption)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Save and load share this setup, so both dialogs filter to .xml and start in the RAMDisk
    ''' folder under the base path. modeOpen chooses between the open and save behaviour.
    ''' </summary>
    Private Sub InitXMLFileExplorer(ByVal form As FZ_CustomControl.FileExplorer, ByVal modeOpen As Boolean)
        form.ModeOpen = modeOpen
        form.ExSupportFolder = New String() {"RAMDisk"}
        form.IsImage = False
        form.IsLocalPC = False
        form.IsMem = False
        form.IsUSBMemory = True
        form.Filter = Me.GetText("XMLFile") & "|*.xml"
        form.RootFolder = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.FzBasePath)
        form.SelectedFolder = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.FzBasePath) & "RAMDisk\"
        form.FilterIndex = 0
    End Sub

    ''' <summary>
    ''' Replaces _refValue entirely with the references stored in the chosen file. Any parse or read
    ''' error shows the load-failure dialog.
    ''' </summary>
    Private Sub btnParaLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParaLoad.Click
        Dim filebox As New FZ_CustomControl.FileExplorer
        Dim caption As String, Msg As String
        Dim val() As String
        Dim i As Integer, j As Integer, k As Integer
        Dim ident0 As String, ident1 As String
        Dim type As String, refIdent As String, name As String

        Me.InitXMLFileExplorer(filebox, True)

        If filebox.ShowDialog = DialogResult.OK Then
            Try
                Dim FilePath As String

                FilePath = filebox.SelectedFolder & "\" & filebox.SelectedFile
                ' A missing file is turned into an exception so it ends in the same load-failure
                ' dialog as a parse error.
                If Not File.Exists(FilePath) Then
                    Throw New IOException()
                End If

                Dim value As Serializer = New Serializer(FilePath, "Reference")

                'RefVariableノード数を取得し、_refValueの数を確定してください
                Dim RefValue() As String
                RefValue = value.GetChildName("RefVariable")
                ' A file with no RefVariable children gives ReDim(-1), which is a zero-length
                ' array and clears the previous references.
                ReDim _refValue(RefValue.Length - 1)
                If RefValue.Length > 0 Then
                    i = 0
                    For j = 0 To RefValue.Length - 1
                        name = ""
                        refIdent = ""
                        type = -1
                        ident0 = ""
                        ident1 = ""

                        value.GetValue("RefVariable" & Serializer.Delimiter & RefValue(j), "name", GetType(String), name)
                        value.GetValue("RefVariable" & Serializer.Delimiter & RefValue(j), "refIdent", GetType(String), refIdent)
                        val = refIdent.Split(".")
                        'ユーザー定義参照かシステムからの参照かノードからの参照か設定する
                        If (Mid(val(0), 1, 1).ToUpper() = "U") Then
                            refIdent = val(0).Substring(1, val(0).Length - 1)
                            ident0 = CInt(refIdent)
                            For k = 2 To val.Length
                                If k <> val.Length Then
                                    ident1 = ident1 & val(k - 1) & "."
                                Else
                                    ident1 = ident1 & val(k - 1)
                                End If
                            Next
                            type = 0
                        ElseIf val(0).ToUpper = "S" Then
                            ident0 = val(1)
                            ident1 = val(2)
                            type = 1
                        ElseIf val(0).ToUpper = "G" Then
                            ident0 = val(1)
                            type = 2
                        End If
                        'リファレンス設定
                        Me._refValue(i) = New RefValue(name, type, ident0, ident1)
                        i = i + 1
                    Next
                End If

                ' The list view, buttons and value panel must all be rebuilt, because they show
                ' the array that was just replaced.
                Me.CreateRefValueListView()
                Me.RefBtnCtrl()
                Me.RefreshValuePanel()
            Catch ex As Exception
                Msg = Me.GetText("ErrorFailedFileLoad")
                caption = Me.GetText("ErrorTitle")
                FZ_CustomControl.MessageDialog.Show(Msg, caption)
            End Try
        End If
    End Sub

#End Region
#Region "ラベル一覧表示の設定と一覧表示"
    Private Sub SetLabelListView()

        With Me.lstLabel
            .BeginUpdate()

            ' The two columns hold the label text and "unitNo.unitTitle".
            .Columns.Add(Me.GetText("LabelName"), 200, System.Windows.Forms.HorizontalAlignment.Left)
            .Columns.Add(Me.GetText("UnitName"), 200, System.Windows.Forms.HorizontalAlignment.Left)

            .FullRowSelect = True 'クリックした時に行全体が選択されるようにする
            .EndUpdate()

        End With

    End Sub
    Private Sub RefreshLabelListView()
        Dim MacroEnabled As String = ""
        Dim Unitlabel As String = ""
        Dim LabelList As Dictionary(Of String, String)

        ' macroEnabled is saved, forced to "1" while the labels are read, and restored at the end.
        GetSceneData("macroEnabled", MacroEnabled)
        SetSceneData("macroEnabled", "1")

        GetSceneData("unitLabel", Unitlabel)

        LabelList = Me.GetLabelList()

        Me.lstLabel.Items.Clear()

        If LabelList.Count > 0 Then
            Dim index As Integer = 0
            ' The loop walks unit numbers rather than the dictionary, so rows come out in unit
            ' order. Labels keyed outside 0 to GetUnitCount()-1 are not shown.
            For UnitNo As Integer = 0 To FZ_FormBase.FZ_FormBase.GetUnitCount() - 1
                If LabelList.ContainsKey(UnitNo.ToString()) Then
                    Dim item As ListViewItem
                    index += 1

                    item = New System.Windows.Forms.ListViewItem
                    Me.lstLabel.Items.Add(item)
                    ' The empty subitem creates column 1, so SubItems(1) can be assigned two lines
                    ' later.
                    item.SubItems.Add("")

                    Me.lstLabel.Items(index - 1).SubItems(0).Text = LabelList(UnitNo.ToString())
                    ' Unit 2 titled "Search" shows as "2.Search".
                    Me.lstLabel.Items(index - 1).SubItems(1).Text = UnitNo.ToString() & "." & FZ_FormBase.FZ_FormBase.GetUnitTitle(UnitNo)
                End If
            Next
        End If

        FZ_FormBase.FZ_FormBase.SetSceneData("macroEnabled", MacroEnabled)
    End Sub
    ''' <summary>
    ''' ラベル編集ボタンが押された時の挙動
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnEditLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditLabel.Click
        Dim editLabel As New EditUnitLabelForm
        ' Centres the dialog over this form. With Left 100, Width 800 and a 300-wide dialog, x is
        ' 100 + 250 = 350.
        editLabel.Location = New Point(Me.Left + (Me.Width - editLabel.Width) / 2, _
                                       Me.Top + (Me.Height - editLabel.Height) / 2)
        If editLabel.ShowDialog() = DialogResult.OK Then
            RefreshLabelListView()
        End If
        ' The dialog is disposed whether or not it returned OK. The list is refreshed only on OK.
        editLabel.Dispose()
    End Sub
#End Region


    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If FZ_CustomControl.MessageDialog.Show(GetText("Clearmsg"), Text, MessageBoxButtons.OKCancel) = DialogResult.OK Then
            ' Raising the event runs its handlers synchronously, so they complete before
            ' SetSourceCode reloads the editor.
            RaiseEvent RestoreTemplateSceneMacro()

            'ClearのOK時処理
            Dim errMsg As String = ""

            SetSourceCode(errMsg)

            '先頭に移動
            With txtMacro
                ' Moves the caret to the start and scrolls there so the reloaded code is shown
                ' from its first line.
                .SelectionStart = 0
                .SelectionLength = 0
                .ScrollToCaret()
            End With

            'エラーはメッセージとして表示
            If errMsg <> "" Then
                FZ_CustomControl.MessageDialog.Show(errMsg, GetText("ErrorTitle"))
            End If

            'マクロ無効状態に戻す
            _macroEnabled = False
            ' References are cleared to a zero-length array. The list view and buttons are then
            ' rebuilt to match the empty state.
            ReDim _refValue(-1)
            CreateRefValueListView()
            RefBtnCtrl()
        End If

    End Sub

End Class
