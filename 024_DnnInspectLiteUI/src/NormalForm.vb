' Declares part of a Windows Forms window built on ProcItemForm, holding the control fields, the
' column indexes for the NG and OK image lists, error judge codes, colors, tab and guidance
' indexes, and the state used while editing images. The constructor builds the form through
' InitializeComponent, and Dispose releases the component container before handing off to the base
' form.
Option Strict On
Option Explicit On

Imports FZ_CustomControl
Imports ProcItemForm
Imports DnnInspectLite_Interface
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These columns are WithEvents, so their events can be wired with Handles clauses elsewhere in
    ''' the class.
    ''' </summary>
    Friend WithEvents ngColNonNgScore As System.Windows.Forms.ColumnHeader
    Friend WithEvents ngColDefs As System.Windows.Forms.ColumnHeader
    Friend WithEvents ngColPredDefs As System.Windows.Forms.ColumnHeader
    Friend WithEvents ngColDefKindMiss As System.Windows.Forms.ColumnHeader
    Friend WithEvents ngColContourDist As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDeleteImages As FZ_CustomControl.ImageButton
    Friend WithEvents ImageFolderBrowser As FZ_CustomControl.FolderBrowser
    Friend WithEvents btnDeleteLogImages As FZ_CustomControl.ImageButton
    Friend WithEvents lblOKCnt As FZ_CustomControl.LabelEx
    Friend WithEvents lblNGCnt As FZ_CustomControl.LabelEx
    Friend WithEvents lblWin As FZ_CustomControl.LabelEx


    ' -----------------------------------------------------------------------------
    '   定数・変数定義
    ' -----------------------------------------------------------------------------
#Region "定数・変数定義"

    'NG画像リストのサブアイテム番号　テキスト
    Public Const NG_LIST_COL_HEAD As Integer = 0
    Public Const NG_LIST_COL_MODE As Integer = 1
    Public Const NG_LIST_COL_FILENAME As Integer = 2
    ''' <summary>
    ''' Subitem indexes are not in declaration order: the score-max column (3) comes before the NG
    ''' score column (4).
    ''' </summary>
    Public Const NG_LIST_COL_NGSCORE As Integer = 4
    Public Const NG_LIST_COL_SCOREMAX As Integer = 3
    Public Const NG_LIST_COL_NONNGSCORE As Integer = 5
    Public Const NG_LIST_COL_ANNOT_DEFKIND As Integer = 6
    Public Const NG_LIST_COL_PRED_DEFKIND As Integer = 7
    Public Const NG_LIST_COL_PRED_DEFKIND_ERR As Integer = 8
    Public Const NG_LIST_COL_CONTOURDIST As Integer = 9

    ''' <summary>
    ''' The OK list shares indexes 0 to 3 with the NG list, but its annotated and predicted kind
    ''' columns are at 4 and 5 rather than 6 and 7, so each list needs its own constants.
    ''' </summary>
    Public Const OK_LIST_COL_HEAD As Integer = 0
    Public Const OK_LIST_COL_MODE As Integer = 1
    Public Const OK_LIST_COL_FILENAME As Integer = 2
    Public Const OK_LIST_COL_SCOREMAX As Integer = 3
    Public Const OK_LIST_COL_ANNOT_DEFKIND As Integer = 4
    Public Const OK_LIST_COL_PRED_DEFKIND As Integer = 5

    ''' <summary>
    ''' The negative values -10 to -12 are distinct codes for image, model and memory errors.
    ''' </summary>
    Public Const JUDGE_IMAGEERROR As Integer = -10
    Public Const JUDGE_MODELERROR As Integer = -11
    Public Const JUDGE_MEMORYERROR As Integer = -12

    'ガイダンス用定数
    Dim IMAGELIST_NORMAL_COLOR As Color = Color.White
    Dim IMAGELIST_SELECTED_COLOR As Color = Color.LightBlue
    Dim IMAGELIST_DEFECTLESS_NG_COLOR As Color = Color.Yellow
    Dim IMAGELIST_EDGE_NG_COLOR As Color = Color.LightYellow

    ''' <summary>
    ''' Tab indexes 0 to 3 line up with the guidance indexes below; tab 4 has no guidance
    ''' counterpart.
    ''' </summary>
    Dim TAB_FIGURESET As Integer = 0
    Dim TAB_LGGING_IMAGES As Integer = 1
    Dim TAB_ANNOTATION As Integer = 2
    Dim TAB_LEARNING As Integer = 3
    Dim TAB_OUTPARAMS As Integer = 4

    Dim GUIDANCE_FIGURESET As Integer = 0
    Dim GUIDANCE_LGGING_IMAGES As Integer = 1
    Dim GUIDANCE_ANNOTATION As Integer = 2
    Dim GUIDANCE_LEARNING As Integer = 3

    Dim DATA_CNT_MAX As Integer = 300

    '画像編集用
    Dim MouseEventType As Integer = -1
    Dim MouseEventDrug As Boolean = False
    Dim lastSelectedImageN As Integer = -1
    Dim lastSelectedLabel As Integer = -1
    Dim lastEdittedLabel As Integer = -1
    Dim lastEdittedImageN As Integer = -1

    'NG検出モードが変化した場合に、その欠点種別に自動的に登録するのをやめるフラグ
    Dim DisableSetDefect As Boolean = False

    '追加学習を行った状態となっているフラグ
    Dim additionalLearningMode As Boolean = False

    Dim figsetMode As FigEditMode = FigEditMode.fig_hidden

    '--------------学習中のフラグ変数--------------
    '学習プロセスが終了済かを判断するフラグ
    Dim learningFinishedFLg As Boolean = False

    'タイマー
    Public timer() As Long = New Long(3) {}

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, and only if a container was
        ' created; the base Dispose runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
