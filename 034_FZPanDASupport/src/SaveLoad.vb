''' -----------------------------------------------------------------------------
''' <summary>
''' ファイル保存クラス
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class SaveLastLoggingImage

#Region "列挙体定義"
    ''' -----------------------------------------------------------------------------
    '''	<summary>保存処理の中で返す可能性のある値</summary>
    ''' -----------------------------------------------------------------------------
    Private Enum SAVE_RETURN
        ''' <summary>
        ''' FileSaveProcess2 returns these codes as a plain Integer, so -2, -1 and 0 share its
        ''' result with the literal 1 used for cancel.
        ''' </summary>
        READ_ONLY = -2      ' 読み込み専用
        FAILED = -1  '失敗
        SUCCEESS = 0 '成功
    End Enum

    ''' -----------------------------------------------------------------------------
    '''	<summary>保存設定のパス確認・ファイル存在確認の後の復帰値</summary>
    ''' -----------------------------------------------------------------------------
    Public Enum CONFIRM_RETURN
        ''' <summary>
        ''' The values equal DialogResult.Yes (6), No (7), Ignore (5) and Cancel (2), so a
        ''' DialogResult converted with CType lands on the matching member, as at 514 and 646.
        ''' </summary>
        YES = 6      'はい
        NO = 7       'いいえ
        ALLYES = 5   'すべてはい
        CANCEL = 2   'キャンセル
    End Enum

#End Region

#Region "メンバー変数"
    ''' <summary>保存先のパス</summary>
    Private Shared folderPath As String
    ''' <summary>保存先のパス、ファイル名</summary>
    Private Shared SaveFileName As String
    ''' <summary>保存設定のパス確認・ファイル存在確認の後の復帰値</summary>
    Private Shared checkRet As CONFIRM_RETURN

    Private Shared msgFolderNotExist As String
    ''' -----------------------------------------------------------------------------
    '''	<summary>メッセージタイトル</summary>
    ''' -----------------------------------------------------------------------------
    Private Shared msgTitle As String
    ''' <summary>
    ''' Used as the description half of the file filter, before the "|*" and the IFZ extension.
    ''' </summary>
    Private Shared msgSaveFZImg As String

    ''' <summary>
    ''' The overwrite prompt is the quoted file name followed by these two lines; CheckFile builds
    ''' it.
    ''' </summary>
    Private Shared msgSaveOverwriteTitle As String
    Private Shared msgSaveOverwriteConfirm1 As String
    Private Shared msgSaveOverwriteConfirm2 As String

    Private Shared msgSaveTitle As String
    Private Shared msgSaveErrorAccess1 As String
    Private Shared msgSaveErrorAccess2 As String
    Private Shared msgSaveErrorAccess4 As String
    Private Shared msgSaveErrorAccess5 As String
    Private Shared msgSaveErrorAccess8 As String
#End Region

