' Saves data from a three-tab dialog. Tab 0 writes one settings file: system, scene, scene group
' or backup. Tab 1 writes logging images into a folder. Tab 2 copies files, picked by folder and
' extension or as a single file, into a destination folder and can delete each source after
' copying. Each save fills the shared lists SaveFileName, TargetFileName and LoggingImgNo, resets
' checkRet and blnSameProc, and hands a per-index callback plus the item count to a modal
' SaveProgressForm. The callbacks ask CheckFile before overwriting and keep the answer in checkRet
' across items. After a successful save, btnOK stores the folders used in folderPath and
' folderSelectPath, which SaveFolder and ReadFolder expose, and closes with OK.
Imports FZ_CustomControl

Public Class FileSaveForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

#Region "列挙定義"
    '''<summary>確認ダイアログリターン列挙体
    ''' </summary>
    Public Enum CONFIRM_RETURN

        ''' <summary>
        ''' はい
        ''' </summary>
        YES = DialogResult.Yes

        ''' <summary>
        ''' いいえ
        ''' </summary>
        [NO] = DialogResult.No

        ''' <summary>
        ''' すべてはい
        ''' </summary>
        ALLYES = DialogResult.Ignore

        ''' <summary>
        ''' キャンセル
        ''' </summary>
        CANCEL = DialogResult.Cancel

    End Enum
#End Region

#Region "変数定義"
    ''' <summary>
    ''' システムファイル名
    ''' </summary>
    Const NAME_SYSFILE As String = "FZSysSet"

    ''' <summary>
    ''' バックアップファイル名
    ''' </summary>
    Const NAME_BKDFILE As String = "FZSysAndScnGpData"

    ''' <summary>
    ''' フォルダパス
    ''' </summary>
    Private folderPath As String
    ''' <summary>
    ''' Source folder of the File tab. btnOK sets it after a successful File-tab save, and
    ''' ReadFolder exposes it.
    ''' </summary>
    Private folderSelectPath As String
    ''' <summary>
    ''' チェックフォルダー・ファイル有り
    ''' </summary>
    Private checkRet As CONFIRM_RETURN

    ''' <summary>
    ''' 次回も同じプロセス
    ''' </summary>
    Private blnSameProc As Boolean = False

    ''' <summary>
    ''' 保存先ファイルリスト
    ''' </summary>
    Private Shared SaveFileName As ArrayList

    ''' <summary>
    ''' 転送元ファイルリスト
    ''' </summary>
    Private Shared TargetFileName As ArrayList

    ''' <summary>
    ''' 保存するロギングイメージ番号リスト
    ''' </summary>
    Private Shared LoggingImgNo As ArrayList

    Private LoggingFileList() As String = New String() {}
#End Region

#Region "公開プロパティ"
    ''' <summary>保存するフォルダ名</summary>
    ''' <value>変更元のフォルダ名</value>
    ''' <returns>変更元のフォルダ名</returns>
    Public Property SaveFolder() As String
        Get
            ' btnOK rewrites folderPath through FZ_SharedClass.SetTerminateBackslash after a save,
            ' so reading this after OK gives the directory just used, not the value first
            ' assigned.
            Return folderPath
        End Get
        Set(ByVal Value As String)
            ' Both destination pickers get the same folder. folderPath is also glued directly in
            ' front of default file names on the Set tab, so a value without a trailing separator
            ' fuses with the name, e.g. "C:\x" gives "C:\xFZSysSet".
            fldLogFolder.FolderName = Value
            fldFileFolder.FolderName = Value
            folderPath = Value
        End Set
    End Property

    ''' <summary>読み込むフォルダ名</summary>
    ''' <value>編集するフォルダ名</value>
    ''' <returns>編集するフォルダ名</returns>
    Public Property ReadFolder() As String
        Get
            Return folderSelectPath
        End Get
        Set(ByVal Value As String)
            ' Only the folder picker of the File tab's source side is primed. The single-file
            ' picker dlgFile is left alone.
            fldFile.FolderName = Value
            folderSelectPath = Value
        End Set
    End Property
#End Region

