Imports System.Reflection

''' <summary>
''' Base form of the shell and its setting programs, and the shell's API: measurement control,
''' scenes and scene groups, system and backup data, image windows, option events and unit setup.
''' The controller's own state (scenes, units, judges, stored data) stays in the host and is
''' reached through FZ_FormBase's wrappers and the host entry points below; continuous measurement,
''' the measure-stop lock and the image-window table are kept here, per process.
''' </summary>
Public Class FZ_PanDAForm
    Inherits FZ_FormBase.FZ_FormBase

    Public Enum MeasureWait As Integer
        NoWait
        MEASURE_START
        ContinueAcq
    End Enum

    ''' <summary>All spellings name the address of the controller being operated.</summary>
    Public Enum RemoteOperationInfoKind As Integer
        IpAddress
        MODULE_IP = IpAddress
        REMOTEINFO_FTPSERVER_IPADDR = IpAddress
        kindOfOwnIPaddress = IpAddress
    End Enum

    ''' <summary>Option event numbers a remote client sends for the shared layout 8.</summary>
    Public Enum RemoteExeOptionEvent As Integer
        ChangeLayoutCoexistenceLocal = 513
        ChangeLayoutCoexistenceRemote = 769
    End Enum

    ''' <summary>Kinds of GetApplicationVersion: 0 to 2 this program, 11 and 12 the OS, 100 up the controller.</summary>
    Public Enum FileVersionType_Index As Integer
        VerNo = 0
        FullPreview = 1
        VerUpDate = 2
        OsVer = 11
        FullCustom1 = 100
        FullActual = 101
        FullCustom2 = 102
    End Enum

    ''' <summary>Unit type of a unit that opens parallel branches.</summary>
    Public Enum MergeType As Integer
        PARALLEL = 2
    End Enum

#Region "Host"
    ' Scene and scene-group data that hold a scene's title, maker and description and a group's title.
    Private Const SCENE_TITLE As String = "title"
    Private Const SCENE_MAKER As String = "maker"
    Private Const SCENE_DESCRIPTION As String = "description"
    Private Const SCENE_GROUP_TITLE As String = "title"

    Public Declare Unicode Function SetCurrentCoreRA Lib "FZ-SharedData.dll" Alias "SetCurrentCoreRA" (ByVal coreRANo As Integer) As Integer
    Public Declare Unicode Function GetCoreRACount Lib "FZ-SharedData.dll" Alias "GetCoreRACount" () As Integer

    Public Declare Unicode Function GetSceneNo Lib "FZ-VBSupport.dll" Alias "GetSceneNo" () As Integer
    Public Declare Unicode Function GetSceneCount Lib "FZ-VBSupport.dll" Alias "GetSceneCount" () As Integer
    Private Declare Unicode Function _ChangeScene Lib "FZ-VBSupport.dll" Alias "ChangeScene" (ByVal sceneNo As Integer) As Integer
    Public Declare Unicode Function GetSceneGroupNo Lib "FZ-VBSupport.dll" Alias "GetSceneGroupNo" () As Integer
    Public Declare Unicode Function GetSceneGroupCount Lib "FZ-VBSupport.dll" Alias "GetSceneGroupCount" () As Integer
    Private Declare Unicode Function _ChangeSceneGroup Lib "FZ-VBSupport.dll" Alias "ChangeSceneGroup" (ByVal sceneGroupNo As Integer) As Integer

    Public Declare Unicode Function ClearScene Lib "FZ-VBSupport.dll" Alias "ClearScene" (ByVal sceneNo As Integer) As Integer
    Public Declare Unicode Function ClearSceneGroup Lib "FZ-VBSupport.dll" Alias "ClearSceneGroup" (ByVal sceneGroupNo As Integer) As Integer

    ' An empty file name stands for the controller's own storage.
    Public Declare Unicode Function SaveScene Lib "FZ-VBSupport.dll" Alias "SaveScene" (ByVal sceneNo As Integer, ByVal fileName As String) As Integer
    Public Declare Unicode Function LoadScene Lib "FZ-VBSupport.dll" Alias "LoadScene" (ByVal sceneNo As Integer, ByVal fileName As String) As Integer
    Public Declare Unicode Function SaveSceneGroup Lib "FZ-VBSupport.dll" Alias "SaveSceneGroup" (ByVal sceneGroupNo As Integer, ByVal fileName As String) As Integer
    Public Declare Unicode Function LoadSceneGroup Lib "FZ-VBSupport.dll" Alias "LoadSceneGroup" (ByVal sceneGroupNo As Integer, ByVal fileName As String) As Integer
    Public Declare Unicode Function SaveSystemData Lib "FZ-VBSupport.dll" Alias "SaveSystemData" (ByVal fileName As String) As Integer
    Public Declare Unicode Function LoadSystemData Lib "FZ-VBSupport.dll" Alias "LoadSystemData" (ByVal fileName As String) As Integer
    Public Declare Unicode Function SaveBackupData Lib "FZ-VBSupport.dll" Alias "SaveBackupData" (ByVal fileName As String) As Integer
    Public Declare Unicode Function LoadBackupData Lib "FZ-VBSupport.dll" Alias "LoadBackupData" (ByVal fileName As String) As Integer
    Public Declare Unicode Function IsRemoteOperation Lib "FZ-VBSupport.dll" Alias "IsRemoteOperation" () As Integer
    Public Declare Unicode Function SaveData Lib "FZ-VBSupport.dll" Alias "SaveData" () As Integer
    Private Declare Unicode Function _ClearMeasureData Lib "FZ-VBSupport.dll" Alias "ClearMeasureData" () As Integer
    Public Declare Unicode Function ClearSettingData Lib "FZ-VBSupport.dll" Alias "ClearSettingData" () As Integer
    Public Declare Unicode Function SystemReset Lib "FZ-VBSupport.dll" Alias "SystemReset" () As Integer
    Public Declare Unicode Function DisableUnit Lib "FZ-VBSupport.dll" Alias "DisableUnit" (ByVal unitNo As Integer, ByVal disabled As Integer) As Integer
    ' The measurements the controller made since power-on, by any program on it.
    Friend Declare Unicode Function GetMeasureCount Lib "FZ-VBSupport.dll" Alias "GetMeasureCount" () As Integer
    ' Measures the current scene (as MeasureProc(-1)) on an image file.
    Private Declare Unicode Function MeasureFile Lib "FZ-VBSupport.dll" Alias "MeasureFile" (ByVal fileName As String) As Integer
    ' Measures the current scene (as MeasureProc(-1)) on the logged image imageNo (0 the newest), which it doesn't log again.
    Private Declare Unicode Function MeasureLogImage Lib "FZ-VBSupport.dll" Alias "MeasureLogImage" (ByVal imageNo As Integer) As Integer
#End Region

#Region "Scenes and scene groups"
    Private Shared m_LocalCoreRAPath As String = String.Empty

    ''' <summary>The folder of this controller line's own programs and their files (looked up once).</summary>
    Public Shared ReadOnly Property LocalCoreRAPath() As String
        Get
            If m_LocalCoreRAPath = String.Empty Then
                m_LocalCoreRAPath = GetFzPath(FzPathKind.CustomAppBase)
            End If
            Return m_LocalCoreRAPath
        End Get
    End Property

    ''' <summary>Switches the current scene; on success the subscribed forms get SceneChange, then MeasureInit.</summary>
    Public Shared Function ChangeScene(ByVal sceneNo As Integer) As Integer
        Dim ret As Integer = _ChangeScene(sceneNo)
        If ret = 0 Then
            PanDAEventHub.Dispatch(Of SceneChange)(Sub(s) s.Raise())
            PanDAEventHub.Dispatch(Of MeasureInit)(Sub(s) s.Raise())
        End If
        Return ret
    End Function

    ''' <summary>Like ChangeScene for a scene group; a failed switch is reported as ErrorSwitchGroupExec.</summary>
    Public Shared Function ChangeSceneGroup(ByVal sceneGroupNo As Integer, Optional ByVal mode As Integer = 0) As Integer
        Dim ret As Integer = _ChangeSceneGroup(sceneGroupNo)
        If ret = 0 Then
            PanDAEventHub.Dispatch(Of SceneChange)(Sub(s) s.Raise())
            PanDAEventHub.Dispatch(Of MeasureInit)(Sub(s) s.Raise())
        Else
            PanDAEventHub.Dispatch(Of ErrorProc)(Sub(s) s.Raise(ErrorProc.ErrorKind.ErrorSwitchGroupExec))
        End If
        Return ret
    End Function

    Public Shared Function GetSceneTitle(ByVal sceneNo As Integer) As String
        Dim title As String = ""
        GetSceneData(sceneNo, SCENE_TITLE, title)
        Return title
    End Function

    ''' <summary>Fills the list with one item "n.title" per scene of the current group, so an item's index is its scene number.</summary>
    Public Shared Sub GetSceneTitle(ByVal list As ComboBox)
        list.Items.Clear()
        list.Items.AddRange(SceneItems())
    End Sub

    Public Shared Sub GetSceneTitle(ByVal list As ListBox)
        list.Items.Clear()
        list.Items.AddRange(SceneItems())
    End Sub

    Private Shared Function SceneItems() As Object()
        Dim items As New List(Of Object)
        For sceneNo As Integer = 0 To GetSceneCount() - 1
            items.Add(String.Format("{0}.{1}", sceneNo, GetSceneTitle(sceneNo)))
        Next
        Return items.ToArray()
    End Function

    Public Shared Function SetSceneTitle(ByVal sceneNo As Integer, ByVal title As String) As Integer
        Return SetSceneData(sceneNo, SCENE_TITLE, title)
    End Function

    Public Shared Function GetSceneMaker(ByVal sceneNo As Integer) As String
        Dim maker As String = ""
        GetSceneData(sceneNo, SCENE_MAKER, maker)
        Return maker
    End Function

    Public Shared Function SetSceneMaker(ByVal sceneNo As Integer, ByVal maker As String) As Integer
        Return SetSceneData(sceneNo, SCENE_MAKER, maker)
    End Function

    Public Shared Function GetSceneDescription(ByVal sceneNo As Integer) As String
        Dim description As String = ""
        GetSceneData(sceneNo, SCENE_DESCRIPTION, description)
        Return description
    End Function

    Public Shared Function SetSceneDescription(ByVal sceneNo As Integer, ByVal description As String) As Integer
        Return SetSceneData(sceneNo, SCENE_DESCRIPTION, description)
    End Function

    Public Shared Function GetSceneGroupTitle(ByVal sceneGroupNo As Integer) As String
        Dim title As String = ""
        GetSceneGroupData(sceneGroupNo, SCENE_GROUP_TITLE, title)
        Return title
    End Function

    ''' <summary>Fills the list with "n.title" per scene group, and an empty item for a group without a title.</summary>
    Public Shared Sub GetSceneGroupTitle(ByRef list As ComboBox)
        list.Items.Clear()
        For sceneGroupNo As Integer = 0 To GetSceneGroupCount() - 1
            Dim title As String = GetSceneGroupTitle(sceneGroupNo)
            list.Items.Add(If(title = "", "", String.Format("{0}.{1}", sceneGroupNo, title)))
        Next
    End Sub

    ''' <summary>Copies a scene of the current group: the host saves it to a work file and loads that into destSceneNo.</summary>
    Public Shared Function CopyScene(ByVal srcSceneNo As Integer, ByVal destSceneNo As Integer) As Integer
        Dim work As String = IO.Path.GetTempFileName()
        Try
            Dim ret As Integer = SaveScene(srcSceneNo, work)
            If ret = 0 Then ret = LoadScene(destSceneNo, work)
            Return ret
        Finally
            IO.File.Delete(work)
        End Try
    End Function

    ''' <summary>Copies a scene group the same way.</summary>
    Public Shared Function CopySceneGroup(ByVal srcSceneGroupNo As Integer, ByVal destSceneGroupNo As Integer) As Integer
        Dim work As String = IO.Path.GetTempFileName()
        Try
            Dim ret As Integer = SaveSceneGroup(srcSceneGroupNo, work)
            If ret = 0 Then ret = LoadSceneGroup(destSceneGroupNo, work)
            Return ret
        Finally
            IO.File.Delete(work)
        End Try
    End Function

    Public Shared Function SaveSceneGroup() As Integer
        Return SaveSceneGroup(GetSceneGroupNo(), "")
    End Function

    Public Shared Function SaveSystemData() As Integer
        Return SaveSystemData("")
    End Function

    ''' <summary>SaveData in the shape of a SaveProgressForm step.</summary>
    Public Shared Function SaveAllData(ByVal count As Integer) As Boolean
        Return SaveData() = 0
    End Function

    ''' <summary>Off-line editing hands its data to the controller; here the controller is local, so the data is stored.</summary>
    Public Shared Function SyncData(ByVal kind As Integer, ByVal mode As Integer) As Integer
        Return SaveData()
    End Function

    Public Shared Function NonstopSync() As Integer
        Return SaveData()
    End Function
