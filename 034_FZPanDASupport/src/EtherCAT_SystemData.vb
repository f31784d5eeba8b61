' Presents EtherCAT handshake and timing settings that are stored as text in the EtherCAT section
' of the shared SystemDataManager.Instance. The three time properties are kept ten times larger in
' storage and divided by 10 on read, so callers see the unscaled figure. Load clears the manager,
' seeds defaults and calls the manager's Load, and Save forwards to the manager. The same key
' names are used by the EtherNetIP and parallel classes, so only the section keeps them apart.
Imports FZ_PanDASupport.SystemDataType

''' <summary>
''' EtherCAT設定情報クラス
''' </summary>
Public Class EtherCAT_SystemData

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
            ' Handshake is an unscaled integer. CInt raises InvalidCastException if the stored
            ' text is not numeric.
            Return CInt(SystemDataManager.Instance.EtherCAT(NAME_HANDSHAKE))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.EtherCAT(NAME_HANDSHAKE) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' サイクル時間の取得
    ''' </summary>
    ''' <value>サイクル時間</value>
    Public Property cycleTime As Double
        Get
            ' The stored number is divided by 10 on read: a stored "100" reads as 10, and "55"
            ' reads as 5.5.
            Return CDbl(SystemDataManager.Instance.EtherCAT(NAME_CYCLETIME)) / 10
        End Get
        Set(value As Double)
            ' The value is multiplied by 10 before CStr, so setting 0.5 stores "5".
            SystemDataManager.Instance.EtherCAT(NAME_CYCLETIME) = CStr(value * 10)
        End Set
    End Property

    ''' <summary>
    ''' 出力時間の取得
    ''' </summary>
    ''' <value>出力時間</value>
    Public Property outputTime As Double
        Get
            Return CDbl(SystemDataManager.Instance.EtherCAT(NAME_OUTPUTTIME)) / 10
        End Get
        Set(value As Double)
            SystemDataManager.Instance.EtherCAT(NAME_OUTPUTTIME) = CStr(value * 10)
        End Set
    End Property

    ''' <summary>
    ''' タイムアウトの取得
    ''' </summary>
    ''' <value>タイムアウト</value>
    Public Property timeout As Double
        Get
            Return CDbl(SystemDataManager.Instance.EtherCAT(NAME_TIMEOUT)) / 10
        End Get
        Set(value As Double)
            SystemDataManager.Instance.EtherCAT(NAME_TIMEOUT) = CStr(value * 10)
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
        ' Because of the tenfold scaling, these three defaults reach storage as "100", "50" and
        ' "100".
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