#Region "フォームロード"
    ''' <summary>
    ''' フォームロードプロシージャー
    ''' </summary>
    Private Sub FileSaveForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Order matters: SetupMenuLabel adds the extension combo items, so it must run only once
        ' per form, or the list gets duplicates. SetupSceneList fills cmbScene before any
        ' scene-based default file name is built.
        Try
            'フォーム境界線処理
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            'ラベル処理
            SetupMenuLabel()

            '表示切り替えボタンの設定
            btnTabSwitch.TabControl = tabFileSave

            'シーン選択用コンボボックスの設定
            SetupSceneList()

            'ファイル選択設定
            dlgSettingFile.RootFolder = FZ_SharedClass.GetFolderPath(FZ_SharedClass.FOLDERNAME.Root)
            ' Every file and folder picker starts from the same root folder, so browsing starts in
            ' one place on all tabs.
            fldLogFolder.RootFolder = FZ_SharedClass.GetFolderPath(FZ_SharedClass.FOLDERNAME.Root)
            fldFile.RootFolder = FZ_SharedClass.GetFolderPath(FZ_SharedClass.FOLDERNAME.Root)
            dlgFile.RootFolder = FZ_SharedClass.GetFolderPath(FZ_SharedClass.FOLDERNAME.Root)
            fldFileFolder.RootFolder = FZ_SharedClass.GetFolderPath(FZ_SharedClass.FOLDERNAME.Root)

            'ロギングイメージリスト作成
            CreateLoggingFileList()


        Catch ex As OutOfMemoryException
            ' On out-of-memory, the error is reported and the form closes. The inner Catch
            ' swallows anything thrown while reporting or closing, so nothing escapes the Load
            ' handler.
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                'フォームを閉じる
                Me.Close()
            Catch ex2 As Exception
            End Try

        Catch ex As Exception
            ' Any other load failure shows a generic error message and leaves the form open in
            ' whatever state it reached.
            Me.OpenTextData("FZ-PanDASupport")
            Dim strTitle As String = Me.GetText("ErrorTitle")
            Dim strMsg As String = Me.GetText("ErrorMemory1") & vbCrLf & Me.GetText("ErrorMemory2")
            FZ_SharedClass.ShowMsg(strTitle, strMsg, ConfirmForm.BUTTON_TYPE.OK, False)
        End Try
    End Sub
#End Region

#Region "OKボタンをクリック"
    ''' <summary>
    ''' OKボタンをクリックしたときのプロシージャ
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try

            ' The selected tab chooses the save: 0 settings file, 1 logging images, 2 file copy. A
            ' nonzero return exits before DialogResult is set, so the dialog stays open for
            ' another try.
            Select Case tabFileSave.SelectedIndex
                Case 0
                    'セーブ処理
                    If SaveSettingData() <> 0 Then Return
                    ' Keeps the directory of the chosen settings file, so the next opening can
                    ' start from it through SaveFolder.
                    folderPath = FZ_SharedClass.SetTerminateBackslash(System.IO.Path.GetDirectoryName(dlgSettingFile.FileName))
                Case 1
                    'セーブ処理
                    If SaveLoggingImageData() <> 0 Then Return
                    folderPath = FZ_SharedClass.SetTerminateBackslash(fldLogFolder.FolderName)
                Case 2
                    'セーブ処理
                    If SaveFiles() <> 0 Then Return
                    folderPath = FZ_SharedClass.SetTerminateBackslash(fldFileFolder.FolderName)
                    ' The source path to remember depends on the mode. In single-file mode it is
                    ' the file's directory; in folder mode it is the picked folder.
                    If rdoFile.Checked Then
                        folderSelectPath = FZ_SharedClass.SetTerminateBackslash(System.IO.Path.GetDirectoryName(dlgFile.FileName))
                    Else
                        folderSelectPath = FZ_SharedClass.SetTerminateBackslash(fldFile.FolderName)
                    End If
            End Select

            '正常終了
            Me.DialogResult = Windows.Forms.DialogResult.OK
            'フォームを閉じる
            Me.Close()
        Catch ex As OutOfMemoryException
            ' Only OutOfMemoryException is handled here. Other exceptions from the save functions
            ' that they do not catch themselves leave this handler.
            FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex)
        End Try
    End Sub
#End Region

#Region "キャンセルボタンをクリック"
    ''' <summary>
    ''' キャンセルボタンをクリックしたときのプロシージャ
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        ' Closes without saving anything. Any folder changes the user made are not copied into
        ' folderPath.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        'フォームを閉じる
        Me.Close()
    End Sub
#End Region

#Region "ヘルプボタンをクリック"
    ''' <summary>
    ''' ヘルプボタンをクリックしたときのプロシージャ
    ''' </summary>
    ''' <remarks>ヘルプファイルを表示する</remarks>
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.Click
        ' Text data is loaded first because GetText reads from it. The help topic key comes from
        ' the language text "HelpFileSave".
        Me.OpenTextData("FZ-PanDASupport")
        Dim strMsg As String = Me.GetText("HelpFileSave")
        FZ_FormBase.FZ_FormBase.ShowHelp(strMsg)
    End Sub
#End Region

#Region "シーンデータ設定"
    ''' <summary>
    ''' シーンラジオボタンをクリック
    ''' </summary>
    Private Sub rdoScene_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdoScene.CheckedChanged
        '言語情報のオープン
        Me.OpenTextData("FZ-PanDASupport")

        '保存フォルダー名が変わる
        Dim sFilter As String = Me.GetText("SaveSceneData") & "|*.scn|" & Me.GetText("SaveFileAll") & "|*.*"

        ' CheckedChanged fires on both check and uncheck. Only the checked case rebuilds the
        ' default "<scene title>.scn" name and the filter; unchecking just disables the scene
        ' combo.
        If rdoScene.Checked Then
            cmbScene.Enabled = True
            If folderPath <> "" Then
                dlgSettingFile.FileName = folderPath & String.Format("{0}.scn", GetSceneTitle(cmbScene.SelectedIndex))
            Else
                dlgSettingFile.FileName = String.Format("{0}.scn", GetSceneTitle(cmbScene.SelectedIndex))
            End If
            dlgSettingFile.Filter = sFilter
        Else
            cmbScene.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the default ".scn" name from the selected scene index, prefixed with folderPath
    ''' when one is known. SetupSceneList setting SelectedIndex at load also runs this.
    ''' </summary>
    Private Sub cmbScene_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbScene.SelectedValueChanged
        '保存フォルダー名が変わる
        If Me.folderPath <> "" Then
            Me.dlgSettingFile.FileName = Me.folderPath & String.Format("{0}.scn", GetSceneTitle(cmbScene.SelectedIndex))
        Else
            Me.dlgSettingFile.FileName = String.Format("{0}.scn", GetSceneTitle(cmbScene.SelectedIndex))
        End If
    End Sub
#End Region

