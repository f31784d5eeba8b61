' Lets the user choose where scene group files are stored: all in the default location, all in an
' external folder, or split at a chosen scene group number. The choice is written to the
' configuration file. On load the form puts the current mode, border number and external folder
' into the controls, and lists the scene group files that the current settings point to. The
' radio, spin and folder handlers then write the user's picks straight back into the shared fields
' scgDataSaveType, borderScgNo and redirectDestination. On OK the file list taken at load is
' checked and given destination paths under the new settings, and the dataPath entries of the
' SceneGroup section are rewritten. m_isRemote is read at load and passed to each profile write.
Imports System.IO
Imports System.Text.RegularExpressions
Imports FZ_PanDAForm
Imports FZ_PanDASupport
Imports FZ_CustomControl


''' <summary>
''' シーングループ保存先設定をおこなうフォーム
''' </summary>
''' <remarks></remarks>
Partial Public Class ScgDataSave
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Shared across instances and refreshed on each Load from IsRemoteOperation; it is passed to
    ''' every SetProfileDataEx call in btnOK_Click.
    ''' </summary>
    Private Shared m_isRemote As Boolean = False

#Region "列挙体"
    ''' <summary>
    ''' メッセージダイアログのリターン種別
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum CONFIRM_RETURN As Integer

        ''' <summary>はい</summary>
        YES = System.Windows.Forms.DialogResult.Yes

        ''' <summary>いいえ</summary>
        NO = System.Windows.Forms.DialogResult.No

        ''' <summary>すべてはい</summary>
        ALLYES = System.Windows.Forms.DialogResult.Ignore

        ''' <summary>キャンセル</summary>
        CANCEL = System.Windows.Forms.DialogResult.Cancel

    End Enum
#End Region

    ''' <summary>
    ''' Off Windows CE, ConfigFilePath appends this number to the settings folder; 0 means the plain
    ''' settings folder is used.
    ''' </summary>
    Public curLineNo As Integer = 0
    ''' <summary>
    ''' Each ConfigFileName and ConfigFilePath call rebuilds these two paths, so a later change to
    ''' curLineNo is picked up.
    ''' </summary>
    Private _conffile As String = ""
    Private _confpath As String = ""

    ''' <summary>
    ''' Set to True only after OK has written the new destination; it stays False when the form
    ''' closes in any other way, including Cancel or a failed OK check.
    ''' </summary>
    Public formRet As Boolean = False

    ''' <summary>
    ''' Reads captions from the text table that Load opens with OpenTextData, so it must run after
    ''' that call.
    ''' </summary>
    Private Sub SetText()
        'ラベル・ボタン関連
        Me.grpStorageLocation.TitleText = GetText("Setting1")
        Me.lblSceneGroupNo.Text = GetText("ScnGroupNo")
        Me.rdoSeparate.Text = GetText("SaveSeparate")
        Me.rdoUseStorage.Text = GetText("AllSaveStorage")
        Me.rdoUseMainMemory.Text = GetText("AllSaveMemory")
        Me.lblStorageLocation.Text = GetText("Storage")
        Me.btnOK.Text = GetText("MenuOK")
        Me.btnCancel.Text = GetText("MenuCancel")
        Me.grpExternalStorage.TitleText = GetText("Setting2")
        'タイトル
        Me.Text = GetText("Title")
    End Sub

    ''' <summary>
    ''' 現在の設定における移動対象のシーングループ一覧を作成.
    ''' </summary>
    ''' <returns>移動対象のシーングループファイルに関する情報</returns>
    ''' <remarks>古いSTの環境から新しいフォルダーへコピーする事との混乱を避ける為、ファイル検索時15属性を指定してフォルダーを除いてみている.
    '''  </remarks>
    Private Function GetCurrentCopyTargets() As List(Of CopyTarget)
        ' Uses the settings in effect when the form opens, with 0 to 9999 as the full range
        ' scanned. In mode 2 with borderScgNo 10, groups 0–9 are looked for in defaultDestination
        ' and 10–9999 in redirectDestination, so each number is searched only where it currently
        ' lives. A missing external folder adds nothing rather than failing.
        Dim targets As New List(Of CopyTarget)
        Select Case scgDataSaveType
            Case 0
                targets.AddRange(GetTargetScgFiles(defaultDestination, 0, 9999))
            Case 1
                If IsExistDirectory(redirectDestination) Then
                    targets.AddRange(GetTargetScgFiles(redirectDestination, 0, 9999))
                End If
            Case 2
                targets.AddRange(GetTargetScgFiles(defaultDestination, 0, borderScgNo - 1))
                If IsExistDirectory(redirectDestination) Then
                    targets.AddRange(GetTargetScgFiles(redirectDestination, borderScgNo, 9999))
                End If
        End Select
        Return targets
    End Function
