' Lets the user export the application's settings data to a chosen folder or import it from one,
' with a pair of radio buttons choosing between the two panels. Each Execute button checks its
' inputs and asks for confirmation. It then passes a dictionary of paths to a BackgroundWorker run
' under a progress form. Each DoWork handler runs an external settings manager process and,
' depending on the reported device type, moves the data over FTP through a temporary folder on
' drive E:. DoWork returns its outcome as an integer in e.Result; the RunWorkerCompleted handler
' first deletes the temporary folder, then shows the matching message. A successful load resets
' the system, sets the process exit code and raises a flag that makes the main window close.
Imports System.ComponentModel
Imports System.IO
Imports FHV7AI_Common
Imports FZ_FormBase
Imports FZ_PanDAForm
Imports Microsoft.VisualBasic.ApplicationServices

''' <summary>
''' Settings page for exporting and importing settings data; it shares the theme and base behaviour
''' of SettingBase.
''' </summary>
Public Class SettingDataTransfer
    Inherits SettingBase

#Region " 定数定義 "
    ''' <summary>
    ''' Folder name used by the save and load paths when staging data on drive E: for transfer.
    ''' </summary>
    Private Const FOLDER_IMAGES As String = "IMAGES" '画像を書き込むフォルダ
    Private Const FOLDER_TMP As String = "TMP"
    Private Const SECTION_QUICKACESS As String = "QuickAccess"
    Private Const KEY_IMAGEFOLDER As String = "ImageFolder"
    ''' <summary>
    ''' Exit code set after a successful load, so whatever starts this process can see that a
    ''' restart was requested.
    ''' </summary>
    Private Const EXITCODE_RESET As Integer = 100 'システム再起動確認用リターン値
    ''' <summary>
    ''' メッセージボックスのボタン設定
    ''' </summary>
    Private Enum ButtonType
        OK = 0
        OKCancel = 1
    End Enum
#End Region

