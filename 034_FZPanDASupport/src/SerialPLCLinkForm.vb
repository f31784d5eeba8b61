' Shows a dialog for editing the serial port and PLC link settings, which are kept in the
' "SerialPlcLink" section of the system data. On load it sets the localized captions, fills the
' combo boxes and then copies the stored values into the controls. OK writes the values back and
' closes; Cancel closes without writing anything. Memory area choices are stored as protocol codes
' rather than list positions. MemAreaCode2Index turns a stored code into a combo index, and
' MemAreaIndex2Code turns an index back into a code, so both tables and all three area combo lists
' must keep the same 18 entries in the same order.
Imports FZ_PanDAForm
Imports FZ_FormBase.FZ_FormBase.Msg
Imports FZ_FormBase.FZ_FormBase.Form
Imports FZ_FormBase.FZ_FormBase
Imports FZ_CustomControl
Imports FZ_PanDAForm.FZ_SharedClass

''' <summary>
''' Holds no state of its own; every value lives either in a control or in the system data store.
''' </summary>
Public Class SerialPLCLinkForm

#Region " form load, close functions "

    '+ Form Create
    Private Sub SerialPLCLinkForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only OutOfMemoryException is caught here, so any other error during setup reaches the
        ' caller.
        Try
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' SetupMenuLabel opens the "FZ-PanDASupport" text data that SetupCmbItems then reads
            ' through GetText for the parity, flow control and area captions, so it must run
            ' first.
            SetupMenuLabel()
            SetupCmbItems()
            ' DataLoad must come after SetupCmbItems, because setting SelectedIndex on a combo
            ' with no items throws ArgumentOutOfRangeException.
            DataLoad()
            btnTabSwitch.TabControl = tabSerial
            ' Brought to the front so that it draws above tabSerial in the z-order.
            btnTabSwitch.BringToFront()
        Catch oom As OutOfMemoryException
            ' The inner Try ignores any failure while reporting the error or closing, so the load
            ' handler never throws from here.
            Try
                SharedClass.ExceptionOutOfMemory(oom, True)
                Me.Close()
            Catch
            End Try
        End Try
    End Sub
    Private Sub DataLoad()
        ' The last argument is passed as the fallback for the key; rsMode is stored as a list
        ' position, so 0 selects "RS-232C" and 1 selects "RS-422".
        cmbType.SelectedIndex = GetSystemDataInt("SerialPlcLink", "rsMode", 0)
        ' The baud rate items are Integers, so the stored number is matched by its text; for
        ' example, 115200 becomes "115200" and selects the last item.
        cmbBPS.Text = GetSystemDataInt("SerialPlcLink", "baudRate", 115200).ToString
        ' The Integer is assigned to Text by implicit conversion, and the match against the items
        ' 7 and 8 works the same way as for the baud rate.
        cmbLength.Text = GetSystemDataInt("SerialPlcLink", "byteSize", 8)
        ' The parity index follows the order in SetupCmbItems: 0 is none, 1 is odd and 2 is even.
        cmbParity.SelectedIndex = GetSystemDataInt("SerialPlcLink", "parity", 0)
        cmbStopbit.Text = GetSystemDataInt("SerialPlcLink", "stopBits", 2).ToString
        cmbFlowControl.SelectedIndex = GetSystemDataInt("SerialPlcLink", "softFlow", 0)
        ' A NumericUpDown throws ArgumentOutOfRangeException when Value falls outside its Minimum
        ' and Maximum, and this handler does not catch that.
        numTimeout.Value = GetSystemDataInt("SerialPlcLink", "timeout", 5)

        ' The area is stored as a protocol code; the default &HB0 maps to index 0, and any code
        ' the table does not know also falls back to index 0.
        cmbAreaOpeType.SelectedIndex = MemAreaCode2Index(GetSystemDataInt("SerialPlcLink", "commandArea" _
                                                                          , &HB0))
        numAreaOpeAddress.Value = GetSystemDataInt("SerialPlcLink", "commandMemoryAddress", 0)
        cmbAreaResponseType.SelectedIndex = MemAreaCode2Index(GetSystemDataInt("SerialPlcLink", "responseArea", &HB0))
        ' The default addresses of 0, 100 and 200 put the command, response and output areas at
        ' separate offsets.
        numAreaResponseAddress.Value = GetSystemDataInt("SerialPlcLink", "responseMemoryAddress", 100)
        cmbAreaDataOutType.SelectedIndex = MemAreaCode2Index(GetSystemDataInt("SerialPlcLink", "outputArea", &HB0))
        numAreaDataOutAddress.Value = GetSystemDataInt("SerialPlcLink", "outputMemoryAddress", 200)

        valPLCLincTimeout.Value = GetSystemDataInt("SerialPlcLink", "responseTimeout", 10000)
        ' The default 1 selects the second item, the handshake option added in SetupCmbItems.
        cmbOutputControl.SelectedIndex = GetSystemDataInt("SerialPlcLink", "handshake", 1)


    End Sub

    ''' <summary>
    ''' Selections stored as positions are written as indices, and baud rate, length and stop bits
    ''' are written as their text, so DataLoad can read each of them back as an integer.
    ''' </summary>
    Private Sub DataSave()
        SetSystemData("SerialPlcLink", "rsMode", cmbType.SelectedIndex.ToString())
        SetSystemData("SerialPlcLink", "baudRate", cmbBPS.Text)
        SetSystemData("SerialPlcLink", "byteSize", cmbLength.Text)
        SetSystemData("SerialPlcLink", "parity", cmbParity.SelectedIndex.ToString())
        SetSystemData("SerialPlcLink", "stopBits", cmbStopbit.Text)
        SetSystemData("SerialPlcLink", "softFlow", cmbFlowControl.SelectedIndex.ToString())
        SetSystemData("SerialPlcLink", "timeout", numTimeout.Value.ToString())

        ' The index is converted back to a code before saving; for example, DM at index 4 becomes
        ' &H82 and is written as "130", which DataLoad maps back to index 4.
        SetSystemData("SerialPlcLink", "commandArea" _
                      , MemAreaIndex2Code(cmbAreaOpeType.SelectedIndex).ToString)
        SetSystemData("SerialPlcLink", "commandMemoryAddress", numAreaOpeAddress.Value.ToString)
        SetSystemData("SerialPlcLink", "responseArea", MemAreaIndex2Code(cmbAreaResponseType.SelectedIndex).ToString)
        SetSystemData("SerialPlcLink", "responseMemoryAddress", numAreaResponseAddress.Value.ToString)
        SetSystemData("SerialPlcLink", "outputArea", MemAreaIndex2Code(cmbAreaDataOutType.SelectedIndex).ToString)
        SetSystemData("SerialPlcLink", "outputMemoryAddress", numAreaDataOutAddress.Value.ToString)


        SetSystemData("SerialPlcLink", "responseTimeout", valPLCLincTimeout.Value.ToString())
        SetSystemData("SerialPlcLink", "handshake", cmbOutputControl.SelectedIndex.ToString)
    End Sub
#End Region

#Region " Control event for click functions "

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnOK.Click
        ' The values are saved without any validation before the dialog closes.
        DataSave()
        Me.Close()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnHelp.Click
        ' Reopens the same text data that SetupMenuLabel uses, so that the help ID lookup resolves
        ' from it.
        OpenTextData("FZ-PanDASupport")
        Dim strHelpID As String = _
            GetText("HelpSerialPLC")
        ShowHelp(strHelpID)
    End Sub

#End Region

#Region " Setup for control "

    Friend Sub SetupMenuLabel()
        OpenTextData("FZ-PanDASupport")

        ' The window title joins the serial and PLC link captions with " - ".
        Me.Text = GetText("SerialTitleRS") + " - " + GetText("PLCLinkTitle")
        tabSetting.Text = GetText("SerialSetting")
        tabPLCLink.Text = GetText("PLCLinkTitle")
        lblType.Text = GetText("SerialType")
        lblBPS.Text = GetText("SerialBPS")
        lblLength.Text = GetText("SerialLength")
        lblParity.Text = GetText("SerialParity")
        lblStopbit.Text = GetText("SerialStopbit")
        lblFlowControl.Text = GetText("SerialFlowControl")
        lblTimeout.Text = GetText("SerialTimeout")


        lblAreaOpe.Text = GetText("PLCLinkOperationArea")
        lblAreaOpeType.Text = GetText("PLCLinkAreaType")
        lblAreaOpeAddress.Text = GetText("PLCLinkAreaAddress")
        lblAreaResponse.Text = GetText("PLCLinkResponseArea")
        lblAreaResponseType.Text = GetText("PLCLinkAreaType")
        lblAreaResponseAddress.Text = GetText("PLCLinkAreaAddress")
        lblAreaDataOut.Text = GetText("PLCLinkDataOutArea")
        lblAreaDataOutType.Text = GetText("PLCLinkAreaType")
        lblAreaDataOutAddress.Text = GetText("PLCLinkAreaAddress")
        lblRetry.Text = GetText("PLCLinkRetry")

        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
        btnHelp.Text = GetText("MenuHelp")
        ' The dialog always opens on the first tab, whichever tab was last shown.
        tabSerial.SelectedIndex = 0

    End Sub

    Friend Sub SetupCmbItems()
        ' DropDownList stops free typing, so Text can only hold one of the listed items.
        cmbType.DropDownStyle = ComboBoxStyle.DropDownList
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
        ' The order of these items defines the stored parity values, so reordering them changes
        ' the meaning of settings already saved.
        cmbParity.Items.Add(GetText("SerialParityNone"))
        cmbParity.Items.Add(GetText("SerialParityOdd"))
        cmbParity.Items.Add(GetText("SerialParityEven"))

        cmbStopbit.DropDownStyle = ComboBoxStyle.DropDownList
        cmbStopbit.Items.Add(1)
        cmbStopbit.Items.Add(2)

        cmbFlowControl.DropDownStyle = ComboBoxStyle.DropDownList
        ' Index 0 is no flow control and index 1 is on/off control; the index is what gets stored
        ' as softFlow.
        cmbFlowControl.Items.Add(GetText("SerialFlowControlNone"))
        cmbFlowControl.Items.Add(GetText("SerialFlowControlOnOff"))

        cmbAreaOpeType.DropDownStyle = ComboBoxStyle.DropDownList
        ' These 18 entries must follow the same order as the cases in MemAreaCode2Index and the
        ' table in MemAreaIndex2Code, or the saved codes will point to the wrong area.
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType0"))    'CIO
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType1"))    'WR
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType2"))    'HR
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType3"))    'AR
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType4"))    'DM
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType5"))    'E0
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType6"))    'E1
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType7"))    'E2
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType8"))    'E3
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType9"))    'E4
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType10"))   'E5
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType11"))   'E6
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType12"))   'E7
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType13"))   'E8
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType14"))   'E9
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType15"))   'E10
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType16"))   'E11
        cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType17"))   'E12

        cmbAreaResponseType.DropDownStyle = ComboBoxStyle.DropDownList
        ' Same list as the command area, so the two conversion functions also apply to this combo.
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType0"))    'CIO
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType1"))    'WR
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType2"))    'HR
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType3"))    'AR
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType4"))    'DM
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType5"))    'E0
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType6"))    'E1
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType7"))    'E2
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType8"))    'E3
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType9"))    'E4
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType10"))   'E5
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType11"))   'E6
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType12"))   'E7
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType13"))   'E8
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType14"))   'E9
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType15"))   'E10
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType16"))   'E11
        cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType17"))   'E12

        cmbAreaDataOutType.DropDownStyle = ComboBoxStyle.DropDownList
        ' Same list again for the data output area; keep all three combo lists in step with each
        ' other.
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType0"))    'CIO
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType1"))    'WR
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType2"))    'HR
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType3"))    'AR
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType4"))    'DM
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType5"))    'E0
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType6"))    'E1
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType7"))    'E2
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType8"))    'E3
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType9"))    'E4
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType10"))   'E5
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType11"))   'E6
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType12"))   'E7
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType13"))   'E8
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType14"))   'E9
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType15"))   'E10
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType16"))   'E11
        cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType17"))   'E12

        cmbOutputControl.DropDownStyle = ComboBoxStyle.DropDownList
        ' Index 0 turns output control off and index 1 selects handshake; the index is saved as
        ' "handshake".
        cmbOutputControl.Items.Add(GetText("PLCLinkOutputControlNone"))
        cmbOutputControl.Items.Add(GetText("PLCLinkOutputControlHandShake"))


    End Sub

  
    '-------------------------------------------------------------
    '機能：メモリエリアコードをIndex値に変換する
    '
    '引数：  AreaCode  In  Integer メモリエリアコード
    '戻値：  Integer   メモリエリアコードに対応するIndex No
    '       （該当するコードが無い場合 0 を返す）
    '　備考：  汎用メモリエリア選択コンボボックスのインデックスコードに変換する
    '-------------------------------------------------------------
    Function MemAreaCode2Index(ByVal AreaCode As Integer) As Integer

        ' Maps the codes &HB0 to &HB3 onto indices 0 to 3, &H82 onto index 4, and the E banks &HA0
        ' to &HAC onto indices 5 to 17.
        Select Case AreaCode
            Case &HB0 'CIO 0
                Return 0
            Case &HB1 'WR 1
                Return 1
            Case &HB2 'HR 2
                Return 2
            Case &HB3 'AR
                Return 3
            Case &H82 'DM
                Return 4
            Case &HA0 'E0
                Return 5
            Case &HA1 'E1
                Return 6
            Case &HA2 'E2
                Return 7
            Case &HA3 'E3
                Return 8
            Case &HA4 'E4
                Return 9
            Case &HA5 'E5
                Return 10
            Case &HA6 'E6
                Return 11
            Case &HA7 'E7
                Return 12
            Case &HA8 'E8
                Return 13
            Case &HA9 'E9
                Return 14
            Case &HAA 'E10
                Return 15
            Case &HAB 'E11
                Return 16
            Case &HAC 'E12
                Return 17

            ' An unknown code shows as the first entry (CIO) instead of raising an error, so an
            ' invalid stored value is silently replaced with CIO when the dialog is saved again.
            Case Else
                Return 0
        End Select

        
    End Function

    '-------------------------------------------------------------
    '機能：Index値をメモリエリアコードに変換する
    '
    '引数：  AreaIndex  In  Integer メモリエリア選択コンボボックスのIndex
    '戻値：  Integer   メモリエリアコード
    '　備考：  Indexコンボボックスのメモリ名称からプロトコルコードに変換
    '-------------------------------------------------------------
    Function MemAreaIndex2Code(ByVal AreaIndex As Integer) As Integer

        Dim i As Integer
        i = 0

        ' A bound of 17 gives 18 elements, indices 0 through 17, one for each combo entry.
        Dim i_mem_id(17) As Integer

        ' The counter fills the slots in order and finishes at 18, so this table must match the
        ' position mapping in MemAreaCode2Index.
        i_mem_id(i) = &HB0 : i += 1 'CIO 0
        i_mem_id(i) = &HB1 : i += 1 'WR 1
        i_mem_id(i) = &HB2 : i += 1 'HR 2
        i_mem_id(i) = &HB3 : i += 1 'AR 3
        i_mem_id(i) = &H82 : i += 1 'DM 4

        i_mem_id(i) = &HA0 : i += 1 'E0 5
        i_mem_id(i) = &HA1 : i += 1 'E1 6
        i_mem_id(i) = &HA2 : i += 1 'E2 7
        i_mem_id(i) = &HA3 : i += 1 'E3 8
        i_mem_id(i) = &HA4 : i += 1 'E4 9
        i_mem_id(i) = &HA5 : i += 1 'E5 10
        i_mem_id(i) = &HA6 : i += 1 'E6 11
        i_mem_id(i) = &HA7 : i += 1 'E7 12
        i_mem_id(i) = &HA8 : i += 1 'E8
        i_mem_id(i) = &HA9 : i += 1 'E9
        i_mem_id(i) = &HAA : i += 1 'E10
        i_mem_id(i) = &HAB : i += 1 'E11
        i_mem_id(i) = &HAC : i += 1 'E12

        '該当するコードを返す
        Try
            ' An index outside 0 to 17 raises IndexOutOfRangeException, and the Catch below
            ' handles it; for example, -1 when nothing is selected returns 0.
            Return i_mem_id(AreaIndex)

        Catch
            ' Code 0 has no case in MemAreaCode2Index, so a saved 0 reloads as index 0 (CIO).
            Return &H0   '該当Indexが無い場合：ID=0
        End Try

    End Function

#End Region


End Class
