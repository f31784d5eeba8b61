<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tsbNormal As FZ_CustomControl.TabSwitchButtons
    Friend WithEvents tcNormal As System.Windows.Forms.TabControl
    Friend WithEvents tabMenu0 As System.Windows.Forms.TabPage
    Friend WithEvents imgMain As FZ_CustomControl.SetupImageWindow
    Friend WithEvents tabMenu1 As System.Windows.Forms.TabPage
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents zoomMain As FZ_CustomControl.ZoomBrowser
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents grpSettingMethod As FZ_CustomControl.GroupPanel
    Friend WithEvents lblSettingMethod As FZ_CustomControl.LabelEx
    Friend WithEvents grpReferencePosition As FZ_CustomControl.GroupPanel
    Friend WithEvents grpCorrection As FZ_CustomControl.GroupPanel
    Friend WithEvents rdoOn As FZ_CustomControl.RadioButtonEx
    Friend WithEvents lblCorrection As FZ_CustomControl.LabelEx
    Friend WithEvents rdoOff As FZ_CustomControl.RadioButtonEx
    Friend WithEvents grpTargetImage As FZ_CustomControl.GroupPanel
    Friend WithEvents rdoImage As FZ_CustomControl.RadioButtonEx
    Friend WithEvents lblTargetImage As FZ_CustomControl.LabelEx
    Friend WithEvents rdoCamera As FZ_CustomControl.RadioButtonEx
    Friend WithEvents cmbSettingMethod As FZ_CustomControl.ComboBoxEx
    Friend WithEvents grpRefPosEdit As FZ_CustomControl.GroupPanel
    Friend WithEvents btnRefPosClose As FZ_CustomControl.ImageButton
    Friend WithEvents grpRefPosEditIn As FZ_CustomControl.GroupPanel
    Friend WithEvents lblStdSetNo As FZ_CustomControl.LabelEx
    Friend WithEvents lblReferenceX As FZ_CustomControl.LabelEx
    Friend WithEvents cbRefPosY As FZ_CustomControl.CalculationBox
    Friend WithEvents cbRefPosX As FZ_CustomControl.CalculationBox
    Friend WithEvents grpDispSet As FZ_CustomControl.GroupPanel
    Friend WithEvents cmbMeasDispColor As FZ_CustomControl.ComboBoxEx
    Friend WithEvents cmbRefDispColor As FZ_CustomControl.ComboBoxEx
    Friend WithEvents chkMeasDisp As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chkRefDisp As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chkConvDisp As FZ_CustomControl.CheckBoxEx
    Friend WithEvents grpMeasPosition As FZ_CustomControl.GroupPanel
    Friend WithEvents btnMeasPosEdit As FZ_CustomControl.ImageButton
    Friend WithEvents lblMeasSetMethod As FZ_CustomControl.LabelEx
    Friend WithEvents lvMeasurePos As System.Windows.Forms.ListView
    Friend WithEvents lblRefSetMethod As FZ_CustomControl.LabelEx
    Friend WithEvents lvReferencePos As System.Windows.Forms.ListView
    Friend WithEvents btnRefPosEdit As FZ_CustomControl.ImageButton
    Friend WithEvents figsetSetting As FZ_CustomControl.FigureSetControl
    Friend WithEvents grpDefaultPanel As FZ_CustomControl.GroupPanel
    Friend WithEvents lblRefSetNoVal As FZ_CustomControl.LabelEx
    Friend WithEvents rbMeasPosO As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rbMeasPosF As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rbRefPosO As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rbRefPosF As FZ_CustomControl.RadioButtonEx
    Friend WithEvents lblReferenceY As FZ_CustomControl.LabelEx
    Friend WithEvents grpMeasPosEdit As FZ_CustomControl.GroupPanel
    Friend WithEvents btnMeasPosClose As FZ_CustomControl.ImageButton
    Friend WithEvents grpMeasPosEditIn As FZ_CustomControl.GroupPanel
    Friend WithEvents lblMeasSetNoVal As FZ_CustomControl.LabelEx
    Friend WithEvents lblMeasureY As FZ_CustomControl.LabelEx
    Friend WithEvents lblMeasureX As FZ_CustomControl.LabelEx
    Friend WithEvents cbMeasPosY As FZ_CustomControl.CalculationBox
    Friend WithEvents cbMeasPosX As FZ_CustomControl.CalculationBox
    Friend WithEvents lblMeasSetNo As FZ_CustomControl.LabelEx
    Friend WithEvents grpRefPosEditFig As FZ_CustomControl.GroupPanel
    Friend WithEvents valRefPosY As FZ_CustomControl.ValueSetControl
    Friend WithEvents valRefPosX As FZ_CustomControl.ValueSetControl
    Friend WithEvents grpMeasPosEditFig As FZ_CustomControl.GroupPanel
    Friend WithEvents valMeasPosY As FZ_CustomControl.ValueSetControl
    Friend WithEvents valMeasPosX As FZ_CustomControl.ValueSetControl
End Class