#End Region

#Region "Measurement"
    Private Const CONTINUOUS_INTERVAL As Integer = 1000
    Private Shared measureTimer As Timer
    Private Shared measureStopLocked As Boolean = False
    Private Shared measureOut As Boolean = True

    ''' <summary>Starts continuous measurement (one measurement a second) and sends MeasureInit.</summary>
    Public Shared Function MeasureStart() As Integer
        If measureTimer Is Nothing Then
            measureTimer = New Timer()
            measureTimer.Interval = CONTINUOUS_INTERVAL
            AddHandler measureTimer.Tick, Sub(sender, e) Measure(MeasureWait.NoWait)
        End If
        measureTimer.Enabled = True
        PanDAEventHub.Dispatch(Of MeasureInit)(Sub(s) s.Raise())
        Return 0
    End Function

    ''' <summary>Stops continuous measurement; fails (-1) while LockMeasureStop holds the lock.</summary>
    Public Shared Function MeasureStop(Optional ByVal mode As Integer = 0) As Integer
        If measureStopLocked Then Return -1
        If measureTimer IsNot Nothing Then measureTimer.Enabled = False
        Return 0
    End Function

    ''' <summary>Takes the measure-stop lock; fails (-1) when it is already taken.</summary>
    Public Shared Function LockMeasureStop(ByVal mode As Integer) As Integer
        If measureStopLocked Then Return -1
        measureStopLocked = True
        Return 0
    End Function

    Public Shared Function UnlockMeasureStop() As Integer
        measureStopLocked = False
        Return 0
    End Function

    ''' <summary>Turns the measurement output (MeasureOut after each measurement) on (nonzero) or off.</summary>
    Public Shared Function SetMeasureOut(ByVal state As Integer) As Integer
        measureOut = (state <> 0)
        Return 0
    End Function

    ''' <summary>One measurement of the current scene, with output; the subscribed forms get MeasureDisp.</summary>
    Public Shared Function Measure(ByVal wait As MeasureWait) As Integer
        Return RunMeasure(measureOut, Nothing)
    End Function

    ''' <summary>Measures again the logged image at loggingIndex.</summary>
    Public Shared Function Measure(ByVal loggingIndex As Integer, ByVal wait As MeasureWait) As Integer
        If loggingIndex < 0 OrElse loggingIndex >= GetImageLogInfo(ImageLogInfoKind.ImageLogCount) Then Return -1
        Return RunMeasure(False, Nothing, Nothing, loggingIndex)
    End Function

    ''' <summary>Measures the image file fileName.</summary>
    Public Shared Function Measure(ByVal fileName As String, ByVal wait As MeasureWait) As Integer
        If IsExistFile(fileName) = 0 Then Return -1
        Return RunMeasure(False, Nothing, fileName)
    End Function

    ''' <summary>
    ''' Test measurement (no output) of an image file. With a nonzero mode, info receives the unit
    ''' count and then four numbers per unit: unit number, 0, start and end in milliseconds.
    ''' </summary>
    Public Shared Function TestMeasure(ByVal fileName As String, Optional ByVal mode As Integer = 0, Optional ByRef info As Integer() = Nothing) As Integer
        If IsExistFile(fileName) = 0 Then Return -1
        Return TestMeasure(mode, info, fileName)
    End Function

    ''' <summary>Test measurement of the logged image imageNo (0 the newest, -1 the latest image).</summary>
    Public Shared Function TestMeasure(ByVal imageNo As Integer, ByVal mode As Integer, ByRef info As Integer()) As Integer
        If imageNo >= GetImageLogInfo(ImageLogInfoKind.ImageLogCount) Then Return -1
        Return TestMeasure(mode, info, Nothing, imageNo)
    End Function

    ''' <summary>Test measurement of the camera image (or of the image file fileName, or of the logged image imageNo).</summary>
    Public Shared Function TestMeasure(ByVal mode As Integer, ByRef info As Integer(), Optional ByVal fileName As String = Nothing, Optional ByVal imageNo As Integer = -1) As Integer
        Dim times As Integer() = Nothing
        Dim ret As Integer = RunMeasure(False, times, fileName, imageNo)
        If mode <> 0 Then info = times
        Return ret
    End Function

    ''' <summary>
    ''' The host measures the current scene (unit -1: all its enabled units), then outputs the
    ''' results when output is on. times gets each enabled unit with the span of the measurement.
    ''' An image file is measured by name, which the image log keeps.
    ''' </summary>
    Private Shared Function RunMeasure(ByVal output As Boolean, ByRef times As Integer(), Optional ByVal fileName As String = Nothing, Optional ByVal imageNo As Integer = -1) As Integer
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Dim ret As Integer = If(imageNo >= 0, MeasureLogImage(imageNo), If(fileName Is Nothing, ExecuteMeasureProc(-1), MeasureFile(fileName)))
        Dim span As Integer = CInt(clock.ElapsedMilliseconds)
        If ret = 0 AndAlso output Then ret = ExecuteMeasureOut(-1)
        Dim info As New List(Of Integer)
        info.Add(0)
        For unitNo As Integer = 0 To GetUnitCount() - 1
            If GetUnitInfo(unitNo, UnitInfoKind.Disabled) <> 0 Then Continue For
            info.AddRange(New Integer() {unitNo, 0, 0, span})
            info(0) += 1
        Next
        times = info.ToArray()
        PanDAEventHub.Dispatch(Of MeasureDisp)(Sub(s) s.Raise())
        Return ret
    End Function

    ''' <summary>Clears the measurement results, then sends MeasureInit.</summary>
    Public Shared Function ClearMeasureData() As Integer
        Dim ret As Integer = _ClearMeasureData()
        PanDAEventHub.Dispatch(Of MeasureInit)(Sub(s) s.Raise())
        Return ret
    End Function

    ''' <summary>Saves the logged image imageNo (-1 the latest) to fileName.</summary>
    Public Shared Function SaveImage(ByVal imageNo As Integer, ByVal fileName As String) As Integer
        Return ConvertImageFile(imageNo, fileName, 0, 0)
    End Function

    Public Shared Function CopyImageFile(ByVal srcFileName As String, ByVal destFileName As String) As Integer
        Return CopyFile(srcFileName, destFileName)
    End Function
