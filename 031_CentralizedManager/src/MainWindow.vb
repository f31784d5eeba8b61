' Main window of a single-instance desktop tool that keeps a list of remote units, each one a host
' plus a line number, and runs backup, reflect, collation and remote version-up jobs on the
' checked entries. The list lives in an INI file under the base data folder. IPAddressRecentList
' mirrors that file as "host:line" strings in grid-row order, and the batch jobs use a list
' position as the grid row index, so the list and the rows must stay aligned. Rows are written by
' listInitDisp, then a background thread runs an external search tool and marks the hosts it
' reports as connected. A typical job selects a unit with SetCoreRAInfo, stops measurement, checks
' access, moves a file over FTP to or from the unit's RAM disk, restarts measurement, and ends the
' core session in Finally. The batch jobs are bracketed by RunningKeyInvalid and RunningKeyValid,
' and the Stop buttons only clear runnigFlag, which the loops check between rows.
Imports System.Threading
Imports System.IO
Imports System.Runtime.InteropServices

Public Class MainWindow
    ''' <summary>
    ''' MainForm_load assigns this window to its userForm before any other setup runs.
    ''' </summary>
    Private WithEvents _opt As New FZ_PanDAForm.OptionEvent
    Private hnd As IntPtr
    ''' <summary>
    ''' External comparison tool that CollRunBtn_Click runs from the core folder, found by joining
    ''' it to GetCoreRAPath() with Path.Combine.
    ''' </summary>
    Private Const SETTING_COMPARE As String = "SettingComparer.exe"
    ''' <summary>
    ''' Subfolder of the base data folder (GetDataPath(3)) that holds the working list INI.
    ''' MainForm_load creates it when it does not exist.
    ''' </summary>
    Private Const INI_FILE_FOLDER As String = "CommonData"
    ''' <summary>
    ''' Opened once in MainForm_load on IniFileNamePath with Unicode encoding. It reads and writes
    ''' the host:line entries of the working list.
    ''' </summary>
    Private CIniFile As IniFile
    ''' <summary>
    ''' Name of the working list file. ListSave and ListLoad copy whole files to and from the path
    ''' built from this name.
    ''' </summary>
    Private Const INI_FILE_NAME As String = "CentralizedManager.ini"
    ''' <summary>
    ''' Base data folder from GetDataPath(3). It is the default starting folder for the file dialogs
    ''' and the initial backup destination shown in BackFolderName.
    ''' </summary>
    Private _folderName As String = ""
    Private IniFileNamePath As String = ""
    ''' <summary>
    ''' Despite its name, this holds the full path of the last list file saved or loaded. Only its
    ''' directory is used, as the starting folder of the next save or load dialog.
    ''' </summary>
    Private _ListSaveDirectory As String = ""
    ''' <summary>
    ''' Entries as "host:line" strings in grid row order. The batch loops use an index into this
    ''' list as the DGV_List row index, so it must match the grid row for row, including after a
    ''' sort.
    ''' </summary>
    Private IPAddressRecentList As New ArrayList
    Private Const DefaultLineNo As String = "0"

    ''' <summary>リストボックス用delegate</summary>
    Private Delegate Sub dlgUpdateDataGridView(ByVal str As String, p1 As String, p2 As String)

    ''' <summary>一括バージョンアップ用delegate</summary>
    Private Delegate Function ExecBatchRemoteVerupDelegate() As Boolean

    ''' <summary>標準出力読み込み用delegate</summary>
    Private Delegate Function ReadLine() As String

    ''' <summary>コントロール操作用delegate</summary>
    Public Delegate Sub SetControlDelegate()

    ''' <summary>
    ''' Search tool that ExecSearchRemoteFZ starts from the core folder. Each line on its standard
    ''' output has the form "host (LineN) ...".
    ''' </summary>
    Private Const SearchRemoteFZ As String = "SearchRemoteFZ.exe"
    ''' <summary>
    ''' Last search process started. UI handlers kill it before starting another action, and the
    ''' closing handler kills it on exit.
    ''' </summary>
    Private proc As System.Diagnostics.Process
    ''' <summary>
    ''' Index of the next grid row that UpdateDataGridView writes. ExecSearchRemoteFZ resets it to
    ''' 0, so the next listInitDisp rebuild starts again at the top row.
    ''' </summary>
    Private addListCount As Integer
    ''' <summary>
    ''' Raw lines read from the search tool. The list is cleared at the start of each search and one
    ''' entry is appended per line read.
    ''' </summary>
    Private IPAddressRealList As New ArrayList
    Private workerThread As Thread
    ''' <summary>
    ''' Cancel request for the search reading loop. It is set before proc is killed and cleared by
    ''' connectIPAddress when a new search starts.
    ''' </summary>
    Private bCancel As Boolean = False

    ''' <summary>ユーザーの更新モード</summary>
    ''' <remarks></remarks>
    Private Enum UpgradeStatusKind
        ''' <summary>
        ''' The values 0 to 4 double as row indexes into UpgradeStatusKindList, so the member order
        ''' here and the row order of that table must stay the same.
        ''' </summary>
        InitState
        Running
        Complete
        Excluded
        ErrorOccur
    End Enum

    ''' <summary>
    ''' Column 0 is the message key shown in the Result cell and column 1 is the cell's back color;
    ''' writeVerupResult reads the row given by the status. Example: ErrorOccur (4) shows the text
    ''' for "ErrorOccur" on red, while the other states use Color.Empty, the grid default.
    ''' </summary>
    Private UpgradeStatusKindList As Object(,) = {  {"InitState", System.Drawing.Color.Empty}, _
                                                    {"Running", System.Drawing.Color.Empty}, _
                                                    {"Complete", System.Drawing.Color.Empty}, _
                                                    {"Excluded", System.Drawing.Color.Empty}, _
                                                    {"ErrorOccur", System.Drawing.Color.Red}}
    ''' <summary>
    ''' Holds the dialog's SafeFileName, the name without folders. The collation scene upload uses
    ''' it as the file name on the RAM disk. While it is still empty, the dialog starts in
    ''' _folderName.
    ''' </summary>
    Private CollFileNameStr As String = ""       'コレーション起動ファイル名
    ''' <summary>
    ''' Name-only part of the reflect file. The reflect loops upload the file under this name to
    ''' RAMDisk and load it from there.
    ''' </summary>
    Private RefFileNameStr As String = ""        'リフレクト起動ファイル名
    ''' <summary>
    ''' Checked entries as "host:line", rebuilt by selectIPAddress in row order. The batch loops
    ''' process a list entry only when it appears here. UpdateDataGridView re-checks rows found
    ''' here, which keeps the selection across a list rebuild.
    ''' </summary>
    Private IPAddressSelectList As New ArrayList
    ''' <summary>
    ''' Scene number from the scene spinners, shared by all three tabs.
    ''' </summary>
    Private selScnNo As Integer = 0
    ''' <summary>
    ''' 0 means use the unit's current scene (GetSceneNo) and 1 means use selScnNo. The value is
    ''' shared by the tabs and restored by TabActChange.
    ''' </summary>
    Private selScnSelect As Integer = 0
    ''' <summary>
    ''' Shared target kind: 0 system setting, 1 system variable, 2 scene data. The reflect combo has
    ''' no system-setting entry, so its handler adds 1 to its index.
    ''' </summary>
    Private targetMode As Integer = 0
    ''' <summary>
    ''' Thread for the batch jobs. A new thread is created for each run.
    ''' </summary>
    Private backUpThread As Thread
    ''' <summary>
    ''' Recreated for each row by the system-variable backup and reflect loops, right after
    ''' SetCoreRAInfo has selected that row's unit.
    ''' </summary>
    Private m_systemVariables As VariableManager.VariableManager
    ''' <summary>
    ''' True while a batch job runs; RunningKeyInvalid sets it. The Stop buttons set it to False and
    ''' the loops notice that at their stop checks. It also blocks row check toggling in dgvSelect.
    ''' </summary>
    Private runnigFlag As Boolean = False

    ''' <summary>
    ''' Last window state other than Minimized. MainFormResize keeps it and MainFormActive restores
    ''' it.
    ''' </summary>
    Private preWindowState As FormWindowState

    <DllImport("FZ-SharedData.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Shared Function CreateCoreRAProcess(ByVal path As String, ByVal remoteConnect As Integer, ByVal serverIpAddress As String, ByVal multiLineNo As Integer) As Integer
    End Function

    ''' <summary>
    ''' Selects the remote unit (server address and line number) for the core calls that follow. The
    ''' batch loops treat 0 as success, and collation treats -1 as the session slot already being in
    ''' use.
    ''' </summary>
    <DllImport("FZ-SharedData.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Shared Function SetCoreRAInfo(ByVal path As String, ByVal remoteConnect As Integer, ByVal serverIpAddress As String, ByVal multiLineNo As Integer) As Integer
    End Function

    ''' <summary>
    ''' Ends the core session. Every job's Finally passes it the number returned by GetCoreRANo.
    ''' </summary>
    <DllImport("FZ-SharedData.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Shared Function TerminateCoreRAProcess(ByVal coreRANo As Integer) As Integer
    End Function

    ''' <summary>
    ''' Returns the number of the current core session. In this class it is used only to end that
    ''' session.
    ''' </summary>
    <DllImport("FZ-SharedData.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Shared Function GetCoreRANo() As Integer
    End Function

    ''' <summary>
    ''' The version-up only proceeds for a row when this returns 0, checked right after
    ''' SetCoreRAInfo succeeds.
    ''' </summary>
    <DllImport("FZ-VBSupport.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Shared Function GetRemoteOperationStatus() As Integer
    End Function

    ''' <summary>
    ''' Returns a pointer to a native Unicode string; the public GetDataPath converts it to a
    ''' managed string.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("FZ-SharedData.dll", EntryPoint:="GetDataPath", CharSet:=System.Runtime.InteropServices.CharSet.Unicode, SetLastError:=True)> _
    Private Shared Function _GetDataPath(ByVal kind As Integer) As IntPtr
    End Function

    ''' <summary>
    ''' Copies the native string behind the returned pointer. Kind 3 is used throughout this class
    ''' as the base data folder. A null pointer converts to Nothing.
    ''' </summary>
    Public Shared Function GetDataPath(ByVal kind As Integer) As String
        Return System.Runtime.InteropServices.Marshal.PtrToStringUni(_GetDataPath(kind))
    End Function

    ''' <summary>メインメソッド</summary>
    <STAThread()> _
    Public Shared Sub Main()
        'Mutexオブジェクト生成
        Dim objMutex As New System.Threading.Mutex(False, "CentralizedManager")

        'ミューテックスの所有権をスレッドが要求
        Dim hasHandle As Boolean = False
        ' The outer Finally runs only after Application.Run returns, so the mutex is held for the
        ' whole lifetime of the window and released only by the instance that took it.
        Try
            ' WaitOne(0) tries to take the mutex without waiting. AndAlso short-circuits, so
            ' TakeInstanceLock is called only when the mutex was taken, and both must succeed for
            ' this instance to run.
            Try
                'アプリケーションが起動していなければTrue、起動していればFalse
                hasHandle = objMutex.WaitOne(0, False) AndAlso TakeInstanceLock()
                '.Netバージョン4.0以降の場合
            Catch ex As System.Threading.AbandonedMutexException
                ' An abandoned mutex means the previous owner ended without releasing it. The wait
                ' still grants ownership, so this instance carries on as the only one.
                hasHandle = True
            End Try

            '二重起動チェック
            If Not hasHandle Then
                ' On a second launch, show a notice and return. The Finally below then brings the
                ' running window to the front.
                MessageBox.Show("CentralizedManager is already runnning.", "CentralizedManager")
                Exit Sub
            End If

            ' Visual styles and text rendering must be set before the first window is created,
            ' which is why these calls come before Application.Run.
            Application.EnableVisualStyles()
            Application.SetCompatibleTextRenderingDefault(False)
            Application.Run(New MainWindow)
        Finally
            '解放
            If hasHandle Then
                ' ReleaseMutex may only be called by the owning thread while it holds the mutex,
                ' hence the hasHandle guard.
                objMutex.ReleaseMutex()
            End If
            ' After the handle is closed, the duplicate-launch path activates the window titled
            ' CentralizedManager. AppActivate matches by title and throws ArgumentException when
            ' no window has that title.
            Call objMutex.Close()

            'すでに起動しているタスクをアクティブにする
            If Not hasHandle Then
                Call AppActivate("CentralizedManager")
            End If
        End Try
    End Sub

    ''' <summary>画面アクティブ</summary>
    Private Sub MainFormActive(sender As Object, e As EventArgs) Handles Me.Activated
        '前回が最小化の場合、メッセージ受信時、通常のWindow表示を行う
        If Me.WindowState = FormWindowState.Minimized Then
            ' Restores the state seen before minimizing. Example: maximized, then minimized, then
            ' activated gives Maximized again rather than Normal.
            Me.WindowState = preWindowState
        End If
    End Sub

    ''' <summary>画面リサイズ(TMD特有のバグ回避)</summary>
    Private Sub MainFormResize(sender As Object, e As EventArgs) Handles MyBase.Resize
        '最小以外の場合、最小時の状態を記憶する
        If Me.WindowState <> FormWindowState.Minimized Then
            ' Minimized is never stored, so preWindowState always holds a state that
            ' MainFormActive can restore.
            preWindowState = Me.WindowState
        End If
    End Sub

    ''' <summary>
    ''' メインフォームロード時発生
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MainForm_load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters here. The labels and combo items need the language that SetLabelText
        ' selects, and the grid columns must exist before ListUpdateDisp fills any rows.
        _opt.userForm = Me
        Call SetLabelText()
        Call SetTargetList()
        Call InitializeDataGridView()

        ' The list INI lives in a subfolder of the base data folder. The folder is created on
        ' first run so that IniFile can write there.
        Dim iniFolderPath As String = Path.Combine(GetDataPath(3), INI_FILE_FOLDER)
        If Not Directory.Exists(iniFolderPath) Then
            Directory.CreateDirectory(iniFolderPath)
        End If
        _folderName = GetDataPath(3)
        BackFolderName.Text = _folderName
        IniFileNamePath = Path.Combine(iniFolderPath, INI_FILE_NAME)
        CIniFile = New IniFile(IniFileNamePath, System.Text.Encoding.Unicode)
        ' IPAddressRecentList is still empty at this point. ListUpdateDisp below clears it and
        ' reads the entries from the file.
        Call CIniFile.SaveIPAddress(IPAddressRecentList)
        'リスト更新
        Call ListUpdateDisp()
        ' Seeds the restore state for MainFormActive with the state the window loaded in.
        preWindowState = Me.WindowState

    End Sub

    ''' <summary>
    ''' 閉じるボタンクリック時発生
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        ' Close goes through MainFormClosing, so the confirmation and the search shutdown apply to
        ' this button as well.
        Call Me.Close()
    End Sub

    ''' <summary>
    ''' フォームを閉じる時発生 ファイルメニュー選択
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndToolStripMenuItem.Click
        ' Same path as the Close button: the confirmation happens in MainFormClosing.
        Call Me.Close()
    End Sub

    ''' <summary>
    ''' フォームが閉じられる時発生
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MainFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim msg As String
        Dim caption As String
        Dim result As DialogResult

        ' Every close, whether from the buttons, the menu or the title bar, asks OK/Cancel first.
        msg = MessageManager.GetText("Message12")
        caption = MessageManager.GetText("Title")
        result = System.Windows.Forms.MessageBox.Show(msg, caption, MessageBoxButtons.OKCancel)

        If result = vbOK Then
            'OK/キャンセル対応
            bCancel = True
            ' bCancel is set first so the search thread stops reading. The search tool is then
            ' killed and waited for, so it does not keep running after the window has gone.
            If proc IsNot Nothing AndAlso proc.HasExited = False Then
                proc.Kill()
                proc.WaitForExit()
            End If
        Else
            ' Cancel keeps the window open.
            e.Cancel = True
            ' 閉じる指示をキャンセル
        End If
    End Sub

#Region "Version Up"
    ''' <summary>バージョンアップタブ ツール選択処理</summary>
    Private Sub btnTgtFileSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnTgtFileSelect.Click
        Dim _openDlg As OpenFileDialog
        Dim selectedFile As String = ""
        _openDlg = New OpenFileDialog

        ' IntPtr.Size is 4 in a 32-bit process and 8 in a 64-bit one. The filter therefore offers
        ' only the version-up tool built for the bitness of this process.
        If IntPtr.Size = 4 Then
            _openDlg.Filter = "Remote Verup|RemoteVerup_x86.exe"
        Else
            _openDlg.Filter = "Remote Verup|RemoteVerup_x64.exe"
        End If

        ' The first use starts in the base data folder. Later uses start in the folder of the tool
        ' already chosen.
        If tbTgtFileName.Text = "" Then
            _openDlg.InitialDirectory = _folderName
        Else
            _openDlg.InitialDirectory = Path.GetDirectoryName(tbTgtFileName.Text)
        End If

        If _openDlg.ShowDialog(Me) = DialogResult.OK Then
            selectedFile = _openDlg.FileName
            ' A rejected tool leaves tbTgtFileName unchanged but resets the version label, so the
            ' label never describes a file that was not accepted.
            If Not IsValidAssemblyInformation(selectedFile) Then
                Dim msg As String
                Dim caption As String = MessageManager.GetText("InfomationTitle")
                msg = MessageManager.GetText("InformationErrorNoLinkFile")
                System.Windows.Forms.MessageBox.Show(msg, caption)
                lblVerupToolVersion.Text = MessageManager.GetText("lblInitVersionStr")
                Exit Sub
            End If
            tbTgtFileName.Text = selectedFile
            ' The tool path is stored before its version is read, because RefreshMasterVersionStr
            ' looks for Version.ini in folders beside the tool.
            Call RefreshMasterVersionStr(selectedFile)
        End If
    End Sub

    ''' <summary>バージョンアップ起動ボタンクリック処理</summary>
    Private Sub btnVersionUp_Click(sender As System.Object, e As System.EventArgs) Handles btnVersionUp.Click
        Dim coreRaPath As String = FZ_FormBase.FZ_FormBase.GetCoreRAPath()
        Dim remoteConnect As Integer = 1

        ' EndEdit commits a pending check-box edit, so getTargetListCheckedCnt and the worker see
        ' the latest marks.
        Call DGV_List.EndEdit()
        Try
            ' A running search is stopped first; bCancel tells its reading loop to end.
            If Not proc Is Nothing AndAlso proc.HasExited = False Then
                bCancel = True
                proc.Kill()
                proc.WaitForExit()
            End If

            If tbTgtFileName.Text = "" Then
                Dim msg As String
                Dim caption As String = MessageManager.GetText("InfomationTitle")
                msg = MessageManager.GetText("InformationErrorNoSelectTool")
                System.Windows.Forms.MessageBox.Show(msg, caption)
                Exit Sub
            End If

            ' Checked rows are counted whatever their line number. The worker later skips checked
            ' rows whose line is not 0.
            If getTargetListCheckedCnt() < 1 Then
                Dim msg As String
                Dim caption As String = MessageManager.GetText("InfomationTitle")
                msg = MessageManager.GetText("InformationErrorNoSelectIP")
                System.Windows.Forms.MessageBox.Show(msg, caption)
                Exit Sub
            End If

            ' The new thread only marshals ExecBatchRemoteVerup back with Invoke. The batch itself
            ' therefore runs on the UI thread, and this thread waits until it returns.
            backUpThread = New System.Threading.Thread(AddressOf ExecBatchRemoteVerup)
            backUpThread.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>バージョンアップタブ処理停止ボタン処理</summary>
    Private Sub btnVersionUpStop_Click(sender As System.Object, e As System.EventArgs) Handles btnVersionUpStop.Click
        ' Only clears runnigFlag; no running step or process is interrupted.
        runnigFlag = False
    End Sub

    ''' <summary>バージョンアップツールのファイル情報確認</summary>
    Private Function IsValidAssemblyInformation(ByVal filePathVerup As String) As Boolean
        Try
            ' All three version-info fields must equal fixed strings, so a file lacking any of
            ' them is rejected. GetVersionInfo throws for a missing file, and the Catch turns that
            ' into False.
            Dim verInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(filePathVerup)
            If verInfo.CompanyName = "OMRON" AndAlso verInfo.FileDescription = "FH/FHV_Remote_Firmware_Upgrade_Tool" AndAlso verInfo.Comments = "FH/FHV_Remote_Firmware_Upgrade_Tool" Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>マスタバージョン表示更新</summary>
    Private Sub RefreshMasterVersionStr(ByVal filePathVerup As String)
        Dim versionIniPath As String
        Dim versionIni As IniFile
        Dim dateStr, machineStr, versionStr As String
        Dim toolFolder As String = Path.GetDirectoryName(filePathVerup)

        versionIniPath = ""
        ' Checks six fixed subfolders beside the tool in a set order and uses the Version.ini in
        ' the first one found. Later folders are ignored even when present.
        If File.Exists(toolFolder & "\FH2-XXX\Version.ini") Then
            versionIniPath = toolFolder & "\FH2-XXX\Version.ini"
        ElseIf File.Exists(toolFolder & "\FHL-XXX\Version.ini") Then
            versionIniPath = toolFolder & "\FHL-XXX\Version.ini"
        ElseIf File.Exists(toolFolder & "\FH-XXX\Version.ini") Then
            versionIniPath = toolFolder & "\FH-XXX\Version.ini"
        ElseIf File.Exists(toolFolder & "\FHV7-XXX\Version.ini") Then
            versionIniPath = toolFolder & "\FHV7-XXX\Version.ini"
        ElseIf File.Exists(toolFolder & "\FH2-XXX-H\Version.ini") Then
            versionIniPath = toolFolder & "\FH2-XXX-H\Version.ini"
        ElseIf File.Exists(toolFolder & "\FH-XXX-H\Version.ini") Then
            versionIniPath = toolFolder & "\FH-XXX-H\Version.ini"
        End If

        versionIni = New IniFile(versionIniPath, System.Text.Encoding.Unicode)
        ' Missing keys fall back to dash strings, so the label always shows three fields. Example:
        ' Machine, Version and Date read as A, B and C give "A B C".
        machineStr = versionIni.GetString("Version", "Machine", "-----")
        versionStr = versionIni.GetString("Version", "Version", "-------")
        dateStr = versionIni.GetString("Version", "Date", "---------")
        lblVerupToolVersion.Text = String.Format("{0} {1} {2}", machineStr, versionStr, dateStr)
    End Sub

    ''' <summary>チェックされた行数を取得</summary>
    Private Function getTargetListCheckedCnt() As Integer
        Dim checkedCount As Integer = 0
        Dim eachIpAddressData As DataGridViewRow

        For Each eachIpAddressData In DGV_List.Rows
            ' CBool treats an unset cell value (Nothing) as False, so rows that were never touched
            ' count as unchecked.
            If CBool(eachIpAddressData.Cells("checkBox").Value) Then
                checkedCount = checkedCount + 1
            End If
        Next

        Return checkedCount
    End Function

    ''' <summary>一括リモートバージョンアップ</summary>
    Private Function ExecBatchRemoteVerup() As Boolean
        Dim result As Boolean = True

        ' Called from backUpThread. The Invoke re-enters this function on the UI thread and blocks
        ' the caller until the whole batch returns its result.
        If InvokeRequired Then
            Return CBool(Invoke(New ExecBatchRemoteVerupDelegate(AddressOf ExecBatchRemoteVerup)))
        End If

        Try
            ' Buttons are locked and runnigFlag is set True before the rows are marked, and the
            ' buttons are unlocked after the batch.
            Call RunningKeyInvalid()
            Call listRunInitDispVerup()
            result = ExecBatchRemoteVerupSub()
            Call RunningKeyValid()
        Catch ex As Exception
            result = False
        End Try

        Return result
    End Function

    ''' <summary>一括リモートバージョンアップ（内部）</summary>
    Private Function ExecBatchRemoteVerupSub() As Boolean
        Dim result As Boolean = True
        Dim rowIndex As Integer = 0
        Dim verupStatus As Integer = 0
        Dim cellStr As String
        Dim retCode As Integer
        Dim coreRaPath As String
        Dim remoteConnect As Integer
        Dim execResult As Integer
        Dim errResult As Integer

        Try
            ' Walks the list positions as grid rows. Only checked rows with line number 0 are
            ' upgraded; every other row goes straight to the stop check at the end of the loop.
            For rowIndex = 0 To IPAddressRecentList.Count - 1
                ' Every row, checked or not, is scrolled to the top of the view when the loop
                ' reaches it, so progress stays visible.
                DGV_List.FirstDisplayedScrollingRowIndex = rowIndex
                cellStr = DGV_List.Rows(rowIndex).Cells("IPAddress").Value.ToString()

                ' And, unlike AndAlso, evaluates both sides, so extractLineNo parses every row's
                ' text even when the row is unchecked.
                If CBool(DGV_List.Rows(rowIndex).Cells("checkBox").Value) And extractLineNo(cellStr) = 0 Then
                    coreRaPath = FZ_FormBase.FZ_FormBase.GetCoreRAPath()
                    remoteConnect = 1
                    execResult = 0
                    verupStatus = UpgradeStatusKind.Running
                    Call writeVerupResult(verupStatus, rowIndex)

                    ' Each row opens its own target selection. The row continues only when both
                    ' the selection call and the remote operation status report 0; otherwise it is
                    ' treated as a failed run.
                    retCode = SetCoreRAInfo(coreRaPath, remoteConnect, extractIPAddress(cellStr), extractLineNo(cellStr))
                    If retCode = 0 AndAlso GetRemoteOperationStatus() = 0 Then
                        ' A declined login resets the row to InitState. If Stop has not been
                        ' pressed, the batch moves on to the next row; otherwise it ends without
                        ' marking an error.
                        If Not CheckAccessFunction("\\CentralizedManager") Then
                            verupStatus = UpgradeStatusKind.InitState
                            Call writeVerupResult(verupStatus, rowIndex)
                            If runnigFlag Then
                                Continue For
                            End If
                            Exit Try
                        End If
                        ' The tool is given this program's folder, quoted so that paths with
                        ' spaces survive. A negative return counts as failure.
                        execResult = FZ_FormBase.FZ_FormBase.Execute(tbTgtFileName.Text, """" & Application.StartupPath & """")
                    Else
                        execResult = -1
                    End If

                    ' RunerrProc answers 0 to abort the batch (Finally then marks the row
                    ' ErrorOccur), 1 to retry the row, and 2 to skip it. Retry works by
                    ' decrementing rowIndex before Continue For, whose step adds 1 back: rowIndex
                    ' 3 becomes 2, then 3 again.
                    If execResult < 0 Then
                        errResult = RunerrProc(rowIndex, MessageManager.GetText("caption6"), 0)
                        Select Case errResult
                            Case 0
                                result = False
                                Exit Try
                            Case 1
                                rowIndex = rowIndex - 1
                                Continue For
                            Case 2
                                Continue For
                        End Select
                    Else
                        verupStatus = UpgradeStatusKind.Complete
                    End If
                    Call writeVerupResult(verupStatus, rowIndex)
                End If

                ' Stop is checked only after each row, so the row in progress always finishes
                ' first. Pending window messages, including a Stop click, are handled here.
                Call Application.DoEvents()
                If Not runnigFlag Then
                    Exit Try
                End If
            Next
        Catch ex As Exception
            result = False
        Finally
            ' Only an abort or an exception marks the current row as ErrorOccur. After a normal
            ' finish or a Stop, result is still True.
            If Not result Then
                verupStatus = UpgradeStatusKind.ErrorOccur
                Call writeVerupResult(verupStatus, rowIndex)
            End If
            ' The core session is ended whether the loop finished, stopped or failed.
            Dim ncoreRaNo As Integer = GetCoreRANo()
            TerminateCoreRAProcess(ncoreRaNo)
        End Try

        Return result
    End Function

    ''' <summary>セル文字列からIPアドレスを取り出す</summary>
    Private Function extractIPAddress(ByVal cellStr As String) As String
        ' Returns the text before the first "(", trimmed. Example: "abc (Line12) ..." gives "abc".
        ' A cell without "(" makes IndexOf return -1, and Substring then throws.
        Return cellStr.Substring(0, cellStr.IndexOf("(")).Trim()
    End Function

    ''' <summary>セル文字列からライン番号を取り出す</summary>
    Private Function extractLineNo(ByVal cellStr As String) As Integer
        Dim endNo As Integer
        ' Returns the characters between "Line" and the first ")". Example: in "abc (Line12)",
        ' "Line" starts at 5, so the start is 9; ")" is at 11, Substring(9, 2) is "12", and the
        ' result is 12. CInt throws if those characters are not a number.
        Dim startNo As Integer = cellStr.IndexOf("Line") + 4
        endNo = cellStr.IndexOf(")")
        Return CInt(cellStr.Substring(startNo, endNo - startNo))
    End Function

    ''' <summary>リスト更新(バージョンアップ実行時)</summary>
    Private Sub listRunInitDispVerup()
        Dim verupStatus As Integer = 0
        Dim cellStr As String
        Dim i As Integer
        For i = 0 To IPAddressRecentList.Count - 1
            cellStr = DGV_List.Rows(i).Cells("IPAddress").Value.ToString()
            If CBool(DGV_List.Rows(i).Cells("checkBox").Value) And extractLineNo(cellStr) = 0 Then
                verupStatus = UpgradeStatusKind.InitState
            Else
                verupStatus = UpgradeStatusKind.Excluded
            End If
            Call writeVerupResult(verupStatus, i)
        Next
    End Sub

    ''' <summary>バージョンアップ結果表示</summary>
    Private Sub writeVerupResult(ByVal status As Integer, ByVal targetRowNum As Integer)
        ' status is an UpgradeStatusKind value used as the table row. The text comes from the
        ' message table by key, and a status outside 0 to 4 throws an index error.
        DGV_List.Rows(targetRowNum).Cells("Result").Value = MessageManager.GetText(UpgradeStatusKindList(status, 0).ToString())
        DGV_List.Rows(targetRowNum).Cells("Result").Style.BackColor = CType(UpgradeStatusKindList(status, 1), System.Drawing.Color)
    End Sub
#End Region

#Region "Set Target"
    ''' <summary>リフレクトタブ ターゲット選択処理</summary>
    Private Sub ReftgtModeChng(sender As System.Object, e As System.EventArgs) Handles ReftgtMode.SelectedIndexChanged
        ' The reflect combo lists only system variable and scene data (see SetTargetList). Adding
        ' 1 maps index 0 to 1 and index 1 to 2 in the shared targetMode numbering; an index of -1
        ' (nothing selected) gives 0.
        targetMode = ReftgtMode.SelectedIndex + 1
        Select Case targetMode
            Case 0                                      'system setting
                RefSceneLbl.Visible = False
                RefSceneNo.Visible = False
                RefCurrentScn.Visible = False
                RefSceneNoNum.Visible = False
            Case 1                                      'system variable
                RefSceneLbl.Visible = False
                RefSceneNo.Visible = False
                RefCurrentScn.Visible = False
                RefSceneNoNum.Visible = False
            Case 2                                      'scene data
                RefSceneLbl.Visible = True
                RefSceneNo.Visible = True
                RefCurrentScn.Visible = True
                RefSceneNoNum.Visible = True
                ' Switching to scene data shows the scene controls preset to the current scene,
                ' with the number spinner disabled.
                RefCurrentScn.Checked = True
                RefSceneNoNum.Enabled = False
        End Select

        ' A previously chosen file may not fit the new target kind, so the shown path is cleared.
        RefFileName.Text = ""
    End Sub

    ''' <summary>コレーションタブ ターゲット選択処理</summary>
    Private Sub ColltgtModeChng(sender As System.Object, e As System.EventArgs) Handles ColltgtMode.SelectedIndexChanged
        ' The collation combo has all three kinds, so its index equals targetMode directly.
        targetMode = ColltgtMode.SelectedIndex
        Select Case targetMode
            Case 0                                      'system setting
                CollSceneLbl.Visible = False
                CollSceneNo.Visible = False
                CollCurrentScn.Visible = False
                CollSceneNoNum.Visible = False
            Case 1                                      'system variable
                CollSceneLbl.Visible = False
                CollSceneNo.Visible = False
                CollCurrentScn.Visible = False
                CollSceneNoNum.Visible = False
            Case 2                                      'scene data
                CollSceneLbl.Visible = True
                CollSceneNo.Visible = True
                CollCurrentScn.Visible = True
                CollSceneNoNum.Visible = True
                CollCurrentScn.Checked = True
                CollSceneNoNum.Enabled = False
        End Select
        CollFileName.Text = ""
    End Sub

    ''' <summary>バックアップタブ ターゲット選択処理</summary>
    Private Sub BacktgtModeChng(sender As System.Object, e As System.EventArgs) Handles BacktgtMode.SelectedIndexChanged
        ' Same mapping as collation. Unlike the other tabs, the chosen backup folder is kept when
        ' the kind changes.
        targetMode = BacktgtMode.SelectedIndex
        Select Case targetMode
            Case 0                                      'system setting
                BackSceneLbl.Visible = False
                BackSceneNo.Visible = False
                BackCurrentScn.Visible = False
                BackSceneNoNum.Visible = False
            Case 1                                      'system variable
                BackSceneLbl.Visible = False
                BackSceneNo.Visible = False
                BackCurrentScn.Visible = False
                BackSceneNoNum.Visible = False
            Case 2                                      'scene data
                BackSceneLbl.Visible = True
                BackSceneNo.Visible = True
                BackCurrentScn.Visible = True
                BackSceneNoNum.Visible = True
                BackCurrentScn.Checked = True
                BackSceneNoNum.Enabled = False
        End Select
    End Sub

#End Region

#Region "File Select"
    ''' <summary>リフレクトタブ ファイル選択処理</summary>
    Private Sub RefFileSel_Click(sender As System.Object, e As System.EventArgs) Handles RefFileSel.Click
        Dim _openDlg As New OpenFileDialog

        ' The dialog starts in the base data folder only until a reflect file has been picked
        ' once.
        If RefFileNameStr = "" Then
            _openDlg.InitialDirectory = _folderName         '初回はIniファイルパス指定
        End If

        '選択タブによる使用ファイルの設定
        Dim currentTargetMode As Integer = targetMode
        ' targetMode 0 arises only before a reflect kind is picked. It is treated as system
        ' variable because the reflect tab has no system-setting kind.
        If currentTargetMode = 0 Then
            currentTargetMode = 1
        End If
        Select Case currentTargetMode
            Case 0                                      'system setting
                _openDlg.FileName = "*.ini"
                _openDlg.Filter = "*.ini | *.*"
            Case 1                                      'system variable
                _openDlg.FileName = "*.csv"
                _openDlg.Filter = "*.csv | *.*"
            Case 2                                      'scene data
                _openDlg.FileName = "*.scn"
                _openDlg.Filter = "*.scn | *.* "
        End Select

        _openDlg.Title = MessageManager.GetText("Message5")
        _openDlg.RestoreDirectory = True

        If _openDlg.ShowDialog() = DialogResult.OK Then
            RefFileName.Text = _openDlg.FileName
            ' SafeFileName is the name without folders. The reflect jobs upload the file under
            ' this name to the unit's RAM disk.
            RefFileNameStr = _openDlg.SafeFileName
        End If
    End Sub

    ''' <summary>コレーションタブ ファイル選択処理</summary>
    Private Sub CollFileSel_Click(sender As System.Object, e As System.EventArgs) Handles CollFileSel.Click
        Dim _openDlg As New OpenFileDialog

        If CollFileNameStr = "" Then
            _openDlg.InitialDirectory = _folderName         '初回はIniファイルパス指定
        End If

        ' Uses targetMode as it is, since the collation combo covers all three kinds.
        Select Case targetMode
            Case 0                                      'system setting
                _openDlg.FileName = "*.ini"
                _openDlg.Filter = "*.ini | *.*"
            Case 1                                      'system variable
                _openDlg.FileName = "*.csv"
                _openDlg.Filter = "*.csv | *.*"
            Case 2                                      'scene data
                _openDlg.FileName = "*.scn"
                _openDlg.Filter = "*.scn | *.* "
        End Select

        _openDlg.Title = MessageManager.GetText("Message5")
        _openDlg.RestoreDirectory = True

        If _openDlg.ShowDialog() = DialogResult.OK Then
            CollFileName.Text = _openDlg.FileName
            CollFileNameStr = _openDlg.SafeFileName
        End If
    End Sub

    ''' <summary>バックアップタブ フォルダ選択処理</summary>
    Private Sub BackFolderSel_Click(sender As System.Object, e As System.EventArgs) Handles BackFolderSel.Click
        Dim objFBD As New System.Windows.Forms.FolderBrowserDialog

        objFBD.Description = MessageManager.GetText("BackUpFoldSelect")
        objFBD.RootFolder = Environment.SpecialFolder.Desktop
        objFBD.ShowNewFolderButton = True
        ' The dialog starts at the current destination, which MainForm_load set to the base data
        ' folder.
        objFBD.SelectedPath = BackFolderName.Text

        If (objFBD.ShowDialog(Me) = DialogResult.OK) Then
            BackFolderName.Text = objFBD.SelectedPath
        End If
    End Sub
#End Region

    ''' <summary>タブ選択処理</summary>
    Private Sub TabActChange(sender As System.Object, e As System.EventArgs) Handles TabRunAct.SelectedIndexChanged
        Try
            ' targetMode, selScnNo and selScnSelect are shared, so each tab is refreshed from them
            ' when entered. Setting SelectedIndex fires that tab's change handler when the index
            ' differs; the handler rewrites targetMode and clears the reflect or collation file
            ' path. Any exception is swallowed, leaving the remaining controls as they were.
            Select Case TabRunAct.SelectedIndex
                Case 0          'reflect
                    Dim selNo As Integer
                    ' Converts the shared numbering back to a reflect combo index. Example:
                    ' leaving collation on system setting (0) selects index 0 here, and the
                    ' reflect handler then sets targetMode to 1.
                    If targetMode = 0 Then
                        selNo = 0
                    Else
                        selNo = targetMode - 1
                    End If
                    ReftgtMode.SelectedIndex = selNo
                    ' Setting a spinner's Value also fires its ValueChanged handler, which writes
                    ' the same number back into selScnNo.
                    RefSceneNoNum.Value = selScnNo
                    If selScnSelect = 0 Then
                        RefCurrentScn.Checked = True
                        RefSceneNoNum.Enabled = False
                    Else
                        RefSceneNo.Checked = True
                        RefSceneNoNum.Enabled = True
                    End If
                Case 1          'collation
                    ColltgtMode.SelectedIndex = targetMode
                    CollSceneNoNum.Value = selScnNo
                    If selScnSelect = 0 Then
                        CollCurrentScn.Checked = True
                        CollSceneNoNum.Enabled = False
                    Else
                        CollSceneNo.Checked = True
                        CollSceneNoNum.Enabled = True
                    End If
                Case 2          'backup
                    BacktgtMode.SelectedIndex = targetMode
                    BackSceneNoNum.Value = selScnNo
                    If selScnSelect = 0 Then
                        BackCurrentScn.Checked = True
                        BackSceneNoNum.Enabled = False
                    Else
                        BackSceneNo.Checked = True
                        BackSceneNoNum.Enabled = True
                    End If
            End Select
        Catch ex As Exception
            ' Nuttng to do.
        End Try
    End Sub

#Region "RunBtn Click"
    ''' <summary>リフレクト起動ボタンクリック処理</summary>
    Private Sub RefRunBtn_Click(sender As System.Object, e As System.EventArgs) Handles RefRunBtn.Click
        ' Results are reset before any checks, so the grid shows InitState or Excluded even if the
        ' run is then refused.
        Call listRunInitDisp()
        Call DGV_List.EndEdit()
        Dim msg As String = MessageManager.GetText("Message2")
        Dim caption As String = MessageManager.GetText("ReflectLbl")
        Dim result As DialogResult

        'スレッドを起動する
        If Not proc Is Nothing AndAlso proc.HasExited = False Then
            bCancel = True
            proc.Kill()
            proc.WaitForExit()
        End If

        ' The empty-path check comes after the search has been stopped, and the search is not
        ' restarted when the run is refused.
        If RefFileName.Text = "" Then
            System.Windows.Forms.MessageBox.Show(MessageManager.GetText("Message11"), caption)
            Exit Sub
        End If
        'リスト選択の有無
        Call selectIPAddress()
        ' selectIPAddress refreshes IPAddressSelectList, which the worker functions read row by
        ' row instead of the check boxes.
        If IPAddressSelectList.Count > 0 Then
            result = MessageBox.Show(msg, caption, MessageBoxButtons.OKCancel)
            If result = vbOK Then
                ' Same mapping as RefFileSel: a kind still at 0 runs the system-variable reflect.
                Dim currentTargetMode As Integer = targetMode
                If currentTargetMode = 0 Then
                    currentTargetMode = 1
                End If
                ' Scrolls to the top so that RunningListInvalid, which moves the view one row at a
                ' time, follows the worker from row 0.
                DGV_List.FirstDisplayedScrollingRowIndex = 0
                'select Reflect function by targetMode
                Select Case currentTargetMode
                    Case 0                                      'system setting
                        msg = MessageManager.GetText("SysMsg")
                        result = MessageBox.Show(msg, caption, MessageBoxButtons.OKCancel)
                        If result = vbOK Then
                            backUpThread = New System.Threading.Thread(AddressOf SysSetReflect)
                            backUpThread.Start()
                        End If
                    Case 1                                      'system variable
                        backUpThread = New System.Threading.Thread(AddressOf SysVariableReflect)
                        backUpThread.Start()
                    Case 2                                      'scene data
                        backUpThread = New System.Threading.Thread(AddressOf SceneDataReflect)
                        backUpThread.Start()
                End Select
            End If
        Else
            '選択リストなし→メッセージ出力
            System.Windows.Forms.MessageBox.Show(MessageManager.GetText("Message1"), caption)
        End If

    End Sub

    ''' <summary>コレーション起動ボタンクリック処理</summary>
    Private Sub CollRunBtn_Click(sender As System.Object, e As System.EventArgs) Handles CollRunBtn.Click
        ' Runs entirely on the UI thread and handles exactly one checked entry, unlike the other
        ' jobs.
        Dim coreRaPath As String = FZ_FormBase.FZ_FormBase.GetCoreRAPath()
        Dim remoteConnect As Integer = 1
        Dim result As Boolean = True
        Dim caption As String = MessageManager.GetText("Collation")

        ' For the system setting and system variable kinds, the comparison tool gets this local
        ' path. For scene data it is replaced by the RAM-disk path of the uploaded copy.
        Dim m_FilePathAtFZ As String = CollFileName.Text
        Dim i As Integer

        Call listRunInitDisp()
        Call DGV_List.EndEdit()
        'スレッド起動
        If Not proc Is Nothing AndAlso proc.HasExited = False Then
            bCancel = True
            proc.Kill()
            proc.WaitForExit()
        End If

        If CollFileName.Text = "" Then
            System.Windows.Forms.MessageBox.Show(MessageManager.GetText("Message11"), caption)
            Exit Sub
        End If
        Try
            'リストの選択確認
            Call selectIPAddress()
            ' With no entry checked, or more than one, a message is shown and the method returns;
            ' Finally still ends the core session.
            If IPAddressSelectList.Count = 0 Then
                '選択なし→処理抜け
                System.Windows.Forms.MessageBox.Show(MessageManager.GetText("Message1"), caption)
                Exit Sub
            ElseIf IPAddressSelectList.Count > 1 Then
                '複数選択→処理抜け
                System.Windows.Forms.MessageBox.Show(MessageManager.GetText("Message7"), caption)
                Exit Sub
            End If
            '単数選択→データセット
            Dim selectStr As String = IPAddressSelectList(0).ToString()
            Dim address As String = selectStr.Substring(0, selectStr.IndexOf(":"))
            Dim lineStr As String = selectStr.Substring(selectStr.IndexOf(":") + 1)
            Dim line As Integer = Integer.Parse(lineStr.ToString())

            Dim cRaNo As Integer
            '選択リストと枚数一致のとき
            For i = 0 To DGV_List.Rows.Count
                Dim chkFlag As Boolean = DGV_List.Rows(i).Cells("checkBox").Value
                If chkFlag Then
                    DGV_List.Rows(i).Cells("Result").Value = MessageManager.GetText("startmsg")
                    Exit For
                End If
            Next
            'start
            cRaNo = SetCoreRAInfo(coreRaPath, remoteConnect, address, line)
            ' Exit Sub inside the Try still runs Finally. Whenever result is False, Finally marks
            ' the row as Error, restarts measurement and ends the session.
            If cRaNo = -1 Then                              'the assign cRaNo is already used.
                result = False
                Exit Sub
            End If

            'take deta as receive side device
            cRaNo = FZ_PanDAForm.FZ_PanDAForm.MeasureStop(1)             'dETAを停止状態に設定
            ' Measurement is stopped before any settings are touched, with argument 1 as in every
            ' job; a nonzero return aborts.
            If cRaNo <> 0 Then
                result = False
                Exit Sub
            End If

            'チェックOFF処理追加
            If Not CheckAccessFunction("\\CentralizedManager") Then                              'dETAをMeasure停止状態にする。
                ' A declined login restarts measurement and resets the row. result stays True, so
                ' Finally marks no error.
                cRaNo = FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
                DGV_List.Rows(i).Cells("Result").Value = MessageManager.GetText("InitState")
                Exit Sub
            End If

            'maste source selected コレーション先がシーンデータの場合、FTP転送
            If targetMode = 2 Then
                Dim fileName As String
                Dim filePath As String
                Dim fzPath As String
                fileName = CollFileNameStr
                filePath = CollFileName.Text
                fzPath = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.ComDataPath)
                ' Device-side path of the uploaded scene: the unit's common data path plus RAMDisk
                ' and the chosen file name, matching the FTP target below.
                m_FilePathAtFZ = fzPath & "RAMDisk\" & fileName
                '9.ステータス変更
                DGV_List.Rows(i).Cells("Result").Value = MessageManager.GetText("Transferring")
                ' Anonymous FTP into the unit's RAMDisk folder. A failed upload removes any
                ' partial file on the unit before the method returns.
                Dim ftpUri As String = "ftp://" & address & "/RAMDisk/" & fileName
                If File.Exists(filePath) Then
                    '5.対象ファイルを指定したシーンデータのファイルをFTP/PCスロットでFZ-Sに転送
                    result = FTPControl.UploadFile(ftpUri, "anonymous", "", filePath, True)
                    If Not result Then
                        FZ_FormBase.FZ_FormBase.RemoveFile(m_FilePathAtFZ)
                        Exit Sub
                    End If

                Else
                    result = False
                    Exit Sub
                End If
            End If
            '2.各プロセッサユニットで下記実行
            '①変換元の指定をしたメモリマップ種別をシーンデータからシステム設定値へ変換する。
            '②テンポラリ・シーンmemオブジェクトに変換元の内容を保持する。
            '③テンポラリ・シーンmemオブジェクトの保持情報をテンポラリ・システム設定値にコピーするオブジェクトに渡し実行する。
            Dim targetKind As Integer = targetMode
            Dim cmpMode As Integer = 1
            Dim srcSceneNo As Integer = selScnNo
            ' In current-scene mode the selected unit reports which scene is active, so the number
            ' comes from that unit.
            If selScnSelect = 0 Then                        'check current Scenen
                srcSceneNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()
            End If

            Dim sameName As Integer = 0
            Dim filePathAtFZ As String = m_FilePathAtFZ
            ' The argument string is the kind, compare mode 1, the source scene, the same-name
            ' flag 0, then the quoted file path. Example: scene data with current scene 5 and file
            ' x.scn gives 2 1 5 0 followed by the quoted RAM-disk path of x.scn.
            Dim arg As String = targetKind.ToString & " " & cmpMode.ToString & " " & srcSceneNo.ToString & " " & sameName.ToString & " """ & filePathAtFZ & """"

            ' A negative return from the tool counts as failure; for scene data the uploaded file
            ' is removed in that case.
            cRaNo = FZ_FormBase.FZ_FormBase.Execute(Path.Combine(FZ_FormBase.FZ_FormBase.GetCoreRAPath(), SETTING_COMPARE), arg)
            If cRaNo < 0 Then                              '処理エラー→処理終了
                If targetMode = 2 Then FZ_FormBase.FZ_FormBase.RemoveFile(m_FilePathAtFZ)  'RAMDiskにアップロードしたファイルを削除
                result = False
                Exit Sub
            End If

            '6.対象ファイルを、RAMDisk上から削除する。
            If targetMode = 2 Then cRaNo = FZ_FormBase.FZ_FormBase.RemoveFile(m_FilePathAtFZ)     'Uploadファイル削除（DEL202）
            ' Only scene data uploads a file. For the other kinds cRaNo still holds the tool's
            ' non-negative result, so this check passes.
            If cRaNo < 0 Then                              '処理エラー→処理終了
                result = False
                Exit Sub
            End If

            'コレーション準備終了のステータスに設定
            DGV_List.Rows(i).Cells("Result").Value = MessageManager.GetText("ReflectLblEnd")

            ' Measurement is restarted before the optional flash save.
            cRaNo = FZ_PanDAForm.FZ_PanDAForm.MeasureStart()               'dETAをMeasure開始状態にする。
            If cRaNo <> 0 Then
                result = False
                Exit Sub
            End If

            ' For the variable and scene kinds the user may write the result to flash. The
            ' system-setting kind is never saved here.
            If targetMode <> 0 Then
                Dim save_result As DialogResult = MessageBox.Show(MessageManager.GetText("Message13"), MessageManager.GetText("Collation"), MessageBoxButtons.OKCancel)
                If save_result = Windows.Forms.DialogResult.OK Then
                    cRaNo = SaveSettingToFlash()
                    If cRaNo <> 0 Then
                        result = False
                        Exit Sub
                    End If
                End If
            End If


        Catch ex As Exception
            ' On an exception the uploaded scene file is removed so nothing is left on the unit's
            ' RAM disk.
            If targetMode = 2 Then FZ_FormBase.FZ_FormBase.RemoveFile(m_FilePathAtFZ)   '失敗したらファイル削除
            result = False
        Finally
            ' All failure paths meet here: Error text on red and measurement restarted. The core
            ' session is ended on every exit.
            If result = False Then
                'コレーションの処理がうまくいかなかったとき
                DGV_List.Rows(i).Cells("Result").Value = MessageManager.GetText("Error")
                DGV_List.Rows(i).Cells("Result").Style.BackColor = System.Drawing.Color.Red
                '7.FZ-Sをコレーション不可状態に管理する
                FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
            End If
            Dim ncoreRaNo As Integer = GetCoreRANo()
            TerminateCoreRAProcess(ncoreRaNo)
        End Try
    End Sub

    ''' <summary>バックアップ起動ボタンクリック処理</summary>
    Private Sub BackRunBtn_Click(sender As System.Object, e As System.EventArgs) Handles BackRunBtn.Click
        ' Same checks as reflect, but without a confirmation dialog. The backup kind is taken
        ' straight from targetMode (0 to 2).
        Dim caption As String = MessageManager.GetText("caption6")

        Call listRunInitDisp()
        Call DGV_List.EndEdit()
        'スレッド起動
        If Not proc Is Nothing AndAlso proc.HasExited = False Then
            bCancel = True
            proc.Kill()
            proc.WaitForExit()
        End If
        If BackFolderName.Text = "" Then
            System.Windows.Forms.MessageBox.Show(MessageManager.GetText("Message14"), caption)
            Exit Sub
        End If
        Call selectIPAddress()
        If IPAddressSelectList.Count > 0 Then
            ' The view is scrolled to the top before the worker starts.
            DGV_List.FirstDisplayedScrollingRowIndex = 0
            Select Case targetMode
                Case 0          'system setting
                    backUpThread = New System.Threading.Thread(AddressOf SysSetBakUp)
                    backUpThread.Start()
                Case 1          'system variable
                    backUpThread = New System.Threading.Thread(AddressOf SysVariableBakUp)
                    backUpThread.Start()
                Case 2          'scene data
                    backUpThread = New System.Threading.Thread(AddressOf SceneDataBakUp)
                    backUpThread.Start()
            End Select
        Else
            '選択リストなし→メッセージ出力
            System.Windows.Forms.MessageBox.Show(MessageManager.GetText("Message1"), caption)
        End If
    End Sub
#End Region
#Region "ボタン操作処理"
    ''' <summary>
    ''' 照合ボタン クリック時発生
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BtnCmp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim msg As String
        Dim caption As String
        Dim result As DialogResult
        msg = "Start simple matching of the selected IpAddress"
        caption = "Simple verification"

        result = MessageBox.Show(msg, caption, MessageBoxButtons.OKCancel)

        If result = DialogResult.OK Then
            If Not proc Is Nothing AndAlso proc.HasExited = False Then
                bCancel = True
                proc.Kill()
                proc.WaitForExit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' リスト更新ボタン クリック時発生
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BtnUpdate_Click(sender As Object, e As System.EventArgs) Handles BtnUpdate.Click
        ' The current search is stopped before connectIPAddress clears bCancel and starts a new
        ' one, so only one search process runs at a time.
        If Not proc Is Nothing AndAlso proc.HasExited = False Then
            bCancel = True
            proc.Kill()
            proc.WaitForExit()
        End If
        'search the IpAddress
        Call connectIPAddress()
    End Sub
#End Region

#Region "List操作処理"
    ''' <summary>
    ''' リスト情報を名前を付けて保存 ファイルメニュー選択
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ListSave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveConfigurationToolStripMenuItem.Click
        Dim _saveDlg As New SaveFileDialog
        Try
            ' ファイルパスを設定する
            If _ListSaveDirectory = "" Then
                _saveDlg.InitialDirectory = _folderName         '初回はIniファイルパス指定
            Else
                _saveDlg.InitialDirectory = System.IO.Path.GetDirectoryName(_ListSaveDirectory)
            End If
            _saveDlg.FileName = "*.ini"
            _saveDlg.Filter = "*.ini|*.*"
            _saveDlg.Title = MessageManager.GetText("Message4")
            _saveDlg.RestoreDirectory = False

            If _saveDlg.ShowDialog() = DialogResult.OK Then
                Dim result As DialogResult
                ' The working list is copied as it is. An existing target file is overwritten only
                ' after OK.
                If File.Exists(_saveDlg.FileName) Then
                    result = MessageBox.Show(MessageManager.GetText("Message16"), MessageManager.GetText("caption8"), MessageBoxButtons.OKCancel)
                    If result = DialogResult.OK Then
                        FileCopy(IniFileNamePath, _saveDlg.FileName)
                        _ListSaveDirectory = _saveDlg.FileName
                    End If
                Else
                    FileCopy(IniFileNamePath, _saveDlg.FileName)
                    _ListSaveDirectory = _saveDlg.FileName
                End If
            End If
        Catch ex As Exception
            ' Copy errors, such as a locked target file, are shown in a message instead of being
            ' thrown.
            MessageBox.Show(ex.Message, MessageManager.GetText("caption8"))
        End Try
    End Sub

    ''' <summary>
    ''' リスト情報を読み込む ファイルメニュー選択
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ListLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadConfigurationToolStripMenuItem.Click
        Dim _openDlg As New OpenFileDialog
        Try
            If _ListSaveDirectory = "" Then
                _openDlg.InitialDirectory = _folderName         '初回はIniファイルパス指定
            Else
                _openDlg.InitialDirectory = System.IO.Path.GetDirectoryName(_ListSaveDirectory)
            End If

            '.iniファイルのパスを設定する。
            _openDlg.FileName = "*.ini"
            _openDlg.Filter = "*.ini | *.*"
            _openDlg.Title = MessageManager.GetText("Message5")
            _openDlg.RestoreDirectory = False

            If _openDlg.ShowDialog() = DialogResult.OK Then
                '選択したファイルをコピーする
                If File.Exists(IniFileNamePath) Then
                    Dim result As DialogResult
                    result = MessageBox.Show(MessageManager.GetText("Message9"), MessageManager.GetText("caption4"), MessageBoxButtons.OKCancel)
                    If result = DialogResult.Cancel Then                '上書きキャンセル→処理抜け
                        Exit Sub
                    End If
                End If
                _ListSaveDirectory = _openDlg.FileName
                Dim loadIniFile As New IniFile(_openDlg.FileName, System.Text.Encoding.Unicode)
                ' Only files with an Entry section are accepted. Otherwise nothing is copied and
                ' the grid stays as it was.
                If loadIniFile.ChkSection("Entry") = True Then
                    ' Clearing the selection makes the reloaded rows come back unchecked, because
                    ' UpdateDataGridView checks only the entries found in IPAddressSelectList.
                    Call IPAddressSelectList.Clear()
                    FileCopy(_openDlg.FileName, IniFileNamePath)
                    'リストクリア
                    For i As Integer = 0 To (DGV_List.Rows.Count - 1)
                        DGV_List.Rows.RemoveAt(0)
                    Next
                    'リスト更新
                    Call ListUpdateDisp()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' リストにアイテムを追加する ファイルメニュー選択
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ListAdd(sender As System.Object, e As System.EventArgs) Handles AddConfigurationToolStripMenuItem.Click
        ' Any running search is stopped so it cannot write rows while the list is being edited.
        If Not proc Is Nothing AndAlso proc.HasExited = False Then
            bCancel = True
            proc.Kill()
            proc.WaitForExit()
        End If
        Call DGV_List.EndEdit()

        '選択状態を復元する
        Call selectIPAddress()
        ' selectIPAddress above saves the current checks so the rebuilt rows keep them. The add
        ' form is given the working list path, and ListUpdateDisp then rereads that file.
        Using frm As New EntryListAddForm
            frm.InitFilePath = IniFileNamePath
            frm.ShowDialog(Me)
            frm.Dispose()
        End Using

        'リスト更新
        Call ListUpdateDisp()
    End Sub


    ''' <summary>
    ''' リストのアイテムを削除する ファイルメニュー選択
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ListDelete(sender As System.Object, e As System.EventArgs) Handles DeleteConfigurationToolStripMenuItem.Click
        Dim caption As String = MessageManager.GetText("caption3")
        Call DGV_List.EndEdit()
        Call selectIPAddress()
        ' Only checked rows are removed. Each one is turned into its "host:line" form and taken
        ' out of IPAddressRecentList, which is then saved and reloaded.
        If IPAddressSelectList.Count > 0 Then
            Dim msg As String = MessageManager.GetText("Message6")
            Dim result As DialogResult = MessageBox.Show(msg, caption, MessageBoxButtons.OKCancel)
            If result = vbOK Then
                Dim checkFlag As Boolean
                Dim eachIpAddressData As DataGridViewRow
                Dim eachIPAddress As String = ""
                Dim ipAddress As String = ""
                Dim lineNo As String = ""
                Dim ipAddressLine As String = ""
                For Each eachIpAddressData In DGV_List.Rows
                    checkFlag = eachIpAddressData.Cells("checkBox").Value
                    If checkFlag = True Then
                        eachIPAddress = eachIpAddressData.Cells("IPAddress").Value.ToString                             'IPアドレス取得 
                        ' Same parsing as extractIPAddress and extractLineNo, written inline.
                        ipAddress = eachIPAddress.Substring(0, eachIPAddress.IndexOf("(")).Trim                         '(Line##)から後をトリム
                        Dim startNo As Integer = eachIPAddress.IndexOf("Line") + 4
                        Dim endNo As Integer = eachIPAddress.IndexOf(")")
                        lineNo = eachIPAddress.Substring(startNo, endNo - startNo)
                        ipAddressLine = String.Format("{0}:{1}", ipAddress, lineNo)                     'IPアドレス情報をアドレス(文字列) & ":"(コロン) & Line番号(数値)の形式にする。
                        'リストから項目を選択削除する
                        IPAddressRecentList.Remove(ipAddressLine)
                        Dim lines As String() = File.ReadAllLines(IniFileNamePath)
                        If lines(0) <> "" Then
                            lines = lines.Take(lines.Length - 1).ToArray()
                            File.WriteAllLines(IniFileNamePath, lines)
                        End If
                    End If
                Next
                ' The rows are cleared and the saved list is read back, so the grid and the list
                ' end up in the same order.
                DGV_List.Rows.Clear()
                Call CIniFile.SaveIPAddress(IPAddressRecentList)
                'リスト更新
                Call ListUpdateDisp()
            End If
        Else
            System.Windows.Forms.MessageBox.Show(MessageManager.GetText("Message1"), caption)
        End If
    End Sub

    ''' <summary>
    ''' Select all Button Click Events processing方法
    ''' </summary>
    Private Sub btnAllOn_Click(sender As System.Object, e As System.EventArgs) Handles btnAllOn.Click
        IPAddressSelectList.Clear()
        Dim eachIpAddressData As DataGridViewRow

        For Each eachIpAddressData In DGV_List.Rows

            ' Every Value is set, then EndEdit commits the marks before selectIPAddress reads them
            ' back into the selection list.
            eachIpAddressData.Cells("checkBox").Value = True
        Next

        DGV_List.EndEdit()
        'リストの選択確認
        Call selectIPAddress()
    End Sub

    ''' <summary>
    ''' Cancel all Button Click Events processing方法
    ''' </summary>
    Private Sub btnAlloff_Click(sender As System.Object, e As System.EventArgs) Handles btnAlloff.Click
        IPAddressSelectList.Clear()
        Dim eachIpAddressData As DataGridViewRow

        For Each eachIpAddressData In DGV_List.Rows

            ' Same as Select all, with every mark cleared, which leaves IPAddressSelectList empty.
            eachIpAddressData.Cells("checkBox").Value = False
        Next

        DGV_List.EndEdit()
        'リストの選択確認
        Call selectIPAddress()
    End Sub

    ''' <summary>
    ''' アドレス並び替え Header Click Events processing方法
    ''' </summary>
    Private Sub ListSortEvent(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_List.ColumnHeaderMouseClick

        ' After a header sort the rows no longer match IPAddressRecentList. Rebuilding the list
        ' from the new row order and saving it restores the row-index alignment that the jobs rely
        ' on.
        Call listIniFileReset()
    End Sub
#End Region

#Region "アクション処理"
    ''' <summary>リフレクトタブ ターゲットシーン選択処理(カレントシーンチェックボタン)</summary>
    Private Sub RefCurrentSceneChk(sender As System.Object, e As System.EventArgs) Handles RefCurrentScn.Click
        ' Current-scene choice: the jobs ask each unit for its scene number instead of using
        ' selScnNo.
        RefSceneNoNum.Enabled = False
        selScnSelect = 0
    End Sub

    ''' <summary>リフレクトタブ ターゲットシーン選択処理(シーン番号チェックボタン)</summary>
    Private Sub RefSceneNoChk(sender As System.Object, e As System.EventArgs) Handles RefSceneNo.Click
        ' The fixed-number choice takes the spinner's value at once, because ValueChanged fires
        ' only when the value changes.
        RefSceneNoNum.Enabled = True
        selScnSelect = 1
        selScnNo = RefSceneNoNum.Value
    End Sub

    ''' <summary>リフレクトタブ ターゲットシーン選択処理(シーン番号指定)</summary>
    Private Sub RefSceneChg(sender As System.Object, e As System.EventArgs) Handles RefSceneNoNum.ValueChanged
        ' Kept in sync so that a later tab switch shows the same number.
        selScnNo = RefSceneNoNum.Value
    End Sub

    ''' <summary>コレーションタブ ターゲットシーン選択処理(カレントシーンチェックボタン)</summary>
    Private Sub CollCurrentSceneChk(sender As System.Object, e As System.EventArgs) Handles CollCurrentScn.Click
        ' Same rule as the reflect tab: the collation then uses the unit's current scene.
        CollSceneNoNum.Enabled = False
        selScnSelect = 0
    End Sub

    ''' <summary>コレーションタブ ターゲットシーン選択処理(シーン番号チェックボタン)</summary>
    Private Sub CollSceneNoChk(sender As System.Object, e As System.EventArgs) Handles CollSceneNo.Click
        CollSceneNoNum.Enabled = True
        ' Takes the spinner value at once, as on the reflect tab.
        selScnNo = CollSceneNoNum.Value
        selScnSelect = 1
    End Sub

    ''' <summary>コレーションタブ ターゲットシーン選択処理(シーン番号指定)</summary>
    Private Sub CollSceneChg(sender As System.Object, e As System.EventArgs) Handles CollSceneNoNum.ValueChanged
        selScnNo = CollSceneNoNum.Value
    End Sub

    ''' <summary>バックアップタブ ターゲットシーン選択処理(カレントシーンチェックボタン)</summary>
    Private Sub BackCurrentSceneChk(sender As System.Object, e As System.EventArgs) Handles BackCurrentScn.Click
        ' Same rule as the reflect tab: the scene backup then uses each unit's current scene.
        BackSceneNoNum.Enabled = False
        selScnSelect = 0
    End Sub

    ''' <summary>バックアップタブ ターゲットシーン選択処理(シーン番号チェックボタン)</summary>
    Private Sub BackSceneNoChk(sender As System.Object, e As System.EventArgs) Handles BackSceneNo.Click
        BackSceneNoNum.Enabled = True
        ' Takes the spinner value at once, as on the reflect tab.
        selScnNo = BackSceneNoNum.Value
        selScnSelect = 1
    End Sub

    ''' <summary>バックアップタブ ターゲットシーン選択処理(シーン番号指定)</summary>
    Private Sub BackSceneChg(sender As System.Object, e As System.EventArgs) Handles BackSceneNoNum.ValueChanged
        selScnNo = BackSceneNoNum.Value
    End Sub

    ''' <summary>バックアップタブ処理停止ボタン処理</summary>
    Private Sub BackRunStop_Click(sender As System.Object, e As System.EventArgs) Handles BackRunStop.Click
        ' Stop only clears runnigFlag. The running backup finishes its current row and ends at its
        ' next stop check.
        runnigFlag = False
    End Sub

    ''' <summary>コレーションタブ処理停止ボタン処理</summary>
    Private Sub CollRunStop_Click(sender As System.Object, e As System.EventArgs) Handles CollRunStop.Click
        runnigFlag = False
    End Sub

    ''' <summary>リフレクトタブ処理停止ボタン処理</summary>
    Private Sub RefRunStop_Click(sender As System.Object, e As System.EventArgs) Handles RefRunStop.Click
        ' The reflect loops check the flag after each completed row through RunStopJugeProc.
        runnigFlag = False
    End Sub
#End Region

#Region "Select"
    ''' <summary>クリックしたセルをチェックの選択解除</summary>
    Private Sub dgvSelect(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_List.CellMouseClick
        ' Clicks on the header row (index -1) and any click during a run are ignored, so the
        ' selection cannot change in the middle of a job.
        If (e.RowIndex >= 0 And runnigFlag = False) Then
            '各行の最初のセルががDataGridViewCheckBoxCellであるか調べる
            If TypeOf DGV_List.Item(0, e.RowIndex) Is DataGridViewCheckBoxCell Then
                'チェックをつける
                Dim chk As DataGridViewCheckBoxCell = New DataGridViewCheckBoxCell()
                Dim chkFlag As Boolean = DGV_List.Rows(e.RowIndex).Cells(0).Value
                ' Toggles by arithmetic. True converts to 1, and |1-1| = 0 gives False; False
                ' converts to 0, and |0-1| = 1 gives True.
                chk.Value = CBool(Math.Abs(Convert.ToInt16(chkFlag) - 1))
                ' Clicks in column 0 are left to the check-box cell itself. Clicks elsewhere in
                ' the row replace that cell with a new one holding the toggled value.
                If e.ColumnIndex <> 0 Then
                    DGV_List.Item(0, e.RowIndex) = chk
                End If
            End If
        End If
    End Sub
#End Region

#Region "Set Form Controls Property"
    ''' <summary>データグリッドビュープロパティ初期化</summary>
    Private Sub InitializeDataGridView()
        Dim autoHorizStyle As New DataGridViewCellStyle
        autoHorizStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        '選択列設定
        Dim col0 As New DataGridViewTextBoxColumn
        col0.HeaderCell.Style = autoHorizStyle
        col0.HeaderText = ""
        ' Column 0 starts as a text column. UpdateDataGridView replaces each row's first cell with
        ' a check-box cell, which is the type dgvSelect tests for.
        col0.Name = "checkBox"
        col0.DataPropertyName = "checkBox"
        col0.Width = 20                                                                                 'width (default=100 pixel)
        Me.DGV_List.Columns.Add(col0)

        Dim affectStyle As New DataGridViewCellStyle
        affectStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        col0.DefaultCellStyle = affectStyle
        '対象列設定
        Dim col1 As New DataGridViewTextBoxColumn
        col1.HeaderCell.Style = autoHorizStyle
        col1.HeaderText = MessageManager.GetText("IpAddress")
        ' The column names are the keys used by every cell lookup in this class, so renaming a
        ' column means changing those lookups too.
        col1.Name = "IpAddress"
        col1.DataPropertyName = "IpAddress"
        col1.Width = 450                                                                              'width (default=100 pixel)
        Me.DGV_List.Columns.Add(col1)
        '更新方式列設定
        Dim col3 As New DataGridViewTextBoxColumn
        col3.HeaderCell.Style = autoHorizStyle
        col3.HeaderText = MessageManager.GetText("Result")
        col3.Name = "Result"
        col3.DataPropertyName = "Result"
        col3.Width = 150                                                                                 'width (default=100 pixel)
        Me.DGV_List.Columns.Add(col3)
        '開始年月日時刻列設定
        Dim col4 As New DataGridViewTextBoxColumn
        col4.HeaderCell.Style = autoHorizStyle
        col4.HeaderText = MessageManager.GetText("ConnectStat")
        col4.Name = "ConnectState"
        col4.DataPropertyName = "ConnectState"
        col4.Width = 150                                                                                 'width (default=100 pixel)
        Me.DGV_List.Columns.Add(col4)

        ' Only the check column stays editable; the other columns are written by code.
        Me.DGV_List.Columns(1).ReadOnly = True
        Me.DGV_List.Columns(1).MinimumWidth = 350                                                       'minimum width (default=5 pixel)
        Me.DGV_List.Columns(2).ReadOnly = True
        Me.DGV_List.Columns(2).MinimumWidth = 120                                                      'minimum width (default=5 pixel)
        Me.DGV_List.Columns(3).ReadOnly = True
        Me.DGV_List.Columns(3).MinimumWidth = 120                                                       'minimum width (default=5 pixel)
        ' The last column fills the leftover width. SetDataGridViewWidth also sets its width after
        ' each reload.
        Me.DGV_List.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        '選択列のサイズ変更をなしに
        Me.DGV_List.Columns(0).Resizable = DataGridViewTriState.False
    End Sub

    ''' <summary>データグリッドビュー幅計算処理</summary>
    Private Sub SetDataGridViewWidth()
        ''スクロールバーがない場合）３列目幅＝DataGridView幅－要素１列目幅－要素２列目幅－要素３列目幅
        ''スクロールバーがある場合）３列目幅＝DataGridView幅－要素１列目幅－要素２列目幅－要素３列目幅－スクロールバー幅－左右の枠の幅
        Dim VerticalScroll As VScrollBar = Nothing
        Dim scrollBar As IEnumerator(Of VScrollBar) = Nothing

        Try
            ' Finds the grid's own vertical scroll bar among its child controls; the last one
            ' enumerated is kept.
            scrollBar = DGV_List.Controls.OfType(Of VScrollBar)().GetEnumerator()

            While scrollBar.MoveNext
                VerticalScroll = scrollBar.Current
            End While

        Finally
            If (Not scrollBar Is Nothing) Then scrollBar.Dispose()
        End Try

        If (VerticalScroll IsNot Nothing) Then
            If VerticalScroll.Visible Then
                ' Width left for column 3. Example: a grid 800 wide with columns of 20, 450 and
                ' 150 leaves 180. With the bar showing, a 17 bar and a 3 border give 160, and the
                ' line after this block takes another border off for 157.
                DGV_List.Columns(3).Width = DGV_List.Width - DGV_List.Columns(0).Width - DGV_List.Columns(1).Width - DGV_List.Columns(2).Width - SystemInformation.VerticalScrollBarWidth - SystemInformation.FixedFrameBorderSize.Width
            Else
                DGV_List.Columns(3).Width = DGV_List.Width - DGV_List.Columns(0).Width - DGV_List.Columns(1).Width - DGV_List.Columns(2).Width
            End If
        Else
            DGV_List.Columns(3).Width = DGV_List.Width - DGV_List.Columns(0).Width - DGV_List.Columns(1).Width - DGV_List.Columns(2).Width
        End If

        DGV_List.Columns(3).Width = DGV_List.Columns(3).Width - SystemInformation.FixedFrameBorderSize.Width

    End Sub

    ''' <summary>項目名設定処理</summary>
    Private Sub SetLabelText()
        ' The language must be chosen before any GetText call, so this runs first. Every visible
        ' caption is then taken from the message table.
        Call MessageManager.SetLanguage("CentralizedManager")
        Me.Text = MessageManager.GetText("Title")
        RefRunBtn.Text = MessageManager.GetText("ReflectLbl")
        CollRunBtn.Text = MessageManager.GetText("Collation")
        BackRunBtn.Text = MessageManager.GetText("BackUpLbl")
        RefTagetLbl.Text = MessageManager.GetText("TagetLbl")
        CollTagetLbl.Text = MessageManager.GetText("TagetLbl")
        BackTagetLbl.Text = MessageManager.GetText("TagetLbl")
        RefSystemLbl.Text = MessageManager.GetText("FileLbl")
        CollSystemLbl.Text = MessageManager.GetText("FileLbl")
        BackDestLbl.Text = MessageManager.GetText("FolderLbl")
        RefSceneLbl.Text = MessageManager.GetText("SceneNo")
        CollSceneLbl.Text = MessageManager.GetText("SceneNo")
        BackSceneLbl.Text = MessageManager.GetText("SceneNo")
        tabReflect.Text = MessageManager.GetText("ReflectLbl")
        tabBackup.Text = MessageManager.GetText("BackUpLbl")
        tabCollation.Text = MessageManager.GetText("Collation")
        TabVersionup.Text = MessageManager.GetText("VerupLbl")
        btnAllOn.Text = MessageManager.GetText("SelectAll")
        btnAlloff.Text = MessageManager.GetText("CancelAll")
        BtnUpdate.Text = MessageManager.GetText("UpdataCon")
        BtnClose.Text = MessageManager.GetText("CloseLbl")
        RefSaveChk.Text = MessageManager.GetText("DataSave")
        RefRunStop.Text = MessageManager.GetText("RunStop")
        CollRunStop.Text = MessageManager.GetText("RunStop")
        BackRunStop.Text = MessageManager.GetText("RunStop")
        EditConfigurationToolStripMenuItem.Text = MessageManager.GetText("ConfigEdit")
        AddConfigurationToolStripMenuItem.Text = MessageManager.GetText("AddLbl")
        DeleteConfigurationToolStripMenuItem.Text = MessageManager.GetText("Delete")
        SaveConfigurationToolStripMenuItem.Text = MessageManager.GetText("SaveLbl")
        LoadConfigurationToolStripMenuItem.Text = MessageManager.GetText("LoadLvl")
        FileToolStripMenuItem.Text = MessageManager.GetText("FileLbe")
        EndToolStripMenuItem.Text = MessageManager.GetText("CloseLbl")
        RefCurrentScn.Text = MessageManager.GetText("CurrentScn")
        RefSceneNo.Text = MessageManager.GetText("SceneNo")
        CollCurrentScn.Text = MessageManager.GetText("CurrentScn")
        CollSceneNo.Text = MessageManager.GetText("SceneNo")
        BackCurrentScn.Text = MessageManager.GetText("CurrentScn")
        BackSceneNo.Text = MessageManager.GetText("SceneNo")
        lblFilePath.Text = MessageManager.GetText("lblFilePath")
        btnVersionUp.Text = MessageManager.GetText("btnVersionUp")
        btnVersionUpStop.Text = MessageManager.GetText("btnVersionUpStop")
        lblVerupToolVersion.Text = MessageManager.GetText("lblInitVersionStr")
    End Sub

    ''' <summary>ターゲットリストセット処理</summary>
    Friend Overloads Sub SetTargetList()
        ' Reflect offers two kinds, while collation and backup offer three. That difference is why
        ' ReftgtModeChng and TabActChange shift the reflect index by one.
        ReftgtMode.Items.Add(MessageManager.GetText("SysValLbl"))
        ReftgtMode.Items.Add(MessageManager.GetText("ScnDataLbl"))
        ReftgtMode.Text = MessageManager.GetText("SysValLbl")
        ColltgtMode.Items.Add(MessageManager.GetText("SysDataLbl"))
        ColltgtMode.Items.Add(MessageManager.GetText("SysValLbl"))
        ColltgtMode.Items.Add(MessageManager.GetText("ScnDataLbl"))
        ColltgtMode.Text = MessageManager.GetText("SysDataLbl")
        BacktgtMode.Items.Add(MessageManager.GetText("SysDataLbl"))
        BacktgtMode.Items.Add(MessageManager.GetText("SysValLbl"))
        BacktgtMode.Items.Add(MessageManager.GetText("ScnDataLbl"))
        BacktgtMode.Text = MessageManager.GetText("SysDataLbl")
    End Sub
#End Region

#Region "リスト操作"
    ''' <summary>リスト表示更新処理</summary>
    Private Sub ListUpdateDisp()
        'search the IpAddress
        Call iniLoadIPAddress()
        'アドレス設定（リストボックス）
        Call listUpDateIPAddress()
        'データグリッドビュー幅を計算する
        Call SetDataGridViewWidth()
    End Sub

    ''' <summary>リスト表示更新処理一部</summary>
    Private Sub iniLoadIPAddress()

        '最新のIpAddressListをクリア、初期化する。
        IPAddressRecentList.Clear()

        ''# 任意で整理された新IP直打.iniを読む
        Call CIniFile.ReadIPAddress(IPAddressRecentList)
    End Sub

    ''' <summary>リスト更新初期処理</summary>
    Private Sub listUpDateIPAddress()
        ' Rows are written first from the file. The search thread then overwrites the address text
        ' and connection state of the rows it finds, using the same index.
        Call listInitDisp()
        Call connectIPAddress()
    End Sub

    ''' <summary>リスト更新初期処理 リストの表示</summary>
    Private Sub listInitDisp()
        Dim ipAddress As String = ""
        Dim lineNo As String = ""
        Dim tmpipAddressLine As String = ""
        Dim tmpipAddress As String = ""
        Dim tmplineNo As String = ""

        Dim dispLine As String
        Dim dispLine2 As String
        Dim dispLine3 As String

        Dim updateDataGridView As dlgUpdateDataGridView
        Dim i As Integer
        'IpAddressListcount分繰り返し、リストの初期表示を行う
        For i = 0 To IPAddressRecentList.Count - 1
            ' Each "host:line" entry becomes a row text. Example: "abc:12" gives "abc (Line12)
            ' ----------- ------- --------", with Result SkipState and state NetDisconnect.
            tmpipAddressLine = IPAddressRecentList(i).ToString
            'GET IP Address & LineNo: From lst file
            Dim startNo As Integer = tmpipAddressLine.IndexOf(":")
            ' An entry without ":" makes IndexOf return -1, and Substring then throws.
            ipAddress = tmpipAddressLine.Substring(0, startNo)
            lineNo = tmpipAddressLine.Substring(startNo + 1)

            dispLine = String.Format("{0} (Line{1}) ----------- ------- --------", ipAddress, lineNo)

            dispLine2 = MessageManager.GetText("SkipState")
            dispLine3 = MessageManager.GetText("NetDisconnect")
            ' On the UI thread, Invoke runs UpdateDataGridView at once; it writes row addListCount
            ' and then advances that counter.
            updateDataGridView = New dlgUpdateDataGridView(AddressOf Me.UpdateDataGridView)
            '1ラインの情報を更新する
            Invoke(updateDataGridView, dispLine, dispLine2, dispLine3)
        Next
    End Sub

    ''' <summary>リスト更新(リフレクト/コレーション実行時)</summary>
    Private Sub listRunInitDisp()
        Dim status As Integer
        Dim startF As Boolean
        Dim dispLine As String
        Dim i As Integer
        ' Resets Result and its color for reflect, collation and backup runs. The loop bound is
        ' the list count, so the grid must have the same number of rows.
        For i = 0 To IPAddressRecentList.Count - 1
            startF = DGV_List.Rows(i).Cells("checkBox").Value
            If startF = True Then
                dispLine = MessageManager.GetText("InitState")
            Else
                dispLine = MessageManager.GetText("Excluded")
            End If
            DGV_List.Rows(i).Cells("Result").Value = dispLine
            DGV_List.Rows(i).Cells("Result").Style.BackColor = System.Drawing.Color.Empty
        Next
    End Sub

    ''' <summary>IpAddressList Reset(並び替え時処理)</summary>
    Private Sub listIniFileReset()

        Dim rowData As String
        Dim eachIpAddressData As DataGridViewRow
        Dim eachIPAddress As String = ""
        Dim ipAddress As String = ""
        Dim lineNo As String = ""
        Dim ipAddressLine As String = ""
        Dim startNo, endNo As Integer

        IPAddressRecentList.Clear()


        ' Reads each row's display text in its current order and parses "host (LineN)" back into
        ' "host:N". Example: "abc (Line12) ..." gives "abc:12".
        For Each eachIpAddressData In DGV_List.Rows

            eachIPAddress = eachIpAddressData.Cells("IPAddress").Value.ToString           'IPアドレス取得 
            ipAddress = eachIPAddress.Substring(0, eachIPAddress.IndexOf("(")).Trim       '(Line##)から後をトリム
            startNo = eachIPAddress.IndexOf("Line") + 4
            endNo = eachIPAddress.IndexOf(")")
            lineNo = eachIPAddress.Substring(startNo, endNo - startNo)
            ipAddressLine = String.Format("{0}:{1}", ipAddress, lineNo)                   'IPアドレス情報をアドレス(文字列) & ":"(コロン) & Line番号(数値)の形式にする。
            rowData = Trim(ipAddress & ":" & lineNo)
            IPAddressRecentList.Add(rowData)                                               'IpAddressListの作成
        Next

        Call CIniFile.SaveIPAddress(IPAddressRecentList)                                 'INI保存
    End Sub

    ''' <summary>選択リストアップ処理</summary>
    Private Sub selectIPAddress()
        Dim checkFlag As Boolean
        Dim tmpipAddressLine As String = ""             '(選択した)ist行
        Dim eachIpAddressData As DataGridViewRow
        Dim eachIPAddress As String = ""
        Dim ipAddress As String = ""
        Dim lineNo As String = ""
        Dim ipAddressLine As String = ""    '(選択した)追加するIPアドレス:ライン文字列
        Dim startNo, endNo As Integer
        ' Rebuilt from scratch on each call, in row order. Unchecked or unset cells count as
        ' False.
        IPAddressSelectList.Clear()
        For Each eachIpAddressData In DGV_List.Rows
            checkFlag = eachIpAddressData.Cells("checkBox").Value
            If checkFlag = True Then
                eachIPAddress = eachIpAddressData.Cells("IPAddress").Value.ToString                             'IPアドレス取得 
                ipAddress = eachIPAddress.Substring(0, eachIPAddress.IndexOf("(")).Trim                         '(Line##)から後をトリム
                startNo = eachIPAddress.IndexOf("Line") + 4
                endNo = eachIPAddress.IndexOf(")")
                lineNo = eachIPAddress.Substring(startNo, endNo - startNo)
                ipAddressLine = String.Format("{0}:{1}", ipAddress, lineNo)                     'IPアドレス情報をアドレス(文字列) & ":"(コロン) & Line番号(数値)の形式にする。
                IPAddressSelectList.Add(ipAddressLine)                                               'IpAddressListの作成
            End If
        Next
    End Sub

    ''' <summary>スレッド起動(Searching IpAddress）</summary>
    Private Sub connectIPAddress()
        ' bCancel is cleared before the new thread starts so an older cancel request does not stop
        ' it. Callers kill any previous search first.
        bCancel = False
        workerThread = New System.Threading.Thread(AddressOf ExecSearchRemoteFZ)
        workerThread.Start()
    End Sub

    ''' <summary>SearchRemoteFZ起動</summary>
    Private Sub ExecSearchRemoteFZ()
        Dim tmpipAddressLine As String = ""             '実際走っているリスト全体
        Dim ipAddress As String = ""                    'IPAddress場所
        Dim lineNo As String = ""                       'その場所の行
        Dim title As String = ""                        'メッセージのタイトル
        Try
            Dim readLineFunc As ReadLine

            'SearchRemoteFZ.exe
            Dim startInfo As New System.Diagnostics.ProcessStartInfo
            ' Output is read as UTF-8 from a hidden process started without the shell, which
            ' output redirection requires.
            startInfo.FileName = FZ_FormBase.FZ_FormBase.GetCoreRAPath() & "\" & SearchRemoteFZ
            startInfo.RedirectStandardInput = False
            startInfo.RedirectStandardOutput = True
            startInfo.StandardOutputEncoding = New System.Text.UTF8Encoding
            startInfo.UseShellExecute = False
            startInfo.CreateNoWindow = True
            startInfo.Arguments = ""

            ' Without the search tool the method returns before touching the grid. Rows keep their
            ' current state, and addListCount is reset so the next listInitDisp starts at row 0.
            If Not File.Exists(startInfo.FileName) Then
                addListCount = 0
                Exit Sub
            End If

            Dim dispLine As String
            'List clear and reset
            IPAddressRealList.Clear()  'IPAddress取得用の配列をクリア
            Dim i As Integer
            ' Every row is first reset to its plain text and NetDisconnect, so hosts the search
            ' does not report stay shown as disconnected.
            For i = 0 To IPAddressRecentList.Count - 1
                tmpipAddressLine = IPAddressRecentList(i).ToString                              '事前に設定されているListの内容をリセットする。
                '調査中IpAddressから後をトリム
                Dim startNo As Integer = tmpipAddressLine.IndexOf(":")
                ipAddress = tmpipAddressLine.Substring(0, startNo)
                lineNo = tmpipAddressLine.Substring(startNo + 1)
                'IPアドレス情報をアドレス(文字列) & " "(半角スペース) & (Line##)(文字列)の形式にする。
                dispLine = String.Format("{0} (Line{1}) ----------- ------- --------", ipAddress, lineNo)

                'ステータスセット
                Call SetSearchRowCells(i, dispLine, MessageManager.GetText("NetDisconnect"))
            Next

            addListCount = 0                                                                    'ステータス用カウンタ

            ' proc is shared with the UI handlers that kill it. This thread keeps its own
            ' reference in searchProc.
            Dim searchProc As System.Diagnostics.Process = System.Diagnostics.Process.Start(startInfo)                                  '検索ファイルから実行
            proc = searchProc
            Do
                ' BeginInvoke followed at once by EndInvoke still blocks this thread until a line
                ' arrives; the delegate only wraps ReadLine.
                readLineFunc = New ReadLine(AddressOf searchProc.StandardOutput.ReadLine)
                Dim r As IAsyncResult = readLineFunc.BeginInvoke(Nothing, Nothing)
                Dim read As String = readLineFunc.EndInvoke(r)

                ' Nothing means the tool has closed its output. Or evaluates both sides. If the
                ' tool has exited, the loop ends normally; otherwise, including a cancel while it
                ' runs, the tool is killed and waited for.
                If read Is Nothing Or bCancel = True Then                                          '標準出力が終了したら抜ける
                    If searchProc.HasExited Then
                        Exit Do
                    Else
                        searchProc.Kill()
                        searchProc.WaitForExit()
                        Exit Sub
                    End If
                End If
                Console.WriteLine(read)
                IPAddressRealList.Add(read)
                'Separated IPAddress and Lines Values.
                ' string find in "ipaddress (line**)"
                Dim startNo As Integer = read.IndexOf("(")
                ' An output line "abc (Line12) ..." gives the key "abc:12", which is compared with
                ' each list entry. Every matching row, duplicates included, gets the full line and
                ' the Connect state. A line without "(" throws, and the Catch ends the search.
                ipAddress = read.Substring(0, startNo).Trim
                startNo = read.IndexOf("Line") + 4
                Dim endNo As Integer = read.IndexOf(")")
                lineNo = read.Substring(startNo, endNo - startNo)
                Dim ipAddressLine As String = String.Format("{0}:{1}", ipAddress, lineNo)

                For i = 0 To IPAddressRecentList.Count - 1
                    tmpipAddressLine = IPAddressRecentList(i).ToString()  '以前のList値を取得
                    If ipAddressLine = tmpipAddressLine Then                                        '同じ値の場合
                        Call SetSearchRowCells(i, read, MessageManager.GetText("Connect"))                            '現在走っているエリアだけを表示する。
                    End If
                Next
            Loop

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>検索結果の行表示更新（UIスレッドで実施）</summary>
    Private Sub SetSearchRowCells(ByVal row As Integer, ByVal ipText As String, ByVal stateText As String)
        ' Called from the search thread. Invoke reruns this method on the UI thread with the same
        ' arguments and waits for it.
        If InvokeRequired Then
            Invoke(New Action(Of Integer, String, String)(AddressOf SetSearchRowCells), row, ipText, stateText)
        Else
            DGV_List.Rows(row).Cells("IPAddress").Value = ipText
            DGV_List.Rows(row).Cells("ConnectState").Value = stateText
        End If
    End Sub

    ''' <summary>アドレスリストの表示更新処理（一行ずつ実施)</summary>
    ''' <param name="line">IPアドレス情報</param>
    ''' <param name="line2">更新情報</param>
    Private Sub UpdateDataGridView(ByVal line As String, _
                                   ByVal line2 As String, _
                                   ByVal line3 As String)
        '1ラインの情報を更新する
        Try
            Dim checkBoxCell As DataGridViewCheckBoxCell
            '一つずつしか処理していないのであればListとは思えないのだが、Listと名前がつけられている
            Dim tmpipAddressLine As String = ""
            Dim tmpipAddress As String = ""
            Dim tmplineNo As String = ""
            Dim ipAddress As String = ""
            Dim ipAddressLine As String = ""
            Dim lineNo As String = ""
            Dim startNo, endNo As Integer
            Dim i As Integer

            'List Redundancy：The list is not changed
            DGV_List.SelectionMode = DataGridViewSelectionMode.FullRowSelect                    'カレントセルを行単位で変更
            ' Existing rows are reused, and a row is added only when addListCount reaches the row
            ' count, so a reload over an existing grid overwrites the rows in place.
            If addListCount >= DGV_List.Rows.Count Then
                DGV_List.Rows.Add()
            End If

            checkBoxCell = New DataGridViewCheckBoxCell
            checkBoxCell.Value = False
            ' The row is re-checked if its "host:line" key is in IPAddressSelectList, which
            ' restores the selection saved before a rebuild. The line is parsed again on each
            ' pass, with the same result each time.
            If IPAddressSelectList.Count > 0 Then                                       '選択リスト(IPAdressSelectList)から元のIpAddressListに値を書き戻す
                For i = 0 To IPAddressSelectList.Count - 1
                    tmpipAddressLine = IPAddressSelectList(i).ToString

                    'IPアドレスから後(IP)を作成してtmpに渡す**(Line##)
                    startNo = line.IndexOf("(")
                    ipAddress = line.Substring(0, startNo).Trim
                    startNo = line.IndexOf("Line") + 4
                    endNo = line.IndexOf(")")
                    lineNo = line.Substring(startNo, endNo - startNo)
                    ipAddressLine = String.Format("{0}:{1}", ipAddress, lineNo)                    '(選択した)追加するIPアドレス:ライン文字列
                    If ipAddressLine = tmpipAddressLine Then                                'データグリッドビューの値とアドレスリストを比べて同じであれば選択
                        checkBoxCell.Value = True                                           ',選択されているのでチェックセルに選択フラグを設定
                    End If
                Next
            End If
            ' A new check-box cell replaces column 0's text cell; this is what makes the column
            ' behave as a check box.
            DGV_List(0, addListCount) = checkBoxCell
            DGV_List.Rows(addListCount).Cells("IPAddress").Value = line                                         '最初の１ラインの情報を更新　ＩＰ
            DGV_List.Rows(addListCount).Cells("Result").Value = line2               '
            DGV_List.Rows(addListCount).Cells("ConnectState").Value = line3         '接続

            DGV_List.Rows(addListCount).Cells("Result").Style.BackColor = System.Drawing.Color.Empty
            ' The counter advances only after all writes succeed, so when a row fails the next
            ' call writes the same row again.
            addListCount = addListCount + 1     '最新IpAddressの更新行のカウントを更新
        Catch ex As Exception
            ' Each failing row shows its own message; the rebuild continues with the next call.
            MessageBox.Show(MessageManager.GetText("ListErr"), MessageManager.GetText("caption5"))
        End Try
    End Sub
#End Region

#Region "バックアップ、リフレクト、コレーション処理"
    ''' <summary>バックアップ開始処理内部処理</summary>
    Private Function SysSetBakUp() As Boolean
        ' Backs up the system settings of each selected unit. The unit saves them to
        ' RAMDisk\work.ini, the file is fetched by anonymous FTP into the backup folder, and the
        ' file is then removed from the unit. Runs on backUpThread, and the buttons stay locked
        ' until Finally.
        Dim result As Boolean = True                                                                                           'この処理の戻り値
        Dim retCode As Integer
        Dim pointer As Integer = 0
        Dim destFolder As String
        Dim address, lineNoStr, eachIpInfo As String
        Dim lineNo As Integer
        Dim selectedNum As Integer
        'virtual : FH
        Dim coreRaPath As String
        Dim remoteConnect As Integer
        Dim ramdiskName As String
        Dim filePath As String
        Dim iniFileName As String
        Dim stopErrResult As String
        Dim errResult As Integer

        Dim m_ftpUri As String
        Dim ftpFileName As String
        Dim targetIp As String
        Dim startRow As Integer

        Try
            coreRaPath = FZ_FormBase.FZ_FormBase.GetCoreRAPath()
            remoteConnect = 1

            ramdiskName = "work.ini"
            filePath = "RAMDisk\" & ramdiskName
            ' A backslash is appended so the file names can be joined by plain concatenation.
            destFolder = BackFolderName.Text & "\"

            Call RunningKeyInvalid()

            ' Each list position is also the grid row index, so the loop walks the rows from top
            ' to bottom.
            For pointer = 0 To IPAddressRecentList.Count - 1                            'Disp count all
                eachIpInfo = IPAddressRecentList(pointer).ToString

                ' Linear search of the selection. When no entry matches, the For leaves
                ' selectedNum equal to Count. Example: with 3 selected entries and no match it
                ' ends at 3; an empty selection gives 0, which equals Count at once.
                For selectedNum = 0 To IPAddressSelectList.Count - 1                    'Select process
                    If eachIpInfo = IPAddressSelectList(selectedNum).ToString Then
                        Exit For
                    End If
                Next

                If selectedNum = IPAddressSelectList.Count Then                         'No action if not selected
                    DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("SkipState")

                    ' A row out of view scrolls the grid down one row so progress stays visible.
                    If DGV_List.Rows(pointer).Displayed = False Then                    'グリッドコントロールの行はなぜ非表示になるのか、落ちると困るのか不明
                        Call RunningListInvalid()                                       'False = skip的なことなのかもしれないけれど
                    End If

                    Continue For
                Else
                    DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("startmsg")
                    DGV_List.Rows(pointer).Cells("Result").Style.BackColor = System.Drawing.Color.Empty

                    address = eachIpInfo.Substring(0, eachIpInfo.IndexOf(":"))
                    lineNoStr = eachIpInfo.Substring(eachIpInfo.IndexOf(":") + 1)
                    lineNo = Integer.Parse(lineNoStr)
                    ' Selects this unit for the MeasureStop, SaveSystemData, MeasureStart and
                    ' RemoveFile calls that follow.
                    retCode = SetCoreRAInfo(coreRaPath, remoteConnect, address, lineNo)
                    If retCode = 0 Then
                        If DGV_List.Rows(pointer).Displayed = False Then
                            Call RunningListInvalid()
                        End If

                        'dETAでMeasure関連サービスのうちストレージへの書き出し状態を停止にする。
                        retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStop(1)                           'dETAをストレージへの書き出し停止にする。
                        ' Measurement could not be stopped, so RunerrProc is told not to restart
                        ' it (0). Answer 0 aborts the whole run. Answer 1 retries this row by
                        ' stepping pointer back one before Continue For adds it again. Answer 2
                        ' skips to the next row.
                        If retCode <> 0 Then
                            stopErrResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                            If stopErrResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf stopErrResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If

                        'Measure停止確認
                        If CheckAccessFunction("\\CentralizedManager") = False Then                              'dETAをMeasure停止状態にする。
                            retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
                            DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("InitState")
                            Continue For
                        End If

                        '"Saving backup"に変更する。
                        DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("BackupSaving")

                        'バックアッップをするため、対象fzでシステム設定値をファイル化する
                        Dim fzPath As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.ComDataPath) & filePath
                        ' The unit writes its settings to a file on its own RAM disk, at the
                        ' unit's common data path plus RAMDisk\work.ini; the FTP URI below
                        ' addresses the same file.
                        retCode = FZ_PanDAForm.FZ_PanDAForm.SaveSystemData(fzPath)

                        If retCode = 0 Then
                            iniFileName = address & "_Line" & lineNo.ToString & "_SysSet.ini"
                            '実際のバックアップを行う
                            m_ftpUri = "ftp://" & address & "/RAMDisk/" & ramdiskName
                            result = FTPControl.DownloadFile(m_ftpUri, "anonymous", "", destFolder & iniFileName, True)
                            If result = False Then
                                ' From here on measurement is stopped, so errors pass 1 and
                                ' RunerrProc restarts measurement before asking.
                                errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                                If errResult = 0 Then
                                    result = False
                                    Exit Try
                                ElseIf errResult = 1 Then
                                    pointer = pointer - 1
                                    Continue For
                                End If
                                Continue For
                            End If
                            '"Backup done"に変更する。
                            DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("BackupEnd")
                            DGV_List.Rows(pointer).Cells("Result").Style.BackColor = System.Drawing.Color.Empty
                            ' The temporary file is removed from the unit before measurement
                            ' restarts.
                            retCode = FZ_FormBase.FZ_FormBase.RemoveFile(fzPath)                                                    'RemoveFileが成功したら次の処理にすすむ
                            If retCode <> 0 Then
                                errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                                If errResult = 0 Then
                                    result = False
                                    Exit Try
                                ElseIf errResult = 1 Then
                                    pointer = pointer - 1
                                    Continue For
                                End If
                            Else                                                                            'dETAでMeasure関連サービスのうちストレージへの書き出し状態を稼働にする。

                                retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
                                If retCode <> 0 Then
                                    errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)         '7でエラー --> 次に飛ぶ
                                    If errResult = 0 Then
                                        result = False
                                        Exit Try
                                    ElseIf errResult = 1 Then
                                        pointer = pointer - 1
                                        Continue For
                                    End If
                                Else
                                    'ユーザーがEscapeキーを押したときに次にスキップ
                                    If RunStopJugeProc(MessageManager.GetText("caption6")) = True Then
                                        Exit Try
                                    End If
                                End If
                            End If

                        Else

                            errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                            If errResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf errResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If

                        End If
                    Else
                        errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                        If errResult = 0 Then
                            result = False
                            Exit Try
                        ElseIf errResult = 1 Then
                            pointer = pointer - 1
                            Continue For
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            result = False
        Finally
            ' Runs on every exit path, including aborts and exceptions. It ends the core session
            ' and unlocks the buttons, which also clears runnigFlag.
            Dim ncoreRaNo As Integer = GetCoreRANo()
            TerminateCoreRAProcess(ncoreRaNo)

            Call RunningKeyValid()

        End Try

        Return (result)
    End Function

    ''' <summary>システム変数バックアップ開始処理内部処理</summary>
    Private Function SysVariableBakUp() As Boolean
        ' Same flow as SysSetBakUp, except that the unit's system variables are exported as CSV to
        ' RAMDisk\work.csv and stored locally as "<host>_Line<N>_SysVariable.csv".
        Dim result As Boolean = True                                                                                           'この処理の戻り値
        Dim retCode As Integer
        Dim pointer As Integer = 0
        Dim destFolder As String
        Dim address, lineNoStr, eachIpInfo As String
        Dim lineNo As Integer
        Dim selectedNum As Integer
        'virtual : FH
        Dim coreRaPath As String
        Dim remoteConnect As Integer
        Dim ramdiskName As String
        Dim filePath As String
        Dim iniFileName As String
        Dim stopErrResult As String
        Dim errResult As Integer

        Dim m_ftpUri As String
        Dim ftpFileName As String
        Dim targetIp As String
        Dim startRow As Integer

        Try
            coreRaPath = FZ_FormBase.FZ_FormBase.GetCoreRAPath()
            remoteConnect = 1
            ramdiskName = "work.csv"
            filePath = "RAMDisk\" & ramdiskName
            destFolder = BackFolderName.Text & "\"

            Call RunningKeyInvalid()

            For pointer = 0 To IPAddressRecentList.Count - 1                            'Disp count all
                eachIpInfo = IPAddressRecentList(pointer).ToString

                For selectedNum = 0 To IPAddressSelectList.Count - 1                    'Select process
                    If eachIpInfo = IPAddressSelectList(selectedNum).ToString Then
                        Exit For
                    End If
                Next

                If selectedNum = IPAddressSelectList.Count Then                         'No action if not selected
                    DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("SkipState")
                    If DGV_List.Rows(pointer).Displayed = False Then                    'グリッドコントロールの行はなぜ非表示になるのか、落ちると困るのか不明
                        Call RunningListInvalid()                                       'False = skip的なことなのかもしれないけれど
                    End If
                    Continue For
                Else
                    DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("startmsg")
                    DGV_List.Rows(pointer).Cells("Result").Style.BackColor = System.Drawing.Color.Empty

                    address = eachIpInfo.Substring(0, eachIpInfo.IndexOf(":"))
                    lineNoStr = eachIpInfo.Substring(eachIpInfo.IndexOf(":") + 1)
                    lineNo = Integer.Parse(lineNoStr)

                    retCode = SetCoreRAInfo(coreRaPath, remoteConnect, address, lineNo)
                    If retCode = 0 Then
                        If DGV_List.Rows(pointer).Displayed = False Then
                            Call RunningListInvalid()
                        End If

                        'dETAでMeasure関連サービスのうちストレージへの書き出し状態を停止にする。
                        retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStop(1)                           'dETAをストレージへの書き出し停止にする。
                        If retCode <> 0 Then
                            stopErrResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                            If stopErrResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf stopErrResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If

                        'Measure停止確認
                        If CheckAccessFunction("\\CentralizedManager") = False Then                              'dETAをMeasure停止状態にする。
                            retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
                            DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("InitState")
                            Continue For
                        End If

                        ' A new VariableManager is created for each row and works against the unit
                        ' just selected by SetCoreRAInfo.
                        m_systemVariables = New VariableManager.VariableManager(New VariableManager.SystemVariableAPI)
                        '"Saving backup"に変更する。
                        DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("BackupSaving")
                        'バックアッップをするため、対象fzでシステム変数をファイル化する

                        Dim fzPath As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.ComDataPath) & filePath
                        ' The export reports success as a Boolean rather than a return code, and
                        ' the value goes straight into result, the variable this function returns.
                        result = m_systemVariables.ExportToCsv(fzPath, False)

                        If result = True Then
                            iniFileName = address & "_Line" & lineNo.ToString & "_SysVariable.csv"

                            '開始　fzPath ramdiskName
                            m_ftpUri = "ftp://" & address & "/RAMDisk/" & ramdiskName
                            result = FTPControl.DownloadFile(m_ftpUri, "anonymous", "", destFolder & iniFileName, True)
                            If result = False Then
                                errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                                If errResult = 0 Then
                                    result = False
                                    Exit Try
                                ElseIf errResult = 1 Then
                                    pointer = pointer - 1
                                    Continue For
                                End If
                                Continue For
                            End If

                            DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("BackupEnd")
                            DGV_List.Rows(pointer).Cells("Result").Style.BackColor = System.Drawing.Color.Empty

                            retCode = FZ_FormBase.FZ_FormBase.RemoveFile(fzPath)

                            If retCode <> 0 Then 'エラー
                                errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                                If errResult = 0 Then
                                    result = False
                                    Exit Try
                                ElseIf errResult = 1 Then
                                    pointer = pointer - 1
                                    Continue For
                                End If
                            Else  'dETAでMeasure関連サービスのうちストレージへの書き出し状態を稼働にする。

                                retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStart()

                                If retCode <> 0 Then  ''エラー
                                    errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                                    If errResult = 0 Then
                                        result = False
                                        Exit Try
                                    ElseIf errResult = 1 Then
                                        pointer = pointer - 1
                                        Continue For
                                    End If
                                Else
                                    'ユーザーがEscapeキーを押したときに次にスキップ
                                    If RunStopJugeProc(MessageManager.GetText("caption6")) = True Then
                                        Exit Try
                                    End If

                                End If
                            End If

                        Else

                            errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                            If errResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf errResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                        End If
                    Else
                        errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                        If errResult = 0 Then
                            result = False
                            Exit Try
                        ElseIf errResult = 1 Then
                            pointer = pointer - 1
                            Continue For
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            result = False
        Finally
            Dim ncoreRaNo As Integer = GetCoreRANo()
            TerminateCoreRAProcess(ncoreRaNo)

            Call RunningKeyValid()

        End Try

        Return (result)
    End Function

    ''' <summary>シーンデータバックアップ開始処理内部処理</summary>
    Private Function SceneDataBakUp() As Boolean
        ' Same flow as SysSetBakUp for a single scene. The unit saves the scene to
        ' RAMDisk\work.scn, and the copy is stored as "<host>_Line<N>_Scene<S>.scn".
        Dim result As Boolean = True                                                                                           'この処理の戻り値
        Dim retCode As Integer
        Dim pointer As Integer = 0
        Dim destFolder As String
        Dim address, lineNoStr, eachIpInfo As String
        Dim lineNo As Integer
        Dim selectedNum As Integer
        'virtual : FH
        Dim coreRaPath As String
        Dim remoteConnect As Integer
        Dim ramdiskName As String
        Dim filePath As String
        Dim iniFileName As String
        Dim stopErrResult As String
        Dim errResult As Integer

        Dim m_ftpUri As String
        Dim ftpFileName As String
        Dim targetIp As String
        Dim startRow As Integer

        Try
            coreRaPath = FZ_FormBase.FZ_FormBase.GetCoreRAPath()
            remoteConnect = 1

            ramdiskName = "work.scn"
            filePath = "RAMDisk\" & ramdiskName
            destFolder = BackFolderName.Text & "\"

            Call RunningKeyInvalid()

            For pointer = 0 To IPAddressRecentList.Count - 1                            'Disp count all
                eachIpInfo = IPAddressRecentList(pointer).ToString

                For selectedNum = 0 To IPAddressSelectList.Count - 1                    'Select process
                    If eachIpInfo = IPAddressSelectList(selectedNum).ToString Then
                        Exit For
                    End If
                Next

                If selectedNum = IPAddressSelectList.Count Then                         'No action if not selected
                    DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("SkipState")
                    If DGV_List.Rows(pointer).Displayed = False Then                    'グリッドコントロールの行はなぜ非表示になるのか、落ちると困るのか不明
                        Call RunningListInvalid()                                       'False = skip的なことなのかもしれないけれど
                    End If
                    Continue For
                Else
                    DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("startmsg")
                    DGV_List.Rows(pointer).Cells("Result").Style.BackColor = System.Drawing.Color.Empty
                    address = eachIpInfo.Substring(0, eachIpInfo.IndexOf(":"))
                    lineNoStr = eachIpInfo.Substring(eachIpInfo.IndexOf(":") + 1)
                    lineNo = Integer.Parse(lineNoStr)
                    retCode = SetCoreRAInfo(coreRaPath, remoteConnect, address, lineNo)

                    If retCode = 0 Then
                        If DGV_List.Rows(pointer).Displayed = False Then
                            Call RunningListInvalid()
                        End If

                        'dETAでMeasure関連サービスのうちストレージへの書き出し状態を停止にする。
                        retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStop(1)                           'dETAをストレージへの書き出し停止にする。
                        If retCode <> 0 Then
                            stopErrResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                            If stopErrResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf stopErrResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If

                        'Measure停止確認
                        If CheckAccessFunction("\\CentralizedManager") = False Then                              'dETAをMeasure停止状態にする。
                            retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
                            DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("InitState")
                            Continue For
                        End If

                        'バックアッププしたいシーン測定を行う
                        Dim targetScene As Integer = selScnNo
                        If selScnSelect = 0 Then                            'check current Scenen
                            targetScene = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()
                        End If
                        DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("BackupSaving")

                        'シーンメモリオブジェクトにバックアッッププするシーンの情報を取り込む。
                        '                  次にそのオブジェクトの情報をzip化し、ファイル化する。
                        Dim fzPath As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.ComDataPath) & filePath

                        retCode = FZ_PanDAForm.FZ_PanDAForm.SaveScene(targetScene, fzPath)               'fzPath

                        If retCode = 0 Then
                            '開始
                            iniFileName = address & "_Line" & lineNo.ToString & "_Scene" & targetScene.ToString & ".scn"
                            m_ftpUri = "ftp://" & address & "/RAMDisk/" & ramdiskName
                            result = FTPControl.DownloadFile(m_ftpUri, "anonymous", "", destFolder & iniFileName, True)
                            If result = False Then
                                errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                                If errResult = 0 Then
                                    result = False
                                    Exit Try
                                ElseIf errResult = 1 Then
                                    pointer = pointer - 1
                                    Continue For
                                End If
                                Continue For
                            End If

                            '"Backup done"に変更する。
                            DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("BackupEnd")
                            DGV_List.Rows(pointer).Cells("Result").Style.BackColor = System.Drawing.Color.Empty

                            retCode = FZ_FormBase.FZ_FormBase.RemoveFile(fzPath)                                                    'RemoveFileが成功したら次の処理にすすむ
                            If retCode <> 0 Then
                                errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                                If errResult = 0 Then
                                    result = False
                                    Exit Try
                                ElseIf errResult = 1 Then
                                    pointer = pointer - 1
                                    Continue For
                                End If
                            Else                                                                            'dETAでMeasure関連サービスのうちストレージへの書き出し状態を稼働にする。

                                retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
                                If retCode <> 0 Then
                                    errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)         '7でエラー --> 次に飛ぶ
                                    If errResult = 0 Then
                                        result = False
                                        Exit Try
                                    ElseIf errResult = 1 Then
                                        pointer = pointer - 1
                                        Continue For
                                    End If
                                Else
                                    'ユーザーがEscapeキーを押したときに次にスキップ
                                    If RunStopJugeProc(MessageManager.GetText("caption6")) = True Then
                                        Exit Try
                                    End If
                                End If
                            End If

                        Else
                            errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                            If errResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf errResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                        End If
                    Else
                        errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                        If errResult = 0 Then
                            result = False
                            Exit Try
                        ElseIf errResult = 1 Then
                            pointer = pointer - 1
                            Continue For
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            result = False
        Finally
            Dim ncoreRaNo As Integer = GetCoreRANo()
            TerminateCoreRAProcess(ncoreRaNo)

            Call RunningKeyValid()


        End Try

        Return (result)
    End Function
    ''' <summary>リフレクト開始処理内部処理</summary>
    Private Function SysSetReflect() As Boolean
        ' Reflects a settings file. It uploads the file to each selected unit's RAM disk under its
        ' own name, loads it as system data, restarts measurement, saves to flash and resets the
        ' unit.
        Dim result As Boolean = True                                                                                           'この処理の戻り値
        Dim retCode As Integer
        Dim pointer As Integer = 0
        Dim targetFilePath As String
        Dim targetFileName As String = RefFileNameStr
        ' Device-side relative path of the uploaded copy; it is joined to the unit's common data
        ' path before loading.
        Dim ramDiskFilePath As String = "RAMDisk\" & targetFileName
        Dim eachIpInfo As String
        Dim address, lineNoStr, file_path As String

        Dim lineNo As Integer
        Dim selectedNum As Integer
        'virtual : FH
        Dim coreRaPath As String
        Dim remoteConnect As Integer
        Dim stopErrResult As String
        Dim errResult As Integer
        Dim m_ftpUri As String
        Dim startRow As Integer
        Dim ramDiskPath As String

        Try
            'Initialize cRA data
            coreRaPath = FZ_FormBase.FZ_FormBase.GetCoreRAPath()
            remoteConnect = 1
            targetFilePath = RefFileName.Text

            Call RunningKeyInvalid()

            For pointer = 0 To IPAddressRecentList.Count - 1                                                            'Disp count all
                eachIpInfo = IPAddressRecentList(pointer).ToString
                For selectedNum = 0 To IPAddressSelectList.Count - 1                                                    'Select process
                    If eachIpInfo = IPAddressSelectList(selectedNum).ToString Then
                        Exit For
                    End If
                Next

                If selectedNum = IPAddressSelectList.Count Then                                                         'Non select processing
                    DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("SkipState")

                    If DGV_List.Rows(pointer).Displayed = False Then
                        Call RunningListInvalid()
                    End If
                    Continue For
                Else
                    DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("startmsg")
                    DGV_List.Rows(pointer).Cells("Result").Style.BackColor = System.Drawing.Color.Empty

                    address = eachIpInfo.Substring(0, eachIpInfo.IndexOf(":"))
                    lineNoStr = eachIpInfo.Substring(eachIpInfo.IndexOf(":") + 1)
                    lineNo = Integer.Parse(lineNoStr)
                    retCode = SetCoreRAInfo(coreRaPath, remoteConnect, address, lineNo)
                    If retCode = 0 Then

                        'dETAでMeasure関連サービスのうちストレージへの書き出し状態を停止にする。
                        retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStop(1)                           'dETAをストレージへの書き出し停止にする。
                        If retCode <> 0 Then
                            stopErrResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                            If stopErrResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf stopErrResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If

                        'Measure停止確認
                        If CheckAccessFunction("\\CentralizedManager") = False Then                              'dETAをMeasure停止状態にする。
                            retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
                            DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("InitState")
                            Continue For
                        End If

                        '"Transferring"に変更する。
                        DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("Transferring")
                        'FTP "RAMDisk\" & targetFileName(filePath)=>targetFilePath　開始
                        'アップロードをする。
                        m_ftpUri = "ftp://" & address & "/RAMDisk/" & targetFileName
                        ' A local file that has disappeared since it was selected counts as a row
                        ' error, with measurement restarted, the same as a failed upload.
                        If (File.Exists(targetFilePath)) Then
                            '１　Setting-file⇒RAMDisk(FZ-S) : to import
                            result = FTPControl.UploadFile(m_ftpUri, "anonymous", "", targetFilePath, True)
                            If result = False Then                                                              '処理★エラー★
                                errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                                If errResult = 0 Then
                                    result = False
                                    Exit Try
                                ElseIf errResult = 1 Then
                                    pointer = pointer - 1
                                    Continue For
                                End If
                                Continue For
                            End If
                        Else
                            errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                            If errResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf errResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If

                        '取り込みをする（RAMDisk上にあるセーブファイルから設定対象へ設定を読み込む）
                        Call PendUpdate()
                        Call Application.DoEvents()            'キーボード動作不能対処
                        ' The load comes after PendUpdate has set the pendUpdate item through
                        ' FZ_FormBase.
                        ramDiskPath = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.ComDataPath) & ramDiskFilePath
                        retCode = FZ_PanDAForm.FZ_PanDAForm.LoadSystemData(ramDiskPath)
                        If (retCode = 0) Then
                            DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("ReflectLblEnd")
                            DGV_List.Rows(pointer).Cells("Result").Style.BackColor = System.Drawing.Color.Empty
                        Else
                            errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                            If errResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf errResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If

                        'dETAでMeasure関連サービスのうちMeasure-Query制御機能状態の起動をする。
                        FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
                        '設定をフラッシュに焼く
                        retCode = SaveSettingToFlash()
                        If (retCode <> 0) Then
                            errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                            If errResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf errResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If
                        'システムリセット
                        retCode = FZ_PanDAForm.FZ_PanDAForm.SystemReset()                                                    'SystemReset
                        ' SystemReset is the last step of a row, and the stop check is made only
                        ' when it succeeds.
                        If retCode <> 0 Then
                            errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                            If errResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf errResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                        Else
                            'ユーザーがEscapeキーを押したときに次にスキップ
                            If RunStopJugeProc(MessageManager.GetText("ReflectLbl")) = True Then
                                Exit Try
                            End If
                        End If
                    Else
                        errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                        If errResult = 0 Then
                            result = False
                            Exit Try
                        ElseIf errResult = 1 Then
                            pointer = pointer - 1
                            Continue For
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            result = False
        Finally
            Dim ncoreRaNo As Integer = GetCoreRANo()

            TerminateCoreRAProcess(ncoreRaNo)
            Call RunningKeyValid()

        End Try
        Return (result)
    End Function

    ''' <summary>システム変数リフレクト開始処理内部処理</summary>
    Private Function SysVariableReflect() As Boolean
        ' Reflects a CSV of system variables. It uploads the file, runs ImportFromCsv on the unit,
        ' deletes the upload, restarts measurement and, if RefSaveChk is checked, saves to flash.
        Dim result As Boolean = True                                                                                           'この処理の戻り値
        Dim retCode As Integer
        Dim pointer As Integer = 0
        Dim targetFilePath As String
        Dim targetFileName As String = RefFileNameStr
        Dim ramDiskFilePath As String = "RAMDisk\" & targetFileName
        Dim eachIpInfo As String
        Dim address, lineNoStr, file_path As String

        Dim lineNo As Integer
        Dim selectedNum As Integer
        'virtual : FH
        Dim coreRaPath As String
        Dim remoteConnect As Integer
        Dim stopErrResult As String
        Dim FInfo2 As String
        Dim errResult As Integer
        Dim m_ftpUri As String
        Dim startRow As Integer
        Dim ramDiskPath As String
        Dim iniFileName As String

        Try
            'Initialize cRA data
            coreRaPath = FZ_FormBase.FZ_FormBase.GetCoreRAPath()
            remoteConnect = 1
            targetFilePath = RefFileName.Text

            Call RunningKeyInvalid()

            For pointer = 0 To IPAddressRecentList.Count - 1                                                            'Disp count all
                eachIpInfo = IPAddressRecentList(pointer).ToString
                For selectedNum = 0 To IPAddressSelectList.Count - 1                                                    'Select process
                    If eachIpInfo = IPAddressSelectList(selectedNum).ToString Then
                        Exit For
                    End If
                Next

                If selectedNum = IPAddressSelectList.Count Then                                                         'Non select processing
                    DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("SkipState")

                    If DGV_List.Rows(pointer).Displayed = False Then
                        Call RunningListInvalid()
                    End If
                    Continue For
                Else
                    DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("startmsg")
                    DGV_List.Rows(pointer).Cells("Result").Style.BackColor = System.Drawing.Color.Empty
                    address = eachIpInfo.Substring(0, eachIpInfo.IndexOf(":"))
                    lineNoStr = eachIpInfo.Substring(eachIpInfo.IndexOf(":") + 1)
                    lineNo = Integer.Parse(lineNoStr)
                    retCode = SetCoreRAInfo(coreRaPath, remoteConnect, address, lineNo)

                    If retCode = 0 Then
                        If DGV_List.Rows(pointer).Displayed = False Then
                            Call RunningListInvalid()
                        End If

                        'dETAでMeasure関連サービスのうちストレージへの書き出し状態を停止にする。
                        retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStop(1)                           'dETAをストレージへの書き出し停止にする。
                        If retCode <> 0 Then
                            stopErrResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                            If stopErrResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf stopErrResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If

                        'Measure停止確認
                        If CheckAccessFunction("\\CentralizedManager") = False Then                              'dETAをMeasure停止状態にする。
                            retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
                            DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("InitState")
                            Continue For
                        End If

                        '"Transferring"に変更する。
                        DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("Transferring")
                        m_ftpUri = "ftp://" & address & "/RAMDisk/" & targetFileName
                        'アップロードをする。
                        If (File.Exists(targetFilePath)) Then
                            '１　Setting-file⇒RAMDisk(FZ-S) : to import
                            result = FTPControl.UploadFile(m_ftpUri, "anonymous", "", targetFilePath, True)
                            If result = False Then
                                errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                                If errResult = 0 Then
                                    result = False
                                    Exit Try
                                ElseIf errResult = 1 Then
                                    pointer = pointer - 1
                                    Continue For
                                End If
                                Continue For
                            End If
                        Else
                            errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                            If errResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf errResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If

                        '取り込みをする（RAMDisk上にあるセーブファイルから設定対象へ設定を読み込む）
                        m_systemVariables = New VariableManager.VariableManager(New VariableManager.SystemVariableAPI)
                        ramDiskPath = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.ComDataPath) & ramDiskFilePath

                        ' A failed import removes the uploaded copy before the error is reported,
                        ' so the RAM disk is left clean even when the row is retried.
                        result = m_systemVariables.ImportFromCsv(ramDiskPath)
                        If result = True Then                                                                                           'ファイル内容を指定のメモリマップに設定する。
                            DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("ReflectLblEnd")
                            DGV_List.Rows(pointer).Cells("Result").Style.BackColor = System.Drawing.Color.Empty
                        Else
                            retCode = FZ_FormBase.FZ_FormBase.RemoveFile(ramDiskPath)
                            errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                            If errResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf errResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If

                        'RAMDisk上にあるアップロードしたファイルを削除する。
                        retCode = FZ_FormBase.FZ_FormBase.RemoveFile(ramDiskPath)
                        If retCode <> 0 Then
                            errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                            If errResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf errResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If
                        'dETAでMeasure関連サービスのうちMeasure-Query制御機能状態の起動をする。
                        retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
                        If retCode <> 0 Then
                            errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                            If errResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf errResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If
                        '設定をフラッシュに焼く
                        If RefSaveChk.Checked Then
                            ' Here the flash save is optional and depends on RefSaveChk.
                            retCode = SaveSettingToFlash()
                            If (retCode <> 0) Then
                                errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                                If errResult = 0 Then
                                    result = False
                                    Exit Try
                                ElseIf errResult = 1 Then
                                    pointer = pointer - 1
                                    Continue For
                                End If
                                Continue For
                            End If
                        End If
                    Else
                        errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                        If errResult = 0 Then
                            result = False
                            Exit Try
                        ElseIf errResult = 1 Then
                            pointer = pointer - 1
                            Continue For
                        End If
                        Continue For
                    End If

                    ' Reached only when the row completed, because every error path leaves through
                    ' Continue For or Exit Try before this check.
                    If RunStopJugeProc(MessageManager.GetText("ReflectLbl")) = True Then
                        Exit Try
                    End If

                End If
            Next
        Catch ex As Exception
            result = False
        Finally
            Dim ncoreRaNo As Integer = GetCoreRANo()
            TerminateCoreRAProcess(ncoreRaNo)
            Call RunningKeyValid()

        End Try

        Return (result)
    End Function
    ''' <summary>シーンデータリフレクト開始処理内部実</summary>
    Private Function SceneDataReflect() As Boolean
        ' Same flow as SysVariableReflect, but the uploaded file is loaded into the target scene
        ' with LoadScene instead of being imported as CSV.
        Dim result As Boolean = True                                                                                           'この処理の戻り値
        Dim retCode As Integer
        Dim pointer As Integer = 0
        Dim targetFilePath As String
        Dim targetFileName As String = RefFileNameStr
        Dim ramDiskFilePath As String = "RAMDisk\" & targetFileName
        Dim eachIpInfo As String
        Dim address, lineNoStr, file_path As String

        Dim lineNo As Integer
        Dim selectedNum As Integer
        'virtual : FH
        Dim coreRaPath As String
        Dim remoteConnect As Integer
        Dim stopErrResult As String
        Dim errResult As Integer
        Dim m_ftpUri As String
        Dim startRow As Integer
        Dim ramDiskPath As String

        Dim iniFileName As String


        Try
            'Initialize cRA data
            coreRaPath = FZ_FormBase.FZ_FormBase.GetCoreRAPath()
            remoteConnect = 1
            targetFilePath = RefFileName.Text

            Call RunningKeyInvalid()

            For pointer = 0 To IPAddressRecentList.Count - 1                                                            'Disp count all
                eachIpInfo = IPAddressRecentList(pointer).ToString
                For selectedNum = 0 To IPAddressSelectList.Count - 1                                                    'Select process
                    If eachIpInfo = IPAddressSelectList(selectedNum).ToString Then
                        Exit For
                    End If
                Next

                If selectedNum = IPAddressSelectList.Count Then                                                         'Non select processing
                    DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("SkipState")

                    If DGV_List.Rows(pointer).Displayed = False Then
                        Call RunningListInvalid()
                    End If
                    Continue For
                Else
                    DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("startmsg")
                    DGV_List.Rows(pointer).Cells("Result").Style.BackColor = System.Drawing.Color.Empty
                    address = eachIpInfo.Substring(0, eachIpInfo.IndexOf(":"))
                    lineNoStr = eachIpInfo.Substring(eachIpInfo.IndexOf(":") + 1)
                    lineNo = Integer.Parse(lineNoStr)

                    retCode = SetCoreRAInfo(coreRaPath, remoteConnect, address, lineNo)

                    If retCode = 0 Then                                                                                 'データ準備
                        If DGV_List.Rows(pointer).Displayed = False Then
                            Call RunningListInvalid()
                        End If

                        'dETAでMeasure関連サービスのうちストレージへの書き出し状態を停止にする。
                        retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStop(1)                           'dETAをストレージへの書き出し停止にする。
                        If retCode <> 0 Then
                            stopErrResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                            If stopErrResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf stopErrResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If

                        'Measure停止確認
                        If CheckAccessFunction("\\CentralizedManager") = False Then                              'dETAをMeasure停止状態にする。
                            retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
                            DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("InitState")
                            Continue For
                        End If

                        '"Transferring"に変更する。
                        DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("Transferring")
                        'FTP "RAMDisk\data.scn" = "targetFilePath" > Transfer start
                        'アップロードをする。
                        m_ftpUri = "ftp://" & address & "/RAMDisk/" & targetFileName
                        If (File.Exists(targetFilePath)) Then                                                            'データ準備OK　シーンデータ（targetFilePath）の存在確認をする。
                            '１　Setting-file⇒RAMDisk(FZ-S) : to import
                            result = FTPControl.UploadFile(m_ftpUri, "anonymous", "", targetFilePath, True)
                            If result = False Then                                                                      '処理★エラー★
                                errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                                If errResult = 0 Then
                                    result = False
                                    Exit Try
                                ElseIf errResult = 1 Then
                                    pointer = pointer - 1
                                    Continue For
                                End If
                                Continue For
                            End If
                        Else                                                                                            'データ準備NG　シーンデータ（targetFilePath）が存在しない。
                            errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                            If errResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf errResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If

                        'Scene data store
                        Dim targetScene As Integer = selScnNo
                        ' The target scene follows the shared selection: either the unit's current
                        ' scene or selScnNo.
                        If selScnSelect = 0 Then
                            targetScene = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()
                        End If

                        '取り込みをする（RAMDisk上にあるセーブファイルから設定対象へ設定を読み込む）
                        ramDiskPath = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.ComDataPath) & ramDiskFilePath
                        retCode = FZ_PanDAForm.FZ_PanDAForm.LoadScene(targetScene, ramDiskPath)                      'LoadScene
                        '上記処理が正常にreturnされ（＝@return = LOADSCENEON）
                        If (retCode = 0) Then                                                                                       '実施済み通知をする。
                            DGV_List.Rows(pointer).Cells("Result").Value = MessageManager.GetText("ReflectLblEnd")
                            DGV_List.Rows(pointer).Cells("Result").Style.BackColor = System.Drawing.Color.Empty
                        Else                                                                                                        'RAMDisk上にあるアップロードしたファイルを削除する。
                            retCode = FZ_FormBase.FZ_FormBase.RemoveFile(ramDiskPath)
                            errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                            If errResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf errResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If
                        'RAMDisk上にあるアップロードしたファイルを削除する。
                        retCode = FZ_FormBase.FZ_FormBase.RemoveFile(ramDiskPath)
                        If retCode <> 0 Then
                            errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 1)
                            If errResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf errResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If
                        'dETAでMeasure関連サービスのうちMeasure-Query制御機能状態の起動をする。
                        retCode = FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
                        If retCode <> 0 Then
                            errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                            If errResult = 0 Then
                                result = False
                                Exit Try
                            ElseIf errResult = 1 Then
                                pointer = pointer - 1
                                Continue For
                            End If
                            Continue For
                        End If

                        '設定をフラッシュに焼く
                        If RefSaveChk.Checked Then
                            retCode = SaveSettingToFlash()
                            If (retCode <> 0) Then
                                errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                                If errResult = 0 Then
                                    result = False
                                    Exit Try
                                ElseIf errResult = 1 Then
                                    pointer = pointer - 1
                                    Continue For
                                End If
                                Continue For
                            End If
                        End If
                    Else
                        errResult = RunerrProc(pointer, MessageManager.GetText("caption6"), 0)
                        If errResult = 0 Then
                            result = False
                            Exit Try
                        ElseIf errResult = 1 Then
                            pointer = pointer - 1
                            Continue For
                        End If
                        Continue For
                    End If
                    '処理続行/停止判定
                    If RunStopJugeProc(MessageManager.GetText("ReflectLbl")) = True Then
                        Exit Try
                    End If
                End If
            Next
        Catch ex As Exception
            result = False
        Finally
            Dim ncoreRaNo As Integer = GetCoreRANo()

            TerminateCoreRAProcess(ncoreRaNo)

            Call RunningKeyValid()
        End Try

        Return (result)
    End Function

    ''' <summary>Pendの更新（内部）</summary>
    Private Sub PendUpdate()
        ' Writes "1" to the pendUpdate item of the I/O module returned for ident 2.
        Dim moduleName As String = FZ_FormBase.FZ_FormBase.GetIoModuleIdent(2)
        FZ_FormBase.FZ_FormBase.SetSystemData(moduleName, "pendUpdate", "1")
    End Sub

    ''' <summary>SaveSettings（内部）</summary>
    Public Function SaveSettingToFlash() As Integer
        ' System data is saved first. A nonzero code stops there and is returned, so scene groups
        ' are saved only after the settings succeed, and 0 means both succeeded.
        Dim retCode As Integer = 0
        retCode = FZ_PanDAForm.FZ_PanDAForm.SaveSystemData()                            '設定内容をzip化してフラッシュに焼き利用可能な状態にする処理（システム設定値）
        If retCode <> 0 Then
            Return (retCode)
        End If
        retCode = FZ_PanDAForm.FZ_PanDAForm.SaveSceneGroup()                              '設定内容をzip化してフラッシュに焼き利用可能な状態にする処理（シーンデータ）
        Return (retCode)
    End Function

    ''' <summary>RunningKeyInvalid</summary>
    Private Sub RunningKeyInvalid()
        ' Worker threads call this; Invoke runs it on the UI thread and waits. Start buttons are
        ' disabled, Stop buttons enabled, and runnigFlag is set True to mark the start of a run.
        If InvokeRequired Then
            Invoke(New SetControlDelegate(AddressOf RunningKeyInvalid)) ' スレッドセーフではない、デリゲートを作成
        Else
            ' ボタン類無効
            btnAllOn.Enabled = False
            btnAlloff.Enabled = False
            BtnUpdate.Enabled = False
            BtnClose.Enabled = False
            RefSaveChk.Enabled = False
            RefFileSel.Enabled = False
            CollFileSel.Enabled = False
            BackFolderSel.Enabled = False
            btnTgtFileSelect.Enabled = False
            btnVersionUp.Enabled = False
            RefRunBtn.Enabled = False
            BackRunBtn.Enabled = False
            CollRunBtn.Enabled = False
            RefRunStop.Enabled = True
            CollRunStop.Enabled = True
            BackRunStop.Enabled = True
            btnVersionUpStop.Enabled = True
            runnigFlag = True
        End If
    End Sub

    ''' <summary>RunningKeyValid</summary>
    Private Sub RunningKeyValid()
        ' Mirror of RunningKeyInvalid, run from every batch Finally. Clearing runnigFlag here also
        ' allows row toggling in dgvSelect again.
        If InvokeRequired Then
            Invoke(New SetControlDelegate(AddressOf RunningKeyValid)) ' スレッドセーフではない、デリゲートを作成
        Else
            ' ボタン類有効
            btnAllOn.Enabled = True
            btnAlloff.Enabled = True
            BtnUpdate.Enabled = True
            RefSaveChk.Enabled = True
            BtnClose.Enabled = True
            RefFileSel.Enabled = True
            CollFileSel.Enabled = True
            BackFolderSel.Enabled = True
            btnTgtFileSelect.Enabled = True
            btnVersionUp.Enabled = True
            RefRunBtn.Enabled = True
            BackRunBtn.Enabled = True
            CollRunBtn.Enabled = True
            RefRunStop.Enabled = False
            CollRunStop.Enabled = False
            BackRunStop.Enabled = False
            btnVersionUpStop.Enabled = False
            runnigFlag = False
        End If
    End Sub

    ''' <summary>RunningListInvalid</summary>
    Private Sub RunningListInvalid()
        If InvokeRequired Then
            Invoke(New SetControlDelegate(AddressOf RunningListInvalid)) ' スレッドセーフではない、デリゲートを作成
        Else
            ' Moves the view down by one row. The loops call it when the row being processed is
            ' not displayed.
            Dim row As Integer = DGV_List.FirstDisplayedScrollingRowIndex
            DGV_List.FirstDisplayedScrollingRowIndex = row + 1
        End If
    End Sub

    ''' <summary>RunerrProc</summary>
    Private Function RunerrProc(ByVal dispRow As Integer, ByVal msg As String, ByVal mStartF As Integer) As Integer
        ' Marks the row as Error on red before asking. With mStartF 1, measurement is restarted
        ' first, for failures that happen after MeasureStop succeeded. Yes maps to 0 (abort),
        ' Retry to 1 and Cancel to 2; any other result also gives 0.
        DGV_List.Rows(dispRow).Cells("Result").Value = MessageManager.GetText("Error")
        DGV_List.Rows(dispRow).Cells("Result").Style.BackColor = System.Drawing.Color.Red
        Dim retCode As Integer = 0
        If mStartF = 1 Then
            FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
        End If
        Using dlg As New ConfirmForm()
            dlg.Text = MessageManager.GetText("ErrMessageTitl")
            dlg.StartPosition = FormStartPosition.Manual
            ' The dialog is placed 100 pixels right of and below the main window's top-left
            ' corner.
            dlg.Left = Me.Left + 100
            dlg.Top = Me.Top + 100

            Dim result As DialogResult = dlg.ShowDialog(Me)
            If result = DialogResult.Yes Then
                retCode = 0
            ElseIf result = DialogResult.Retry Then
                retCode = 1
            ElseIf result = DialogResult.Cancel Then
                retCode = 2
            End If

            dlg.Dispose()
        End Using

        Return retCode
    End Function

    ''' <summary>runnning stopping flag called by interurpt process</summary>
    Private Function RunStopJugeProc(ByVal caption As String) As Boolean
        Dim result As Boolean = False
        ' runnigFlag False means Stop was pressed. It is set True again before asking, so Cancel
        ' continues the run and a later Stop can ask again, while OK returns True and the caller
        ' ends the run.
        If runnigFlag = False Then
            runnigFlag = True

            Dim msg As String = MessageManager.GetText("Message15")
            Dim showResult As DialogResult = MessageBox.Show(msg, caption, MessageBoxButtons.OKCancel)
            If showResult = vbOK Then                                      'ユーザがOK押下
                result = True
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' Login gate for a named function. A result of 0 from CheckAccessControl opens the login
    ''' dialog, and Cancel there returns False; any other dialog result, or a nonzero check, returns
    ''' True. Callers treat False as a reason to skip the row without reporting an error.
    ''' </summary>
    Private Function CheckAccessFunction(ByVal functionName As String) As Boolean
        If FZ_FormBase.FZ_FormBase.CheckAccessControl(functionName) = 0 Then
            Dim result As DialogResult = FZ_CustomControl.LoginDialog.Show(functionName)
            If (result = Windows.Forms.DialogResult.Cancel) Then
                Return (False)
            End If
        End If
        Return (True)
    End Function

#End Region

End Class
