' Partial, designer-generated form built on ProcItemForm that declares its statistics-setting
' controls and the state used to track a list selection. Construction runs InitializeComponent,
' and Dispose releases the designer's component container before passing disposal on to the base
' form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles receive these controls' events.
    ''' </summary>
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents tabMenu3 As System.Windows.Forms.TabPage
    Friend WithEvents grpCalcDataSetting As FZ_CustomControl.GroupPanel
    Friend WithEvents lblDatadisplay As FZ_CustomControl.GroupPanel
    Friend WithEvents valDataNo As FZ_CustomControl.ValueSetControl
    Friend WithEvents lblCommentValue As FZ_CustomControl.LabelEx
    Friend WithEvents lblCalcValue As FZ_CustomControl.LabelEx
    Friend WithEvents lblComment As FZ_CustomControl.LabelEx
    Friend WithEvents lblCalculation As FZ_CustomControl.LabelEx
    Friend WithEvents lblDataNo As FZ_CustomControl.LabelEx
    Friend WithEvents calclistSet As FZ_CustomControl.CalculationList
    Friend WithEvents chkViewCmt As FZ_CustomControl.CheckBoxEx
    Friend WithEvents lblCulcResult As FZ_CustomControl.LabelEx
    Friend WithEvents lblTitleCulcResult As FZ_CustomControl.LabelEx

    Private Const MOVEVALUE As Integer = 1

    Private btnUpDiv As BTNSTYLE = BTNSTYLE.btnOther 'ボタン上下処理

    Private currentIndex As Integer = 0
    Private isIndexChanged As Boolean = False
    Private copyNo As Integer
    Private pastNo As Integer
    Private lstView As ListView

    'コンストラクタ
    Public Sub New()

        '' この関数は、Windows フォーム デザイナで要求されます。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The debugger steps over this method under Just My Code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed members are released only on an explicit Dispose call, not from finalization.
        If disposing Then
            ' The container stays Nothing when no component required one.
            If Not (Me.components Is Nothing) Then
                Me.components.Dispose()
            End If
        End If
        ' The base form releases its own resources last.
        MyBase.Dispose(disposing)
    End Sub

End Class
