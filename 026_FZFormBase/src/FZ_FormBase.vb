' Gives dialogs a common base form that fixes how they look and behave when they are built,
' loaded, activated and closed, and collects Shared wrappers around native library calls. The
' constructor fixes the border, turns on scrolling for small screens, sets the thread culture and
' turns off window ghosting once per process. OnLoad registers the window, runs the access check,
' swaps fonts by language, centres the form and hides the help button, and OnActivated then
' reapplies the recorded position. The access check carries on through TimerAccessControl's tick,
' which rechecks every 10 s after a login and closes a top-level form when access is denied. Most
' wrappers that read data use two steps: one export returns a status and a pointer, the data is
' copied into managed types, and the pointer is handed to a second export.
Option Explicit On

Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.InteropServices

''' <summary>
''' Derived dialogs inherit the load, activation and close handling below. The Shadows members
''' Location, Left, Top and FormBorderStyle only take effect when they are called through a
''' reference typed as this class or a class derived from it. A call through a plain Form reference
''' goes straight to the base member, records no position and does not stop OnLoad from centring the
''' form. The native wrappers are Shared, so they can be called without an instance.
''' </summary>
Public Class FZ_FormBase

    ''' <summary>
    ''' InitializeComponent runs first, so the fixed border set below replaces whatever the designer
    ''' chose. After that, assignments through the shadowed FormBorderStyle property only reach the
    ''' base class when the value actually changes.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        MyBase.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        ' Only the primary screen is measured, even if the form later opens on another monitor. If
        ' either side is below 1024x768, for example an 800x600 display where both sides are
        ' smaller, AutoScroll is turned on so that controls outside the visible client area can
        ' still be reached by scrolling.
        Dim screenWidth As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim screenHeight As Integer = Screen.PrimaryScreen.Bounds.Height
        If (screenWidth < 1024 Or screenHeight < 768) Then
            MyBase.AutoScroll = True
        End If

        ' setCultureFlag is an instance field that starts as False, so this block runs once for
        ' each form object, not once per process. The shared ghosting flag below works the other
        ' way.
        If Not setCultureFlag Then
            setCultureFlag = True
            'フォームのコンストラクタでカルチャを設定:
            'OSがWindowsCEでない場合に設定する
            If Environment.OSVersion.Platform <> PlatformID.WinCE Then
                ' CurrentCulture is found and set through reflection on the thread's runtime type.
                ' If GetProperty finds no public instance property with that name, pi is Nothing
                ' and the culture is left as it was. The new culture only affects the thread that
                ' builds the form, which is normally the UI thread, and it changes how that thread
                ' formats and parses numbers and dates.
                Dim tp As Type = Threading.Thread.CurrentThread.GetType
                Dim pi As Reflection.PropertyInfo = _
                    tp.GetProperty( _
                        "CurrentCulture", _
                        Reflection.BindingFlags.Public _
                        Or Reflection.BindingFlags.Instance)
                If Not pi Is Nothing Then
                    pi.SetValue( _
                    Threading.Thread.CurrentThread, _
                    New System.Globalization.CultureInfo("ja-JP"), _
                    Nothing)
                End If
            End If
        End If

        ' disableProcessWindowsGhostingFlag is Shared, so DisableProcessWindowsGhosting runs at
        ' most once per process, however many forms are created. The call stops Windows from
        ' replacing an unresponsive window of this process with a ghost frame. It is skipped when
        ' the form is sited in a designer in design mode.
        If Not disableProcessWindowsGhostingFlag Then
            disableProcessWindowsGhostingFlag = True
            If Me.Site Is Nothing OrElse Not Me.Site.DesignMode Then
                DisableProcessWindowsGhosting()
            End If
        End If
    End Sub

    Private Declare Sub DisableProcessWindowsGhosting Lib "user32.dll" ()
    ''' <summary>
    ''' Shared across all instances. It is set before the native call is made, so the call is not
    ''' retried if a later form is built while the first one was in design mode.
    ''' </summary>
    Private Shared disableProcessWindowsGhostingFlag As Boolean = False
    Private setCultureFlag As Boolean = False
    ''' <summary>
    ''' An Integer used as a flag. OnLoad sets it to -1, which is True in VB, when the access check
    ''' denies a top-level form. The next timer tick treats any nonzero value as a request to cancel
    ''' and close the form.
    ''' </summary>
    Private formClose As Integer = 0
    ''' <summary>
    ''' Keeps the language font swap in OnLoad to one run per instance. It is not cleared in
    ''' OnClosed, so if the same instance is shown again, its already changed fonts are not swapped
    ''' a second time.
    ''' </summary>
    Private setFontFlag As Boolean = False
    Private Declare Unicode Function SetShowInTaskbar Lib "Win32API.dll" Alias "SetShowInTaskbar" () As Integer
    ''' <summary>
    ''' WM_SHOWWINDOW is the message a window receives just before it is shown or hidden. Its wParam
    ''' is nonzero when the window is being shown and zero when it is being hidden, and OnShowWindow
    ''' tests that value.
    ''' </summary>
    Private Const WM_SHOWWINDOW As Integer = &H18
    Private activatedFlag As Boolean = False
    ''' <summary>
    ''' Returns the owner window of hWnd and fills the ByRef outputs with the owner's position and
    ''' size. OnLoad centres the form on that rectangle and treats a Zero handle as meaning there is
    ''' no owner.
    ''' </summary>
    Private Declare Unicode Function GetOwnerWindow Lib "Win32API.dll" Alias "GetOwnerWindow" (ByVal hWnd As IntPtr, ByRef locationX As Integer, ByRef locationY As Integer, ByRef width As Integer, ByRef height As Integer) As IntPtr
    ''' <summary>
    ''' Fills left, top, right and bottom with the bounds of the monitor that holds hWnd. OnLoad
    ''' uses these four values as the clamp limits when it positions the form over its owner.
    ''' </summary>
    Private Declare Unicode Function GetMonitorInfoFromWindow Lib "Win32API.dll" Alias "GetMonitorInfoFromWindow" (ByVal hWnd As IntPtr, ByRef left As Integer, ByRef top As Integer, ByRef right As Integer, ByRef bottom As Integer) As Integer
    ''' <summary>
    ''' The coordinates are declared as IntPtr, so OnActivated converts its Integer position values
    ''' with CType before it passes them in.
    ''' </summary>
    Private Declare Unicode Function SetWindowPos Lib "Win32API.dll" Alias "SetWindowPos" (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal x As IntPtr, ByVal y As IntPtr, ByVal cx As IntPtr, ByVal cy As IntPtr, ByVal uFlags As Integer) As Boolean
    ''' <summary>
    ''' OnActivated combines these flags as 1 Or 4 Or 8 = 13. With that value, SetWindowPos moves
    ''' the window but keeps its size and z-order and skips the redraw.
    ''' </summary>
    Private Const SWP_NOSIZE As Integer = 1
    Private Const SWP_NOZORDER As Integer = 4
    Private Const SWP_NOREDRAW As Integer = 8
    ''' <summary>
    ''' locationX, locationY and locationFlag hold the last position set through the shadowed
    ''' Location, Left or Top. OnLoad skips automatic centring when locationFlag is True.
    ''' OnActivated reapplies the recorded pair on first activation, and OnClosed resets all three
    ''' fields.
    ''' </summary>
    Private locationX As Integer = 0
    Private locationY As Integer = 0
    Private locationFlag As Boolean = False
    Private Declare Unicode Function SetCurrentCoreRA Lib "FZ-SharedData.dll" Alias "SetCurrentCoreRA" (ByVal coreRANo As Integer) As Integer
    Private Declare Unicode Function IsWindowEnabled Lib "Win32API.dll" Alias "IsWindowEnabled" (ByVal hWnd As IntPtr) As Boolean

    ''' <summary>
    ''' The base OnLoad is called first, so Load event handlers in derived forms run before the
    ''' steps below. If such a handler assigns Location, locationFlag becomes True and the automatic
    ''' centring is skipped.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        Visible = Visible
        ' Every step below calls native libraries, so the whole block is skipped when the form is
        ' sited in a designer in design mode.
        If Me.Site Is Nothing OrElse Not Me.Site.DesignMode Then
            ' On desktop Windows the form registers itself as the top window here. On WinCE the
            ' same registration waits until the first OnActivated.
            SetShowInTaskbar()
            If Environment.OSVersion.Platform <> PlatformID.WinCE Then
                Call SetTopWindowX()
            End If

            ' The show/hide hook is only installed when the form has an owner and that owner is
            ' enabled at this point. Without the hook, hiding the form never calls
            ' SetCurrentCoreRA.
            If Not Owner Is Nothing AndAlso Owner.Enabled Then
                WndProcHooker.WndProcHooker.HookWndProc(Me, New WndProcHooker.WndProcHooker.WndProcCallback(AddressOf OnShowWindow), WM_SHOWWINDOW)
            End If

            ' AccessControl(-1) uses the logging form of the check. A result of 1 needs no more
            ' action. A result of 2 can come from the native check or from a successful login
            ' dialog, and it starts a recheck every 10000 ms. Any other result disables the form.
            ' A top-level form is then marked with formClose and closed by the first tick after
            ' S_OR1 = 10 ms, and OnLoad returns at once, which skips fonts, positioning and hiding
            ' the help button. A form placed inside another control stays visible but disabled.
            Select Case AccessControl(-1)
                Case 1
                Case 2
                    TimerAccessControl.Interval = 10000
                    TimerAccessControl.Enabled = True
                Case Else
                    MyBase.Enabled = False
                    If Me.Parent Is Nothing Then
                        formClose = -1
                        TimerAccessControl.Interval = S_OR1
                        TimerAccessControl.Enabled = True
                        Exit Sub
                    End If
            End Select

            '文字列セット
            Dim lang As String
            ' GetLanguageIdent returns a pointer to a UTF-16 string. "jpn" keeps the designer
            ' fonts, and "chs", "cht" and "kor" each get their own font family. Any other value,
            ' including an empty or unknown ident, falls through to the Else font.
            If Not setFontFlag Then
                setFontFlag = True
                lang = System.Runtime.InteropServices.Marshal.PtrToStringUni(GetLanguageIdent())
                Select Case lang
                    Case "jpn"
                    Case "chs"
                        SetFont(Me.Controls, "NSimSun")
                    Case "cht"
                        SetFont(Me.Controls, "MingLiu")
                    Case "kor"
                        SetFont(Me.Controls, "GulimChe")
                    Case Else
                        SetFont(Me.Controls, "Arial")
                End Select
            End If


            '画面の位置を設定 ex)タスクトレイ等をたたんで中央に寄せる
            Dim x As Integer
            Dim y As Integer

            ' The form is only centred when no position has been recorded yet. Me.Location below
            ' goes through the shadowed setter, so centring itself sets locationFlag and records
            ' the new point, and OnActivated later reapplies that same point.
            If Not locationFlag Then
                If Environment.OSVersion.Platform = PlatformID.WinCE Then
                    Dim rect As Rectangle = Screen.PrimaryScreen.Bounds
                    ' Worked example for WinCE: a screen of 800x480 and a form of 400x300 give x =
                    ' 200 and y = 90. The bottom limit is 480 - 300 - 40 = 140, so y stays at 90.
                    ' The "/" operator returns a Double, and CType rounds halves to even, so (801
                    ' - 400) / 2 = 200.5 becomes 200.
                    x = CType(rect.Left + (rect.Width - Me.Width) / 2, Integer)
                    y = CType(rect.Top + (rect.Height - Me.Height) / 2, Integer)
                    '画面からのはみだし防止
                    x = Math.Min(x, rect.Right - Me.Width)
                    y = Math.Min(y, rect.Bottom - Me.Height - 40)
                    ' Max is applied after Min, so when the form is larger than the screen its
                    ' left or top edge wins. For example, a 900-pixel-wide form on an 800-pixel
                    ' screen gets -100 from Min, which Max then raises to 0.
                    x = Math.Max(x, rect.Left)
                    y = Math.Max(y, rect.Top)
                    Me.Location = New Point(x, y)
                Else
                    Dim h As Integer
                    Dim w As Integer
                    Dim ownerHandle As IntPtr
                    ' On desktop Windows the form is centred on its owner and clamped to the
                    ' owner's monitor. If GetOwnerWindow returns Zero, Location is never assigned
                    ' and locationFlag stays False. Note that the outputs come back in the order
                    ' x, y, w, h.
                    ownerHandle = GetOwnerWindow(Me.Handle, x, y, w, h)
                    If ownerHandle <> System.IntPtr.Zero Then
                        Dim monitorLeft As Integer
                        Dim monitorTop As Integer
                        Dim monitorRight As Integer
                        Dim monitorBottom As Integer
                        ' Worked example: an owner at (100, 50) with a size of 800x600 and a form
                        ' of 400x300 give x = 300 and y = 200. If the monitor's bottom is 768, the
                        ' y limit is 768 - 300 - 40 = 428, so 200 is kept.
                        x = CType(x + (w - Me.Width) / 2, Integer)
                        y = CType(y + (h - Me.Height) / 2, Integer)
                        Call GetMonitorInfoFromWindow(ownerHandle, monitorLeft, monitorTop, monitorRight, monitorBottom)
                        '画面からのはみだし防止
                        x = Math.Min(x, monitorRight - Me.Width)
                        y = Math.Min(y, monitorBottom - Me.Height - 40)
                        x = Math.Max(x, monitorLeft)
                        y = Math.Max(y, monitorTop)
                        Me.Location = New Point(x, y)
                    End If
                End If
            End If

            '「ヘルプ」ボタンを非表示にする
            DisableHelpButton(Me.Controls)
        End If
    End Sub

    Private Declare Unicode Function SetCoreRATopWindow Lib "FZ-SharedData.dll" Alias "SetCoreRATopWindow" (ByVal coreRANo As Integer, ByVal hWnd As IntPtr) As Integer
    Public Shadows Function SetTopWindow() As Integer
    End Function
    ''' <summary>
    ''' Reading Me.Handle creates the window handle if it does not exist yet, and the handle is
    ''' registered together with the current core number. The native return value is ignored, and
    ''' this function always returns 0.
    ''' </summary>
    Private Function SetTopWindowX() As Integer
        Call SetCoreRATopWindow(GetCoreRANo, Me.Handle)
    End Function

    ''' <summary>
    ''' The base OnActivated runs first, so Activated handlers in derived forms see the form before
    ''' the recorded position is applied again.
    ''' </summary>
    Protected Overrides Sub OnActivated(ByVal e As System.EventArgs)
        MyBase.OnActivated(e)
        If Me.Site Is Nothing OrElse Not Me.Site.DesignMode Then
            ' Runs once per instance, on the first activation. activatedFlag is not reset in OnClosed, so a
            ' reopened instance skips this block.
            If Not activatedFlag Then
                activatedFlag = True
                If Environment.OSVersion.Platform = PlatformID.WinCE Then
                    Call SetTopWindowX()
                End If
                If locationFlag Then
                    ' If the window has moved away from the recorded point, the point is set again
                    ' through the shadowed Location, which also records it again. If the window is
                    ' already there, SetWindowPos sends the same coordinates straight to the
                    ' native window with flags 13, so its size, z-order and painting are left as
                    ' they are.
                    If Me.Location.X <> locationX Or Me.Location.Y <> locationY Then
                        Me.Location = New Point(locationX, locationY)
                    Else
                        SetWindowPos(Me.Handle, System.IntPtr.Zero, CType(locationX, IntPtr), CType(locationY, IntPtr), CType(0, IntPtr), CType(0, IntPtr), SWP_NOSIZE Or SWP_NOZORDER Or SWP_NOREDRAW)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Of these status values, only S_OR1 is used in this class, and it serves as a timer interval
    ''' of 10 ms. Values 6, 7, 9, 11 and 12 are not defined here.
    ''' </summary>
    Public Const S_GATE0 As Integer = 0
    Public Const S_BUSY As Integer = 1
    Public Const S_OR0 As Integer = 2
    Public Const S_ERROR As Integer = 3
    Public Const S_RUN As Integer = 4
    Public Const S_READY0 As Integer = 5

    Public Const S_GATE1 As Integer = 8
    Public Const S_OR1 As Integer = 10
    Public Const S_READY1 As Integer = 13

    ''' <summary>
    ''' TimerAccessControl is stopped first, so no access-control tick runs after the form has
    ''' closed. After that, every Timer field that the reflection scan finds is stopped. The
    ''' position state is cleared so that a reopened instance is centred again, and the base
    ''' OnClosed runs last, after all the timers have stopped.
    ''' </summary>
    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
        Me.TimerAccessControl.Enabled = False
        Dim timers As New List(Of Timer)
        GetTimers(Me, timers)
        For Each timer As Timer In timers
            timer.Enabled = False
        Next

        locationX = 0
        locationY = 0
        locationFlag = False
        MyBase.OnClosed(e)
    End Sub

    ''' <summary>
    ''' This is the callback for WM_SHOWWINDOW. When wParam is 0, meaning the window is being
    ''' hidden, it makes this process's core number the current one in the shared data. It always
    ''' returns 0 and leaves handled unchanged.
    ''' </summary>
    Private Function OnShowWindow(ByVal hWnd As IntPtr, ByVal msg As UInteger, ByVal wParam As UInteger, ByVal lParam As Integer, ByRef handled As Boolean) As Integer
        If wParam = 0 Then
            Call SetCurrentCoreRA(GetCoreRANo)
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Example: form.Location = New Point(10, 20) before the form is shown sets locationX to 10,
    ''' locationY to 20 and locationFlag to True. OnLoad then skips centring, and OnActivated puts
    ''' the form back at (10, 20) if it has moved.
    ''' </summary>
    Public Shadows Property Location() As System.Drawing.Point
        Get
            Return MyBase.Location
        End Get
        Set(ByVal Value As System.Drawing.Point)
            MyBase.Location = Value
            locationX = Value.X
            locationY = Value.Y
            locationFlag = True
        End Set
    End Property

    ''' <summary>
    ''' Only locationX is recorded here, but locationFlag is still set. locationY keeps its last
    ''' value, which is 0 at first and after OnClosed. So setting only Left = 300 before the form is
    ''' shown makes OnActivated move the form to (300, locationY).
    ''' </summary>
    Public Shadows Property [Left]() As Integer
        Get
            Return MyBase.Left
        End Get
        Set(ByVal Value As Integer)
            MyBase.Left = Value
            locationX = Value
            locationFlag = True
        End Set
    End Property

    ''' <summary>
    ''' This is the mirror of Left. It records only locationY and sets locationFlag, so OnActivated
    ''' uses it together with whatever locationX holds at that moment.
    ''' </summary>
    Public Shadows Property [Top]() As Integer
        Get
            Return MyBase.Top
        End Get
        Set(ByVal Value As Integer)
            MyBase.Top = Value
            locationY = Value
            locationFlag = True
        End Set
    End Property

    '_FormBorderStyle に変更があった場合のみ更新する
    Public Shadows Property FormBorderStyle() As Windows.Forms.FormBorderStyle
        Get
            Return MyBase.FormBorderStyle
        End Get
        Set(ByVal Value As Windows.Forms.FormBorderStyle)
            If Value <> MyBase.FormBorderStyle Then
                MyBase.FormBorderStyle = Value
            End If
        End Set
    End Property

#Region "Control Font Set"

    ''' <summary>
    ''' Walks the control tree depth first and handles each control's children before the control
    ''' itself. Each font keeps its size and style; for example, a 9 pt bold label stays 9 pt bold
    ''' in the new family. A nested FZ_FormBase is skipped together with all its children, because
    ''' Continue For comes before the recursion. A TabControl keeps its own font, but its pages and
    ''' their controls are still changed. If setting the font or the text throws, only that control
    ''' is skipped.
    ''' </summary>
    Private Sub SetFont(ByVal controls As Control.ControlCollection, ByVal fontName As String)
        If controls Is Nothing Then Return
        For Each c As Control In controls
            If TypeOf c Is FZ_FormBase Then Continue For
            Call SetFont(c.Controls, fontName)
            Try
                If Not TypeOf c Is TabControl Then
                    c.Font = New System.Drawing.Font(fontName, c.Font.Size, c.Font.Style)
                    ' After the font change, a ComboBox's text is cleared and then set back to the
                    ' saved string, so the control assigns its text again under the new font.
                    If TypeOf c Is ComboBox Then
                        '項目の文字化け対策
                        Dim temp As String = c.Text
                        c.Text = ""
                        c.Text = temp
                    End If
                End If
            Catch
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Works like SetFont, but each control also becomes one point smaller, so a 9 pt control ends
    ''' at 8 pt. A size of 1 or less would give a new size of zero or below, which the Font
    ''' constructor rejects. The Catch block absorbs that, and the control keeps its old font.
    ''' </summary>
    Private Sub SetFont2(ByVal controls As Control.ControlCollection, ByVal fontName As String)
        If controls Is Nothing Then Return
        For Each c As Control In controls
            If TypeOf c Is FZ_FormBase Then Continue For
            Call SetFont2(c.Controls, fontName)
            Try
                If Not TypeOf c Is TabControl Then
                    c.Font = New System.Drawing.Font(fontName, c.Font.Size - 1, c.Font.Style)
                    If TypeOf c Is ComboBox Then
                        '項目の文字化け対策
                        Dim temp As String = c.Text
                        c.Text = ""
                        c.Text = temp
                    End If
                End If
            Catch
            End Try
        Next
    End Sub

    ''' <summary>
    ''' A depth-first search that follows each collection's order. Only the first control named
    ''' btnHelp is hidden, and the search stops there, so any later controls with the same name stay
    ''' visible. Returns True when a match was found, and False when the collection is Nothing or
    ''' has no match.
    ''' </summary>
    Private Function DisableHelpButton(ByVal controls As Control.ControlCollection) As Boolean
        If controls Is Nothing Then Return False
        For Each ctrl As Control In controls
            If ctrl.Name = "btnHelp" Then
                ctrl.Visible = False
                Return True
            Else
                If ctrl.Controls.Count > 0 Then
                    If DisableHelpButton(ctrl.Controls) Then
                        Return True
                    End If
                End If
            End If
        Next
        Return False
    End Function

