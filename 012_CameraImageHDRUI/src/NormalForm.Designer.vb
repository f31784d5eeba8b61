<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents ImageButton1 As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton2 As FZ_CustomControl.ImageButton
    Friend WithEvents ImageButton3 As FZ_CustomControl.ImageButton
    Friend WithEvents tmrWhiteBalance As System.Windows.Forms.Timer
    Friend WithEvents TimerCamParaCheck As System.Windows.Forms.Timer
    Friend WithEvents tsbNormal2 As FZ_CustomControl.TabSwitchButtons
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents grpDispImage As FZ_CustomControl.GroupPanel
    Friend WithEvents RadioButton1 As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoSru As FZ_CustomControl.RadioButtonEx
    Friend WithEvents FileDialog1 As FZ_CustomControl.FileDialog
    Friend WithEvents grpCalib As FZ_CustomControl.GroupPanel
    Friend WithEvents lblSiya As FZ_CustomControl.LabelEx
    Friend WithEvents lblCalibFVal As FZ_CustomControl.LabelEx
    Friend WithEvents lblCalibEVal As FZ_CustomControl.LabelEx
    Friend WithEvents lblCalibDVal As FZ_CustomControl.LabelEx
    Friend WithEvents lblCalibCVal As FZ_CustomControl.LabelEx
    Friend WithEvents lblCalibBVal As FZ_CustomControl.LabelEx
    Friend WithEvents lblCalibAVal As FZ_CustomControl.LabelEx
    Friend WithEvents cmbUnitSelect As System.Windows.Forms.ComboBox
    Friend WithEvents LabelEx1 As FZ_CustomControl.LabelEx
    Friend WithEvents lblF As FZ_CustomControl.LabelEx
    Friend WithEvents lblE As FZ_CustomControl.LabelEx
    Friend WithEvents lblD As FZ_CustomControl.LabelEx
    Friend WithEvents lblC As FZ_CustomControl.LabelEx
    Friend WithEvents lblB As FZ_CustomControl.LabelEx
    Friend WithEvents lblA As FZ_CustomControl.LabelEx
    Friend WithEvents grpPointSet As FZ_CustomControl.GroupPanel
    Friend WithEvents btnRegion As FZ_CustomControl.ImageButton
    Friend WithEvents btnSampling As FZ_CustomControl.ImageButton
    Friend WithEvents btnModel As FZ_CustomControl.ImageButton
    Friend WithEvents lstPointSet As System.Windows.Forms.ListView
    Friend WithEvents cmbOriginPoint As FZ_CustomControl.ComboBoxEx
    Friend WithEvents cmbPoint As FZ_CustomControl.ComboBoxEx
    Friend WithEvents btnEdit As FZ_CustomControl.ImageButton
    Friend WithEvents btnMakeCalib As FZ_CustomControl.ImageButton
    Friend WithEvents btnDelete As FZ_CustomControl.ImageButton
    Friend WithEvents numBai As FZ_CustomControl.NumericBox
    Friend WithEvents lblBai As FZ_CustomControl.LabelEx
    Friend WithEvents lblOriginPoint As FZ_CustomControl.LabelEx
    Friend WithEvents lblPintMemo As FZ_CustomControl.LabelEx
    Friend WithEvents lblPoint As FZ_CustomControl.LabelEx
    Friend WithEvents GroupPanel6 As FZ_CustomControl.GroupPanel
    Friend WithEvents rdoVal As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoPoint As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoSampling As FZ_CustomControl.RadioButtonEx
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents grppnlImageSetI As FZ_CustomControl.GroupPanel
    Friend WithEvents GroupPanel9 As FZ_CustomControl.GroupPanel
    Friend WithEvents btnWhiteAutoSet As FZ_CustomControl.ImageButton
    Friend WithEvents sldBlue As FZ_CustomControl.SliderSet
    Friend WithEvents sldGreen As FZ_CustomControl.SliderSet
    Friend WithEvents sldRed As FZ_CustomControl.SliderSet
    Friend WithEvents lblAutoSetting As FZ_CustomControl.LabelEx
    Friend WithEvents grppnlFigureSetI As FZ_CustomControl.GroupPanel
    Friend WithEvents figSetArea As FZ_CustomControl.FigureSetControl
    Friend WithEvents imgMain As FZ_CustomControl.SetupImageWindow
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents grpLenSet3 As FZ_CustomControl.GroupPanel
    Friend WithEvents lblDensityComment2 As FZ_CustomControl.LabelEx
    Friend WithEvents lblDensityComment1 As FZ_CustomControl.LabelEx
    Friend WithEvents lblIrisDensity As FZ_CustomControl.LabelEx
    Friend WithEvents sldDensity As FZ_CustomControl.SliderSet
    Friend WithEvents lblAdjustArea As FZ_CustomControl.LabelEx
    Friend WithEvents lblAreaComment2 As FZ_CustomControl.LabelEx
    Friend WithEvents lblAreaComment1 As FZ_CustomControl.LabelEx
    Friend WithEvents btnAreaSet As FZ_CustomControl.ImageButton
    Friend WithEvents grppnlImageSetC As FZ_CustomControl.GroupPanel
    Friend WithEvents lbcLineBright As CameraImageSupport.LineBrightControl
    Friend WithEvents ctrlLightSetting As CameraImageSupport.LightSettingControlFH
    Friend WithEvents grpLenSet2 As FZ_CustomControl.GroupPanel
    Friend WithEvents btnAutoSetFocusC As FZ_CustomControl.ImageButton
    Friend WithEvents sldFocus As FZ_CustomControl.SliderSet
    Friend WithEvents btnAutoSetAilisC As FZ_CustomControl.ImageButton
    Friend WithEvents sldAilis As FZ_CustomControl.SliderSet
    Friend WithEvents sldZoom As FZ_CustomControl.SliderSet
    Friend WithEvents grppnlFigureSetC As FZ_CustomControl.GroupPanel
    Friend WithEvents TabBright As System.Windows.Forms.TabPage
    Friend WithEvents grppnlAdjustBright As FZ_CustomControl.GroupPanel
    Friend WithEvents grpPnlAdjustBright2 As FZ_CustomControl.GroupPanel
    Friend WithEvents btnAdjustArea As FZ_CustomControl.ImageButton
    Friend WithEvents chkViewAdjustImage As FZ_CustomControl.CheckBoxEx
    Friend WithEvents numBrightAverage As FZ_CustomControl.NumericBox
    Friend WithEvents lblBrightAverage As FZ_CustomControl.LabelEx
    Friend WithEvents btnAutoAdjust As FZ_CustomControl.ImageButton
    Friend WithEvents lmtAdjustBright As FZ_CustomControl.LimitSlider
    Friend WithEvents chkBrightAdjust As FZ_CustomControl.CheckBoxEx
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents grppnlCombineState As FZ_CustomControl.GroupPanel
    Friend WithEvents lblCombineTime As FZ_CustomControl.LabelEx
    Friend WithEvents lblCombineNum As FZ_CustomControl.LabelEx
    Friend WithEvents lblCombineTimeIdent As FZ_CustomControl.LabelEx
    Friend WithEvents lblCombineNumIdent As FZ_CustomControl.LabelEx
    Friend WithEvents grppnlCombineSetting As FZ_CustomControl.GroupPanel
    Friend WithEvents LabelEx2 As FZ_CustomControl.LabelEx
    Friend WithEvents sldGamma As FZ_CustomControl.SliderSet
    Friend WithEvents radCombineGamma As FZ_CustomControl.RadioButtonEx
    Friend WithEvents radCombineLog As FZ_CustomControl.RadioButtonEx
    Friend WithEvents radCombineColor As FZ_CustomControl.RadioButtonEx
    Friend WithEvents grppnlBrightRange As FZ_CustomControl.GroupPanel
    Friend WithEvents imgHistgram As FZ_CustomControl.SetupImageWindow
    Friend WithEvents btnAutoBright As FZ_CustomControl.ImageButton
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents zoomMain As FZ_CustomControl.ZoomBrowser
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents tcNormal2 As System.Windows.Forms.TabControl
    Friend WithEvents grpSelectSet As FZ_CustomControl.GroupPanel
    Friend WithEvents cmbCameraNo As FZ_CustomControl.ComboBoxEx
    Friend WithEvents lblCameraNo As FZ_CustomControl.LabelEx
    Friend WithEvents valShutterNum As FZ_CustomControl.ValueSetControl
    Friend WithEvents chkShutterNum As FZ_CustomControl.CheckBoxEx
    Friend WithEvents colSet As FZ_CustomControl.ColorSetControl
    Friend WithEvents GroupPanel1 As FZ_CustomControl.GroupPanel
    Friend WithEvents SliderSet1 As FZ_CustomControl.SliderSet
    Friend WithEvents rdoHDRMode As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoHCMode As FZ_CustomControl.RadioButtonEx
    Friend WithEvents pnlHDRMode As FZ_CustomControl.ImagePanel
    Friend WithEvents lblMaxBright As FZ_CustomControl.LabelEx
    Friend WithEvents lblMinBright As FZ_CustomControl.LabelEx
    Friend WithEvents lblBrightRange As FZ_CustomControl.LabelEx
    Friend WithEvents lmtBrightRange As FZ_CustomControl.LimitSlider
    Friend WithEvents pnlHCMode As FZ_CustomControl.ImagePanel
    Friend WithEvents sldHCBrightAve As FZ_CustomControl.SliderSet
    Friend WithEvents sldHCBrightRange As FZ_CustomControl.SliderSet
    Friend WithEvents LabelEx3 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx4 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx5 As FZ_CustomControl.LabelEx
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents grpCameraModelSet As FZ_CustomControl.GroupPanel
    Friend WithEvents ctlCameraModelSelect0 As CameraImageSupport.CameraModelSelectBox
    Friend WithEvents lblCameraModelSelectWarnMsg As FZ_CustomControl.LabelEx
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents grppnlImageSetF As FZ_CustomControl.GroupPanel
    Friend WithEvents grpFocusModelSet As FZ_CustomControl.GroupPanel
    Friend WithEvents cmbLensModel As FZ_CustomControl.ComboBoxEx
    Friend WithEvents FocusNonCont As FZ_CustomControl.LabelEx
    Friend WithEvents FocusSerial As FZ_CustomControl.LabelEx
    Friend WithEvents FocusType As FZ_CustomControl.LabelEx
    Friend WithEvents FocusTitel As FZ_CustomControl.LabelEx
    Friend WithEvents grpLightModelSet As FZ_CustomControl.GroupPanel
    Friend WithEvents cmbInternalLightModel As FZ_CustomControl.ComboBoxEx
    Friend WithEvents LightSerialIn As FZ_CustomControl.LabelEx
    Friend WithEvents LightTypeIn As FZ_CustomControl.LabelEx
    Friend WithEvents LightTypeOut As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx6 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx7 As FZ_CustomControl.LabelEx
    Friend WithEvents grpCameraModelSetFHV As FZ_CustomControl.GroupPanel
    Friend WithEvents lblCameraSerial As FZ_CustomControl.LabelEx
    Friend WithEvents cmbCameraModel As FZ_CustomControl.ComboBoxEx
    Friend WithEvents CameraType As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx8 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx9 As FZ_CustomControl.LabelEx
    Friend WithEvents CameraModelSelectBox2 As CameraImageSupport.CameraModelSelectBox
    Friend WithEvents grpLightSelect As FZ_CustomControl.GroupPanel
    Friend WithEvents cmbBoxLightMode As FZ_CustomControl.ComboBoxEx
    Friend WithEvents grppnlFigureSetF As FZ_CustomControl.GroupPanel
End Class
