' Declares the designer-side half of the main application form, which extends FZ_PanDAForm: the
' menu items, separators, timers and panels it wires up with WithEvents, along with the constants,
' state fields and native imports that the rest of the partial class shares. Menu items and the
' context menu are fields so that Handles clauses elsewhere in the class can bind to them. The
' layout, error-display and window-style constants gathered here are common to those handlers.
' Native calls into user32 and FZ-VBSupport2.dll supply window lookup, messaging, positioning and
' ghosting control that Windows Forms does not expose. Dispose releases the designer container
' before the base form.
Imports System.Runtime.InteropServices
Imports FZ_PanDAForm.SYSTEM_DEFINE
Imports FZ_FormBase.UTILITY
Imports FZ_FormBase.COM_DEFINE.UpdateSource
Imports FZ_PanDAForm.COMMON_DEFINE
Imports Ionic.Zip

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainWindow
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is Friend WithEvents, so any Handles clause on it stays attached when the field
    ''' is reassigned, and code elsewhere in the same assembly can reach it directly.
    ''' </summary>
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AplCloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExToolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripWindow As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeasureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ScnChangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScnMaintenanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlowEditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LayoutChangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MeasDataClrToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoggingImgClrToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CaptureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveLastImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileLoadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InitSystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RebootToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SystemInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDataTransToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuNonstopSyncToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Both timers are Windows Forms timers, so their Tick handlers run on the UI thread and may
    ''' touch these controls without Invoke.
    ''' </summary>
    Friend WithEvents TimerLockApp As System.Windows.Forms.Timer
    Friend WithEvents OperationLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The display and layout panels are typed as their own panel classes rather than Panel, so
    ''' handlers can reach those classes' members without casting.
    ''' </summary>
    Friend WithEvents pnlDisplay As DisplayPanel
    Friend WithEvents pnlLayout As LayoutPanel
    Friend WithEvents TimerCloseApp As System.Windows.Forms.Timer
    Friend WithEvents BeginLayoutManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAddMDIWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLayoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEndLayoutSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuLayoutSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAddMDIWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuMDIWindowListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuLayoutMaximizedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLayoutNoTitleBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLayoutControlBoxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLayoutMenuVisibleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLayoutLockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLayoutDeleteWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLayoutSendToBackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLayoutTransparentColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLayoutCopyMDIWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuUserDialogToolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "定数定義"
    ''' <summary>
    ''' Being a Public Const, the value is copied into any other assembly that uses it at compile
    ''' time, so changing it means rebuilding those callers too.
    ''' </summary>
    Public Const LayoutMax As Integer = 9                       ' レイアウト数（スタート画面用のレイアウトは含まない）
#End Region

#Region "列挙定数定義"
#End Region

#Region "メンバー変数定義"

    'レイアウト制御

    '設定シーングループNoが不正な場合に表示する文字列（ステータスバーの左側に表示する文字列）
    Private InvalidSceneGroupNo_errorDisplayStatus As String

    '画面表示や各種出力データの再生、書き込み等のエラーをユーザに提示する方法(MCAR通信に返す方法)の指示
    Private fileSavePath As String '保存ダイアログで選択したファイルパスを記憶しておく
    ''' <summary>
    ''' Both paths start as Nothing, so code that reads them before any dialog has returned must
    ''' handle the unset case.
    ''' </summary>
    Private fileLoadPath As String '読込ダイアログで選択したファイルパスを記憶しておく

    '各メニュー操作に対するイベント
#End Region

#Region "定数定義"
    ''' <summary>
    ''' If this text is matched as FindWindow's lpWindowName, the window caption must equal it
    ''' exactly, or no handle is found.
    ''' </summary>
    Private Const USABLE_LAYOUT8_WINDOW As String = "UsableLayout8" '汎用Layout8ウィンドウのWindowテキスト
#End Region

#Region "メンバー変数定義"
    ''' <summary>
    ''' The macro reference starts as Nothing and all three flags start False until code elsewhere
    ''' in the class sets them.
    ''' </summary>
    Private layoutMacro As FZ_FormBase.Macro_UI
    Private lock As Boolean
    Private _noTitleBar As Boolean
    Private _disableMacro As Boolean