#End Region

#Region "Image windows"
    Private Class ImageWindowInfo
        Public hWnd As IntPtr
        Public x, y, width, height, unitNo, subNo As Integer
        Public magnification As Double = 1
        Public originX, originY, update, visible As Integer
    End Class

    Private Shared ReadOnly imageWindows As New Dictionary(Of Integer, ImageWindowInfo)

    Private Shared Function ImageWindow(ByVal windowNo As Integer) As ImageWindowInfo
        If Not imageWindows.ContainsKey(windowNo) Then imageWindows(windowNo) = New ImageWindowInfo()
        Return imageWindows(windowNo)
    End Function

    ''' <summary>Registers the control that shows image window windowNo; a zero handle unregisters it.</summary>
    Public Shared Function SetImageWindow(ByVal windowNo As Integer, ByVal hWnd As IntPtr) As Integer
        If hWnd = IntPtr.Zero Then
            imageWindows.Remove(windowNo)
        Else
            ImageWindow(windowNo).hWnd = hWnd
        End If
        Return 0
    End Function

    Public Shared Function SetImageWindow(ByVal windowNo As Integer, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal unitNo As Integer, ByVal subNo As Integer, ByVal magnification As Double, ByVal originX As Integer, ByVal originY As Integer, ByVal update As Integer, ByVal visible As Integer) As Integer
        Dim w As ImageWindowInfo = ImageWindow(windowNo)
        w.x = x : w.y = y : w.width = width : w.height = height
        w.unitNo = unitNo : w.subNo = subNo : w.magnification = magnification
        w.originX = originX : w.originY = originY : w.update = update : w.visible = visible
        Return 0
    End Function

    ''' <summary>Reads back what SetImageWindow stored; -1 for a window that was never set.</summary>
    Public Shared Function GetImageWindow(ByVal windowNo As Integer, ByRef x As Integer, ByRef y As Integer, ByRef width As Integer, ByRef height As Integer, ByRef unitNo As Integer, ByRef subNo As Integer, ByRef magnification As Double, ByRef originX As Integer, ByRef originY As Integer, ByRef update As Integer, ByRef visible As Integer) As Integer
        If Not imageWindows.ContainsKey(windowNo) Then Return -1
        Dim w As ImageWindowInfo = imageWindows(windowNo)
        x = w.x : y = w.y : width = w.width : height = w.height
        unitNo = w.unitNo : subNo = w.subNo : magnification = w.magnification
        originX = w.originX : originY = w.originY : update = w.update : visible = w.visible
        Return 0
    End Function

    Public Shared Function GetImageWindowMagnification(ByVal windowNo As Integer, ByRef magnification As Double) As Integer
        If Not imageWindows.ContainsKey(windowNo) Then Return -1
        magnification = imageWindows(windowNo).magnification
        Return 0
    End Function

    ''' <summary>Sets the unit whose image the image windows that follow the display unit (unit -1) show.</summary>
    Public Shared Function SetDisplayUnitNo(ByVal unitNo As Integer) As Integer
        For Each w As ImageWindowInfo In imageWindows.Values
            If w.unitNo < 0 Then w.unitNo = unitNo
        Next
        Return 0
    End Function

    ''' <summary>The host sends no alignment of the main window here: -1.</summary>
    Public Shared Function GetAlignmentData(ByRef rect As Rectangle) As Integer
        Return -1
    End Function
