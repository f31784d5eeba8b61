' A settings panel lets the user pick a job, choose a folder on the PC, and then either download
' that job's logged images from the device over FTP or delete them. The pickup button sets the
' shared SelectedJobNo field. The save and delete buttons will not run until a job has been
' picked. Each long operation is handed to a ProgressForm together with a BackgroundWorker and a
' string-keyed argument dictionary. The worker's DoWork handler reads the same keys back and, for
' saving, reports a TransferResult.
#Region " Imports "
Imports System.ComponentModel
Imports System.Net
Imports System.Reflection
Imports FHV7AI_Common
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm
#End Region

Public Class LogImageTransfer

#Region " 定数の宣言 "

#End Region

#Region " enumの宣言 "
    ''' <summary> 画像転送の結果 </summary>
    Public Enum TransferResult
        ''' <summary> 成功 </summary>
        Sucess
        ''' <summary> 失敗 </summary>
        Failed
    End Enum
#End Region

#Region " メンバー変数の宣言 "
    ''' <summary> そのシリアル番号の選択Jobシリアル番号 </summary>
    Private SelectedJobNo As Integer = -1
#End Region

#Region " メソッドの宣言 "

#Region " イベントメソッド "

#Region " フォームイベント "
    ''' <summary>
    ''' All captions are looked up through one text handle opened under this assembly's name, and
    ''' then theme colours are applied.
    ''' </summary>
    Private Sub LogImageTransfer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Theme As ThemeBase = SystemTheme.Theme
        Dim hText As IntPtr = OpenTextData(Assembly.GetExecutingAssembly().GetName().Name, 0)

        Me.lblTransferImage.Text = GetText(hText, "LogImageTransfer_lblTransferImage")

        Me.lblPickUpItem.Text = GetText(hText, "LogImageTransfer_lblPickUpItem")
        Me.lblPickupTransfer.Text = GetText(hText, "LogImageTransfer_lblPickupTransfer")
        Me.btnPickup.Text = GetText(hText, "LogImageTransfer_btnPickup")

        Me.lblSaveDir.Text = GetText(hText, "LogImageTransfer_lblSaveDir")
        Me.lblPCDir.Text = GetText(hText, "LogImageTransfer_lblPCDir")

        Me.lblSaveExecute.Text = GetText(hText, "LogImageTransfer_lblSaveExecute")
        Me.lblSaveImage.Text = GetText(hText, "LogImageTransfer_lblSaveImage")
        Me.lblDeleteImage.Text = GetText(hText, "LogImageTransfer_lblDeleteImage")

        ' The save and delete buttons both use the shared "Execute" text key rather than keys of
        ' their own.
        Me.btnSave.Text = GetText(hText, "Execute")
        Me.btnDelete.Text = GetText(hText, "Execute")
        ' The handle is closed only after the last GetText call, so any caption lookup added later
        ' must go above this line.
        CloseTextData(hText)
        Me.BackColor = Theme.BackColor
        Me.btnPickup.BackColor = Theme.ButtonColor
        Me.btnSave.BackColor = Theme.ButtonColor
        Me.btnSaveFileDialog.BackColor = Theme.ButtonColor
        Me.flowPanel.BackColor = Theme.PanelColor
        flowPanel.BorderStyle = BorderStyle.None
    End Sub
#End Region

