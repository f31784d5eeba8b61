''' <summary>
''' Edits and stores the serial port and PLC link settings kept under the "SerialPlcLinkM"
''' system-data section. On load the form localises its captions, fills the fixed-choice drop-downs,
''' then copies stored values into the controls. That order matters because index-based selections
''' need the items to exist, and the item captions come from text data opened by SetupMenuLabel. OK
''' writes every control back through DataSave before closing, while Cancel closes without writing,
''' so nothing reaches storage until OK. Memory-area selections are stored as numeric codes,
''' converted to and from list positions by MemAreaIndex2Code and MemAreaCode2Index.
''' </summary>
Public Class SerialPLCLinkMForm

#Region "Load"
    Private Sub SerialPLCLinkMForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormBorderStyle = FormBorderStyle.FixedSingle
            ' SetupMenuLabel opens the text data that SetupCmbItems reads localised item captions
            ' from, and both must run before DataLoad assigns SelectedIndex values into the lists.
            SetupMenuLabel()
            SetupCmbItems()
            DataLoad()

            ' Attaches the switch button to the tab control and raises it above overlapping
            ' controls in z-order.
            btnTabSwitch.TabControl = tabSerial
            btnTabSwitch.BringToFront()
        Catch ex As OutOfMemoryException
            Try
                ' Only OutOfMemoryException is handled here: it is reported through the shared
                ' handler and the form closes, and any error raised while reporting or closing is
                ' discarded.
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex1 As Exception
            End Try
        End Try
    End Sub

    Private Sub DataLoad()
        ' Each value is read with a default used when the key is absent; combo-box indices assume
        ' the item order added in SetupCmbItems, so rsMode 0 selects RS-232C.
        cmbType.SelectedIndex = FZ_SharedClass.GetSystemDataInt("SerialPlcLinkM", "rsMode", 0)
        ' Baud rate, byte size and stop bits are matched by text rather than by index, so a stored
        ' 9600 selects the item with that text regardless of its position.
        cmbBPS.Text = FZ_SharedClass.GetSystemDataInt("SerialPlcLinkM", "baudRate", 115200).ToString
        cmbLength.Text = FZ_SharedClass.GetSystemDataInt("SerialPlcLinkM", "byteSize", 8)
        cmbParity.SelectedIndex = FZ_SharedClass.GetSystemDataInt("SerialPlcLinkM", "parity", 0)
        cmbStopbit.Text = FZ_SharedClass.GetSystemDataInt("SerialPlcLinkM", "stopBits", 2).ToString
        cmbFlowControl.SelectedIndex = FZ_SharedClass.GetSystemDataInt("SerialPlcLinkM", "softFlow", 0)
        numTimeout.Value = FZ_SharedClass.GetSystemDataInt("SerialPlcLinkM", "timeout", 5)

        ' Area codes are translated back to list positions; a stored &HAF becomes index 1, while
        ' an unknown code, including the &HB0 default, gives index 0.
        cmbAreaOpeType.SelectedIndex = MemAreaCode2Index(FZ_SharedClass.GetSystemDataInt("SerialPlcLinkM", "commandArea", &HB0))
        numAreaOpeAddress.Value = FZ_SharedClass.GetSystemDataInt("SerialPlcLinkM", "commandMemoryAddress", 0)
        cmbAreaResponseType.SelectedIndex = MemAreaCode2Index(FZ_SharedClass.GetSystemDataInt("SerialPlcLinkM", "responseArea", &HB0))
        numAreaResponseAddress.Value = FZ_SharedClass.GetSystemDataInt("SerialPlcLinkM", "responseMemoryAddress", 100)
        cmbAreaDataOutType.SelectedIndex = MemAreaCode2Index(FZ_SharedClass.GetSystemDataInt("SerialPlcLinkM", "outputArea", &HB0))
        numAreaDataOutAddress.Value = FZ_SharedClass.GetSystemDataInt("SerialPlcLinkM", "outputMemoryAddress", 200)
        valPLCLincTimeout.Value = FZ_SharedClass.GetSystemDataInt("SerialPlcLinkM", "responseTimeout", 10000)
        cmbOutputControl.SelectedIndex = FZ_SharedClass.GetSystemDataInt("SerialPlcLinkM", "handshake", 1)
    End Sub

    Private Sub DataSave()
        ' Every value is written as a string; combo choices are stored as their indices and the
        ' baud, length and stop-bit lists as their displayed text, matching how DataLoad reads
        ' them.
        FZ_FormBase.FZ_FormBase.SetSystemData("SerialPlcLinkM", "rsMode", cmbType.SelectedIndex.ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData("SerialPlcLinkM", "baudRate", cmbBPS.Text)
        FZ_FormBase.FZ_FormBase.SetSystemData("SerialPlcLinkM", "byteSize", cmbLength.Text)
        FZ_FormBase.FZ_FormBase.SetSystemData("SerialPlcLinkM", "parity", cmbParity.SelectedIndex.ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData("SerialPlcLinkM", "stopBits", cmbStopbit.Text)
        FZ_FormBase.FZ_FormBase.SetSystemData("SerialPlcLinkM", "softFlow", cmbFlowControl.SelectedIndex.ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData("SerialPlcLinkM", "timeout", numTimeout.Value.ToString)

        ' Area positions are stored as codes, not indices, so index 2 is written as the text 180,
        ' the decimal form of &HB4.
        FZ_FormBase.FZ_FormBase.SetSystemData("SerialPlcLinkM", "commandArea", MemAreaIndex2Code(cmbAreaOpeType.SelectedIndex).ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData("SerialPlcLinkM", "commandMemoryAddress", numAreaOpeAddress.Value.ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData("SerialPlcLinkM", "responseArea", MemAreaIndex2Code(cmbAreaResponseType.SelectedIndex).ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData("SerialPlcLinkM", "responseMemoryAddress", numAreaResponseAddress.Value.ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData("SerialPlcLinkM", "outputArea", MemAreaIndex2Code(cmbAreaDataOutType.SelectedIndex).ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData("SerialPlcLinkM", "outputMemoryAddress", numAreaDataOutAddress.Value.ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData("SerialPlcLinkM", "responseTimeout", valPLCLincTimeout.Value.ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData("SerialPlcLinkM", "handshake", cmbOutputControl.SelectedIndex.ToString)
    End Sub
#End Region

#Region "Control"
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Settings persist only here, so saving has to happen before the form closes.
        DataSave()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without DataSave, so control changes are dropped and the stored values stay as
        ' they were.
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Opens the text data before looking up the help context key, in the same way
        ' SetupMenuLabel does.
        Me.OpenTextData("FZ-PanDASupport")
        Dim strContext As String = Me.GetText("HelpSerialPLC")
        FZ_FormBase.FZ_FormBase.ShowHelp(strContext)
    End Sub

#End Region

#Region "Setup"
    Friend Sub SetupMenuLabel()
        Me.OpenTextData("FZ-PanDASupport")

        'タイトルバーテキスト
        Me.Text = Me.GetText("SerialTitleRS") & " - " & Me.GetText("PLCLinkTitle")

        'タブテキスト
        tabSetting.Text = Me.GetText("SerialSetting")
        tabPLCLink.Text = Me.GetText("PLCLinkTitle")

        'ラベルテキスト
        lblType.Text = Me.GetText("SerialType")
        lblBPS.Text = Me.GetText("SerialBPS")
        lblLength.Text = Me.GetText("SerialLength")
        lblParity.Text = Me.GetText("SerialParity")
        lblStopbit.Text = Me.GetText("SerialStopbit")
        lblFlowControl.Text = Me.GetText("SerialFlowControl")
        lblTimeout.Text = Me.GetText("SerialTimeout")

        lblAreaOpe.Text = Me.GetText("PLCLinkOperationArea")
        lblAreaOpeType.Text = Me.GetText("PLCLinkAreaType")
        lblAreaOpeAddress.Text = Me.GetText("PLCLinkAreaAddress")
        lblAreaResponse.Text = Me.GetText("PLCLinkResponseArea")
        lblAreaResponseType.Text = Me.GetText("PLCLinkAreaType")
        lblAreaResponseAddress.Text = Me.GetText("PLCLinkAreaAddress")
        lblAreaDataOut.Text = Me.GetText("PLCLinkDataOutArea")
        lblAreaDataOutType.Text = Me.GetText("PLCLinkAreaType")
        lblAreaDataOutAddress.Text = Me.GetText("PLCLinkAreaAddress")
        lblRetry.Text = Me.GetText("PLCLinkRetry")

        btnOK.Text = Me.GetText("MenuOK")
        btnCancel.Text = Me.GetText("MenuCancel")
        btnHelp.Text = Me.GetText("MenuHelp")

        ' Resets the view to the first tab whenever the labels are set up.
        tabSerial.SelectedIndex = 0
    End Sub

    Friend Sub SetupCmbItems()
        cmbType.DropDownStyle = ComboBoxStyle.DropDownList
        ' Item order defines the stored index: 0 is RS-232C and 1 is RS-422.
        cmbType.Items.Add("RS-232C")
        cmbType.Items.Add("RS-422")

        cmbBPS.DropDownStyle = ComboBoxStyle.DropDownList
        cmbBPS.Items.Add(2400)
        cmbBPS.Items.Add(4800)
        cmbBPS.Items.Add(9600)
        cmbBPS.Items.Add(19200)
        cmbBPS.Items.Add(38400)
        cmbBPS.Items.Add(57600)
        cmbBPS.Items.Add(115200)

        cmbLength.DropDownStyle = ComboBoxStyle.DropDownList
        cmbLength.Items.Add(7)
        cmbLength.Items.Add(8)

        cmbParity.DropDownStyle = ComboBoxStyle.DropDownList
        ' Parity indices are saved as 0 none, 1 odd and 2 even, so inserting or reordering items
        ' would change what stored values mean.
        cmbParity.Items.Add(Me.GetText("SerialParityNone"))
        cmbParity.Items.Add(Me.GetText("SerialParityOdd"))
        cmbParity.Items.Add(Me.GetText("SerialParityEven"))

        cmbStopbit.DropDownStyle = ComboBoxStyle.DropDownList
        cmbStopbit.Items.Add(1)
        cmbStopbit.Items.Add(2)

        cmbFlowControl.DropDownStyle = ComboBoxStyle.DropDownList
        cmbFlowControl.Items.Add(Me.GetText("SerialFlowControlNone"))
        cmbFlowControl.Items.Add(Me.GetText("SerialFlowControlOnOff"))

        cmbAreaOpeType.DropDownStyle = ComboBoxStyle.DropDownList
        ' The three area-type entries must stay in the same order as the codes in
        ' MemAreaIndex2Code, because positions are converted to codes by index.
        cmbAreaOpeType.Items.Add(Me.GetText("PLCLinkMAreaType0"))
        cmbAreaOpeType.Items.Add(Me.GetText("PLCLinkMAreaType1"))
        cmbAreaOpeType.Items.Add(Me.GetText("PLCLinkMAreaType2"))

        cmbAreaResponseType.DropDownStyle = ComboBoxStyle.DropDownList
        cmbAreaResponseType.Items.Add(Me.GetText("PLCLinkMAreaType0"))
        cmbAreaResponseType.Items.Add(Me.GetText("PLCLinkMAreaType1"))
        cmbAreaResponseType.Items.Add(Me.GetText("PLCLinkMAreaType2"))

        cmbAreaDataOutType.DropDownStyle = ComboBoxStyle.DropDownList
        cmbAreaDataOutType.Items.Add(Me.GetText("PLCLinkMAreaType0"))
        cmbAreaDataOutType.Items.Add(Me.GetText("PLCLinkMAreaType1"))
        cmbAreaDataOutType.Items.Add(Me.GetText("PLCLinkMAreaType2"))

        cmbOutputControl.DropDownStyle = ComboBoxStyle.DropDownList
        ' The handshake default of 1 selects this second entry.
        cmbOutputControl.Items.Add(Me.GetText("PLCLinkOutputControlNone"))
        cmbOutputControl.Items.Add(Me.GetText("PLCLinkOutputControlHandShake"))
    End Sub

    ''' <summary>
    ''' Looks up the code by position, so index 1 returns &amp;HAF. A negative index such as -1 when
    ''' nothing is selected, or any index above 2, throws inside the Try and yields 0.
    ''' </summary>
    Public Function MemAreaIndex2Code(ByVal AreaIndex As Integer) As Integer
        Dim arrAreaCode() As Integer = {&HA8, &HAF, &HB4}
        Try
            Return arrAreaCode(AreaIndex)
        Catch ex As Exception
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Inverse of MemAreaIndex2Code for the three known codes; any other code falls through to
    ''' index 0 and is therefore saved back as &amp;HA8.
    ''' </summary>
    Public Function MemAreaCode2Index(ByVal AreaCode As Integer) As Integer
        Select Case AreaCode
            Case &HA8
                Return 0
            Case &HAF
                Return 1
            Case &HB4
                Return 2
        End Select
        Return 0
    End Function
#End Region

End Class