#Region "シーングループ選択"
    ''' <summary>
    ''' シーングループラジオボタンをクリック
    ''' </summary>
    Private Sub rdoSceneGroup_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdoSceneGroup.CheckedChanged
        '保存フォルダー名が変わる
        Dim sFilter As String = Me.GetText("SaveScenegroupData") & "|*.sgp|" & Me.GetText("SaveFileAll") & "|*.*"
        ' This handler has no Checked test, so it rewrites the file name and filter on both
        ' transitions of the radio button. The name is "<scene group title>.sgp" for the current
        ' group number.
        If Me.folderPath <> "" Then
            dlgSettingFile.FileName = Me.folderPath & String.Format("{0}.sgp", GetSceneGroupTitle(GetSceneGroupNo()))
        Else
            dlgSettingFile.FileName = String.Format("{0}.sgp", GetSceneGroupTitle(GetSceneGroupNo()))
        End If
        dlgSettingFile.Filter = sFilter

    End Sub
#End Region

#Region "システムデータ設定"
    ''' <summary>
    ''' Builds "FZSysSet" plus the INI extension from FZ_SharedClass, prefixed with folderPath when
    ''' it is not empty. Like the scene-group handler, it runs on check and on uncheck.
    ''' </summary>
    Private Sub rdoSystem_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdoSystem.CheckedChanged
        Dim sFilter As String = Me.GetText("SaveSystemData") & "|*.ini|" & Me.GetText("SaveFileAll") & "|*.*"
        'システムファイル名変更
        If Me.folderPath <> "" Then
            dlgSettingFile.FileName = Me.folderPath & NAME_SYSFILE & FZ_SharedClass.GetFileExtension(FZ_SharedClass.FILE_EXT.INI)
        Else
            dlgSettingFile.FileName = NAME_SYSFILE & FZ_SharedClass.GetFileExtension(FZ_SharedClass.FILE_EXT.INI)
        End If
        dlgSettingFile.Filter = sFilter
    End Sub
#End Region

#Region "BKDデータ設定"
    ''' <summary>
    ''' Builds "FZSysAndScnGpData" plus the BKD extension in the same way as the system handler, and
    ''' sets the backup filter.
    ''' </summary>
    Private Sub rdoBackup_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdoBackup.CheckedChanged
        Dim sFilter As String = Me.GetText("SaveBackupData") & "|*.bkd|" & Me.GetText("SaveFileAll") & "|*.*"
        'バックアップファイル名変更
        If Me.folderPath <> "" Then
            dlgSettingFile.FileName = Me.folderPath & NAME_BKDFILE & FZ_SharedClass.GetFileExtension(FZ_SharedClass.FILE_EXT.BKD)
        Else
            dlgSettingFile.FileName = NAME_BKDFILE & FZ_SharedClass.GetFileExtension(FZ_SharedClass.FILE_EXT.BKD)
        End If
        dlgSettingFile.Filter = sFilter
    End Sub
#End Region

#Region "設定ファイル名が変更"
    ''' <summary>
    ''' Forces the extension to match the selected radio. Example: "C:\data\Scene1.txt" splits on
    ''' '.' into "C:\data\Scene1" and "txt". The last part is blanked, the join gives
    ''' "C:\data\Scene1.", and the scene case appends "scn". Applying it again to
    ''' "C:\data\Scene1.scn" yields the same string.
    ''' </summary>
    Private Sub dlgSettingFile_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dlgSettingFile.ValueChanged
        If dlgSettingFile.FileName <> "" Then
            Dim FileNames() As String = dlgSettingFile.FileName.Split("."c)
            Dim FileName As String = ""

            ' Only the part before the first dot is split on backslashes, to see whether the name
            ' ends in a separator. For "C:\data\" the last segment is empty and is replaced by the
            ' default name of the selected data kind.
            Dim FilePath() As String = FileNames(0).Split("\"c)
            If FilePath(FilePath.Length - 1) = "" Then
                If rdoScene.Checked Then
                    FilePath(FilePath.Length - 1) = String.Format("{0}", GetSceneTitle(cmbScene.SelectedIndex))
                ElseIf rdoSceneGroup.Checked Then
                    FilePath(FilePath.Length - 1) = String.Format("{0}", GetSceneGroupTitle(GetSceneGroupNo()))
                ElseIf rdoSystem.Checked Then
                    FilePath(FilePath.Length - 1) = NAME_SYSFILE
                Else
                    FilePath(FilePath.Length - 1) = NAME_BKDFILE
                End If
            End If
            ' With no backslash there is a single segment, and FileNames(0) is kept as split.
            If FilePath.Length > 1 Then FileNames(0) = String.Join("\", FilePath)
            ' With a dot present, the text after the last dot is dropped, leaving a trailing dot.
            ' With no dot, one is added, so "C:\data\Title" becomes "C:\data\Title.".
            If FileNames.Length > 1 Then
                FileNames(FileNames.Length - 1) = ""
                FileName = String.Join(".", FileNames)
            Else
                FileName = FileNames(0) & "."
            End If
            If rdoScene.Checked Then
                Me.dlgSettingFile.FileName = FileName & "scn"
            ElseIf rdoSceneGroup.Checked Then
                Me.dlgSettingFile.FileName = FileName & "sgp"
            ElseIf rdoSystem.Checked Then
                Me.dlgSettingFile.FileName = FileName & "ini"
            Else
                Me.dlgSettingFile.FileName = FileName & "bkd"
            End If
        End If
    End Sub
#End Region

#Region "ロギングイメージラジオボタン保存モード選択"
    Private Sub rdoLogAll_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdoLogAll.CheckedChanged
        ' cmbLogging is enabled only in "select one image" mode. Both logging radios set the same
        ' state, so whichever fires last gives a consistent result.
        If rdoLogAll.Checked Then
            cmbLogging.Enabled = False
        Else
            cmbLogging.Enabled = True
        End If
    End Sub

    Private Sub rdoLogSelect_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdoLogSelect.CheckedChanged
        If rdoLogSelect.Checked Then
            cmbLogging.Enabled = True
        Else
            cmbLogging.Enabled = False
        End If
    End Sub
#End Region

#Region "ファイル選択ラジオボタン"
    Private Sub rdoFolder_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdoFolder.CheckedChanged
        ' Folder mode enables the folder picker and the extension filter and disables the
        ' single-file picker. rdoFile_CheckedChanged applies the mirror image.
        If rdoFolder.Checked Then
            fldFile.Enabled = True
            cmbFileExt.Enabled = True
            dlgFile.Enabled = False
        Else
            fldFile.Enabled = False
            cmbFileExt.Enabled = False
            dlgFile.Enabled = True
        End If
    End Sub

    Private Sub rdoFile_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdoFile.CheckedChanged
        If rdoFile.Checked Then
            fldFile.Enabled = False
            cmbFileExt.Enabled = False
            dlgFile.Enabled = True
        Else
            fldFile.Enabled = True
            cmbFileExt.Enabled = True
            dlgFile.Enabled = False
        End If
    End Sub
#End Region

#Region "フォルダ変更処理"
    Private Sub fldFileFolder_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles fldFileFolder.ValueChanged
        If fldFileFolder.FolderName <> "" Then
            fldFileFolder.FolderName = fldFileFolder.FolderName
        End If
    End Sub
#End Region

#Region "ラベル処理"
    ''' <summary>
    ''' メニューラベル設定
    ''' </summary>
    Friend Sub SetupMenuLabel()
        'タイトル設定
        Me.OpenTextData("FZ-PanDASupport")
        ' OpenTextData loads the language table that every later GetText call in this method
        ' reads.
        Me.Text = Me.GetText("SaveTitle")

        'Setタブ
        tabSetting.Text = Me.GetText("SaveTabSetting")

        'Setタブ -> Target
        pnlSetTarget.TitleText = Me.GetText("SaveTarget")

        rdoSystem.Text = Me.GetText("SaveSystemData")
        rdoScene.Text = Me.GetText("SaveSceneData")
        rdoSceneGroup.Text = Me.GetText("SaveScenegroupData")
        rdoBackup.Text = Me.GetText("SaveBackupData")

        'Setタブ -> Destination
        pnlSetDestination.TitleText = Me.GetText("SaveDestination")

        Me.lblSettingFile.Text = Me.GetText("SaveFileName")

        'Logタブ
        tabLogging.Text = Me.GetText("SaveTabLogging")

        'Logタブ -> Target
        pnlLogTarget.TitleText = Me.GetText("SaveTarget")

        rdoLogAll.Text = Me.GetText("SaveLoggingALL")
        Me.rdoLogSelect.Text = Me.GetText("SaveLoggingSelect")

        'Logタブ -> Destination
        pnlLogDestination.TitleText = Me.GetText("SaveDestination")

        lblLogFolder.Text = Me.GetText("SaveFolderName")

        'Fileタブ
        tabFile.Text = Me.GetText("SaveTabFile")

        'Fileタブ -> Target
        pnlFileTarget.TitleText = Me.GetText("SaveTargetFile")

        rdoFolder.Text = Me.GetText("SaveFolderSelect")

        ' DropDownList keeps the selection to the listed items. The order of the Add calls below
        ' must stay in step with GapCodeList in SaveFiles, which maps each position to a file
        ' extension code.
        cmbFileExt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbFileExt.Items.Add(Me.GetText("SaveFileAll"))
        cmbFileExt.Items.Add(Me.GetText("SaveFZImg") & "(*.ifz,*.byr)")
        cmbFileExt.Items.Add(Me.GetText("SaveBitmap") & " (*.bmp)")
        cmbFileExt.Items.Add(Me.GetText("SaveCSV") & " (*.csv)")
        cmbFileExt.Items.Add(Me.GetText("SaveSceneData") & " (*.scn)")
        cmbFileExt.Items.Add(Me.GetText("SaveScenegroupData") & " (*.sgp)")
        cmbFileExt.Items.Add(Me.GetText("SaveSystemData") & " (*.ini)")
        cmbFileExt.Items.Add(Me.GetText("SaveBackupData") & " (*.bkd)")
        cmbFileExt.Items.Add(Me.GetText("SaveOperationLog") & " (*.log)")

        ' Position 0, all files, is the default filter.
        cmbFileExt.SelectedIndex = 0

        rdoFile.Text = Me.GetText("SaveFileSelect")

        ' The single-file picker always shows all files, whatever data kind is chosen.
        Me.dlgFile.Filter = Me.GetText("SaveFileAll") & "|*.*"

        Me.chkDelete.Text = Me.GetText("SaveDelete")

        'Fileタブ -> Destination
        pnlFileDestination.TitleText = Me.GetText("SaveDestination")

        Me.lblFileFolder.Text = Me.GetText("SaveFolderName")

        'Button
        Me.btnOK.Text = Me.GetText("MenuOK")
        Me.btnCancel.Text = Me.GetText("MenuCancel")
        Me.btnHelp.Text = Me.GetText("MenuHelp")
    End Sub
