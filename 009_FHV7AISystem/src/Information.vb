' Shows a settings page with software, device and controller information, which is built once on
' Load and partly refreshed whenever the page's visibility changes. Load reads localized label
' captions from the assembly's message data, then fills in version strings, controller time,
' storage capacity, the controller IP and the OS version. The controller IP comes from a two-step
' system-data lookup, and that IP is used to find the matching local PC address. When
' GetSystemInfo reports PlayAppType as -1, the controller-dependent values show "-".
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports FHV7AI_Common
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm

Public Class Information
    Inherits SettingBase

    ' システム情報ユニット
    Private Const UNITNO_SYSTEMINFO As Integer = 1
    Private Const DRIVELETTER As String = "E"

    Private Sub Information_Load(sender As Object, e As EventArgs) Handles Me.Load

        'テーマの取得を行う
        Dim theme As ThemeBase = SystemTheme.Theme

        'メッセージデーターの読込
        Dim hData As IntPtr = OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)

        'メッセージの設定
        lblSoftwareInfo.Text = GetText(hData, "Information_lblSoftwareInfo")
        lblSoftwareVersion.Text = GetText(hData, "Information_lblSoftwareVersion")
        lblDeviceInfo.Text = GetText(hData, "Information_lblDeviceInfo")
        lblControllerInfo.Text = GetText(hData, "Information_lblControllerInfo")
        lblDateTime.Text = GetText(hData, "Information_lblDateTime")
        lblIPAddress.Text = GetText(hData, "lblIPAddress")
        lblIPAddress_Controller.Text = GetText(hData, "Information_lblIPAddress_Controller")
        lblIPAddress_PC.Text = GetText(hData, "Information_lblIPAddress_PC")
        lblOSVersion.Text = GetText(hData, "Information_lblOSVersion")

        ' ハードディスク容量情報
        StorageCapacity1.Theme = SystemTheme

        ' システム情報の表示（プレビュー）
        If GetSystemInfo(SystemInfoKind.PlayAppType) = -1 Then
            ' The -1 case builds the version from the preview, number and update-date parts.
            ' Otherwise the actual and two custom parts are joined, separated by spaces.
            lblSoftwareVersion_Value.Text = GetApplicationVersion(FileVersionType_Index.FullPreview) & " " & GetApplicationVersion(FileVersionType_Index.VerNo) & " " & GetApplicationVersion(FileVersionType_Index.VerUpDate)
        Else
            lblSoftwareVersion_Value.Text = GetApplicationVersion(FileVersionType_Index.FullActual) & " " & GetApplicationVersion(FileVersionType_Index.FullCustom1) & " " & GetApplicationVersion(FileVersionType_Index.FullCustom2)
        End If

        ' リアルタイム情報の更新
        Update_RealTimeInfo()

        ' IP情報の取得
        Dim sIOName As String = ""
        Dim sIP As String = ""
        ' The IO module identifier read here is then used as the section name for the IP lookup,
        ' so this call must come first.
        GetSystemData("IoModule", "ioIdent2", sIOName)
        GetSystemData(sIOName, "ipAddress2", sIP)
        If GetSystemInfo(SystemInfoKind.PlayAppType) = -1 Then
            lblIPAddress_Controller_Value.Text = "-"
        Else
            lblIPAddress_Controller_Value.Text = sIP
        End If
        ' GetPCIP is always called, even in the -1 case where the controller IP is shown as "-",
        ' because GetPCIP itself returns "-" for that case.
        lblIPAddress_PC_Value.Text = GetPCIP(sIP)

        ' OS
        If GetSystemInfo(SystemInfoKind.PlayAppType) = -1 Then
            lblOSVersion_Value.Text = "-"
        Else
            lblOSVersion_Value.Text = GetApplicationVersion(FileVersionType_Index.OsVer)
        End If

        'コントロールへテーマを適用する
        Me.BackColor = theme.BackColor
        flpSoftInfo.BackColor = theme.PanelColor
        flpDeviceInfo.BackColor = theme.PanelColor
        flpController.BackColor = theme.PanelColor
        flpSoftInfo.BorderStyle = BorderStyle.None
        flpDeviceInfo.BorderStyle = BorderStyle.None
        flpController.BorderStyle = BorderStyle.None

        StorageCapacity1.Font = New Font("Meiryo UI", 16.0!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
    End Sub

    Private Function CreateLabel(ByVal text As String, ByVal x As Integer, ByVal y As Integer) As NLabel

        Dim lbl As New NLabel
        lbl.Text = text
        lbl.AutoSize = True
        lbl.Location = New Point(x, y)
        Me.Controls.Add(lbl)
        Return lbl

    End Function

    '' PC側のIPアドレスを返す
    Private Function GetPCIP(targetIP As String) As String
        If GetSystemInfo(SystemInfoKind.PlayAppType) = -1 Then
            Return "-"
        End If
        Dim matchedIP As String = ""
        ' Only bytes 0 to 3 are compared, so targetIP is expected to be IPv4 dotted text.
        Dim targetBytes = System.Net.IPAddress.Parse(targetIP).GetAddressBytes()

        For Each ni In NetworkInterface.GetAllNetworkInterfaces()

            ' Only interfaces that are up and of Ethernet type are considered. IPv6 addresses are
            ' skipped below.
            If ni.OperationalStatus = OperationalStatus.Up AndAlso ni.NetworkInterfaceType = NetworkInterfaceType.Ethernet Then
                Dim props = ni.GetIPProperties()
                For Each ipInfo In props.UnicastAddresses

                    If ipInfo.Address.AddressFamily = AddressFamily.InterNetwork Then
                        Dim ipBytes = ipInfo.Address.GetAddressBytes()
                        Dim maskBytes = ipInfo.IPv4Mask.GetAddressBytes()

                        Dim isSameNetwork As Boolean = True
                        For i As Integer = 0 To 3
                            If (ipBytes(i) And maskBytes(i)) <> (targetBytes(i) And maskBytes(i)) Then
                                isSameNetwork = False
                                Exit For
                            End If
                        Next

                        If isSameNetwork Then
                            ' No loop exits on a match, so a later matching address overwrites an
                            ' earlier one. If nothing matches, the result stays "".
                            matchedIP = ipInfo.Address.ToString()
                        End If
                    End If

                Next
            End If
        Next

        Return matchedIP
    End Function

    '// コントローラの現在の時刻を返す
    Private Function GetControllerDateTime() As String
        If GetSystemInfo(SystemInfoKind.PlayAppType) = -1 Then
            Return "-"
        End If
        Dim dt As New SystemTime

        GetTime(TimeKind.Now, dt)
        Dim dtNow As DateTime

        Try
            ' If the controller returns fields that do not form a valid date, the exception is
            ' ignored and dtNow keeps its default value, which is then formatted.
            dtNow = New DateTime(dt.Year, dt.Month, dt.Day, dt.Hour, dt.Minute, dt.Second)
        Catch ex As Exception

        End Try

        ' "G" gives the general short date and long time in the current culture.
        Return dtNow.ToString("G")

    End Function

    Private Sub Information_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Refreshing on every visibility change keeps the time and disk capacity current each time
        ' the page is shown again, not only at load.
        Update_RealTimeInfo()
    End Sub

    Private Sub Update_RealTimeInfo()
        ' Failures are swallowed so that a refresh error does not interrupt Load or the visibility
        ' handler.
        Try
            ' リアルタイム情報（ハードディスク容量、時刻）
            lblDateTime_Value.Text = GetControllerDateTime()
            StorageCapacity1.UpdateInfo()
        Catch ex As Exception

        End Try
    End Sub
End Class