#End Region

#Region "Access Control"
    ''' <summary>
    ''' The timer is turned off first, so each tick runs only once, and each branch turns it back on
    ''' when it needs another tick. A pending formClose is handled before anything else. While the
    ''' native window is disabled, the tick only polls again every 10 ms and runs no access check,
    ''' so the recheck waits until the window is enabled again.
    ''' </summary>
    Private Sub TimerAccessControl_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAccessControl.Tick
        TimerAccessControl.Enabled = False
        If formClose Then
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Close()
            Exit Sub
        End If

        If Not IsWindowEnabled(Me.Handle) Then
            TimerAccessControl.Interval = S_OR1
            TimerAccessControl.Enabled = True
            Exit Sub
        End If

        ' This recheck uses the non-logging form of the check. A result of 1 leaves the timer off,
        ' so no further checks are made. A result of 2 sets up another check after 10 s. On
        ' denial, a top-level form is cancelled and closed at once, while a form placed inside
        ' another control is disabled and no longer rechecked.
        Select Case AccessControl(0)
            Case 1
            Case 2
                TimerAccessControl.Interval = 10000
                TimerAccessControl.Enabled = True
            Case Else
                MyBase.Enabled = False
                If Me.Parent Is Nothing Then
                    DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Close()
                    Exit Sub
                End If
        End Select
    End Sub

    'operationLog = 0: no operation log
    Private Function AccessControl(ByVal operationLog As Integer) As Integer
        Dim result As Integer
        If operationLog = 0 Then
            result = CheckAccessControl_NoOperationLog(Me.GetType.FullName)
        Else
            result = CheckAccessControl(Me.GetType.FullName)
        End If
        If result Then
            Return result
        End If
        Try
            Const assemblyName As String = "FZ_CustomControl.dll"
            ' GetCoreRAPath's result is joined directly to the file name with no separator added,
            ' so the login dialog is only found if that path already ends with one.
            Dim path As String = GetCoreRAPath() + assemblyName
            Dim asm As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(path)
            Dim typeDialog As Type = asm.GetType("FZ_CustomControl.LoginDialog")
            Dim showMethod As System.Reflection.MethodInfo = _
                typeDialog.GetMethod("Show", New Type() {GetType(String)})
            ' Show is a Shared method that takes one String, so Invoke ignores the typeDialog
            ' target and passes in this form's full type name. The boxed result is converted to
            ' DialogResult before it is compared with OK.
            Dim dlgResult As Windows.Forms.DialogResult = _
                CType(showMethod.Invoke(typeDialog, New Object() {Me.GetType.FullName}), Windows.Forms.DialogResult)
            If dlgResult = Windows.Forms.DialogResult.OK Then
                Return 2
            Else
                Return 0
            End If
        Catch
            Return 0
        End Try
    End Function

    '自身の全てのフィールドからTimerオブジェクトを検索する
    Private Sub GetTimers(ByVal form As Form, ByVal timers As List(Of Timer))
        Dim t As Type = Me.GetType
        Dim fields As System.Reflection.FieldInfo() = _
            t.GetFields(System.Reflection.BindingFlags.Instance Or _
                    System.Reflection.BindingFlags.NonPublic Or _
                        System.Reflection.BindingFlags.Public)
        For Each fi As System.Reflection.FieldInfo In fields
            If fi.FieldType.Equals(GetType(Timer)) Then
                Dim timer As Timer = CType(fi.GetValue(form), Timer)
                timers.Add(timer)
            End If
        Next
    End Sub

#End Region