#End Region

#Region "外部変数定義"
    'アプリケーションリデバッグのため追加　2013/2/15
#End Region

#Region "メンバー変数定義"
    ''' <summary>
    ''' Both start at DateTime.MinValue, so a difference taken before either is assigned spans
    ''' nearly the whole calendar range rather than zero.
    ''' </summary>
    Private preErrorProcRaiseTime As DateTime
    Private raiseTime As DateTime
#End Region

#Region "定数定義"
    ''' <summary>
    ''' The display modes are strings "0" to "3" rather than numbers, so a setting read as text is
    ''' compared directly; a value outside these four matches none of them.
    ''' </summary>
    Private Const Category As String = "ErrorProc"
    Private Const ERROR_HIDE As String = "0"    '表示しない
    Private Const ERROR_DISPLAY As String = "1"   'システムエラー画面表示
    Private Const ERROR_DIALOG As String = "2"    'システムエラーダイアログ表示
    Private Const ERROR_DIALOG_WITH_ERRCLR As String = "3"  'システムエラーダイアログ表示(ErrorClear指定)
#End Region

#Region "メンバー変数定義"
    '全ウィンドウのレイアウトを行うレイアウト設定フォームclass
    Private frmLayoutSetting As LayoutSettingForm

    '[レイアウト設定]メニューから[レイアウト終了]を行ったとき、どのレイアウトに
    '戻ればよいのかを記憶しておくための変数

    'OnLayoutの値をtrueにセットした時点では見かけ上レイアウト設定モードになっていない。
    '表示パネル（BackPanel）がparentになっており、ウィンドウやアイコンは表示パネル上にいる状態。
    'よって、[レイアウト設定]メニューから[レイアウト設定開始]により図面編集が編集が行える状態
    'になると、_layoutmode = true' になる。これにより、[測定開始設定]メニュー（FlowEdit())の操作を無効にできる。

#End Region

#Region "定数定義"
    ''' <summary>
    ''' AddinFile is a bare file name, so it resolves against whatever directory it is combined
    ''' with, or against the current directory if used alone.
    ''' </summary>
    Private Const AddinFile As String = "ToolMenu.ini"
    Private Const KeySimulator As String = "FZ-Simulator"
    Private Const KeyController As String = "FZ-Controller"
#End Region

#Region "メンバー変数定義"
    ''' <summary>
    ''' Point is a structure, so this field is never Nothing and reads as (0,0) until it is first
    ''' set.
    ''' </summary>
    Private m_ContextMousePoint As Point

    ''' <summary>
    ''' Standard Win32 hit-test codes as returned for WM_NCHITTEST: 10 to 17 name the sizing edges
    ''' and corners, while HTBORDER (18) is a border that does not resize.
    ''' </summary>
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12
    Private Const HTTOPLEFT As Integer = 13
    Private Const HTTOPRIGHT As Integer = 14
    Private Const HTBOTTOM As Integer = 15
    Private Const HTBOTTOMLEFT As Integer = 16
    Private Const HTBOTTOMRIGHT As Integer = 17
    Private Const HTBORDER As Integer = 18

    Private bFixedWindow As Boolean

    ''' <summary>
    ''' Bit flags meant to be combined with Or and tested with And; Location, Size, Menu, Maxim,
    ''' ControlBox, Lock and UnvisibleTitle are each a distinct power of two from 1 to 64.
    ''' </summary>
    Private Const LWS_Location As Integer = 1
    Private Const LWS_Size As Integer = 2
    ''' <summary>
    ''' Bounds is Location Or Size (1 + 2), so testing a value that holds only one of them with And
    ''' Bounds gives 1 or 2, not 3.
    ''' </summary>
    Private Const LWS_Bounds As Integer = 3
    Private Const LWS_Menu As Integer = 4
    Private Const LWS_Maxim As Integer = 8
    Private Const LWS_ControlBox As Integer = 16
    Private Const LWS_Lock As Integer = 32
    Private Const LWS_UnvisibleTitle As Integer = 64
    ''' <summary>
    ''' 124 is 4 + 8 + 16 + 32 + 64, every flag except Location and Size; AllSettings at 127 adds
    ''' those two back, so it equals Bounds Or Settings.
    ''' </summary>
    Private Const LWS_Settings As Integer = 124
    Private Const LWS_AllSettings As Integer = 127
