<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MeasureSettingForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MeasureSettingForm))
        Me.btnHelp = New FZ_CustomControl.ImageButton()
        Me.btnCancel = New FZ_CustomControl.ImageButton()
        Me.btnOK = New FZ_CustomControl.ImageButton()
        Me.grpMeasure = New FZ_CustomControl.GroupPanel()
        Me.rbtErrorOFF = New System.Windows.Forms.RadioButton()
        Me.rbtErrorON = New System.Windows.Forms.RadioButton()
        Me.grpSceneGroupSave = New FZ_CustomControl.GroupPanel()
        Me.chkSceneGroupSave = New System.Windows.Forms.CheckBox()
        Me.gplSceneChangeTime = New FZ_CustomControl.GroupPanel()
        Me.VscAddTime = New FZ_CustomControl.ValueSetControl()
        Me.lblAddTime = New FZ_CustomControl.LabelEx()
        Me.grpMeasure.SuspendLayout()
        Me.grpSceneGroupSave.SuspendLayout()
        Me.gplSceneChangeTime.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.Standard
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.BOOL_TYPE
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(20, 293)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RefreshWindow = Nothing
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 2
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = ""
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Standard
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.BOOL_TYPE
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(340, 293)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Standard
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.BOOL_TYPE
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(240, 293)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'grpMeasure
        '
        Me.grpMeasure.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMeasure.Controls.Add(Me.rbtErrorOFF)
        Me.grpMeasure.Controls.Add(Me.rbtErrorON)
        Me.grpMeasure.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpMeasure.FrameWidth = 2
        Me.grpMeasure.Location = New System.Drawing.Point(20, 13)
        Me.grpMeasure.Name = "grpMeasure"
        Me.grpMeasure.Size = New System.Drawing.Size(400, 90)
        Me.grpMeasure.TextIdent = ""
        Me.grpMeasure.TitleColor = System.Drawing.Color.Black
        Me.grpMeasure.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpMeasure.TitleText = "Measure input"
        Me.grpMeasure.TransparentBackground = False
        '
        'rbtErrorOFF
        '
        Me.rbtErrorOFF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbtErrorOFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rbtErrorOFF.Location = New System.Drawing.Point(20, 54)
        Me.rbtErrorOFF.Name = "rbtErrorOFF"
        Me.rbtErrorOFF.Size = New System.Drawing.Size(360, 20)
        Me.rbtErrorOFF.TabIndex = 1
        Me.rbtErrorOFF.TabStop = False
        Me.rbtErrorOFF.Text = "Measure – error off"
        '
        'rbtErrorON
        '
        Me.rbtErrorON.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbtErrorON.Checked = True
        Me.rbtErrorON.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rbtErrorON.Location = New System.Drawing.Point(20, 29)
        Me.rbtErrorON.Name = "rbtErrorON"
        Me.rbtErrorON.Size = New System.Drawing.Size(360, 20)
        Me.rbtErrorON.TabIndex = 0
        Me.rbtErrorON.TabStop = False
        Me.rbtErrorON.Text = "Measure – error on"
        '
        'grpSceneGroupSave
        '
        Me.grpSceneGroupSave.Controls.Add(Me.chkSceneGroupSave)
        Me.grpSceneGroupSave.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpSceneGroupSave.FrameWidth = 2
        Me.grpSceneGroupSave.Location = New System.Drawing.Point(20, 119)
        Me.grpSceneGroupSave.Name = "grpSceneGroupSave"
        Me.grpSceneGroupSave.Size = New System.Drawing.Size(400, 70)
        Me.grpSceneGroupSave.TextIdent = ""
        Me.grpSceneGroupSave.TitleColor = System.Drawing.Color.Black
        Me.grpSceneGroupSave.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpSceneGroupSave.TitleText = "SceneGroup Save"
        Me.grpSceneGroupSave.TransparentBackground = False
        '
        'chkSceneGroupSave
        '
        Me.chkSceneGroupSave.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkSceneGroupSave.Location = New System.Drawing.Point(20, 29)
        Me.chkSceneGroupSave.Name = "chkSceneGroupSave"
        Me.chkSceneGroupSave.Size = New System.Drawing.Size(297, 20)
        Me.chkSceneGroupSave.TabIndex = 1
        Me.chkSceneGroupSave.Text = "SceneGroupSave"
        '
        'gplSceneChangeTime
        '
        Me.gplSceneChangeTime.Controls.Add(Me.lblAddTime)
        Me.gplSceneChangeTime.Controls.Add(Me.VscAddTime)
        Me.gplSceneChangeTime.FrameColor = System.Drawing.Color.RoyalBlue
        Me.gplSceneChangeTime.FrameWidth = 2
        Me.gplSceneChangeTime.Location = New System.Drawing.Point(20, 205)
        Me.gplSceneChangeTime.Name = "gplSceneChangeTime"
        Me.gplSceneChangeTime.Size = New System.Drawing.Size(400, 70)
        Me.gplSceneChangeTime.TextIdent = ""
        Me.gplSceneChangeTime.TitleColor = System.Drawing.Color.Black
        Me.gplSceneChangeTime.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.gplSceneChangeTime.TitleText = "SceneChange Time"
        Me.gplSceneChangeTime.TransparentBackground = False
        '
        'VscAddTime
        '
        Me.VscAddTime.AdjustMode = FZ_CustomControl.ARRAYSTYLE.LINEAR
        Me.VscAddTime.DataIdent = ""
        Me.VscAddTime.DataType = FZ_CustomControl.DATATYPE.BOOL_TYPE
        Me.VscAddTime.DecimalDigits = 0
        Me.VscAddTime.Interval = 1
        Me.VscAddTime.Location = New System.Drawing.Point(167, 27)
        Me.VscAddTime.MaxValue = 1000.0R
        Me.VscAddTime.MinValue = 0.0R
        Me.VscAddTime.Name = "VscAddTime"
        Me.VscAddTime.PushChange = 5.0R
        Me.VscAddTime.PushMargin = 200
        Me.VscAddTime.RefreshWindow = Nothing
        Me.VscAddTime.Size = New System.Drawing.Size(200, 25)
        Me.VscAddTime.StopChangeEvent = True
        Me.VscAddTime.TabIndex = 0
        Me.VscAddTime.Text = "ValueSetControl1"
        Me.VscAddTime.TextIdent = ""
        Me.VscAddTime.TransparentBackground = False
        Me.VscAddTime.UnitNo = -1
        Me.VscAddTime.Value = 0.0R
        '
        'lblAddTime
        '
        Me.lblAddTime.DataIdent = ""
        Me.lblAddTime.DataType = FZ_CustomControl.DATATYPE.BOOL_TYPE
        Me.lblAddTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAddTime.Location = New System.Drawing.Point(20, 32)
        Me.lblAddTime.Name = "lblAddTime"
        Me.lblAddTime.RefreshWindow = Nothing
        Me.lblAddTime.Size = New System.Drawing.Size(141, 25)
        Me.lblAddTime.StopChangeEvent = True
        Me.lblAddTime.TabIndex = 1
        Me.lblAddTime.Text = "Add time (msec) : "
        Me.lblAddTime.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAddTime.TextIdent = ""
        Me.lblAddTime.TransparentBackground = True
        Me.lblAddTime.UnitNo = -1
        '
        'MeasureSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(438, 348)
        Me.ControlBox = False
        Me.Controls.Add(Me.gplSceneChangeTime)
        Me.Controls.Add(Me.grpSceneGroupSave)
        Me.Controls.Add(Me.grpMeasure)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MeasureSettingForm"
        Me.Text = "Measure setting"
        Me.grpMeasure.ResumeLayout(False)
        Me.grpSceneGroupSave.ResumeLayout(False)
        Me.gplSceneChangeTime.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents grpMeasure As FZ_CustomControl.GroupPanel
    Friend WithEvents rbtErrorOFF As System.Windows.Forms.RadioButton
    Friend WithEvents rbtErrorON As System.Windows.Forms.RadioButton
    Friend WithEvents grpSceneGroupSave As FZ_CustomControl.GroupPanel
    Friend WithEvents chkSceneGroupSave As System.Windows.Forms.CheckBox
    Friend WithEvents gplSceneChangeTime As FZ_CustomControl.GroupPanel
    Friend WithEvents lblAddTime As FZ_CustomControl.LabelEx
    Friend WithEvents VscAddTime As FZ_CustomControl.ValueSetControl
End Class
