' Runs a settings dialog for an Ethernet I/O module that acts as a TCP client, loading and saving
' its values through the shared system-data store. On load, the form reads which module section to
' use, fills the controls from that section, and locks the local TCP/IP panel under one mode
' condition. The two radio buttons switch the local address boxes between DHCP and manual entry.
' OK runs the save through a progress dialog, which calls back into EthernetSaveProcess and so
' SaveEthernetData, and then closes the form.
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm
Imports System.Net

Public Class EthernetFormTcpClient
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Dim sysData As New Ethernet_SystemData
    ''' <summary>
    ''' Section name used for every read and write. It stays empty until the load handler fills it
    ''' from IoModule/ioIdent2.
    ''' </summary>
    Dim IoModuleName As String = ""

    Private Sub EthernetForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '-----------------------------------------------------------------------
            'フォームスタイル設定
            '-----------------------------------------------------------------------
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            SetupMenuLabel()

            ' This must run before GetEthernetData, because each later read and write uses
            ' IoModuleName as its section.
            GetSystemData("IoModule", "ioIdent2", IoModuleName)
            GetEthernetData()

            ' The local address is always fetched, but it is only shown while DHCP is selected.
            lblDHCPIPAddress.Text = FZ_SharedClass.GetLocalIPAddress()
            If rdoIPAuto.Checked = True Then
                lblDHCPIPAddress.Visible = True
            Else
                lblDHCPIPAddress.Visible = False
            End If

            ' This runs after the data has loaded, so the radio handlers have already enabled or
            ' disabled the boxes before the panel may be locked as a whole.
            SetItemEnabled()

        Catch ex As OutOfMemoryException
            Try
                ' Only OutOfMemoryException is caught here. The form is closed after reporting it,
                ' and a failure during that cleanup is swallowed.
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex2 As Exception
            End Try
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The progress dialog is modal, so the save finishes before the form is disposed and
        ' closed.
        Dim saveProgress As New SaveProgressForm(AddressOf EthernetSaveProcess, Nothing, 1, 3)
        saveProgress.ShowDialog()
        saveProgress.Dispose()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Me.OpenTextData("FZ-PanDASupport")
        Dim fName As String = Me.GetText("HelpEthernetNormal")
        ShowHelp(fName)
    End Sub

    Private Sub rdoIPAuto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoIPAuto.CheckedChanged
        ' Each handler acts only when its button becomes checked. The paired handler for the other
        ' button covers the opposite state. The DNS boxes are not part of either toggle and stay
        ' enabled in both modes.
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
        Dim fName As String = "FZ-PanDASupport"

        Me.OpenTextData(fName)

        Me.Text = Me.GetText("EthernetTitle")

        pnlInput.TitleText = Me.GetText("EthernetInput")
        lblMode.Text = Me.GetText("EthernetMode")
        lblModeNormal.Text = Me.GetText("EthernetModeNormal")
        lblInputType.Text = Me.GetText("EthernetInputType")
        lblTypeASCII.Text = Me.GetText("EthernetInputTypeASCII")
        lblServerIP.Text = Me.GetText("EthernetConnectTo")
        lblServerPort.Text = Me.GetText("EthernetPortNumber3")

        pnlTCPIP.TitleText = Me.GetText("EthernetTCPIP")
        rdoIPAuto.Text = Me.GetText("EthernetObtainIPAuto")
        rdoFollowIP.Text = Me.GetText("EthernetUseFollowingIP")
        lblIPAddress.Text = Me.GetText("EthernetIPAddress")
        lblSubnetMask.Text = Me.GetText("EthernetSubnetMask")
        lblGateway.Text = Me.GetText("EthernetDefaultGateway")
        lblDNSServer.Text = Me.GetText("EthernetDNSServer")

        btnOK.Text = Me.GetText("MenuOK")
        btnCancel.Text = Me.GetText("MenuCancel")
        btnHelp.Text = Me.GetText("MenuHelp")
    End Sub

    Friend Sub GetEthernetData()
        Try
            ' If portNo is not stored, the box shows 9600.
            numPortNumber.Measurement = GetSystemDataInt(IoModuleName, "portNo", 9600)

            ' If enableDhcp is missing, the default 0 selects manual addressing. Setting Checked
            ' here raises the CheckedChanged handler, which sets the boxes' enabled state.
            If GetSystemDataInt(IoModuleName, "enableDhcp", 0) = "0" Then
                rdoFollowIP.Checked = True
            Else
                rdoIPAuto.Checked = True
            End If
            ' val is reused for each key in turn.
            Dim val As String = ""
            GetSystemData(IoModuleName, "ipAddress", val)
            ' A value with fewer than four dot-separated parts throws here. Only this group's
            ' boxes then keep their current values; the later groups still load.
            Try
                Dim sIP() As String = val.Split(".")
                numIP1.Value = sIP(0)
                numIP2.Value = sIP(1)
                numIP3.Value = sIP(2)
                numIP4.Value = sIP(3)
            Catch ex As Exception
            End Try

            GetSystemData(IoModuleName, "subnetMask", val)
            Try
                Dim sMask() As String = val.Split(".")
                numMask1.Value = sMask(0)
                numMask2.Value = sMask(1)
                numMask3.Value = sMask(2)
                numMask4.Value = sMask(3)
            Catch ex As Exception
            End Try

            GetSystemData(IoModuleName, "defaultGateway", val)
            Try
                Dim sGWay() As String = val.Split(".")
                numGateway1.Value = sGWay(0)
                numGateway2.Value = sGWay(1)
                numGateway3.Value = sGWay(2)
                numGateway4.Value = sGWay(3)
            Catch ex As Exception
            End Try

            GetSystemData(IoModuleName, "dns", val)
            Try
                Dim sDns() As String = val.Split(".")
                numServer1.Value = sDns(0)
                numServer2.Value = sDns(1)
                numServer3.Value = sDns(2)
                numServer4.Value = sDns(3)
            Catch ex As Exception
            End Try

            ' This group has no inner Try. A malformed value jumps to the outer Catch and leaves
            ' the destination boxes unchanged. The port and the earlier groups have already loaded
            ' by then.
            GetSystemData(IoModuleName, "serverIpAddress", val)
            Dim sDstip() As String = val.Split(".")
            numDestination1.Value = sDstip(0)
            numDestination2.Value = sDstip(1)
            numDestination3.Value = sDstip(2)
            numDestination4.Value = sDstip(3)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Callback for the save-progress dialog. It reports success once SaveEthernetData returns, and
    ''' any exception from the save reaches the dialog.
    ''' </summary>
    Friend Function EthernetSaveProcess(ByVal Count As Integer) As Boolean
        SaveEthernetData()
        Return True
    End Function

    Friend Sub SaveEthernetData()

        ' While this panel is locked, only the port and serverIpAddress (its boxes sit in pnlInput)
        ' are written. The DHCP flag and the local addresses are skipped.
        ' The lock is asked as SetItemEnabled sets it: pnlTCPIP.Enabled reads False while the
        ' save-progress dialog is open.
        If Not (GetCoreRANo() <> 0 AndAlso GetOperatingMode() = OperatingMode.User) Then
            ' DHCP is stored as "0" when manual addressing is selected and "1" otherwise, which
            ' matches how GetEthernetData reads it.
            If rdoFollowIP.Checked Then
                SetSystemData(IoModuleName, "enableDhcp", "0")
            Else
                SetSystemData(IoModuleName, "enableDhcp", "1")
            End If

            SetSystemData(IoModuleName, "ipAddress", makeIPstr(numIP1.Value, numIP2.Value, numIP3.Value, numIP4.Value))

            SetSystemData(IoModuleName, "subnetMask", makeIPstr(numMask1.Value, numMask2.Value, numMask3.Value, numMask4.Value))

            SetSystemData(IoModuleName, "defaultGateway", makeIPstr(numGateway1.Value, numGateway2.Value, numGateway3.Value, numGateway4.Value))

            SetSystemData(IoModuleName, "dns", makeIPstr(numServer1.Value, numServer2.Value, numServer3.Value, numServer4.Value))
        End If

        ' The destination address and port are written in every mode.
        SetSystemData(IoModuleName, "serverIpAddress", makeIPstr(numDestination1.Value, numDestination2.Value, numDestination3.Value, numDestination4.Value))

        SetSystemData(IoModuleName, "portNo", numPortNumber.Measurement.ToString())

    End Sub
    Private Function makeIPstr(ByVal num1 As Integer, ByVal num2 As Integer, ByVal num3 As Integer, ByVal num4 As Integer) As String
        Return num1.ToString + "." + num2.ToString + "." + num3.ToString + "." + num4.ToString
    End Function
    ''' <summary>
    ''' This only ever disables the panel and never re-enables it. It is called once, from the load
    ''' handler.
    ''' </summary>
    Private Sub SetItemEnabled()
        Dim operMode As OperatingMode = GetOperatingMode()
        Dim coreRANO As Integer = GetCoreRANo()

        If coreRANO <> 0 Then
            If operMode = OperatingMode.User Then
                pnlTCPIP.Enabled = False

            End If
        End If

    End Sub


End Class
