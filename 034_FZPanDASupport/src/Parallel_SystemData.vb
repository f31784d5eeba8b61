Imports FZ_PanDASupport.SystemDataType

''' <summary>
''' パラレル入出力設定情報クラス
''' </summary>
Public Class Parallel_SystemData

    ''' <summary>名前[極性]</summary>
    Private Const NAME_POLARITY As String = "polarity"
    ''' <summary>名前[ハンドシェイク]</summary>
    Private Const NAME_HANDSHAKE As String = "handshake"
    ''' <summary>名前[サイクル時間]</summary>
    Private Const NAME_CYCLETIME As String = "cycleTime"
    ''' <summary>名前[立ち上がり時間]</summary>
    Private Const NAME_RISETIME As String = "riseTime"
    ''' <summary>名前[出力時間]</summary>
    Private Const NAME_OUTPUTTIME As String = "outputTime"
    ''' <summary>名前[タイムアウト]</summary>
    Private Const NAME_TIMEOUT As String = "timeout"
    ''' <summary>名前[遅延回数]</summary>
    Private Const NAME_DELAYCOUNT As String = "delayCount"
    ''' <summary>名前[ORを出力する]</summary>
    Private Const NAME_OROUTMODE As String = "orOutMode"
    ''' <summary>名前[ORパルス出力時間::μS]</summary>
    Private Const NAME_PARALLELOUTPUTTIME As String = "orOutputTime"

    ''' <summary>
    ''' 極性の取得
    ''' </summary>
    ''' <value>極性</value>
    Public Property polarity As Int32
        Get
            ' This is an integer read, so stored text that is not numeric raises
            ' InvalidCastException.
            Return CInt(SystemDataManager.Instance.ParallelIo(NAME_POLARITY))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.ParallelIo(NAME_POLARITY) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' ハンドシェイクの取得
    ''' </summary>
    ''' <value>ハンドシェイク</value>
    Public Property handshake As Int32
        Get
            Return CInt(SystemDataManager.Instance.ParallelIo(NAME_HANDSHAKE))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.ParallelIo(NAME_HANDSHAKE) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' サイクル時間の取得
    ''' </summary>
    ''' <value>サイクル時間</value>
    Public Property cycleTime As Double
        Get
            ' The stored number is divided by 10: "100" reads back as 10, and "5" reads back as
            ' 0.5.
            Return CDbl(SystemDataManager.Instance.ParallelIo(NAME_CYCLETIME)) / 10
        End Get
        Set(value As Double)
            ' Multiplying by 10 first means a cycle time of 1 is stored as "10".
            SystemDataManager.Instance.ParallelIo(NAME_CYCLETIME) = CStr(value * 10)
        End Set
    End Property

    ''' <summary>
    ''' 立ち上がり時間の取得
    ''' </summary>
    ''' <value>立ち上がり時間</value>
    Public Property riseTime As Double
        Get
            Return CDbl(SystemDataManager.Instance.ParallelIo(NAME_RISETIME)) / 10
        End Get
        Set(value As Double)
            SystemDataManager.Instance.ParallelIo(NAME_RISETIME) = CStr(value * 10)
        End Set
    End Property

    ''' <summary>
    ''' 出力時間の取得
    ''' </summary>
    ''' <value>出力時間</value>
    Public Property outputTime As Double
        Get
            Return CDbl(SystemDataManager.Instance.ParallelIo(NAME_OUTPUTTIME)) / 10
        End Get
        Set(value As Double)
            SystemDataManager.Instance.ParallelIo(NAME_OUTPUTTIME) = CStr(value * 10)
        End Set
    End Property

    ''' <summary>
    ''' タイムアウトの取得
    ''' </summary>
    ''' <value>タイムアウト</value>
    Public Property timeout As Double
        Get
            Return CDbl(SystemDataManager.Instance.ParallelIo(NAME_TIMEOUT)) / 10
        End Get
        Set(value As Double)
            SystemDataManager.Instance.ParallelIo(NAME_TIMEOUT) = CStr(value * 10)
        End Set
    End Property

    ''' <summary>
    ''' 遅延回数の取得
    ''' </summary>
    ''' <value>遅延回数</value>
    Public Property delayCount As Double
        Get
            ' Unlike the time fields, the delay count is not scaled, so a stored "1" reads as 1.
            Return CDbl(SystemDataManager.Instance.ParallelIo(NAME_DELAYCOUNT))
        End Get
        Set(value As Double)
            SystemDataManager.Instance.ParallelIo(NAME_DELAYCOUNT) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' ORを出力するの取得
    ''' </summary>
    ''' <value>ORを出力するの</value>
    Public Property orOutMode As String
        Get
            ' The OR output mode passes through as text, with "0" as its default.
            Return SystemDataManager.Instance.ParallelIo(NAME_OROUTMODE)
        End Get
        Set(value As String)
            SystemDataManager.Instance.ParallelIo(NAME_OROUTMODE) = value
        End Set
    End Property

    ''' <summary>
    ''' ORパルス出力時間の取得
    ''' </summary>
    ''' <value>ORパルス出力時間</value>
    Public Property orOutputTime As Double
        Get
            ' The stored key is "orOutputTime" rather than the constant's name, and it is scaled
            ' tenfold like the other times.
            Return CDbl(SystemDataManager.Instance.ParallelIo(NAME_PARALLELOUTPUTTIME)) / 10
        End Get
        Set(value As Double)
            SystemDataManager.Instance.ParallelIo(NAME_PARALLELOUTPUTTIME) = CStr(value * 10)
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
        polarity = 0
        handshake = 0
        cycleTime = 10
        ' With scaling, riseTime 1 is stored as "10", and the orOutputTime of 5 below is stored as
        ' "50".
        riseTime = 1
        outputTime = 5
        timeout = 10
        ' delayCount 1 is stored as "1" because it has no scaling.
        delayCount = 1
        orOutMode = "0"
        orOutputTime = 5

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