#End Region

#Region "シーン選択用コンボボックスの設定"
    ''' <summary>
    ''' シーン選択用コンボボックスの設定
    ''' </summary>
    Friend Sub SetupSceneList()
        Try
            ' The scene titles are loaded into cmbScene, then the current scene number is
            ' selected. A number outside the loaded items makes the SelectedIndex setter throw,
            ' which lands in the Catch below.
            FZ_PanDAForm.FZ_PanDAForm.GetSceneTitle(cmbScene)
            cmbScene.SelectedIndex = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()

        Catch ex As Exception
            Me.OpenTextData("FZ-PanDASupport")
            Dim title As String = Me.GetText("ErrorTitle")
            Dim msg As String = Me.GetText("ErrorMemory1") & vbCrLf & Me.GetText("ErrorMemory2")
            FZ_SharedClass.ShowMsg(title, msg, ConfirmForm.BUTTON_TYPE.OK, False)
        End Try
    End Sub
#End Region

#Region "データセーブ"
    ''' <summary>
    ''' 設定データファイルの保存処理
    ''' </summary>
    ''' <returns>戻り値-1エラー戻り値0は成功</returns>
    Friend Function SaveSettingData() As Integer
        ' Returns -1 for an empty file name, an exception or a cancelled progress dialog, and 0
        ' otherwise.
        Dim ret As Integer = 0

        ' The list is rebuilt on each call. It is a Shared field because the progress callback
        ' reads it by index.
        SaveFileName = New ArrayList

        Try
            If dlgSettingFile.FileName = "" Then Return -1

            ' Exactly one entry, so the progress form runs the callback for index 0 only.
            SaveFileName.Add(dlgSettingFile.FileName)

            'プログレスフォームのセット
            Dim prgs As New SaveProgressForm(AddressOf SettingFileSaveProcess2, Nothing, SaveFileName.Count, 0)
            ' 0 matches no CONFIRM_RETURN member, because it is DialogResult.None. The first
            ' callback call therefore always goes through CheckFile.
            checkRet = CType(0, CONFIRM_RETURN)
            ' The radio states and the scene index are copied into fields before the modal dialog,
            ' so the callback saves the selection as it was when OK was pressed.
            checkSystem = rdoSystem.Checked
            checkScene = rdoScene.Checked
            checkSceneGroup = rdoSceneGroup.Checked
            SceneIndex = cmbScene.SelectedIndex

            ' Only Cancel counts as failure here. Any other dialog result returns 0.
            If prgs.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                ret = -1
            End If

            prgs.Dispose()

        Catch ex As Exception
            ' Shows the full exception text, stack trace included, instead of a localized message.
            MsgBox(ex.ToString)
            ret = -1
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Snapshot of the Set-tab choices, written by SaveSettingData and read by the settings save
    ''' callbacks.
    ''' </summary>
    Dim checkSystem, checkScene, checkSceneGroup As Boolean, SceneIndex As Integer

    ''' <summary>
    ''' This Boolean variant returns True when the save returns 0. It also returns True when the
    ''' user answered No, because ret then stays 0 and skipping counts as success.
    ''' </summary>
    Private Function SettingFileSaveProcess(ByVal Count As Integer) As Boolean
        Dim ret As Integer = 0

        ' Once the user has chosen all-yes, no further overwrite prompt appears for the rest of
        ' the run.
        If checkRet <> CONFIRM_RETURN.ALLYES Then checkRet = CheckFile(SaveFileName(Count).ToString)
        If checkRet <> CONFIRM_RETURN.NO Then
            If checkSystem Then
                'システムファイルのセーブ
                ret = SaveLoad.SaveSystemDataFile(SaveFileName(Count).ToString)
            ElseIf checkScene Then
                'シーンデータのセーブ
                ret = FZ_PanDAForm.FZ_PanDAForm.SaveScene(SceneIndex, SaveFileName(Count).ToString)
            ElseIf checkSceneGroup Then
                'シーングループデータのセーブ
                ret = FZ_PanDAForm.FZ_PanDAForm.SaveSceneGroup(GetSceneGroupNo(), SaveFileName(Count).ToString)
            Else
                'バックアップデータのセーブ
                MessageDialog.Show(Me.GetText("SaveBKDCaution1") & vbCrLf & Me.GetText("LoadBKDCaution2"), Me.GetText("SaveProgressTitle"))
                ' Pending window messages are processed so the caution dialog is drawn before the
                ' backup save starts working.
                System.Windows.Forms.Application.DoEvents()
                ret = SaveLoad.SaveBackupDataFile(SaveFileName(Count).ToString)
            End If
        End If
        If ret = 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns 0 on success, -1 when the save routine returns nonzero, and 1 when the user answered
    ''' No. Any other answer, all-yes included, goes on to save.
    ''' </summary>
    Private Function SettingFileSaveProcess2(ByVal Count As Integer) As Integer
        Dim ret As Integer = 0

        If checkRet <> CONFIRM_RETURN.ALLYES Then checkRet = CheckFile(SaveFileName(Count).ToString)
        If checkRet <> CONFIRM_RETURN.NO Then
            If checkSystem Then
                'システムファイルのセーブ
                ret = SaveLoad.SaveSystemDataFile(SaveFileName(Count).ToString)
            ElseIf checkScene Then
                'シーンデータのセーブ
                ret = FZ_PanDAForm.FZ_PanDAForm.SaveScene(SceneIndex, SaveFileName(Count).ToString)
            ElseIf checkSceneGroup Then
                'シーングループデータのセーブ
                ret = FZ_PanDAForm.FZ_PanDAForm.SaveSceneGroup(GetSceneGroupNo(), SaveFileName(Count).ToString)
            Else
                'バックアップデータのセーブ
                MessageDialog.Show(Me.GetText("SaveBKDCaution1") & vbCrLf & Me.GetText("LoadBKDCaution2"), Me.GetText("SaveProgressTitle"))
                System.Windows.Forms.Application.DoEvents()
                ret = SaveLoad.SaveBackupDataFile(SaveFileName(Count).ToString)
            End If
        Else
            ' 1 marks an item the user chose not to overwrite. It is kept apart from both success
            ' (0) and failure (-1).
            Return 1
        End If
        If ret = 0 Then
            Return 0
        Else
            Return -1
        End If
    End Function

    ''' <summary>
    ''' ロギングイメージファイルの保存
    ''' 
    ''' </summary>
    ''' <returns>戻り値-1エラー戻り値0は成功</returns>
    Friend Function SaveLoggingImageData() As Integer
        Dim ret As Integer = 0
        Dim imgCount As Integer

        ' The number of stored logging images. It drives both the "all" file list and the check
        ' for an empty log.
        imgCount = FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.LOGGING_FILE)

        LoggingImgNo = New ArrayList

        SaveFileName = New ArrayList

        '保存可能チェック
        Dim hasImages As Boolean = True
        ' The empty-log message is shown only after the folder check and list building below. An
        ' invalid destination is therefore reported first.
        If imgCount = 0 Then
            hasImages = False
        End If

        ' The destination folder must be non-empty and exist, or nothing is saved and -1 is
        ' returned.
        If CheckFolderPath(fldLogFolder.FolderName) = False Then
            Dim title As String = Me.GetText("SaveTitle")
            Dim msg2 As String = Me.GetText("SaveErrorAccess1") & vbCrLf & Me.GetText("SaveErrorAccess2")
            FZ_SharedClass.ShowMsg(title, msg2, ConfirmForm.BUTTON_TYPE.OK, False)
            ret = -1
            Return ret
        End If

        ' Each image i is saved as "LoggingImage" plus i padded to at least three digits plus the
        ' IFZ extension. Image 7 becomes "LoggingImage007"; image 1234 becomes "LoggingImage1234".
        If rdoLogAll.Checked = True Then
            For i As Integer = 0 To imgCount - 1
                LoggingImgNo.Add(i)
                SaveFileName.Add(fldLogFolder.FolderName & "\LoggingImage" & String.Format("{0:D3}", i) & FZ_SharedClass.GetFileExtension(FZ_SharedClass.FILE_EXT.IFZ))
            Next
        Else
            ' The combo position is used as the image number directly. CreateLoggingFileList puts
            ' image i at position i, so the two line up.
            LoggingImgNo.Add(cmbLogging.SelectedIndex)
            SaveFileName.Add(fldLogFolder.FolderName & "\LoggingImage" & String.Format("{0:D3}", cmbLogging.SelectedIndex) & FZ_SharedClass.GetFileExtension(FZ_SharedClass.FILE_EXT.IFZ))
        End If

        If hasImages = False Then
            Dim title As String = Me.GetText("SaveTitle")
            Dim msg As String = Me.GetText("SaveErrorAccess6")
            FZ_SharedClass.ShowMsg(title, msg, ConfirmForm.BUTTON_TYPE.OK, False)
            ret = -1
            Return ret
        End If

        Try
            ' Logging saves never delete anything. The shared flag is reset so an earlier File-tab
            ' run does not carry over.
            DeleteFlag = False

            'プログレスフォームのセット
            Dim prgs As New SaveProgressForm(AddressOf LoggingImgSaveProcess2, Nothing, SaveFileName.Count, 0)
            ' Both prompt states are reset, so the first existing file in this run always asks.
            checkRet = CType(0, CONFIRM_RETURN)
            blnSameProc = False

            'セーブ処理
            If prgs.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                ret = -1
            End If

            prgs.Dispose()

        Catch ex As Exception
            Dim title As String = Me.GetText("SaveTitle")
            Dim msg As String = Me.GetText("SaveErrorAccess4") & vbCrLf & Me.GetText("SaveErrorAccess5")
            FZ_SharedClass.ShowMsg(title, msg, ConfirmForm.BUTTON_TYPE.OK, False)
            ret = -1
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Shared between SaveFiles, SaveLoggingImageData and the file copy callbacks. When True, each
    ''' source file is removed after a successful copy.
    ''' </summary>
    Private Shared DeleteFlag As Boolean
    ''' <summary>
    ''' 保存ファイルリストにあるファイルがあるかどうか調べる
    ''' </summary>
    ''' <param name="FileNameList">ファイルリスト</param>
    ''' <returns>Boolean</returns>
    Private Function CheckFileExists(ByVal FileNameList As ArrayList) As Boolean
        ' An empty list counts as "not present". Otherwise it returns True only if every listed
        ' file exists; the first missing file stops the loop with False.
        If FileNameList.Count < 1 Then Return False

        For Each file As String In FileNameList
            Dim flag As FZ_SharedClass.IsExistFileFlag = FZ_FormBase.FZ_FormBase.IsExistFile(file)
            If flag = FZ_SharedClass.IsExistFileFlag.NOT_EXIST Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' ファイル保存処理
    ''' </summary>
    ''' <returns>戻り値-1エラー戻り値0は成功</returns>
    ''' <remarks></remarks>
    Friend Function SaveFiles() As Integer
        Dim foldr As String
        Dim extension As String
        Dim flg As Boolean
        Dim ret As Integer = 0
        ' 転送元確認済みファイルリストを作成
        TargetFileName = New ArrayList

        ' 保存確認済みファイルリストを作成 
        SaveFileName = New ArrayList

        flg = True

        '保存可能チェック
        If CheckFolderPath(fldFileFolder.FolderName) = False Then
            Dim title As String = Me.GetText("SaveTitle")
            Dim msg2 As String = Me.GetText("SaveErrorAccess1") & vbCrLf & Me.GetText("SaveErrorAccess2")
            FZ_SharedClass.ShowMsg(title, msg2, ConfirmForm.BUTTON_TYPE.OK, False)
            ret = -1
            Return ret
        End If

        'フォルダー指定の場合、ファイルリストにつめる
        If rdoFolder.Checked = True Then
            ' Maps the combo position to a FILE_EXT code by table lookup: position 0 gives 0,
            ' position 1 gives 9, position 2 gives 3, and so on to position 8, which gives 10. An
            ' index outside 0..8 would throw here.
            Dim GapCodeList() As Integer = {0, 9, 3, 4, 5, 6, 7, 8, 10}
            foldr = fldFile.FolderName
            ' The search pattern is "*" plus the extension text. If that text is ".abc",
            ' GetFileName strips "*." and searches "<folder>\*.abc". A "|"-separated result
            ' becomes several searches.
            extension = "*" & FZ_SharedClass.GetFileExtension(CType(GapCodeList(cmbFileExt.SelectedIndex), FZ_SharedClass.FILE_EXT))
            ' An empty search result is caught by the CheckFileExists test below, which treats an
            ' empty list as failure.
            flg = GetFileName(TargetFileName, SaveFileName, foldr, fldFileFolder.FolderName, extension)
        Else
            'ファイル指定の場合はデータをそのまま入れる
            foldr = dlgFile.FileName
            ' Single-file mode adds at most one pair: the picked file and the same file name under
            ' the destination folder.
            flg = GetFileName(TargetFileName, SaveFileName, foldr, fldFileFolder.FolderName)
        End If

        ' No sources, or any listed source missing, stops the save with the SaveErrorAccess6
        ' message.
        If CheckFileExists(TargetFileName) = False Then
            Dim title As String = Me.GetText("SaveTitle")
            Dim msg As String = Me.GetText("SaveErrorAccess6")
            FZ_SharedClass.ShowMsg(title, msg, ConfirmForm.BUTTON_TYPE.OK, False)
            ret = -1
            Return ret
        End If

        ' All pairs share one source folder and one destination folder, so checking the first pair
        ' covers them all. Equal folders are refused because each copy would target its own
        ' source. The comparison is an exact string match.
        Dim TargetPath As String = System.IO.Path.GetDirectoryName(CStr(TargetFileName(0)))
        Dim SavePath As String = System.IO.Path.GetDirectoryName(CStr(SaveFileName(0)))
        If TargetPath = SavePath Then
            Dim title As String = Me.GetText("SaveTitle")
            Dim msg As String = Me.GetText("SaveErrorAccess7")
            FZ_SharedClass.ShowMsg(title, msg, ConfirmForm.BUTTON_TYPE.OK, False)
            ret = -1
            Return ret
        End If

        Try
            ' The delete checkbox turns the copy into a move. The shared flag is read by
            ' FileSaveProcess2 for each item.
            DeleteFlag = chkDelete.Checked
            'プログレスフォームのセット
            Dim prgs As New SaveProgressForm(AddressOf FileSaveProcess2, Nothing, SaveFileName.Count, 0)
            checkRet = CType(0, CONFIRM_RETURN)
            blnSameProc = False
            'セーブ処理
            If prgs.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                ret = -1
            End If

            prgs.Dispose()

        Catch ex As Exception
            Dim title As String = Me.GetText("SaveTitle")
            Dim msg As String = Me.GetText("SaveErrorAccess4") & vbCrLf & Me.GetText("SaveErrorAccess5")
            FZ_SharedClass.ShowMsg(title, msg, ConfirmForm.BUTTON_TYPE.OK, False)
            ret = -1
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' This Boolean variant returns False only when SaveImage reports nonzero. A No answer skips
    ''' the image and still returns True.
    ''' </summary>
    Private Function LoggingImgSaveProcess(ByVal Count As Integer) As Boolean
        If checkRet <> CONFIRM_RETURN.ALLYES Then checkRet = CheckFile(SaveFileName(Count).ToString)
        If checkRet <> CONFIRM_RETURN.NO Then
            Dim res As Integer = FZ_PanDAForm.FZ_PanDAForm.SaveImage(CInt(LoggingImgNo(Count)), SaveFileName(Count).ToString)
            If res <> 0 Then
                Return False
            End If
        End If
        Return True
    End Function

    Private Function LoggingImgSaveProcess2(ByVal Count As Integer) As Integer
        ' The user is prompted unless a Cancel was already given or blnSameProc is True.
        ' blnSameProc is passed to MessageDialog.Show in CheckFile; once it is True, the previous
        ' answer in checkRet is reused for every later file.
        If checkRet <> CONFIRM_RETURN.CANCEL AndAlso blnSameProc = False Then
            checkRet = CheckFile(SaveFileName(Count).ToString, SaveFileName.Count)
        End If

        ' YES saves the image, and a nonzero SaveImage result gives -1. CANCEL returns 1 and,
        ' since checkRet keeps it, every later index returns 1 too. Any other answer returns 0
        ' without saving.
        Select Case checkRet
            Case FileSaveForm.CONFIRM_RETURN.YES
                Dim res As Integer = FZ_PanDAForm.FZ_PanDAForm.SaveImage(CInt(LoggingImgNo(Count)), SaveFileName(Count).ToString)
                If res <> 0 Then
                    Return -1
                End If
            Case FileSaveForm.CONFIRM_RETURN.CANCEL
                Return 1
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Same flow as LoggingImgSaveProcess but copies source to destination, then removes the source
    ''' when DeleteFlag is set. Here an exception from RemoveFile is not caught.
    ''' </summary>
    Private Function FileSaveProcess(ByVal Count As Integer) As Boolean
        If checkRet <> CONFIRM_RETURN.ALLYES Then checkRet = CheckFile(SaveFileName(Count).ToString)
        If checkRet <> CONFIRM_RETURN.NO Then
            Dim res As Integer = FZ_PanDAForm.FZ_PanDAForm.CopyImageFile(TargetFileName(Count).ToString, SaveFileName(Count).ToString)
            If res <> 0 Then
                Return False
            Else
                If DeleteFlag = True Then
                    FZ_FormBase.FZ_FormBase.RemoveFile(TargetFileName(Count).ToString)
                End If
            End If
        End If
        Return True
    End Function

    Private Function FileSaveProcess2(ByVal Count As Integer) As Integer
        If checkRet <> CONFIRM_RETURN.CANCEL AndAlso blnSameProc = False Then
            ' Uses the three-argument CheckFile, so the overwrite prompt shows both the
            ' destination and source file details.
            checkRet = CheckFile(SaveFileName(Count).ToString, TargetFileName(Count).ToString, SaveFileName.Count)
        End If

        Select Case checkRet
            Case FileSaveForm.CONFIRM_RETURN.YES
                Dim res As Integer = FZ_PanDAForm.FZ_PanDAForm.CopyImageFile(TargetFileName(Count).ToString, SaveFileName(Count).ToString)
                If res <> 0 Then
                    Return -1
                Else
                    ' The source is deleted only after a copy that returned 0, so a failed copy
                    ' never loses the original.
                    If DeleteFlag = True Then
                        Try
                            ' An UnauthorizedAccessException during delete is swallowed. The item
                            ' still returns 0 and the copy stands with the source left in place.
                            FZ_FormBase.FZ_FormBase.RemoveFile(TargetFileName(Count).ToString)
                        Catch ex As System.UnauthorizedAccessException
                        End Try
                    End If
                End If
            Case FileSaveForm.CONFIRM_RETURN.CANCEL
                Return 1
        End Select

        Return 0
    End Function


