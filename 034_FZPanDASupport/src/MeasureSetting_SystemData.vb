' Exposes three integer measurement settings stored as text in the Measure section of the shared
' SystemDataManager.Instance. SetDefaultPanDASetting writes the scene wait time directly through
' its property, so it changes the current value in Measure rather than registering a default with
' the manager. Load clears the manager, seeds 0, 1 and 0, and then calls the manager's Load.
Imports FZ_PanDASupport.SystemDataType

''' <summary>
''' 測定設定情報クラス
''' </summary>
Public Class MeasureSetting_SystemData

    ''' <summary>名前[ステップエラー処理]</summary>
    Private Const NAME_STEPERROR As String = "stepError"
    ''' <summary>名前[シーングループ保存]</summary>
    Private Const NAME_SCENEGROUPSAVE As String = "sceneGroupSave"
    ''' <summary>名前[シーン間毎の待ち時間]</summary>
    Private Const NAME_SCENEWAITTIME As String = "sceneWaitTime"

    ''' <summary>
    ''' ステップエラー処理の取得
    ''' </summary>
    ''' <value>ステップエラー処理</value>
    Public Property StepError As Int32
        Get
            ' CInt parses the stored text on every read and raises InvalidCastException if it is
            ' not numeric.
            Return CInt(SystemDataManager.Instance.Measure(NAME_STEPERROR))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.Measure(NAME_STEPERROR) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' シーングループ保存の取得
    ''' </summary>
    ''' <value>シーングループ保存</value>
    Public Property SceneGroupSave As Int32
        Get
            Return CInt(SystemDataManager.Instance.Measure(NAME_SCENEGROUPSAVE))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.Measure(NAME_SCENEGROUPSAVE) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' シーン間毎の待ち時間の取得
    ''' </summary>
    ''' <value>シーン間毎の待ち時間</value>
    Public Property SceneWaitTime As Int32
        Get
            ' The wait time is held unscaled. No tenfold conversion happens here, unlike the time
            ' fields of the communication classes.
            Return CInt(SystemDataManager.Instance.Measure(NAME_SCENEWAITTIME))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.Measure(NAME_SCENEWAITTIME) = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' デフォルト設定する。
    ''' </summary>
    Public Sub SetDefaultPanDASetting()

        ' シーン間毎の待ち時間
        SceneWaitTime = 10

    End Sub

    ''' <summary>
    ''' 読込
    ''' </summary>
    Public Sub Load()

        ' クリア
        Call SystemDataManager.Instance.Clear()

        ' 初期値の代入
        StepError = 0
        SceneGroupSave = 1
        ' Load seeds 0 here while SetDefaultPanDASetting writes 10, so the value after each call
        ' differs.
        SceneWaitTime = 0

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
