' Declares part of NormalForm, a ProcItemForm subclass: column indexes, error codes, colours, tab
' and guidance indexes, state fields, the constructor, Dispose and the WithEvents control fields
' that Handles clauses can attach to. Option Strict here rejects implicit narrowing conversions
' throughout the file.
Option Explicit On
Option Strict On

Imports FZ_CustomControl
Imports ProcItemForm

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    ''' <summary>
    ''' Zero-based indexes into a ListView row's subitems, eight in all (0 through 7), one per
    ''' column header field declared below; code reading a row should use these rather than literal
    ''' numbers.
    ''' </summary>
    Public Const NG_LIST_COL_HEAD As Integer = 0
    Public Const NG_LIST_COL_MODE As Integer = 1
    Public Const NG_LIST_COL_FILENAME As Integer = 2
    Public Const NG_LIST_COL_GT_DEFKIND As Integer = 3
    Public Const NG_LIST_COL_PRED_DEFKIND As Integer = 4
    Public Const NG_LIST_COL_PRED_DEFKIND_ERR As Integer = 5
    Public Const NG_LIST_COL_GT_DEFKIND_CONF As Integer = 6
    Public Const NG_LIST_COL_PRED_DEFKIND_CONF As Integer = 7

    ''' <summary>
    ''' Three distinct negative judge codes, one each for an image, model or memory error.
    ''' </summary>
    Public Const JUDGE_IMAGEERROR As Integer = -10
    Public Const JUDGE_MODELERROR As Integer = -11
    Public Const JUDGE_MEMORYERROR As Integer = -12

    ''' <summary>
    ''' Row background colours for the image list: plain, selected, and two separate shades for two
    ''' kinds of NG rows.
    ''' </summary>
    Private IMAGELIST_NORMAL_COLOR As Color = color.White
    Private IMAGELIST_SELECTED_COLOR As Color = Color.LightBlue
    Private IMAGELIST_DEFECTLESS_NG_COLOR As Color = Color.Yellow
    Private IMAGELIST_EDGE_NG_COLOR As Color = Color.LightYellow

    ''' <summary>
    ''' Tab indexes 0 to 3; the guidance indexes below use the same four values in the same order.
    ''' </summary>
    Private TAB_FIGURESET As Integer = 0
    Private TAB_LGGING_IMAGES As Integer = 1
    Private TAB_ANNOTATION As Integer = 2
    Private TAB_LEARNING As Integer = 3

    Private GUIDANCE_FIGURESET As Integer = 0
    Private GUIDANCE_LGGING_IMAGES As Integer = 1
    Private GUIDANCE_ANNOTATION As Integer = 2
    Private GUIDANCE_LEARNING As Integer = 3

    ''' <summary>
    ''' Upper limit of 300 on a data count.
    ''' </summary>
    Private DATA_CNT_MAX As Integer = 300
    ' オートスケーリング時のテストラベル画像は、128のみ
    Private AUTO_SCALED_IMAGE_SIZE As Integer = 128

    ' 判定データグリットのＮＧリストで最後に選択した認識番号
    Private lastSelectedImageN As Integer = -1

    ' いったんＮＧ画像や欠陥属性を消した時に、それらを戻すコントロールを使用不能にする
    Private DisableSetDefect As Boolean = False

    ' プリロードモデルへの追加学習時、追加学習が終わるまでは未学習モデルと
    ' ほとんど同じGUIだが、なぜか上の方の「編集」「メイン」「学習・推定」
    ' のように分かれている。未学習所に近づけるために、切り替えできるように対応
    ' 通常の未学習モデルの初期状態はfalse
    Private additionalLearningMode As Boolean = False

    ''' <summary>
    ''' Figure editing starts in the None mode.
    ''' </summary>
    Private figsetMode As FZ_CustomControl.FigEditMode = FZ_CustomControl.FigEditMode.None
    ''' <summary>
    ''' Starts False, so learning counts as not finished until code sets it.
    ''' </summary>
    Private learningFinishedFLg As Boolean = False
    ''' <summary>
    ''' An upper bound of 3 gives this array four elements, indexes 0 to 3.
    ''' </summary>
    Public timer(3) As Long

    ''' <summary>
    ''' The control fields below stay Nothing until InitializeComponent assigns them, so this call
    ''' must come before anything touches a control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on an explicit Dispose (disposing True) and
        ' only if it was created; the base call then runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls held WithEvents so that handler methods can attach to their events with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents rdoLoggingImages As FZ_CustomControl.RadioButtonEx
    Friend WithEvents cmbReduction As System.Windows.Forms.ComboBox
    Friend WithEvents btnDispResult As FZ_CustomControl.ImageButton
    Friend WithEvents BtnActiveLearn As FZ_CustomControl.ImageButton
    Friend WithEvents txtGuidance As FZ_CustomControl.TextBoxEx
    Friend WithEvents btnAnnotFinish As FZ_CustomControl.ImageButton
    Friend WithEvents btnLogImgFinish As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents grpNGImages As FZ_CustomControl.GroupPanel
    Friend WithEvents btmDelNGimg As FZ_CustomControl.ImageButton
    Friend WithEvents ListViewNGImages As System.Windows.Forms.ListView
    Friend WithEvents ngColHead As System.Windows.Forms.ColumnHeader
    Friend WithEvents ngColTraintest As System.Windows.Forms.ColumnHeader
    Friend WithEvents ngColFilename As System.Windows.Forms.ColumnHeader
    Friend WithEvents ngColDefs As System.Windows.Forms.ColumnHeader
    Friend WithEvents ngColPredDefs As System.Windows.Forms.ColumnHeader
    Friend WithEvents ngColDefKindMiss As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDeleteImages As FZ_CustomControl.ImageButton
    Friend WithEvents ImageFolderBrowser As FZ_CustomControl.FolderBrowser
    Friend WithEvents btnDeleteLogImages As FZ_CustomControl.ImageButton
    Friend WithEvents lblNGCnt As FZ_CustomControl.LabelEx
    Friend WithEvents lblWin As FZ_CustomControl.LabelEx
    Friend WithEvents gtDefKindScore As System.Windows.Forms.ColumnHeader
    Friend WithEvents predDefKindScore As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Eight buttons numbered 0 through 7, declared in the order 0, 7, 6, 5, 4, 3, 2, 1.
    ''' </summary>
    Friend WithEvents btnCls0 As FZ_CustomControl.ImageButton
    Friend WithEvents btnCls7 As FZ_CustomControl.ImageButton
    Friend WithEvents btnCls6 As FZ_CustomControl.ImageButton
    Friend WithEvents btnCls5 As FZ_CustomControl.ImageButton
    Friend WithEvents btnCls4 As FZ_CustomControl.ImageButton
    Friend WithEvents btnCls3 As FZ_CustomControl.ImageButton
    Friend WithEvents btnCls2 As FZ_CustomControl.ImageButton
    Friend WithEvents btnCls1 As FZ_CustomControl.ImageButton
    ''' <summary>
    ''' A check box, declared after the eight numbered buttons.
    ''' </summary>
    Friend WithEvents chkTrainAllImages As FZ_CustomControl.CheckBoxEx

End Class
