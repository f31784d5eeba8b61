' Keeps system settings in memory as strings grouped by section and name, through one shared
' instance reached via Instance. Typed category properties map fixed section names onto a generic
' two-level indexer. Load refreshes every cached entry from the FZ_FormBase system-data store, and
' Save writes them all back and then empties the cache. Clear drops the cache without writing.
' Names must be set before they are read, which ties callers to a set, Load, read, Save order. The
' shared Get helpers and the PanDA default writer talk to the store directly and bypass the cache.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections
Imports FZ_FormBase.FZ_FormBase
Imports FZ_CustomControl

Public Class SystemDataManager

    Private Const NAME_CAMERACONTROL As String = "CameraControl"        'カメラコントロール
    Private Const NAME_LOGGING As String = "Logging"        'ロギング
    Private Const NAME_CONFIGURATION As String = "Configuration"        'コンフィグレーション
    Private Const NAME_PARALLELIO As String = "ParallelIo"      'パラレルIO通信設定
    Private Const NAME_ETHERCAT As String = "EtherCAT"      'EtherCat通信設定
    Private Const NAME_ETHERNETIP As String = "EtherNetIP"      'EtherNetIP通信設定
    Private Const NAME_UDPNORMAL As String = "UdpNormal"        'NormalUdp通信設定
    Private Const NAME_SERIALNORMAL As String = "SerialNormal"      'ShelialNormal通信設定
    Private Const NAME_MEASURE As String = "Measure"            'Measure通信設定
    Private Const NAME_FTP As String = "FTP"            'FTP通信設定
    Private Const NAME_FZ_MAIN As String = "PanDA"         'FZ-MAIN通信設定

    ''' <summary>
    ''' Maps section name to a Hashtable of name to string value. Load, Save and Clear each replace
    ''' it with a new table.
    ''' </summary>
    Private SystemDataTable As Hashtable
    ''' <summary>
    ''' Built once when the type is initialized; the private constructor leaves Instance as the only
    ''' way to reach it.
    ''' </summary>
    Private Shared _instance As SystemDataManager = New SystemDataManager

    '------------------------------------------------------------------------------
    '	コンストラクタ                                                          
    '   引数：
    '   戻値：
    '------------------------------------------------------------------------------
    Private Sub New()
        Me.SystemDataTable = New Hashtable
    End Sub


    '------------------------------------------------------------------------------
    '	インスタンス                                                          
    '   引数：
    '   戻値：
    '------------------------------------------------------------------------------
    Public Shared ReadOnly Property Instance() As SystemDataManager
        Get
            Return SystemDataManager._instance
        End Get
    End Property


    '------------------------------------------------------------------------------
    '	各セクション                                                          
    '   引数：
    '   戻値：
    '------------------------------------------------------------------------------
    Private Property SystemData(ByVal section As String) As Hashtable
        Get
            ' Even a read creates an empty section if it is missing. That section then stays in
            ' the cache, and Load and Save visit it.
            If Me.SystemDataTable.ContainsKey(section) = False Then
                Me.SystemDataTable.Add(section, New Hashtable)
            End If
            Return CType(Me.SystemDataTable.Item(section), Hashtable)
        End Get
        Set(ByVal Value As Hashtable)
            ' Adds the section or replaces its whole inner table.
            If Me.SystemDataTable.ContainsKey(section) = False Then
                Me.SystemDataTable.Add(section, Value)
            Else
                Me.SystemDataTable.Item(section) = Value
            End If
        End Set
    End Property

    '------------------------------------------------------------------------------
    '	各コントロール                                                          
    '   引数：
    '   戻値：
    '------------------------------------------------------------------------------
    Private Property SystemData(ByVal section As String, ByVal name As String) As String
        Get
            ' Hashtable returns Nothing for an absent key, so reading a name that was never set or
            ' loaded raises NullReferenceException. Because Save and Clear empty the cache, this
            ' also holds after either of them.
            Return Me.SystemData(section).Item(name).ToString
        End Get
        Set(ByVal Value As String)
            ' Adds a new name or overwrites an existing one. Setting "A" to "1" and then to "2"
            ' leaves "2".
            If Me.SystemData(section).ContainsKey(name) = False Then
                Me.SystemData(section).Add(name, Value)
            Else
                Me.SystemData(section).Item(name) = Value
            End If
        End Set
    End Property

    '========================================
    'カメラコントロール
    '========================================
    Friend Property CameraControl(ByVal name As String) As String
        Get
            ' Each category property forwards to the generic indexer with its own section
            ' constant. For example, Logging("x") = "1" stores "1" under section "Logging", name
            ' "x".
            Return Me.SystemData(NAME_CAMERACONTROL, name)
        End Get
        Set(ByVal Value As String)
            Me.SystemData(NAME_CAMERACONTROL, name) = Value
        End Set
    End Property


    '========================================
    'ロギング
    '========================================
    Friend Property Logging(ByVal name As String) As String
        Get
            Return Me.SystemData(NAME_LOGGING, name)
        End Get
        Set(ByVal Value As String)
            Me.SystemData(NAME_LOGGING, name) = Value
        End Set
    End Property


    '========================================
    'コンフィグレーション
    '========================================
    Friend Property Configuration(ByVal name As String) As String
        Get
            Return Me.SystemData(NAME_CONFIGURATION, name)
        End Get
        Set(ByVal Value As String)
            Me.SystemData(NAME_CONFIGURATION, name) = Value
        End Set
    End Property


    '========================================
    'パラレルIO通信設定
    '========================================
    Friend Property ParallelIo(ByVal name As String) As String
        Get
            Return Me.SystemData(NAME_PARALLELIO, name)
        End Get
        Set(ByVal Value As String)
            Me.SystemData(NAME_PARALLELIO, name) = Value
        End Set
    End Property


    '========================================
    'EtherCat通信設定
    '========================================
    Friend Property EtherCAT(ByVal name As String) As String
        Get
            Return Me.SystemData(NAME_ETHERCAT, name)
        End Get
        Set(ByVal Value As String)
            Me.SystemData(NAME_ETHERCAT, name) = Value
        End Set
    End Property


    '========================================
    'EtherNetIp通信設定
    '========================================
    Friend Property EtherNetIP(ByVal name As String) As String
        Get
            Return Me.SystemData(NAME_ETHERNETIP, name)
        End Get
        Set(ByVal Value As String)
            Me.SystemData(NAME_ETHERNETIP, name) = Value
        End Set
    End Property

    '========================================
    'NormalUdp通信設定
    '========================================
    Friend Property UdpNormal(ByVal name As String) As String
        Get
            Return Me.SystemData(NAME_UDPNORMAL, name)
        End Get
        Set(ByVal Value As String)
            Me.SystemData(NAME_UDPNORMAL, name) = Value
        End Set
    End Property


    '========================================
    'シリアル通信設定
    '========================================
    Friend Property SerialNormal(ByVal name As String) As String
        Get
            Return Me.SystemData(NAME_SERIALNORMAL, name)
        End Get
        Set(ByVal Value As String)
            Me.SystemData(NAME_SERIALNORMAL, name) = Value
        End Set
    End Property

    '========================================
    'Measure通信設定
    '========================================
    Friend Property Measure(ByVal name As String) As String
        Get
            Return Me.SystemData(NAME_MEASURE, name)
        End Get
        Set(ByVal Value As String)
            Me.SystemData(NAME_MEASURE, name) = Value
        End Set
    End Property


    '========================================
    'FTP通信設定
    '========================================
    Friend Property FTP(ByVal name As String) As String
        Get
            Return Me.SystemData(NAME_FTP, name)
        End Get
        Set(ByVal Value As String)
            Me.SystemData(NAME_FTP, name) = Value
        End Set
    End Property

    '========================================
    'システム設定設定
    '========================================
    Friend Property FZ_Main(ByVal name As String) As String
        Get
            ' The section used here is "PanDA", the same one the single-name
            ' SetDefaultPanDASetting writes to in the store.
            Return Me.SystemData(NAME_FZ_MAIN, name)
        End Get
        Set(ByVal Value As String)
            Me.SystemData(NAME_FZ_MAIN, name) = Value
        End Set
    End Property

    Friend Function SetDefaultPanDASetting(ByVal name As String, ByVal value As String) As Integer
        Dim iRet As Integer
        ' Writes straight to the store under "PanDA" and returns AddSystemData's result unchanged.
        ' Any cached copy of that name is not updated.
        iRet = FZ_FormBase.FZ_FormBase.AddSystemData(NAME_FZ_MAIN, name, value)
        Return iRet
    End Function

    '========================================
    '規定値を設定
    '========================================
    Public Sub SetDefaultPanDASetting()
        '-------カメラ------
        Dim SystemCamera As New Camera_SystemData
        ' Each helper below is created locally, has its SetDefaultPanDASetting called once in the
        ' listed order, and is then dropped.
        SystemCamera.SetDefaultPanDASetting()

        '-------キャプチャー------
        Dim SystemCapture As New Captuer_SystemData
        SystemCapture.SetDefaultPanDASetting()

        '-------通信ログ------
        Dim SystemLogging As New Logging_SystemData
        SystemLogging.SetDefaultPanDASetting()

        '-------言語情報------
        Dim SystemLanguage As New Language_SystemData
        SystemLanguage.SetDefaultPanDASetting()

        '-------Startup------
        Dim SystemStartup As New Startup_SystemData
        SystemStartup.SetDefaultPanDASetting()

        'Parallel設定(読み書き)
        Dim SystemParallel As New Parallel_SystemData
        SystemParallel.SetDefaultPanDASetting()

        'EtherCAT設定
        Dim SystemEtherCAT As New EtherCAT_SystemData
        SystemEtherCAT.SetDefaultPanDASetting()

        'Ethernet設定
        Dim SystemEthernetIP As New Ethernet_SystemData
        SystemEthernetIP.SetDefaultPanDASetting()

        'Serial設定
        Dim SystemSerialNormal As New Serial_SystemData
        SystemSerialNormal.SetDefaultPanDASetting()

        'Measure設定
        Dim SystemMeasure As New MeasureSetting_SystemData
        SystemMeasure.SetDefaultPanDASetting()

        'FTP設定
        Dim SystemFTP As New FTP_SystemData
        SystemFTP.SetDefaultPanDASetting()

        'FZ_MAIN設定
        Dim SystemFZ_MAIN As New Main_SystemData
        SystemFZ_MAIN.SetDefaultPanDASetting()

        'Fan設定
        Dim SystemFan As New Fan_SystemData
        SystemFan.SetDefaultPanDASetting()

        'パスワード設定
        Dim SystemPassword As New Password_SystemData
        SystemPassword.SetDefaultPanDASetting()

        'コントロールの表示制御テーブル
        Dim SystemVisibleControl As New Visible_Control
        SystemVisibleControl.SetDefaultPanDASetting()

        'コントロールプロパティ設定
        Dim SystemControlProperty As New ControlProperty
        SystemControlProperty.SetDefaultPanDASetting()

    End Sub


    '------------------------------------------------------------------------------
    '	SystemDataTable					                                            
    '   引数：
    '   戻値：
    '------------------------------------------------------------------------------
    Public Sub Load()
        ' Builds a fresh table and swaps it in at the end, because changing a Hashtable while
        ' enumerating its Keys throws InvalidOperationException.
        Dim table As New Hashtable
        Dim section As String
        Dim key As String
        Dim value As String
        Dim def As String
        Dim target As Hashtable
        Dim t_target As Hashtable

        ' Callers must seed names through the setters before Load, since each cached value also
        ' serves as that name's default.
        For Each section In Me.SystemDataTable.Keys
            target = CType(Me.SystemDataTable.Item(section), Hashtable)
            t_target = New Hashtable
            For Each key In target.Keys
                def = target.Item(key).ToString
                ' The cached value is kept when the store holds no such datum (GetSystemData
                ' then answers ""). Sections and names not already cached are never read from
                ' the store.
                value = def
                ' A nonzero return counts as a failed read and restores the cached value over
                ' anything the call wrote. With "5" cached and a failing read, "5" stays.
                If FZ_FormBase.FZ_FormBase.GetSystemData(section, key, value) <> 0 Then value = def
                t_target.Add(key, value)
            Next
            table.Add(section, t_target)
        Next
        ' Values read during this pass become visible only once the swap is done.
        Me.SystemDataTable = table
    End Sub


    '------------------------------------------------------------------------------
    '	SystemDataTable					                                            
    '   引数：
    '   戻値：
    '------------------------------------------------------------------------------
    Public Sub Save()
        Dim section As String
        Dim key As String
        Dim value As String
        Dim target As Hashtable

        ' Writing to the store leaves this table unchanged, so it can be enumerated directly.
        For Each section In Me.SystemDataTable.Keys
            target = CType(Me.SystemDataTable.Item(section), Hashtable)
            For Each key In target.Keys
                value = target.Item(key).ToString
                FZ_FormBase.FZ_FormBase.SetSystemData(section, key, value)
            Next
        Next
        ' SetSystemData results are ignored, so a failed write still discards the cached value.
        ' Afterwards every getter throws until names are set or loaded again.
        Me.SystemDataTable = New Hashtable
    End Sub


    '------------------------------------------------------------------------------
    '	Clear					                                            
    '   引数：
    '   戻値：
    '------------------------------------------------------------------------------
    Public Sub Clear()
        ' Discards all cached values without writing them to the store.
        Me.SystemDataTable = New Hashtable
    End Sub

    '------------------------------------------------------------------------------
    '	GetSystemDataBool					                                            
    '   引数：
    '   戻値：
    ' 関数名：GetSystemDataBool
    '　機能：SystemDataの読み込み
    '　引数：cSystemData(In)        -> SystemDataオブジェクト
    '　　　：strCategory(In)        -> カテゴリ
    '　　　：strName(In)            -> SystemData名
    '　戻値：読み込んだSystemData値 True、False
    '------------------------------------------------------------------------------
    Public Shared Function GetSystemDataBool(ByVal section As String, ByVal key As String) As Boolean

        ' Reads the store directly, not the cache, and ignores GetSystemData's return code. Only
        ' the exact text "True" gives True. Any other text, such as "true" or "1", gives False.
        Dim sData As String = ""

        FZ_FormBase.FZ_FormBase.GetSystemData(section, key, sData)
        If sData = "True" Then
            Return True
        End If
        Return False

    End Function


    '------------------------------------------------------------------------------
    '	GetSystemDataInt					                                            
    '   引数：
    '   戻値：
    '　機能：SystemDataの読み込み(Int返却)
    '   引数：キー1、キー2、デフォルト値
    '  戻数:int型変換した値
    '------------------------------------------------------------------------------
    Public Shared Function GetSystemDataInt(ByVal section As String, ByVal key As String, ByVal def As Integer) As Integer

        Dim sData As String = ""
        Dim RetVal As Integer

        FZ_FormBase.FZ_FormBase.GetSystemData(section, key, sData)
        Try
            ' Any text Integer.Parse rejects returns def, such as "18a" or "3000000000", which is
            ' beyond Int32. Surrounding spaces and a sign are accepted, so " -7 " gives -7.
            ' GetSystemData's return code is ignored here too.
            RetVal = Integer.Parse(sData)
        Catch
            Return def
        End Try
        Return RetVal

    End Function

End Class