#End Region

#Region "フォルダーパスリプレース"
    ''' <summary>
    ''' フォルダーパスが有効かどうか
    ''' </summary>
    ''' <param name="folderPath">folderのパス名</param>
    ''' <returns>フォルダーが存在する場合、真</returns>
    ''' <remarks></remarks>
    Friend Function CheckFolderPath(ByVal folderPath As String) As Boolean
        ' The parameter hides the folderPath field, so this check never touches the form's
        ' remembered folder.
        Dim ret As Boolean = True
        Dim flag As FZ_SharedClass.IsExistDirectoryFlag

        ' An empty path is rejected without calling the directory check. A flag value of 0 from
        ' IsExistDirectory is also treated as "does not exist".
        If folderPath = "" Then Return False
        flag = FZ_FormBase.FZ_FormBase.IsExistDirectory(folderPath)
        If flag = 0 Then Return False

        Return ret
    End Function
#End Region

#Region "ファイルのセーブ可否チェック"
    ''' <summary>
    ''' ファイルの保存の可否チェック（確認あり）
    ''' </summary>
    ''' <param name="fileName">ファイル名</param>
    ''' <returns>決定したYES/NO/Cancel</returns>
    Friend Function CheckFile(ByVal fileName As String) As CONFIRM_RETURN
        Dim flag As FZ_SharedClass.IsExistFileFlag
        ' Any nonzero existence flag counts as present and triggers the prompt. A missing file
        ' returns YES without asking.
        flag = FZ_FormBase.FZ_FormBase.IsExistFile(fileName)
        If flag <> 0 Then
            Dim msg As String = Me.GetText("SaveOverwriteTitle")
            Dim strMsg As String = "" & """" & fileName & """" & Me.GetText("SaveOverwriteConfirm1") & vbCrLf & Me.GetText("SaveOverwriteConfirm2")
            Dim ret As DialogResult = FZ_SharedClass.ShowMsg(msg, strMsg, ConfirmForm.BUTTON_TYPE.YES_NO_ALL, False)
            ' The cast works because each CONFIRM_RETURN member carries the matching DialogResult
            ' value. An all-yes answer only becomes ALLYES if the dialog returns
            ' DialogResult.Ignore.
            Return CType(ret, CONFIRM_RETURN)
        Else
            Return CONFIRM_RETURN.YES
        End If
    End Function

    ''' <summary>複数ファイル上書き処理</summary>
    ''' <param name="SavefileName">上書きされるファイル名</param>
    ''' <param name="FileCount">保存ファイル数</param>
    Friend Function CheckFile(ByVal SavefileName As String, ByVal FileCount As Integer) As CONFIRM_RETURN
        Dim flag As FZ_SharedClass.IsExistFileFlag
        flag = FZ_FormBase.FZ_FormBase.IsExistFile(SavefileName)
        If flag <> 0 Then
            '上書き処理
            Dim Savetarget As String = ""
            Dim SavefileLength As Integer = 0
            Dim Savedate As String = ""
            ' GetFileInfo fills the three ByRef locals. The prompt then shows the file name, its
            ' size in KB and its date.
            SaveLoad.GetFileInfo(SavefileName, Savetarget, SavefileLength, Savedate)
            Dim strMsg As String = String.Format("{0} '{1}' {2}" & vbCrLf & "{3}" & vbCrLf & vbCrLf & "{4}" & vbCrLf & "{5}KB {6}" & vbCrLf & vbCrLf, _
                                                 Me.GetText("SaveOVERWRITEHEADER"), Savetarget, Me.GetText("SaveEXIST"), Me.GetText("SaveOVERWRITE"), _
                                                 Me.GetText("SaveTOFILE"), SavefileLength, Savedate)

            Dim ret As DialogResult
            ' A single-file run gets a plain Yes/No/Cancel box. Multi-file runs pass blnSameProc
            ' so the answer can be applied to the remaining files.
            If FileCount = 1 Then
                ret = MessageDialog.Show(strMsg, Me.GetText("SaveOverwriteTitle"), MessageBoxButtons.YesNoCancel)
            Else
                ret = MessageDialog.Show(strMsg, Me.GetText("SaveOverwriteTitle"), MessageBoxButtons.YesNoCancel, blnSameProc)
            End If

            Return CType(ret, CONFIRM_RETURN)

        Else
            Return CONFIRM_RETURN.YES
        End If
    End Function

    ''' <summary>複数ファイル上書き処理</summary>
    ''' <param name="SavefileName">コピー先</param>
    ''' <param name="TargetfileName">コピー元</param>
    ''' <returns>戻り値</returns>
    Friend Function CheckFile(ByVal SavefileName As String, ByVal TargetfileName As String, ByVal FileCount As Integer) As CONFIRM_RETURN
        Dim flag As FZ_SharedClass.IsExistFileFlag = FZ_FormBase.FZ_FormBase.IsExistFile(SavefileName)
        If flag <> 0 Then
            '上書き処理
            Dim Savetarget As String = ""
            Dim SavefileLength As Integer = 0
            Dim Savedate As String = ""
            Dim Datatarget As String = ""
            Dim DatafileLength As Integer = 0
            Dim Datadate As String = ""
            ' Details are read for both the source and the destination. The header line names the
            ' source, the "to" block shows the existing destination, and the "from" block shows
            ' the source.
            SaveLoad.GetFileInfo(TargetfileName, Datatarget, DatafileLength, Datadate)
            SaveLoad.GetFileInfo(SavefileName, Savetarget, SavefileLength, Savedate)

            Dim strMsg As String = String.Format("{0} '{1}' {2}" & vbCrLf & "{3}" & vbCrLf & vbCrLf & "{4}" & vbCrLf & "{5}KB {6}" & vbCrLf & vbCrLf & "{7}" & vbCrLf & "{8}KB {9}" & vbCrLf & vbCrLf, _
                                                 Me.GetText("SaveOVERWRITEHEADER"), Datatarget, Me.GetText("SaveEXIST"), Me.GetText("SaveOVERWRITE"), _
                                                 Me.GetText("SaveTOFILE"), SavefileLength, Savedate, Me.GetText("SaveFROMFILE"), DatafileLength, Datadate)
            Dim ret As DialogResult
            ' As in the two-argument overload, only runs with more than one file pass blnSameProc
            ' to the dialog.
            If FileCount = 1 Then
                ret = MessageDialog.Show(strMsg, Me.GetText("SaveOverwriteTitle"), MessageBoxButtons.YesNoCancel)
            Else
                ret = MessageDialog.Show(strMsg, Me.GetText("SaveOverwriteTitle"), MessageBoxButtons.YesNoCancel, blnSameProc)
            End If
            Return CType(ret, CONFIRM_RETURN)
        End If
        Return CONFIRM_RETURN.YES
    End Function
