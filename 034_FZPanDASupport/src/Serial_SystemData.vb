' Maps serial port settings onto the SerialNormal section of the shared
' SystemDataManager.Instance. Baud rate and byte size pass through as text. Mode, parity, stop
' bits, soft flow, delimiter and timeout are converted between Int32 and text on each access, with
' no scaling. Load clears the manager, seeds a default for every key and then calls the manager's
' Load, and Save forwards to the manager's Save.
Imports FZ_PanDASupport.SystemDataType

''' <summary>
''' シリアル設定情報クラス
''' </summary>
Public Class Serial_SystemData

    ''' <summary>名前[RS]</summary>
    Private Const NAME_RSMODE As String = "rsMode"
    ''' <summary>名前[ボーレート]</summary>
    Private Const NAME_BAUDRATE As String = "baudRate"
    ''' <summary>名前[バイトサイズ]</summary>
    Private Const NAME_BYTESIZE As String = "byteSize"
    ''' <summary>名前[パリティ]</summary>
    Private Const NAME_PARITY As String = "parity"
    ''' <summary>名前[ストップビット]</summary>
    Private Const NAME_STOPBITS As String = "stopBits"
    ''' <summary>名前[ソフトフロー]</summary>
    Private Const NAME_SOFTFLOW As String = "softFlow"
    ''' <summary>名前[デリミタ]</summary>
    Private Const NAME_DELIMITER As String = "delimiter"
    ''' <summary>名前[タイムアウト]</summary>
    Private Const NAME_TIMEOUT As String = "timeout"

    ''' <summary>
    ''' RSの取得
    ''' </summary>
    ''' <value>RS</value>
    Public Property rsMode As Int32
        Get
            ' CInt parses the stored text on each read and raises InvalidCastException if it is
            ' not numeric. A fractional text such as "0.5" rounds to even, giving 0.
            Return CInt(SystemDataManager.Instance.SerialNormal(NAME_RSMODE))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.SerialNormal(NAME_RSMODE) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' ボーレートの取得
    ''' </summary>
    ''' <value>ボーレート</value>
    Public Property baudRate As String
        Get
            ' The baud rate stays a string, so callers must convert it before any numeric use.
            ' Nothing here restricts it to particular rates.
            Return SystemDataManager.Instance.SerialNormal(NAME_BAUDRATE)
        End Get
        Set(value As String)
            SystemDataManager.Instance.SerialNormal(NAME_BAUDRATE) = value
        End Set
    End Property

    ''' <summary>
    ''' バイトサイズの取得
    ''' </summary>
    ''' <value>バイトサイズ</value>
    Public Property byteSize As String
        Get
            ' The byte size is also kept as text, with "8" as the default that Load seeds.
            Return SystemDataManager.Instance.SerialNormal(NAME_BYTESIZE)
        End Get
        Set(value As String)
            SystemDataManager.Instance.SerialNormal(NAME_BYTESIZE) = value
        End Set
    End Property

    ''' <summary>
    ''' パリティの取得
    ''' </summary>
    ''' <value>パリティ</value>
    Public Property parity As Int32
        Get
            ' Parity, stop bits, soft flow and delimiter are held as integer codes. This class
            ' applies no range or meaning to them.
            Return CInt(SystemDataManager.Instance.SerialNormal(NAME_PARITY))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.SerialNormal(NAME_PARITY) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' ストップビットの取得
    ''' </summary>
    ''' <value>ストップビット</value>
    Public Property stopBits As Int32
        Get
            Return CInt(SystemDataManager.Instance.SerialNormal(NAME_STOPBITS))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.SerialNormal(NAME_STOPBITS) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' ソフトフローの取得
    ''' </summary>
    ''' <value>ソフトフロー</value>
    Public Property softFlow As Int32
        Get
            Return CInt(SystemDataManager.Instance.SerialNormal(NAME_SOFTFLOW))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.SerialNormal(NAME_SOFTFLOW) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' デリミタの取得
    ''' </summary>
    ''' <value>デリミタ</value>
    Public Property delimiter As Int32
        Get
            Return CInt(SystemDataManager.Instance.SerialNormal(NAME_DELIMITER))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.SerialNormal(NAME_DELIMITER) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' タイムアウトの取得
    ''' </summary>
    ''' <value>タイムアウト</value>
    Public Property timeout As Int32
        Get
            ' The timeout is stored as given, without the tenfold scaling that the parallel and
            ' fieldbus classes use.
            Return CInt(SystemDataManager.Instance.SerialNormal(NAME_TIMEOUT))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.SerialNormal(NAME_TIMEOUT) = CStr(value)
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
        rsMode = 0
        ' The baud rate and byte size defaults are strings to match their property types.
        baudRate = "38400"
        byteSize = "8"
        parity = 0
        stopBits = 0
        softFlow = 0
        delimiter = 0
        ' A timeout of 5 is stored as "5" because no scaling applies.
        timeout = 5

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
