''' <summary>
''' Lets the user pick IP address and line-number pairs and add them to a recent list kept in an ini
''' file. On load, the saved list is read through IniFile and the grid is built. A background thread
''' then runs SearchRemoteFZ.exe and sends each line of its standard output to the UI thread, where
''' the line becomes a grid row with its own check box. On OK, network mode parses each checked
''' row's text into an address and line number, and manual mode uses the four octet controls and the
''' line control. AddIPAddress appends each new "address:line" pair, and the list is then saved and
''' the form closes. Refresh kills the running search, remembers which row texts were checked, and
''' starts a new search that re-checks the matching rows.
''' </summary>
Public Class EntryListAddForm

#Region "定数"
    Private Const SearchRemoteFZ As String = "SearchRemoteFZ.exe"
#End Region

#Region "フィールド"
    ''' <summary>
    ''' Created anew by each SetIPAddressList call to run ExecSearchRemoteFZ as a background thread.
    ''' </summary>
    Private workerThread As Threading.Thread
    ''' <summary>
    ''' Index of the next grid row that UpdateDataGridView writes. Each search resets it to 0 before
    ''' its process starts, and it advances once per output line.
    ''' </summary>
    Private addListCount As Integer
    ''' <summary>
    ''' The search process currently allowed to write to the grid. UpdateIfCurrent drops lines from
    ''' any other process, and refresh and form close kill it.
    ''' </summary>
    Private proc As Process

#Region "転送先フォルダ(リスト)Grid"

    '最大表示項目数
    Private Const MAX_DISP_IP_ADDRESS As Integer = 10
#End Region

#End Region

#Region "Iniファイル関連"
    ''' <summary>
    ''' Created in Load from InitFilePath with Unicode encoding. It reads the recent list on load
    ''' and in the select-all and clear-all handlers, and saves it on OK.
    ''' </summary>
    Private CIniFile As IniFile

#Region "データグリッド(alternateColor)"

    'IPAddressリスト用（Iniファイル保存用）
    Private IPAddressRecentList As New ArrayList

#End Region

#Region "IpAddressリスト初期位置"
    Private Const DefaultLineNo As String = "0"
#End Region

#End Region

#Region "IPAddressの物理削除アドレスリスト用(Iniファイル保存用)"
    ''' <summary>
    ''' Row texts that were checked when refresh was pressed. UpdateDataGridView pre-checks any new
    ''' row whose text equals one of them exactly.
    ''' </summary>
    Private IPAddressSaveList As New ArrayList
#End Region

#Region "デリゲート"
    ''' <summary>
    ''' Lets ExecSearchRemoteFZ call StandardOutput.ReadLine through BeginInvoke. EndInvoke follows
    ''' right away, so each read still blocks the worker until a line or the end of the stream
    ''' arrives.
    ''' </summary>
    Private Delegate Function ReadLine() As String
    Private Delegate Sub dlgUpdateDataGridView(ByVal str As String)
#End Region

#Region "プロパティ"
    Private _InitFilePath As String
    ''' <summary>
    ''' Path of the ini file. It must be set before the form loads, because Load opens IniFile with
    ''' it.
    ''' </summary>
    Public Property InitFilePath() As String
        Get
            Return _InitFilePath
        End Get
        Set(ByVal value As String)
            _InitFilePath = value
        End Set
    End Property
#End Region

