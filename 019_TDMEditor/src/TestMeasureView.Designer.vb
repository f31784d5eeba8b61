<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestMeasureView
    Inherits AppFrameLib.PanDAView

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TestMeasureView))
        Me.pnlButtonArea = New System.Windows.Forms.Panel()
        Me.btnUnitMeasure = New System.Windows.Forms.Button()
        Me.btnImageRegist = New System.Windows.Forms.Button()
        Me.btnMeasure = New System.Windows.Forms.Button()
        Me.pnlImageFile = New System.Windows.Forms.Panel()
        Me.lblTargetImage = New FZ_CustomControl.LabelEx()
        Me.btnSelect = New FZ_CustomControl.ImageButton()
        Me.rdoFile = New System.Windows.Forms.RadioButton()
        Me.rdoCamera = New System.Windows.Forms.RadioButton()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.rdoLatestImage = New System.Windows.Forms.RadioButton()
        Me.imgMain = New FZ_CustomControl.SetupImageWindow()
        Me.stripState = New System.Windows.Forms.StatusStrip()
        Me.toolProgress = New System.Windows.Forms.ToolStripProgressBar()
        Me.toolStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkContMeasure = New System.Windows.Forms.CheckBox()
        Me.valSubNo = New FZ_CustomControl.ValueSetControl()
        Me.cmbSubNo = New System.Windows.Forms.ComboBox()
        Me.lblSubNo = New System.Windows.Forms.Label()
        Me.pnlResultText = New System.Windows.Forms.Panel()
        Me.txtResult = New TDM_Editor.ReadOnlyRitchText()
        Me.pnlResultWindow = New System.Windows.Forms.Panel()
        Me.lblResultWindowTitle = New System.Windows.Forms.Label()
        Me.btnChangeLocation = New System.Windows.Forms.Button()
        Me.pnlButtonArea.SuspendLayout()
        Me.pnlImageFile.SuspendLayout()
        Me.stripState.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.pnlResultText.SuspendLayout()
        Me.pnlResultWindow.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlButtonArea
        '
        Me.pnlButtonArea.Controls.Add(Me.btnUnitMeasure)
        Me.pnlButtonArea.Controls.Add(Me.btnImageRegist)
        Me.pnlButtonArea.Controls.Add(Me.btnMeasure)
        Me.pnlButtonArea.Controls.Add(Me.pnlImageFile)
        Me.pnlButtonArea.Controls.Add(Me.btnSelect)
        Me.pnlButtonArea.Controls.Add(Me.rdoFile)
        Me.pnlButtonArea.Controls.Add(Me.rdoCamera)
        Me.pnlButtonArea.Controls.Add(Me.btnNext)
        Me.pnlButtonArea.Controls.Add(Me.btnPrev)
        Me.pnlButtonArea.Controls.Add(Me.rdoLatestImage)
        Me.pnlButtonArea.Location = New System.Drawing.Point(8, 8)
        Me.pnlButtonArea.Name = "pnlButtonArea"
        Me.pnlButtonArea.Size = New System.Drawing.Size(290, 80)
        Me.pnlButtonArea.TabIndex = 4
        '
        'btnUnitMeasure
        '
        Me.btnUnitMeasure.Image = My.Resources.UnitMeasure2
        Me.btnUnitMeasure.Location = New System.Drawing.Point(120, 51)
        Me.btnUnitMeasure.Name = "btnUnitMeasure"
        Me.btnUnitMeasure.Size = New System.Drawing.Size(38, 27)
        Me.btnUnitMeasure.TabIndex = 7
        Me.btnUnitMeasure.UseVisualStyleBackColor = True
        '
        'btnImageRegist
        '
        Me.btnImageRegist.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImageRegist.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.btnImageRegist.Image = My.Resources.AddDB
        Me.btnImageRegist.Location = New System.Drawing.Point(200, 51)
        Me.btnImageRegist.Name = "btnImageRegist"
        Me.btnImageRegist.Size = New System.Drawing.Size(89, 27)
        Me.btnImageRegist.TabIndex = 8
        Me.btnImageRegist.Text = "登録"
        Me.btnImageRegist.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnImageRegist.UseVisualStyleBackColor = True
        '
        'btnMeasure
        '
        Me.btnMeasure.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMeasure.Image = My.Resources.PlayHS
        Me.btnMeasure.Location = New System.Drawing.Point(38, 51)
        Me.btnMeasure.Name = "btnMeasure"
        Me.btnMeasure.Size = New System.Drawing.Size(38, 27)
        Me.btnMeasure.TabIndex = 3
        Me.btnMeasure.UseVisualStyleBackColor = True
        '
        'pnlImageFile
        '
        Me.pnlImageFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlImageFile.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.pnlImageFile.Controls.Add(Me.lblTargetImage)
        Me.pnlImageFile.Location = New System.Drawing.Point(1, 29)
        Me.pnlImageFile.Name = "pnlImageFile"
        Me.pnlImageFile.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlImageFile.Size = New System.Drawing.Size(267, 20)
        Me.pnlImageFile.TabIndex = 7
        '
        'lblTargetImage
        '
        Me.lblTargetImage.BackColor = System.Drawing.Color.White
        Me.lblTargetImage.DataIdent = ""
        Me.lblTargetImage.DataType = FZ_CustomControl.DATATYPE.DT_NONE
        Me.lblTargetImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTargetImage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblTargetImage.Location = New System.Drawing.Point(1, 1)
        Me.lblTargetImage.Name = "lblTargetImage"
        Me.lblTargetImage.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTargetImage.RefreshWindow = Nothing
        Me.lblTargetImage.Size = New System.Drawing.Size(265, 18)
        Me.lblTargetImage.StopChangeEvent = True
        Me.lblTargetImage.TabIndex = 7
        Me.lblTargetImage.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblTargetImage.TextIdent = ""
        Me.lblTargetImage.TransparentBackground = False
        Me.lblTargetImage.UnitNo = -1
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.BorderColor = System.Drawing.Color.Empty
        Me.btnSelect.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnSelect.DataIdent = ""
        Me.btnSelect.DataType = FZ_CustomControl.DATATYPE.DT_NONE
        Me.btnSelect.DropDownMenu = Nothing
        Me.btnSelect.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSelect.Icon = Nothing
        Me.btnSelect.IconDisabled = Nothing
        Me.btnSelect.ImageDisabled = Nothing
        Me.btnSelect.ImageEnabledOFF = Nothing
        Me.btnSelect.ImageEnabledON = Nothing
        Me.btnSelect.Location = New System.Drawing.Point(269, 29)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.RefreshWindow = Nothing
        Me.btnSelect.Size = New System.Drawing.Size(20, 20)
        Me.btnSelect.StopChangeEvent = True
        Me.btnSelect.TabIndex = 6
        Me.btnSelect.Text = "..."
        Me.btnSelect.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSelect.TextIdent = ""
        Me.btnSelect.TransparentBackground = True
        Me.btnSelect.UnitNo = -1
        '
        'rdoFile
        '
        Me.rdoFile.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoFile.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.rdoFile.Image = My.Resources.openHS
        Me.rdoFile.Location = New System.Drawing.Point(208, 0)
        Me.rdoFile.Name = "rdoFile"
        Me.rdoFile.Size = New System.Drawing.Size(81, 27)
        Me.rdoFile.TabIndex = 1
        Me.rdoFile.Text = "ファイル"
        Me.rdoFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoFile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rdoFile.UseVisualStyleBackColor = True
        '
        'rdoCamera
        '
        Me.rdoCamera.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoCamera.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.rdoCamera.Image = My.Resources.camera005
        Me.rdoCamera.Location = New System.Drawing.Point(124, 0)
        Me.rdoCamera.Name = "rdoCamera"
        Me.rdoCamera.Size = New System.Drawing.Size(85, 27)
        Me.rdoCamera.TabIndex = 1
        Me.rdoCamera.Text = "カメラ"
        Me.rdoCamera.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoCamera.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rdoCamera.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNext.Image = My.Resources.DataContainer_MoveLastHS
        Me.btnNext.Location = New System.Drawing.Point(76, 51)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(38, 27)
        Me.btnNext.TabIndex = 3
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrev
        '
        Me.btnPrev.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrev.Image = My.Resources.DataContainer_MoveFirstHS
        Me.btnPrev.Location = New System.Drawing.Point(0, 51)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(38, 27)
        Me.btnPrev.TabIndex = 3
        Me.btnPrev.UseVisualStyleBackColor = True
        '
        'rdoLatestImage
        '
        Me.rdoLatestImage.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoLatestImage.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.rdoLatestImage.Image = My.Resources.Bitmap
        Me.rdoLatestImage.Location = New System.Drawing.Point(0, 0)
        Me.rdoLatestImage.Name = "rdoLatestImage"
        Me.rdoLatestImage.Size = New System.Drawing.Size(125, 27)
        Me.rdoLatestImage.TabIndex = 1
        Me.rdoLatestImage.Text = "最新入力画像"
        Me.rdoLatestImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoLatestImage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rdoLatestImage.UseVisualStyleBackColor = True
        '
        'imgMain
        '
        Me.imgMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgMain.BackColor = System.Drawing.Color.Black
        Me.imgMain.DrawColor = System.Drawing.Color.Green
        Me.imgMain.DrawWidth = 2
        Me.imgMain.FrameColor = System.Drawing.Color.LightBlue
        Me.imgMain.FrameVisible = False
        Me.imgMain.FrameWidth = CType(2, UInteger)
        Me.imgMain.Image = Nothing
        Me.imgMain.ImageGraphic = Nothing
        Me.imgMain.Location = New System.Drawing.Point(8, 32)
        Me.imgMain.magnification = -1.0R
        Me.imgMain.Name = "imgMain"
        Me.imgMain.origin = New System.Drawing.Point(0, 0)
        Me.imgMain.Size = New System.Drawing.Size(446, 320)
        Me.imgMain.subNo = 0
        Me.imgMain.TabIndex = 6
        Me.imgMain.throughDisp = False
        Me.imgMain.TransparentBackground = True
        Me.imgMain.unitNo = -1
        Me.imgMain.ZoomPosX = 0
        Me.imgMain.ZoomPosY = 0
        Me.imgMain.ZoomRate = 100.0R
        '
        'stripState
        '
        Me.stripState.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.stripState.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolProgress, Me.toolStatus})
        Me.stripState.Location = New System.Drawing.Point(0, 539)
        Me.stripState.Name = "stripState"
        Me.stripState.Size = New System.Drawing.Size(464, 23)
        Me.stripState.SizingGrip = False
        Me.stripState.TabIndex = 7
        '
        'toolProgress
        '
        Me.toolProgress.MarqueeAnimationSpeed = 25
        Me.toolProgress.Name = "toolProgress"
        Me.toolProgress.Size = New System.Drawing.Size(200, 17)
        Me.toolProgress.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'toolStatus
        '
        Me.toolStatus.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.toolStatus.Name = "toolStatus"
        Me.toolStatus.Size = New System.Drawing.Size(31, 18)
        Me.toolStatus.Text = "　　　"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.imgMain)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlResultText)
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlButtonArea)
        Me.SplitContainer1.Size = New System.Drawing.Size(464, 539)
        Me.SplitContainer1.SplitterDistance = 361
        Me.SplitContainer1.TabIndex = 8
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.chkContMeasure)
        Me.FlowLayoutPanel1.Controls.Add(Me.valSubNo)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmbSubNo)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblSubNo)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(464, 32)
        Me.FlowLayoutPanel1.TabIndex = 7
        '
        'chkContMeasure
        '
        Me.chkContMeasure.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkContMeasure.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkContMeasure.Image = My.Resources.Through3
        Me.chkContMeasure.Location = New System.Drawing.Point(416, 2)
        Me.chkContMeasure.Margin = New System.Windows.Forms.Padding(0, 2, 8, 3)
        Me.chkContMeasure.Name = "chkContMeasure"
        Me.chkContMeasure.Size = New System.Drawing.Size(40, 27)
        Me.chkContMeasure.TabIndex = 6
        Me.chkContMeasure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkContMeasure.UseMnemonic = False
        Me.chkContMeasure.UseVisualStyleBackColor = True
        '
        'valSubNo
        '
        Me.valSubNo.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NORMAL
        Me.valSubNo.BackColor = System.Drawing.SystemColors.Control
        Me.valSubNo.DataIdent = ""
        Me.valSubNo.DataType = FZ_CustomControl.DATATYPE.DT_NONE
        Me.valSubNo.DecimalDigits = 0
        Me.valSubNo.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.valSubNo.Interval = 100
        Me.valSubNo.Location = New System.Drawing.Point(262, 3)
        Me.valSubNo.Margin = New System.Windows.Forms.Padding(0, 3, 8, 3)
        Me.valSubNo.MaxValue = 2147483647.0R
        Me.valSubNo.MinValue = 0.0R
        Me.valSubNo.Name = "valSubNo"
        Me.valSubNo.PushChange = 1.0R
        Me.valSubNo.PushMargin = 500
        Me.valSubNo.RefreshWindow = Nothing
        Me.valSubNo.Size = New System.Drawing.Size(146, 25)
        Me.valSubNo.StopChangeEvent = True
        Me.valSubNo.TabIndex = 7
        Me.valSubNo.TextIdent = ""
        Me.valSubNo.TransparentBackground = True
        Me.valSubNo.UnitNo = -1
        Me.valSubNo.Value = 0.0R
        '
        'cmbSubNo
        '
        Me.cmbSubNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubNo.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.cmbSubNo.FormattingEnabled = True
        Me.cmbSubNo.Location = New System.Drawing.Point(117, 4)
        Me.cmbSubNo.Margin = New System.Windows.Forms.Padding(0, 4, 8, 3)
        Me.cmbSubNo.Name = "cmbSubNo"
        Me.cmbSubNo.Size = New System.Drawing.Size(137, 23)
        Me.cmbSubNo.TabIndex = 9
        Me.cmbSubNo.Visible = False
        '
        'lblSubNo
        '
        Me.lblSubNo.AutoSize = True
        Me.lblSubNo.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.lblSubNo.Location = New System.Drawing.Point(28, 8)
        Me.lblSubNo.Margin = New System.Windows.Forms.Padding(0, 8, 8, 0)
        Me.lblSubNo.Name = "lblSubNo"
        Me.lblSubNo.Size = New System.Drawing.Size(81, 15)
        Me.lblSubNo.TabIndex = 8
        Me.lblSubNo.Text = "Sub-Number"
        '
        'pnlResultText
        '
        Me.pnlResultText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlResultText.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlResultText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlResultText.Controls.Add(Me.txtResult)
        Me.pnlResultText.Controls.Add(Me.pnlResultWindow)
        Me.pnlResultText.Location = New System.Drawing.Point(304, 8)
        Me.pnlResultText.Margin = New System.Windows.Forms.Padding(8)
        Me.pnlResultText.Name = "pnlResultText"
        Me.pnlResultText.Size = New System.Drawing.Size(150, 158)
        Me.pnlResultText.TabIndex = 6
        '
        'txtResult
        '
        Me.txtResult.BackColor = System.Drawing.Color.White
        Me.txtResult.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtResult.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtResult.Location = New System.Drawing.Point(0, 22)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.ReadOnly = True
        Me.txtResult.Size = New System.Drawing.Size(148, 134)
        Me.txtResult.TabIndex = 5
        Me.txtResult.TabStop = False
        Me.txtResult.Text = "aaaa"
        Me.txtResult.TextPadding = New System.Windows.Forms.Padding(4)
        '
        'pnlResultWindow
        '
        Me.pnlResultWindow.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.pnlResultWindow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlResultWindow.Controls.Add(Me.lblResultWindowTitle)
        Me.pnlResultWindow.Controls.Add(Me.btnChangeLocation)
        Me.pnlResultWindow.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlResultWindow.Location = New System.Drawing.Point(0, 0)
        Me.pnlResultWindow.Name = "pnlResultWindow"
        Me.pnlResultWindow.Size = New System.Drawing.Size(148, 22)
        Me.pnlResultWindow.TabIndex = 7
        '
        'lblResultWindowTitle
        '
        Me.lblResultWindowTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblResultWindowTitle.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.lblResultWindowTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblResultWindowTitle.Name = "lblResultWindowTitle"
        Me.lblResultWindowTitle.Size = New System.Drawing.Size(126, 20)
        Me.lblResultWindowTitle.TabIndex = 7
        Me.lblResultWindowTitle.Text = "詳細結果"
        Me.lblResultWindowTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnChangeLocation
        '
        Me.btnChangeLocation.BackColor = System.Drawing.SystemColors.Control
        Me.btnChangeLocation.BackgroundImage = My.Resources.DockLeft
        Me.btnChangeLocation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnChangeLocation.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnChangeLocation.Location = New System.Drawing.Point(126, 0)
        Me.btnChangeLocation.Name = "btnChangeLocation"
        Me.btnChangeLocation.Size = New System.Drawing.Size(20, 20)
        Me.btnChangeLocation.TabIndex = 6
        Me.btnChangeLocation.UseMnemonic = False
        Me.btnChangeLocation.UseVisualStyleBackColor = False
        '
        'TestMeasureView
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(464, 562)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.stripState)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(350, 100)
        Me.Name = "TestMeasureView"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TestMeasureView"
        Me.pnlButtonArea.ResumeLayout(False)
        Me.pnlImageFile.ResumeLayout(False)
        Me.stripState.ResumeLayout(False)
        Me.stripState.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.pnlResultText.ResumeLayout(False)
        Me.pnlResultWindow.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rdoCamera As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFile As System.Windows.Forms.RadioButton
    Friend WithEvents rdoLatestImage As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents btnMeasure As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents pnlButtonArea As System.Windows.Forms.Panel
    Friend WithEvents btnSelect As FZ_CustomControl.ImageButton
    Friend WithEvents chkContMeasure As System.Windows.Forms.CheckBox
    Friend WithEvents imgMain As FZ_CustomControl.SetupImageWindow
    Friend WithEvents lblTargetImage As FZ_CustomControl.LabelEx
    Friend WithEvents pnlImageFile As System.Windows.Forms.Panel
    Friend WithEvents stripState As System.Windows.Forms.StatusStrip
    Friend WithEvents toolProgress As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents toolStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnImageRegist As System.Windows.Forms.Button
    Friend WithEvents pnlResultText As System.Windows.Forms.Panel
    Friend WithEvents txtResult As TDM_Editor.ReadOnlyRitchText
    Friend WithEvents btnChangeLocation As System.Windows.Forms.Button
    Friend WithEvents pnlResultWindow As System.Windows.Forms.Panel
    Friend WithEvents lblResultWindowTitle As System.Windows.Forms.Label
    Friend WithEvents valSubNo As FZ_CustomControl.ValueSetControl
    Friend WithEvents lblSubNo As System.Windows.Forms.Label
    Friend WithEvents btnUnitMeasure As System.Windows.Forms.Button
    Friend WithEvents cmbSubNo As System.Windows.Forms.ComboBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
End Class
