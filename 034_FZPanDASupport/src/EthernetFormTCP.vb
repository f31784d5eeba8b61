' Edits the TCP Ethernet settings of the I/O module whose name is read from system data at load,
' and writes them back when OK is pressed. Load fills the labels from the text master and reads
' the port, the DHCP flag and four dotted addresses into per-octet controls. It then locks the
' TCP/IP panel when the RA number is nonzero and the mode is PowerOn. OK runs SaveEthernetData
' through a save-progress dialog, which stores the address settings only when that same lock
' condition is false and always stores the port. The two radio buttons switch the address, mask
' and gateway fields between editable and disabled.
Imports FZ_PanDAForm
Imports FZ_CustomControl
Imports FZ_FormBase


Public Class EthernetFormTCP
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Dim sysData As New Ethernet_SystemData
    ''' <summary>
    ''' Section name for every later system-data read and write. It stays empty until Load reads it
    ''' from IoModule/ioIdent2, so SetEthernetData and SaveEthernetData must run after that.
    ''' </summary>
    Dim IoModuleName As String = ""


    Private Sub EthernetForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' リサイズをしない
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            SetupMenuLabel()
            ' Must come before SetEthernetData, because that method reads every value under this
            ' name.
            FZ_FormBase.FZ_FormBase.GetSystemData("IoModule", "ioIdent2", IoModuleName)
            SetEthernetData()
            ' Shows the address the machine reports at this moment, not a stored value. The label
            ' is visible only in automatic mode.
            lblDHCPIPAddress.Text = FZ_SharedClass.GetLocalIPAddress()
            If rdoIPAuto.Checked = True Then
                lblDHCPIPAddress.Visible = True
            Else
                lblDHCPIPAddress.Visible = False
            End If
            ' Runs last so its lock applies on top of the field states the radio handlers have
            ' just set.
            SetItemEnabled()

        Catch ex As System.OutOfMemoryException
            ' Only out-of-memory is handled here; reporting and closing are wrapped so that a
            ' second failure during them is swallowed.
            Try
                SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex_e As Exception
            End Try
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim SaveForm As SaveProgressForm

        ' 保存処理
        SaveForm = New SaveProgressForm(AddressOf Me.EthernetSaveProcess, Nothing, 1, 3)
        ' The dialog runs EthernetSaveProcess, and the form closes afterwards whatever that
        ' returns.
        SaveForm.ShowDialog()
        SaveForm.Dispose()

        ' 画面を閉じる
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click

        ' [ヘルプ]ボタンクリック

        ' ヘルプファイルパス取得
        OpenTextData("FZ-PanDASupport")
        ' The text table opened on the line above is what lets GetText resolve this help path key.
        Dim HelpPath As String = GetText("HelpEthernetNormal")

        ' ヘルプを表示
        FZ_FormBase.FZ_FormBase.ShowHelp(HelpPath)

    End Sub

    ''' <summary>
    ''' Acts only when this button becomes checked. Its unchecked event, raised when the other
    ''' button is picked, does nothing, so each switch sets the fields once through the other
    ''' handler. The DNS fields are left editable in both modes.
    ''' </summary>
    Private Sub rdoIPAuto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoIPAuto.CheckedChanged
        If rdoIPAuto.Checked = True Then
            numIP1.Enabled = False
            numIP2.Enabled = False
            numIP3.Enabled = False
            numIP4.Enabled = False
            numMask1.Enabled = False
            numMask2.Enabled = False
            numMask3.Enabled = False
            numMask4.Enabled = False
            numGateway1.Enabled = False
            numGateway2.Enabled = False
            numGateway3.Enabled = False
            numGateway4.Enabled = False
            lblDHCPIPAddress.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the automatic-mode handler: it re-enables the same twelve fields and hides the
    ''' detected address.
    ''' </summary>
    Private Sub rdoFollowIP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoFollowIP.CheckedChanged
        If rdoFollowIP.Checked = True Then
            numIP1.Enabled = True
            numIP2.Enabled = True
            numIP3.Enabled = True
            numIP4.Enabled = True
            numMask1.Enabled = True
            numMask2.Enabled = True
            numMask3.Enabled = True
            numMask4.Enabled = True
            numGateway1.Enabled = True
            numGateway2.Enabled = True
            numGateway3.Enabled = True
            numGateway4.Enabled = True
            lblDHCPIPAddress.Visible = False
        End If
    End Sub

    Friend Sub SetupMenuLabel()

        ' テキストマスター取得
        OpenTextData("FZ-PanDASupport")

        ' ラベル設定
        Me.Text = GetText("EthernetTitle")
        pnlInput.TitleText = GetText("EthernetInput")
        lblMode.Text = GetText("EthernetMode")
        lblModeNormal.Text = GetText("EthernetModeNormal")
        lblInputType.Text = GetText("EthernetInputType")
        lblTypeASCII.Text = GetText("EthernetInputTypeASCII")
        lblPortNumber.Text = GetText("EthernetPortNumber")
        pnlTCPIP.TitleText = GetText("EthernetTCPIP")
        rdoIPAuto.Text = GetText("EthernetObtainIPAuto")
        rdoFollowIP.Text = GetText("EthernetUseFollowingIP")
        lblIPAddress.Text = GetText("EthernetIPAddress")
        lblSubnetMask.Text = GetText("EthernetSubnetMask")
        lblGateway.Text = GetText("EthernetDefaultGateway")
        lblDNSServer.Text = GetText("EthernetDNSServer")
        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
        btnHelp.Text = GetText("MenuHelp")

    End Sub

    Friend Sub SetEthernetData()
        Try
            ' The port defaults to 9600 when the key is missing.
            numPortNumber.Measurement = SystemDataManager.GetSystemDataInt(IoModuleName, "portNo", 9600)
            ' A stored 0, and a missing key (default 0), select fixed addresses; any other number
            ' selects DHCP. Setting Checked raises the CheckedChanged handlers, which set the
            ' field states.
            If SystemDataManager.GetSystemDataInt(IoModuleName, "enableDhcp", 0) = "0" Then
                rdoFollowIP.Checked = True
            Else
                rdoIPAuto.Checked = True
            End If

            Dim strData As String = ""
            FZ_FormBase.FZ_FormBase.GetSystemData(IoModuleName, "ipAddress", strData)
            Dim splStr() As String
            ' If the stored value has fewer than four parts, the index throws. This group then
            ' keeps its current values and loading goes on with the next group.
            Try
                splStr = strData.Split(New [Char]() {"."c})
                numIP1.Value = splStr(0)
                numIP2.Value = splStr(1)
                numIP3.Value = splStr(2)
                numIP4.Value = splStr(3)
            Catch ex_ip As Exception
            End Try

            FZ_FormBase.FZ_FormBase.GetSystemData(IoModuleName, "subnetMask", strData)
            Dim splMask() As String
            ' Same rule as the address group: a bad value leaves only the mask controls as they
            ' were.
            Try
                splMask = strData.Split(New [Char]() {"."c})
                numMask1.Value = splMask(0)
                numMask2.Value = splMask(1)
                numMask3.Value = splMask(2)
                numMask4.Value = splMask(3)
            Catch ex_mask As Exception
            End Try

            FZ_FormBase.FZ_FormBase.GetSystemData(IoModuleName, "defaultGateway", strData)
            Dim splGate() As String
            Try
                splGate = strData.Split(New [Char]() {"."c})
                numGateway1.Value = splGate(0)
                numGateway2.Value = splGate(1)
                numGateway3.Value = splGate(2)
                numGateway4.Value = splGate(3)
            Catch ex_gate As Exception
            End Try

            FZ_FormBase.FZ_FormBase.GetSystemData(IoModuleName, "dns", strData)

            ' An empty DNS value becomes four zeros so the split yields four parts. DNS has no
            ' inner guard, so any other short value throws to the outer catch. For example, "10.0"
            ' sets numServer1 and numServer2, then fails at index 2 and leaves the rest unchanged.
            If strData = "" Then
                strData = "0.0.0.0"
            End If

            Dim splDNS() As String
            splDNS = strData.Split(New [Char]() {"."c})
            numServer1.Value = splDNS(0)
            numServer2.Value = splDNS(1)
            numServer3.Value = splDNS(2)
            numServer4.Value = splDNS(3)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Count is ignored and the result is always True; the actual work is done by SaveEthernetData.
    ''' </summary>
    Friend Function EthernetSaveProcess(ByVal Count As Integer) As Boolean

        ' 画面の設定値をハード情報にセット
        SaveEthernetData()

        Return True

    End Function

    Friend Sub SaveEthernetData()
        ' 設定

        ' TCP/IP, unless locked as SetItemEnabled locks it (pnlTCPIP.Enabled reads False while the
        ' save-progress dialog is open)
        If Not (GetCoreRANo() <> 0 AndAlso GetOperatingMode() = OperatingMode.PowerOn) Then
            ' DHCP
            If rdoFollowIP.Checked = True Then
                ' Stores "0" for fixed addresses and "1" for DHCP, matching the read in
                ' SetEthernetData.
                FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "enableDhcp", "0")
            Else
                FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "enableDhcp", "1")
            End If
            ' The address fields are saved in both modes, so DHCP mode keeps the last manual
            ' values in storage.
            FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "ipAddress", makeIPstr(numIP1.Value, numIP2.Value, numIP3.Value, numIP4.Value))
            FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "subnetMask", makeIPstr(numMask1.Value, numMask2.Value, numMask3.Value, numMask4.Value))
            FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "defaultGateway", makeIPstr(numGateway1.Value, numGateway2.Value, numGateway3.Value, numGateway4.Value))
            FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "dns", makeIPstr(numServer1.Value, numServer2.Value, numServer3.Value, numServer4.Value))

            ' http設定関連
            ' 該当の項目がレジストリに無かったため、ここでは削除
            ' 必要になった時点で、再度項目を加え直すやり方とする
        End If

        ' The port lies outside the TCP/IP lock and is saved on every OK.
        FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "portNo", numPortNumber.Measurement.ToString)


    End Sub

    ' "."区切りのIPアドレスの文字列を返す関数
    Private Function makeIPstr(ByVal num1 As Integer, ByVal num2 As Integer, ByVal num3 As Integer, ByVal num4 As Integer) As String
        Return num1.ToString & "." & num2.ToString & "." & num3.ToString & "." & num4.ToString
    End Function

    Private Sub SetItemEnabled()
        Dim opeMode As OperatingMode
        Dim coreRANo As Integer

        ' サービスモードの取得
        opeMode = GetOperatingMode()

        ' RA番号の取得
        coreRANo = GetCoreRANo()

        ' S10RAの場合、電源ON中はTCP/IP関連の設定を禁止
        If coreRANo <> 0 Then

            ' Only ever disables the panel; when either condition fails, the panel keeps whatever
            ' state it already has.
            If opeMode = OperatingMode.PowerOn Then
                Me.pnlTCPIP.Enabled = False
            End If
        End If
    End Sub

End Class
