' Declares the fields, constants and lifecycle members of a designer-backed sub-form for display
' item settings, derived from ProcItemForm. The constructor builds the controls with
' InitializeComponent, and Dispose releases the component container before passing the call on to
' the base form. Private constants fix limits such as 100 settings and the digit counts. Private
' fields hold editing state, such as the copy source setting number (-1 until set), the figure
' edit mode and a 65-by-2 text information table. Each control is held in a WithEvents field so
' event handlers can attach to it.
Option Explicit On
Option Strict On

Imports FZ_ComFunction
Imports FZ_ComFunctionXP
Imports FZ_FormBaseXP
Imports ProcItemForm
Imports ProcItemModel
Imports System.ComponentModel
Imports System.Globalization
Imports FZ_CustomControl

''' =========================================================
''' <summary>
''' 表示項目設定サブフォームのクラス
''' </summary>
''' <remarks>
''' </remarks>
''' =========================================================

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    'コンソール表示
    Public Declare Function AllocConsole Lib "kernel32" () As Integer


#Region "定数/変数の宣言"

    ' ヘルプファイル定数
    Private Const HELPFILE As String = "red_display.html"

    ' 表示項目設定の設定数（この設定数は関数帳票の設定数とは関連がない。また処理項目プロパティのデータ格納数と関連がある。）
    Private Const MAXUNIT As Integer = 100

    ' 数字の識別定数(数字の受け渡しの区切り文字)
    Private Const DATABOUNDARY As Integer = 1000

    ''' <summary>
    ''' The integer and decimal parts have separate limits, so a number can have up to 10 digits
    ''' before the point and 4 after it.
    ''' </summary>
    Private Const MAX_INTEGER_DIGIT As Integer = 10
    Private Const MAX_DECIMAL_DIGIT As Integer = 4

    ' 表示項目設定の表示件数
    Private innerUnitNo As Integer = 0

    ' 中間条件設定モード（True:中間条件設定中, False:その他）
    Dim bInit As Boolean = False

    ''' <summary>
    ''' Public and without an initializer, so it stays Nothing until something assigns it.
    ''' </summary>
    Public displayType As String

    ''' <summary>文字列の識別子</summary>
    Private IdentArray(,) As String

    ' <summary>コピー元の表示項目の設定番号</summary>
    Private copyFromUnitNo As Integer = -1
    ''' <summary>
    ''' Stays Nothing until something assigns it, so any reader must allow for the empty case.
    ''' </summary>
    Private storeData As SettingData

    ' <summary>図形編集設定の編集モード</summary>
    Private figsetMode As FigEditMode = FigEditMode.None

    ''' <summary>文字列情報[文字識別子, 基本式]</summary>
    Private stringInfo(64, 1) As String
    ''' <summary>文字列情報が初期化されたかを表すフラグ</summary>
    Private isInitTextData As Boolean

    ''' <summary>
    ''' Each region-figure number is one above its base: 10001 follows 10000, and 100001 follows
    ''' 100000.
    ''' </summary>
    Private Const SUBNO_COMMON As Integer = 10000
    Private Const SUBNO_REGIONFIGURE As Integer = 10001

    Private Const SUBNO_ORIGINAL As Integer = 100000
    Private Const SUBNO_ORIGINAL_REGIONFIGURE As Integer = 100001

    ''' <summary>
    ''' An alias, so it always equals SUBNO_COMMON (10000), and changing that constant changes this
    ''' one too.
    ''' </summary>
    Private Const SUBNO_UNITNO As Integer = SUBNO_COMMON

    Private selectNum As Integer

    ''' <summary>
    ''' These markers are Integers starting at 0, not Booleans, so they can hold values other than
    ''' on and off.
    ''' </summary>
    Private _isUpdate As Integer = 0
    Private _isEdit As Integer = 0
    Private _isEditDetail As Integer = 0
    ''' <summary>
    ''' Has no initializer, so it is Nothing until it is first assigned.
    ''' </summary>
    Private _preIdent As String

#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because it is what assigns the WithEvents control fields
    ''' below.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Runs only on an explicit dispose, not during finalization, and only when a component
        ' container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether disposing is true or false, so ProcItemForm always gets to release its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, Handles clauses can bind to these controls, and assigning a new control to
    ''' a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents lblS03 As FZ_CustomControl.LabelEx
    Friend WithEvents clbJudge As FZ_CustomControl.CalculationBox
    Friend WithEvents lblS02 As FZ_CustomControl.LabelEx
    Friend WithEvents lbJudge As FZ_CustomControl.LimitBox
    Friend WithEvents cmbDate As FZ_CustomControl.ComboBoxEx
    Friend WithEvents btnDetail As FZ_CustomControl.ImageButton
    Friend WithEvents tssText As FZ_CustomControl.TextStyleSet
    Friend WithEvents clbProcItem As FZ_CustomControl.UnitComboBox
    Friend WithEvents cmbInteger As FZ_CustomControl.ComboBoxEx
    Friend WithEvents cmbSmallNumber As FZ_CustomControl.ComboBoxEx
    Friend WithEvents lblS06 As FZ_CustomControl.LabelEx
    Friend WithEvents lblS05 As FZ_CustomControl.LabelEx
    Friend WithEvents chkDispAll As FZ_CustomControl.CheckBoxEx
    Friend WithEvents pnlScale As FZ_CustomControl.GroupPanel
    Friend WithEvents vallength As FZ_CustomControl.ValueSetControl
    Friend WithEvents valInterval As FZ_CustomControl.ValueSetControl
    Friend WithEvents rdoPix As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoCalib As FZ_CustomControl.RadioButtonEx
    Friend WithEvents lblUnit As FZ_CustomControl.LabelEx
    Friend WithEvents lbllength As FZ_CustomControl.LabelEx
    Friend WithEvents lblInterval As FZ_CustomControl.LabelEx
    Friend WithEvents chkScaleFlag As FZ_CustomControl.CheckBoxEx
    Friend WithEvents cmbDisplaySet As FZ_CustomControl.ComboBoxEx
    Friend WithEvents grpCond As FZ_CustomControl.GroupPanel
    Friend WithEvents lblDispCond As FZ_CustomControl.LabelEx
    Friend WithEvents clbJudgeDisp As FZ_CustomControl.CalculationBox
    Friend WithEvents limitJudge As FZ_CustomControl.LimitBox
    Friend WithEvents lblJudgeCond As FZ_CustomControl.LabelEx
    Friend WithEvents lblJudgEequation As FZ_CustomControl.LabelEx
    Friend WithEvents lblMeasVal As FZ_CustomControl.LabelEx
    Friend WithEvents lblMessure As FZ_CustomControl.LabelEx
    Friend WithEvents rdoAlwaysDisp As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoOKDisp As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoNGDisp As FZ_CustomControl.RadioButtonEx
    Friend WithEvents btnDetailF As FZ_CustomControl.ImageButton
    Friend WithEvents chkStringCut As FZ_CustomControl.CheckBoxEx
    Friend WithEvents lmtStringCut As FZ_CustomControl.LimitBox
    Friend WithEvents cmbUnitString As FZ_CustomControl.ComboBoxEx
    Friend WithEvents cmbStrUnit As FZ_CustomControl.UnitComboBox
    Friend WithEvents lblS07 As FZ_CustomControl.LabelEx
    Friend WithEvents lblProcName As FZ_CustomControl.LabelEx
    Friend WithEvents lblSubNo As FZ_CustomControl.LabelEx
    Friend WithEvents valSubNo As FZ_CustomControl.ValueSetControl
    Friend WithEvents cmbUnitGraphic As FZ_CustomControl.ComboBoxEx

End Class
