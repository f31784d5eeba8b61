' Holds the designer-side half of a partial form derived from FZ_PanDAForm. It declares the
' controls as WithEvents fields, so handlers elsewhere in the class can bind to them with Handles
' clauses. It also declares three public events for callers to subscribe to, key-code and
' keyword-pattern constants, per-instance state, and two native entry points. Disposal releases
' the designer's component container before passing control to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FunctionInputForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnInsert As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOk As FZ_CustomControl.ImageButton
    Friend WithEvents txtMacro As RichTextEditor
    Friend WithEvents grpReference As FZ_CustomControl.GroupPanel
    Friend WithEvents grpArgment As FZ_CustomControl.GroupPanel
    Friend WithEvents ItemTree1 As System.Windows.Forms.TreeView
    Friend WithEvents btnLineDelete As FZ_CustomControl.ImageButton
    Friend WithEvents btnShowKeyBord As FZ_CustomControl.ImageButton
    Friend WithEvents btnEnter As FZ_CustomControl.ImageButton
    Friend WithEvents btnBackSpace As FZ_CustomControl.ImageButton
    Friend WithEvents btnDelete As FZ_CustomControl.ImageButton
    Friend WithEvents btnSpace As FZ_CustomControl.ImageButton
    Friend WithEvents lblDetail As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As FZ_CustomControl.ImageButton
    Friend WithEvents Recovery As System.Windows.Forms.Button
    Friend WithEvents AddRefValueBtn As FZ_CustomControl.ImageButton
    Friend WithEvents DelRefValueBtn As FZ_CustomControl.ImageButton
    Friend WithEvents EditRefValueBtn As FZ_CustomControl.ImageButton
    Friend WithEvents grpRefValue As FZ_CustomControl.GroupPanel
    Friend WithEvents RefValueListView As System.Windows.Forms.ListView
    Friend WithEvents btnRead As FZ_CustomControl.ImageButton
    Friend WithEvents btnRightLeft As FZ_CustomControl.ImageButton
    Friend WithEvents SurplusCharacterlbl As FZ_CustomControl.LabelEx
    Friend WithEvents SurplusCharacterNum As FZ_CustomControl.LabelEx
    Friend WithEvents btnParaLoad As FZ_CustomControl.ImageButton
    Friend WithEvents btnParaSave As FZ_CustomControl.ImageButton
    Friend WithEvents lblGuide As System.Windows.Forms.Label
    Friend WithEvents btnDisp As FZ_CustomControl.ImageButton
    Friend WithEvents grpFuncList As FZ_CustomControl.GroupPanel
    Friend WithEvents btnClear As FZ_CustomControl.ImageButton
    Friend WithEvents tcSupport As System.Windows.Forms.TabControl
    Friend WithEvents tbpFunc As System.Windows.Forms.TabPage
    Friend WithEvents tbpRefValue As System.Windows.Forms.TabPage
    Friend WithEvents tbpLabel As System.Windows.Forms.TabPage
    Friend WithEvents tscBtns As FZ_CustomControl.TabSwitchButtons

    Friend WithEvents lstLabel As System.Windows.Forms.ListView
    Friend WithEvents btnEditLabel As FZ_CustomControl.ImageButton
    Friend WithEvents btnSetEditableState As FZ_CustomControl.ImageButton

    ''' <summary>
    ''' In Visual Basic, RaiseEvent does nothing when no handler is subscribed, so raising these
    ''' before a caller attaches is harmless.
    ''' </summary>
    Public Event MacroCodeValidate As MacroCodeValidateEventHandler
    Public Event SceneMacroCodeValidate As SceneMacroCodeValidateEventHandler
    Public Event RestoreTemplateSceneMacro As RestoreTemplateSceneMacroEventHandler

    ''' <summary>
    ''' These values equal the standard Windows virtual-key codes for Enter, Backspace, Delete and
    ''' Space, and they fit the Byte bVk parameter of keybd_event.
    ''' </summary>
    Private Const VK_ENTER As Integer = 13
    Private Const VK_BS As Integer = 8
    Private Const VK_DEL As Integer = 46
    Private Const VK_SPACE As Integer = 32
    ''' <summary>
    ''' Reference value kinds are string codes rather than an enum, so any comparison with them is a
    ''' string comparison against these exact values.
    ''' </summary>
    Private Const RefValueTypeUnit As String = "0"
    Private Const RefValueTypeSystem As String = "1"
    Private Const RefValueTypeGlobal As String = "2"
    ''' <summary>
    ''' Placed around a keyword, these give a whole-word match. \b needs a word boundary before it,
    ''' and the lookahead needs whitespace, an operator, a parenthesis, =, a comma or the end of the
    ''' text after it, without consuming that character. For example, ABS matches in ABS(X) but not
    ''' in ABSX.
    ''' </summary>
    Private Const REGEX_MATCH_KEYWORD_BEFORE As String = "\b"
    Private Const REGEX_MATCH_KEYWORD_AFTER As String = "(?=\s|\+|-|\*|/|\^|<|>|\(|\)|=|,|$)"

    Private _functions As FunctionInfo()
    Private _unitItems As UIInfo()
    Private _macroIdent As String
    Private _backupValiables As List(Of IValueInfo)
    Private _msgConst As String
    Private _msgVariable As String
    Private _msgIndex As String
    Private _oskProcess As Process
    Private _unitData As ReferenceDataInfo()
    Private _sysData As ReferenceDataInfo()
    Private refValueStr As String()
    Private labelListData As Dictionary(Of String, String)

    ''' <summary>
    ''' Declare statements bind when first called, so a missing library or export raises an
    ''' exception at that call, not when the form loads.
    ''' </summary>
    Public Declare Function SipShowIM Lib "coredll" (ByVal flags As Integer) As Integer

    Public Declare Sub keybd_event Lib "Win32API.dll" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As Integer)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on the explicit Dispose path, because when disposing is
        ' False the call comes from finalization and those objects may already be finalized. The
        ' base call runs in both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