#End Region

#Region "ファイル検索"
    ''' <summary>
    ''' 検索
    ''' </summary>
    ''' <param name="targetList">ファイル名を蓄積するArrayList</param>
    ''' <param name="saveList">ファイル名を蓄積するArrayList</param>
    ''' <param name="targetFolderPath">検索する元のフォルダー名</param>
    ''' <param name="saveFolderPath">保存先のフォルダー名</param>
    ''' <param name="Extension">検索する拡張子（|区切り）</param>
    ''' <returns>ファイルが見つかった場合、真</returns>
    ''' <remarks></remarks>
    Friend Function GetFileName(ByRef targetList As ArrayList, ByRef saveList As ArrayList, ByVal targetFolderPath _
                                         As String, ByVal saveFolderPath As String, ByVal Extension As String) As Boolean

        Dim ExtensionList() As String
        Dim ret As Boolean
        Dim files() As String

        Try
            ret = False
            ' Splitting on "|" allows several extensions in one call. Each one runs its own search
            ' and adds to the same lists.
            ExtensionList = Extension.Split("|".ToCharArray())


            For Each ext As String In ExtensionList

                files = Nothing
                ' GetFileList fills files through its third argument. Reset to Nothing first, an
                ' unfilled result makes files.Length throw, and the Catch turns that into False.
                FZ_FormBase.FZ_FormBase.GetFileList(targetFolderPath & "\*." & ext.Replace("*.", ""), 1, files)

                '指定した拡張子をStringリストにAddしていく
                For i As Integer = 0 To files.Length - 1
                    ' Only the text before the first backslash of each returned entry is kept as
                    ' the file name.
                    Dim file As String = files(i).Split("\"c)(0)
                    ' Pairs stay index-aligned: entry i of targetList and entry i of saveList are
                    ' the source and destination of the same file. The copy callbacks depend on
                    ' this.
                    targetList.Add(targetFolderPath & "\" & file)
                    saveList.Add(saveFolderPath & "\" & file)
                    ret = True
                Next
            Next

            Return ret

        Catch ex As Exception
            ' Any exception returns False. Pairs added before the failure stay in both lists.
            Return False

        End Try

    End Function

    ''' <summary>
    ''' 検索
    ''' </summary>
    ''' <param name="targetList">ファイル名を蓄積するArrayList</param>
    ''' <param name="saveList">ファイル名を蓄積するArrayList</param>
    ''' <param name="targetFilePath">元のファイル名</param>
    ''' <param name="saveFolderPath">保存先のフォルダー名</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function GetFileName(ByRef targetList As ArrayList, ByRef saveList As ArrayList, ByVal targetFilePath _
                                         As String, ByVal saveFolderPath As String) As Boolean

        Dim file As String

        Try
            ' Path.GetFileName returns an empty string for an empty path or one ending in a
            ' separator. In that case no pair is added and the result is False.
            file = System.IO.Path.GetFileName(targetFilePath)

            If file <> "" Then
                Dim saveFile As String = saveFolderPath & "\" & file
                targetList.Add(targetFilePath)
                saveList.Add(saveFile)
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False

        End Try

    End Function
#End Region

#Region "ロギングイメージのコンボボックスを作成"
    Friend Sub CreateLoggingFileList()
        Dim count As Integer
        'ロギングイメージファイルの個数を確認し、個数（count）ぶんコンボボックスのアイテムを作成
        cmbLogging.Items.Clear()
        ' Builds one combo item per stored image. With count 3 the items are LoggingList1, then
        ' LoggingList2 & "1" & LoggingList3, then LoggingList2 & "2" & LoggingList3. Position i
        ' stands for image i.
        count = FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.LOGGING_FILE)
        If count > 0 Then
            For i As Integer = 0 To count - 1
                If i = 0 Then
                    cmbLogging.Items.Add(Me.GetText("LoggingList1"))
                Else
                    cmbLogging.Items.Add(String.Format("{0}{1}{2}", Me.GetText("LoggingList2"), i, Me.GetText("LoggingList3")))
                End If
            Next
        Else
            ' With no images, a single placeholder is added. This keeps the list non-empty, so
            ' selecting position 0 below never throws.
            cmbLogging.Items.Add(Me.GetText("LoggingList0"))
        End If

        cmbLogging.SelectedIndex = 0
    End Sub
#End Region
End Class