#Region "Subルーチン"

    ''' -----------------------------------------------------------------------------
    '''	<summary>View数描画用ファイル保存</summary>
    ''' -----------------------------------------------------------------------------
    Public Shared Sub SaveImage()
        ' Passing Nothing leaves the file dialog without an owner window.
        SaveImage(Nothing)
    End Sub

    ''' -----------------------------------------------------------------------------
    '''	<summary>View数描画用ファイル保存</summary>
    ''' -----------------------------------------------------------------------------
    Public Shared Sub SaveImage(ByVal [form] As Form)
        Dim errorTitle As String
        Dim saveRet As SAVE_RETURN
        Dim errorMessage As String
        ' Any exception in the steps below, including the dialog, shows the same two-line save
        ' error used for FAILED.
        Try
            'メッセージテキスト設定
            SetupMenuLabel()

            ' ファイル選択子
            Dim explorer As New FZ_CustomControl.FileExplorer

            ' ファイル選択
            Using explorer
                ' 拡張子の設定
                explorer.Filter = msgSaveFZImg & "|*" & FZ_SharedClass.GetFileExtension(FZ_SharedClass.FILE_EXT.IFZ)
                ' An index of 0 selects the single filter entry given above.
                explorer.FilterIndex = 0

                ' ルートフォルダー設定 
                explorer.RootFolder = FZ_SharedClass.GetFolderPath(FZ_SharedClass.FOLDERNAME.Root)
                ' 初期フォルダー設定 
                explorer.SelectedFolder = FZ_SharedClass.GetFolderPath(FZ_SharedClass.FOLDERNAME.RAMDisk)
                ' アクセス許可フォルダー設定
                explorer.ExSupportFolder = New String() {"RAMDISK"}

                ' 保存時のデフォルトファイル名( 年月日_時分秒 ファイル名 )
                explorer.SelectedFile = Format(Now, "yyyy-MM-dd_HH-mm-ss-fff") & ".ifz"
                ' 開く
                explorer.ModeOpen = False

                ' 親ウィンドウの設定
                If (form IsNot Nothing) Then
                    ' The owner is set only when a form was passed, so the parameterless overload
                    ' skips this.
                    explorer.Owner = [form]
                End If

                ' ロードファイル選択
                checkRet = CType(explorer.ShowDialog(), CONFIRM_RETURN)
                '
                folderPath = explorer.SelectedFolder
                ' 保存ファイル名をセット
                SaveFileName = FZ_SharedClass.SetTerminateBackslash(explorer.SelectedFolder) & explorer.SelectedFile

                ' ファイル選択キャンセル
                If (checkRet = CONFIRM_RETURN.CANCEL) Then
                    ' Leaving inside the Using block still disposes the explorer; nothing is
                    ' saved.
                    Exit Sub
                End If

                ' An empty folder string or a folder that IsExistDirectory does not report as
                ' present shows the access error and skips the save.
                If (CheckFolderPath(folderPath) = False) Then
                    ' フォルダーのパスが存在しない場合
                    Dim title As String = msgSaveTitle
                    Dim content As String = msgSaveErrorAccess1 + vbCrLf + msgSaveErrorAccess2
                    FZ_SharedClass.ShowMsg(title, content, ConfirmForm.BUTTON_TYPE.OK, False)

                Else
                    ' 進捗用ダイアログの表示

                    Using progressForm As New SaveProgressForm(New SaveProgressForm.CallProcessInt(AddressOf FileSaveProcess2), Nothing, 1, 0)
                        ' The progress form runs FileSaveProcess2. If its dialog ends with Cancel,
                        ' no result message is shown.
                        If (progressForm.ShowDialog() = DialogResult.Cancel) Then
                            'キャンセル
                            Exit Sub
                        End If
                    End Using

                    ' READ_ONLY shows the single SaveErrorAccess8 line, and FAILED shows the
                    ' two-line access error. Any other value shows nothing.
                    If (saveRet = SAVE_RETURN.READ_ONLY) Then
                        'RAMDiskコピー
                        Dim title As String = msgSaveTitle
                        Dim content As String = msgSaveErrorAccess8
                        FZ_SharedClass.ShowMsg(title, content, ConfirmForm.BUTTON_TYPE.OK, False)

                    ElseIf (saveRet = SAVE_RETURN.FAILED) Then
                        '保存失敗
                        Dim title As String = msgSaveTitle
                        Dim content As String = msgSaveErrorAccess4 + vbCrLf + msgSaveErrorAccess5
                        FZ_SharedClass.ShowMsg(title, content, ConfirmForm.BUTTON_TYPE.OK, False)
                    End If

                End If
            End Using
        Catch ex As Exception
            ' The catch reuses the shared message fields, which are filled by SetupMenuLabel at
            ' the start of the Try.
            errorTitle = msgSaveTitle
            errorMessage = msgSaveErrorAccess4 + vbCrLf + msgSaveErrorAccess5
            FZ_SharedClass.ShowMsg(errorTitle, errorMessage, ConfirmForm.BUTTON_TYPE.OK, False)
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    '''	<summary>テキスト設定</summary>
    ''' -----------------------------------------------------------------------------
    Friend Shared Sub SetupMenuLabel()

        ' A temporary FZ_FormBase is created only to read the language text, and the Using block
        ' disposes it. The strings stay cached in the shared fields until the next SaveImage call
        ' reloads them.
        Using fform As New FZ_FormBase.FZ_FormBase()
            ' ファイルよりデータ ( 言語 ) を取得
            fform.OpenTextData("FZ-PanDASupport")

            ' msgTitle and msgSaveTitle both read the "SaveTitle" entry.
            msgTitle = fform.GetText("SaveTitle")
            msgSaveFZImg = fform.GetText("SaveFZImg")
            msgSaveOverwriteTitle = fform.GetText("SaveOverwriteTitle")
            msgSaveOverwriteConfirm1 = fform.GetText("SaveOverwriteConfirm1")
            msgSaveOverwriteConfirm2 = fform.GetText("SaveOverwriteConfirm2")
            msgSaveTitle = fform.GetText("SaveTitle")
            msgSaveErrorAccess1 = fform.GetText("SaveErrorAccess1")
            msgSaveErrorAccess2 = fform.GetText("SaveErrorAccess2")

            msgSaveErrorAccess4 = fform.GetText("SaveErrorAccess4")
            msgSaveErrorAccess5 = fform.GetText("SaveErrorAccess5")
            msgSaveErrorAccess8 = fform.GetText("SaveErrorAccess8")
        End Using

    End Sub
