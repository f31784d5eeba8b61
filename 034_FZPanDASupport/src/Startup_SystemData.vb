' Collects startup behaviour settings spread over three sections of the shared
' SystemDataManager.Instance: FZ_Main, Configuration and Measure. Each property goes straight to
' its section, and most convert between Int32 and text. SetDefaultPanDASetting registers defaults
' with the manager only for the four FZ_Main keys. Load clears the manager, seeds every key and
' then calls the manager's Load, and Save forwards to the manager's Save.
Imports FZ_PanDASupport.SystemDataType

''' <summary>
''' 起動設定情報クラス
''' </summary>
Public Class Startup_SystemData

    ''' <summary>名前[起動時シーンチェック機能]</summary>
    Private Const NAME_SCENESETTING As String = "StartupSceneCheck"
    ''' <summary>名前[初期シーン番号]</summary>
    Private Const NAME_SCENENO As String = "InitialSceneNo"
    ''' <summary>名前[初期シーングループ番号]</summary>
    Private Const NAME_SCENEGROUPNO As String = "initialSceneGroupNo"
    ''' <summary>名前[開始画面]</summary>
    Private Const NAME_SCREENSETTING As String = "ConfigScreenSetting"
    ''' <summary>名前[自動計測]</summary>
    Private Const NAME_MEASUREOUT As String = "execMeasureOut"
    ''' <summary>名前[操作部画面]</summary>
    Private Const NAME_OPERATIONSCREEN As String = "OperationScreen"
    ''' <summary>名前[自動計測管理]</summary>
    Private Const NAME_MEASUREMANAGERSTATE As String = "MeasureManagerState"
    ''' <summary>名前[操作部起動時実行優先順位]</summary>
    Private Const NAME_OPERATIONPRIORITY As String = "operationPriority"
    ''' <summary>名前[測定初期化時実行優先順位]</summary>
    Private Const NAME_MEASUREINITPRIORITY As String = "measureInitPriority"

    ''' <summary>
    ''' 起動時シーンチェック機能の取得
    ''' </summary>
    ''' <value>起動時シーンチェック機能</value>
    Public Property StartupSceneCheck As Int32
        Get
            ' This value is stored in FZ_Main. CInt raises InvalidCastException on non-numeric
            ' text.
            Return CInt(SystemDataManager.Instance.FZ_Main(NAME_SCENESETTING))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.FZ_Main(NAME_SCENESETTING) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' 初期シーン番号の取得
    ''' </summary>
    ''' <value>初期シーン番号</value>
    Public Property InitialSceneNo As Int32
        Get
            ' The initial scene and group numbers come from Configuration, and Load seeds both
            ' with 0.
            Return CInt(SystemDataManager.Instance.Configuration(NAME_SCENENO))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.Configuration(NAME_SCENENO) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' 初期シーングループ番号の取得
    ''' </summary>
    ''' <value>初期シーングループ番号</value>
    Public Property initialSceneGroupNo As Int32
        Get
            Return CInt(SystemDataManager.Instance.Configuration(NAME_SCENEGROUPNO))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.Configuration(NAME_SCENEGROUPNO) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' 開始画面の取得
    ''' </summary>
    ''' <value>開始画面</value>
    Public Property ConfigScreenSetting As String
        Get
            ' The start screen is kept as text, unlike the integer operation screen, so its
            ' default is the string "0".
            Return SystemDataManager.Instance.FZ_Main(NAME_SCREENSETTING)
        End Get
        Set(value As String)
            SystemDataManager.Instance.FZ_Main(NAME_SCREENSETTING) = value
        End Set
    End Property

    ''' <summary>
    ''' 自動計測の取得
    ''' </summary>
    ''' <value>自動計測</value>
    Public Property execMeasureOut As Int32
        Get
            ' This is the only key of the class that lives in Measure.
            Return CInt(SystemDataManager.Instance.Measure(NAME_MEASUREOUT))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.Measure(NAME_MEASUREOUT) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' 操作部画面の取得
    ''' </summary>
    ''' <value>操作部画面</value>
    Public Property OperationScreen As Int32
        Get
            ' The operation screen is an integer in FZ_Main, and its default of "0" is registered
            ' in SetDefaultPanDASetting.
            Return CInt(SystemDataManager.Instance.FZ_Main(NAME_OPERATIONSCREEN))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.FZ_Main(NAME_OPERATIONSCREEN) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' 自動計測管理の取得
    ''' </summary>
    ''' <value>自動計測管理</value>
    Public Property MeasureManagerState As Int32
        Get
            ' The measure manager state defaults to 1 in both SetDefaultPanDASetting and Load,
            ' unlike the zero defaults of the other keys.
            Return CInt(SystemDataManager.Instance.FZ_Main(NAME_MEASUREMANAGERSTATE))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.FZ_Main(NAME_MEASUREMANAGERSTATE) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' 操作部起動時実行優先順位の取得
    ''' </summary>
    ''' <value>操作部起動時実行優先順</value>
    Public Property operationPriority As Int32
        Get
            ' Both priorities are integers in Configuration. Load seeds them with 0, and they are
            ' not registered in SetDefaultPanDASetting.
            Return CInt(SystemDataManager.Instance.Configuration(NAME_OPERATIONPRIORITY))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.Configuration(NAME_OPERATIONPRIORITY) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' 測定初期化時実行優先順位の取得
    ''' </summary>
    ''' <value>測定部起動時実行優先順</value>
    Public Property measureInitPriority As Int32
        Get
            Return CInt(SystemDataManager.Instance.Configuration(NAME_MEASUREINITPRIORITY))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.Configuration(NAME_MEASUREINITPRIORITY) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' デフォルト設定する。
    ''' </summary>
    Public Sub SetDefaultPanDASetting()
        ' 起動時シーンチェック機能
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_SCENESETTING, "0")
        ' 開始画面
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_SCREENSETTING, "0")
        ' 操作部画面
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_OPERATIONSCREEN, "0")
        ' 自動計測管理
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_MEASUREMANAGERSTATE, "1")
    End Sub

    ''' <summary>
    ''' 読込
    ''' </summary>
    Public Sub Load()

        ' クリア
        Call SystemDataManager.Instance.Clear()

        ' 初期値の代入
        StartupSceneCheck = 0
        InitialSceneNo = 0
        initialSceneGroupNo = 0
        ' ConfigScreenSetting takes a string literal because its property is a String.
        ConfigScreenSetting = "0"
        execMeasureOut = 0
        OperationScreen = 0
        ' Keep this 1 equal to the "1" registered in SetDefaultPanDASetting so both default paths
        ' agree.
        MeasureManagerState = 1
        operationPriority = 0
        measureInitPriority = 0

        ' 読込
        Call SystemDataManager.Instance.Load()

    End Sub

    ''' <summary>
    ''' 保存
    ''' </summary>
    Public Sub Save()

        ' This calls the same manager Save as every other settings class. Nothing here selects
        ' which keys are written.
        SystemDataManager.Instance.Save()

    End Sub
End Class