#Region " ボタンイベント "

    Private Sub btnSaveFileDialog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveFileDialog.Click
        Dim fbd As New System.Windows.Forms.FolderBrowserDialog
        fbd.Description = Me.lblPCDir.Text
        ' The starting folder is built from the current Windows user name under that user's
        ' Documents folder.
        fbd.SelectedPath = "C:\Users\" & Environment.UserName & "\Documents\OMRON FZ\USBDisk"

        ' 「新しいフォルダーを作成する」ボタンを表示する（初期設定はTrueになっているので省略可）
        fbd.ShowNewFolderButton = True

        ' 保存ダイアログ表示
        If (fbd.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' The chosen path is kept only in the text box, and btnSave_Click reads it back from
            ' there when saving.
            Me.txtBoxSaveDir.Text = fbd.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Jobピックアップボタンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnPickup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPickup.Click
        ' When the system reports -1 for emulation mode, an error is shown and nothing else
        ' happens. The same guard opens the save and delete handlers.
        If GetSystemInfo(SystemInfoKind.EmulationMode) = -1 Then
            MessageDialog.Show(False, False, False, True, False, "Error", "SIMError_Message",
                                       Me.SystemTheme, Me.TopLevelControl, Nothing)
            Exit Sub
        End If

        Dim hText As IntPtr = OpenTextData(Assembly.GetExecutingAssembly().GetName().Name, 0)
        'ダイアログを作成する
        Dim pickupJobDialog As New FHV7AI_Common.NDialog

        pickupJobDialog.btnOKVisible = True
        pickupJobDialog.btnAbortVisible = False
        pickupJobDialog.btnApplyVisible = False
        pickupJobDialog.btnCancelVisible = True
        pickupJobDialog.btnCloseVisible = False
        pickupJobDialog.Theme = MyBase.SystemTheme
        pickupJobDialog.Text = GetText(hText, "LogImageTransfer_SelectedKind_Title")
        pickupJobDialog.Size = New Size(880, 400)

        Dim pickupNumCtrl As New JobList
        pickupJobDialog.pnlMain.Controls.Add(pickupNumCtrl)
        pickupNumCtrl.Theme = MyBase.SystemTheme
        pickupNumCtrl.Location = New Point(40, 39)
        pickupNumCtrl.Size = New Size(740, 200)
        ' The job list is filled before the dialog is shown, so the user picks from current device
        ' data.
        pickupNumCtrl.UpdateJobInfo()

        CloseTextData(hText)
        'ダイアログを表示する
        If pickupJobDialog.ShowDialog(Me.TopLevelControl) = DialogResult.OK Then
            ' A negative number means nothing was chosen. OK with no selection leaves the earlier
            ' SelectedJobNo and label as they were.
            If pickupNumCtrl.SelectedJobNo >= 0 Then
                Me.SelectedJobNo = pickupNumCtrl.SelectedJobNo
                ' For job 3, the label reads "3.<title>(<program>) " followed by the size text
                ' from GetJobInfo.
                Me.lblPickUpItem_Info.Text = GetJobName(Me.SelectedJobNo) & " " & GetJobInfo(Me.SelectedJobNo)
            End If

        End If
        ' Disposed explicitly, because a form shown with ShowDialog is not disposed when it
        ' closes.
        pickupJobDialog.Dispose()
    End Sub
    ''' <summary>
    ''' そのシリアル番号のjob名
    ''' </summary>
    ''' <param name="jobNo">job番号</param>
    ''' <returns>job名</returns>
    ''' <remarks></remarks>
    Private Function GetJobName(ByVal jobNo As Integer) As String
        ' GetSceneGroupTitle must return at least two semicolon-separated fields: field 0 is the
        ' title and field 1 is passed to MultiLang.ProgramName. For example, "Line A;X" for job 2
        ' gives "2.Line A(" & ProgramName("X") & ") ".
        Dim jobName As String = ""
        Dim jobInfos() As String = GetSceneGroupTitle(jobNo).Split(";"c)
        jobName &= jobNo.ToString() & "."
        jobName &= jobInfos(0)
        jobName &= "(" & MultiLang.ProgramName(jobInfos(1)) & ") "
        Return jobName

    End Function
    ''' <summary>
    ''' そのjob番号のファイルサイズと作成時間
    ''' </summary>
    ''' <param name="jobNo">job番号</param>
    ''' <returns>取得結果</returns>
    ''' <remarks></remarks>
    Private Function GetJobInfo(ByVal jobNo As Integer) As String
        Dim resultStr As String = ""
        ' For job 2 this is the scene path followed by "SceneGroup2.scg".
        Dim jobFilePath As String = GetFzPath(FzPathKind.ScenePath) & "SceneGroup" & jobNo.ToString & ".scg"
        Dim fileNames() As String = {""}
        '画像フォルダパス
        Dim imagePath As String = GetFzPath(FzPathKind.ImagePath) & "IMAGES"
        'フォルダサイズ取得
        Dim imageFolderSize As Int64 = GetFolderFileSize(imagePath & "\" & jobNo.ToString())
        'シーングループファイル取得
        GetFileList(jobFilePath, 1, fileNames)

        ' Entries are backslash-separated. Field 1 is added to the image folder size as a byte
        ' count, and field 2 is placed in front of the size.
        If fileNames.Count > 0 Then
            'job配下のファイルとかも情報も取得
            Dim infos() As String = fileNames(0).Split("\"c)
            ' If field 1 is "1024" and the image folder holds 4096 bytes, size becomes
            ' "5120bytes".
            Dim size As String = (Convert.ToInt64(infos(1)) + imageFolderSize).ToString & "bytes"

            resultStr = infos(2) & " " & size
        End If
        Return resultStr
    End Function
    ''' <summary>
    ''' フォルダサイズを取る
    ''' </summary>
    ''' <param name="folderPath">フォルダのパス</param>
    ''' <returns>フォルダサイズ</returns>
    ''' <remarks></remarks>
    Public Function GetFolderFileSize(ByVal folderPath As String) As Int64
        '総容量
        Dim totleSize As Int64 = 0
        '現在のディレクトリのファイル（直下）を調べる
        Dim files(-1) As String
        If 0 <> GetFileList(folderPath & "\*.*", 5, files) Then
            Return 0
        End If
        For Each file As String In files
            'ファイルサイズ加算
            totleSize += Convert.ToInt64(file.Split("\"c)(1))
        Next

        '現在のディレクトリの直下のディレクトリを調べる
        Dim dirs(-1) As String
        If 0 <> GetFileList(folderPath & "\*.*", 10, dirs) Then
            Return totleSize
        End If
        For Each dir As String In dirs
            ' Field 0 of a directory entry is the subfolder name, so "sub\..." under "X" becomes
            ' "X\sub".
            Dim tmpPath As String = folderPath & "\" & dir.Split("\"c)(0)
            'フォルダの中身を調べる（再帰呼び出し）
            totleSize += GetFolderFileSize(tmpPath)
        Next
        Return totleSize
    End Function
    ''' <summary>
    ''' 保存ボタンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If GetSystemInfo(SystemInfoKind.EmulationMode) = -1 Then
            MessageDialog.Show(False, False, False, True, False, "Error", "SIMError_Message",
                                       Me.SystemTheme, Me.TopLevelControl, Nothing)
            Exit Sub
        End If
        ' The text handle is opened here because the progress message text is needed later.
        Dim hText As IntPtr = OpenTextData(Assembly.GetExecutingAssembly().GetName().Name, 0)

        'job選択チェック
        If Me.SelectedJobNo < 0 Then
            MessageDialog.Show(False, False, False, True, False, "Error", "LogImageTransfer_SelectedKind_Message",
                               Me.SystemTheme, Me.TopLevelControl, Nothing)
            Exit Sub
        End If

        '保存先チェック
        If Me.txtBoxSaveDir.Text = "" Then
            MessageDialog.Show(False, False, False, True, False, "Error", "LogImageTransfer_SaveDirectoryError_Message",
                               Me.SystemTheme, Me.TopLevelControl, Nothing)
            Exit Sub
        End If

        'ターゲットディレクトリ
        Dim targetDirectory As String = "SDDisk\LOGGING\" & Me.SelectedJobNo.ToString() & "\RUN"
        'パソコン保存ディレクトリ
        Dim saveDirectory As String = System.IO.Path.Combine(Me.txtBoxSaveDir.Text, Me.SelectedJobNo.ToString())

        '対象仮想メモリに保存ディレクトリがある場合
        If System.IO.Directory.Exists(saveDirectory) Then
            ' Any answer other than OK to the overwrite prompt cancels the whole save.
            If MessageDialog.Show(True, True, False, False, False, "Confirm", "LogImageTransfer_ConfirmOverWrite_Message",
                                       Me.SystemTheme, Me.TopLevelControl, Nothing) <> DialogResult.OK Then
                '上書きは、してはいけない
                Exit Sub
            End If
        End If

        '転送確認
        If MessageDialog.Show(True, True, False, False, False, "Confirm", "LogImageTransfer_ConfirmTransfer_Message",
                                       Me.SystemTheme, Me.TopLevelControl, Nothing) = DialogResult.OK Then

            ' These key names must match the ones BackgroundWorker_Save_DoWork reads back.
            Dim args As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
            args("ftpDirectory") = targetDirectory
            args("pcDirectory") = saveDirectory
            Dim result As TransferResult

            'ダウンロードする
            Using progress As ProgressForm = New ProgressForm(Me.BackgroundWorker_Save, args)
                progress.Tag = GetText(hText, "LogImageTransfer_SaveLogImageProgressMessage")
                ' An Abort result from the progress dialog forces Failed, overriding whatever the
                ' worker stored. WorkResult is then cast to TransferResult.
                If progress.ShowDialog(Me) = DialogResult.Abort Then progress.WorkResult = TransferResult.Failed
                result = CType(progress.WorkResult, TransferResult)
            End Using

            '結果によってメッセージ
            If TransferResult.Failed = result Then
                MessageDialog.Show(False, False, False, True, False, "Error", "LogImageTransfer_SaveError_Message",
                                           Me.SystemTheme, Me.TopLevelControl, Nothing)
            Else
                'メッセージ保存が完了しました
                MessageDialog.Show(False, False, False, True, False, "Confirm", "LogImageTransfer_SaveLogImageEndMessage",
                                           Me.SystemTheme, Me.TopLevelControl, Nothing)
            End If

            CloseTextData(hText)
        End If

    End Sub
    ''' <summary>
    ''' 保存実行サブスレッド
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub BackgroundWorker_Save_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_Save.DoWork
        ' Runs on the worker thread, so it touches no controls and works only from the dictionary
        ' it was given.
        Dim arg As Dictionary(Of String, Object) = CType(e.Argument, Dictionary(Of String, Object))
        Dim ftpDirectory As String = CStr(arg("ftpDirectory"))
        Dim pcDirectory As String = CStr(arg("pcDirectory"))

        ' The IP address info string is split on spaces, and its first token is used as the FTP
        ' host.
        Dim remoteOpeInfo() As String = GetRemoteOperationInfo(RemoteOperationInfoKind.IPAddress).Split(" "c)

        Dim fzIpAddressString As String = remoteOpeInfo(0)
        Dim ftpIpAddressString As String = ("ftp://" & fzIpAddressString)
        ' The client logs in as the FTP "anonymous" account with an empty password.
        Dim account As String = "anonymous"
        Dim password As String = ""
        Try
            Dim ftpTransfer = New FtpTransferClient(ftpIpAddressString, account, password)
            ' ".ifz" is passed as the only filter entry for the recursive download into
            ' pcDirectory.
            ftpTransfer.DownloadDirectoryWithFilter(ftpDirectory, pcDirectory, {".ifz"})
        Catch ex As Exception
            'ダウンロードエラー
            e.Result = TransferResult.Failed
            ' Any exception during the download reports Failed. The early exit stops the success
            ' assignment below from replacing that result.
            Exit Sub
        End Try
        '成功
        e.Result = TransferResult.Sucess

    End Sub

    ''' <summary>
    ''' Deletion follows the same order as saving: emulation guard, then the job-picked check, then
    ''' confirmation. Only after that is the text handle opened.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GetSystemInfo(SystemInfoKind.EmulationMode) = -1 Then
            MessageDialog.Show(False, False, False, True, False, "Error", "SIMError_Message",
                                       Me.SystemTheme, Me.TopLevelControl, Nothing)
            Exit Sub
        End If
        If Me.SelectedJobNo < 0 Then
            MessageDialog.Show(False, False, False, True, False, "Error", "LogImageTransfer_SelectedDeleteKind_Message",
                               Me.SystemTheme, Me.TopLevelControl, Nothing)
            Exit Sub
        End If

        If MessageDialog.Show(True, True, False, False, False, "Confirm", "LogImageTransfer_ConfirmDelete_Message",
                                       Me.SystemTheme, Me.TopLevelControl, Nothing) <> DialogResult.OK Then
            '削除しない
            Exit Sub
        End If

        Dim hText As IntPtr = OpenTextData(Assembly.GetExecutingAssembly().GetName().Name, 0)
        ' Unlike the FTP path used when saving, this is a drive path on the local side. For job 4
        ' it is "E:\LOGGING\4\RUN".
        Dim deleteTergetDir As String = "E:\LOGGING\" & Me.SelectedJobNo.ToString() & "\RUN"
        Dim args As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        args("targetDirectory") = deleteTergetDir

        '削除実行
        Using progress As ProgressForm = New ProgressForm(Me.BackgroundWorker_Delete, args)
            progress.Tag = GetText(hText, "LogImageTransfer_DeleteLogImageProgressMessage")
            ' The dialog result is not inspected, so the completion message follows whatever way
            ' the dialog closed.
            progress.ShowDialog(Me)
        End Using
        CloseTextData(hText)
        'メッセージ削除が完了しました
        MessageDialog.Show(False, False, False, True, False, "Confirm", "LogImageTransfer_DeleteLogImageEndMessage",
                                           Me.SystemTheme, Me.TopLevelControl, Nothing)
    End Sub

    ''' <summary>
    ''' The worker reports no result. It only passes the directory from the argument dictionary to
    ''' RemoveFile.
    ''' </summary>
    Private Sub BackgroundWorker_Delete_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_Delete.DoWork
        Dim arg As Dictionary(Of String, Object) = CType(e.Argument, Dictionary(Of String, Object))
        Dim targetDirectory As String = CStr(arg("targetDirectory"))

        RemoveFile(targetDirectory)
    End Sub


#End Region

#End Region

#End Region


End Class
