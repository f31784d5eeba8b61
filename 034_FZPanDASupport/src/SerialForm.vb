''' <summary>
''' Edits the serial port settings of one IO module and lets the user try them out with a send test
''' and a receive monitor. On load, the form fills the labels and the fixed combo choices, reads the
''' module name, loads sysDataReset and shows the stored values in the controls. SaveSerialData
''' writes the controls back under the same module name, both when the monitor tab is opened and
''' when OK is pressed. While the monitor tab is selected, a timer polls for received bytes. Sent
''' and received text is put in front of the monitor box, so the newest line is at the top. Cancel
''' stops polling and saves sysDataReset back.
''' </summary>
Public Class SerialForm

    '=================================================
    '   宣言
    '=================================================
    'シリアルデータ保持用
    Private sysData As New Serial_SystemData
    ''' <summary>
    ''' Loaded once in SerialForm_Load and saved only by btnCancel_Click.
    ''' </summary>
    Private sysDataReset As New Serial_SystemData

    'IOモジュール名
    Private IoModuleName As String = "SerialNormal"



    '=================================================
    '   フォームイベント
    '=================================================

    Private Sub SerialForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' A fixed border keeps the user from resizing the form.
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            ' SetupMenuLabel must run before SetupCmbItems, because only SetupMenuLabel calls
            ' OpenTextData, and SetupCmbItems uses GetText for the parity and flow control
            ' choices.
            SetupMenuLabel()            'ラベル表示
            SetupCmbItems()             'コンボボックスに選択肢を追加
            btnTabSwitch.TabControl = tabSerial 'タブボタン設定 

            ' The field itself is passed here, and this runs before sysDataReset.Load and
            ' SetSerialData, so every later read and write uses the name the field holds after
            ' this call.
            FZ_FormBase.FZ_FormBase.GetSystemData("IoModule", "ioIdent1", Me.IoModuleName)      '使用するIOモジュール名を読み込む。

            sysDataReset.Load()         '元データ読込
            ' The combos must already hold their items: setting a SelectedIndex past the item
            ' count throws ArgumentOutOfRangeException, which the general Catch below turns into
            ' an error message and closes the form.
            SetSerialData()

        Catch ex As OutOfMemoryException
            ' The nested Try swallows any error from the out-of-memory handler or from Close, so
            ' nothing escapes the Load event.
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch exp As Exception
            End Try
        Catch ex As Exception
            ' Any other load failure reloads the text table, shows the exception message under the
            ' localized error title, and closes the form rather than leave it partly set up.
            Me.OpenTextData("FZ-PanDASupport")
            Dim str As String = Me.GetText("ErrorTitle")
            Dim msg As String = ex.Message
            FZ_SharedClass.ShowMsg(str, msg, ConfirmForm.BUTTON_TYPE.OK, False)
            Me.Close()
        End Try
    End Sub
    '=================================================
    '   タブコントロールイベント
    '=================================================
    Private Sub tabSerial_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabSerial.SelectedIndexChanged

        If Me.tabSerial.SelectedIndex = 1 Then        'テストタブ選択で表示を更新
            ' Opening the monitor tab writes the current settings to system data before any test,
            ' so later testing uses them, and Cancel has to restore the old values.
            SaveSerialData()

        End If
    End Sub
    '=================================================
    '   テスト送信イベント
    '=================================================
    Private Sub btnTestSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestSend.Click
        Dim dataBuf() As Byte

        Me.OpenTextData("FZ-PanDASupport")

        '文字列の末尾にデリミタ文字を付加
        Select Case cmbDelimiter.SelectedIndex
            Case 0
                dataBuf = System.Text.Encoding.ASCII.GetBytes(skbTestString.TextString + Chr(&HD))        'CR
            Case 1
                dataBuf = System.Text.Encoding.ASCII.GetBytes(skbTestString.TextString + Chr(&HA))        'LF
            Case Else
                ' Any index other than 0 or 1 appends CR+LF; for example, "TEST STRING" with CR+LF
                ' gives 11 + 2 = 13 bytes. ASCII encoding turns non-ASCII characters into '?'.
                dataBuf = System.Text.Encoding.ASCII.GetBytes(skbTestString.TextString + Chr(&HD) + Chr(&HA))
        End Select

        'データ送信
        If FZ_FormBase.FZ_FormBase.SendData(IoModuleName, dataBuf, dataBuf.Length, "", 0) = 0 Then
            'エコーバック表示
            If chkEchoback.Checked Then
                ' The echo is added only when SendData returns 0, and it shows the text without
                ' the delimiter.
                txtMonitor.Text = Me.GetText("SerialSend") & skbTestString.TextString & vbCrLf & txtMonitor.Text
            End If
        End If
    End Sub
    '=================================================
    '   データ受信イベント
    '=================================================
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim ret As Integer
        Dim ReadSize As Integer
        Dim ReadBuf(-1) As Byte

        Try
            ' Polling does nothing unless the monitor tab (index 1) is selected.
            If Me.tabSerial.SelectedIndex <> 1 Then Exit Sub    'モニタ画面で無い場合はデータ受信処理を行わない

            'データ受信
            ret = FZ_FormBase.FZ_FormBase.ReceiveData(IoModuleName, ReadBuf, ReadSize, "", 0)

            ' Only a zero return with a nonzero byte count adds text; only the first ReadSize
            ' bytes of ReadBuf are decoded as ASCII.
            If ret = 0 And ReadSize <> 0 Then
                'データが読み込めた場合
                txtMonitor.Text = Me.GetText("SerialReceive") & System.Text.Encoding.ASCII.GetString(ReadBuf, 0, ReadSize) & vbCrLf & txtMonitor.Text
            End If

        Catch ex As Exception
            Timer1.Enabled = False
            MsgBox(ex.ToString)
        Finally
            Timer1.Enabled = True
        End Try
    End Sub
    '=================================================
    '   OKボタンイベント
    '=================================================
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Polling stops first, so no monitor update runs while settings are saved and the form
        ' closes.
        Me.Timer1.Enabled = False 'データ受信停止
        SaveSerialData()          '保存
        Me.Close()
    End Sub
    '=================================================
    '   Cancelボタンイベント
    '=================================================
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Timer1.Enabled = False   'データ受信停止
        ' sysDataReset holds the SerialNormal values loaded when the form opened. Cancel depends on
        ' it to overwrite whatever the monitor tab has already saved.
        sysDataReset.Save()         '元データで保存
        Me.Close()
    End Sub
    '=================================================
    '   Helpボタンイベント
    '=================================================
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim fileName As String

        Me.OpenTextData("FZ-PanDASupport")

        ' The help file name comes from the text table, so OpenTextData must be called first.
        fileName = Me.GetText("HelpSerialNormal")

        'ヘルプファイルを開く
        FZ_FormBase.FZ_FormBase.ShowHelp(fileName)
    End Sub
    '=================================================
    '   テスト文字列入力イベント
    '=================================================
    Private Sub skbTestString_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbTestString.ValueChanged

        ' An emptied test string falls back to "TEST STRING", so the send test does not send a
        ' delimiter alone.
        If skbTestString.TextString = "" Then
            skbTestString.TextString = "TEST STRING"
        End If
    End Sub
    '=================================================
    '   メソッド
    '=================================================

    '***************************************************
    '   機能  : メニューに表示されるラベルを設定する
    '   引数  : なし
    '   戻り値: なし
    '***************************************************
    Friend Sub SetupMenuLabel()

        Me.OpenTextData("FZ-PanDASupport")
        'タイトル
        Me.Text = Me.GetText("SerialTitleRS")
        'タブページ
        tabSetting.Text = Me.GetText("SerialSetting")
        tabMonitor.Text = Me.GetText("SerialMonitor")
        'ラベル
        lblMode.Text = Me.GetText("SerialMode")
        lblModeNormal.Text = Me.GetText("SerialModeNormal")
        lblType.Text = Me.GetText("SerialType")
        lblBPS.Text = Me.GetText("SerialBPS")
        lblLength.Text = Me.GetText("SerialLength")
        lblParity.Text = Me.GetText("SerialParity")
        lblStopbit.Text = Me.GetText("SerialStopbit")
        lblFlowControl.Text = Me.GetText("SerialFlowControl")
        lblDelimiter.Text = Me.GetText("SerialDelimiter")
        lblTimeout.Text = Me.GetText("SerialTimeout")
        lblTestString.Text = Me.GetText("SerialTestString")
        chkEchoback.Text = Me.GetText("SerialEchoback")
        btnTestSend.Text = Me.GetText("SerialTestSend")
        'メニューボタン
        btnOK.Text = Me.GetText("MenuOK")
        btnCancel.Text = Me.GetText("MenuCancel")
        btnHelp.Text = Me.GetText("MenuHelp")

        skbTestString.Caption = Me.GetText("SerialTestString")

        ' Each time labels are set up, the settings tab is shown first, so the timer does not poll
        ' until the user switches tabs.
        tabSerial.SelectedIndex = 0          '最初にシリアル設定のタブを表示

        chkEchoback.Checked = True          'エコーバックのデフォルトをON

    End Sub

    '***************************************************
    '   機能  : コンボボックスに選択肢を追加する
    '   引数  : なし
    '   戻り値: なし
    '***************************************************
    Friend Sub SetupCmbItems()
        'タイプ
        cmbType.DropDownStyle = ComboBoxStyle.DropDownList
        cmbType.Items.Add("RS-232C")
        cmbType.Items.Add("RS-422")

        'BPS
        cmbBPS.DropDownStyle = ComboBoxStyle.DropDownList
        ' Items are Integers; SetSerialData selects one by matching its text, for example "38400".
        cmbBPS.Items.Add(2400)
        cmbBPS.Items.Add(4800)
        cmbBPS.Items.Add(9600)
        cmbBPS.Items.Add(19200)
        cmbBPS.Items.Add(38400)
        cmbBPS.Items.Add(57600)
        cmbBPS.Items.Add(115200)

        'データ長
        cmbLength.DropDownStyle = ComboBoxStyle.DropDownList
        cmbLength.Items.Add(7)
        cmbLength.Items.Add(8)

        'パリティ
        cmbParity.DropDownStyle = ComboBoxStyle.DropDownList
        cmbParity.Items.Add(Me.GetText("SerialParityNone"))
        cmbParity.Items.Add(Me.GetText("SerialParityOdd"))
        cmbParity.Items.Add(Me.GetText("SerialParityEven"))

        'Stopbit
        cmbStopbit.DropDownStyle = ComboBoxStyle.DropDownList
        ' The stop bit choices 1 and 2 are stored by index, so 2 stop bits is saved as "1".
        cmbStopbit.Items.Add(1)
        cmbStopbit.Items.Add(2)

        'FlowControl
        cmbFlowControl.DropDownStyle = ComboBoxStyle.DropDownList
        cmbFlowControl.Items.Add(Me.GetText("SerialFlowControlNone"))
        cmbFlowControl.Items.Add(Me.GetText("SerialFlowControlOnOff"))

        'Delimiter
        cmbDelimiter.DropDownStyle = ComboBoxStyle.DropDownList
        cmbDelimiter.Items.Add("CR")
        cmbDelimiter.Items.Add("LF")
        cmbDelimiter.Items.Add("CR+LF")
    End Sub
    '***************************************************
    '   機能  : コードデータを画面に表示
    '   引数  : なし
    '   戻り値: なし
    '***************************************************
    Friend Sub SetSerialData()

        ' Type, parity, stop bits, flow control and delimiter are stored as zero-based indexes;
        ' baud rate and data length are stored as the displayed numbers and chosen by Text.
        cmbType.SelectedIndex = SystemDataManager.GetSystemDataInt(IoModuleName, "rsMode", 0)
        ' When no baud rate is stored, 38400 becomes "38400", which matches the fifth item in
        ' cmbBPS.
        cmbBPS.Text = SystemDataManager.GetSystemDataInt(IoModuleName, "baudRate", 38400).ToString        'デフォルト38400
        cmbLength.Text = SystemDataManager.GetSystemDataInt(IoModuleName, "byteSize", 8).ToString  'デフォルト8
        cmbParity.SelectedIndex = SystemDataManager.GetSystemDataInt(IoModuleName, "parity", 0)
        cmbStopbit.SelectedIndex = SystemDataManager.GetSystemDataInt(IoModuleName, "stopBits", 0)
        cmbFlowControl.SelectedIndex = SystemDataManager.GetSystemDataInt(IoModuleName, "softFlow", 0)
        cmbDelimiter.SelectedIndex = SystemDataManager.GetSystemDataInt(IoModuleName, "delimiter", 0)
        ' A stored timeout outside the Minimum/Maximum range of numTimeout throws
        ' ArgumentOutOfRangeException, which SerialForm_Load reports before closing the form.
        numTimeout.Value = SystemDataManager.GetSystemDataInt(IoModuleName, "timeout", 5)

    End Sub
    '***************************************************
    '   機能  : コードデータを保存
    '   引数  : なし
    '   戻り値: なし
    '***************************************************
    Friend Sub SaveSerialData()
        ' Each key mirrors one read in SetSerialData, and the value is stored in the same form it
        ' is read back: the index, or the displayed text for baudRate and byteSize.
        FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "rsMode", cmbType.SelectedIndex.ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "baudRate", cmbBPS.Text)
        FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "byteSize", cmbLength.Text)
        FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "parity", cmbParity.SelectedIndex.ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "stopBits", cmbStopbit.SelectedIndex.ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "softFlow", cmbFlowControl.SelectedIndex.ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "delimiter", cmbDelimiter.SelectedIndex.ToString)
        ' The timeout is a Decimal, and it is written through ToString.
        FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "timeout", numTimeout.Value.ToString)
    End Sub
End Class