#Region "Functions For Input/Output Data"

    ''' <summary>
    ''' Values 0 to 7, passed to GetItemInfo. UnitInfoKind starts with the same eight names and
    ''' values.
    ''' </summary>
    Public Enum ItemInfoKind As Integer
        ItemKind
        SetupDataSize
        MeasureDataSize
        ControlDataSize
        FigureDataCount
        ModelDataCount
        ImageDataCount
        InnerUnitCount
    End Enum

    ''' <summary>
    ''' The implicit values run from SystemType = 0 to writeFilterState = 12, then 20 to 22 and 100
    ''' to 106. Every later name reuses an earlier value: DeviceType, MajorVersion and the other
    ''' names set to ControllerModel all equal 4, CameraMake equals 5, OS equals 6 and Hardware
    ''' equals 9. GetSystemInfo only receives the number, so names that share a value always give
    ''' the same result.
    ''' </summary>
    Public Enum SystemInfoKind As Integer
        SystemType
        CpuType
        SystemMemorySize
        PioType
        ControllerModel
        CameraType
        OsType
        SoftwareID
        EtherCAT
        HardwareID
        bspVersion
        fpgaVersion
        writeFilterState
        osMajorVersion = 20
        osMinorVersion
        osBitNumber
        MaxCameraCount = 100
        MaxHdrCameraNum = 101
        炉内機能使用有無 = 102
        SYSINFO_AUTOEXECMODE = 103
        DISPLAY_MODE = 104
        HasFileSystem = 105
        GetIntermittenMeasuringMode = 106
        CameraMake = CameraType
        カメラ種別 = CameraType
        Info_OSType = OsType
        OS = OsType
        DisplayLocat = OsType
        SI_LICENSEKIND = OsType
        Hardware = HardwareID
        DeviceType = ControllerModel
        DISPLAY_DEVICE_TYPE = ControllerModel
        DetailError = ControllerModel
        PlayAppType = ControllerModel
        VirtualErr = ControllerModel
        EmulationMode = ControllerModel
        SK_OPERATIONMODE = ControllerModel
        SIM_READ = ControllerModel
        REMOTE_OPERATION = ControllerModel
        SYSIF_DISKTYPE = ControllerModel
        MajorVersion = ControllerModel
        kindOfUnitType = ControllerModel
        FZ_100808_SPC_G3 = ControllerModel
    End Enum

    ''' <summary>
    ''' The values are CameraType 0, HardwareVersion 1, FirmwareVersion 2, ColorMode 10, ResolutionX
    ''' 11, ResolutionY 12, LightType 100, LenzType 101 and Compose 102. ChipHeight equals 12 and
    ''' ComposeCameraType equals 100.
    ''' </summary>
    Public Enum CameraInfoKind As Integer
        CameraType
        HardwareVersion
        FirmwareVersion
        ColorMode = 10
        ResolutionX
        ResolutionY
        LightType = 100
        LenzType
        Compose = 102
        Kind = CameraType
        CI_Type = CameraType
        ChipHeight = ResolutionY
        ComposeCameraType = LightType
    End Enum

    ''' <summary>
    ''' Only six values are distinct: 0, 1, 2, 3, 10 and 10000. Every other name is an alias for one
    ''' of them, most of them for Root = 0, so for example GetFzPath(Image) and GetFzPath(Log) ask
    ''' for exactly the same path as GetFzPath(Root).
    ''' </summary>
    Public Enum FzPathKind As Integer
        Root
        DataStorage
        SettingData
        SettingDataRoot
        CoreRAPath = 10
        SceneGroupData = 10000
        CF = DataStorage
        AppServer = SettingData
        DfSettingDataPath = SettingData
        FP_Scene = SettingData
        FzProgramPath = SettingData
        Scene = SettingData
        ScenePath = SettingData
        Setting = SettingData
        CustomAppBase = CoreRAPath
        ABSOLUTE_PATH = Root
        AbsolutePath = Root
        Any = Root
        App_Data = Root
        AppDir = Root
        BasicSetting_DialogGallery = Root
        cfg = Root
        ComDataPath = Root
        CommonData = Root
        CONFIG = Root
        CUSTOM = Root
        CustomDialog = Root
        Data = Root
        DataDirectory = Root
        DEFAULT_PATH = Root
        DefaultWorkDir = Root
        Dialog = Root
        DIALOG_TEMPLATE_GALLERY = Root
        DialogMacro = Root
        DictionaryData = Root
        DRAM = Root
        EXEDIR = Root
        FP_Data = Root
        Fz = Root
        FZ_PATH = Root
        FZ_PATH_EXTERNAL = Root
        FZ_PATH_ITEMDEFINITION = Root
        FZ_PATH_RECIPE = Root
        FZ_PRIV = Root
        FzBasePath = Root
        FzMainPath = Root
        FZPATH_DEFAULT = Root
        FzPathData = Root
        FzProject = Root
        Image = Root
        IMAGE_DIR = Root
        ImagePath = Root
        Images = Root
        InstallDir = Root
        InstallPath = Root
        Log = Root
        MacroProgramPath = Root
        MLIB = Root
        ParaData = Root
        Picture = Root
        PP_DIR = Root
        Program = Root
        projopt_ = Root
        R0 = Root
        RAMDISK = Root
        rappath_fztemp = Root
        Remote = Root
        RootDir = Root
        ScalesScene = Root
        SevScene = Root
        STD_PATH = Root
        TempData = Root
        User_DialogFiles = Root
        User_RAMDisk = Root
        UserDialogGallery = Root
        VarFolder = Root
        Work = Root
    End Enum

    ''' <summary>
    ''' There are only two distinct values: ImageLogMaxCount = 0 and ImageLogCount = 1. All the
    ''' other names equal 1.
    ''' </summary>
    Public Enum ImageLogInfoKind As Integer
        ImageLogMaxCount
        ImageLogCount
        Count = ImageLogCount
        LogImages = ImageLogCount
        LogImageNum = ImageLogCount
        LOGGING_FILE = ImageLogCount
        IMGLOGINFO_IMGNUM = ImageLogCount
        LGNUM_LATEST_IMAGE_DATA = ImageLogCount
        EXECUTE_MEASURE_IMAGE = ImageLogCount
        InfoTotalSaveCount = ImageLogCount
        diScopeLogging = ImageLogCount
    End Enum

    ''' <summary>
    ''' Passed to SetTime and GetTime together with a SystemTime block. Now and TK_REALTIME are the
    ''' same value as LocalTime, which is 1.
    ''' </summary>
    Public Enum TimeKind As Integer
        SystemTime
        LocalTime
        Now = LocalTime
        TK_REALTIME = LocalTime
    End Enum

    ''' <summary>
    ''' The four distinct values are 0 to 3. GetOperatingMode returns its native integer directly as
    ''' this enum, so a value outside that range comes back as an enum value with no name instead of
    ''' raising an error.
    ''' </summary>
    Public Enum OperatingMode As Integer
        Standard
        SingleLineFast
        MultiLineRandom
        NonstopOperation
        Alone = Standard
        NoneMode = Standard
        IDMode = Standard
        PRODUCTION = Standard
        RemoteInterface_EDIT = SingleLineFast
        RemoteInterface_VIEW = MultiLineRandom
        ExpertMode = MultiLineRandom
        NoneStop_LOCK = NonstopOperation
        OffLineEdit = NonstopOperation
        TestAcquisition = NonstopOperation
        DualMode = NonstopOperation
        EDIT = NonstopOperation
        Maintenance = NonstopOperation
        User = NonstopOperation
        PowerOn = NonstopOperation
        MODE_MANUAL = NonstopOperation
        Operating = NonstopOperation
        FZ_ONLINE = NonstopOperation
        STANDALONE = NonstopOperation
        OptionCheck = NonstopOperation
        Remote = NonstopOperation
    End Enum

    ''' <summary>
    ''' Eight 16-bit fields in the same order as the Win32 SYSTEMTIME structure. A Structure has
    ''' sequential layout by default, so passing it ByRef to SetTime or GetTime hands over one
    ''' 16-byte block.
    ''' </summary>
    Public Structure SystemTime
        Public Year As Short
        Public Month As Short
        Public DayOfWeek As Short
        Public Day As Short
        Public Hour As Short
        Public Minute As Short
        Public Second As Short
        Public Miliseconds As Short
    End Structure

    ''' <summary>
    ''' StandardTotal to ProcUnitAvailable are 0 to 7, followed by AppMemory 8 and DataMemory 9.
    ''' PhysicalTotal_MB to VirtualAvailable_MB are 10000 to 10005. The index groups start at 10010
    ''' and 10020, each with a consumption entry four above its start (10014 and 10024), and
    ''' UwfOverlay uses 10100 and 10101. The Get* names are aliases for earlier values.
    ''' </summary>
    Public Enum MemoryInfoKind As Integer
        StandardTotal
        StandardAvailable
        ExtendedTotal
        ExtendedAvailable
        VirrualTotal
        VirrualAvailable
        ProcUnitTotal
        ProcUnitAvailable
        PhysicalTotal_MB = 10000
        PhysicalAvailable_MB
        PageFileTotal_MB
        PageFileAvailable_MB
        VirtualTotal_MB
        VirtualAvailable_MB
        UnitDataIndexTotal = 10010
        UnitDataIndexConsumption
        UnitDataIndexAvailable
        UnitDataConsumption_MB = 10014
        ImageDataIndexTotal = 10020
        ImageDataIndexConsumption
        ImageDataIndexAvailable
        ImageDataConsumption_MB = 10024
        UwfOverlayTotal_MB = 10100
        UwfOverlayAvailable_MB
        AppMemory = 8
        DataMemory = 9
        GetVirtualMemorySize = VirtualTotal_MB
        GetFreeVirtualMemory = VirtualAvailable_MB
        GetUsedUnitData = UnitDataConsumption_MB
        GetUsedImageData = ImageDataConsumption_MB
    End Enum

    ''' <summary>
    ''' ItemKind to MeasureDataCount run from 0 to 10. Disabled is set to 20 and RanoCameraInstall
    ''' to 11. The other names reuse 0, 6 or 20.
    ''' </summary>
    Public Enum UnitInfoKind As Integer
        ItemKind
        SetupDataSize
        MeasureDataSize
        ControlDataSize
        FigureDataCount
        ModelDataCount
        ImageDataCount
        InnerUnitCount
        CameraSetting
        UnitParallelize
        MeasureDataCount
        Disabled = 20
        RanoCameraInstall = 11
        UnitCount = ItemKind
        UnitType = ItemKind
        FZ_REF_INFO_KIND1 = ImageDataCount
        KIND_1_ENABLED = Disabled
        Is_ItemChecked = Disabled
    End Enum

    Public Const SIGNAL_ON As Integer = 1
    Public Const SIGNAL_OFF As Integer = 0

    Public Const ITEM_MEASURE As Integer = 0
    Public Const ITEM_IMAGEINPUT As Integer = 1
    Public Const ITEM_IMAGEPROCESS As Integer = 2
    Public Const ITEM_SUPPORT As Integer = 3
    Public Const ITEM_BRANCH As Integer = 4
    Public Const ITEM_OUTPUT As Integer = 5
    Public Const ITEM_DISPLAY As Integer = 6

#Region "Common Functions"

#Region "Timer Functions"

    Private Declare Unicode Sub _StartTimer Lib "FZ-VBSupport.dll" Alias "StartTimer" (ByRef start As Double)
    ''' <summary>
    ''' StartTimer returns an opaque Double start value, and GetTimer(start) returns the native
    ''' result for the time elapsed since then. The unit is decided by the native side, and values
    ''' from these two calls are only meaningful when used together.
    ''' </summary>
    Public Shared Function StartTimer() As Double
        Dim start As Double
        Call _StartTimer(start)
        Return start
    End Function

    Private Declare Unicode Sub _GetTimer Lib "FZ-VBSupport.dll" Alias "GetTimer" (ByVal start As Double, ByRef time As Double)
    Public Shared Function GetTimer(ByVal start As Double) As Double
        Dim time As Double
        Call _GetTimer(start, time)
        Return time
    End Function

#End Region


#Region "I/O Functions"
    Public Declare Unicode Function pioPutCtrl Lib "ParallelAPI.dll" Alias "pioPutCtrl" (ByVal kind As Integer, ByVal data As Integer) As Integer
    Public Declare Unicode Function pioPutAll Lib "ParallelAPI.dll" Alias "pioPutAll" (ByVal data As Integer) As Integer
#End Region


#Region "Execute"
    Public Declare Unicode Function Execute Lib "FZ-VBSupport.dll" Alias "Execute" (ByVal exeName As String, ByVal argument As String) As Integer
    Public Declare Unicode Function Execute2 Lib "FZ-VBSupport.dll" Alias "Execute2" (ByVal exeName As String, ByVal argument As String) As Integer
#End Region

#Region "Path Functions"
    Private Declare Unicode Function _GetCoreRAPath Lib "FZ-SharedData.dll" Alias "GetCoreRAPath" () As IntPtr
    ''' <summary>
    ''' Converts the returned UTF-16 pointer to a string, which gives Nothing when the pointer is
    ''' Zero. AccessControl adds a file name directly to the end of this string.
    ''' </summary>
    Public Shared Function GetCoreRAPath() As String
        Return System.Runtime.InteropServices.Marshal.PtrToStringUni(_GetCoreRAPath)
    End Function
    Private Declare Unicode Function GetFzPath Lib "FZ-VBSupport.dll" Alias "GetFzPath" (ByVal kind As FzPathKind, ByVal pathName As System.Text.StringBuilder) As Integer
    ''' <summary>
    ''' Uses a 1024-character buffer. The native return code is thrown away, so the result is
    ''' whatever the buffer holds afterwards, and is empty if nothing was written to it.
    ''' </summary>
    Public Shared Function GetFzPath(ByVal kind As FzPathKind) As String
        Dim pathName As New System.Text.StringBuilder(1024)
        Call GetFzPath(kind, pathName)
        Return pathName.ToString
    End Function
#End Region

