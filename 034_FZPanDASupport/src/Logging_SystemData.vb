' Gathers image and data logging settings and stores each one as text in the shared
' SystemDataManager.Instance. Every key sits in the Logging section except the sub image
' directory, which goes to FZ_Main. The two flag properties convert to Int32, and the rest pass
' text through. SetDefaultPanDASetting registers the sub directory default with the manager, Load
' clears the manager, writes a default for every key and then calls the manager's Load, and Save
' forwards to the manager.
Imports FZ_PanDASupport.SystemDataType

''' <summary>
''' ログ設定情報クラス
''' </summary>
Public Class Logging_SystemData

    ''' <summary>名前[画像ログ出力処理]</summary>
    Private Const NAME_IMAGELOGGING As String = "imageLogging"
    ''' <summary>名前[データログ出力処理]</summary>
    Private Const NAME_DATALOGGING As String = "dataLogging"
    ''' <summary>名前[画像ログ[イメージログ]登録ディレクトリー]</summary>
    Private Const NAME_IMAGELOGGINGDIR As String = "imageLoggingDirectory"
    ''' <summary>名前[画像ログ[イメージログ]登録ディレクトリー(サブ)]</summary>
    Private Const NAME_IMAGELOGGINGDIRSUB As String = "imageLoggingDirectorySub"
    ''' <summary>名前[データログ登録ディレクトリー]</summary>
    Private Const NAME_DATALOGGINGDIR As String = "dataLoggingDirectory"
    ''' <summary>名前[ログ出力優先順位]</summary>
    Private Const NAME_IMAGELOGGINGPRIORITY As String = "imageLoggingPriority"
    ''' <summary>名前[画像ログ登録ヘッダー]</summary>
    Private Const NAME_IMAGELOGGINGHEADER As String = "imageLoggingHeader"
    ''' <summary>名前[イメージログシーンフラグ]</summary>
    Private Const NAME_IMAGELOGGINGSCENE As String = "imageLoggingScene"
    ''' <summary>名前[イメージログジャッジフラグ]</summary>
    Private Const NAME_IMAGELOGGINGJUDGE As String = "imageLoggingJudge"

    ''' <summary>
    ''' 画像ログ出力処理の取得
    ''' </summary>
    Public Property imageLogging As String
        Get
            ' The on/off choices are kept as text. Load seeds them with "0", so callers compare
            ' strings rather than booleans.
            Return SystemDataManager.Instance.Logging(NAME_IMAGELOGGING)
        End Get
        Set(value As String)
            SystemDataManager.Instance.Logging(NAME_IMAGELOGGING) = value
        End Set
    End Property

    ''' <summary>
    ''' データログ出力処理の取得
    ''' </summary>
    Public Property dataLogging As String
        Get
            Return SystemDataManager.Instance.Logging(NAME_DATALOGGING)
        End Get
        Set(value As String)
            SystemDataManager.Instance.Logging(NAME_DATALOGGING) = value
        End Set
    End Property

    ''' <summary>
    ''' 画像ログ[イメージログ]登録ディレクトリーの取得
    ''' </summary>
    ''' <value>画像ログ[イメージログ]登録ディレクトリー</value>
    Public Property imageLoggingDirectory As String
        Get
            ' The main image directory defaults to an empty string, while the data and sub
            ' directories share a RAM disk path.
            Return SystemDataManager.Instance.Logging(NAME_IMAGELOGGINGDIR)
        End Get
        Set(value As String)
            SystemDataManager.Instance.Logging(NAME_IMAGELOGGINGDIR) = value
        End Set
    End Property

    ''' <summary>
    ''' 画像ログ[イメージログ]登録ディレクトリー(サブ)の取得
    ''' </summary>
    ''' <value>画像ログ[イメージログ]登録ディレクトリー(サブ)</value>
    Public Property imageLoggingDirectorySub As String
        Get
            ' Unlike its neighbours, this key lives in FZ_Main. Moving it to Logging would change
            ' where it is looked up and written.
            Return SystemDataManager.Instance.FZ_Main(NAME_IMAGELOGGINGDIRSUB)
        End Get
        Set(value As String)
            SystemDataManager.Instance.FZ_Main(NAME_IMAGELOGGINGDIRSUB) = value
        End Set
    End Property

    ''' <summary>
    ''' データログ登録ディレクトリーの取得
    ''' </summary>
    ''' <value>データログ登録ディレクトリー</value>
    Public Property dataLoggingDirectory As String
        Get
            Return SystemDataManager.Instance.Logging(NAME_DATALOGGINGDIR)
        End Get
        Set(value As String)
            SystemDataManager.Instance.Logging(NAME_DATALOGGINGDIR) = value
        End Set
    End Property

    ''' <summary>
    ''' ログ出力優先順位の取得
    ''' </summary>
    ''' <value>ログ出力優先順位</value>
    Public Property imageLoggingPriority As String
        Get
            ' The priority is held as text with a default of "0". No numeric conversion or range
            ' is applied.
            Return SystemDataManager.Instance.Logging(NAME_IMAGELOGGINGPRIORITY)
        End Get
        Set(value As String)
            SystemDataManager.Instance.Logging(NAME_IMAGELOGGINGPRIORITY) = value
        End Set
    End Property

    ''' <summary>
    ''' 画像ログ登録ヘッダーの取得
    ''' </summary>
    ''' <value>画像ログ登録ヘッダー</value>
    Public Property imageLoggingHeader As String
        Get
            Return SystemDataManager.Instance.Logging(NAME_IMAGELOGGINGHEADER)
        End Get
        Set(value As String)
            SystemDataManager.Instance.Logging(NAME_IMAGELOGGINGHEADER) = value
        End Set
    End Property

    ''' <summary>
    ''' イメージログシーンフラグ
    ''' </summary>
    ''' <value>イメージログシーンフラグ</value>
    Public Property imageLoggingScene As Int32
        Get
            ' Scene and judge flags are integers. CInt raises InvalidCastException if the stored
            ' text is not numeric, and a value like "1.5" rounds to 2.
            Return CInt(SystemDataManager.Instance.Logging(NAME_IMAGELOGGINGSCENE))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.Logging(NAME_IMAGELOGGINGSCENE) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' イメージログジャッジフラグ
    ''' </summary>
    ''' <value>イメージログジャッジフラグ</value>
    Public Property imageLoggingJudge As Int32
        Get
            Return CInt(SystemDataManager.Instance.Logging(NAME_IMAGELOGGINGJUDGE))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.Logging(NAME_IMAGELOGGINGJUDGE) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' デフォルト設定する。
    ''' </summary>
    Public Sub SetDefaultPanDASetting()

        ' 画像ログ[イメージログ]登録ディレクトリー(サブ)
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_IMAGELOGGINGDIRSUB, "\RAMDisk\")

    End Sub

    ''' <summary>
    ''' 読込
    ''' </summary>
    Public Sub Load()

        ' クリア
        Call SystemDataManager.Instance.Clear()

        ' 初期値の代入
        imageLogging = "0"
        dataLogging = "0"
        imageLoggingDirectory = ""
        ' This literal matches the default registered in SetDefaultPanDASetting. Change both
        ' together so the two default paths stay equal.
        imageLoggingDirectorySub = "\RAMDisk\"
        dataLoggingDirectory = "\RAMDisk\"
        imageLoggingPriority = "0"
        imageLoggingHeader = ""
        ' The integer flags pass through CStr, so storage receives "0".
        imageLoggingScene = 0
        imageLoggingJudge = 0

        ' 読込
        Call SystemDataManager.Instance.Load()

    End Sub

    ''' <summary>
    ''' 保存
    ''' </summary>
    Public Sub Save()

        ' 本体
        Call SystemDataManager.Instance.Save()

    End Sub

End Class
