Imports FZ_PanDASupport.SystemDataType

''' <summary>
''' FAN 設定クラス
''' </summary>
Public Class Fan_SystemData

    ''' <summary>名前[FAN制御]</summary>
    Private Const NAME_FANCONTROL As String = "fanControl"

    ''' <summary>
    ''' FAN制御の取得
    ''' </summary>
    ''' <value>FAN制御</value>
    Public Property FanControl As Int32
        Get
            ' Stored in the Measure section as text. Nothing reads as 0, empty or non-numeric text
            ' throws InvalidCastException, and any integer is accepted on write.
            Return CInt(SystemDataManager.Instance.Measure(NAME_FANCONTROL))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.Measure(NAME_FANCONTROL) = CStr(value)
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
        FanControl = 0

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
