' Lists the .Log files in a fixed log folder, newest first, and shows the selected file's text in
' a detail box. On load, the text data named after the assembly is opened, then LoadSetting sets
' every caption through GetText and fills the list. Closing the form closes that text data again.
' Menu commands ask SetSystemData for a log output, copy all logs to a folder the user picks,
' delete all logs, or refresh. Getting, clearing and refreshing rebuild the list and redisplay the
' selection, while exporting leaves the list as it is. Messages come from GetText keys, with each
' ';' turned into a line break.
Imports System.ComponentModel
Imports System.IO
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_CustomControl

''' <summary>
''' エラーログ一覧画面
''' </summary>
''' <remarks></remarks>
Public Class ErrorLogForm

    ''' <summary>
    ''' Listing, reading, exporting and clearing all work on this one folder, and ExportLogFiles
    ''' refuses a target equal to this string.
    ''' </summary>
    Private Const LOG_FOLDER As String = "D:\ErrorLog"

#Region "イベント処理"
#Region "コンストラクタ"
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub
#End Region

#Region "画面基本機能 読込"
    ''' <summary>
    ''' 設定読込
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadSetting()
        ' Exceptions from either step are swallowed so the form still opens; an exception while
        ' setting captions also skips filling the list.
        Try
            ' メニュー名設定
            SetupMenuLabel()

            ' ログファイルを更新する
            RefreshLoggingFileList()
        Catch ex As Exception
            ' エラー時は無視
        End Try
    End Sub

    ''' <summary>
    ''' 初期処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ErrorLogForm_Load(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
            Handles MyBase.Load
        Dim _textDataName As String

        'テキストデータを読み込む
        _textDataName = My.Application.Info.AssemblyName
        ' The text data is opened before LoadSetting, which reads every caption with GetText, and
        ' is closed again in Form_FormClosed.
        Me.OpenTextData(_textDataName)

        ' 設定の読込を行う
        LoadSetting()
    End Sub
#End Region

#Region "画面基本機能 画面終了"
    Private Sub Form_FormClosed(ByVal sender As System.Object, _
                                ByVal e As System.Windows.Forms.FormClosedEventArgs) _
            Handles MyBase.FormClosed
        ' テキストデータをクローズする
        Me.CloseTextData()
    End Sub
#End Region
#End Region

#Region "メニュー処理"
    Private Sub menuPopup_Opening(ByVal sender As Object, _
                                  ByVal e As System.ComponentModel.CancelEventArgs) _
            Handles menuPopup.Opening
        ' The popup and the File menu share the same item objects; adding them here takes them
        ' from the File menu, so each opening has to add them back.
        menuPopup.Items.AddRange(New ToolStripItem() _
                                     {menuGetLog, menuExportLog, menuClearLog, _
                                      ToolStripSeparator1, menuRefreshList})
        ' menuDummy is hidden only while the popup is open; menuPopup_Closing shows it again.
        menuDummy.Visible = False
    End Sub

    Private Sub menuPopup_Closing(ByVal sender As Object, _
                                  ByVal e As ToolStripDropDownClosingEventArgs) _
            Handles menuPopup.Closing
        menuDummy.Visible = True
    End Sub

    Private Sub menuFile_DropDownOpening(ByVal sender As Object, _
                                         ByVal e As System.EventArgs) _
            Handles menuFile.DropDownOpening
        ' Takes the shared items back from the popup so the File menu shows them when it drops
        ' down.
        menuFile.DropDownItems.AddRange(New ToolStripItem() _
                                     {menuGetLog, menuExportLog, menuClearLog, _
                                      ToolStripSeparator1, menuRefreshList})
    End Sub

    ' ログ情報保存
    Private Sub menuExportLog_Click(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
            Handles menuExportLog.Click
        ' フォルダ選択ダイアログ
        Using _folderExplorer As New FolderExplorer
            ' The dialog offers the local PC, USB memory and the RAMDisk folder, rooted at the
            ' data path, and has no minimize, maximize or close buttons.
            _folderExplorer.IsLocalPC = True
            _folderExplorer.IsUSBMemory = True
            _folderExplorer.ExSupportFolder = New String() {"RAMDisk"}
            _folderExplorer.RootFolder = GetFzPath(FzPathKind.Data)
            _folderExplorer.ShowInTaskbar = False
            _folderExplorer.MinimizeBox = False
            _folderExplorer.MaximizeBox = False
            _folderExplorer.ControlBox = False
            ' The data path is joined to "RAMDisk\" directly, so it must already end with a
            ' separator for this to form a valid path.
            _folderExplorer.SelectedFolder = GetFzPath(FzPathKind.Data) & "RAMDisk\"
            ' Only an OK result exports; ExportLogFiles shows its own error messages, so its
            ' return value is not used here.
            If _folderExplorer.ShowDialog(Me) = DialogResult.OK Then
                ' ログファイルの退避を行う
                ExportLogFiles(_folderExplorer.SelectedFolder)
            End If
        End Using
    End Sub

    ' ログ情報クリア
    Private Sub menuClearLog_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
            Handles menuClearLog.Click
        Dim _continue As DialogResult

        ' Aaa;Bbbb;CcCc = "Aaa" & vbCrLf & "Bbb" & vbCrLf & "Ccc"
        _continue = MessageDialog.Show(Me.GetText("Msg_ClearLog").Replace(";", vbCrLf), _
                                       Me.GetText("Title"), MessageBoxButtons.OKCancel)
        ' Any result but OK, including closing the dialog, leaves the files untouched.
        If _continue <> DialogResult.OK Then
            Return
        End If

        ' ログファイルの削除を行い、一覧の再表示を行う
        ClearLogFiles()
        ' Rebuilding the list selects the newest remaining file, and DisplayLogInfo then shows it
        ' or clears the detail box when none is left.
        RefreshLoggingFileList()
        DisplayLogInfo()
    End Sub

    Private Sub menuGetLog_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
            Handles menuGetLog.Click
        Dim _retCode As Integer = 0

        Try
            ' A nonzero return or any exception (mapped to -1) counts as failure, and on failure
            ' the list is not refreshed.
            _retCode = SetSystemData("ErrorLog", "output", 1)
        Catch ex As Exception
            _retCode = -1
        End Try

        If _retCode <> 0 Then
            ' Aaa;Bbbb;CcCc = "Aaa" & vbCrLf & "Bbb" & vbCrLf & "Ccc"
            Dim _msg As String

            _msg = Me.GetText("Msg_FailedToSaveFile").Replace(";", vbCrLf)
            MessageDialog.Show(_msg, Me.GetText("Title"))
            Return
        End If

        ' ろぐふぁいるの再表示を行う
        RefreshLoggingFileList()
        DisplayLogInfo()
    End Sub

    ' 最新の情報に更新
    Private Sub menuRefreshList_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) _
            Handles menuRefreshList.Click
        ' ろぐふぁいるの再表示を行う
        RefreshLoggingFileList()
        ' Rereads the folder so files written or removed by other code since the last listing
        ' appear.
        DisplayLogInfo()
    End Sub
#End Region

#Region "情報表示"
    ''' <summary>
    ''' Log一覧の行が選択された場合の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub listLog_SelectedIndexChanged(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) _
            Handles listLog.SelectedIndexChanged
        DisplayLogInfo()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
            Handles btnClose.Click
        ' ログの一覧を閉じる
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the list and adds one row per .Log entry; each row shows the name without extension
    ''' and keeps the full path in Tag, which DisplayLogInfo reads.
    ''' </summary>
    Friend Sub RefreshLoggingFileList()
        Dim _files As String()
        Dim name As String
        Dim _disp As String
        Dim newInfo As ListViewItem

        listLog.Items.Clear()
        _files = Nothing
        ' _files is filled through the argument by GetFileList; it is reset to Nothing first so
        ' only that call supplies it.
        GetFileList(IO.Path.Combine(LOG_FOLDER, "*.Log"), 1, _files)
        For Each name In _files
            _disp = GetFileName(name, True)
            newInfo = New ListViewItem(_disp)
            ' Only the text before the first backslash of an entry is taken as the file name, for
            ' both the caption and the Tag path.
            newInfo.Tag = IO.Path.Combine(LOG_FOLDER, GetFileName(name, False))
            ' 昇順に積まれて降順で読み出すので、ここで先頭へ挿入を行う
            listLog.Items.Insert(0, newInfo)
        Next

        If listLog.Items.Count > 0 Then
            ' Selecting the top row raises SelectedIndexChanged, which loads that file's text into
            ' the detail box.
            listLog.Items(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' ファイル情報から、ファイル名を取得する
    ''' </summary>
    ''' <param name="_fileInfo">ファイル情報文字列</param>
    ''' <param name="withoutExtension">True:拡張子を含まない,False:拡張子を含む</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetFileName(ByVal _fileInfo As String, _
                                 Optional ByVal withoutExtension As Boolean = False) As String
        Dim _fields As String()
        Dim _file As String

        ' The input is expected to start with the bare file name, and everything from the first
        ' backslash on is dropped; e.g. "err1.Log\x" gives "err1.Log", or "err1" when
        ' withoutExtension is True.
        _fields = _fileInfo.Split("\"c)
        _file = _fields(0)

        Return If(withoutExtension, Path.GetFileNameWithoutExtension(_file), _file)
    End Function

    Private Sub DisplayLogInfo()
        Dim _selItem As ListViewItem

        ' Only the first selected row is shown; with nothing selected the detail box is emptied.
        If listLog.SelectedItems.Count > 0 Then
            _selItem = listLog.SelectedItems(0)
            txtLogDetail.Text = ReadLogFile(CStr(_selItem.Tag))
        Else
            txtLogDetail.Clear()
        End If
    End Sub

    Private Function ReadLogFile(ByVal fileName As String) As String
        Dim _readFileName As String = fileName
        Dim _retCode As Integer = 0
        Dim _logText As String = ""

        ' In remote operation the file is first fetched with GetFile into a new temporary file and
        ' read from there; otherwise the log path is read directly.
        If IsRemoteOperation() = 1 Then
            ' 遠隔操作の場合
            _readFileName = IO.Path.GetTempFileName()
            _retCode = GetFile(fileName, _readFileName)
        End If
        Try
            ' The existence check uses the log path itself. A missing file or any read exception
            ' shows Msg_FileNotFound and leaves the result empty.
            If IsExistFile(fileName) <> 0 Then
                _logText = File.ReadAllText(_readFileName)
            Else
                Dim _msg As String

                _msg = Me.GetText("Msg_FileNotFound").Replace(";", vbCrLf)
                MessageDialog.Show(_msg, Me.GetText("Title"))
            End If
        Catch
            ' エラー時は、ファイルがないものと判断し空文字を返す
            Dim _msg As String

            _msg = Me.GetText("Msg_FileNotFound").Replace(";", vbCrLf)
            MessageDialog.Show(_msg, Me.GetText("Title"))
        End Try

        ' The temporary copy made for remote operation is deleted after reading, whether or not
        ' the read succeeded.
        If IsRemoteOperation() = 1 AndAlso File.Exists(_readFileName) Then
            File.Delete(_readFileName)
        End If
        Return _logText
    End Function
#End Region

#Region "ログ操作"
    ''' <summary>
    ''' Returns 0 on success. It returns -1, after showing a message, when the target folder does
    ''' not exist, equals LOG_FOLDER, or copying throws.
    ''' </summary>
    Friend Function ExportLogFiles(ByVal toFolderPath As String) As Integer
        Dim _existsOkSrc As Boolean  ' 元ファイルが存在する？
        Dim _retCode As Integer = 0

        ' フォルダの指定チェック
        _existsOkSrc = True
        If Not CheckFolderPath(toFolderPath) Then
            ' Aaa;Bbbb;CcCc = "Aaa" & vbCrLf & "Bbb" & vbCrLf & "Ccc"
            Dim _msg As String

            _msg = Me.GetText("Msg_FolderNotFound").Replace(";", vbCrLf)
            MessageDialog.Show(_msg, Me.GetText("Title"))
            Return -1
        End If
        ' This is a plain string comparison against LOG_FOLDER.
        If LOG_FOLDER = toFolderPath Then
            ' Aaa;Bbbb;CcCc = "Aaa" & vbCrLf & "Bbb" & vbCrLf & "Ccc"
            Dim _msg As String

            _msg = Me.GetText("Msg_CannotSaveFilesToSameFolder").Replace(";", vbCrLf)
            MessageDialog.Show(_msg, Me.GetText("Title"))
            Return -1
        End If
        Try

            ' ExportLogDirectory throws at the first failed copy, so files copied before it stay
            ' in the target folder.
            ExportLogDirectory(LOG_FOLDER, toFolderPath)
        Catch ex As Exception
            ' エラー処理
            ' Aaa;Bbbb;CcCc = "Aaa" & vbCrLf & "Bbb" & vbCrLf & "Ccc"
            Dim _msg As String

            _msg = Me.GetText("Msg_FailedToSaveFile").Replace(";", vbCrLf)
            MessageDialog.Show(_msg, Me.GetText("Title"))
            _retCode = -1
        End Try

        Return _retCode
    End Function

    ''' <summary>
    ''' An empty path gives False; otherwise the result is True only when IsExistDirectory returns
    ''' nonzero.
    ''' </summary>
    Friend Function CheckFolderPath(ByVal folderPath As String) As Boolean
        Dim _result As Boolean = True

        If folderPath = "" Then
            Return False
        End If
        If (IsExistDirectory(folderPath) <> 0) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' True only when the list holds at least one name and IsExistFile returns nonzero for every
    ''' name; an empty list gives False.
    ''' </summary>
    Private Function CheckFileExists(ByVal FileNameList As ArrayList) As Boolean
        If FileNameList.Count < 1 Then
            Return False
        End If

        For Each _file As String In FileNameList
            If (IsExistFile(_file) = 0) Then
                Return False
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Creates the target folder, then copies each .log entry by its bare name from fromDir to
    ''' toDir. A nonzero CopyFile result raises an exception, which the Catch passes on unchanged to
    ''' ExportLogFiles.
    ''' </summary>
    Private Function ExportLogDirectory(ByVal fromDir As String, _
                                        ByVal toDir As String) As Integer
        Dim _fields As String()
        Dim _logFiles As String()
        Dim _logName As String
        Dim _logNameOnly As String
        Dim _result As Integer = -1

        Try
            _logFiles = Nothing
            CreateDirectory(toDir)
            GetFileList(IO.Path.Combine(fromDir, "*.log"), 1, _logFiles)
            For Each _logName In _logFiles
                _fields = _logName.Split("\".ToCharArray)
                _logNameOnly = _fields(0)
                If CopyFile(IO.Path.Combine(fromDir, _logNameOnly), _
                            IO.Path.Combine(toDir, _logNameOnly)) <> 0 Then
                    ' コピーエラー
                    Throw New Exception
                End If
            Next
        Catch
            Throw
        End Try

        Return _result
    End Function

    ''' <summary>
    ''' Removes each .log entry of the log folder by its bare name; RemoveFile's result is not
    ''' checked, so the caller's refresh shows whatever files remain.
    ''' </summary>
    Private Sub ClearLogFiles()
        Dim _logFiles As String()
        Dim _logName As String
        Dim _logNameOnly As String
        Dim _fields As String()

        _logFiles = Nothing
        GetFileList(IO.Path.Combine(LOG_FOLDER, "*.log"), 1, _logFiles)
        For Each _logName In _logFiles
            _fields = _logName.Split("\".ToCharArray)
            _logNameOnly = _fields(0)
            RemoveFile(IO.Path.Combine(LOG_FOLDER, _logNameOnly))
        Next
    End Sub
#End Region
    ' メニュー名設定
    Friend Sub SetupMenuLabel()
        ' Called from LoadSetting; colDateTime is the heading of the list's column.
        Me.Text = Me.GetText("Title")
        btnClose.Text = Me.GetText("Close")
        menuFile.Text = Me.GetText("File")
        menuExportLog.Text = Me.GetText("ExportLogInfo")
        menuClearLog.Text = Me.GetText("ClearLogInfo")
        menuGetLog.Text = Me.GetText("GetLogInfo")
        menuRefreshList.Text = Me.GetText("RefreshList")
        colDateTime.Text = Me.GetText("DateTime")
    End Sub
End Class