#Region "System Functions"
    Public Declare Unicode Function GetOperatingMode Lib "FZ-VBSupport.dll" Alias "GetOperatingMode2" () As OperatingMode
#End Region

#Region "Platform Functions"
    Public Declare Unicode Function SetSystemData Lib "FZ-VBSupport.dll" Alias "SetSystemData2" (ByVal dataIdent0 As String, ByVal dataIdent1 As String, ByVal data As String) As Integer
    Private Declare Unicode Function GetSystemData Lib "FZ-VBSupport.dll" Alias "GetSystemData" (ByVal dataIdent0 As String, ByVal dataIdent1 As String, ByVal data As System.Text.StringBuilder) As Integer
    Private Declare Unicode Function _GetSystemData2_0 Lib "FZ-VBSupport.dll" Alias "_GetSystemData2_0" (ByVal dataIdent0 As String, ByVal dataIdent1 As String, ByRef commData As IntPtr) As Integer
    Private Declare Unicode Function _GetSystemData2_1 Lib "FZ-VBSupport.dll" Alias "_GetSystemData2_1" (ByVal commData As IntPtr) As Integer
    ''' <summary>
    ''' This shows the two-step read used by most wrappers below. The first export returns a status
    ''' and sets commData; on status 0 the UTF-16 text is copied into data, and otherwise data is
    ''' set to "". commData is always passed back to the matching second export, even on failure,
    ''' before the status is returned.
    ''' </summary>
    Public Shared Function GetSystemData(ByVal dataIdent0 As String, ByVal dataIdent1 As String, ByRef data As String) As Integer
        Dim commData As IntPtr
        Dim res As Integer = _GetSystemData2_0(dataIdent0, dataIdent1, commData)
        If res = 0 Then
            data = System.Runtime.InteropServices.Marshal.PtrToStringUni(commData)
        Else
            data = ""
        End If
        Call _GetSystemData2_1(commData)
        Return res
    End Function
    Public Declare Unicode Function AddSystemData Lib "FZ-VBSupport.dll" Alias "AddSystemData2" (ByVal dataIdent0 As String, ByVal dataIdent1 As String, ByVal data As String) As Integer
#End Region

#Region "Global Data Functions"
    Public Declare Unicode Function SetGlobalData Lib "FZ-VBSupport.dll" Alias "SetGlobalData" (ByVal dataIdent As String, ByVal data As String) As Integer
    Private Declare Unicode Function GetGlobalData Lib "FZ-VBSupport.dll" Alias "GetGlobalData" (ByVal dataIdent As String, ByVal data As System.Text.StringBuilder) As Integer
    ''' <summary>
    ''' Uses a 1024-character buffer. data is set from the buffer even when res is nonzero, so
    ''' callers need to check res before they trust data.
    ''' </summary>
    Public Shared Function GetGlobalData(ByVal dataIdent As String, ByRef data As String) As Integer
        Dim buffer As New System.Text.StringBuilder(1024)
        Dim res As Integer = GetGlobalData(dataIdent, buffer)
        data = buffer.ToString
        Return res
    End Function
    Public Declare Unicode Function AddGlobalData Lib "FZ-VBSupport.dll" Alias "AddGlobalData" (ByVal dataIdent As String, ByVal data As String) As Integer
#End Region

#Region "Profile Data Functions"
    Public Declare Unicode Function SetProfileData Lib "FZ-VBSupport.dll" Alias "SetProfileData0" (ByVal fileName As String, ByVal section As String, ByVal key As String, ByVal data As String) As Integer
    ''' <summary>
    ''' Passes an empty file name on to the four-argument declare of the same name.
    ''' </summary>
    Public Shared Function SetProfileData(ByVal section As String, ByVal key As String, ByVal data As String) As Integer
        Dim fileName As String = ""
        Return SetProfileData(fileName, section, key, data)
    End Function
    Private Declare Unicode Function GetProfileData0 Lib "FZ-VBSupport.dll" Alias "GetProfileData0" (ByVal fileName As String, ByVal section As String) As Integer
    Private Declare Unicode Function GetProfileData1 Lib "FZ-VBSupport.dll" Alias "GetProfileData1" (ByRef keyAddress As IntPtr, ByRef dataAddress As IntPtr) As Integer
    ''' <summary>
    ''' keyList and dataList must not be Nothing, because both are cleared first. GetProfileData0
    ''' gives the number of entries in the section, and GetProfileData1 is then called that many
    ''' times, each call returning the next key and value pointer. A count of 0 or less leaves both
    ''' lists empty. The function always returns 0, and errors from the native calls are not passed
    ''' on.
    ''' </summary>
    Public Shared Function GetProfileData(ByVal fileName As String, ByVal section As String, ByRef keyList As System.Collections.ArrayList, ByRef dataList As System.Collections.ArrayList, ByRef count As Integer) As Integer
        keyList.Clear()
        dataList.Clear()
        'セクションのデータ件数を取得する
        count = GetProfileData0(fileName, section)
        Dim dataAddress As IntPtr
        Dim keyAddress As IntPtr
        'セクション内の全てのキー名, データを取得する
        For i As Integer = 0 To count - 1
            'キー名取得
            Call GetProfileData1(keyAddress, dataAddress)
            keyList.Add(System.Runtime.InteropServices.Marshal.PtrToStringUni(keyAddress))
            dataList.Add(System.Runtime.InteropServices.Marshal.PtrToStringUni(dataAddress))
        Next
        Return 0
    End Function
    Public Shared Function GetProfileData(ByVal section As String, ByRef keyList As System.Collections.ArrayList, ByRef dataList As System.Collections.ArrayList, ByRef count As Integer) As Integer
        Dim fileName As String = ""
        Return GetProfileData(fileName, section, keyList, dataList, count)
    End Function
    Public Declare Unicode Function DeleteProfileData Lib "FZ-VBSupport.dll" Alias "DeleteProfileData0" (ByVal fileName As String, ByVal section As String, ByVal key As String) As Integer
    ''' <summary>
    ''' The two-argument overloads differ only in the type of their second argument. A String key
    ''' calls DeleteProfileData0, which deletes one key, and an Integer calls DeleteProfileData1
    ''' with deleteSectionHeader. Both pass an empty file name.
    ''' </summary>
    Public Shared Function DeleteProfileData(ByVal section As String, ByVal key As String) As Integer
        Dim fileName As String = ""
        Return DeleteProfileData(fileName, section, key)
    End Function
    Public Declare Unicode Function DeleteProfileData Lib "FZ-VBSupport.dll" Alias "DeleteProfileData1" (ByVal fileName As String, ByVal section As String, ByVal deleteSectionHeader As Integer) As Integer
    Public Shared Function DeleteProfileData(ByVal section As String, ByVal deleteSectionHeader As Integer) As Integer
        Dim fileName As String = ""
        Return DeleteProfileData(fileName, section, deleteSectionHeader)
    End Function
#End Region

#Region "Scene Data Functions"
    Public Declare Unicode Function SetSceneGroupData Lib "FZ-VBSupport.dll" Alias "SetSceneGroupData" (ByVal sceneGroupNo As Integer, ByVal dataIdent As String, ByVal data As String) As Integer
    Private Declare Unicode Function _GetSceneGroupData0 Lib "FZ-VBSupport.dll" Alias "_GetSceneGroupData0" (ByVal sceneGroupNo As Integer, ByVal dataIdent As String, ByRef commData As IntPtr) As Integer
    Private Declare Unicode Function _GetSceneGroupData1 Lib "FZ-VBSupport.dll" Alias "_GetSceneGroupData1" (ByVal commData As IntPtr) As Integer
    ''' <summary>
    ''' Uses the same two-step read as GetSystemData, addressed by scene group number and data
    ''' identifier.
    ''' </summary>
    Public Shared Function GetSceneGroupData(ByVal sceneGroupNo As Integer, ByVal dataIdent As String, ByRef data As String) As Integer
        Dim commData As IntPtr
        Dim res As Integer = _GetSceneGroupData0(sceneGroupNo, dataIdent, commData)
        If res = 0 Then
            data = System.Runtime.InteropServices.Marshal.PtrToStringUni(commData)
        Else
            data = ""
        End If
        Call _GetSceneGroupData1(commData)
        Return res
    End Function
    Public Declare Unicode Function SetSceneData Lib "FZ-VBSupport.dll" Alias "SetSceneData2" (ByVal sceneNo As Integer, ByVal dataIdent As String, ByVal data As String) As Integer
    ''' <summary>
    ''' The overloads without a scene number pass -1 as sceneNo. GetSceneData below then uses the
    ''' same two-step read as GetSystemData.
    ''' </summary>
    Public Shared Function SetSceneData(ByVal dataIdent As String, ByVal data As String) As Integer
        Return SetSceneData(-1, dataIdent, data)
    End Function
    Private Declare Unicode Function _GetSceneData2_0 Lib "FZ-VBSupport.dll" Alias "_GetSceneData2_0" (ByVal sceneNo As Integer, ByVal dataIdent As String, ByRef commData As IntPtr) As Integer
    Private Declare Unicode Function _GetSceneData2_1 Lib "FZ-VBSupport.dll" Alias "_GetSceneData2_1" (ByVal commData As IntPtr) As Integer
    Public Shared Function GetSceneData(ByVal dataIdent As String, ByRef data As String) As Integer
        Return GetSceneData(-1, dataIdent, data)
    End Function
    Public Shared Function GetSceneData(ByVal sceneNo As Integer, ByVal dataIdent As String, ByRef data As String) As Integer
        Dim commData As IntPtr
        Dim res As Integer = _GetSceneData2_0(sceneNo, dataIdent, commData)
        If res = 0 Then
            data = System.Runtime.InteropServices.Marshal.PtrToStringUni(commData)
        Else
            data = ""
        End If
        Call _GetSceneData2_1(commData)
        Return res
    End Function
#End Region

#Region "Item Functions"
    Public Declare Unicode Function GetItemCount Lib "FZ-VBSupport.dll" Alias "GetItemCount" () As Integer
    Public Declare Unicode Function GetItemInfo Lib "FZ-VBSupport.dll" Alias "GetItemInfo" (ByVal itemNo As Integer, ByVal kind As ItemInfoKind) As Integer
    Public Declare Unicode Function GetItemTitle Lib "FZ-VBSupport.dll" Alias "GetItemTitle" (ByVal itemNo As Integer, ByVal itemTitle As System.Text.StringBuilder) As Integer
    Public Declare Unicode Function GetItemIdent Lib "FZ-VBSupport.dll" Alias "GetItemIdent" (ByVal itemNo As Integer, ByVal itemIdent As System.Text.StringBuilder) As Integer
    Private Declare Unicode Function GetItemList0 Lib "FZ-VBSupport.dll" Alias "GetItemList0" (ByVal itemNo As Integer, ByRef totalItemCount As Integer, ByRef itemCount As Integer, ByRef data As IntPtr) As Integer
    Private Declare Unicode Function GetItemList1 Lib "FZ-VBSupport.dll" Alias "GetItemList1" (ByVal itemNo As Integer, ByRef itemCount As Integer, ByVal data As IntPtr) As Integer
    Private Declare Unicode Function GetItemList2 Lib "FZ-VBSupport.dll" Alias "GetItemList2" (ByVal data As IntPtr) As Integer
    ''' <summary>
    ''' Reads items from a native work table in batches. Each record holds a 4-byte kind, then a
    ''' NUL-terminated UTF-16 identifier, then the title. For example, an identifier "ABC" moves ptr
    ''' forward by (3 + 1) * 2 = 8 bytes. Only records whose kind equals itemKind are added, and
    ''' itemTitle and itemIdent stay in step with each other.
    ''' </summary>
    Public Shared Function GetItemList(ByVal itemKind As Integer, ByRef itemTitle As System.Collections.ArrayList, ByRef itemIdent As System.Collections.ArrayList) As Integer
        itemTitle.Clear()
        itemIdent.Clear()
        Dim address As IntPtr 'ワークテーブルのアドレス
        Dim itemCount As Integer '1回のロードで取得したアイテム数
        Dim startItemNo As Integer = 0 '再ロード時の開始位置

        'ワークテーブルのアドレス, アイテム数を取得する
        Dim totalItemCount As Integer 'ロード済件数と読み込まれる件数の合計
        GetItemList0(startItemNo, totalItemCount, itemCount, address)

        Dim kind As Object
        Dim ident As String
        Dim title As String
        Dim n As Integer
        While True
            '現在処理中のアドレス
            Dim ptr As IntPtr = address
            'ワークテーブルからデータ読み込みを行う
            For n = 0 To itemCount - 1
                'アイテム種別
                kind = System.Runtime.InteropServices.Marshal.ReadInt32(ptr)
                ptr = CType(ptr.ToInt32 + 4, IntPtr)

                'アイテム識別子
                ident = System.Runtime.InteropServices.Marshal.PtrToStringUni(ptr)
                ptr = CType(ptr.ToInt32 + (ident.Length + 1) * 2, IntPtr)

                'アイテムタイトル
                title = System.Runtime.InteropServices.Marshal.PtrToStringUni(ptr)
                ptr = CType(ptr.ToInt32 + (title.Length + 1) * 2, IntPtr)

                'アイテム種別が一致する場合に, 情報を配列に格納する
                If kind = itemKind Then
                    itemIdent.Add(ident)
                    itemTitle.Add(title)
                End If
            Next
            'この読み込みで総件数に達した場合は終了
            startItemNo += itemCount
            totalItemCount -= itemCount
            If totalItemCount <= 0 Then Exit While

            '未ロードの場合に再ロードを行う
            GetItemList1(startItemNo, itemCount, address)
        End While
        'オブジェクトを破棄して終了
        GetItemList2(address)
        Return 0
    End Function

#End Region

#Region "Measure Functions"
    Public Declare Unicode Function ExecuteMeasureProc Lib "FZ-VBSupport.dll" Alias "MeasureProc" (ByVal unitNo As Integer) As Integer
    Public Declare Unicode Function ExecuteMeasureOut Lib "FZ-VBSupport.dll" Alias "MeasureOut" (ByVal unitNo As Integer) As Integer
#End Region


#Region "Set/Get Unit Data Functions"
    ''' <summary>
    ''' These four overloads are chosen by argument types. An Integer dataNo or a String dataIdent
    ''' selects how the item is addressed, and a Double or String data selects the numeric or text
    ''' export.
    ''' </summary>
    Public Shared Function SetUnitData(ByVal unitNo As Integer, ByVal dataNo As Integer, ByVal data As Double) As Integer
        Return SetUnitDataN(unitNo, dataNo, data)
    End Function
    Private Declare Unicode Function SetUnitDataN Lib "FZ-VBSupport.dll" Alias "SetUnitDataN" (ByVal unitNo As Integer, ByVal dataNo As Integer, ByVal data As Double) As Integer
    Public Shared Function SetUnitData(ByVal unitNo As Integer, ByVal dataIdent As String, ByVal data As Double) As Integer
        Return SetUnitDataN2_2(unitNo, dataIdent, data)
    End Function
    Private Declare Unicode Function SetUnitDataN2_2 Lib "FZ-VBSupport.dll" Alias "SetUnitDataN2_2" (ByVal unitNo As Integer, ByVal dataIdent As String, ByVal data As Double) As Integer
    Public Shared Function SetUnitData(ByVal unitNo As Integer, ByVal dataNo As Integer, ByVal data As String) As Integer
        Return SetUnitDataS(unitNo, dataNo, data)
    End Function
    Private Declare Unicode Function SetUnitDataS Lib "FZ-VBSupport.dll" Alias "SetUnitDataS" (ByVal unitNo As Integer, ByVal dataNo As Integer, ByVal data As String) As Integer
    Public Shared Function SetUnitData(ByVal unitNo As Integer, ByVal dataIdent As String, ByVal data As String) As Integer
        Return SetUnitDataS2_2(unitNo, dataIdent, data)
    End Function
    Private Declare Unicode Function SetUnitDataS2_2 Lib "FZ-VBSupport.dll" Alias "SetUnitDataS2_2" (ByVal unitNo As Integer, ByVal dataIdent As String, ByVal data As String) As Integer

    Private Declare Unicode Function GetUnitDataN Lib "FZ-VBSupport.dll" Alias "GetUnitDataN" (ByVal unitNo As Integer, ByVal dataNo As Integer, ByRef data As Double) As Integer
    Public Shared Function GetUnitData(ByVal unitNo As Integer, ByVal dataNo As Integer, ByRef data As Double) As Integer
        Return GetUnitDataN(unitNo, dataNo, data)
    End Function
    Private Declare Unicode Function GetUnitDataN2_2 Lib "FZ-VBSupport.dll" Alias "GetUnitDataN2_2" (ByVal unitNo As Integer, ByVal dataIdent As String, ByRef data As Double) As Integer
    Public Shared Function GetUnitData(ByVal unitNo As Integer, ByVal dataIdent As String, ByRef data As Double) As Integer
        Return GetUnitDataN2_2(unitNo, dataIdent, data)
    End Function
    Private Declare Unicode Function GetUnitDataS Lib "FZ-VBSupport.dll" Alias "GetUnitDataS" (ByVal unitNo As Integer, ByVal dataNo As Integer, ByVal data As System.Text.StringBuilder) As Integer
    Private Declare Unicode Function _GetUnitDataS_0 Lib "FZ-VBSupport.dll" Alias "_GetUnitDataS_0" (ByVal unitNo As Integer, ByVal dataNo As Integer, ByRef commData As IntPtr) As Integer
    Private Declare Unicode Function _GetUnitDataS_1 Lib "FZ-VBSupport.dll" Alias "_GetUnitDataS_1" (ByVal commData As IntPtr) As Integer
    ''' <summary>
    ''' The String overloads use the two-step read with commData. The Double overloads above pass
    ''' data ByRef directly to a single export.
    ''' </summary>
    Public Shared Function GetUnitData(ByVal unitNo As Integer, ByVal dataNo As Integer, ByRef data As String) As Integer
        Dim commData As IntPtr
        Dim res As Integer = _GetUnitDataS_0(unitNo, dataNo, commData)
        If res = 0 Then
            data = System.Runtime.InteropServices.Marshal.PtrToStringUni(commData)
        Else
            data = ""
        End If
        Call _GetUnitDataS_1(commData)
        Return res
    End Function
    Private Declare Unicode Function GetUnitDataS2 Lib "FZ-VBSupport.dll" Alias "GetUnitDataS2" (ByVal unitNo As Integer, ByVal dataIdent As String, ByVal data As System.Text.StringBuilder) As Integer
    Private Declare Unicode Function _GetUnitDataS2_2_0 Lib "FZ-VBSupport.dll" Alias "_GetUnitDataS2_2_0" (ByVal unitNo As Integer, ByVal dataIdent As String, ByRef commData As IntPtr) As Integer
    Private Declare Unicode Function _GetUnitDataS2_2_1 Lib "FZ-VBSupport.dll" Alias "_GetUnitDataS2_2_1" (ByVal commData As IntPtr) As Integer
    Public Shared Function GetUnitData(ByVal unitNo As Integer, ByVal dataIdent As String, ByRef data As String) As Integer
        Dim commData As IntPtr
        Dim res As Integer = _GetUnitDataS2_2_0(unitNo, dataIdent, commData)
        If res = 0 Then
            data = System.Runtime.InteropServices.Marshal.PtrToStringUni(commData)
        Else
            data = ""
        End If
        Call _GetUnitDataS2_2_1(commData)
        Return res
    End Function
