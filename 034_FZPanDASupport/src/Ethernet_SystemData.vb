' Maps UDP network settings onto the UdpNormal section of the shared SystemDataManager.Instance.
' The port is converted between Int32 and text, while the DHCP flag and the five address fields
' pass through as raw strings. Nothing is cached in the class, because every get and set goes
' straight to the manager. Load clears the manager, seeds a full set of defaults and then calls
' the manager's Load, and Save forwards to the manager's Save.
Imports FZ_PanDASupport.SystemDataType

''' <summary>
''' Ethernet[イーサネット]設定情報クラス
''' </summary>
Public Class Ethernet_SystemData

    ''' <summary>名前[ポート番号]</summary>
    Private Const NAME_PORTNO As String = "portNo"
    ''' <summary>名前[DHCP を使用する]</summary>
    Private Const NAME_ENABLEDHCP As String = "enableDhcp"
    ''' <summary>名前[IPアドレス]</summary>
    Private Const NAME_IPADDRESS As String = "ipAddress"
    ''' <summary>名前[サブネットマスク]</summary>
    Private Const NAME_SUBNETMASK As String = "subnetMask"
    ''' <summary>名前[デフォルトゲートウェイ]</summary>
    Private Const NAME_DEFAULTGATEWAY As String = "defaultGateway"
    ''' <summary>名前[DNS]</summary>
    Private Const NAME_DNS As String = "dns"
    ''' <summary>名前[送信先 IP アドレス]</summary>
    Private Const NAME_DESTIPADDRESS As String = "destIpAddress"

    ''' <summary>
    ''' ポート番号の取得
    ''' </summary>
    ''' <value>ポート番号</value>
    Public Property portNo As Int32
        Get
            ' CInt parses the stored port text on every read and raises InvalidCastException on
            ' non-numeric text. The result is returned without a range check.
            Return CInt(SystemDataManager.Instance.UdpNormal(NAME_PORTNO))
        End Get
        Set(value As Int32)
            ' CStr stores the port as decimal text, so 9600 becomes "9600".
            SystemDataManager.Instance.UdpNormal(NAME_PORTNO) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' DHCP を使用するの取得
    ''' </summary>
    ''' <value>DHCP を使用するの</value>
    Public Property enableDhcp As String
        Get
            ' The DHCP flag is held as text rather than a Boolean. Load seeds it with "0", so
            ' callers must compare strings.
            Return SystemDataManager.Instance.UdpNormal(NAME_ENABLEDHCP)
        End Get
        Set(value As String)
            SystemDataManager.Instance.UdpNormal(NAME_ENABLEDHCP) = value
        End Set
    End Property

    ''' <summary>
    ''' IPアドレスの取得
    ''' </summary>
    ''' <value>IPアドレス</value>
    Public Property ipAddress As String
        Get
            ' Each address property stores whatever string it is given, and its format is not
            ' checked here.
            Return SystemDataManager.Instance.UdpNormal(NAME_IPADDRESS)
        End Get
        Set(value As String)
            SystemDataManager.Instance.UdpNormal(NAME_IPADDRESS) = value
        End Set
    End Property

    ''' <summary>
    ''' サブネットマスクの取得
    ''' </summary>
    ''' <value>サブネットマスク</value>
    Public Property subnetMask As String
        Get
            Return SystemDataManager.Instance.UdpNormal(NAME_SUBNETMASK)
        End Get
        Set(value As String)
            SystemDataManager.Instance.UdpNormal(NAME_SUBNETMASK) = value
        End Set
    End Property

    ''' <summary>
    ''' デフォルトゲートウェイの取得
    ''' </summary>
    ''' <value>デフォルトゲートウェイ</value>
    Public Property defaultGateway As String
        Get
            Return SystemDataManager.Instance.UdpNormal(NAME_DEFAULTGATEWAY)
        End Get
        Set(value As String)
            SystemDataManager.Instance.UdpNormal(NAME_DEFAULTGATEWAY) = value
        End Set
    End Property

    ''' <summary>
    ''' DNSの取得
    ''' </summary>
    ''' <value>DNS</value>
    Public Property dns As String
        Get
            Return SystemDataManager.Instance.UdpNormal(NAME_DNS)
        End Get
        Set(value As String)
            SystemDataManager.Instance.UdpNormal(NAME_DNS) = value
        End Set
    End Property

    ''' <summary>
    ''' 送信先 IP アドレスの取得
    ''' </summary>
    ''' <value>送信先 IP アドレス</value>
    Public Property destIpAddress As String
        Get
            Return SystemDataManager.Instance.UdpNormal(NAME_DESTIPADDRESS)
        End Get
        Set(value As String)
            SystemDataManager.Instance.UdpNormal(NAME_DESTIPADDRESS) = value
        End Set
    End Property

    ''' <summary>
    ''' デフォルト設定する。
    ''' </summary>
    Public Sub SetDefaultPanDASetting()

        '-----------------------------
        ' 属性にDefaultPanDASettingを設定している名前を
        ' ここに記述する必要はないことに注意！
        '-----------------------------

    End Sub

    ''' <summary>
    ''' 読込
    ''' </summary>
    Public Sub Load()

        ' クリア
        Call SystemDataManager.Instance.Clear()

        ' 初期値の代入
        portNo = 9600
        ' enableDhcp takes the text "0", not an integer, to match its String type.
        enableDhcp = "0"
        ' The address defaults are literal dotted strings. They are set before the manager's Load
        ' is called.
        ipAddress = "192.168.100.100"
        subnetMask = "255.255.255.0"
        defaultGateway = "192.168.100.1"
        dns = "10.5.5.1"
        destIpAddress = "1.0.0.0"

        ' 読込
        Call SystemDataManager.Instance.Load()

    End Sub

    ''' <summary>
    ''' 保存
    ''' </summary>
    Public Sub Save()

        ' 保存
        Call SystemDataManager.Instance.Save()

    End Sub

End Class
