' Maps one string setting, the capture directory, onto the Measure section of the shared
' SystemDataManager.Instance with no conversion. Load clears the manager, writes the default
' "RAMDisk" and then calls the manager's Load, and Save forwards to the manager.
Imports FZ_PanDASupport.SystemDataType

''' <summary>
''' キャプチャ設定情報クラス
''' </summary>
Public Class Captuer_SystemData

    ''' <summary>名前[キャプチャ用ディレクトリー指定]</summary>
    Private Const NAME_CAPTUREDIR As String = "captureDirectory"

    ''' <summary>
    ''' キャプチャ用ディレクトリー指定の取得
    ''' </summary>
    ''' <value>キャプチャ用ディレクトリー指定</value>
    Public Property captureDirectory As String
        Get
            ' Returns the stored text as it is. No path check or normalisation is applied here.
            Return SystemDataManager.Instance.Measure(NAME_CAPTUREDIR)
        End Get
        Set(value As String)
            SystemDataManager.Instance.Measure(NAME_CAPTUREDIR) = value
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

        ' 代入
        captureDirectory = "RAMDisk"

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
