' Builds and maintains the setting-manager form's data trees, its data-info table and its template
' list. LoadXmlDataInfo walks the serializer's elements depth-first into the shared xmlInfo array,
' using nodeCount as the next free slot, and marks each entry that the template at dataIndex
' lists. RefreshXmlDataInfo re-marks those entries after the template changes. RefreshNode turns
' one delimited data ident into nested TreeNodes, and UpdateReadDataTree feeds it the idents found
' in a saved project's data folders. Template loading, deletion and reset keep DataIdents,
' cmbTemplate and dataIndex in step, and the save functions write ProjectInfo.ini and
' DataSetting.ini and return integer codes with 0 for success.
Imports FZ_FormBase.FZ_FormBase
Imports FZ_CustomControl.MessageDialog

Partial Public Class FZ_SettingManagerForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ' Settingファイル読込

    'DataIdent情報

    'ProjectInfoの情報


    'DataSettingの情報

    '***************************************************************************
    ' データ構造の整理整頓
    ' 機能：TreeNodeへ登録する
    Public Sub RefreshNode(ByRef parent As TreeNode, ByVal dataIdent As String, ByRef xmlInfo As DATAINFO)
        ' Each call takes the first delimited part of dataIdent and recurses on the rest, so each
        ' part becomes one tree level, and a child with a matching Tag is reused instead of added.
        ' ROOT and BASEDATA parts add no node, because the caller supplies those group nodes.
        ' Example: parts ROOT, A, B on an empty rootNode skip ROOT, add A, then add leaf B under
        ' A. xmlInfo is ByRef, so the display flags set at the leaf reach the caller.
        Dim elmStrings() As String
        Dim child As New TreeNode

        elmStrings = dataIdent.Split(Serializer.Delimiter)
        ' ROOTか？
        If 1 = elmStrings.Length Then

            ' 末端であり　ROOTでない場合
            If Not ROOT = elmStrings(0) Then

                ' BASEDATAか？
                If BASEDATA = elmStrings(0) Then
                    ' A lone BASEDATA part is the group node itself, so nothing is added.
                    Return
                Else
                    ' すでに同じ要素が登録されている場合は何もしない
                    For i As Integer = 0 To parent.GetNodeCount(False) - 1
                        ' Duplicates are matched on Tag, which holds the raw part, not on the
                        ' translated Text.
                        If parent.Nodes(i).Tag = elmStrings(0) Then
                            Return
                        End If
                    Next i
                End If

                ' 表示判断(HideFlag)
                If Not CheckDispFlag(xmlInfo) Then
                    ' A hidden leaf is left out of the tree, unchecked and flagged as not
                    ' displayed, and the caller sees these flags through the ByRef argument.
                    xmlInfo.isCheck = 0
                    xmlInfo.isNotDisp = True
                    Return
                End If

                xmlInfo.isNotDisp = False
                ' Quick-access leaves arrive as "<key>" (see LoadXmlDataInfo), so this branch
                ' builds their label from the QuickAccess section of CommonSetting.Ini instead of
                ' from GetText.
                If True = dataIdent.StartsWith("<") Then
                    'クイックアクセスの場合は、CommonData内のサブデータとする
                    Dim ctrlPath As String
                    Dim sectionName As String
                    Dim findStrName As String
                    Dim findStrings() As String
                    Dim findValue As String
                    Dim linkString As String
                    ctrlPath = System.IO.Path.Combine(System.IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.CommonData), "CommonData"), "CommonSetting.Ini")       '★Commonデータフォルダのパス
                    '末端部分を表示名に設定
                    '30フォルダ以降の設定をクイックアクセスノードとして表示する
                    sectionName = dataIdent.TrimStart("<").TrimEnd(">")     '★"<>"を除いて文字列セット
                    With New IniFile(ctrlPath, System.Text.Encoding.Unicode, m_isRemote)
                        ' A missing key gives the default ",", which splits into two empty fields
                        ' and yields an empty label.
                        findValue = .ReadString("QuickAccess", sectionName, ",")
                        findStrings = findValue.Split(",")
                        ' All fields after the first form the label; e.g. a value with fields x,
                        ' y, z gives "y,z", and a value with one field gives an empty string.
                        linkString = String.Join(",", findStrings, 1, findStrings.Length - 1)
                    End With

                    ' Tag keeps the bracketed ident so that the duplicate check above matches it
                    ' on a later call.
                    child.Tag = dataIdent
                    child.Text = String.Format("{0}({1})", FZ_FormBase.FZ_FormBase.GetLanguageString(linkString), sectionName)

                    ' Only isCheck = 1 checks the node; any other value leaves it unchecked.
                    If xmlInfo.isCheck = 1 Then
                        child.Checked = True
                    End If

                    '子ノードへ登録
                    parent.Nodes.Add(child)
                    Return
                Else
                    child.Tag = elmStrings(0)

                    child.Text = GetText(elmStrings(0))

                    If xmlInfo.isCheck = 1 Then
                        child.Checked = True
                    End If


                    '子ノードへ登録
                    parent.Nodes.Add(child)
                    Return
                End If
            End If
        Else
            ' newString drops the first part and the delimiter after it, so the recursion sees the
            ' remaining parts.
            Dim index As Integer = dataIdent.IndexOf(Serializer.Delimiter)
            Dim newString As String = dataIdent.Substring(index + 1, dataIdent.Length - index - 1)

            ' すでに同じ要素が登録されている場合は再帰する
            For i As Integer = 0 To parent.GetNodeCount(False) - 1
                ' An existing branch is descended into, so data sets that share leading parts
                ' share their nodes.
                If parent.Nodes(i).Tag = elmStrings(0) Then
                    RefreshNode(parent.Nodes(i), newString, xmlInfo)
                    Return
                End If
            Next i

            ' ROOT、BASEDATAの場合、登録せず再帰する
            If ROOT = elmStrings(0) OrElse BASEDATA = elmStrings(0) Then
                RefreshNode(parent, newString, xmlInfo)
                Return
            End If

            ' 新規なら登録し再帰する
            child.Tag = elmStrings(0)
            child.Text = GetText(elmStrings(0))
            parent.Nodes.Add(child)

            RefreshNode(child, newString, xmlInfo)
            Return
        End If
    End Sub

    ' TreeView更新ルール(Save時)
    '   both: isNotDisp = false, isCheck = 1,isGray = 0
    ' 　半分: 
    '     -"both"が下位にある場合に、そのしたにある
    Public Sub UpdateReadDataTree()
        ' Rebuilds tvReadSetting from the project folder chosen in fldReadFileName. Each existing
        ' data folder contributes the name ident stored in its DataSetting.ini, which
        ' SaveDataSettingIni writes. Idents starting with ROOT go under the root group, those
        ' starting with BASEDATA go under the base-data group, and any other ident is ignored.
        Dim readInfo As DATAINFO
        Dim rootNode As TreeNode
        Dim baseDataNode As TreeNode
        Dim datasetPath As String

        tvReadSetting.Nodes.Clear()

        ' Without ProjectInfo.ini the folder is not treated as a project and the tree stays empty.
        ' The check comes before BeginUpdate, so this return leaves no update pending.
        If IsExistFile(fldReadFileName.FolderName + "\ProjectInfo.ini") = 0 Then
            Return
        End If

        ' 更新の開始をコントロールに通知する
        tvReadSetting.BeginUpdate()

        '/*///////////////////////////////////////////////////////////////////////////
        'データセットフォルダを捜査して該当データセットが存在する場合は表示するように対応
        '/*///////////////////////////////////////////////////////////////////////////
        rootNode = New TreeNode()
        rootNode.Text = GetText(ROOT)
        baseDataNode = New TreeNode()
        baseDataNode.Text = GetText(BASEDATA)
        datasetPath = ""
        ' Folder numbers 0 to 127 are probed and gaps are allowed, because missing folders are
        ' simply skipped.
        For ii As Integer = 0 To 127

            datasetPath = fldReadFileName.FolderName + FLD_DATA + ii.ToString()
            '該当フォルダがなければ次へ
            If IsExistDirectory(datasetPath) = 0 Then
                Continue For
            End If

            Dim dataIdent As String = GetIniValue(datasetPath + "\DataSetting.ini", PRARAMETER, DATASET_NAMEIDENT)

            ' An empty ident produces no node.
            If ("" = dataIdent) Then
                Continue For
            Else
                If dataIdent.StartsWith(ROOT) Then
                    ' readInfo is reset before each call because RefreshNode writes flags back
                    ' through its ByRef argument, and those flags must not carry over to the next
                    ' data set.
                    readInfo = Nothing
                    RefreshNode(rootNode, dataIdent, readInfo)
                ElseIf dataIdent.StartsWith(BASEDATA) Then
                    readInfo = Nothing
                    RefreshNode(baseDataNode, dataIdent, readInfo)
                End If

            End If
        Next

        '/*///////////////////////////////////////////////////////////////////////////

        ' 親TreeViewに追加
        tvReadSetting.Nodes.Add(rootNode)
        ' The base-data group is shown only when the project holds base-data sets.
        If baseDataNode.Nodes.Count > 0 Then
            tvReadSetting.Nodes.Add(baseDataNode)
        End If

        ' ツリーを全開にする
        tvReadSetting.ExpandAll()

        ' はじめ部分をSelect
        tvReadSetting.Nodes(0).EnsureVisible()

        ' コントロールに更新の終了を通知し、再描画する
        tvReadSetting.EndUpdate()
    End Sub

    '*******************************************************************
    '機能      : 当該データIdentノードのデータ情報をXMLから取得する
    '入力      : ByRef serializer As FZ_Serializer.Serializer
    '          : ByVal dataIdent As String
    '出力      : 
    '*******************************************************************

    ' Settingファイル読込
    Public Sub LoadXmlDataInfo(ByRef serializer As Serializer, ByVal dataIdent As String)
        ' エレメントの存在確認
        If Not serializer.ElementExist(dataIdent) Then
            ' A missing element only shows the message; the entry below is still recorded.
            FZ_CustomControl.MessageDialog.Show(GetText("ReadXmlError"), GetText("MsgboxErrorTitle"), MessageBoxButtons.OK)
        End If

        ' データ情報をセット(New)
        xmlInfo(nodeCount).NameIdent = dataIdent
        ' Each call records dataIdent at slot nodeCount before it looks at children, so entries
        ' fill in depth-first order with each parent ahead of its children. For example, DATAINFO
        ' with leaf children A and B yields DATAINFO, DATAINFO.A, DATAINFO.B. nodeCount is never
        ' reset here, and isCheck is only raised to 1 here, never cleared.
        xmlInfo(nodeCount).isNotDisp = False

        'データ情報のチェックをセット 
        '       BETA204版以降、プロジェクト保存のデータ定義にないものは
        '       記録されないため、プロジェクトファイルにしてある
        Dim str As String
        ' An entry is checked when its full ident appears in the selected template's list; the
        ' match is exact string equality.
        For Each str In DataIdents(dataIndex).DataIdent
            If xmlInfo(nodeCount).NameIdent = str Then
                xmlInfo(nodeCount).isCheck = 1
            End If
        Next

        ' xmlinfoインクリメント
        nodeCount = nodeCount + 1

        'クイックアクセス用の保存フォルダを作成
        If dataIdent.Equals("DATAINFO.QuickAccess") Then
            ' The fixed values are copy mode "1", hide flag OFF so that CheckDispFlag always shows
            ' the entry, and CommonSetting.ini as the file to delete.
            xmlInfo(nodeCount).NameIdent = String.Format("{0}.{1}", dataIdent, "QuickAccessSetting")
            xmlInfo(nodeCount).isNotDisp = False
            xmlInfo(nodeCount).DestinationDirectory = TYPE_QUICKACCESS
            xmlInfo(nodeCount).CopyMode = "1"
            xmlInfo(nodeCount).DeleteFiles = "CommonSetting.ini"
            xmlInfo(nodeCount).HideFlag = "OFF"

            'データ情報のチェックをセット 
            '       BETA204版以降、プロジェクト保存のデータ定義にないものは
            '       記録されないため、プロジェクトファイルにしてある
            For Each str In DataIdents(dataIndex).DataIdent
                If xmlInfo(nodeCount).NameIdent = str Then
                    xmlInfo(nodeCount).isCheck = 1
                End If
            Next

            ' xmlinfoインクリメント
            nodeCount = nodeCount + 1

            'クイックアクセスフォルダ用の情報追加
            Dim ctrlPath As String
            Dim Values As New ArrayList
            Dim Keys As New ArrayList
            Dim Value As String = ""
            Dim valueFields() As String
            Dim m As Integer
            Dim keyCount As Integer
            Dim valueText As String

            ctrlPath = System.IO.Path.Combine(System.IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.CommonData), "CommonData"), "CommonSetting.Ini")       '★Commonデータフォルダのパス

            keyCount = 0
            ' The loop treats keyCount as the number of entries filled into Keys and Values. It
            ' starts at 0, so nothing is added if the call fills nothing.
            Program.GetProfileDataEx(ctrlPath, "QuickAccess", Keys, Values, keyCount, m_isRemote)
            For i As Integer = 0 To keyCount - 1
                valueText = Values(i).ToString
                valueFields = valueText.Split(",")
                ' Keys whose value has an empty first field are skipped; e.g. key K1 with value
                ' ",x" adds nothing, while K2 with "a,x" adds DATAINFO.QuickAccess.<K2>.
                If String.IsNullOrEmpty(valueFields(0)) Then
                    Continue For
                End If

                ' The angle brackets mark the last part as a quick-access key, and both
                ' RefreshNode and SaveDataSettingIni rely on this form.
                xmlInfo(nodeCount).NameIdent = String.Format("{0}.<{1}>", dataIdent, Keys(i))
                xmlInfo(nodeCount).isNotDisp = False
                xmlInfo(nodeCount).DestinationDirectory = TYPE_QUICKACCESS
                xmlInfo(nodeCount).CopyMode = "1"
                xmlInfo(nodeCount).DeleteFiles = Keys(i)
                xmlInfo(nodeCount).HideFlag = "OFF"

                'データ情報のチェックをセット 
                '       BETA204版以降、プロジェクト保存のデータ定義にないものは
                '       記録されないため、プロジェクトファイルにしてある
                For Each str In DataIdents(dataIndex).DataIdent
                    If xmlInfo(nodeCount).NameIdent = str Then
                        xmlInfo(nodeCount).isCheck = 1
                    End If
                Next

                ' xmlinfoインクリメント
                nodeCount = nodeCount + 1
            Next

            Return
        End If

        ' 子供のノードを確認する
        Dim elements() As String
        elements = serializer.GetChildName(dataIdent)

        ' 子供がいない場合、データ情報を取得する
        If 0 = elements.Length Then
            Dim xmlNode As System.Xml.XmlElement
            ' Attributes are stored in slot nodeCount - 1, the entry recorded at the top of this
            ' call, because nodeCount has already been advanced; attribute names that are not
            ' recognised are ignored.
            xmlNode = serializer.GetElementByName(dataIdent, False)
            For Each n1 As System.Xml.XmlAttribute In xmlNode.Attributes
                If DEST_DIR = n1.Name Then
                    xmlInfo(nodeCount - 1).DestinationDirectory = n1.Value
                ElseIf CPY_MODE = n1.Name Then
                    xmlInfo(nodeCount - 1).CopyMode = n1.Value
                ElseIf DEL_FILE = n1.Name Then
                    xmlInfo(nodeCount - 1).DeleteFiles = n1.Value
                ElseIf HIDE_FLAG = n1.Name Then
                    xmlInfo(nodeCount - 1).HideFlag = n1.Value
                Else
                    '何もしない
                End If
            Next
        Else
            Dim point As String = ""
            Dim element As String

            ' 子供がいる場合、子供の分だけ本関数(LoadXmlDataInfo)を呼ぶ
            For Each element In elements
                ' Child idents are joined with "." so every entry's NameIdent is a full dotted
                ' path.
                point = dataIdent + "." + element
                LoadXmlDataInfo(serializer, point)
            Next
        End If
    End Sub

    '*******************************************************************
    '機能      : データ情報をXMLから取得する
    '入力      : 
    '          : 
    '出力      : 
    '*******************************************************************

    Private Sub RefreshXmlDataInfo()
        ' Re-marks every slot of xmlInfo against the newly selected template without reading the
        ' XML again. nodeCount advances in step with j, so each pass tests slot j. Afterwards
        ' nodeCount equals DATAINFO_MAX rather than the number of loaded entries.
        nodeCount = 0
        For j As Integer = 0 To DATAINFO_MAX - 1
            xmlInfo(j).isCheck = 0
            For Each str As String In DataIdents(dataIndex).DataIdent
                ' Hidden entries (isNotDisp True) stay unchecked even when the template lists
                ' them.
                If xmlInfo(nodeCount).NameIdent = str And _
                   xmlInfo(nodeCount).isNotDisp = False Then
                    xmlInfo(nodeCount).isCheck = 1
                    Exit For
                End If
            Next
            ' xmlinfoインクリメント
            nodeCount = nodeCount + 1
        Next
    End Sub

    ' 表示判断
    Private Function CheckDispFlag(ByVal xmlInfo As DATAINFO) As Boolean

        '隠し機能により表示しない条件がある場合False
        If "ON" = xmlInfo.HideFlag Then

            ' Only HideFlag "ON" can hide an entry; any other value shows it. Such an entry is
            ' shown only if its source folder resolves and at least one of its colon-separated
            ' DeleteFiles names exists there. For example, "a.ini:b.dat" is shown when either file
            ' is present.
            Dim sourcePath As String = ""
            Dim sourceSubFolderName As String = ""

            ' 取り込み元フォルダパス取得
            Dim ret As Integer = GetFilePath(xmlInfo, sourcePath, sourceSubFolderName)

            ' A nonzero GetFilePath result is treated as failure.
            If ret <> 0 Then
                'サブフォルダ名の取得に失敗した場合、表示対象にしない
                Return False
            End If

            ' サブフォルダが存在しない場合
            Dim findFile As Boolean = False
            Dim delFiles() As String = xmlInfo.DeleteFiles.Split(":")
            For Each Path As String In delFiles
                ' A nonzero IsExistFile result counts as found, and the first match ends the
                ' search.
                If IsExistFile(sourcePath + "\" + Path) Then
                    findFile = True
                    Exit For
                End If
            Next

            If Not findFile Then
                Return False
            End If
        End If

        Return True
    End Function

    ' テンプレートINIファイルを読み込む
    Public Function LoadTmpDataIni() As Integer
        ' Fills DataIdents and cmbTemplate from the user template INI. It returns 0 on success and
        ' -1 if no template file is available or any step throws. A missing user file is first
        ' created from the default one, which is how TemplateInit restores the defaults.
        Try

            'ローカル変数の初期化等
            Dim sectionName As String = ""
            Dim wrkString As String = ""
            Dim tmpDataCnt As Integer = 0
            Dim workData As Integer = 0


            'テンプレート設定ファイル（ユーザー用テンプレート設定ファイル）がない場合
            If FZ_FormBase.FZ_FormBase.IsExistFile(tplIniFile) = 0 Then

                'デフォルトファイルもない場合はエラー
                If FZ_FormBase.FZ_FormBase.IsExistFile(tplDfIniFile) = 0 Then
                    Return -1 '異常終了
                End If

                ' デフォルトテンプレート設定ファイルをコピーする。
                FZ_FormBase.FZ_FormBase.CopyFile(tplDfIniFile, tplIniFile)
            End If

            'コンボボックスアイテムをクリアする
            cmbTemplate.Items.Clear()

            '★テンプレート用設定ファイルオブジェクト生成
            Dim ctlIniFile As New IniFile(tplIniFile, System.Text.Encoding.Unicode, m_isRemote)

            ' テンプレート用DataIDENT情報読込ループ
            For templateNo As Integer = 0 To DATAIDENTS_MAX - 1
                'テンプレート名取得
                DataIdents(templateNo).Name = Nothing
                ' Both fields are cleared first so that a slot with no section keeps Name as
                ' Nothing, which UpdateTemplateFile treats as no template.
                DataIdents(templateNo).NameIdent = Nothing


                sectionName = "Template" + templateNo.ToString
                wrkString = ctlIniFile.ReadString(sectionName, "Name", "")
                ' Without a Name, the translated name ident is used in its place; if both are
                ' missing, the slot is skipped and does not appear in the combo box.
                If wrkString = "" Then
                    'UserTemplate.iniが正常に取得できない場合
                    wrkString = ctlIniFile.ReadString(sectionName, DATASET_NAMEIDENT, "")
                    If wrkString = "" Then
                        Continue For
                    End If
                    wrkString = GetText(wrkString)
                End If
                ' The combo text is prefixed with the slot number and a dot so that a selection
                ' maps back to its DataIdents index; e.g. slot 3 shows "3." followed by the name,
                ' and Split(".")(0) gives 3.
                DataIdents(templateNo).Name = wrkString

                ' コンボボックスへの追加はINIと同じインデックスをつけて、DataIdentと対にする。
                cmbTemplate.Items.Add(templateNo.ToString() & "." & FZ_FormBase.FZ_FormBase.GetLanguageString(wrkString))


                'データセット名ID取得
                wrkString = ctlIniFile.ReadString(sectionName, DATASET_NAMEIDENT, "")
                DataIdents(templateNo).NameIdent = wrkString

                ' Entries 0 to 127 are cleared and used. A DataCount larger than the array makes
                ' the index throw, and the Catch turns that into -1.
                DataIdents(templateNo).DataIdent = New String(128) {}

                '文字列クリア
                For i As Integer = 0 To 127
                    DataIdents(templateNo).DataIdent(i) = ""
                Next

                wrkString = ctlIniFile.ReadString(sectionName, "DataCount", "")
                ' A missing or non-numeric DataCount leaves the list empty.
                If wrkString = "" Then
                    Continue For
                ElseIf IsNumeric(wrkString) Then
                    tmpDataCnt = Integer.Parse(wrkString)
                Else
                    Continue For
                End If

                ' Keys DataIdent0 to DataIdent(count-1) are read in order, and an absent key
                ' stores an empty string.
                For i As Integer = 0 To tmpDataCnt - 1
                    wrkString = ctlIniFile.ReadString(sectionName, "DataIdent" & i.ToString(), "")
                    DataIdents(templateNo).DataIdent(i) = wrkString
                Next
            Next

            '初期値
            dataIndex = CInt(cmbTemplate.Items(0).ToString.Split(".")(0))

            ' dataIndex above is taken from the first listed template; if there are no templates,
            ' Items(0) throws and -1 is returned.
            Return 0   'すべて正常終了
        Catch ex As Exception
            Return -1   '異常終了
        End Try
    End Function

    ' TMP DataIDENT情報を読込
    Public Function LoadTmpDataIniForTemplate() As Integer
        ' Reads the same way as LoadTmpDataIni but leaves cmbTemplate and dataIndex untouched, so
        ' DataIdents is refreshed without changing the current selection.
        Try

            'ローカル変数の初期化等
            Dim sectionName As String = ""
            Dim wrkString As String = ""
            Dim tmpDataCnt As Integer = 0
            Dim workData As Integer = 0
            '★テンプレート設定ファイルがない場合、デフォルト設定ファイルをコピー
            If FZ_FormBase.FZ_FormBase.IsExistFile(tplIniFile) = 0 Then

                'デフォルトファイルもない場合はエラー
                If FZ_FormBase.FZ_FormBase.IsExistFile(tplDfIniFile) = 0 Then
                    Return -1 '異常終了
                End If

                ' デフォルトテンプレート設定ファイルをコピーする。
                FZ_FormBase.FZ_FormBase.CopyFile(tplDfIniFile, tplIniFile)
            End If

            '★テンプレート用設定ファイルオブジェクト生成
            Dim ctlIniFile As New IniFile(tplIniFile, System.Text.Encoding.Unicode, m_isRemote)

            ' テンプレート用DataIDENT情報読込ループ
            For templateNo As Integer = 0 To DATAIDENTS_MAX - 1
                'テンプレート名取得
                DataIdents(templateNo).Name = Nothing
                DataIdents(templateNo).NameIdent = Nothing


                sectionName = "Template" + templateNo.ToString
                wrkString = ctlIniFile.ReadString(sectionName, "Name", "")
                If wrkString = "" Then
                    'UserTemplate.iniが正常に取得できない場合

                    wrkString = ctlIniFile.ReadString(sectionName, DATASET_NAMEIDENT, "")
                    If wrkString = "" Then
                        Continue For
                    End If
                    wrkString = GetText(wrkString)
                End If
                DataIdents(templateNo).Name = wrkString

                'データセット名ID取得
                wrkString = ctlIniFile.ReadString(sectionName, DATASET_NAMEIDENT, "")
                DataIdents(templateNo).NameIdent = wrkString

                DataIdents(templateNo).DataIdent = New String(128) {}

                '文字列クリア
                For i As Integer = 0 To 127
                    DataIdents(templateNo).DataIdent(i) = ""
                Next

                wrkString = ctlIniFile.ReadString(sectionName, "DataCount", "")
                If wrkString = "" Then
                    Continue For
                ElseIf IsNumeric(wrkString) Then
                    tmpDataCnt = Integer.Parse(wrkString)
                Else
                    Continue For
                End If

                For i As Integer = 0 To tmpDataCnt - 1
                    wrkString = ctlIniFile.ReadString(sectionName, "DataIdent" & i.ToString(), "")
                    DataIdents(templateNo).DataIdent(i) = wrkString
                Next
            Next


            Return 0   'すべて正常終了
        Catch ex As Exception
            Return -1   '異常終了
        End Try
    End Function

    ' テンプレートファイル更新
    Private Sub UpdateTemplateFile(ByVal tmplateNo As Integer)

        ' Writes slot tmplateNo of DataIdents back to the user template INI through a temporary
        ' copy, so the real file is replaced only after every write and the Flush have succeeded.
        Dim sectionName As String = "Template" + tmplateNo.ToString
        ' Slots left as Nothing by the loaders were never read from the file and are not written.
        If DataIdents(tmplateNo).Name Is Nothing Then
            Return
        End If

        'テンプレートINIファイルをコピー
        FZ_FormBase.FZ_FormBase.CopyFile(tplIniFile, tplTmpFile)

        'INIファイルオブジェクト生成
        Dim tmpIniFile As New IniFile(tplTmpFile, System.Text.Encoding.Unicode, m_isRemote)

        'テンプレートファイル更新
        tmpIniFile.WriteString(sectionName, "Name", DataIdents(tmplateNo).Name)
        tmpIniFile.WriteString(sectionName, DATASET_NAMEIDENT, DataIdents(tmplateNo).NameIdent)

        '文字列クリア
        Dim wrkString As String = ""
        Dim tmpDataCnt As Integer = 0
        ' Non-empty entries are compacted; e.g. text only at 0 and 3 is written as DataIdent0 and
        ' DataIdent1 with DataCount 2.
        For i As Integer = 0 To 127
            If DataIdents(tmplateNo).DataIdent(i) <> "" Then
                tmpIniFile.WriteString(sectionName, "DataIdent" & tmpDataCnt.ToString, DataIdents(tmplateNo).DataIdent(i))
                tmpDataCnt += 1
            End If
        Next

        ' Higher keys that still hold text from an earlier save are blanked, so a shorter list
        ' leaves no stale entries.
        For i As Integer = tmpDataCnt To 127
            If tmpIniFile.ReadString(sectionName, "DataIdent" & i.ToString(), "") <> "" Then
                tmpIniFile.WriteString(sectionName, "DataIdent" & i.ToString, "")
            End If
        Next
        tmpIniFile.WriteString(sectionName, "DataCount", tmpDataCnt.ToString)
        tmpIniFile.Flush()

        'テンプレートINIファイルをコピー
        FZ_FormBase.FZ_FormBase.CopyFile(tplTmpFile, tplIniFile)
        FZ_FormBase.FZ_FormBase.RemoveFile(tplTmpFile)

    End Sub

    ' TEMPLETE初期化
    Public Sub TemplateInit()

        'テンプレートファイル削除
        If FZ_FormBase.FZ_FormBase.IsExistFile(tplIniFile) Then
            ' Removing the user file makes LoadTmpDataIni copy the default file again, which
            ' discards all user templates.
            FZ_FormBase.FZ_FormBase.RemoveFile(tplIniFile)
        End If

        '*************************************************
        '読みこみ・reload
        '*************************************************
        LoadTmpDataIni()
        cmbTemplate.SelectedIndex = 0
        ' dataIndex must be set before RefreshXmlDataInfo, because that method reads
        ' DataIdents(dataIndex).
        dataIndex = Integer.Parse(cmbTemplate.SelectedItem.ToString.Split(".")(0))
        ' 既存情報からチェックボックスをセット
        RefreshXmlDataInfo()
        ' Tree再描画
        CreateDataTree()
    End Sub

    ' TEMPLETE削除
    Public Sub TemplateDelete()

        ' Blanks the selected template and saves it. With an empty Name and NameIdent the reload
        ' skips that section, so the template drops out of the combo box. At least one template
        ' must remain.
        Dim tmplateNo As Integer = 0
        Dim tmplateFlag As Integer = 0

        '最低１つは残す
        If 1 >= cmbTemplate.Items.Count Then
            'メッセージ（１つならエラー）
            FZ_CustomControl.MessageDialog.Show(GetText("Template0"), GetText("MsgboxErrorTitle"), MessageBoxButtons.OK)
        Else
            ' TMP DataIDENT情報登録
            Me.DataIdents(dataIndex).Name = ""
            Me.DataIdents(dataIndex).NameIdent = ""

            '文字列クリア
            For i As Integer = 0 To 127
                DataIdents(dataIndex).DataIdent(i) = ""
            Next

            ' テンプレートファイル更新
            UpdateTemplateFile(dataIndex)

            '読みこみ・reload
            LoadTmpDataIni()
            ' The selection falls back to the first remaining template.
            cmbTemplate.SelectedIndex = 0
            dataIndex = Integer.Parse(cmbTemplate.SelectedItem.ToString.Split(".")(0))

            ' 既存情報からチェックボックスをセット
            RefreshXmlDataInfo()

            ' Tree再描画
            CreateDataTree()
        End If


    End Sub

    ' プロジェクト保存
    '*******************************************************************
    '機能      : プロジェクト情報の保存
    '入力      : 
    '出力      : 
    '*******************************************************************
    Private Function SaveProjectFile(ByVal prcjectName As String, ByVal saveFolderName As String, ByVal comment As String, ByVal silentMode As Boolean) As Integer
        ' Creates the folder saveFolderName\prcjectName and saves the project into it. It returns
        ' ERR_SAVEFOLDER, ERR_PRONAME, -9 for a name with a forbidden character, OP_CANCEL if the
        ' overwrite is declined, ERR_MAKEFOLDER, -5 if ProjectInfo.ini fails, and otherwise the
        ' result of SaveProjectData; any exception gives -1.
        Try

            Dim dirName As String

            'フォルダ指定なしならエラー
            If saveFolderName = "" Then
                Return ERR_SAVEFOLDER
            End If

            'プロジェクト設定なしならエラー
            If prcjectName = "" Then
                Return ERR_PRONAME
            End If


            '********************************************************************************
            'ファイル名に使えない文字:\/:,;*?"<>|をチェック
            '********************************************************************************

            If (InStr(prcjectName, "\") <> 0) Or _
                (InStr(prcjectName, "/") <> 0) Or _
                (InStr(prcjectName, ":") <> 0) Or
                (InStr(prcjectName, ",") <> 0) Or
                (InStr(prcjectName, ";") <> 0) Or
                (InStr(prcjectName, "*") <> 0) Or
                (InStr(prcjectName, "?") <> 0) Or
                (InStr(prcjectName, """") <> 0) Or
                (InStr(prcjectName, "<") <> 0) Or
                (InStr(prcjectName, ">") <> 0) Or
                (InStr(prcjectName, "|") <> 0) Then
                ' InStr is 1-based and returns 0 when the character is absent, so any nonzero
                ' result rejects the name.
                Return -9
            End If


            '********************************************************************************
            'フォルダチェック 新規 上書きフォルダ存在しないまたは空のフォルダ
            '********************************************************************************


            '作成するプロジェクトフォルダを生成

            dirName = System.IO.Path.Combine(saveFolderName, prcjectName)
            ' An existing folder is removed as a whole, after confirmation or without asking in
            ' silent mode.
            If IsExistDirectory(dirName) Then
                If False = silentMode Then
                    If DialogResult.OK <> FZ_CustomControl.MessageDialog.Show(GetText("OverwriteConfirm1") + vbCrLf + _
                                                             GetText("OverwriteConfirm2"), _
                                                             GetText("MsgboxTitle"), _
                                                             MessageBoxButtons.OKCancel) Then
                        Return OP_CANCEL
                    End If
                End If

                RemoveFile(dirName)
            End If
            ' A nonzero CreateDirectory result is treated as failure.
            If CreateDirectory(dirName) Then
                Return ERR_MAKEFOLDER
            End If

            'ProjectInfo.iniに情報を書き込む

            If SaveProjectInfo(dirName, prcjectName, comment) Then
                ' nameIdentForErr is set to the translated ProjectXml text to identify the part
                ' that failed.
                Me.nameIdentForErr = GetText("ProjectXml")
                Return -5
            End If

            '********************************************************************************
            'プロジェクト保存
            '********************************************************************************

            Return SaveProjectData(dirName, silentMode)

        Catch ex As Exception
            Return -1
        End Try
    End Function

    'プロジェクト保存
    '*******************************************************************
    '機能      : プロジェクト情報(ProjectInfo)の保存
    '入力      : 
    '出力      : 
    '*******************************************************************
    Private Function SaveProjectInfo(ByVal saveFolderPath As String, ByVal proName As String, ByVal comment As String) As Integer
        ' Writes the name, comment and application version to ProjectInfo.ini in the PRARAMETER
        ' section; the first nonzero SetProfileDataEx result stops with -1. UpdateReadDataTree
        ' needs this file to treat the folder as a project.
        Dim ctlPath As String = saveFolderPath + "\ProjectInfo.ini"
        Dim versionText As String

        ' 各パラメーターセクションの登録
        If Program.SetProfileDataEx(ctlPath, PRARAMETER, PROINFO_NAME, proName, m_isRemote) Then
            Return -1
        End If

        Dim str As String = comment
        ' CRLF becomes the two characters "/n" so that a multi-line comment fits on one INI line.
        str = Replace(comment, vbCrLf, "/n")
        ' Replace gives Nothing for an empty comment, which the file marks "(null)" (Mono's call
        ' can't take a Nothing string).
        If str Is Nothing Then str = "(null)"
        If Program.SetProfileDataEx(ctlPath, PRARAMETER, PROINFO_COMMENT, str, m_isRemote) Then
            Return -1
        End If


        versionText = String.Empty

        ' The version text joins three GetApplicationVersion results with spaces, using a
        ' different set of indexes when m_isRemote is set.
        If Not m_isRemote Then
            versionText = String.Format("{0} {1} {2}", GetApplicationVersion(0), GetApplicationVersion(1), GetApplicationVersion(2))
        Else
            versionText = String.Format("{0} {1} {2}", GetApplicationVersion(100), GetApplicationVersion(101), GetApplicationVersion(102))
        End If
        If Program.SetProfileDataEx(ctlPath, PRARAMETER, PROINFO_VER, versionText, m_isRemote) Then
            Return -1
        End If

        Return 0    '正常終了
    End Function

    '*******************************************************************
    '機能      : データ情報(DataSetting)の保存
    '入力      : saveFolderPath : 保存フォルダPATH
    '          : xmlInfo        : 対象データのデータ情報
    '出力      : 
    '*******************************************************************
    Private Function SaveDataSettingIni(ByVal saveFolderPath As String, _
                                        ByVal xmlInfo As DATAINFO) As Integer
        ' Writes one data set's DataSetting.ini, whose DATASET_NAMEIDENT value UpdateReadDataTree
        ' later reads back to rebuild the tree. Fields are written in order, and the first failed
        ' write returns -1 and leaves the later fields unwritten.
        Dim ctlPath As String = saveFolderPath + "\DataSetting.ini"

        ' 各パラメーターセクションの登録
        If Program.SetProfileDataEx(ctlPath, PRARAMETER, DATASET_DATATYPE, "File", m_isRemote) Then
            Return -1
        End If
        If Program.SetProfileDataEx(ctlPath, PRARAMETER, DATASET_NAMEIDENT, xmlInfo.NameIdent, m_isRemote) Then
            Return -1
        End If
        If Program.SetProfileDataEx(ctlPath, PRARAMETER, DEST_DIR, xmlInfo.DestinationDirectory, m_isRemote) Then
            Return -1
        End If
        If Program.SetProfileDataEx(ctlPath, PRARAMETER, CPY_MODE, xmlInfo.CopyMode, m_isRemote) Then
            Return -1
        End If

        ' DeleteFiles情報で常にCommonSetting.iniを削除しようとする現象を回避
        '   クイックアクセス機能追加によりDeleteFilesが"CommonSetting.ini"になっているため
        '   XmlSパスがQuickAccessセットでCommonSetting.iniパスでないなら捨てる
        Dim xmlIdentArray() As String = xmlInfo.NameIdent.Split(".")
        ' Quick-access idents from LoadXmlDataInfo have three dotted parts. For the per-key ones,
        ' such as DATAINFO.QuickAccess.<K1>, the stored delete-file value becomes "QuickAccess",
        ' while QuickAccessSetting keeps CommonSetting.ini.
        If xmlIdentArray(1) = "QuickAccess" Then
            If xmlIdentArray(2) <> "QuickAccessSetting" Then
                xmlInfo.DeleteFiles = "QuickAccess"
            End If
        End If
        If Program.SetProfileDataEx(ctlPath, PRARAMETER, DEL_FILE, xmlInfo.DeleteFiles, m_isRemote) Then
            Return -1
        End If

        Return 0    '正常終了
    End Function

End Class
