' Exposes four integer camera timing settings kept as text in the CameraControl section of the
' shared SystemDataManager.Instance, so no value is held in the class itself. Each property
' converts between Int32 and the stored string on every access. Load clears the manager, writes
' zero to each delay and then calls the manager's Load, while Save forwards to the same manager
' Save that the other settings classes use.
Imports FZ_PanDASupport.SystemDataType

''' <summary>
''' カメラタイミング設定情報クラス
''' </summary>
Public Class Camera_SystemData

    ''' <summary>名前[シーケンス]</summary>
    Private Const NAME_CAMERAZERO As String = "cameraDelay0"
    ''' <summary>名前[標準]</summary>
    Private Const NAME_CAMERAONE As String = "cameraDelay1"
    ''' <summary>名前[設定１]</summary>
    Private Const NAME_CAMERATWO As String = "cameraDelay2"
    ''' <summary>名前[設定２]</summary>
    Private Const NAME_CAMERATHREE As String = "cameraDelay3"
    Public Property cameraDelay0 As Int32
        Get
            ' CInt parses the stored text on each read. Non-numeric text raises
            ' InvalidCastException, and a fractional value such as "2.5" is rounded to even,
            ' giving 2.
            Return CInt(SystemDataManager.Instance.CameraControl(NAME_CAMERAZERO))
        End Get
        Set(value As Int32)
            ' CStr writes the plain integer, so 15 is stored as "15" and reads back unchanged.
            SystemDataManager.Instance.CameraControl(NAME_CAMERAZERO) = CStr(value)
        End Set
    End Property

    Public Property cameraDelay1 As Int32
        Get
            Return CInt(SystemDataManager.Instance.CameraControl(NAME_CAMERAONE))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.CameraControl(NAME_CAMERAONE) = CStr(value)
        End Set
    End Property

    Public Property cameraDelay2 As Int32
        Get
            Return CInt(SystemDataManager.Instance.CameraControl(NAME_CAMERATWO))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.CameraControl(NAME_CAMERATWO) = CStr(value)
        End Set
    End Property

    Public Property cameraDelay3 As Int32
        Get
            Return CInt(SystemDataManager.Instance.CameraControl(NAME_CAMERATHREE))
        End Get
        Set(value As Int32)
            SystemDataManager.Instance.CameraControl(NAME_CAMERATHREE) = CStr(value)
        End Set
    End Property


    ''' <summary>
    ''' デフォルト設定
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
        cameraDelay0 = 0
        ' The zero defaults sit between Clear and the manager's Load. Moving them after Load would
        ' replace whatever Load places under these keys.
        cameraDelay1 = 0
        cameraDelay2 = 0
        cameraDelay3 = 0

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