#End Region

#Region "Set/Get Unit Figure Functions"
    Public Declare Unicode Function CopyUnitFigure Lib "FZ-VBSupport.dll" Alias "CopyUnitFigure" (ByVal srcSceneNo As Integer, ByVal srcUnitNo As Integer, ByVal srcFigureNo As Integer, ByVal destUnitNo As Integer, ByVal destFigureNo As Integer) As Integer
    Private Declare Unicode Function SetUnitFigure0 Lib "FZ-VBSupport.dll" Alias "SetUnitFigure0" (ByRef commDataOffset As Integer) As IntPtr
    Private Declare Unicode Function SetUnitFigure1 Lib "FZ-VBSupport.dll" Alias "SetUnitFigure1" (ByVal unitNo As Integer, ByVal figureNo As Integer, ByVal commData As IntPtr, ByVal commDataOffset As Integer) As Integer
    ''' <summary>
    ''' SetUnitFigure0 returns a native buffer and an offset. figure.Length integers are copied into
    ''' the buffer, and the buffer and offset are then handed to SetUnitFigure1. When the buffer is
    ''' Zero, nothing is copied, but SetUnitFigure1 is still called with the Zero pointer.
    ''' </summary>
    Public Shared Function SetUnitFigure(ByVal unitNo As Integer, ByVal figureNo As Integer, ByRef figure As Integer()) As Integer
        Dim commDataOffset As Integer
        Dim commData As IntPtr = SetUnitFigure0(commDataOffset)
        If commData <> System.IntPtr.Zero Then
            Dim figureSize As Integer = figure.Length
            System.Runtime.InteropServices.Marshal.Copy(figure, 0, commData, figureSize)
        End If
        Return SetUnitFigure1(unitNo, figureNo, commData, commDataOffset)
    End Function
    Private Declare Unicode Function GetUnitFigure0 Lib "FZ-VBSupport.dll" Alias "GetUnitFigure0" (ByVal unitNo As Integer, ByVal figureNo As Integer, ByRef type As Integer, ByRef figureSize As Integer, ByRef commData As IntPtr) As Integer
    Private Declare Unicode Function GetUnitFigure1 Lib "FZ-VBSupport.dll" Alias "GetUnitFigure1" (ByVal commData As IntPtr) As Integer
    ''' <summary>
    ''' figureSize is counted in bytes, and the integers start 4 bytes after commData. For example,
    ''' 40 bytes give 10 integers. The division returns a Double that CType rounds halves to even,
    ''' so 42 bytes give 10. When there is no data, figure is left as it was. GetUnitFigure1 always
    ''' receives commData back.
    ''' </summary>
    Public Shared Function GetUnitFigure(ByVal unitNo As Integer, ByVal figureNo As Integer, ByRef type As Integer, ByRef figure As Integer()) As Integer
        Dim commData As System.IntPtr
        Dim figureSize As Integer
        Dim result As Integer = GetUnitFigure0(unitNo, figureNo, type, figureSize, commData)
        If commData <> System.IntPtr.Zero And figureSize > 0 Then
            Dim count As Integer = CType(figureSize / Marshal.SizeOf(GetType(Integer)), Integer)
            ReDim figure(count - 1)
            System.Runtime.InteropServices.Marshal.Copy(CType(commData.ToInt32 + 4, IntPtr), figure, 0, count)
        End If
        Call GetUnitFigure1(commData)
        Return result
    End Function
#End Region

#Region "Unit/Scene/Temp Unit Functions"
    Public Declare Unicode Function CopyUnitModel Lib "FZ-VBSupport.dll" Alias "CopyUnitModel" (ByVal srcSceneNo As Integer, ByVal srcUnitNo As Integer, ByVal srcModelNo As Integer, ByVal destUnitNo As Integer, ByVal destModelNo As Integer) As Integer
    Public Declare Unicode Function SetUnitTitle Lib "FZ-VBSupport.dll" Alias "SetUnitTitle" (ByVal unitNo As Integer, ByVal unitTitle As String) As Integer
    Private Declare Unicode Function GetUnitTitle Lib "FZ-VBSupport.dll" Alias "GetUnitTitle" (ByVal unitNo As Integer, ByVal unitTitle As System.Text.StringBuilder) As Integer
    ''' <summary>
    ''' These overloads read into 1024-character buffers, with or without a scene number. The native
    ''' return code is thrown away.
    ''' </summary>
    Public Shared Function GetUnitTitle(ByVal unitNo As Integer) As String
        Dim unitTitle As New System.Text.StringBuilder(1024)
        Call GetUnitTitle(unitNo, unitTitle)
        Return unitTitle.ToString
    End Function
    Private Declare Unicode Function GetUnitTitle Lib "FZ-VBSupport.dll" Alias "GetUnitTitle2" (ByVal sceneNo As Integer, ByVal unitNo As Integer, ByVal unitTitle As System.Text.StringBuilder) As Integer
    Public Shared Function GetUnitTitle(ByVal sceneNo As Integer, ByVal unitNo As Integer) As String
        Dim unitTitle As New System.Text.StringBuilder(1024)
        Call GetUnitTitle(sceneNo, unitNo, unitTitle)
        Return unitTitle.ToString
    End Function

    Private Declare Unicode Function GetUnitItemIdent Lib "FZ-VBSupport.dll" Alias "GetUnitItemIdent" (ByVal unitNo As Integer, ByVal itemIdent As System.Text.StringBuilder) As Integer
    ''' <summary>
    ''' Uses a 256-character buffer. The sceneNo overload below calls the GetUnitItemIdent2 export
    ''' in the same way.
    ''' </summary>
    Public Shared Function GetUnitItemIdent(ByVal unitNo As Integer) As String
        Dim itemIdent As New System.Text.StringBuilder(256)
        Call GetUnitItemIdent(unitNo, itemIdent)
        Return itemIdent.ToString
    End Function
    Private Declare Unicode Function GetUnitItemIdent Lib "FZ-VBSupport.dll" Alias "GetUnitItemIdent2" (ByVal sceneNo As Integer, ByVal unitNo As Integer, ByVal itemIdent As System.Text.StringBuilder) As Integer
    Public Shared Function GetUnitItemIdent(ByVal sceneNo As Integer, ByVal unitNo As Integer) As String
        Dim itemIdent As New System.Text.StringBuilder(256)
        Call GetUnitItemIdent(sceneNo, unitNo, itemIdent)
        Return itemIdent.ToString
    End Function
    Public Declare Unicode Function GetUnitInfo Lib "FZ-VBSupport.dll" Alias "GetUnitInfo" (ByVal unitNo As Integer, ByVal kind As UnitInfoKind) As Integer
    Public Declare Unicode Function GetUnitInfo Lib "FZ-VBSupport.dll" Alias "GetUnitInfo2" (ByVal sceneNo As Integer, ByVal unitNo As Integer, ByVal kind As UnitInfoKind) As Integer
    Public Declare Unicode Function GetUnitCount Lib "FZ-VBSupport.dll" Alias "GetUnitCount" () As Integer
    Public Declare Unicode Function GetUnitCount Lib "FZ-VBSupport.dll" Alias "GetUnitCount2" (ByVal sceneNo As Integer) As Integer
#End Region

#End Region


#Region "Image Logging Functions"
    Public Declare Unicode Function GetImageFormat Lib "FZ-VBSupport.dll" Alias "GetImageFormat" (ByVal unitNo As Integer, ByVal measureImageNo As Integer) As Integer
    Public Declare Unicode Function GetImageSize Lib "FZ-VBSupport.dll" Alias "GetImageSize2" (ByVal unitNo As Integer, ByVal measureImageNo As Integer, ByRef sizeX As Integer, ByRef sizeY As Integer) As Integer
    Public Declare Unicode Function GetUnitJudge Lib "FZ-VBSupport.dll" Alias "GetUnitJudge" (ByVal unitNo As Integer) As Integer
    Public Declare Unicode Function GetTotalJudge Lib "FZ-VBSupport.dll" Alias "GetTotalJudge" () As Integer
    Public Declare Unicode Function GetMeasureTime Lib "FZ-VBSupport.dll" Alias "GetMeasureTime" () As Integer
    Public Declare Unicode Function GetImageLogInfo Lib "FZ-VBSupport.dll" Alias "GetImageLogInfo" (ByVal kind As ImageLogInfoKind) As Integer
    Public Declare Unicode Function ClearImageLogCount Lib "FZ-VBSupport.dll" Alias "ClearImageLogCount" () As Integer
    Private Declare Unicode Function GetImageLogFile Lib "FZ-VBSupport.dll" Alias "GetImageLogFile" (ByVal fileName As System.Text.StringBuilder, ByVal maxLength As Integer) As Integer
    ''' <summary>
    ''' The buffer holds 256 characters, and the same length is passed to the native call as
    ''' maxLength.
    ''' </summary>
    Public Shared Function GetImageLogFile() As String
        Dim fileName As New System.Text.StringBuilder(256)
        Call GetImageLogFile(fileName, 256)
        Return fileName.ToString
    End Function
    Public Declare Unicode Function ImageLogging Lib "FZ-VBSupport.dll" Alias "ImageLogging" (ByVal fileName As String) As Integer
    Public Declare Unicode Function ImageUpdate Lib "FZ-VBSupport.dll" Alias "ImageUpdate" () As Integer
#End Region

#Region "String Resource Functions"
    Private Declare Unicode Function OpenTextDataSub Lib "FZ-VBSupport.dll" Alias "OpenTextData" (ByVal ident As String) As IntPtr
    ''' <summary>
    ''' mode is accepted but not passed on; only ident reaches the native open.
    ''' </summary>
    Public Shared Function OpenTextData(ByVal ident As String, ByVal mode As Integer) As IntPtr
        Return OpenTextDataSub(ident)
    End Function
    Public Declare Unicode Function CloseTextData Lib "FZ-VBSupport.dll" Alias "CloseTextData" (ByVal textHandle As IntPtr) As Integer
    ''' <summary>
    ''' The handle used by the instance text methods. It is IntPtr.Zero whenever no text data is
    ''' open.
    ''' </summary>
    Public textHandle As IntPtr = IntPtr.Zero
    Private Declare Unicode Function GetTextSub Lib "FZ-VBSupport.dll" Alias "GetText" (ByVal textHandle As IntPtr, ByVal textIdent As String) As IntPtr
    Public Shared Function GetText(ByVal textHandle As IntPtr, ByVal textIdent As String) As String
        Return System.Runtime.InteropServices.Marshal.PtrToStringUni(GetTextSub(textHandle, textIdent))
    End Function
    ''' <summary>
    ''' Any handle that is already open is closed and cleared before a new one is opened, so each
    ''' instance holds at most one handle. The function always returns the boxed value 0, whether or
    ''' not the open succeeded.
    ''' </summary>
    Public Function OpenTextData(ByVal ident As String) As Object
        If textHandle <> IntPtr.Zero Then
            CloseTextData(textHandle)
            textHandle = IntPtr.Zero
        End If
        textHandle = OpenTextData(ident, Nothing)
        Return 0
    End Function
    ''' <summary>
    ''' Closes the stored handle and resets it to Zero. The native Integer result goes through an
    ''' IntPtr on its way back to the Integer return value.
    ''' </summary>
    Public Function CloseTextData() As Integer
        Dim res As IntPtr = CloseTextData(textHandle)
        textHandle = IntPtr.Zero
        Return res
    End Function
    Public Function GetText(ByVal textIdent As String) As String
        Return GetText(textHandle, textIdent)
    End Function
#End Region

#Region "I/O Data Functions"
    Public Declare Unicode Function IoInitialize Lib "FZ-VBSupport.dll" Alias "IoInitialize" (ByVal ioIdent As String) As Integer
    Private Declare Unicode Function ReceiveData0 Lib "FZ-VBSupport.dll" Alias "ReceiveData0" (ByVal ioIdent As String, ByRef commData As IntPtr, ByRef inputSize As Integer, <MarshalAs(UnmanagedType.AsAny)> ByVal parameter As Object, ByVal parameterSize As Integer) As Integer
    Private Declare Unicode Function ReceiveData1 Lib "FZ-VBSupport.dll" Alias "ReceiveData1" (ByVal commData As IntPtr) As Integer
    ''' <summary>
    ''' On status 0 with inputSize &gt; 0, inputData is resized to inputSize bytes and filled from
    ''' commData + 4, skipping a 4-byte header. Otherwise inputData is left unchanged. parameter is
    ''' marshalled by its runtime type, and commData is always passed to ReceiveData1.
    ''' </summary>
    Public Shared Function ReceiveData(ByVal ioIdent As String, ByRef inputData As Byte(), ByRef inputSize As Integer, <MarshalAs(UnmanagedType.AsAny)> ByVal parameter As Object, ByVal parameterSize As Integer) As Integer
        Dim commData As IntPtr
        Dim res As Integer
        res = ReceiveData0(ioIdent, commData, inputSize, parameter, parameterSize)
        If res = 0 AndAlso inputSize > 0 Then
            ReDim inputData(inputSize - 1)
            System.Runtime.InteropServices.Marshal.Copy(CType(commData.ToInt32 + 4, IntPtr), inputData, 0, inputSize)
        End If
        Call ReceiveData1(commData)
        Return res
    End Function
    Public Declare Unicode Function SendData Lib "FZ-VBSupport.dll" Alias "SendData" (ByVal ioIdent As String, <MarshalAs(UnmanagedType.AsAny)> ByVal outputData As Object, ByVal outputSize As Integer, <MarshalAs(UnmanagedType.AsAny)> ByVal parameter As Object, ByVal parameterSize As Integer) As Integer
    Public Declare Unicode Function SendString Lib "FZ-VBSupport.dll" Alias "SendString" (ByVal ioIdent As String, ByVal outputString As String) As Integer
    Public Declare Unicode Function PutAll Lib "FZ-VBSupport.dll" Alias "PutAll" (ByVal ioIdent As String, ByVal data As UInt32) As Integer
    Public Declare Unicode Function GetAll Lib "FZ-VBSupport.dll" Alias "GetAll" (ByVal ioIdent As String) As UInt32
    Public Declare Unicode Function PutPort Lib "FZ-VBSupport.dll" Alias "PutPort" (ByVal ioIdent As String, ByVal portNo As Integer, ByVal data As Integer) As Integer
    Public Declare Unicode Function GetPort Lib "FZ-VBSupport.dll" Alias "GetPort" (ByVal ioIdent As String, ByVal portNo As Integer) As Integer
    Public Declare Unicode Function RunOut Lib "FZ-VBSupport.dll" Alias "RunOut" (ByVal ioIdent As String, ByVal state As Integer) As Integer
    Public Declare Unicode Function ErrorOut Lib "FZ-VBSupport.dll" Alias "ErrorOut" (ByVal ioIdent As String, ByVal errorKind As Integer) As Integer