#End Region

#Region "Function"
    ''' -----------------------------------------------------------------------------
    '''	<summary>ファイル保存処理</summary>
    ''' -----------------------------------------------------------------------------
    Private Shared Function FileSaveProcess2() As Integer
        ' At this point checkRet holds the file dialog result, and SaveImage has already returned
        ' on CANCEL. It is replaced by the overwrite answer from CheckFile.
        If (checkRet <> CONFIRM_RETURN.CANCEL) Then
            checkRet = CheckFile(SaveFileName)
        End If

        ' For example, with a new file CheckFile gives YES, ImageLogging writes it, and the result
        ' is 0. With an existing file and a No answer, no case matches, nothing is written, and
        ' the final line returns 0.
        Select Case checkRet
            Case CONFIRM_RETURN.YES   'はい
                '上書き
                Dim bRet As Integer = FZ_FormBase.FZ_FormBase.ImageLogging(SaveFileName.ToString)
                ' Any nonzero result from ImageLogging is reported as FAILED (-1).
                If (bRet <> 0) Then
                    'エラーの場合戻り値-1
                    Return SAVE_RETURN.FAILED
                End If

            Case CONFIRM_RETURN.CANCEL  'キャンセル
                ' A literal 1 signals cancel; it matches no SAVE_RETURN member.
                Return 1
        End Select

        Return SAVE_RETURN.SUCCEESS
    End Function

    ''' -----------------------------------------------------------------------------
    '''	<summary>パスの存在チェック</summary>
    '''   <param name="folderPath">パス</param>
    '''   <returns>Boolean</returns>
    '''		<para>TRUEの場合、処理を続行</para>
    '''		<para>FALSEの場合、処理中止</para>
    ''' -----------------------------------------------------------------------------
    Friend Shared Function CheckFolderPath(ByVal folderPath As String) As Boolean
        Dim pathCheck As Boolean = True   'チェック戻り値

        ' An empty path is rejected before the directory check is made.
        If (folderPath = "") Then
            Return False
        Else
            ' IsExistDirectory reports presence as a nonzero value, and zero counts as missing.
            If (FZ_FormBase.FZ_FormBase.IsExistDirectory(folderPath) <> 0) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' -----------------------------------------------------------------------------
    '''	<summary>ファイルの存在チェック</summary>
    '''   <param name="fileName">パス付きファイル名</param>
    '''   <returns>CONFIRM_RETURN</returns>
    ''' -----------------------------------------------------------------------------
    Friend Shared Function CheckFile(ByVal fileName As String) As CONFIRM_RETURN

        ' A nonzero result from IsExistFile means the file exists, so the user is asked whether to
        ' overwrite it.
        If (FZ_FormBase.FZ_FormBase.IsExistFile(fileName) <> 0) Then
            Dim title As String = msgSaveOverwriteTitle
            Dim content As String = """" + fileName + """" + msgSaveOverwriteConfirm1 + vbCrLf + msgSaveOverwriteConfirm2
            Dim ret As DialogResult = FZ_SharedClass.ShowMsg(title, content, ConfirmForm.BUTTON_TYPE.YES_NO, False)
            ' The Yes/No dialog result maps directly through the shared numeric values: Yes (6)
            ' becomes YES and No (7) becomes NO.
            Return CType(ret, CONFIRM_RETURN)
        Else
            ' A file that does not exist yet is treated as YES, so it is written without a prompt.
            Return CONFIRM_RETURN.YES
        End If
    End Function
#End Region

End Class