#Region "ロード処理"
    ''' <summary>
    ''' Order matters: labels are set first, then the recent list is read. The grid columns must
    ''' exist before SetIPAddressList clears the rows and starts the search. Network mode is the
    ''' starting selection.
    ''' </summary>
    Private Sub MainForm_load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'ラベル関係の設定
        SetLabelText()

        CIniFile = New IniFile(_InitFilePath, System.Text.Encoding.Unicode)

        '設定ファイルからIPAddress読み込み
        CIniFile.ReadIPAddress(IPAddressRecentList)

        ' データグリッドビューの初期化
        InitializeDataGridView()

        'データグリッドビューにIPAdressを設定する
        SetIPAddressList()

        RBtnNetwork.Checked = True
        DgvRealList.Enabled = True
        RBtnManual.Checked = False
        IpAdOct1.Enabled = False
        IpAdOct2.Enabled = False
        IpAdOct3.Enabled = False
        IpAdOct4.Enabled = False
        lineNo.Enabled = False
    End Sub
#End Region

#Region "ネットワーク選択"
    ''' <summary>
    ''' Network mode enables refresh, the grid and the bulk buttons, disables the manual entry
    ''' controls, and removes the gray that marks the grid inactive. The handler does not read
    ''' Checked, so it applies this layout whenever the event fires.
    ''' </summary>
    Private Sub ChkNetInf(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtnNetwork.CheckedChanged
        BtnUpdate.Enabled = True
        DgvRealList.Enabled = True
        btnAllOn.Enabled = True
        btnAlloff.Enabled = True
        LabelEx1.Enabled = False
        LabelEx2.Enabled = False
        IpAdOct1.Enabled = False
        IpAdOct2.Enabled = False
        IpAdOct3.Enabled = False
        IpAdOct4.Enabled = False
        lineNo.Enabled = False

        Dim Rowdt As DataGridViewRow
        For Each Rowdt In DgvRealList.Rows
            Rowdt.Cells("checkBox").Style.BackColor = Color.Empty
            Rowdt.Cells("IPAddress").Style.BackColor = Color.Empty
        Next
    End Sub
#End Region

#Region " 個別選択 "
    ''' <summary>
    ''' Manual mode mirrors ChkNetInf: it disables the grid and its buttons, enables the octet and
    ''' line controls, and grays every row.
    ''' </summary>
    Private Sub ChkManualInf(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtnManual.CheckedChanged

        BtnUpdate.Enabled = False
        DgvRealList.Enabled = False
        btnAllOn.Enabled = False
        btnAlloff.Enabled = False
        LabelEx1.Enabled = True
        LabelEx2.Enabled = True
        IpAdOct1.Enabled = True
        IpAdOct2.Enabled = True
        IpAdOct3.Enabled = True
        IpAdOct4.Enabled = True
        lineNo.Enabled = True

        Dim Rowdt As DataGridViewRow
        For Each Rowdt In DgvRealList.Rows
            Rowdt.Cells("checkBox").Style.BackColor = Color.Gray
            Rowdt.Cells("IPAddress").Style.BackColor = Color.Gray
        Next
    End Sub
#End Region

#Region "再表示ボタン押下時の処理"
    ''' <summary>
    ''' Stopping the old process and clearing proc keeps its remaining lines out of the grid,
    ''' because UpdateIfCurrent writes only for the process stored in proc.
    ''' </summary>
    Private Sub BtnUpdate_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        '子プロセスのExit待ち
        If proc IsNot Nothing AndAlso Not proc.HasExited Then
            proc.Kill()
            proc.WaitForExit()
        End If
        proc = Nothing

        ' Commits a check box that is still being edited, so its value is read below.
        DgvRealList.EndEdit()
        Dim gridcheck As Boolean

        '最新チェックリスト作成
        IPAddressSaveList.Clear()
        Dim Rowdt As DataGridViewRow
        For Each Rowdt In DgvRealList.Rows
            gridcheck = CBool(Rowdt.Cells("checkBox").Value)
            If gridcheck = True Then
                ' Stores the whole cell text, including its line suffix, so it can be compared
                ' word for word with the new search's lines.
                IPAddressSaveList.Add(Rowdt.Cells("IPAddress").Value)
            End If
        Next

        'データグリッドビューにIPAdressを再設定する
        SetIPAddressList()
    End Sub
#End Region

#Region "Ok"
    Private Sub BtnOk_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click

        Dim gridcheck As Boolean
        Dim cellStr As String
        Dim strIPAddress As String = ""
        Dim strLineNo As String = ""

        cellStr = ""

        If RBtnManual.Checked = True Then          '個別登録
            strIPAddress = String.Format("{0}.{1}.{2}.{3}", IpAdOct1.Value, IpAdOct2.Value, IpAdOct3.Value, IpAdOct4.Value)
            strLineNo = lineNo.Value.ToString
            AddIPAddress(strIPAddress, strLineNo)
        Else                                     'ネットワーク登録

            Dim Rowdt As DataGridViewRow
            Dim startNo As Integer
            Dim endNo As Integer
            DgvRealList.EndEdit()
            For Each Rowdt In DgvRealList.Rows
                gridcheck = CBool(Rowdt.Cells("checkBox").Value)
                If gridcheck = True Then
                    cellStr = Rowdt.Cells("IPAddress").Value.ToString
                    strIPAddress = cellStr.Substring(0, cellStr.IndexOf("("))
                    strIPAddress = strIPAddress.Trim
                    startNo = cellStr.IndexOf("Line") + 4
                    endNo = (cellStr.IndexOf(")"))
                    strLineNo = cellStr.Substring(startNo, endNo - startNo)
                    AddIPAddress(strIPAddress, strLineNo)
                End If
            Next
        End If

        ' Saves the full recent list, old entries plus any appended above, then closes. Cancel
        ' closes without saving.
        CIniFile.SaveIPAddress(IPAddressRecentList)
        Close()

    End Sub
#End Region

#Region "キャンセル"
    Private Sub BtnCansel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCansel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Kills a search that is still running when the form closes. The Try ignores a process that
    ''' exits between the check and Kill, and Dispose runs in either case.
    ''' </summary>
    Private Sub EntryListAddForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If proc IsNot Nothing Then
            Try
                If Not proc.HasExited Then
                    proc.Kill()
                End If
            Catch ex As Exception
            End Try
            proc.Dispose()
        End If
    End Sub
#End Region

#Region "データグリッドViewの初期化"
    ''' <summary>
    ''' Column 0 is a narrow text column named checkBox, and UpdateDataGridView and dgvSelect
    ''' replace its cells one by one with check box cells. Column 1 holds the read-only row text,
    ''' fills the remaining width and keeps at least 400 pixels.
    ''' </summary>
    Private Sub InitializeDataGridView()

        DgvRealList.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        'データの初期化
        Dim defaultCellStyle As New DataGridViewCellStyle
        defaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DgvRealList.Rows.Clear()
        DgvRealList.Columns.Clear()

        Dim colCheck As New DataGridViewTextBoxColumn
        colCheck.HeaderCell.Style = defaultCellStyle
        colCheck.HeaderText = ""
        colCheck.Name = "checkBox"
        colCheck.DataPropertyName = "checkBox"
        colCheck.Width = 20
        DgvRealList.Columns.Add(colCheck)

        Dim dataCellStyle As New DataGridViewCellStyle
        dataCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        colCheck.DefaultCellStyle = dataCellStyle

        Dim colIP As New DataGridViewTextBoxColumn
        colIP.HeaderCell.Style = defaultCellStyle
        colIP.HeaderText = MessageManager.GetText("IpAddress") 'IPアドレス
        colIP.Name = "IPAddress"
        colIP.DataPropertyName = "IPAddress"
        colIP.Width = 400
        DgvRealList.Columns.Add(colIP)

        'グリッドのスタイル設定(読取専用、)
        DgvRealList.Columns.Item(1).ReadOnly = True
        DgvRealList.Columns.Item(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DgvRealList.Columns.Item(1).MinimumWidth = 400

    End Sub
#End Region

#Region "IPAddressリストに追加(IPアドレスと行番号のセット)"
    Private Sub AddIPAddress(ByVal strIPAddress As String, ByVal strLineNo As String)
        Dim intCount As Integer = 0

        Dim strAddAdress As String
        strAddAdress = Trim(strIPAddress & ":" & strLineNo)

        For intIndex As Integer = 0 To IPAddressRecentList.Count - 1

            Dim strRecentList As String = IPAddressRecentList.Item(intIndex).ToString
            If strRecentList.IndexOf(":") < 0 Then
                strRecentList = strRecentList.ToString & ":0"
            End If

            If strAddAdress = Trim(strRecentList.ToString) Then
                Exit For
            Else
                intCount = intCount + 1
            End If

        Next

        ' intCount equals the list count only when the loop ran to the end without a match. An
        ' empty list gives 0 = 0, so the first entry is always added.
        If intCount = IPAddressRecentList.Count Then
            IPAddressRecentList.Add(strAddAdress)
        End If

    End Sub
#End Region

#Region "データグリッドViewの高さを設定する"
    ''' <summary>
    ''' Sizes the grid to show at most MAX_DISP_IP_ADDRESS rows. For example, 15 rows of 22 pixels
    ''' give 10 × 22, plus the header height, plus one border width. Rows(0) is read, so the grid
    ''' needs at least one row.
    ''' </summary>
    Private Sub SetDataGridViewHeight()

        Dim intRowCount As Integer

        ' データグリッドビューの高さをセットする
        If Me.DgvRealList.Rows.Count >= MAX_DISP_IP_ADDRESS Then
            intRowCount = MAX_DISP_IP_ADDRESS
        Else
            intRowCount = Me.DgvRealList.Rows.Count
        End If
        Me.DgvRealList.Height = DgvRealList.Rows(0).Height * intRowCount + DgvRealList.ColumnHeadersHeight + System.Windows.Forms.SystemInformation.FixedFrameBorderSize.Width

    End Sub


#End Region

#Region "データグリッドViewの幅を設定する"
    ''' <summary>
    ''' The For Each leaves scrollBar holding the last vertical scroll bar found among the grid's
    ''' child controls, or Nothing if there is none.
    ''' </summary>
    Private Sub SetDataGridViewWidth()

        Dim scrollBar As VScrollBar = Nothing
        For Each scrollBar In DgvRealList.Controls.OfType(Of VScrollBar)()
            ' ここでは何もしない
        Next

        If scrollBar IsNot Nothing AndAlso scrollBar.Visible = True Then
            ' With a visible scroll bar, column 1 gets the grid width minus column 0, the scroll
            ' bar width and the border width. For example, a 500-pixel grid with the 20-pixel
            ' column 0 gives 480 minus those two widths.
            Me.DgvRealList.Columns.Item(1).Width = Me.DgvRealList.Width - DgvRealList.Columns.Item(0).Width - System.Windows.Forms.SystemInformation.VerticalScrollBarWidth - System.Windows.Forms.SystemInformation.FixedFrameBorderSize.Width
        Else
            Me.DgvRealList.Columns.Item(1).Width = Me.DgvRealList.Width - DgvRealList.Columns.Item(0).Width
        End If
        ' One more border width is taken off in both cases so that column 1 stays inside the
        ' frame.
        Me.DgvRealList.Columns.Item(1).Width = Me.DgvRealList.Columns.Item(1).Width - System.Windows.Forms.SystemInformation.FixedFrameBorderSize.Width

    End Sub
#End Region

#Region "データグリッドViewにIPAdressを設定する"
    ''' <summary>
    ''' Rows are cleared and sorting is turned off because UpdateDataGridView writes rows by index,
    ''' in the order the process prints them.
    ''' </summary>
    Private Sub SetIPAddressList()

        ' リストを初期化
        Me.DgvRealList.Rows.Clear()

        ' データグリッドビューの幅を設定する
        Me.SetDataGridViewWidth()

        'データグリッドビューのSortModeをNotSortala に設定する
        Me.DgvRealList.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.DgvRealList.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable

        workerThread = New System.Threading.Thread(AddressOf Me.ExecSearchRemoteFZ)
        workerThread.IsBackground = True
        workerThread.Start()
    End Sub
#End Region

#Region "SearchRemoteFZ.exeを実行し、その標準出力からIP Addressを抽出してデータグリッドビューに表示する"
    Private Sub ExecSearchRemoteFZ()

        Try
            Dim psi As New ProcessStartInfo
            ' The executable is looked for in the folder returned by GetCoreRAPath. If the file is
            ' not there, the search ends without adding rows.
            psi.FileName = FZ_FormBase.FZ_FormBase.GetCoreRAPath() & "\" & SearchRemoteFZ
            psi.RedirectStandardInput = False
            psi.RedirectStandardOutput = True
            psi.StandardOutputEncoding = New System.Text.UTF8Encoding
            psi.UseShellExecute = False
            psi.CreateNoWindow = True
            psi.Arguments = ""
            If IO.File.Exists(psi.FileName) = False Then
                Return
            End If
            ' Reset before the process starts, so the new search writes from row 0.
            Me.addListCount = 0
            Dim p As Process = Process.Start(psi)
            proc = p
            While True
                Dim readLineFunc As New ReadLine(AddressOf p.StandardOutput.ReadLine)
                Dim ar As IAsyncResult = readLineFunc.BeginInvoke(Nothing, Nothing)
                Dim line As String = readLineFunc.EndInvoke(ar)
                ' At the end of the output the loop ends. A process that closed its output but is
                ' still running is killed and waited for.
                If line Is Nothing Then
                    If p.HasExited Then
                        Exit While
                    Else
                        p.Kill()
                        p.WaitForExit()
                        Exit While
                    End If
                Else
                    Console.WriteLine(line)
                End If

                Dim updateDataGridView As New dlgUpdateDataGridView(AddressOf Me.UpdateDataGridView)
                ' Invoke runs the row update on the UI thread and makes this worker wait until the
                ' row is written. Only non-null lines get this far, and only the current search writes.
                Me.Invoke(New Action(Of dlgUpdateDataGridView, String, Process)(AddressOf Me.UpdateIfCurrent), updateDataGridView, line, p)
            End While

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. Comparing with proc drops lines from a search that refresh has
    ''' already replaced or stopped.
    ''' </summary>
    Private Sub UpdateIfCurrent(ByVal update As dlgUpdateDataGridView, ByVal line As String, ByVal p As Process)
        If proc Is p Then
            update(line)
        End If
    End Sub
#End Region

#Region "UpdateDataGridView処理"
    ''' <summary>
    ''' Any exception here is swallowed, so a failed line leaves that row unwritten and the next
    ''' line still arrives.
    ''' </summary>
    Private Sub UpdateDataGridView(ByVal line As String)
        Try

            ' Adds a row only when the index has moved past the existing rows. After the clear in
            ' SetIPAddressList, this means one new row per line.
            If Me.addListCount >= DgvRealList.Rows.Count Then
                DgvRealList.Rows.Add()
            End If
            Dim chk As New DataGridViewCheckBoxCell
            chk.Value = False
            ' A row starts checked if its text equals any entry saved by the last refresh, so
            ' checks survive a new search for lines that come back unchanged.
            If IPAddressSaveList.Count > 0 Then
                For i As Integer = 0 To IPAddressSaveList.Count - 1
                    If line = IPAddressSaveList.Item(i).ToString Then
                        chk.Value = True
                    End If
                Next
            End If
            ' Replacing the cell object turns this row's column-0 cell into a check box. dgvSelect
            ' and the OK and refresh handlers then read it through Value.
            DgvRealList.Item(0, Me.addListCount) = chk

            DgvRealList.Rows(Me.addListCount).Cells("IPAddress").Value = line
            Me.addListCount = Me.addListCount + 1
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "一括選択"
    ''' <summary>
    ''' Reloads the recent list from the ini file, then checks every row with non-empty text.
    ''' </summary>
    Private Sub btnAllOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllOn.Click

        IPAddressRecentList.Clear()
        CIniFile.ReadIPAddress(IPAddressRecentList)

        Dim Rowdt As DataGridViewRow
        For Each Rowdt In DgvRealList.Rows
            If Rowdt.Cells("IPAddress").Value.ToString <> "" Then
                Rowdt.Cells("checkBox").Value = True
            End If
        Next

    End Sub
#End Region

#Region "一括解除"
    ''' <summary>
    ''' Does the same reload as select-all, then clears the check on every row with non-empty text.
    ''' </summary>
    Private Sub btnAlloff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlloff.Click
        IPAddressRecentList.Clear()
        CIniFile.ReadIPAddress(IPAddressRecentList)
        Dim Rowdt As DataGridViewRow
        For Each Rowdt In DgvRealList.Rows
            If Rowdt.Cells("IPAddress").Value.ToString <> "" Then
                Rowdt.Cells("checkBox").Value = False
            End If
        Next
    End Sub
#End Region

#Region "行選択時にcheckBoxの色反転"
    'セルのクリック処理
    Private Sub dgvSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                         Handles DgvRealList.CellContentClick
        '行の番号が有効で、クリックされたセルがチェックボックスのとき
        If e.RowIndex >= 0 AndAlso TypeOf DgvRealList(0, e.RowIndex) Is DataGridViewCheckBoxCell Then

            'チェックボックスの現在の値を取得する
            Dim cell As New DataGridViewCheckBoxCell
            Dim nCheck As Boolean

            ' Clicking the row text toggles the row's check. The condition above limits this to
            ' rows whose column 0 already holds a check box cell.
            nCheck = CBool(DgvRealList.Rows(e.RowIndex).Cells(0).Value)

            ' True gives 0, so CBool gives False; False gives 1, so CBool gives True.
            cell.Value = CBool(If(nCheck, 0, 1))

            '選択column以外をクリックしたときのみ更新
            If e.ColumnIndex <> 0 Then
                ' A click on column 0 itself is left to the check box cell's own toggling, so the
                ' check is not flipped twice.
                DgvRealList.Item(0, e.RowIndex) = cell
            End If
        End If
    End Sub
#End Region

#Region "Multi Language対応"
    ''' <summary>
    ''' Fills the title, radio buttons and buttons with text from MessageManager, looked up by key.
    ''' </summary>
    Private Sub SetLabelText()

        Me.Text = MessageManager.GetText("EntryTitle")
        'ラジオ選択肢
        RBtnManual.Text = MessageManager.GetText("ManualSel")
        RBtnNetwork.Text = MessageManager.GetText("NettoSel")
        BtnUpdate.Text = MessageManager.GetText("Refresh")
        BtnCansel.Text = MessageManager.GetText("CanBtn")
        BtnOk.Text = MessageManager.GetText("OkBtn")
        btnAllOn.Text = MessageManager.GetText("SelectAll")
        btnAlloff.Text = MessageManager.GetText("CancelAll")
    End Sub
#End Region

End Class