#End Region

#Region "IO Module Functions"
    Private Declare Unicode Function GetIoModuleIdent Lib "FZ-VBSupport.dll" Alias "GetIoModuleIdent" (ByVal ioModuleNo As Integer, ByVal ioModuleIdent As System.Text.StringBuilder) As Integer
    Public Shared Function GetIoModuleIdent(ByVal ioModuleNo As Integer) As String
        Dim ioModuleIdent As New System.Text.StringBuilder(256)
        Call GetIoModuleIdent(ioModuleNo, ioModuleIdent)
        Return ioModuleIdent.ToString
    End Function
#End Region

    Private Declare Unicode Function GetHistgram0 Lib "FZ-VBSupport.dll" Alias "GetHistgram0" (ByVal unitNo As Integer, ByVal imageNo As Integer, ByVal imageChannel As Integer, ByVal startX As Integer, ByVal startY As Integer, ByVal endX As Integer, ByVal endY As Integer, ByRef histgramSize As Integer, ByRef ptrHistgram As IntPtr) As Integer
    Private Declare Unicode Function GetHistgram1 Lib "FZ-VBSupport.dll" Alias "GetHistgram1" (ByVal ptrHistgram As IntPtr) As Integer
    ''' <summary>
    ''' The rectangle's right and bottom edges are turned into inclusive end points, so
    ''' Rectangle(10, 20, 100, 50) sends start (10, 20) and end (109, 69). The copy starts
    ''' imageChannel * histgramSize * 4 bytes into the native buffer; for example, channel 2 with
    ''' 256 bins starts 2048 bytes in.
    ''' </summary>
    Public Shared Function GetHistgram(ByVal unitNo As Integer, ByVal imageNo As Integer, ByVal imageChannel As Integer, ByVal rectangle As Rectangle, ByRef histgram As Integer()) As Integer
        Dim startX As Integer = rectangle.Left
        Dim startY As Integer = rectangle.Top
        Dim endX As Integer = rectangle.Right - 1
        Dim endY As Integer = rectangle.Bottom - 1
        Dim histgramSize As Integer
        Dim ptrHistgram As IntPtr
        Dim result As Integer = GetHistgram0(unitNo, imageNo, imageChannel, startX, startY, endX, endY, histgramSize, ptrHistgram)
        If ptrHistgram <> IntPtr.Zero And histgramSize > 0 Then
            ReDim histgram(histgramSize - 1)
            Dim offset As Integer = imageChannel * histgramSize * System.Runtime.InteropServices.Marshal.SizeOf(GetType(Integer))
            System.Runtime.InteropServices.Marshal.Copy(CType(ptrHistgram.ToInt32 + offset, IntPtr), histgram, 0, histgramSize)
        End If
        Call GetHistgram1(ptrHistgram)
        Return result
    End Function

    Private Declare Unicode Function GetDensityProfile0 Lib "FZ-VBSupport.dll" Alias "GetDensityProfile0" (ByVal unitNo As Integer, ByVal imageNo As Integer, ByVal imageChannel As Integer, ByVal startX As Integer, ByVal startY As Integer, ByVal endX As Integer, ByVal endY As Integer, ByRef profileSize As Integer, ByRef ptrProfile As IntPtr) As Integer
    Private Declare Unicode Function GetDensityProfile1 Lib "FZ-VBSupport.dll" Alias "GetDensityProfile1" (ByVal ptrProfile As IntPtr) As Integer
    ''' <summary>
    ''' Uses the same inclusive end points as GetHistgram. Each profile value is read as one
    ''' unsigned byte and widened to Integer, so every entry lies between 0 and 255. Channel
    ''' selection is left to the native call.
    ''' </summary>
    Public Shared Function GetDensityProfile(ByVal unitNo As Integer, ByVal imageNo As Integer, ByVal imageChannel As Integer, ByVal rectangle As Rectangle, ByRef profile As Integer()) As Integer
        Dim startX As Integer = rectangle.Left
        Dim startY As Integer = rectangle.Top
        Dim endX As Integer = rectangle.Right - 1
        Dim endY As Integer = rectangle.Bottom - 1
        Dim profileSize As Integer
        Dim ptrProfile As IntPtr
        Dim result As Integer = GetDensityProfile0(unitNo, imageNo, imageChannel, startX, startY, endX, endY, profileSize, ptrProfile)
        If ptrProfile <> IntPtr.Zero And profileSize > 0 Then
            ReDim profile(profileSize - 1)
            For i As Integer = 0 To profileSize - 1
                profile(i) = System.Runtime.InteropServices.Marshal.ReadByte(CType(ptrProfile.ToInt32 + i, IntPtr))
            Next
        End If
        Call GetDensityProfile1(ptrProfile)
        Return result
    End Function

#Region "Access Control Function"
    Public Declare Unicode Function UserLogin Lib "FZ-VBSupport.dll" Alias "UserLogin" (ByVal userName As String, ByVal password As String) As Integer
    Public Declare Unicode Function UserLogout Lib "FZ-VBSupport.dll" Alias "UserLogout" () As Integer
    Private Declare Unicode Function GetUserLoginInfo Lib "FZ-VBSupport.dll" Alias "GetUserLoginInfo" (ByVal userName As System.Text.StringBuilder) As Integer
    ''' <summary>
    ''' Uses a 256-character buffer. userName is set even when the result is nonzero.
    ''' </summary>
    Public Shared Function GetUserLoginInfo(ByRef userName As String) As Integer
        Dim temp As New System.Text.StringBuilder(256)
        Dim result As Integer = GetUserLoginInfo(temp)
        userName = temp.ToString
        Return result
    End Function
    Public Declare Unicode Function SetUserAccount Lib "FZ-VBSupport.dll" Alias "SetUserAccount" (ByVal _userName As String, ByVal _password As String, ByVal userName As String, ByVal userGroupNo As Integer, ByVal password As String) As Integer
    Public Declare Unicode Function DeleteUserAccount Lib "FZ-VBSupport.dll" Alias "DeleteUserAccount" (ByVal _userName As String, ByVal _password As String, ByVal userName As String) As Integer
    Private Declare Unicode Function GetUserAccountList0 Lib "FZ-VBSupport.dll" Alias "GetUserAccountList0" (ByVal _userName As String, ByVal _password As String, ByRef endFlag As Integer, ByRef count As Integer, ByRef userAccountList As IntPtr) As Integer
    Private Declare Unicode Function GetUserAccountList1 Lib "FZ-VBSupport.dll" Alias "GetUserAccountList1" (ByVal _userName As String, ByVal _password As String, ByVal startNo As Integer, ByRef endFlag As Integer, ByRef count As Integer, ByVal userAccountList As IntPtr) As Integer
    Private Declare Unicode Function GetUserAccountList2 Lib "FZ-VBSupport.dll" Alias "GetUserAccountList2" (ByVal userAccountList As IntPtr) As Integer
    ''' <summary>
    ''' If the first call fails, the list becomes a zero-length array and its status is returned.
    ''' Names are packed as NUL-terminated UTF-16 strings, so each one moves the address forward by
    ''' (length + 1) * 2 bytes. Worked example: a first batch of 3 names gives an array of 3; a
    ''' continuation returning 2 grows it to 5 and fills slots 3 and 4.
    ''' </summary>
    Public Shared Function GetUserAccountList(ByVal _userName As String, ByVal _password As String, ByRef userAccountList As String()) As Integer
        Dim res As Integer = 0
        Dim workPtr As IntPtr
        Dim count As Integer
        Dim listLength As Object
        Dim nextIndex As Object
        Dim endFlag As Integer
        Dim address As IntPtr

        res = GetUserAccountList0(_userName, _password, endFlag, count, workPtr)
        If res Then
            ReDim userAccountList(-1)
            Return res
        End If

        listLength = count
        nextIndex = 0
        ' listLength is the array length so far and nextIndex is the next write index. nextIndex
        ' is also sent as startNo, so each continuation call resumes after the last name read.
        ReDim userAccountList(listLength - 1)
        address = workPtr
        For i As Integer = 0 To count - 1
            userAccountList(nextIndex) = System.Runtime.InteropServices.Marshal.PtrToStringUni(address)
            address = CType(CType(address, Integer) + (userAccountList(nextIndex).Length + 1) * 2, IntPtr)
            nextIndex += 1
        Next

        ' Continuation calls are made until the native endFlag is nonzero. Each one refills the
        ' same workPtr buffer. If a continuation fails, the names read so far are kept, and that
        ' call's nonzero status is returned.
        While endFlag = 0
            res = GetUserAccountList1(_userName, _password, nextIndex, endFlag, count, workPtr)
            If res Then Exit While
            listLength += count
            ReDim Preserve userAccountList(listLength - 1)
            address = workPtr
            For i As Integer = 0 To count - 1
                userAccountList(nextIndex) = System.Runtime.InteropServices.Marshal.PtrToStringUni(address)
                address = CType(CType(address, Integer) + (userAccountList(nextIndex).Length + 1) * 2, IntPtr)
                nextIndex += 1
            Next
        End While
        ' The buffer is passed back once, after every batch has been read, even when a
        ' continuation call has failed.
        Call GetUserAccountList2(workPtr)
        Return res
    End Function
    Public Declare Unicode Function SetAccessControl Lib "FZ-VBSupport.dll" Alias "SetAccessControl" (ByVal _userName As String, ByVal _password As String, ByVal name As String, ByVal userGroup As Integer) As Integer
    Private Declare Unicode Function GetAccessControlList0 Lib "FZ-VBSupport.dll" Alias "GetAccessControlList0" (ByVal _userName As String, ByVal _password As String, ByRef endFlag As Integer, ByRef count As Integer, ByRef accessControlList As IntPtr) As Integer
    Private Declare Unicode Function GetAccessControlList1 Lib "FZ-VBSupport.dll" Alias "GetAccessControlList1" (ByVal _userName As String, ByVal _password As String, ByVal startNo As Integer, ByRef endFlag As Integer, ByRef count As Integer, ByVal accessControlList As IntPtr) As Integer
    Private Declare Unicode Function GetAccessControlList2 Lib "FZ-VBSupport.dll" Alias "GetAccessControlList2" (ByVal accessControlList As IntPtr) As Integer
    ''' <summary>
    ''' Same batching scheme as GetUserAccountList, with nextIndex passed as the resume position.
    ''' </summary>
    Public Shared Function GetAccessControlList(ByVal _userName As String, ByVal _password As String, ByRef accessControlList As String()) As Integer
        Dim res As Integer = 0
        Dim workPtr As IntPtr
        Dim count As Integer
        Dim listLength As Object
        Dim nextIndex As Object
        Dim endFlag As Integer
        Dim address As IntPtr

        res = GetAccessControlList0(_userName, _password, endFlag, count, workPtr)
        If res Then
            ReDim accessControlList(-1)
            Return res
        End If

        listLength = count
        nextIndex = 0
        ReDim accessControlList(listLength - 1)
        address = workPtr
        For i As Integer = 0 To count - 1
            accessControlList(nextIndex) = System.Runtime.InteropServices.Marshal.PtrToStringUni(address)
            address = CType(CType(address, Integer) + (accessControlList(nextIndex).Length + 1) * 2, IntPtr)
            nextIndex += 1
        Next

        ' A failed continuation ends the loop, keeps the entries read so far and is returned as
        ' the result.
        While endFlag = 0
            res = GetAccessControlList1(_userName, _password, nextIndex, endFlag, count, workPtr)
            If res Then Exit While
            listLength += count
            ReDim Preserve accessControlList(listLength - 1)
            address = workPtr
            For i As Integer = 0 To count - 1
                accessControlList(nextIndex) = System.Runtime.InteropServices.Marshal.PtrToStringUni(address)
                address = CType(CType(address, Integer) + (accessControlList(nextIndex).Length + 1) * 2, IntPtr)
                nextIndex += 1
            Next
        End While
        Call GetAccessControlList2(workPtr)
        Return res
    End Function
    Public Declare Unicode Function CheckAccessControl Lib "FZ-VBSupport.dll" Alias "CheckAccessControl" (ByVal name As String) As Integer
    Private Declare Unicode Function CheckAccessControl_NoOperationLog Lib "FZ-VBSupport.dll" Alias "CheckAccessControl_NoOperationLog" (ByVal name As String) As Integer
    Public Declare Unicode Function SetSecurityParameter Lib "FZ-VBSupport.dll" Alias "SetSecurityParameter" (ByVal _userName As String, ByVal _password As String, ByVal dataIdent As String, ByVal data As String) As Integer
    Private Declare Unicode Function GetSecurityParameter Lib "FZ-VBSupport.dll" Alias "GetSecurityParameter" (ByVal _userName As String, ByVal _password As String, ByVal dataIdent As String, ByVal data As System.Text.StringBuilder) As Integer
    ''' <summary>
    ''' Uses a 1024-character buffer. data is set even when res is nonzero.
    ''' </summary>
    Public Shared Function GetSecurityParameter(ByVal _userName As String, ByVal _password As String, ByVal dataIdent As String, ByRef data As String) As Integer
        Dim buffer As New System.Text.StringBuilder(1024)
        Dim res As Integer = GetSecurityParameter(_userName, _password, dataIdent, buffer)
        data = buffer.ToString
        Return res
    End Function
    Public Declare Unicode Function ClearSecurityData Lib "FZ-VBSupport.dll" Alias "ClearSecurityData" (ByVal _userName As String, ByVal _password As String, ByVal mode As Integer) As Integer
    Public Declare Unicode Function SaveSecurityData Lib "FZ-VBSupport.dll" Alias "SaveSecurityData" (ByVal _userName As String, ByVal _password As String, ByVal fileName As String) As Integer
    Public Declare Unicode Function LoadSecurityData Lib "FZ-VBSupport.dll" Alias "LoadSecurityData" (ByVal _userName As String, ByVal _password As String, ByVal fileName As String) As Integer
