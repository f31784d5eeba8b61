' Declares the designer-managed half of a Windows Forms partial class that extends FZ_PanDAForm,
' listing the panels, tabs, list views, labels, buttons, scroll bars and picture boxes it hosts,
' plus private fields for drawing geometry, paging, magnification and run flags. The controls are
' WithEvents fields, so event handlers written with Handles clauses attach to whatever instance
' each field holds. Dispose releases the designer component container before the base form cleans
' up.
Imports FZ_PanDAForm

Imports UnitDataControl
Imports FZ_PanDASupport
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FZ_AnalyzerForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is Friend WithEvents. Assigning a new instance to one of these fields
    ''' moves any Handles-bound event handlers onto that instance, and other code in the same
    ''' assembly can reach the fields directly.
    ''' </summary>
    Friend WithEvents PanelSettingArea As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents foldImagePath As FZ_CustomControl.FolderBrowser
    Friend WithEvents rdImageFile As System.Windows.Forms.RadioButton
    Friend WithEvents rdImageLogging As System.Windows.Forms.RadioButton
    Friend WithEvents lblTiltleRemeasData_ScnGrp As FZ_CustomControl.LabelEx
    Friend WithEvents lblTiltleRemeasData_Scn As FZ_CustomControl.LabelEx
    Friend WithEvents lblTiltleRemeasData As FZ_CustomControl.LabelEx
    Friend WithEvents lblImageCountUC As FZ_CustomControl.LabelEx
    Friend WithEvents lblImageCountNG As FZ_CustomControl.LabelEx
    Friend WithEvents lblImageCountOK As FZ_CustomControl.LabelEx
    Friend WithEvents lblTiltleImageCountUC As FZ_CustomControl.LabelEx
    Friend WithEvents lblTiltleImageCountNG As FZ_CustomControl.LabelEx
    Friend WithEvents lblTiltleImageCountOK As FZ_CustomControl.LabelEx
    Friend WithEvents lblRemeasData_ScnGrp As FZ_CustomControl.LabelEx
    Friend WithEvents lblRemeasData_Scn As FZ_CustomControl.LabelEx
    Friend WithEvents btnReMeasureAll As FZ_CustomControl.ImageButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents lblMeasureingFileName As FZ_CustomControl.LabelEx
    Friend WithEvents progressMeasureProc As System.Windows.Forms.ProgressBar
    Friend WithEvents lblValue As FZ_CustomControl.LabelEx
    Friend WithEvents lblValueTitle As FZ_CustomControl.LabelEx
    Friend WithEvents numDataIndex As FZ_CustomControl.ValueSetControl
    Friend WithEvents lblRemeasIndexTitle As FZ_CustomControl.LabelEx
    Friend WithEvents cmbMagnification As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnSendOK As FZ_CustomControl.ImageButton
    Friend WithEvents vScrGraph As System.Windows.Forms.VScrollBar
    Friend WithEvents hScrGraph As System.Windows.Forms.HScrollBar
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As FZ_CustomControl.ImageButton
    Friend WithEvents btnSetupOnBaseImage As FZ_CustomControl.ImageButton
    Friend WithEvents btnSetupOnSelectImage As FZ_CustomControl.ImageButton
    Friend WithEvents lblTiltleRemeasData_Image As FZ_CustomControl.LabelEx
    Friend WithEvents TabSwitchButtons1 As FZ_CustomControl.TabSwitchButtons
    Friend WithEvents btnImagePageNext As FZ_CustomControl.ImageButton
    Friend WithEvents lblImagePageNo As FZ_CustomControl.LabelEx
    Friend WithEvents btnImagePagePrev As FZ_CustomControl.ImageButton
    Friend WithEvents gpRemeasImgInfo As FZ_CustomControl.GroupPanel
    Friend WithEvents grpFolderInfo As FZ_CustomControl.GroupPanel
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    ''' <summary>
    ''' Unlike the other custom controls, which come from FZ_CustomControl, the graph surface uses
    ''' the pictCustom type from the FZ_Analyzer namespace.
    ''' </summary>
    Friend WithEvents pictGraph As FZ_Analyzer.pictCustom
    Friend WithEvents btnCSVSave As FZ_CustomControl.ImageButton
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListViewUnit As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListViewFlow As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents PanelInfo As System.Windows.Forms.Panel
    Friend WithEvents GroupPanel1 As FZ_CustomControl.GroupPanel
    Friend WithEvents btnSendNG As FZ_CustomControl.ImageButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupPanel2 As FZ_CustomControl.GroupPanel
    Friend WithEvents GroupPanel3 As FZ_CustomControl.GroupPanel
    Friend WithEvents LabelImagePath As FZ_CustomControl.LabelEx
    Friend WithEvents labelDisplayRate As FZ_CustomControl.LabelEx
    Friend WithEvents txtBoxRemeasData_Image As FZ_CustomControl.TextBoxEx
    Friend WithEvents lblPreJudge As FZ_CustomControl.LabelEx
    Friend WithEvents PanelImageSetting As System.Windows.Forms.Panel
    Friend WithEvents PanelImageAdjust As System.Windows.Forms.Panel

    ''' <summary>
    ''' The state fields below have no initializer unless one is shown, so they start as False,
    ''' Nothing or 0 until code assigns them.
    ''' </summary>
    Private continueReMeasure As Boolean
    Private pdInfo As ProcItemDataInfo
    Private flowInfo As FlowInfo
    ''' <summary>
    ''' HELPFILE is a compile-time constant, so the help page name is fixed in the built assembly
    ''' and cannot be changed at run time.
    ''' </summary>
    Private Const HELPFILE As String = "fz008-02.html"

    Private rectInner As Rectangle  '矩形内側
    Private rectFrame As Rectangle  '矩形外枠
    Private StartRect As Point      '矩形スタート位置
    Private StartValue As Integer   '開始位置
    Private scrollValue As Integer  'スクロ－ル値
    Private ImagePageMax As Integer
    Private ImagePageNo As Integer
    Private EnableEvents As Boolean
    Private isRemeasureLogging As Boolean
    Private itemCharHeight As Integer  'データ種別フォント高
    Private itemWidth As Integer    '測定項目幅
    ''' <summary>
    ''' The two magnification axes start differently: magnificationX begins at 1 while
    ''' magnificationY begins at 0 until it is assigned.
    ''' </summary>
    Private magnificationX As Integer = 1  '拡大率X軸
    Private magnificationY As Integer  '拡大率Y軸
    Private unitDataHeight As Integer  '単位データ種類数
    Private unitDataWidth As Integer  '単位データ幅
    Private unitMax As Integer '単位数

    Private Measureing As Boolean
    ''' <summary>
    ''' BaseImagePath starts as an empty string rather than Nothing, so string members can be called
    ''' on it before any path is stored. txtFilter, txtSendOK and txtSendNG have no initializer and
    ''' stay Nothing until they are set.
    ''' </summary>
    Private BaseImagePath As String = ""
    Private txtFilter As String
    Private txtSendOK As String
    Private txtSendNG As String

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on the explicit dispose path, where disposing is True.
        ' That path is the only one on which other managed objects may still be touched. The
        ' Nothing check covers forms whose designer never created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not components existed, so FZ_PanDAForm always gets to
        ' release its own resources. It runs after the container is released.
        MyBase.Dispose(disposing)
    End Sub

End Class
