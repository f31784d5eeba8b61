' Presents EtherNet/IP handshake and timing settings that are stored as text in the EtherNetIP
' section of the shared SystemDataManager.Instance. The handshake is a plain integer, and the
' cycle, output and timeout times are stored at ten times their shown value. Load clears the
' manager, seeds defaults and then calls the manager's Load, and Save forwards to the manager's
' Save. The key names match those in EtherCAT_SystemData, but they are written to a different
' section.
Imports FZ_PanDASupport.SystemDataType

''' <summary>
''' EtherNetIP設定情報クラス
''' </summary>
Public Class EtherNetIP_SystemData

    ''' <summary>名前[ハンドシェイク]</summary>
    Private Const NAME_HANDSHAKE As String = "handshake"
    ''' <summary>名前[サイクル時間]</summary>
    Private Const NAME_CYCLETIME As String = "cycleTime"
    ''' <summary>名前[出力時間]</summary>
    Private Const NAME_OUTPUTTIME As String = "outputTime"
    ''' <summary>名前[タイムアウト]</summary>
    Private Const NAME_TIMEOUT As String = "timeout"

    ''' <summary>
    ''' ハンドシェイクの取得
    ''' </summary>
    ''' <value>ハンドシェイク</value>
    Public Property handshake As Int32
        Get
            ' Non-numeric stored text makes CInt raise InvalidCastException.
            Return CInt(SystemDataManager.Instance.EtherNetIP(NAME_HANDSHAKE))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.EtherNetIP(NAME_HANDSHAKE) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' サイクル時間の取得
    ''' </summary>
    ''' <value>サイクル時間</value>
    Public Property cycleTime As Double
        Get
            ' The stored text is read as Double and divided by 10, so "75" gives 7.5.
            Return CDbl(SystemDataManager.Instance.EtherNetIP(NAME_CYCLETIME)) / 10
        End Get
        Set(value As Double)
            ' The value is scaled up by 10 before storage, so a cycle time of 2.5 is kept as "25".
            SystemDataManager.Instance.EtherNetIP(NAME_CYCLETIME) = CStr(value * 10)
        End Set
    End Property

    ''' <summary>
    ''' 出力時間の取得
    ''' </summary>
    ''' <value>出力時間</value>
    Public Property outputTime As Double
        Get
            Return CDbl(SystemDataManager.Instance.EtherNetIP(NAME_OUTPUTTIME)) / 10
        End Get
        Set(value As Double)
            SystemDataManager.Instance.EtherNetIP(NAME_OUTPUTTIME) = CStr(value * 10)
        End Set
    End Property

    ''' <summary>
    ''' タイムアウトの取得
    ''' </summary>
    ''' <value>タイムアウト</value>
    Public Property timeout As Double
        Get
            Return CDbl(SystemDataManager.Instance.EtherNetIP(NAME_TIMEOUT)) / 10
        End Get
        Set(value As Double)
            SystemDataManager.Instance.EtherNetIP(NAME_TIMEOUT) = CStr(value * 10)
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
        handshake = 0
        ' These defaults are stored as "100", "50" and "100" after scaling.
        cycleTime = 10
        outputTime = 5
        timeout = 10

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