#End Region

#Region "Dialog Data Functions"
    Public Declare Unicode Function CreateDialogData Lib "FZ-VBSupport.dll" Alias "CreateDialogData" (ByVal dialogId As String) As Integer
    Public Declare Unicode Function DeleteDialogData Lib "FZ-VBSupport.dll" Alias "DeleteDialogData" (ByVal dialogId As String) As Integer
    Private Declare Unicode Function _SetDialogData Lib "FZ-VBSupport.dll" Alias "SetDialogData" (ByVal dialogId As String, ByVal dataIdent As String, ByVal data As String) As Integer
    ''' <summary>
    ''' data is converted with ToString before it is sent. Any exception, for example when data is
    ''' Nothing, makes the function return -1.
    ''' </summary>
    Public Shared Function SetDialogData(ByVal dialogId As String, ByVal dataIdent As String, ByVal data As Object) As Integer
        Try
            Return _SetDialogData(dialogId, dataIdent, data.ToString)
        Catch
            Return -1
        End Try
    End Function
    Private Declare Unicode Function _GetDialogData_0 Lib "FZ-VBSupport.dll" Alias "_GetDialogData_0" (ByVal dialogId As String, ByVal dataIdent As String, ByRef commData As IntPtr) As Integer
    Private Declare Unicode Function _GetDialogData_1 Lib "FZ-VBSupport.dll" Alias "_GetDialogData_1" (ByVal commData As IntPtr) As Integer
    ''' <summary>
    ''' After the call, data holds either a String, on success, or the Integer 0, so callers get an
    ''' Object of either type. If the conversion throws, res is set to -1. commData is always passed
    ''' back.
    ''' </summary>
    Public Shared Function GetDialogData(ByVal dialogId As String, ByVal dataIdent As String, ByRef data As Object) As Integer
        Dim commData As IntPtr
        Dim res As Integer = _GetDialogData_0(dialogId, dataIdent, commData)
        Try
            If res = 0 Then
                data = System.Runtime.InteropServices.Marshal.PtrToStringUni(commData)
            Else
                data = 0
            End If
        Catch
            data = 0
            res = -1
        End Try
        Call _GetDialogData_1(commData)
        Return res
    End Function
#End Region


#Region "File Functions"
    Public Declare Unicode Function IsExistDirectory Lib "FZ-VBSupport.dll" Alias "IsExistDirectory" (ByVal directoryName As String) As Integer
    Public Declare Unicode Function IsExistFile Lib "FZ-VBSupport.dll" Alias "IsExistFile" (ByVal fileName As String) As Integer
    Private Declare Unicode Function GetFileList0 Lib "FZ-VBSupport.dll" Alias "GetFileList0" (ByVal fileName As String, ByVal mode As Integer, ByRef hFind As IntPtr, ByRef endFlag As Integer, ByRef fileCount As Integer, ByRef fileList As IntPtr) As Integer
    Private Declare Unicode Function GetFileList1 Lib "FZ-VBSupport.dll" Alias "GetFileList1" (ByVal hFind As IntPtr, ByVal mode As Integer, ByRef endFlag As Integer, ByRef fileCount As Integer, ByVal fileList As IntPtr) As Integer
    Private Declare Unicode Function GetFileList2 Lib "FZ-VBSupport.dll" Alias "GetFileList2" (ByVal fileList As IntPtr) As Integer
    ''' <summary>
    ''' Continuation calls resume from the native search handle hFind, not from an index. The
    ''' function returns 0 once the first call has succeeded, whatever the continuation calls
    ''' return. If the first call fails, fileList is a zero-length array and its status is returned.
    ''' </summary>
    Public Shared Function GetFileList(ByVal fileName As String, ByVal mode As Integer, ByRef fileList As String()) As Integer
        Dim res As Integer = 0
        Dim workPtr As IntPtr
        Dim hFind As IntPtr
        Dim count As Integer
        Dim listLength As Object
        Dim nextIndex As Object
        Dim endFlag As Integer
        Dim address As IntPtr

        res = GetFileList0(fileName, mode, hFind, endFlag, count, workPtr)
        If res Then
            ReDim fileList(-1)
            Return res
        End If

        listLength = count
        nextIndex = 0
        ReDim fileList(listLength - 1)
        address = workPtr
        For i As Integer = 0 To count - 1
            fileList(nextIndex) = System.Runtime.InteropServices.Marshal.PtrToStringUni(address)
            address = CType(CType(address, Integer) + (fileList(nextIndex).Length + 1) * 2, IntPtr)
            nextIndex += 1
        Next

        While endFlag = 0
            res = GetFileList1(hFind, mode, endFlag, count, workPtr)
            If res Then Exit While
            listLength += count
            ReDim Preserve fileList(listLength - 1)
            address = workPtr
            For i As Integer = 0 To count - 1
                fileList(nextIndex) = System.Runtime.InteropServices.Marshal.PtrToStringUni(address)
                address = CType(CType(address, Integer) + (fileList(nextIndex).Length + 1) * 2, IntPtr)
                nextIndex += 1
            Next
        End While
        Call GetFileList2(workPtr)
        Return 0
    End Function
    Private Declare Unicode Function GetDriveList Lib "FZ-VBSupport.dll" Alias "GetDriveList" () As Integer
    ''' <summary>
    ''' Each set bit i of the mask adds the letter 'A' + i. For example, a mask of 5 (binary 101)
    ''' gives "A" and "C". The array is then cut down to the number found, so a mask of 0 leaves a
    ''' zero-length array. The function always returns 0.
    ''' </summary>
    Public Shared Function GetDriveList(ByRef driveList As String()) As Integer
        Dim driveMask As Integer = GetDriveList()
        Dim n As Integer = 0
        ReDim driveList(25)
        For i As Integer = 0 To 26
            If driveMask And (1 << i) Then
                driveList(n) = Convert.ToChar(Convert.ToInt32("A"c) + i)
                n += 1
            End If
        Next
        ReDim Preserve driveList(n - 1)
        Return 0
    End Function
    Public Declare Unicode Function CreateDirectory Lib "FZ-VBSupport.dll" Alias "CreateDirectory2" (ByVal directoryName As String) As Integer
    Public Declare Unicode Function RemoveFile Lib "FZ-VBSupport.dll" Alias "RemoveFile" (ByVal pathName As String) As Integer
    Public Declare Unicode Function RenameFile Lib "FZ-VBSupport.dll" Alias "RenameFile" (ByVal oldFileName As String, ByVal newFileName As String) As Integer
    Public Declare Unicode Function CopyFile Lib "FZ-VBSupport.dll" Alias "CopyFile2" (ByVal srcFileName As String, ByVal destFileName As String) As Integer
    Public Declare Unicode Function GetImageCount Lib "FZ-VBSupport.dll" Alias "GetImageCount" (ByVal fileName As String) As Integer
    Public Declare Unicode Function GetImageCount Lib "FZ-VBSupport.dll" Alias "GetImageCountM" (ByVal preImageNo As Integer) As Integer

    Private Declare Unicode Function GetBitmapImage0 Lib "FZ-VBSupport.dll" Alias "GetBitmapImage0" (ByVal fileName As String, ByVal imageNo As Integer, ByVal sizeX As Integer, ByVal sizeY As Integer, ByRef commData As IntPtr) As Integer
    Private Declare Unicode Function GetBitmapImage1 Lib "FZ-VBSupport.dll" Alias "GetBitmapImage1" (ByVal commData As IntPtr) As Integer
    ''' <summary>
    ''' A nonzero status returns a black 24-bit placeholder of sizeX by sizeY, and in that case
    ''' GetBitmapImage1 is not called. Otherwise the first Int32 gives the byte count, and the image
    ''' bytes that follow are decoded into a Bitmap. If decoding fails, the same black placeholder
    ''' is built instead, and if that also fails the result is Nothing.
    ''' </summary>
    Public Shared Function GetBitmapImage(ByVal fileName As String, ByVal imageNo As Integer, ByVal sizeX As Integer, ByVal sizeY As Integer) As Bitmap
        Dim commData As IntPtr
        Dim res As Integer = GetBitmapImage0(fileName, imageNo, sizeX, sizeY, commData)
        If res Then
            Dim bitmap As New Bitmap(sizeX, sizeY, Imaging.PixelFormat.Format24bppRgb)
            Dim g As Graphics = Graphics.FromImage(bitmap)
            g.FillRectangle(Brushes.Black, 0, 0, sizeX, sizeY)
            g.Dispose()
            Return bitmap
        End If
        Try
            Dim dataSize As Integer
            Dim data As Byte()
            dataSize = System.Runtime.InteropServices.Marshal.ReadInt32(commData)
            ReDim data(dataSize - 1)
            System.Runtime.InteropServices.Marshal.Copy(CType(commData.ToInt32 + 4, IntPtr), data, 0, dataSize)
            ' The stream is not disposed here, because GDI+ needs the source stream to stay open
            ' for as long as the Bitmap built from it exists.
            Dim ms As New System.IO.MemoryStream(data)
            GetBitmapImage = New Bitmap(ms)
        Catch
            Try
                GetBitmapImage = New Bitmap(sizeX, sizeY, Imaging.PixelFormat.Format24bppRgb)
                Dim g As Graphics = Graphics.FromImage(GetBitmapImage)
                g.FillRectangle(Brushes.Black, 0, 0, sizeX, sizeY)
                g.Dispose()
            Catch
                GetBitmapImage = Nothing
            End Try
        End Try
        Call GetBitmapImage1(commData)
    End Function

    Public Declare Unicode Function ConvertImageFile Lib "FZ-VBSupport.dll" Alias "ConvertImageFileF" (ByVal srcFileName As String, ByVal destFileName As String, ByVal imageNo As Integer, ByVal imageFormat As Integer) As Integer
    Public Declare Unicode Function ConvertImageFile Lib "FZ-VBSupport.dll" Alias "ConvertImageFileM" (ByVal preImageNo As Integer, ByVal destFileName As String, ByVal imageNo As Integer, ByVal imageFormat As Integer) As Integer
    Public Declare Unicode Function PutFile Lib "FZ-VBSupport.dll" Alias "PutFile" (ByVal srcFileName As String, ByVal destFileName As String) As Integer
    Public Declare Unicode Function GetFile Lib "FZ-VBSupport.dll" Alias "GetFile" (ByVal srcFileName As String, ByVal destFileName As String) As Integer
    Public Declare Unicode Function FtpPutFile Lib "FZ-VBSupport.dll" Alias "FtpPutFile" (ByVal srcFileName As String, ByVal destPathName As String, ByVal serverIpAddress As String, ByVal userName As String, ByVal password As String, ByVal portNo As Integer, ByVal proxyName As String, ByVal passiveMode As Integer) As Integer

#End Region

#Region "USB Camera Functions"
    Public Declare Unicode Function GetCameraInfo Lib "FZ-VBSupport.dll" Alias "GetCameraInfo2" (ByVal cameraNo As Integer, ByVal kind As Integer, Optional ByVal multiLineNo As Integer = -1) As Integer
    ''' <summary>
    ''' Both overloads call the same export, and the kind can be given as a plain Integer or as a
    ''' CameraInfoKind. multiLineNo is -1 when it is left out.
    ''' </summary>
    Public Declare Unicode Function GetCameraInfo Lib "FZ-VBSupport.dll" Alias "GetCameraInfo2" (ByVal cameraNo As Integer, ByVal kind As CameraInfoKind, Optional ByVal multiLineNo As Integer = -1) As Integer

    Private Declare Unicode Function GetCameraType Lib "FZ-VBSupport.dll" Alias "GetCameraType" (ByVal cameraNo As Integer, ByVal multiLineNo As Integer, ByVal cameraType As System.Text.StringBuilder) As Integer
    Public Shared Function GetCameraType(ByVal cameraNo As Integer, Optional ByVal multiLineNo As Integer = -1) As String
        Dim cameraType As New System.Text.StringBuilder(256)
        Call GetCameraType(cameraNo, multiLineNo, cameraType)
        Return cameraType.ToString()
    End Function

    Private Declare Unicode Function GetCameraList0 Lib "FZ-VBSupport.dll" Alias "GetCameraList0" (ByRef cameraCount As Integer, ByRef commData As IntPtr) As Integer
    Private Declare Unicode Function GetCameraList1 Lib "FZ-VBSupport.dll" Alias "GetCameraList1" (ByVal commData As IntPtr) As Integer
    ''' <summary>
    ''' Skips a 4-byte header. The vendor block starts 128 * 24 = 3072 bytes after the ID block, and
    ''' the model block starts 3072 bytes after the vendor block. Each entry moves all three
    ''' pointers forward by 128 * 4 = 512 bytes. The arrays are only resized when data is present,
    ''' and commData is always passed back.
    ''' </summary>
    Public Shared Function GetCameraList(ByRef cameraCount As Integer, ByRef cameraID As String(), ByRef vendor As String(), ByRef model As String()) As Integer
        Dim commData As IntPtr
        Dim res As Integer = GetCameraList0(cameraCount, commData)
        If commData <> System.IntPtr.Zero And cameraCount > 0 Then
            Const MaxIDSize As Integer = 128
            Const MaxVendorSize As Integer = 128
            Const MaxModelSize As Integer = 128
            Dim idAddress As IntPtr = New IntPtr(commData.ToInt32 + 4)
            Dim vendorAddress As IntPtr = New IntPtr(idAddress.ToInt32 + MaxIDSize * 24)
            Dim modelAddress As IntPtr = New IntPtr(vendorAddress.ToInt32 + MaxVendorSize * 24)
            ReDim cameraID(cameraCount - 1)
            ReDim vendor(cameraCount - 1)
            ReDim model(cameraCount - 1)
            For index As Integer = 0 To cameraCount - 1
                cameraID(index) = System.Runtime.InteropServices.Marshal.PtrToStringUni(idAddress)
                vendor(index) = System.Runtime.InteropServices.Marshal.PtrToStringUni(vendorAddress)
                model(index) = System.Runtime.InteropServices.Marshal.PtrToStringUni(modelAddress)
                idAddress = New IntPtr(idAddress.ToInt32 + MaxIDSize * 4)
                vendorAddress = New IntPtr(vendorAddress.ToInt32 + MaxVendorSize * 4)
                modelAddress = New IntPtr(modelAddress.ToInt32 + MaxModelSize * 4)
            Next
        End If
        Call GetCameraList1(commData)
        Return res
    End Function
#End Region

#Region "Memory Info Functions"
    Public Declare Unicode Function GetMemoryInfo Lib "FZ-VBSupport.dll" Alias "GetMemoryInfo" (ByVal kind As MemoryInfoKind) As Integer
#End Region

#Region "System Info Functions"
    Public Declare Unicode Function GetSystemInfo Lib "FZ-VBSupport.dll" Alias "GetSystemInfo2" (ByVal kind As SystemInfoKind) As Integer
#End Region

#Region "Time Data Functions"

    Public Declare Unicode Function SetTime Lib "FZ-VBSupport.dll" Alias "SetTime" (ByVal kind As TimeKind, ByRef systemTime As SystemTime) As Integer
    Public Declare Unicode Function GetTime Lib "FZ-VBSupport.dll" Alias "GetTime" (ByVal kind As TimeKind, ByRef systemTime As SystemTime) As Integer

#End Region

#Region "Help Functions"
    Public Declare Unicode Function ShowHelp Lib "FZ-VBSupport.dll" Alias "ShowHelp" (ByVal fileName As String) As Integer
    Public Declare Unicode Function ScreenCapture Lib "FZ-VBSupport.dll" Alias "ScreenCapture" (ByVal fileName As String) As Integer
#End Region

#Region "Others"

    ''' <summary>
    ''' This process's core number. SetTopWindowX and OnShowWindow read it each time they run
    ''' instead of storing it.
    ''' </summary>
    Public Declare Unicode Function GetCoreRANo Lib "FZ-SharedData.dll" Alias "GetCoreRANo" () As Integer

    Public Declare Unicode Function RaiseOptionEvent Lib "FZ-VBSupport.dll" Alias "RaiseOptionEvent" (ByVal eventNo As Integer, ByVal parameter As Integer) As Integer

    Private Declare Unicode Function GetLanguageIdent Lib "FZ-SharedData.dll" Alias "GetLanguageIdent" () As IntPtr
    Private Declare Unicode Function _GetLanguageString0 Lib "FZ-VBSupport.dll" Alias "_GetLanguageString0" (ByVal srcString As String, ByRef commData As IntPtr) As Integer
    Private Declare Unicode Function _GetLanguageString1 Lib "FZ-VBSupport.dll" Alias "_GetLanguageString1" (ByVal commData As IntPtr) As Integer
    ''' <summary>
    ''' Uses the same two-step read as GetSystemData, but returns the converted string directly,
    ''' with "" meaning failure.
    ''' </summary>
    Public Shared Function GetLanguageString(ByVal srcString As String) As String
        Dim commData As IntPtr
        Dim destString As String
        Dim res As Integer = _GetLanguageString0(srcString, commData)
        If res = 0 Then
            destString = System.Runtime.InteropServices.Marshal.PtrToStringUni(commData)
        Else
            destString = ""
        End If
        Call _GetLanguageString1(commData)
        Return destString
    End Function

    Private Declare Unicode Function GetAbsolutePath Lib "FZ-VBSupport.dll" Alias "GetAbsolutePath" (ByVal srcPathName As String, ByVal destPathName As System.Text.StringBuilder, ByVal maxLength As Integer) As Integer
    ''' <summary>
    ''' Uses a 1024-character buffer, and the same length is passed as maxLength. The native status
    ''' is thrown away.
    ''' </summary>
    Public Shared Function GetAbsolutePath(ByVal pathName As String) As String
        Dim absolutePathName As New System.Text.StringBuilder(1024)
        Call GetAbsolutePath(pathName, absolutePathName, 1024)
        Return absolutePathName.ToString()
    End Function
#End Region

#End Region
End Class
