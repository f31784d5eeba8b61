Option Explicit On

Imports Ionic.Zip
Imports System.IO
Imports FZ_FormBase.FZ_FormBase

Partial Public Class MainWindow
    Inherits FZ_PanDAForm.FZ_PanDAForm

    '**************************************************************************
    '    定数の定義
    '**************************************************************************

    '**************************************************************************
    '    内部変数定義
    '**************************************************************************

    ' 戻り値
    Public ExitCode As Integer = 1                   '！！使用していない！！

    ''' <summary>
    ''' 選択レイアウトNo
    ''' </summary>
    ''' <remarks></remarks>
    Private LayoutNo As Integer = 0
    Public BeforeLayoutNo As Integer = 0
    Private InvalidSceneGroupNoFlag As Boolean = False      ' <<<09/02/26 Add>>>
    Private loadComplete As Boolean = False

    ''' <summary>
    ''' ウィンドウ最大状態
    ''' </summary>
    ''' <remarks></remarks>
    Private maxim As Boolean = False

    ' <<<11/02/21 Add>>>
    ''' <summary>
    ''' MessageDialogを捨てる実行するとき用フラグ
    ''' </summary>
    ''' <remarks></remarks>
    Private ErrorMask As Boolean = False

    ' <<<10/07/12 Add>>>
    ''' <summary>
    ''' RAMDiskにシーン・他保存時のアウトオブメモリ警告メッセージ
    ''' </summary>
    ''' <remarks></remarks>
    Private showOutOfMemoryWarning As Boolean = False
    ' <<<10/07/12 Add>>>End

    ' <<<10/07/02 Add>>>
    Friend scgDataSaveType As Integer = 0
    Friend borderScgNo As Integer = 1
    Friend redirectDestination As String = "?"      '@@@12/05/16
    ' <<<10/07/02 Add>>>End

    Private CloseConnectMessage As Boolean = False      ' <<<10/08/31 Add>>>
    Private preErrorProcErrorKind As FZ_PanDAForm.ErrorProc.ErrorKind = CType(-1, FZ_PanDAForm.ErrorProc.ErrorKind)       ' <<<10/09/22 Add>>>
    Private preErrorKind As FZ_PanDAForm.ErrorProc.ErrorKind = CType(-1, FZ_PanDAForm.ErrorProc.ErrorKind)       ' <<<11/08/23 Add>>>

    Private FlgRAMDiskErrorMsg As Boolean = False   '<<<12/12/12>>>

    ''' <summary>
    ''' LayoutSettingForm終了時に選択したレイアウト番号を設定する
    ''' </summary>
    ''' <remarks></remarks>
    Private layoutReturnNo As Integer = -1

    ''' <summary>
    ''' エディットフラグ
    ''' </summary>
    ''' <remarks></remarks>
    Private _layoutmode As Boolean = False

    ''' <summary>
    ''' レイアウトエディット時のタイトル(退避用)
    ''' </summary>
    ''' <remarks></remarks>
    Private _editingLayoutBackupTitle As String = ""

    Private settingMenuState As Boolean = False

    '**************************************************************************
    '    ウィンドウプロシージャの中でメッセージの送受信をする
    '************************************************************************
    Private movableform As Boolean = True

    ''' <summary>
    ''' Loads a dropped or chosen file according to its lower-cased extension. It returns True on
    ''' success and False for an unknown extension, a nonzero load result or any exception. System,
    ''' scene, scene group and backup files are loaded with measurement stopped, and measurement is
    ''' started again afterwards. Executables and zip archives are launched instead of loaded, so
    ''' they leave ret at 0.
    ''' </summary>
    Private Function LoadFile(ByVal LoadFileName As String) As Boolean
        Dim ret As Integer = 0
        ' Lets the outer Catch restart measurement only when this call stopped it.
        Dim measureStopped As Boolean = False
        Try
            Dim ext As String = Path.GetExtension(LoadFileName).ToLower()
            If ext = FZ_SharedClass.GetFileExtension(FZ_SharedClass.FILE_EXT.INI) Then
                MeasureStop()
                measureStopped = True
                FZ_CustomControl.MessageDialog.Show(Me.GetText("LoadSYSCaution1"), Me.GetText("LoadProgressTitle"))
                ' Lets the caution dialog paint before the load blocks the UI thread.
                Application.DoEvents()
                ret = SaveLoad.LoadSystemDataFile(LoadFileName)
                MeasureStart()
            ElseIf ext = FZ_SharedClass.GetFileExtension(FZ_SharedClass.FILE_EXT.SCN) Then
                MeasureStop()
                measureStopped = True
                ' The scene is loaded into the number GetSceneNo reports at this moment, not into
                ' a number carried by the file name.
                ret = LoadScene(GetSceneNo(), LoadFileName)
                MeasureStart()
            ElseIf ext = FZ_SharedClass.GetFileExtension(FZ_SharedClass.FILE_EXT.SGP) Then
                MeasureStop()
                measureStopped = True
                ' Loads into the scene group GetSceneGroupNo reports now.
                ret = LoadSceneGroup(GetSceneGroupNo(), LoadFileName)
                MeasureStart()
            ElseIf ext = FZ_SharedClass.GetFileExtension(FZ_SharedClass.FILE_EXT.BKD) Then
                MeasureStop()
                measureStopped = True
                FZ_CustomControl.MessageDialog.Show(Me.GetText("LoadBKDCaution1") & vbCrLf & Me.GetText("LoadBKDCaution2") & vbCrLf & Me.GetText("LoadBKDCaution3"), Me.GetText("LoadProgressTitle"))
                Application.DoEvents()
                ret = SaveLoad.LoadBackupDataFile(LoadFileName)
                MeasureStart()
            ElseIf ext = ".exe" Then
                Execute2(LoadFileName, "")
            ElseIf ext = ".zip" Then
                Try
                    ' Entry names are read with code page 932 rather than the archive's default.
                    Using zip As ZipFile = ZipFile.Read(LoadFileName, New ReadOptions() With {.Encoding = System.Text.Encoding.GetEncoding(932)})
                        ' GetTempPath ends with a separator, so plain concatenation gives a folder
                        ' such as "...\Temp\FZ-DEMO".
                        Dim extractPath As String = Path.GetTempPath() & "FZ-DEMO"
                        Dim exePath As String = extractPath & "\FZ-Demo.exe"
                        Dim subExePath As String = extractPath & "\" & Path.GetFileNameWithoutExtension(LoadFileName) & "\FZ-Demo.exe"
                        ' A folder left by an earlier extraction is removed first, so only this
                        ' archive's files are there when the executable is looked for.
                        If Directory.Exists(extractPath) Then
                            Directory.Delete(extractPath, True)
                        End If
                        zip.ExtractAll(extractPath)
                        ' For an archive named Demo1.zip, FZ-DEMO\FZ-Demo.exe is tried first and
                        ' FZ-DEMO\Demo1\FZ-Demo.exe second. If neither exists nothing is launched,
                        ' and the function still returns True.
                        If File.Exists(exePath) Then
                            Execute2(exePath, "")
                        ElseIf File.Exists(subExePath) Then
                            Execute2(subExePath, "")
                        End If
                    End Using
                Catch ex As Exception
                    ' Errors in the zip branch are shown and returned here. They never reach the
                    ' outer handler, and no measurement was stopped on this path.
                    MsgBox(ex.ToString())
                    Return False
                End Try
            Else
                Return False
            End If
            ' The load routines report success as 0; any other value is a failure.
            If ret <> 0 Then
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
            ' Restarts measurement only if a branch had already stopped it when the exception was
            ' thrown.
            If measureStopped Then MeasureStart()
            Return False
        End Try
        Return True
    End Function

    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.LinkDemand, Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> _
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' While the window is maximised or locked, two actions are swallowed: "Move" from the
        ' system menu and double-clicks on the caption. Both would otherwise move the window or
        ' toggle its maximised state.
        If Me.maxim Or Me.lock Then
            Select Case m.Msg
                Case &H112   'WM_SYSCOMMAND
                    ' The low four bits of a WM_SYSCOMMAND wParam are reserved, so they are masked
                    ' off before comparing against SC_MOVE.
                    If (m.WParam.ToInt64() And &HFFF0) = &HF010 Then   'SC_MOVE
                        m.Result = IntPtr.Zero
                        Exit Sub
                    End If
                Case &HA3   'WM_NCLBUTTONDBLCLK
                    m.Result = IntPtr.Zero
                    Exit Sub
            End Select
        End If
        ' A maximised, fixed or embedded window must not be resized by the user.
        If Me.maxim Or Me.bFixedWindow Or Me.IsChild Then
            Select Case m.Msg
                Case &H84   'WM_NCHITTEST
                    ' The default hit test runs first so its result can be inspected and, where
                    ' needed, rewritten.
                    MyBase.WndProc(m)
                    Select Case m.Result.ToInt32()
                        ' Any sizing edge or corner is reported as a plain border, so the resize
                        ' cursor never shows and dragging does nothing. Every other hit-test
                        ' result is kept as the default handler set it.
                        Case HTLEFT To HTBOTTOMRIGHT
                            m.Result = New IntPtr(HTBORDER)
                            Exit Sub
                        Case Else
                            Exit Sub
                    End Select
                Case &H112   'WM_SYSCOMMAND
                    ' SC_SIZE from the system menu or keyboard is dropped without reaching the
                    ' base handler.
                    If (m.WParam.ToInt64() And &HFFF0) = &HF000 Then   'SC_SIZE
                        Exit Sub
                    End If
            End Select
        End If
        ' Every message not consumed above gets default processing.
        MyBase.WndProc(m)
    End Sub

    Private Sub SetFixedWindow(ByVal bFixed As Boolean)
        If bFixed Then
            Me.bFixedWindow = True
        Else
            Me.bFixedWindow = False
        End If
    End Sub

    ''' <summary>
    ''' Puts the window into or out of screen-filling mode, optionally without a title bar. It
    ''' returns at once when both the mode and the title-bar choice already match.
    ''' </summary>
    Public Sub SetFullScreen(ByVal mode As Boolean, ByVal noTitlebar As Boolean)
        If Me.maxim = mode And Me._noTitleBar = noTitlebar Then Exit Sub
        If mode Then
            ' The normal bounds are saved only when the window is not already maximised. A
            ' title-bar-only change while maximised would otherwise overwrite them with
            ' full-screen bounds.
            If Me.maxim <> mode Then SaveWindowSetting(LayoutNo, LWS_AllSettings, MenuStripMain.Visible, mode, Me.ControlBox)    'REV00.03
            If noTitlebar Then
                SetFormBorderStyle(System.Windows.Forms.FormBorderStyle.None)
            Else
                SetFormBorderStyle(System.Windows.Forms.FormBorderStyle.Sizable)
            End If
            ' Uses the whole screen that holds the window, so a taskbar on that screen is covered.
            Dim rect As Rectangle = Screen.GetBounds(Me)
            Me.SetBounds(rect.Left, rect.Top, rect.Width, rect.Height)
            Me.maxim = True
            Me._noTitleBar = noTitlebar
        Else
            SetFormBorderStyle(System.Windows.Forms.FormBorderStyle.Sizable)
            ' Restores the bounds saved on entry. LWS_Bounds selects only location and size, so
            ' menu, control box and lock state stay as they are.
            LoadWindowSetting(LayoutNo, LWS_Bounds)    'REV00.03
            Me.maxim = False
        End If
    End Sub

    ''' <summary>
    ''' Writes two backslash-separated strings for the layout. The WindowSetting string is
    ''' left\top\width\height\menu\maxim\controlbox, and the ClientSetting string is
    ''' 0\0\clientwidth\clientheight\lock\notitle. Example: with all flags set, a window at 10,20
    ''' sized 800x600 with the menu shown gives "10\20\800\600\True\False\True".
    ''' </summary>
    Private Sub SaveWindowSetting(ByVal layoutNo As Integer, ByVal setting As Integer, ByVal menuVisible As Boolean, ByVal maximMode As Boolean, _
         ByVal controlBoxVisible As Boolean)
        Dim val As String = ""      'REV00.03
        Dim valClient As String = "" 'REV00.03
        Dim blOK As Boolean = True  'REV00.03
        ' Each part depends on blOK, so parts are written only as a prefix. Once a flag is
        ' missing, every later part is skipped too, and the field positions that LoadWindowSetting
        ' reads stay fixed.
        If (setting And LWS_Location) <> 0 AndAlso blOK <> False Then        'REV00.03
            val &= Me.Left.ToString & "\" & Me.Top.ToString 'REV00.03
        Else        'REV00.03
            blOK = False    'REV00.03
        End If      'REV00.03
        If (setting And LWS_Size) <> 0 AndAlso blOK <> False Then  'REV00.03
            Dim val1() As String
            ReDim val1(4)
            val1(0) = val
            val1(1) = "\"     'REV00.03
            val1(2) = Me.Width.ToString     'REV00.03
            val1(3) = "\"     'REV00.03
            val1(4) = Me.Height.ToString    'REV00.03
            val = String.Concat(val1)        'REV00.03
        Else        'REV00.03
            blOK = False    'REV00.03
        End If      'REV00.03
        If (setting And LWS_Menu) <> 0 AndAlso blOK <> False Then           'REV00.03
            val &= "\" & menuVisible.ToString   'REV00.03
        Else        'REV00.03
            blOK = False    'REV00.03
        End If      'REV00.03
        If (setting And LWS_Maxim) <> 0 AndAlso blOK <> False Then 'REV00.03
            val &= "\" & maximMode.ToString     'REV00.03
        Else        'REV00.03
            blOK = False    'REV00.03
        End If      'REV00.03
        If (setting And LWS_ControlBox) <> 0 AndAlso blOK <> False Then 'REV00.03
            val &= "\" & controlBoxVisible.ToString 'REV00.03
        Else        'REV00.03
            blOK = False    'REV00.03
        End If      'REV00.03
        ' The window string is stored even if it is empty or partial.
        SetSystemData("PanDA", "Layout" & CStr(layoutNo) & "_" & "WindowSetting", val)


        ' The client string restarts the prefix rule independently of the window string.
        blOK = True  'REV00.03
        If (setting And LWS_Location) <> 0 AndAlso blOK <> False Then        'REV00.03
            ' Location is always written as 0\0 for the client string. Only the display panel's
            ' size that follows is meaningful.
            valClient &= "0" & "\" & "0"   'REV00.03
        Else        'REV00.03
            blOK = False    'REV00.03
        End If      'REV00.03
        If (setting And LWS_Size) <> 0 AndAlso blOK <> False Then  'REV00.03
            Dim val1() As String
            ReDim val1(4)
            val1(0) = valClient
            val1(1) = "\"     'REV00.03
            ' Records the display panel's client area, not the whole form. LoadWindowSetting
            ' rebuilds the form size from it.
            val1(2) = CStr(pnlDisplay.ClientSize.Width)     'REV00.03
            val1(3) = "\"     'REV00.03
            val1(4) = CStr(pnlDisplay.ClientSize.Height)    'REV00.03
            valClient = String.Concat(val1)        'REV00.03
        Else        'REV00.03
            blOK = False    'REV00.03
        End If      'REV00.03
        If (setting And LWS_Lock) <> 0 AndAlso blOK <> False Then           'REV00.03
            valClient &= "\" & Me.lock.ToString   'REV00.03
        Else        'REV00.03
            blOK = False    'REV00.03
        End If      'REV00.03
        If (setting And LWS_UnvisibleTitle) <> 0 AndAlso blOK <> False Then           'REV00.03
            valClient &= "\" & Me._noTitleBar.ToString   'REV00.03
        Else        'REV00.03
            blOK = False    'REV00.03
        End If      'REV00.03
        ' Example: a panel of 780x540, unlocked, with the title bar shown, gives
        ' "0\0\780\540\False\False".
        SetSystemData("PanDA", "Layout" & CStr(layoutNo) & "_" & "ClientSetting", valClient)
    End Sub

    ''' <summary>
    ''' Applies the parts of the saved layout setting that the LWS flags select, reading fields by
    ''' position in the order SaveWindowSetting builds them. Any failure while applying bounds falls
    ''' back to 1024x768 at the origin.
    ''' </summary>
    Private Sub LoadWindowSetting(ByVal layoutNo As Integer, ByVal setting As Integer)
        Dim strList1() As String
        Dim strList2() As String
        ReDim strList1(-1) 'REV00.03
        ReDim strList2(-1)
        Dim val As String = ""

        Dim ls As New LayoutSetting(layoutNo)

        ls.GetLayoutData("Layout_WindowSetting", val)       'REV00.03
        ' Splitting an empty string yields one empty field. The menu, maxim and control box reads
        ' below can then throw outside the Try.
        strList1 = val.Split("\"c)       'REV00.03
        val = ls.GetLayoutDataStr("Layout_ClientSetting", "")       'REV00.03
        ' A missing client string leaves strList2 empty. The bounds code below then uses only the
        ' window string.
        If (Not String.IsNullOrEmpty(val)) Then      'REV00.03
            strList2 = val.Split("\"c)       'REV00.03
        End If                  'REV00.03

        If (setting And LWS_Menu) <> 0 Then         'REV00.03
            Me.MenuStripMain.Visible = CBool(strList1(4)) 'REV00.03
        End If                  'REV00.03
        If (setting And LWS_Maxim) <> 0 Then           'REV00.03
            ' Fills the current screen directly instead of calling SetFullScreen, so nothing is
            ' saved back.
            If CBool(strList1(5)) Then    'REV00.03
                Dim workSize As Rectangle = Screen.GetBounds(Me)                'REV00.03
                Me.SetBounds(workSize.Left, workSize.Top, workSize.Width, workSize.Height)   'REV00.03
                Me.maxim = True                 'REV00.03
                Me.Refresh()                    'REV00.03
            Else        'REV00.03
                Me.maxim = False                'REV00.03
            End If      'REV00.03
        End If                  'REV00.03
        If (setting And LWS_ControlBox) <> 0 Then     'REV00.03
            Me.SetControlBox(CBool(strList1(6)))              'REV00.03
        End If                  'REV00.03
        If (setting And LWS_Lock) = LWS_Lock Then     'REV00.03
            ' Older client strings without a lock field load as unlocked.
            If strList2.Length > 4 Then 'REV00.03
                Me.lock = CBool(strList2(4))   'REV00.03
            Else        'REV00.03
                Me.lock = False 'REV00.03
            End If      'REV00.03
        End If                  'REV00.03
        If (setting And LWS_UnvisibleTitle) = LWS_UnvisibleTitle Then     'REV00.03
            ' Older client strings without a title field load with the title bar shown.
            If strList2.Length > 5 Then 'REV00.03
                Me.NoTitleBar = CBool(strList2(5))   'REV00.03
            Else        'REV00.03
                Me.NoTitleBar = False 'REV00.03
            End If      'REV00.03
        End If                  'REV00.03

        Try
            If (setting And LWS_Bounds) = 0 Then     'REV00.03
                Exit Try                    'REV00.03
            ElseIf strList2.Length > 0 Then     'REV00.03
                Select Case (setting And LWS_Bounds)                            'REV00.03
                    Case LWS_Location           'REV00.03
                        Me.Location = New Point(CInt(strList1(0)), CInt(strList1(1)))     'REV00.03
                    Case LWS_Size               'REV00.03
                        Me.ClientSize = New Size(CInt(strList2(2)) + 4, CInt(CInt(strList2(3)) + 4 + IIf(Me.MenuStripMain.Visible, Me.MenuStripMain.Height, 0)))     'REV00.03
                    Case LWS_Bounds           'REV00.03
                        Me.Location = New Point(CInt(strList1(0)), CInt(strList1(1)))     'REV00.03
                        Me.ClientSize = New Size(CInt(strList2(2)) + 4, CInt(CInt(strList2(3)) + 4 + IIf(Me.MenuStripMain.Visible, Me.MenuStripMain.Height, 0)))     'REV00.03
                End Select                  'REV00.03
            Else
                ' Without a client string, the outer window size is used as stored.
                Select Case (setting And LWS_Bounds)
                    Case LWS_Location           'REV00.03
                        Me.Location = New Point(CInt(strList1(0)), CInt(strList1(1)))     'REV00.03
                    Case LWS_Size           'REV00.03
                        Me.Size = New Size(CInt(strList1(2)), CInt(strList1(3)))     'REV00.03
                    Case LWS_Bounds           'REV00.03
                        Me.SetBounds(CInt(strList1(0)), CInt(strList1(1)), CInt(strList1(2)), CInt(strList1(3)))
                End Select
            End If

        Catch
            ' A non-numeric or missing field lands here and gives a fixed default rectangle.
            Me.SetBounds(0, 0, 1024, 768)     'REV00.03
        End Try
    End Sub

    Private Sub pnlDisplay_Resize( _
    ByVal sender As System.Object, ByVal e As System.EventArgs)
        LayoutSizeAdjustment()
    End Sub

    ''' <summary>
    ''' Sizes pnlLayout to the larger of the display panel's client area and the furthest right and
    ''' bottom edge of any visible MDI child. The layout then fills the panel when everything fits,
    ''' and otherwise scrolls within it. Example: a 800x600 panel with a child ending at x=1000,
    ''' y=500 gives a 1000x600 layout that is not docked.
    ''' </summary>
    Public Sub LayoutSizeAdjustment()
        Dim layoutSizeWidth As Integer
        Dim layoutSizeHeight As Integer
        If Me.IsChild Then
            ' Changing pnlLayout's size can change pnlDisplay's scroll bars and so raise its
            ' Resize again. The handler is detached while embedded, to stop that from re-entering
            ' this method.
            RemoveHandler pnlDisplay.Resize, AddressOf pnlDisplay_Resize
            ' With SWP_NOSIZE and SWP_NOMOVE, only SWP_FRAMECHANGED takes effect. It makes Windows
            ' recompute the frame of the embedded window.
            SetWindowPos(Me.Handle, Nothing, 0, 0, 0, 0, SWP_NOSIZE Or SWP_NOMOVE Or SWP_FRAMECHANGED)
        End If
        layoutSizeWidth = pnlDisplay.ClientSize.Width
        layoutSizeHeight = pnlDisplay.ClientSize.Height
        For Each formBase As FZ_PanDA_MDIBase In Me.MdiChildren
            ' Hidden children do not widen the scrollable area.
            If formBase.Visible Then
                layoutSizeWidth = Math.Max(layoutSizeWidth, formBase.Right)
                layoutSizeHeight = Math.Max(layoutSizeHeight, formBase.Bottom)
            End If
        Next
        pnlLayout.Size = New Size(layoutSizeWidth, layoutSizeHeight)
        'set layout dock property 
        If (pnlDisplay.ClientSize.Width >= layoutSizeWidth _
        AndAlso pnlDisplay.ClientSize.Height >= layoutSizeHeight) Then
            ' Fill is chosen only when neither dimension overflows. Docking would otherwise shrink
            ' the layout and clip children beyond the panel.
            pnlLayout.Dock = DockStyle.Fill
        Else
            pnlLayout.Dock = DockStyle.None
        End If
        'Set MultiWindow virtualSize. So that visible part of MultiWindow 
        pnlLayout.Size = New Size(
            Math.Max(layoutSizeWidth, pnlDisplay.ClientSize.Width),
            Math.Max(layoutSizeHeight, pnlDisplay.ClientSize.Height))
        ' Reattaches the handler removed at the start of this method.
        If Me.IsChild Then
            AddHandler pnlDisplay.Resize, AddressOf pnlDisplay_Resize
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Opens the text data right after the controls are created.
        Me.OpenTextData("FZ-PanDA")
    End Sub

    ''' <summary>
    ''' SetControlBox, SetFormBorderStyle and SetBoundsCore all do nothing while the form is
    ''' embedded in another window. The host then keeps control of its frame and bounds.
    ''' </summary>
    Public Sub SetControlBox(ByVal value As Boolean)
        If Me.IsChild Then Exit Sub
        Me.ControlBox = value
    End Sub

    Public Sub SetFormBorderStyle(ByVal borderStyle As Windows.Forms.FormBorderStyle)
        If Me.IsChild Then Exit Sub
        Me.FormBorderStyle = borderStyle
    End Sub

    Protected Overloads Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, _
         ByVal width As Integer, ByVal height As Integer, ByVal specified As System.Windows.Forms.BoundsSpecified)
        ' This blocks every bounds change while embedded, including the SetBounds calls in
        ' SetFullScreen and LoadWindowSetting.
        If Me.IsChild Then Exit Sub
        MyBase.SetBoundsCore(x, y, width, height, specified)
    End Sub

    ''' <summary>
    ''' Evaluated on each call from the current window handle. Reading Handle creates it if it does
    ''' not yet exist.
    ''' </summary>
    Public Function IsChild() As Boolean
        Return FZ_SharedClass.IsChild(Me.Handle)
    End Function

    Private Function CloseWindow(ByVal TargetTitle As String) As Integer
        ' Only the first top-level window whose title matches exactly is found, and it receives
        ' WM_CLOSE.
        Dim hWnd As IntPtr = FindWindow(Nothing, TargetTitle)
        If (hWnd <> IntPtr.Zero) Then
            SendMessage(hWnd, &H10, 0, 0)
        End If
    End Function

    ''' <summary>
    ''' Shared wrapper that forwards unchanged to SetWindowPos_XP.
    ''' </summary>
    Public Shared Function SetWindowPos(ByVal hWnd As IntPtr, _
        ByVal hWndInsertAfter As IntPtr, ByVal X As Integer, ByVal Y As Integer, _
        ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As UInteger) As Boolean
        Return SetWindowPos_XP(hWnd, hWndInsertAfter, X, Y, cx, cy, uFlags)
    End Function

    Private Function GetRemoteWaitMessageLineNo(Optional ByVal lineTitle As String = " Line ") As String
        Dim mode As FZ_FormBase.FZ_FormBase.OperatingMode = FZ_FormBase.FZ_FormBase.OperatingMode.NoneMode           'REV00.04
        Dim lineNo As String = ""
        mode = FZ_FormBase.FZ_FormBase.GetOperatingMode()           'REV00.04
        lineNo = ""
        Select Case mode                    'REV00.04
            Case FZ_FormBase.FZ_FormBase.OperatingMode.NoneMode, FZ_FormBase.FZ_FormBase.OperatingMode.NoneStop_LOCK 'REV00.04
                lineNo = ""     'REV00.04
            Case FZ_FormBase.FZ_FormBase.OperatingMode.RemoteInterface_EDIT, FZ_FormBase.FZ_FormBase.OperatingMode.RemoteInterface_VIEW 'REV00.04
                lineNo = lineTitle & GetCoreRANo() 'REV00.04
        End Select                          'REV00.04
        Return lineNo '"の更新中..." - アナウンス用メッセージの何番目のリモートであるのかを取得
    End Function

    Private Sub TimerCloseApp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCloseApp.Tick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Does nothing when no other process with this executable name is running. Otherwise it waits
    ''' for the first such process found, up to the timeout, before switching the current core.
    ''' </summary>
    Private Sub ThreadNonestopStartingSetCurrentCoreRAProc()
        ' 起動中の自分自身のプロセスにアクセスするプロセス オブジェクトを取得します。
        Dim thisProcess As System.Diagnostics.Process = System.Diagnostics.Process.GetCurrentProcess()

        ' 起動中の自分自身のプロセスと同じ名前を持つすべてのプロセスを取得します。
        Dim appProcess() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcessesByName(thisProcess.ProcessName)

        ' 起動中でない場合は終了(自分自身のプロセスは検索対象から外して調べる。)
        Dim preProcess As System.Diagnostics.Process = Nothing
        For Each work As System.Diagnostics.Process In appProcess
            If work.Id <> thisProcess.Id Then
                preProcess = work
                Exit For
            End If
        Next
        If preProcess Is Nothing Then Exit Sub

        ' プロセスが応答するまで3秒待つ
        FZ_SharedClass.WaitForInputIdle(preProcess.Handle, 3000)

        ' 現在のコアRAにする
        SetCurrentCoreRA(0)
    End Sub

    ''' <summary>
    ''' Opens the layout manager only if the access check passes and measurement can be stopped.
    ''' LockMeasureStop is used as a probe and released at once. The real MeasureStop follows only
    ''' after the probe succeeds.
    ''' </summary>
    Private Sub BeginLayoutSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeginLayoutManagerToolStripMenuItem.Click
        'アクセス権をチェック
        If Not Security.CheckAccessFunction("FZ_PanDA.LayoutSettingForm") Then
            Exit Sub
        End If

        If LockMeasureStop(0) <> 0 Then           'REV00.04
            FZ_CustomControl.MessageDialog.Show(Me.GetText("RemoteEdit"))           'REV00.04
            Exit Sub            'REV00.04
        Else            'REV00.04
            UnlockMeasureStop()         'REV00.04
        End If          'REV00.04

        MeasureStop()
        ' The form is modal and disposed when it closes. It gets this window and the current
        ' layout number to work on.
        Using form As New LayoutManagerForm()
            form.LayoutNo = LayoutNo
            form._owner = Me

            form.ShowDialog()
        End Using
    End Sub

    Private Sub EndLayoutSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEndLayoutSettingToolStripMenuItem.Click
        ' Leaving layout edit mode is refused while the named mutex is held by another program.
        If EditorExists() Then
            FZ_CustomControl.MessageDialog.Show(Me.GetText("MessageErrorLayoutEditModeClosing").Replace(";", vbCrLf), Me.GetText("ErrorTitle"))
            Exit Sub
        End If

        ' Records whether the layout being edited is the one assigned to local and/or remote
        ' access. LayoutSettingClose runs afterwards, and the option event sent depends on these
        ' flags.
        Dim bPreLocalEdt As Boolean = False
        Dim bPreRemoteEdt As Boolean = False
        Dim tmpStr As String = ""

        '現在のデザインがリモートならsetting_LayoutNoLocalをつぎのアクセスモードに
        If IsRemoteOperation() Then
            FZ_FormBase.FZ_FormBase.GetGlobalData("LayoutNoLocal_IoCommand", tmpStr)
            If Me.LayoutNo.ToString() = tmpStr Then
                bPreLocalEdt = True
            End If
            FZ_FormBase.FZ_FormBase.GetGlobalData("LayoutNoRemote_IoCommand", tmpStr)
            If Me.LayoutNo.ToString() = tmpStr Then
                bPreRemoteEdt = True
            End If
        End If


        LayoutSettingClose()

        ' No event is raised when the layout matches neither global setting, or when the operation
        ' is not remote.
        If bPreLocalEdt And bPreRemoteEdt Then
            FZ_PanDAForm.FZ_PanDAForm.RaiseOptionEvent(255, -1)            'REV00.03
        ElseIf bPreLocalEdt Then
            FZ_PanDAForm.FZ_PanDAForm.RaiseOptionEvent(511, -1)            '080924 MOD
        ElseIf bPreRemoteEdt Then
            FZ_PanDAForm.FZ_PanDAForm.RaiseOptionEvent(767, -1)            '080924 MOD
        End If

    End Sub

    ''' <summary>
    ''' The editor is detected by the existence of its named mutex, not by its process.
    ''' </summary>
    Private Function EditorExists() As Boolean
        Return IsExistMutex("OMRON$$FH$$MacroEditor$$")
    End Function

    ' <summary>
    ' 指定した名前のミューテックスの存在をチェックする
    ' </summary>
    ' <param name="mutexName">ミューテックス名</param>
    ' <returns>存在すればTrue</returns>
    ' <remarks></remarks>
    Public Function IsExistMutex(ByVal mutexName As String) As Boolean
        ' OpenExisting throws when no mutex has that name, and the Catch turns that into False.
        ' Any other exception, such as one for lacking access, also reports False.
        Try
            Dim m As System.Threading.Mutex = _
                System.Threading.Mutex.OpenExisting(mutexName)
            ' Closes only this handle to the mutex; the mutex itself stays with its owner.
            m.Close()
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    Private Sub MDIWindowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The clicked item's Text is used as the index into MdiChildren.
        Dim name As String = CType(sender, System.Windows.Forms.ToolStripMenuItem).Text
        Dim mdi As FZ_PanDA_MDIBase = CType(Me.MdiChildren(name), FZ_PanDA_MDIBase)
        mdi.SetFocus()
    End Sub

    Private Sub MenuUserDialogToolToolStripMenuItem_Click( _
         sender As System.Object, e As System.EventArgs) Handles MenuUserDialogToolToolStripMenuItem.Click
        ' MeasureStop(0) returns nonzero when measurement cannot be stopped. The tool is then not
        ' started, and measurement is not restarted.
        If MeasureStop(0) <> 0 Then          'REV00.04
            FZ_CustomControl.MessageDialog.Show(Me.GetText("RemoteEdit"))           'REV00.04
        Else            'REV00.04
            ' Measurement is restarted right after Execute returns.
            Execute(Path.Combine(GetCoreRAPath(), "CustomDialog.exe"), "")      'REV00.04
            MeasureStart()          'REV00.04
        End If          'REV00.04
    End Sub

    Private Sub MenuMacroProgramManagerToolStripMenuItem_Click(sender As Object, e As EventArgs)
        MacroProgramManager_Open(False)
    End Sub
    ''' <summary>
    ''' Starts the macro library manager on the data folder's MacroProgram directory, using the
    ''' translated window title. A modeless start goes through Execute2; otherwise it goes through
    ''' Execute.
    ''' </summary>
    Public Sub MacroProgramManager_Open(modeless As Boolean)
        Dim executeFileName As String = IO.Path.Combine(GetCoreRAPath(), "MacroLibraryManager.exe") '実行ファイルパス
        Dim macroFolderPath As String = IO.Path.Combine(GetFzPath(FzPathKind.Data), "MacroProgram") 'マクロフォルダパス
        Dim title As String = GetText("LayoutMacroProgramManager") 'ウィンドウタイトル
        ' The folder and the title are wrapped in double quotes, so paths or titles with spaces
        ' arrive as single arguments, e.g. /d "...\MacroProgram" /t "title".
        Dim execParam As String = String.Format("/d ""{0}"" /t ""{1}""", macroFolderPath, title)
        If modeless Then
            Execute2(executeFileName, execParam)
        Else
            Execute(executeFileName, execParam)
        End If
    End Sub

End Class
