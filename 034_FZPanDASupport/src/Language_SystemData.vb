' Holds a language code and a startup flag that live in two different sections of the shared
' SystemDataManager.Instance: Configuration and FZ_Main. SetDefaultPanDASetting registers "0" as
' the startup flag's default through the manager. Load clears the manager, seeds "jpn" and 0, and
' then calls the manager's Load.
Imports FZ_PanDASupport.SystemDataType

''' <summary>
''' 言語設定情報クラス
''' </summary>
Public Class Language_SystemData

    ''' <summary>名前[言語]</summary>
    Private Const NAME_LANGUAGE As String = "language"
    ''' <summary>名前[起動時起動的]</summary>
    Private Const NAME_STARTUPLANGUAGESET As String = "StartupLanguageSet"

    ''' <summary>
    ''' 言語の取得
    ''' </summary>
    Public Property Language As String
        Get
            ' The language is a free string code, and no list of accepted codes is enforced here.
            Return SystemDataManager.Instance.Configuration(NAME_LANGUAGE)
        End Get
        Set(value As String)
            SystemDataManager.Instance.Configuration(NAME_LANGUAGE) = value
        End Set
    End Property

    ''' <summary>
    ''' 起動時起動的の取得
    ''' </summary>
    Public Property StartupLanguageSet As Int32
        Get
            ' This value is read from FZ_Main, not Configuration. CInt fails with
            ' InvalidCastException on non-numeric text.
            Return CInt(SystemDataManager.Instance.FZ_Main(NAME_STARTUPLANGUAGESET))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.FZ_Main(NAME_STARTUPLANGUAGESET) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' デフォルト設定する。
    ''' </summary>
    Public Sub SetDefaultPanDASetting()
        ' 起動時起動的
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_STARTUPLANGUAGESET, "0")
    End Sub

    ''' <summary>
    ''' 読込
    ''' </summary>
    Public Sub Load()

        ' クリア
        Call SystemDataManager.Instance.Clear()

        ' 初期値の代入
        Language = "jpn"
        ' This 0 matches the "0" registered in SetDefaultPanDASetting, so both default paths
        ' agree.
        StartupLanguageSet = 0

        ' 読込
        Call SystemDataManager.Instance.Load()

    End Sub

    ''' <summary>
    ''' 保存
    ''' </summary>
    Public Sub Save()

        '本体
        Call SystemDataManager.Instance.Save()

    End Sub

End Class
