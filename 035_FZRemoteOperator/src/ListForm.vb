' Lists controllers reported by SearchRemoteFZ.exe, run from the application folder, and lets the
' user pick one, restart it or reset it to defaults. Each action starts the executable on its own
' worker thread. The listing run reads the tool's standard output line by line and marshals each
' line to the UI thread, which fills a one-column grid padded with blank rows. The process fields
' and the cancel flag are shared between the UI and worker threads, and ReleaseProcess clears a
' process field on the UI thread when its run ends. Before a new run, and before closing, the
' matching tracked process is killed.
Imports System.Text
Public Class ListForm

    ''' <summary>
    ''' Command kinds for the tool. KillSearchRemoteFZProcess uses them to pick the tracked process.
    ''' Passed through String.Format, a member formats as its name, so Reset becomes the text
    ''' "Reset", not 2.
    ''' </summary>
    Public Enum SearchRemoteFZCommand
        GetList = 0
        SetIP = 1
        Reset = 2
        ClrData = 3
    End Enum

    Public Const SearchRemoteFZ As String = "SearchRemoteFZ.exe"

    ''' <summary>
    ''' Serves both as the number of blank rows the grid is padded to and as the most rows the grid
    ''' height is sized for.
    ''' </summary>
    Private Const MAX_DISP_IP_ADDRESS As Integer = 10

    ''' <summary>
    ''' The thread of the latest listing run. UpdateDataGridView compares against it so lines from a
    ''' replaced run are ignored.
    ''' </summary>
    Private workerThreadGetList As Threading.Thread
    ''' <summary>
    ''' Index of the next grid row that a listed line fills. It is reset to 0 at the start of each
    ''' listing run.
    ''' </summary>
    Private addListCount As Integer
    Private workerThreadReset As Threading.Thread
    Private workerThreadClrData As Threading.Thread
    ''' <summary>
    ''' Written on the UI thread and read by the listing worker after each line, so a cancel takes
    ''' effect after the next read returns.
    ''' </summary>
    Private bCancelGetList As Boolean = False
    ''' <summary>
    ''' Set on the worker thread when a process starts, and cleared by ReleaseProcess on the UI
    ''' thread. KillSearchRemoteFZProcess reads these fields to find a running process.
    ''' </summary>
    Private procGetList As Process
    Private procReset As Process
    Private procClrData As Process

    ''' <summary>
    ''' Lets the worker hand its own thread and one output line to UpdateDataGridView through
    ''' Control.Invoke.
    ''' </summary>
    Private Delegate Sub dlgUpdateDataGridView(ByVal worker As Threading.Thread, ByVal str As String)
    Private Delegate Function ReadLine() As String

    '***************************************************************************************************************
    '* Event HOOK
    '***************************************************************************************************************
#Region "Event"

    '////////////////////////////////////////////////////////////////
    '// Screen operation
    '////////////////////////////////////////////////////////////////

    '*************************************************
    '* Screen Load Action
    '*
    '* @return N/A
    '* @param  sender : Event source (Form object)
    '* @param  e      : EventArgs object
    '* @throws N/A
    '*************************************************
    Private Sub ListForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Starts the first listing as soon as the form loads, so the grid fills without any user
        ' action.
        SetIPAddressList()

    End Sub

    '////////////////////////////////////////////////////////////////
    '// Button
    '////////////////////////////////////////////////////////////////

    '*************************************************
    '* Execution in Refresh Button
    '*
    '* @return N/A
    '* @param  sender : Event source (Button object)
    '* @param  e      : EventArgs object
    '* @throws N/A
    '*************************************************
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        ' Passing the default isCancel of True also raises bCancelGetList, so the old reader loop
        ' stops before the new listing starts.
        KillSearchRemoteFZProcess(SearchRemoteFZCommand.GetList)

        ' OK stays disabled until ChangeEnableButton sees a filled row. Cancel is turned back on
        ' once the new listing thread has started.
        btnOK.Enabled = False
        btnCancel.Enabled = False
        'Get IP Address list
        SetIPAddressList()
        btnCancel.Enabled = True

    End Sub

    '*************************************************
    '* Execution in Restart Button
    '*
    '* @return N/A
    '* @param  sender : Event source (Button object)
    '* @param  e      : EventArgs object
    '* @throws N/A
    '*************************************************
    Private Sub btnRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestart.Click

        Dim dsRet As DialogResult

        dsRet = MessageBox.Show("Restart the controller.", "System Restart", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If dsRet <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        ' Any earlier restart run still going is killed first, so procReset then refers to the new
        ' run.
        KillSearchRemoteFZProcess(SearchRemoteFZCommand.Reset)

        RestartRemoteFZ()

    End Sub

    '*************************************************
    '* Execution in Initialize Button
    '*
    '* @return N/A
    '* @param  sender : Event source (Button object)
    '* @param  e      : EventArgs object
    '* @throws N/A
    '*************************************************
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInitialize.Click

        Dim dsRet As DialogResult
        Dim msg As String

        msg = String.Format("Reset the controller to default settings.{0}Data saved in flash memory is discarded.", vbCrLf)
        dsRet = MessageBox.Show(msg, "System initialization", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If dsRet <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        ' Any earlier reset-to-defaults run is killed first, so procClrData then refers to the new
        ' one.
        KillSearchRemoteFZProcess(SearchRemoteFZCommand.ClrData)

        ClrDataRemoteFZ()

    End Sub

    '*************************************************
    '* Execution in Set Network Button
    '*
    '* @return N/A
    '* @param  sender : Event source (Button object)
    '* @param  e      : EventArgs object
    '* @throws N/A
    '*************************************************
    Private Sub btnSetNetwork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetNetwork.Click

        Using networkSettingForm As New NetworkSettingForm()
            ' The raw cell text is passed on, including any " (LineN)" suffix.
            networkSettingForm.ControllerInformation = CType(Me.DataGridView1.CurrentRow.Cells(0).Value, String)
            networkSettingForm.ShowDialog()
        End Using

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim mainForm As MainForm
        Dim ipAddress As String = CType(Me.DataGridView1.CurrentRow.Cells(0).Value, String)

        ' Turns a "host (Line2)" entry into "host:2" for the main form's address box. Entries
        ' without the suffix pass through unchanged.
        If ipAddress.IndexOf(" (Line") >= 0 Then
            ipAddress = ipAddress.Replace(" (Line", ":")
            ipAddress = ipAddress.Replace(")", "")
        End If

        ' The flag is raised by hand here, because the kills below pass isCancel False, which
        ' leaves the flag alone.
        bCancelGetList = True

        'Ending Process
        KillSearchRemoteFZProcess(SearchRemoteFZCommand.GetList, False)
        KillSearchRemoteFZProcess(SearchRemoteFZCommand.Reset, False)
        KillSearchRemoteFZProcess(SearchRemoteFZCommand.ClrData, False)

        ' Assumes the dialog was shown with a MainForm as its owner. Any other owner makes the
        ' cast throw.
        mainForm = CType(Owner, MainForm)
        mainForm.cmbIPAddress.Text = ipAddress

        ' Set the dialog result and close the dialog
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        bCancelGetList = True
        'Ending Process
        KillSearchRemoteFZProcess(SearchRemoteFZCommand.GetList, False)
        KillSearchRemoteFZProcess(SearchRemoteFZCommand.Reset, False)
        KillSearchRemoteFZProcess(SearchRemoteFZCommand.ClrData, False)

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' One handler is shared by the two buttons and the grid, so Enter acts as OK and Escape acts
    ''' as Cancel wherever focus is among them.
    ''' </summary>
    Private Sub Commons_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnCancel.KeyDown, btnOK.KeyDown, DataGridView1.KeyDown

        If e.KeyCode = Keys.Enter Then
            btnOK.PerformClick()
            Exit Sub
        End If

        If e.KeyCode = Keys.Escape Then
            btnCancel.PerformClick()
            Exit Sub
        End If

    End Sub

#End Region

    '***************************************************************************************************************
    '* Event HOOK of the DataGridView
    '***************************************************************************************************************
#Region "Event HOOK of the DataGridView"

    '*************************************************
    '* Event default Cell 
    '*
    '* @return N/A
    '* @param  sender : Event source (DataGridView object)
    '* @param  e      : DataGridViewCellEventArgs object
    '* @throws N/A
    '*************************************************
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        ' Both click and selection change re-check the current row, because either can move the
        ' focus onto a blank padding row.
        ChangeEnableButton()

    End Sub

    '*************************************************
    '* Event default Select 
    '*
    '* @return N/A
    '* @param  sender : Event source (DataGridView object)
    '* @param  e      : EventArgs object
    '* @throws N/A
    '*************************************************
    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged

        ChangeEnableButton()

    End Sub

    '*************************************************
    ' * Event default Size Change 
    ' *
    ' * @return N/A
    ' * @param  sender : Event source (DataGridView object)
    ' * @param  e      : EventArgs object
    ' * @throws N/A
    '*************************************************
    Private Sub DataGridView1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SizeChanged

        ' The event can fire before SetDataGridViewHeader adds the column, and Columns(0) would
        ' then throw.
        If DataGridView1.ColumnCount < 1 Then
            Exit Sub
        End If
        SetDataGridViewWidth()
        SetDataGridViewWidth()

    End Sub

#End Region

    '***************************************************************************************************************
    '* Global program the DataGridView
    '***************************************************************************************************************
#Region "Global program of the DataGridView"

    '*************************************************
    '* Initialize the DataGridView
    '*
    '* @return N/A
    '* @throws N/A
    '*************************************************
    Private Sub InitializeDataGridView()

        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False

        'Set Header Align
        DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Columns are removed as well, so the caller must add the header column again before any
        ' Columns(0) access.
        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Clear()

    End Sub

    '*************************************************
    '* Set the DataGridView Header
    '*
    '* @return N/A
    '* @throws N/A
    '*************************************************
    Private Sub SetDataGridViewHeader()

        'Set Header
        DataGridView1.Columns.Add("IPAddress", "IP Address")
        ' Read-only keeps users from editing the listed entries, since OK and the other actions
        ' parse the cell text.
        DataGridView1.Columns(0).ReadOnly = True

    End Sub

    '*************************************************
    ' * Set the Width of DataGridView
    '*
    ' * @return N/A
    ' * @throws N/A
    '*************************************************
    Private Sub SetDataGridViewWidth()
        Dim verticalBar As VScrollBar = Nothing

        ' The empty loop only leaves verticalBar holding the last vertical scroll bar inside the
        ' grid, or Nothing if there is none.
        For Each verticalBar In DataGridView1.Controls.OfType(Of VScrollBar)()
        Next

        If verticalBar IsNot Nothing AndAlso verticalBar.Visible Then
            ' Example: a grid 300 wide, with a visible 17-pixel bar and a 3-pixel border, gives
            ' 280 here and 277 after the next line's subtraction. Without a bar the result is 297.
            DataGridView1.Columns(0).Width = DataGridView1.Width - SystemInformation.VerticalScrollBarWidth - SystemInformation.FixedFrameBorderSize.Width
        Else
            DataGridView1.Columns(0).Width = DataGridView1.Width
        End If

        ' The border width is taken off in both branches, so the column never reaches the grid
        ' edge.
        DataGridView1.Columns(0).Width -= SystemInformation.FixedFrameBorderSize.Width

    End Sub

    '*************************************************
    ' * Set the Height of DataGridView
    '*
    ' * @return N/A
    ' * @throws N/A
    '*************************************************
    Private Sub SetDataGridViewHeight()

        Dim maxHeight As Integer = MAX_DISP_IP_ADDRESS
        ' Sizes the grid to the row count, capped at ten. With 4 rows the height is 4 row heights;
        ' with 14 it stays at 10 and a scroll bar appears.
        If DataGridView1.Rows.Count < MAX_DISP_IP_ADDRESS Then
            maxHeight = DataGridView1.Rows.Count
        End If

        ' Uses the first row's height for all rows. The padding added by SetIPAddressList means at
        ' least one row exists.
        DataGridView1.Height = DataGridView1.Rows(0).Height * maxHeight + DataGridView1.ColumnHeadersHeight + SystemInformation.FixedFrameBorderSize.Width

    End Sub

    '*************************************************
    '* Set the DataGridView IP Address list
    '*
    '* @return N/A
    '* @throws N/A
    '*************************************************
    Private Sub SetIPAddressList()

        Dim i As Integer

        'Refresh Start
        btnRefresh.Enabled = False
        btnRestart.Enabled = False
        btnInitialize.Enabled = False
        btnSetNetwork.Enabled = False

        ' Cleared before the new worker starts, because an earlier cancel or kill may have left it
        ' set.
        bCancelGetList = False

        'Initialization DataGridView
        InitializeDataGridView()

        'Set Header Name
        SetDataGridViewHeader()

        'Adjust Row Count
        If DataGridView1.Rows.Count < MAX_DISP_IP_ADDRESS Then
            ' Pads the freshly cleared grid with blank rows. UpdateDataGridView then overwrites
            ' them from the top before appending more.
            For i = DataGridView1.Rows.Count To MAX_DISP_IP_ADDRESS - 1
                Me.DataGridView1.Rows.Add()
            Next i
        End If

        SetDataGridViewHeight()

        SetDataGridViewWidth()

        'Column sort NotSortable
        DataGridView1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable

        workerThreadGetList = New Threading.Thread(AddressOf ExecSearchRemoteFZ)
        ' Start returns at once. The grid fills later through UpdateDataGridView, so Refresh is
        ' enabled again while the listing runs.
        workerThreadGetList.Start()

        btnRefresh.Enabled = True

    End Sub

    '*************************************************
    '* Execute the search procedure
    '*
    '* @return N/A
    '* @throws N/A
    '*************************************************
    Private Sub ExecSearchRemoteFZ()

        ' Runs on the worker thread. The tool is started with no arguments, and each line it
        ' writes to standard output becomes one grid entry.
        Dim proc As Process = Nothing
        Try
            Dim psiSearchRemoteFZ As New System.Diagnostics.ProcessStartInfo()
            psiSearchRemoteFZ.FileName = My.Application.Info.DirectoryPath.ToString() + "\" + SearchRemoteFZ
            psiSearchRemoteFZ.RedirectStandardInput = False
            psiSearchRemoteFZ.RedirectStandardOutput = True
            ' Output is decoded as UTF-8 so entry text reaches the grid as the tool wrote it.
            psiSearchRemoteFZ.StandardOutputEncoding = New UTF8Encoding
            psiSearchRemoteFZ.UseShellExecute = False
            psiSearchRemoteFZ.CreateNoWindow = True
            psiSearchRemoteFZ.Arguments = ""

            ' ファイルが存在しなかったら終了
            If System.IO.File.Exists(psiSearchRemoteFZ.FileName) = False Then
                Exit Sub
            End If

            ' If the executable is missing, the method returns before this point, and the grid
            ' keeps only its blank padding rows.
            addListCount = 0

            proc = Process.Start(psiSearchRemoteFZ)
            ' Published so the UI thread's KillSearchRemoteFZProcess can kill this run while the
            ' worker is blocked on a read.
            procGetList = proc

            Dim readLineFunc As ReadLine
            Dim asyncResult As IAsyncResult
            Dim line As String

            Do
                ' 一行読み込む処理を非同期で行う
                readLineFunc = New ReadLine(AddressOf proc.StandardOutput.ReadLine)
                asyncResult = readLineFunc.BeginInvoke(Nothing, Nothing)
                ' EndInvoke blocks until the line has been read, so the loop still handles one
                ' line at a time.
                line = readLineFunc.EndInvoke(asyncResult)
                ' ファイルの末尾、またはキャンセル時
                If line Is Nothing Or bCancelGetList Then
                    If proc.HasExited = True Then
                        Exit Do
                    Else
                        ' 動作中
                        proc.Kill()
                        proc.WaitForExit()
                        Exit Do
                    End If
                End If

                Console.WriteLine(line)

                'Add DataGridView List
                Dim updateGrid As New dlgUpdateDataGridView(AddressOf UpdateDataGridView)
                ' Invoke waits for the UI thread to add the row. The current thread is passed so
                ' UpdateDataGridView can tell this run from a later one.
                Invoke(updateGrid, New Object() {Threading.Thread.CurrentThread, line})

            Loop

            If Not proc Is Nothing Then
                If proc.HasExited = False Then
                    proc.WaitForExit()
                End If
            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message)
        Finally
            If proc IsNot Nothing Then
                ' Runs on every exit path once the process has started, including after an
                ' exception.
                ReleaseProcess(proc)
            End If
        End Try

    End Sub

    '*************************************************
    '* Restart the remote control device
    '*
    '* @return N/A
    '* @throws N/A
    '*************************************************
    Private Sub RestartRemoteFZ()

        'Restart Start
        btnRefresh.Enabled = False
        btnRestart.Enabled = False
        btnInitialize.Enabled = False
        btnSetNetwork.Enabled = False

        ' Filled from the selected row. lineNo is collected but only the address goes to the
        ' worker.
        Dim ipAddress As String = ""
        Dim lineNo As String = ""

        'Get Select Control Info
        GetSelectControlInfo(ipAddress, lineNo)

        'Execute
        workerThreadReset = New Threading.Thread(AddressOf ExecSearchRemoteFZRestart)
        ' The buttons are re-enabled right after the thread starts, not when the restart run ends.
        workerThreadReset.Start((ipAddress))

        btnRefresh.Enabled = True
        btnRestart.Enabled = True
        btnInitialize.Enabled = True
        btnSetNetwork.Enabled = True

    End Sub

    '*************************************************
    ' * Restart the remote control device
    '*
    ' * @return N/A
    ' * @param  targetIPAddress : IP Address 
    ' * @throws N/A
    '*************************************************
    Private Sub ExecSearchRemoteFZRestart(ByVal targetIPAddress As String)

        Try
            If String.IsNullOrEmpty(targetIPAddress) Then
                Exit Sub
            End If

            Dim psiSearchRemoteFZ As New System.Diagnostics.ProcessStartInfo()
            psiSearchRemoteFZ.FileName = My.Application.Info.DirectoryPath.ToString() + "\" + SearchRemoteFZ
            psiSearchRemoteFZ.RedirectStandardInput = False
            psiSearchRemoteFZ.UseShellExecute = False
            psiSearchRemoteFZ.CreateNoWindow = True
            ' With an address this gives arguments such as "Reset host", the enum member
            ' formatting as its name.
            psiSearchRemoteFZ.Arguments = String.Format("{0} {1}", SearchRemoteFZCommand.Reset, targetIPAddress)

            ' ファイルが存在しなかったら終了
            If System.IO.File.Exists(psiSearchRemoteFZ.FileName) = False Then
                Exit Sub
            End If

            Dim proc As Process = Process.Start(psiSearchRemoteFZ)
            ' Published so a later Restart click or closing the dialog can kill this run.
            procReset = proc

            If Not proc Is Nothing Then
                If proc.HasExited = False Then
                    proc.WaitForExit()
                End If
                ReleaseProcess(proc)
            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

    End Sub

    '*************************************************
    ' * Initialize remote control unit
    '*
    ' * @return N/A
    ' * @throws N/A
    '*************************************************
    Private Sub ClrDataRemoteFZ()

        'Initialize Start
        btnRefresh.Enabled = False
        btnRestart.Enabled = False
        btnInitialize.Enabled = False
        btnSetNetwork.Enabled = False

        Dim ipAddress As String = ""
        Dim lineNo As String = ""

        'Get Select Control Info
        GetSelectControlInfo(ipAddress, lineNo)

        'Execute
        workerThreadClrData = New Threading.Thread(AddressOf ExecSearchRemoteFZReset)
        ' The address with any " (LineN)" suffix removed is the worker's only input. An empty
        ' address makes the worker return at once.
        workerThreadClrData.Start((ipAddress))

        btnRefresh.Enabled = True
        btnRestart.Enabled = True
        btnInitialize.Enabled = True
        btnSetNetwork.Enabled = True

    End Sub

    '*************************************************
    ' * Initialize remote control unit
    '*
    ' * @return N/A
    ' * @param  targetIPAddress : IP Address
    ' * @throws N/A
    '*************************************************
    Private Sub ExecSearchRemoteFZReset(ByVal targetIPAddress As String)

        Try
            If String.IsNullOrEmpty(targetIPAddress) Then
                Exit Sub
            End If

            Dim psiSearchRemoteFZ As New System.Diagnostics.ProcessStartInfo()
            psiSearchRemoteFZ.FileName = My.Application.Info.DirectoryPath.ToString() + "\" + SearchRemoteFZ
            psiSearchRemoteFZ.RedirectStandardInput = False
            psiSearchRemoteFZ.UseShellExecute = False
            psiSearchRemoteFZ.CreateNoWindow = True
            ' This run passes ClrData, giving arguments such as "ClrData host".
            psiSearchRemoteFZ.Arguments = String.Format("{0} {1}", SearchRemoteFZCommand.ClrData, targetIPAddress)

            ' ファイルが存在しなかったら終了
            If System.IO.File.Exists(psiSearchRemoteFZ.FileName) = False Then
                Exit Sub
            End If

            Dim proc As Process = Process.Start(psiSearchRemoteFZ)
            procClrData = proc

            If Not proc Is Nothing Then
                If proc.HasExited = False Then
                    proc.WaitForExit()
                End If
                ReleaseProcess(proc)
            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

    End Sub

    '*************************************************
    '* Update the DataGridView
    '*
    ' * @return N/A
    ' * @param  worker : Thread that read the line
    ' * @param  line : Character string of line
    ' * @throws N/A
    '*************************************************
    Private Sub UpdateDataGridView(ByVal worker As Threading.Thread, ByVal line As String)
        ' Lines from a listing that a later refresh has replaced are dropped.
        If worker IsNot workerThreadGetList Then
            ' Returns also for a worker called while workerThreadGetList already points at a newer
            ' run.
            Exit Sub
        End If
        Try
            ' The first ten lines overwrite padding rows. From the eleventh on, a new row is
            ' appended first. Example: with 10 rows and addListCount 10, one row is added and row
            ' 10 is filled.
            If addListCount >= DataGridView1.Rows.Count Then
                DataGridView1.Rows.Add()
            End If
            DataGridView1.Rows(addListCount).Cells(0).Value = line
            addListCount += 1

            ' Re-checked here because filling the current blank row can make the action buttons
            ' valid.
            ChangeEnableButton()

            ' Height grows with each appended row until the ten-row cap. Width is re-evaluated
            ' because the vertical scroll bar may appear at that point.
            SetDataGridViewHeight()

            SetDataGridViewWidth()

            'Column sort NotSortable
            DataGridView1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable

        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

    End Sub

    '*************************************************
    '* Change control of the Enable for the button
    '*
    ' * @return N/A
    ' * @throws N/A
    '*************************************************
    Private Sub ChangeEnableButton()

        With DataGridView1
            ' With no current row nothing changes, so the buttons keep their previous states.
            If .CurrentRow IsNot Nothing Then

                If .CurrentRow.Cells Is Nothing Then
                    Exit Sub
                End If
                If .CurrentRow.Cells(0) Is Nothing Then
                    Exit Sub
                End If
                ' Padding rows hold Nothing or "". For them the row-dependent buttons are
                ' disabled, so OK and the actions only ever see a listed entry.
                If .CurrentRow.Cells(0).Value Is Nothing OrElse _
                .CurrentRow.Cells(0).Value.Equals("") Then
                    btnOK.Enabled = False
                    btnRestart.Enabled = False
                    btnInitialize.Enabled = False
                    btnSetNetwork.Enabled = False

                Else
                    btnOK.Enabled = True
                    btnRestart.Enabled = True
                    btnInitialize.Enabled = True
                    btnSetNetwork.Enabled = True
                End If
            End If

        End With

    End Sub

    '*************************************************
    ' * Close by force remaining SearchRemoteFZ process
    '*
    ' * @return N/A
    ' * @throws N/A
    '*************************************************
    Private Sub KillSearchRemoteFZProcess(ByVal command As SearchRemoteFZCommand, Optional ByVal isCancel As Boolean = True)

        Dim procSearchRemoteFZ As Process = Nothing

        ' 終わってない場合は閉じる
        Select Case command
            ' SetIP has no tracked process, so that case always returns without killing anything.
            Case SearchRemoteFZCommand.GetList
                procSearchRemoteFZ = procGetList

            Case SearchRemoteFZCommand.SetIP
                procSearchRemoteFZ = Nothing

            Case SearchRemoteFZCommand.Reset
                procSearchRemoteFZ = procReset

            Case SearchRemoteFZCommand.ClrData
                procSearchRemoteFZ = procClrData

        End Select

        If procSearchRemoteFZ Is Nothing Then
            Exit Sub
        End If

        If procSearchRemoteFZ IsNot Nothing Then

            If procSearchRemoteFZ.HasExited = False Then
                ' The flag is raised before the kill so the reader loop sees the cancel once its
                ' pending read returns.
                If isCancel AndAlso command = SearchRemoteFZCommand.GetList Then
                    bCancelGetList = True
                End If
                procSearchRemoteFZ.Kill()
                ' Waits for the process to end so the caller's next run does not overlap it.
                ' Called on the UI thread, this blocks the form until then.
                procSearchRemoteFZ.WaitForExit()
            End If

        End If

    End Sub

    '*************************************************
    ' * Get the selected device information
    '*
    ' * @return N/A
    ' * @throws N/A
    '*************************************************
    Private Sub GetSelectControlInfo(ByRef ipAddress As String, ByRef lineNo As String)

        ' Splits "host (Line2)" into ipAddress "host" and lineNo "2": " (Line" is found at 4, the
        ' number starts at 10, ")" is at 11, so one character is taken. Without the suffix the
        ' whole text is the address and lineNo is "0".
        Dim line As String = CType(DataGridView1.CurrentRow.Cells(0).Value, String)

        Dim startLineNo As Integer
        Dim endLineNo As Integer
        startLineNo = line.IndexOf(" (Line")
        If startLineNo < 0 Then
            ipAddress = line
            lineNo = "0"
        Else
            Dim lineNoStart As Integer = startLineNo + " (Line".Length
            endLineNo = line.IndexOf(")")
            ipAddress = line.Substring(0, startLineNo)
            lineNo = line.Substring(lineNoStart, endLineNo - lineNoStart)
        End If

    End Sub

    ' Clears the process's field on the UI thread, where the kills read it, then releases it.
    Private Sub ReleaseProcess(ByVal proc As Process)
        Try
            ' Each field is cleared only if it still holds this process, so a newer run's process
            ' stays tracked.
            Invoke(New MethodInvoker(Sub()
                                         If procGetList Is proc Then procGetList = Nothing
                                         If procReset Is proc Then procReset = Nothing
                                         If procClrData Is proc Then procClrData = Nothing
                                     End Sub))
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
        ' Disposed after the field is cleared, so the UI thread no longer reaches this object
        ' through the tracked fields.
        proc.Dispose()
    End Sub


#End Region


End Class