#Region "ディレクトリ作成方向の処理"
    ''' <summary>
    ''' 移動対象として認識したシーングループファイルに関し、ファイルコピーの際にファイルのコピー元・コピー先として参照する
    ''' ファイルパスを作成する.
    ''' </summary>
    ''' <remarks>作成する各シーングループファイルパスを表すCopyTargetオブジェクトのコレクション.
    ''' 作成されたコレクションは、変数 targetFiles の値として更新され、後続のファイル更新処理で使用される.</remarks>
    Private Sub SetRedirectDestination(ByRef copyTargets As List(Of CopyTarget))
        ' Each entry keeps the file name and source path found at Load and gets a destination from
        ' the mode, border and folder now in the fields, turning the changed setting into one
        ' source/destination pair per file. The split matches GetCurrentCopyTargets: with
        ' borderScgNo 10, SceneGroup9.scg goes to defaultDestination and SceneGroup10.scg to
        ' redirectDestination.
        Dim copyTarget As CopyTarget
        For n As Integer = 0 To copyTargets.Count - 1
            copyTarget = copyTargets(n)
            '保存先のフォルダパスと、コピー先のファイル名を結合、そのパスをコピー先のファイル名として取り扱う.
            Select Case scgDataSaveType
                Case 0
                    copyTarget.destFilePath = Path.Combine(defaultDestination, copyTarget.fileName)
                Case 1
                    copyTarget.destFilePath = Path.Combine(redirectDestination, copyTarget.fileName)
                Case 2
                    If copyTarget.SceneGroupNo < borderScgNo Then
                        copyTarget.destFilePath = Path.Combine(defaultDestination, copyTarget.fileName)
                    Else
                        copyTarget.destFilePath = Path.Combine(redirectDestination, copyTarget.fileName)
                    End If
            End Select
            ' Storing the modified copy back at index n is what keeps the change when CopyTarget
            ' is a value type, since reading copyTargets(n) then yields a copy.
            copyTargets(n) = copyTarget
        Next
    End Sub
    ''' <summary>
    ''' 移動対象のシーングループスナップショットとして処理するファイルを検索する.
    ''' </summary>
    ''' <param name="folderPath">検索するフォルダーパス</param>
    ''' <param name="fromSeq">検索対象とするシーングループ番号の最小値</param>
    ''' <param name="toSeq">検索対象とするシーングループ番号の最大値</param>
    ''' <returns>発見したシーングループファイルに関する情報</returns>
    ''' <remarks></remarks>
    Private Function GetTargetScgFiles(ByVal folderPath As String, ByVal fromSeq As Integer, ByVal toSeq As Integer) As List(Of CopyTarget)
        Dim stringList() As String = Nothing
        Dim copyTargets As New List(Of CopyTarget)
        Dim filename As String = ""
        ' Group 1 takes the number after "SceneGroup" without leading zeros. "SceneGroup12.scg"
        ' gives 12, while "SceneGroup012.scg" does not match and is skipped. The pattern is
        ' unanchored and its dot matches any character.
        Dim reg As Regex = New Regex("SceneGroup(0|[1-9]\d*).scg")
        Dim reg_result As MatchCollection
        Dim targetStr As String
        Dim resultSceneGroupNo As Integer
        Dim currentCopyTarget As CopyTarget

        ' Each entry from GetFileList is read as backslash-separated fields with the name first,
        ' the same layout GetFileInfo reads for size and time.
        GetFileList(Path.Combine(folderPath, "SceneGroup*.scg"), 15, stringList)

        For Each filename In stringList
            targetStr = filename
            Dim fields As String() = targetStr.Split("\"c)
            targetStr = fields(0)
            reg_result = reg.Matches(targetStr)

            If 0 < reg_result.Count Then
                resultSceneGroupNo = CInt(reg_result.Item(0).Groups(1).Value)
                ' Both bounds are inclusive, so the calls with 0..borderScgNo-1 and
                ' borderScgNo..9999 cover the numbers with no gap or overlap. destFilePath stays
                ' empty until SetRedirectDestination fills it.
                If (fromSeq <= resultSceneGroupNo And resultSceneGroupNo <= toSeq) Then
                    currentCopyTarget.SceneGroupNo = resultSceneGroupNo
                    currentCopyTarget.fileName = targetStr
                    currentCopyTarget.sourceFilePath = Path.Combine(folderPath, targetStr)
                    currentCopyTarget.destFilePath = ""
                    copyTargets.Add(currentCopyTarget)
                End If
            End If
        Next
        Return copyTargets
    End Function
    ''' <summary>
    ''' ファイル(FileNameList)が存在するか否かを返す
    ''' </summary>
    ''' <param name="FileNameList">処理対象のシーングループターゲットリスト</param>
    ''' <returns>チェック結果
    ''' <br/>  True:　すべてのファイル存在
    ''' <br/>  False:　ターゲットファイル存在せず
    ''' </returns>
    ''' <remarks></remarks>
    Private Function CheckFileExists(ByVal FileNameList As List(Of CopyTarget)) As Boolean
        ' An empty list counts as success, so OK can go ahead when no scene group file exists.
        ' Otherwise, the first source file that has vanished since Load fails the whole check.
        If FileNameList.Count < 1 Then
            Return True
        End If
        For Each copyTarget As CopyTarget In FileNameList
            If 0 = IsExistFile(copyTarget.sourceFilePath) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' 上書きメッセージ.
    ''' </summary>
    ''' <returns>メッセージダイアログの選択結果.</returns>
    ''' <remarks></remarks>
    Friend Function CheckFile(ByVal SavefileName As String, ByVal TargetfileName As String, ByVal FileCount As Integer, ByRef bAll As Boolean) As CONFIRM_RETURN

        ' SavefileName is the destination and TargetfileName the source; the prompt appears only
        ' when the destination already exists, otherwise YES returns with no dialog. The
        ' DialogResult is cast straight to CONFIRM_RETURN, whose members carry DialogResult
        ' values, so a returned Ignore becomes ALLYES.
        If IsExistFile(SavefileName) Then
            Dim strMessage As String
            Dim result As DialogResult


            'コピー先
            Dim toName As String = ""
            Dim toSize As Integer = 0
            Dim toTime As String = ""

            'コピー元
            Dim fromName As String = ""
            Dim fromSize As Integer = 0
            Dim fromTime As String = ""

            ' The return of GetFileInfo is not checked; on failure the message shows a blank name,
            ' size 0 and empty time.
            GetFileInfo(TargetfileName, fromName, fromSize, fromTime)
            GetFileInfo(SavefileName, toName, toSize, toTime)

            '保存先のファイル情報を保持
            strMessage = String.Format("{0} '{1}' {2}" & vbCrLf & "{3}" & vbCrLf & vbCrLf & _
                                       "{4}" & vbCrLf & _
                                       "{5}" & vbCrLf & _
                                       "{6}KB {7}" & vbCrLf & vbCrLf & _
                                       "{8}" & vbCrLf & _
                                       "{9}" & vbCrLf & _
                                       "{10}KB {11}" & vbCrLf & vbCrLf, _
                                       GetText("SaveOVERWRITEHEADER"), fromName, GetText("SaveEXIST"), GetText("SaveOVERWRITE"), GetText("SaveTOFILE"), SavefileName, toSize, toTime, GetText("SaveFROMFILE"), TargetfileName, fromSize, fromTime)

            '確認ダイアログ表示
            If FileCount = 1 Then
                result = MessageDialog.Show(strMessage, GetText("SaveOverwriteTitle"), System.Windows.Forms.MessageBoxButtons.YesNoCancel)
            Else
                ' With more than one file, the overload that also receives the caller's bAll is
                ' used.
                result = MessageDialog.Show(strMessage, GetText("SaveOverwriteTitle"), System.Windows.Forms.MessageBoxButtons.YesNoCancel, bAll)
            End If

            '確認ダイアログで選択されたボタンを返す
            Return CType(result, CONFIRM_RETURN)
        End If

        Return CONFIRM_RETURN.YES
    End Function

    '
    ' ファイル情報を取得
    Public Function GetFileInfo(ByVal filename As String, ByRef name As String, ByRef size As Integer, ByRef Time As String) As Integer
        ' Looks up the single file with GetFileList and splits its first entry on "\" into name,
        ' size in bytes and time. Size is rounded up to whole kilobytes: 1500 bytes gives about
        ' 1.46, reported as 2; 1024 gives 1 and 0 gives 0. Any exception, such as no entry or an
        ' unparsable size, clears all three outputs and returns -1; success returns 0.
        Dim file_list() As String = Nothing

        Try
            GetFileList(filename, 15, file_list)

            Dim line As String = file_list(0)
            Dim fields As String() = line.Split("\"c)
            name = fields(0)
            size = CInt(Math.Ceiling(Double.Parse(fields(1)) / 1024))
            Time = fields(2)
        Catch ex As Exception
            name = ""
            size = 0
            Time = ""
            Return -1
        End Try
        Return 0
    End Function

#End Region

#Region "フォーム単位の処理"
    ''' <summary>
    ''' フォームをロードする際の初期処理.
    ''' 設定情報反映やテキスト反映などでフォームレイアウトを変更する
    ''' </summary>
    ''' <param name="sender">イベント発生オブジェクト</param>
    ''' <param name="e">イベントハンドラに渡すデータ</param>
    ''' <remarks></remarks>
    Private Sub StorageLocationSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'テキストデータの読み込み
        OpenTextData("ScgDataSaveDestination")
        'テキスト反映
        SetText()
        '現在のデータ保存場所の設定内容をUIに反映.
        SetUIValue()
        'UIをリサイズ不能にする.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

        'コピー対象ファイルリストを作成する.
        copyTargets = GetCurrentCopyTargets()

        ' copyTargets is taken just above, before the user can change anything, so it reflects the
        ' old settings that OK later maps to new destinations.
        _conffile = ""
        _confpath = ""
        ' Read once per Load, so saving uses the remote flag in effect when the form opened.
        m_isRemote = (IsRemoteOperation() = 1)
    End Sub

    ''' <summary>
    ''' 導入済みのプロファイルに設定を読み込み、UIに反映する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetUIValue()
        ' Mode 0 maps to the main memory radio, 1 to external storage and 2 to the split radio.
        ' The border number is editable only in mode 2; the folder is editable in modes 1 and 2.
        Select Case scgDataSaveType
            Case 0
                rdoUseMainMemory.Checked = True
                rdoUseStorage.Checked = False
                rdoSeparate.Checked = False
                vscSceneGroupNo.Enabled = False
                fldStorageLocation.Enabled = False
            Case 1
                rdoUseMainMemory.Checked = False
                rdoUseStorage.Checked = True
                rdoSeparate.Checked = False
                vscSceneGroupNo.Enabled = False
                fldStorageLocation.Enabled = True
            Case 2
                rdoUseMainMemory.Checked = False
                rdoUseStorage.Checked = False
                rdoSeparate.Checked = True
                vscSceneGroupNo.Enabled = True
                fldStorageLocation.Enabled = True
        End Select
        ' Border and folder are loaded whatever the mode, so switching to mode 2 later shows the
        ' stored values. Setting them may raise the ValueChanged handlers, which write the same
        ' values back.
        vscSceneGroupNo.Value = borderScgNo
        fldStorageLocation.FolderName = redirectDestination
    End Sub

    ''' <summary>
    ''' フォームをクローズした際の処理.
    ''' 後処理
    ''' </summary>
    ''' <param name="sender">イベント発生オブジェクト</param>
    ''' <param name="e">イベントハンドラに渡すデータ</param>
    ''' <remarks></remarks>
    Private Sub ScgDataSaveDestination_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        'テキストデータを閉じる
        CloseTextData()
    End Sub
#End Region

#Region "コントロール単位の処理"
    ''' <summary>
    ''' 「すべて本体メモリに保存する」のラジオボタン押下時の処理
    ''' </summary>
    ''' <param name="sender">イベント発生オブジェクト</param>
    ''' <param name="e">イベントハンドラに渡すデータ</param>
    ''' <remarks></remarks>
    Private Sub rdoUseMainMemory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoUseMainMemory.Click
        ' Choices reach the shared fields at once, not only on OK; Cancel leaves them as picked
        ' and only skips the configuration write. The radio's Value must equal the mode number
        ' that SetUIValue and GetCurrentCopyTargets use for main memory.
        If rdoUseMainMemory.Checked Then
            vscSceneGroupNo.Enabled = False
            fldStorageLocation.Enabled = False
            scgDataSaveType = rdoUseMainMemory.Value
        End If
    End Sub

    ''' <summary>
    ''' 「すべて外部ストレージに保存する」のラジオボタン押下時の処理
    ''' </summary>
    ''' <param name="sender">イベント発生オブジェクト</param>
    ''' <param name="e">イベントハンドラに渡すデータ</param>
    ''' <remarks></remarks>
    Private Sub rdoUseStorage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoUseStorage.Click
        ' Mode 1 needs the folder but no border, since every group goes to the external folder.
        If rdoUseStorage.Checked Then
            vscSceneGroupNo.Enabled = False
            fldStorageLocation.Enabled = True
            scgDataSaveType = rdoUseStorage.Value
        End If
    End Sub


    ''' <summary>
    ''' 「シーングループ Noから外部ストレージに保存する」のラジオボタン押下時の処理
    ''' </summary>
    ''' <param name="sender">イベント発生オブジェクト</param>
    ''' <param name="e">イベントハンドラに渡すデータ</param>
    ''' <remarks></remarks>
    Private Sub rdoSeparate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoSeparate.Click
        ' Only the split mode enables the border number, since only it divides groups by number.
        If rdoSeparate.Checked Then
            vscSceneGroupNo.Enabled = True
            fldStorageLocation.Enabled = True
            scgDataSaveType = rdoSeparate.Value
        End If
    End Sub

    ''' <summary>
    ''' 「シーングループ番号」の値が変更された際の処理
    ''' </summary>
    ''' <param name="sender">イベント発生オブジェクト</param>
    ''' <param name="e">イベントハンドラに渡すデータ</param>
    ''' <remarks></remarks>
    Private Sub vscSceneGroupNo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles vscSceneGroupNo.ValueChanged
        ' borderScgNo is the first group sent to external storage; with 10, groups 0–9 stay in the
        ' default folder.
        borderScgNo = CInt(vscSceneGroupNo.Value)
    End Sub

    ''' <summary>
    ''' 「外部ストレージ」の値が変更された際の処理
    ''' </summary>
    ''' <param name="sender">イベント発生オブジェクト</param>
    ''' <param name="e">イベントハンドラに渡すデータ</param>
    ''' <remarks></remarks>
    Private Sub fldStorageLocation_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fldStorageLocation.ValueChanged
        ' Any folder name is accepted here; OK rejects a nonexistent folder in modes 1 and 2.
        redirectDestination = fldStorageLocation.FolderName
    End Sub

    ''' <summary>
    ''' OKボタン押下時の処理
    ''' </summary>
    ''' <param name="sender">イベント発生オブジェクト</param>
    ''' <param name="e">イベントハンドラに渡すデータ</param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'フォルダの存在チェック　存在しない時はフォルダを作成する
        If IsExistDirectory(ConfigFilePath()) = 0 Then
            ' The settings folder is created first so the configuration writes below have
            ' somewhere to go.
            CreateDirectory(ConfigFilePath())
        End If
        Dim title As String = ""
        Dim msg As String = ""
        'ファイル存在チェック
        If Not CheckFileExists(copyTargets) Then
            ' The list from Load is checked before anything is written; if a source file has gone,
            ' the form stays open and nothing changes.
            title = GetText("Title")
            msg = GetText("ErrorMessage1") ' "すべてのシーングループファイルが見つからなかったため、保存先の変更が行われませんでした."
            FZ_SharedClass.ShowMsg(title, msg, FZ_PanDASupport.ConfirmForm.BUTTON_TYPE.OK, False)
            Return
        End If
        'リダイレクト先のフォルダー存在チェック
        If scgDataSaveType <> 0 AndAlso _
            IsExistDirectory(redirectDestination) = 0 Then
            ' Modes 1 and 2 require an existing external folder; mode 0 skips this check.
            title = GetText("Title")
            msg = GetText("ErrorMessage2") ' "外部ストレージが設定されていない為、保存先の変更が行われませんでした."
            FZ_SharedClass.ShowMsg(title, msg, FZ_PanDASupport.ConfirmForm.BUTTON_TYPE.OK, False)
            Return
        End If

        'コピー元・コピー先情報を作成する.
        SetRedirectDestination(copyTargets)

        '保存先の設定をいったんクリアする.
        SetProfileDataEx(ConfigFileName(), "SceneGroup", "dataPath0", "", m_isRemote)
        ' All four dataPath keys are cleared first so no key from an earlier mode survives. Going
        ' from the split mode to all-external would otherwise keep the old dataPath1. Each written
        ' value is "first scene group number,folder".
        SetProfileDataEx(ConfigFileName(), "SceneGroup", "dataPath1", "", m_isRemote)
        SetProfileDataEx(ConfigFileName(), "SceneGroup", "dataPath2", "", m_isRemote)
        SetProfileDataEx(ConfigFileName(), "SceneGroup", "dataPath3", "", m_isRemote)

        'OKボタンが押された際、UI上の設定値を設定ファイルに設定する
        If rdoUseStorage.Checked Then
            'すべて外部ストレージに保存する
            SetProfileDataEx(ConfigFileName(), "SceneGroup", "dataPath0", "0," + fldStorageLocation.FolderName, m_isRemote)
        ElseIf rdoSeparate.Checked Then
            '次のシーングループ以降を外部ストレージに保存する
            SetProfileDataEx(ConfigFileName(), "SceneGroup", "dataPath0", "0," + ConfigFilePath(), m_isRemote)
            ' With border 100 the split mode writes dataPath0 as "0," plus the settings folder and
            ' dataPath1 as "100," plus the external folder. The branches follow the radios'
            ' Checked state, not scgDataSaveType.
            SetProfileDataEx(ConfigFileName(), "SceneGroup", "dataPath1", vscSceneGroupNo.Value.ToString + "," + fldStorageLocation.FolderName, m_isRemote)
        Else
            'すべて本体メモリに保存する
            SetProfileDataEx(ConfigFileName(), "SceneGroup", "dataPath0", "0," + ConfigFilePath(), m_isRemote)
        End If

        '今回の設定はシーングループファイルのみに対して行われたものである事を識別する値を記録する.
        SetSystemData("Configuration", "sceneGroupDataPath", "1")
        ' Set only after every write has been issued.
        formRet = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' キャンセルボタン押下時の処理
    ''' </summary>
    ''' <param name="sender">イベント発生オブジェクト</param>
    ''' <param name="e">イベントハンドラに渡すデータ</param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without touching the configuration file, so formRet stays False.
        Me.Close()
    End Sub
#End Region

    ''' <summary>
    ''' 設定ファイル名(フルパス)を返す
    ''' CheckConfiguration.vb ConfigFileName()から流用
    ''' </summary>
    ''' <returns>設定ファイル名(フルパス)を返す</returns>
    ''' <remarks></remarks>
    Public Function ConfigFileName() As String
        ' Built fresh from ConfigFilePath on each call, so it follows the current curLineNo.
        _conffile = System.IO.Path.Combine(ConfigFilePath(), "FZ-Configuration.ini")

        Return _conffile
    End Function

    ''' <summary>
    ''' 設定ファイルパスを返す
    ''' CheckConfiguration.vb ConfigFilePath()から流用
    ''' </summary>
    ''' <returns>設定ファイルパスを返す</returns>
    ''' <remarks></remarks>
    Public Function ConfigFilePath() As String
        ' On Windows CE the settings folder is used as is and curLineNo is ignored.
        If My.Forms.FZ_SettingManagerForm.IsWINCE() Then
            _confpath = GetFzPath(FzPathKind.Setting)

        Else
            Dim dirpath As String = GetFzPath(FzPathKind.Setting)

            ' Drops the folder's last character so the line number can be inserted before a new
            ' trailing "\". For example, "D:\Set\" with curLineNo 2 becomes "D:\Set2\". Object
            ' plus String concatenation is late-bound, and CStr turns the result back into a
            ' string.
            Dim path As Object = dirpath.Substring(0, dirpath.Length - 1)

            If Not (curLineNo = 0) Then
                _confpath = CStr(path + curLineNo.ToString + "\")
            Else
                _confpath = dirpath
            End If

        End If

        Return _confpath

    End Function
End Class