''' -----------------------------------------------------------------------------
''' <summary>
''' SaveLoad Module
''' </summary>
''' -----------------------------------------------------------------------------
Public Module SaveLoad

    ''' <summary>
    ''' バックアップデータを保存
    ''' </summary>
    ''' <param name="str">ファイル名</param>
    ''' <returns>エラーコード</returns>
    ''' <remarks></remarks>
    Public Function SaveBackupDataFile(ByVal str As String) As Integer

        ' データを保存
        Return FZ_PanDAForm.FZ_PanDAForm.SaveBackupData(str)
    End Function

    ''' <summary>
    ''' バックアップデータをロード
    ''' </summary>
    ''' <param name="str">ファイル名</param>
    ''' <returns>エラーコード</returns>
    ''' <remarks></remarks>
    Public Function LoadBackupDataFile(ByVal str As String) As Integer

        ' データをロード
        Dim iRet As Integer = FZ_PanDAForm.FZ_PanDAForm.LoadBackupData(str)

        ' Only a zero return clears and reloads SystemDataManager, so its cached values match the
        ' loaded backup. On error the cache is left as it was and the code is passed back.
        If (iRet = 0) Then
            ' 一旦クリア
            SystemDataManager.Instance.Clear()
            ' データ読み込み
            SystemDataManager.Instance.Load()
        End If

        Return iRet
    End Function

    ''' <summary>
    ''' システムデータを保存する
    ''' </summary>
    ''' <param name="str">ファイル名</param>
    ''' <returns>エラーコード</returns>
    ''' <remarks></remarks>
    Public Function SaveSystemDataFile(ByVal str As String) As Integer

        ' データを保存
        Return FZ_PanDAForm.FZ_PanDAForm.SaveSystemData(str)
    End Function

    ''' <summary>
    ''' システムデータをロードする
    ''' </summary>
    ''' <param name="str">ファイル名</param>
    ''' <returns>エラーコード</returns>
    ''' <remarks></remarks>
    Public Function LoadSystemDataFile(ByVal str As String) As Integer

        ' データをロード
        Dim ilRet As Integer = FZ_PanDAForm.FZ_PanDAForm.LoadSystemData(str)

        ' As with the backup load, the cache is cleared and reloaded only on a zero result.
        If (ilRet = 0) Then
            ' 一旦クリア
            SystemDataManager.Instance.Clear()

            ' データ読み込み
            SystemDataManager.Instance.Load()
        End If

        Return ilRet
    End Function

    ''' <summary>
    ''' システムデータ及びシーングループデータを保存する
    ''' </summary>
    ''' <returns>エラーコード</returns>
    ''' <remarks></remarks>
    Public Function SaveSettingToFlash() As Integer

        ' The function stops at the first nonzero step. If system data fails, scene group data is
        ' not saved and that code is returned.
        Dim iRet As Integer = 0

        ' 起動基本設定データ
        Dim stSysData As New Startup_SystemData
        ' データの読み込み
        stSysData.Load()

        ' 初期化されていないフラッシュだった場合
        If (stSysData.StartupSceneCheck = 0) Then
            ' シーン項目[ 0 ]を初期起動シーン項目に設定する
            stSysData.InitialSceneNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()
            ' シーングループ項目[ 0 ]を初期起動シーングループ項目に設定する
            stSysData.initialSceneGroupNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo()

            ' データの保存
            stSysData.Save()
        End If

        ' システムデータを保存する
        iRet = FZ_PanDAForm.FZ_PanDAForm.SaveSystemData()

        ' A failed system data save returns its own code and skips the scene group save.
        If (iRet <> 0) Then Return iRet

        ' シーングループデータを保存する
        iRet = FZ_PanDAForm.FZ_PanDAForm.SaveSceneGroup()

        ' After a successful system data save, the result is whatever SaveSceneGroup returns.
        Return iRet
    End Function

    ''' <summary>
    ''' ファイル情報を取得する
    ''' </summary>
    ''' <param name="filename">ファイル名</param>
    ''' <param name="name">返り値名前</param>
    ''' <param name="size">返り値サイズ</param>
    ''' <param name="Time">返り値時間</param>
    ''' <returns>エラーコード</returns>
    ''' <remarks></remarks>
    Public Function GetFileInfo(ByVal filename As String, ByRef name As String, ByRef size As Integer, ByRef Time As String) As Integer
        Dim List() As String = Nothing
        Dim data() As String
        Dim tmp As String
        Dim iRet As Integer

        ' Any exception, such as List left as Nothing, fewer than three backslash-separated fields
        ' or a size that does not parse, clears all three outputs and returns -1.
        Try
            ' ファイル情報取得
            FZ_FormBase.FZ_FormBase.GetFileList(filename, 15, List)

            ' 結果を分割
            tmp = List(0)
            ' The first entry of List is split on backslashes into name, byte size and creation
            ' time, in that order.
            data = tmp.Split("\"c)

            ' ファイル名
            name = data(0)

            ' ファイルサイズ
            size = CInt(Math.Ceiling(Double.Parse(data(1)) / 1024))

            ' ファイル作成日時
            Time = data(2)

            ' 返り値に0を設定
            iRet = 0
        Catch ex As Exception
            ' 返り値にエラーコードを設定
            name = ""
            ' The size is bytes divided by 1024 and rounded up, so 1500 gives 2, 1024 gives 1 and
            ' 0 gives 0.
            size = 0
            Time = ""
            Return -1
        End Try

        ' 0 is returned only when all three fields were read.
        Return iRet
    End Function

End Module