#End Region

#Region "Win32 API"

    ''' <summary>
    ''' EntryPoint binds this managed name to the export RaiseOptionEvent; the DLL is loaded on
    ''' first call, so a missing file or export surfaces only then, as DllNotFoundException or
    ''' EntryPointNotFoundException.
    ''' </summary>
    <DllImport("FZ-VBSupport2.dll", EntryPoint:="RaiseOptionEvent", CharSet:=CharSet.Unicode)> _
    Private Shared Function RaiseOptionEvent2(ByVal coreRANo As Integer, ByVal eventNo As Integer, ByVal parameter As Integer) As Integer
    End Function

    ''' <summary>
    ''' DisableProcessWindowsGhosting stops Windows from replacing this process's unresponsive
    ''' windows with a ghost frame, and applies to the whole process for the rest of its run.
    ''' </summary>
    Public Declare Sub DisableProcessWindowsGhosting Lib "user32" ()

    ''' <summary>
    ''' 指定されたクラスのウィンドウのタイトルバーウィンドウの
    ''' ハンドルを返す
    ''' </summary>
    ''' <param name="lpClassName">
    ''' クラス名
    ''' </param>
    ''' <param name="lpWindowName">
    ''' ウィンドウタイトル
    ''' </param>
    ''' <returns>
    ''' ウィンドウハンドル
    ''' </returns>
    <DllImport("user32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    End Function

    ''' <summary>
    ''' 指定されたウィンドウに、指定されたメッセージを送信する
    ''' </summary>
    ''' <param name="hWnd">
    ''' メッセージを送信するウィンドウのハンドル
    ''' </param>
    ''' <param name="wMsg">
    ''' 送信するメッセージ
    ''' </param>
    ''' <param name="wParam">
    ''' メッセージの最初のパラメータ
    ''' </param>
    ''' <param name="lParam">
    ''' メッセージの2番目のパラメータ
    ''' </param>
    ''' <returns>
    ''' メッセージ処理の結果
    ''' </returns>
    <DllImport("user32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' ウィンドウのサイズ、位置、Z オーダーを変更する
    ''' </summary>
    ''' <param name="hWnd">ウィンドウのハンドル。</param>
    ''' <param name="hWndInsertAfter">配置順序のハンドル。</param>
    ''' <param name="X">ウィンドウの左端の x 座標。</param>
    ''' <param name="Y">ウィンドウの上端の y 座標。</param>
    ''' <param name="cx">ウィンドウの幅。</param>
    ''' <param name="cy">ウィンドウの高さ。</param>
    ''' <param name="uFlags">ウィンドウのサイズおよび位置のオプション。</param>
    ''' <returns>この関数が成功すると、0 以外の値が返される。</returns>
    <DllImport("user32.dll", EntryPoint:="SetWindowPos", SetLastError:=True)> _
    Private Shared Function SetWindowPos_XP(ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As UInt32) As Boolean
    End Function

    ''' <summary>
    ''' HWND_TOPMOST is an Integer but SetWindowPos_XP takes IntPtr, so it must be wrapped as New
    ''' IntPtr(HWND_TOPMOST); for example SWP_NOSIZE Or SWP_NOMOVE Or SWP_NOACTIVATE = &amp;H13
    ''' changes only the Z order.
    ''' </summary>
    Public Const HWND_TOPMOST As Integer = -1
    Public Const SWP_NOSIZE As Integer = &H1
    Public Const SWP_NOMOVE As Integer = &H2
    Public Const SWP_NOACTIVATE As Integer = &H10
    ''' <summary>
    ''' SWP_FRAMECHANGED makes Windows recompute the non-client area, which a style change such as
    ''' removing the title bar needs before it appears.
    ''' </summary>
    Public Const SWP_FRAMECHANGED As Integer = &H20
#End Region

#Region "Win32 ConstantValue"
#End Region

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even if disposing the container throws; components
        ' is Nothing when the designer added no non-visual components, and with disposing False it
        ' is left alone.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