#End Region

#Region "Option events, remote operation, versions"
    ''' <summary>Sends the option event to the host and to this program's OptionEvent subscribers (posted to their forms).</summary>
    Public Shared Shadows Function RaiseOptionEvent(ByVal eventNo As Integer, ByVal parameter As Integer) As Integer
        Dim ret As Integer = FZ_FormBase.FZ_FormBase.RaiseOptionEvent(eventNo, parameter)
        PanDAEventHub.Dispatch(Of OptionEvent)(Sub(s) s.Raise(eventNo, parameter), True)
        Return ret
    End Function

    ''' <summary>The controller's address (its FTP server's): the setting FZ_CONTROLLER_ADDRESS (an environment variable), 127.0.0.1 when unset.</summary>
    Public Shared Function GetRemoteOperationInfo(ByVal kind As RemoteOperationInfoKind) As String
        Dim address As String = Environment.GetEnvironmentVariable("FZ_CONTROLLER_ADDRESS")
        Return If(String.IsNullOrEmpty(address), "127.0.0.1", address)
    End Function

    ''' <summary>0 the program's name, 1 its version, 2 its build, 11 and 12 the OS name and version; 100 and up the same for the controller, which is this machine.</summary>
    Public Shared Function GetApplicationVersion(ByVal kind As Integer) As String
        Dim asm As Assembly = If(Assembly.GetEntryAssembly(), GetType(FZ_PanDAForm).Assembly)
        Dim ver As Version = asm.GetName().Version
        Select Case kind Mod 100
            Case 0
                Return asm.GetName().Name
            Case 1
                Return String.Format("{0}.{1}", ver.Major, ver.Minor)
            Case 2
                Return String.Format("{0}.{1}", ver.Build, ver.Revision)
            Case 11
                Return Environment.OSVersion.Platform.ToString()
            Case 12
                Return Environment.OSVersion.Version.ToString()
        End Select
        Return ""
    End Function
#End Region

#Region "Unit setup"
    ''' <summary>
    ''' Opens the setting UI of the unit in the unit setting dialog of the processing-item dialog
    ''' library of the application folder. Returns what the dialog answers, -1 when it cannot be
    ''' made. mode is not used.
    ''' </summary>
    Public Shared Function SetupUnit(ByVal unitNo As Integer, ByVal mode As Integer) As Integer
        Try
            Dim asm As Assembly = Assembly.LoadFrom(GetCoreRAPath() & "ProcItemDialog.dll")
            Dim dialog As Type = asm.GetType("ProcItemDialog.ProcItemSettingDialog", True)
            Return CInt(dialog.InvokeMember("SetupUnit", BindingFlags.InvokeMethod Or BindingFlags.Public Or BindingFlags.Static, Nothing, Nothing, New Object() {unitNo}))
        Catch ex As Exception
            Return -1
        End Try
    End Function
#End Region

End Class