#Region " メンバー変数 "
    ''' <summary>
    ''' Set only after a successful load, just after the system reset call; btnLoad_Click reads it
    ''' to close the main form, and NotSave exposes it to other code.
    ''' </summary>
    Private bNotSave As Boolean = False

    Public ReadOnly Property NotSave As Boolean
        Get
            Return bNotSave
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Fills every caption from the text resource for this assembly, then applies the current theme
    ''' colours and removes the panel borders.
    ''' </summary>
    Private Sub SettingDataTransfer_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The handle from OpenTextData must be released with CloseTextData once all captions are
        ' read.
        Dim td As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)

        lbOpeSelect.Text = FZ_FormBase.FZ_FormBase.GetText(td, "SettingDataTransfer_lbOpeSelect")
        lbFileSave.Text = FZ_FormBase.FZ_FormBase.GetText(td, "SettingDataTransfer_lbFileSave")
        lbFileRead.Text = FZ_FormBase.FZ_FormBase.GetText(td, "SettingDataTransfer_lbFileRead")

        lbSettingDataSave.Text = FZ_FormBase.FZ_FormBase.GetText(td, "SettingDataTransfer_lbSettingDataSave")
        lbSavePathSelect.Text = FZ_FormBase.FZ_FormBase.GetText(td, "SettingDataTransfer_lbSavePathSelect")
        lbSavePathSelectMessage.Text = FZ_FormBase.FZ_FormBase.GetText(td, "SettingDataTransfer_lbSavePathSelectMessage")
        lbSaveFileName.Text = FZ_FormBase.FZ_FormBase.GetText(td, "SettingDataTransfer_lbSaveFileName")
        lbSave.Text = FZ_FormBase.FZ_FormBase.GetText(td, "SettingDataTransfer_lbSave")
        btnSave.Text = FZ_FormBase.FZ_FormBase.GetText(td, "Execute")

        lbSettingDataLoad.Text = FZ_FormBase.FZ_FormBase.GetText(td, "SettingDataTransfer_lbSettingDataLoad")
        lbLoadFileSelect.Text = FZ_FormBase.FZ_FormBase.GetText(td, "SettingDataTransfer_lbLoadFileSelect")
        lbLoadFileSelectMessage.Text = FZ_FormBase.FZ_FormBase.GetText(td, "SettingDataTransfer_lbLoadFileSelectMessage")
        lbLoad.Text = FZ_FormBase.FZ_FormBase.GetText(td, "SettingDataTransfer_lbLoad")
        btnLoad.Text = FZ_FormBase.FZ_FormBase.GetText(td, "Execute")

        FZ_FormBase.FZ_FormBase.CloseTextData(td)

        Dim theme As ThemeBase = SystemTheme.Theme

        Me.BackColor = theme.BackColor
        rdoLoad.BackColor = theme.BackColor
        rdoSave.BackColor = theme.BackColor

        btnSaveFileDialog.BackColor = theme.ButtonColor
        btnSave.BackColor = theme.ButtonColor
        btnLoadFileDialog.BackColor = theme.ButtonColor
        btnLoad.BackColor = theme.ButtonColor

        flpAction.BackColor = theme.PanelColor
        FlowLayoutPanel2.BackColor = theme.PanelColor

        flpAction.BorderStyle = BorderStyle.None
        flpLoad.BorderStyle = BorderStyle.None
        flpSave.BorderStyle = BorderStyle.None

    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler. Unchecking one also raises the event, so the handler
    ''' acts only for the button that became checked and the panels are switched once per change.
    ''' </summary>
    Private Sub rdoSaveAndLoad_CheckedChanged(sender As Object, e As EventArgs) Handles rdoSave.CheckedChanged, rdoLoad.CheckedChanged
        Dim rdobtn As RadioButton = CType(sender, RadioButton)
        If rdobtn.Checked = True Then

            If rdoSave.Checked = True Then
                flpSave.Visible = True
                flpLoad.Visible = False

                rdoSave.Image = My.Resources.FileSave_On
                rdoLoad.Image = My.Resources.FileLoad_Off
            Else
                flpSave.Visible = False
                flpLoad.Visible = True

                rdoSave.Image = My.Resources.FileSave_Off
                rdoLoad.Image = My.Resources.FileLoad_On
            End If

        End If
    End Sub


    ''' <summary>
    ''' Starts an export once the name and folder pass validation, with a confirmation first and an
    ''' overwrite prompt if a folder of that name already exists.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' An empty name, an empty path or a folder that does not exist all give the same error.
        If String.IsNullOrEmpty(txtSaveFileName.Text) OrElse String.IsNullOrEmpty(txtSavePath.Text) OrElse Not IO.Directory.Exists(txtSavePath.Text) Then
            MessageDialog.Show(False, False, False, True, False, "Error", "SettingDataTransfer_SaveDirectoryError_Message", SystemTheme, Me.TopLevelControl)
            Return
        End If

        ' Names longer than 256 characters are refused before the character check runs.
        If txtSaveFileName.Text.Length > 256 Then
            MessageDialog.Show(False, False, False, True, False, "Error", "SettingDataTransfer_FileNameLengthError_Message", SystemTheme, Me.TopLevelControl)
            Return
        End If

        If Not IsValidFileName(txtSaveFileName.Text) Then
            MessageDialog.Show(False, False, False, True, False, "Error", "SettingDataTransfer_InValidFileName", SystemTheme, Me.TopLevelControl)
            Return
        End If

        '一時ディレクトリ格納先
        Dim copyDirectory = ""

        ' With device type -1, the settings manager writes straight into the chosen folder.
        ' Otherwise it writes into the TMP folder on drive E:, and DownloadFTP later copies the
        ' result to the chosen folder.
        If FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.DeviceType) = -1 Then
            copyDirectory = txtSavePath.Text
        Else
            copyDirectory = Path.Combine("E:", FOLDER_TMP)
        End If

        ' The key names here must match the ones BackgroundWorker_Save_DoWork reads from
        ' e.Argument.
        Dim dic As New Dictionary(Of String, Object)
        dic("copyDirectory") = copyDirectory
        dic("fileName") = txtSaveFileName.Text
        dic("filePath") = txtSavePath.Text
        ' Any answer other than Cancel goes ahead.
        If MessageDialog.Show(True, True, False, False, False, "Confirm", "SettingDataTransfer_ExecuteSave", SystemTheme, Me.TopLevelControl) <> DialogResult.Cancel Then
            '既存の同名ファイルがあった場合は確認
            If Directory.Exists(Path.Combine(txtSavePath.Text, txtSaveFileName.Text)) Then
                If MessageDialog.Show(True, True, False, False, False, "Confirm", "SettingDataTransfer_OverwriteConfirm_Message", SystemTheme, Me.TopLevelControl) = DialogResult.Cancel Then
                    Return
                End If
            End If
            Using f As New FHV7AI_Common.ProgressForm(BackgroundWorker_Save, dic)
                f.Tag = GetTextEx("SettingDataTransfer_Save_ProgressForm")
                f.ShowDialog(Me)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It calls SaveData, runs the settings manager in save mode and,
    ''' for devices other than -1, downloads the result over FTP. The outcome is 0 on success or -1
    ''' to -4 for the first failing step.
    ''' </summary>
    Private Sub BackgroundWorker_Save_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_Save.DoWork
        Dim dic As Dictionary(Of String, Object) = CType(e.Argument, Dictionary(Of String, Object))
        Dim copyDirectory As String = CType(dic("copyDirectory"), String)
        Dim fileName As String = CType(dic("fileName"), String)
        Dim filePath As String = CType(dic("filePath"), String)

        FZ_PanDAForm.FZ_PanDAForm.SaveData()

        ' Mode "1" selects saving; a non-zero exit code from the settings manager becomes result
        ' -1.
        If Not ExecuteSettingManager("1", copyDirectory, fileName) Then
            '保存処理の失敗
            e.Result = -1
            Return
        End If

        ' The settings manager's exit code alone is not trusted: the output folder must also
        ' exist, or the result is -2.
        If FZ_FormBase.FZ_FormBase.IsExistDirectory(Path.Combine(copyDirectory, fileName)) = 0 Then
            '保存データがない場合
            e.Result = -2
            Return
        End If
        If FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.DeviceType) <> -1 Then
            ' Final destination on the user's side, checked after the download: the chosen folder
            ' plus the file name.
            Dim copyFilePath As String = filePath & "\" & fileName
            If Not DownloadFTP() Then
                '転送処理失敗
                e.Result = -3
                Return
            End If

            ' A download that raised no exception but left no destination folder is reported as
            ' -4.
            If Not Directory.Exists(copyFilePath) Then
                'ファイルの内容がない場合
                e.Result = -4
                Return
            End If

        End If
        e.Result = 0
    End Sub


    ''' <summary>
    ''' Deletes the TMP folder on drive E: for devices other than -1 on every outcome, before
    ''' showing the message for the result code.
    ''' </summary>
    Private Sub BackgroundWorker_Save_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker_Save.RunWorkerCompleted
        Dim DirectoryExists As Integer = FZ_FormBase.FZ_FormBase.IsExistDirectory("E:\TMP")
        If DirectoryExists And FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.DeviceType) <> -1 Then
            '一時ディレクトリの削除
            FZ_FormBase.FZ_FormBase.RemoveFile("E:\TMP")
        End If

        Dim result As Integer = CInt(e.Result)

        ' Each negative code maps to its own error message. Any other value, 0 on success, shows
        ' the completion message.
        Select Case result
            Case -1
                MessageDialog.Show(False, False, False, True, False, "Error", "SettingDataTransfer_ExecuteSaveFailed", SystemTheme, Me.TopLevelControl)
                Return
            Case -2
                MessageDialog.Show(False, False, False, True, False, "Error", "SettingDataTransfer_NotExistSaveData", SystemTheme, Me.TopLevelControl)
                Return
            Case -3
                MessageDialog.Show(False, False, False, True, False, "Error", "SettingDataTransfer_ExecuteSaveDataTransferFailed", SystemTheme, Me.TopLevelControl)
                Return
            Case -4
                MessageDialog.Show(False, False, False, True, False, "Error", "SettingDataTransfer_SaveDataTransferFailed_Message", SystemTheme, Me.TopLevelControl)
                Return
            Case Else
                MessageDialog.Show(False, False, False, True, False, "Confirm", "SettingDataTransfer_SaveComplete_Message", SystemTheme, Me.TopLevelControl)
                Return
        End Select

    End Sub

    ''' <summary>
    ''' Starts an import from the selected folder. After the progress dialog closes, the main form
    ''' is closed if the load succeeded.
    ''' </summary>
    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        If String.IsNullOrEmpty(txtLoadFileSelect.Text) OrElse Not IO.Directory.Exists(txtLoadFileSelect.Text) Then
            MessageDialog.Show(False, False, False, True, False, "Error", "SettingDataTransfer_LoadDirectoryError_Message", SystemTheme, Me.TopLevelControl)
            Return
        End If

        ' The key name must match the one BackgroundWorker_Load_DoWork reads.
        Dim dic As New Dictionary(Of String, Object)
        dic("loadFileSelect") = txtLoadFileSelect.Text
        If MessageDialog.Show(True, True, False, False, False, "Confirm", "SettingDataTransfer_ExecuteLoad", SystemTheme, Me.TopLevelControl) <> DialogResult.Cancel Then
            Using f As New FHV7AI_Common.ProgressForm(BackgroundWorker_Load, dic)
                f.Tag = GetTextEx("SettingDataTransfer_Load_ProgressForm")
                f.ShowDialog(Me)
            End Using
            ' After a load the program ends once the progress window has closed (a window that
            ' owns an open modal dialog does not close).
            If bNotSave Then My.Forms.MainForm.Close()
        End If

    End Sub

    ''' <summary>
    ''' On device type -1, the selected folder is loaded in place. Otherwise TMP is created on drive
    ''' E:, the folder is uploaded there over FTP, and the uploaded copy is loaded. On success
    ''' e.Result is left unset, and CInt of Nothing gives 0, so the completion handler takes its
    ''' success branch.
    ''' </summary>
    Private Sub BackgroundWorker_Load_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_Load.DoWork
        Dim dic As Dictionary(Of String, Object) = CType(e.Argument, Dictionary(Of String, Object))
        Dim loadFileSelect As String = CType(dic("loadFileSelect"), String)

        '読込先選択
        Dim fileName As String = ""
        Dim folderName As String = ""
        Dim projectPath As String = ""

        If FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.DeviceType) = -1 Then
            projectPath = loadFileSelect
        Else
            ' A non-zero return from CreateDirectory is treated as failure (-1); a folder that
            ' still does not exist afterwards is -2.
            If FZ_FormBase.FZ_FormBase.CreateDirectory("E:\TMP") <> 0 Then
                '読込に失敗
                e.Result = -1
                Return
            End If
            '一時ディレクトリが作成されていない場合
            If FZ_FormBase.FZ_FormBase.IsExistDirectory("E:\TMP") = 0 Then
                e.Result = -2
                Return
            End If

            folderName = loadFileSelect
            fileName = "E:"

            If Not UploadFTP(folderName) Then
                '転送処理失敗
                e.Result = -3
                Return
            Else
                ' The uploaded copy sits under TMP on drive E: with the last folder name of the
                ' source, matching the remote name UploadFTP builds.
                projectPath = Path.Combine(Path.Combine(fileName, FOLDER_TMP), GetLastFolderName(folderName))
                If FZ_FormBase.FZ_FormBase.IsExistDirectory(projectPath) = 0 Then
                    e.Result = -4
                    Return
                End If
            End If
        End If

        ' The path is split into parent folder and last name only to be passed on; in mode "0"
        ' ExecuteSettingManager joins them again. If GetDirectoryName returns Nothing, as for a
        ' root path, the whole path is used as the directory.
        If Not ExecuteSettingManager("0", If(Path.GetDirectoryName(projectPath), projectPath), Path.GetFileName(projectPath)) Then
            '読込処理を行わず終了※設定変更防止機能に保存データの読込を通知するため
            e.Result = -5
            Return
        End If

    End Sub

    ''' <summary>
    ''' Same cleanup as after saving, then one message per result code; only the success branch
    ''' resets the system.
    ''' </summary>
    Private Sub BackgroundWorker_Load_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker_Load.RunWorkerCompleted
        Dim DirectoryExists As Integer = FZ_FormBase.FZ_FormBase.IsExistDirectory("E:\TMP")
        If DirectoryExists And FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.DeviceType) <> -1 Then
            '一時ディレクトリの削除
            FZ_FormBase.FZ_FormBase.RemoveFile("E:\TMP")
        End If

        Dim result As Integer = CInt(e.Result)

        Select Case result
            Case -1
                '読込に失敗
                MessageDialog.Show(False, False, False, True, False, "Error", "SettingDataTransfer_CreateTMPFailed", SystemTheme, Me.TopLevelControl)
                Return
            Case -2
                '一時ディレクトリが作成されていない場合
                MessageDialog.Show(False, False, False, True, False, "Error", "SettingDataTransfer_NotExistTMP", SystemTheme, Me.TopLevelControl)
                Return
            Case -3
                '転送処理失敗
                MessageDialog.Show(False, False, False, True, False, "Error", "SettingDataTransfer_ExecuteLoadDataTransferFailed", SystemTheme, Me.TopLevelControl)
                Return
            Case -4
                MessageDialog.Show(False, False, False, True, False, "Error", "SettingDataTransfer_LoadDataTransferFailed_Message", SystemTheme, Me.TopLevelControl)
                Return
            Case -5
                '読込処理を行わず終了※設定変更防止機能に保存データの読込を通知するため
                MessageDialog.Show(False, False, False, True, False, "Error", "SettingDataTransfer_LoadFailed_Message", SystemTheme, Me.TopLevelControl)
                Return
            Case Else
                ' On success two messages are shown in turn. Then the system is reset, the exit
                ' code is set to EXITCODE_RESET and bNotSave is raised so btnLoad_Click closes the
                ' main form.
                MessageDialog.Show(False, False, False, True, False, "Confirm", "SettingDataTransfer_LoadComplete_Message", SystemTheme, Me.TopLevelControl)
                MessageDialog.Show(False, False, False, True, False, "Confirm", "SettingDataTransfer_ResetConfirm_Message", SystemTheme, Me.TopLevelControl)
                FZ_PanDAForm.FZ_PanDAForm.SystemReset()
                System.Environment.ExitCode = EXITCODE_RESET
                bNotSave = True
                Return

        End Select
    End Sub

    ''' <summary>
    ''' 保存または読み込みの実行
    ''' </summary>
    ''' <param name="mode">0：読込 1：保存</param>
    ''' <param name="directory">データの格納元ディレクトリ</param>
    ''' <param name="projectName">データの格納先ディレクトリ</param>
    ''' <returns>True：成功 False：失敗</returns>
    Private Function ExecuteSettingManager(ByVal mode As String, directory As String, projectName As String) As Boolean
        ' Runs the settings manager and blocks until it exits. This is acceptable because both
        ' callers run on a BackgroundWorker thread. Exit code 0 means success.
        Using process As New System.Diagnostics.Process
        process.StartInfo.FileName = "FZ-SettingManager.exe"
        ' Save passes mode, directory and project name as three quoted arguments. Load passes the
        ' mode and the combined path as two.
        If mode = "1" Then
            process.StartInfo.Arguments = String.Format("""{0}"" ""{1}"" ""{2}""", mode, QuoteArgument(directory), projectName)
        Else
            process.StartInfo.Arguments = String.Format("""{0}"" ""{1}"" ", mode, IO.Path.Combine(directory, projectName))
        End If
        process.Start()

        process.WaitForExit()

        If process.ExitCode <> 0 Then
            Return False
        Else
            Return True
        End If
        End Using

    End Function

    ''' <summary>Windows ディレクトリパスをクォート</summary>
    Private Function QuoteArgument(arg As String) As String
        ' Under the usual Windows command-line rules, a trailing backslash before a closing quote
        ' would escape the quote. Doubling it keeps the quote intact: a directory of D:\ becomes
        ' D:\\ and is read back as D:\.
        If arg.EndsWith("\") Then
            arg = arg & "\"
        End If
        Return arg
    End Function

    ''' <summary>
    ''' Copies the exported folder from the device's TMP folder over anonymous FTP into the chosen
    ''' save folder. Any exception gives False, which the caller reports as -3.
    ''' </summary>
    Private Function DownloadFTP() As Boolean
        Dim remoteOpeInfo As String = FZ_PanDAForm.FZ_PanDAForm.GetRemoteOperationInfo(FZ_PanDAForm.FZ_PanDAForm.RemoteOperationInfoKind.IpAddress)
        ' Only the first space-separated token of the remote operation info is used as the host
        ' address.
        Dim myAddress As String = remoteOpeInfo.Split(" "c)(0)
        Dim hostName As String = "ftp://" + myAddress
        Dim userName As String = "anonymous"
        Dim password As String = ""
        Dim copyFileName As String = "SDDisk\TMP\" & txtSaveFileName.Text
        Dim copyFilePath As String = txtSavePath.Text & "\" & txtSaveFileName.Text

        Try
            Dim ftpTransferClient As New FtpTransferClient(hostName, userName, password)
            ftpTransferClient.DownloadDirectory(copyFileName, copyFilePath)
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Opens the Windows on-screen keyboard for typing into the text boxes.
    ''' </summary>
    Private Sub btnSkb_Click(sender As Object, e As EventArgs) Handles btnSkb.Click
        System.Diagnostics.Process.Start("osk.exe")
    End Sub

    ''' <summary>
    ''' Uploads the selected local folder over anonymous FTP into the device's TMP folder, keeping
    ''' only its last folder name. Any exception gives False, which the caller reports as -3.
    ''' </summary>
    Private Function UploadFTP(directoryName As String) As Boolean
        Dim remoteOpeInfo As String = FZ_PanDAForm.FZ_PanDAForm.GetRemoteOperationInfo(FZ_PanDAForm.FZ_PanDAForm.RemoteOperationInfoKind.IpAddress)
        Dim myAddress As String = remoteOpeInfo.Split(" "c)(0)
        Dim hostName As String = "ftp://" + myAddress
        Dim userName As String = "anonymous"
        Dim password As String = ""

        Dim fileName As String = GetLastFolderName(directoryName)

        Dim copyFileName As String = "SDDisk/TMP/" & fileName
        Dim copyFilePath As String = directoryName

        Try
            Dim ftpTransferClient As New FtpTransferClient(hostName, userName, password)
            ftpTransferClient.UploadDirectory(copyFilePath, copyFileName)
        Catch ex As Exception
            Return False
        End Try

        Return (True)
    End Function

    ''' <summary>パスの最後のディレクトリ名</summary>
    ''' <remarks>例："C:\hoge\fuga" なら "fuga"</remarks>
    Public Function GetLastFolderName(pathStr As String) As String
        ' TrimEnd removes every trailing backslash, so "C:\a\b\\" becomes "C:\a\b" and the result
        ' is "b" rather than an empty string.
        If pathStr.EndsWith("\") Then
            pathStr = pathStr.TrimEnd("\"c)
        End If
        Return Path.GetFileName(pathStr)
    End Function

    ''' <summary>
    ''' Lets the user pick the save folder, starting from a default folder under the current user's
    ''' Documents. Cancelling leaves the text box unchanged.
    ''' </summary>
    Private Sub btnSaveFileDialog_Click(sender As Object, e As EventArgs) Handles btnSaveFileDialog.Click
        Dim folderDlg As New FolderBrowserDialog
        Dim InitialPath As String = "C:\Users\" & Environment.UserName & "\Documents\OMRON FZ\USBDisk"
        folderDlg.SelectedPath = InitialPath
        If folderDlg.ShowDialog() = DialogResult.OK Then
            txtSavePath.Text = folderDlg.SelectedPath
        End If

    End Sub

    ''' <summary>
    ''' Same picker as for saving, but the chosen folder becomes the load source.
    ''' </summary>
    Private Sub btnLoadFileDialog_Click(sender As Object, e As EventArgs) Handles btnLoadFileDialog.Click
        Dim folderDlg As New FolderBrowserDialog
        Dim InitialPath As String = "C:\Users\" & Environment.UserName & "\Documents\OMRON FZ\USBDisk"
        folderDlg.SelectedPath = InitialPath
        If folderDlg.ShowDialog() = DialogResult.OK Then
            txtLoadFileSelect.Text = folderDlg.SelectedPath
        End If

    End Sub

    ''' <summary>
    ''' Opens the text resource, reads one entry and closes it again on each call, as the Load
    ''' handler does for captions.
    ''' </summary>
    Private Function GetTextEx(message As String) As String
        Dim res As String = ""

        Dim td As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)

        res = FZ_FormBase.FZ_FormBase.GetText(td, message)

        FZ_FormBase.FZ_FormBase.CloseTextData(td)

        Return res

    End Function

    ''' <summary>
    ''' Every show or hide returns the page to save mode. The panels and images are set here
    ''' directly, because if rdoSave is already checked, setting it again raises no CheckedChanged.
    ''' </summary>
    Private Sub SettingDataTransfer_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged

        rdoSave.Checked = True
        flpSave.Visible = True
        flpLoad.Visible = False

        rdoSave.Image = My.Resources.FileSave_On
        rdoLoad.Image = My.Resources.FileLoad_Off

    End Sub


    ''' <summary>
    ''' Refuses names containing any of eleven characters: backslash, slash, colon, comma,
    ''' semicolon, asterisk, question mark, double quote, less-than, greater-than or pipe. InStr
    ''' returns 0 when a character is absent. An empty string passes, but btnSave_Click rejects
    ''' empty names before calling this.
    ''' </summary>
    Public Function IsValidFileName(ByVal targetString As String) As Boolean
        If InStr(targetString, "\") <> 0 _
        Or InStr(targetString, "/") <> 0 _
        Or InStr(targetString, ":") <> 0 _
        Or InStr(targetString, ",") <> 0 _
        Or InStr(targetString, ";") <> 0 _
        Or InStr(targetString, "*") <> 0 _
        Or InStr(targetString, "?") <> 0 _
        Or InStr(targetString, Chr(34)) <> 0 _
        Or InStr(targetString, "<") <> 0 _
        Or InStr(targetString, ">") <> 0 _
        Or InStr(targetString, "|") <> 0 _
        Then
            Return (False)
        Else
            Return (True)
        End If
    End Function
End Class
