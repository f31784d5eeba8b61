<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestExecute
    Inherits FHV7AI_Common.UserControlCommon

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlImageWindow = New System.Windows.Forms.TableLayoutPanel()
        Me.MeasureImageWindow1 = New FHV7AI_Adjust_AiDnnInspectLite.MeasureImageWindowWrapper()
        Me.ImageViewControl1 = New FHV7AI_Common.ImageViewControl()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.nvpInspection = New FHV7AI_Adjust_AiDnnInspectLite.NameValuePair()
        Me.nvpPosScroll = New FHV7AI_Adjust_AiDnnInspectLite.NameValuePair()
        Me.lblMeasureTime = New FHV7AI_Common.NLabel()
        Me.lblTotalJudge = New FHV7AI_Common.NLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.NLabel6 = New FHV7AI_Common.NLabel()
        Me.tglRunningMeas = New FHV7AI_Common.NToggleSwitch()
        Me.btnMeasureLive = New FHV7AI_Common.NButton()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnMeasureNext = New FHV7AI_Common.NButton()
        Me.btnMeasurePrev = New FHV7AI_Common.NButton()
        Me.btnMeasureFile = New FHV7AI_Common.NButton()
        Me.NLabel2 = New FHV7AI_Common.NLabel()
        Me.lblFileName = New FHV7AI_Common.NLabel()
        Me.pnlSpacer = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnAdvancedSetting = New FHV7AI_Common.NButton()
        Me.NLabel1 = New FHV7AI_Common.NLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.pnlImageWindow.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.NLabel1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1024, 641)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 264.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.pnlImageWindow, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel4, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1024, 614)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'pnlImageWindow
        '
        Me.pnlImageWindow.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlImageWindow.ColumnCount = 1
        Me.pnlImageWindow.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlImageWindow.Controls.Add(Me.MeasureImageWindow1, 0, 0)
        Me.pnlImageWindow.Controls.Add(Me.ImageViewControl1, 0, 1)
        Me.pnlImageWindow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImageWindow.Location = New System.Drawing.Point(4, 0)
        Me.pnlImageWindow.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.pnlImageWindow.Name = "pnlImageWindow"
        Me.pnlImageWindow.RowCount = 2
        Me.pnlImageWindow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlImageWindow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.pnlImageWindow.Size = New System.Drawing.Size(752, 614)
        Me.pnlImageWindow.TabIndex = 0
        '
        'MeasureImageWindow1
        '
        Me.MeasureImageWindow1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.MeasureImageWindow1.BackColor = System.Drawing.Color.Black
        Me.MeasureImageWindow1.ImageVisible = FHV7AI_Adjust_AiDnnInspectLite.MeasureImageWindowBase.IMAGE_VISIBLE.None
        Me.MeasureImageWindow1.Location = New System.Drawing.Point(20, 20)
        Me.MeasureImageWindow1.Margin = New System.Windows.Forms.Padding(20, 20, 20, 0)
        Me.MeasureImageWindow1.MinimumSize = New System.Drawing.Size(10, 10)
        Me.MeasureImageWindow1.Name = "MeasureImageWindow1"
        Me.MeasureImageWindow1.Size = New System.Drawing.Size(712, 540)
        Me.MeasureImageWindow1.SubNo = 1
        Me.MeasureImageWindow1.TabIndex = 3
        Me.MeasureImageWindow1.WindowNo = 33
        '
        'ImageViewControl1
        '
        Me.ImageViewControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ImageViewControl1.CrosslineEnabled = False
        Me.ImageViewControl1.DispCrossLine = False
        Me.ImageViewControl1.DispPosComp = False
        Me.ImageViewControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageViewControl1.LiveDisp = False
        Me.ImageViewControl1.LiveStillEnabled = True
        Me.ImageViewControl1.Location = New System.Drawing.Point(0, 560)
        Me.ImageViewControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.ImageViewControl1.Name = "ImageViewControl1"
        Me.ImageViewControl1.PosCompEnabled = True
        Me.ImageViewControl1.Size = New System.Drawing.Size(752, 54)
        Me.ImageViewControl1.TabIndex = 0
        Me.ImageViewControl1.Theme = Nothing
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Panel5, 0, 2)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(764, 0)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(256, 614)
        Me.TableLayoutPanel4.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.nvpInspection)
        Me.Panel1.Controls.Add(Me.nvpPosScroll)
        Me.Panel1.Controls.Add(Me.lblMeasureTime)
        Me.Panel1.Controls.Add(Me.lblTotalJudge)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel1.Size = New System.Drawing.Size(256, 180)
        Me.Panel1.TabIndex = 1
        '
        'nvpInspection
        '
        Me.nvpInspection.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.nvpInspection.Dock = System.Windows.Forms.DockStyle.Top
        Me.nvpInspection.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.nvpInspection.FontSize = FHV7AI_Adjust_AiDnnInspectLite.NameValuePair.FontSizeEnum.Medium
        Me.nvpInspection.Location = New System.Drawing.Point(4, 151)
        Me.nvpInspection.Margin = New System.Windows.Forms.Padding(0)
        Me.nvpInspection.Name = "nvpInspection"
        Me.nvpInspection.NameText = "有無検査 :"
        Me.nvpInspection.NameTextColor = System.Drawing.Color.Empty
        Me.nvpInspection.Size = New System.Drawing.Size(248, 25)
        Me.nvpInspection.TabIndex = 5
        Me.nvpInspection.Theme = Nothing
        Me.nvpInspection.ValueText = "OK"
        Me.nvpInspection.ValueTextColor = System.Drawing.Color.Lime
        '
        'nvpPosScroll
        '
        Me.nvpPosScroll.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.nvpPosScroll.Dock = System.Windows.Forms.DockStyle.Top
        Me.nvpPosScroll.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.nvpPosScroll.FontSize = FHV7AI_Adjust_AiDnnInspectLite.NameValuePair.FontSizeEnum.Medium
        Me.nvpPosScroll.Location = New System.Drawing.Point(4, 126)
        Me.nvpPosScroll.Margin = New System.Windows.Forms.Padding(0)
        Me.nvpPosScroll.Name = "nvpPosScroll"
        Me.nvpPosScroll.NameText = "位置補正 :"
        Me.nvpPosScroll.NameTextColor = System.Drawing.Color.Empty
        Me.nvpPosScroll.Size = New System.Drawing.Size(248, 25)
        Me.nvpPosScroll.TabIndex = 4
        Me.nvpPosScroll.Theme = Nothing
        Me.nvpPosScroll.ValueText = "OK"
        Me.nvpPosScroll.ValueTextColor = System.Drawing.Color.Lime
        '
        'lblMeasureTime
        '
        Me.lblMeasureTime.AutoSize = True
        Me.lblMeasureTime.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMeasureTime.Font = New System.Drawing.Font("Meiryo UI", 19.0!)
        Me.lblMeasureTime.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lblMeasureTime.ForeColor = System.Drawing.Color.White
        Me.lblMeasureTime.Location = New System.Drawing.Point(4, 85)
        Me.lblMeasureTime.Name = "lblMeasureTime"
        Me.lblMeasureTime.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.lblMeasureTime.Size = New System.Drawing.Size(110, 41)
        Me.lblMeasureTime.TabIndex = 1
        Me.lblMeasureTime.Text = "123 ms"
        Me.lblMeasureTime.TextColor = System.Drawing.Color.Empty
        Me.lblMeasureTime.Theme = Nothing
        '
        'lblTotalJudge
        '
        Me.lblTotalJudge.AutoSize = True
        Me.lblTotalJudge.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTotalJudge.Font = New System.Drawing.Font("Meiryo UI", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalJudge.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lblTotalJudge.ForeColor = System.Drawing.Color.Red
        Me.lblTotalJudge.Location = New System.Drawing.Point(4, 4)
        Me.lblTotalJudge.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTotalJudge.Name = "lblTotalJudge"
        Me.lblTotalJudge.Size = New System.Drawing.Size(137, 81)
        Me.lblTotalJudge.TabIndex = 0
        Me.lblTotalJudge.Text = "NG"
        Me.lblTotalJudge.TextColor = System.Drawing.Color.Red
        Me.lblTotalJudge.Theme = Nothing
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.Controls.Add(Me.TableLayoutPanel5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 188)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(256, 358)
        Me.Panel2.TabIndex = 2
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel7, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.btnMeasureLive, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel6, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.btnMeasureFile, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.NLabel2, 0, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.lblFileName, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.pnlSpacer, 0, 3)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 6
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(256, 358)
        Me.TableLayoutPanel5.TabIndex = 6
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSize = True
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel5.SetColumnSpan(Me.TableLayoutPanel7, 2)
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 61.63793!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.36207!))
        Me.TableLayoutPanel7.Controls.Add(Me.NLabel6, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.tglRunningMeas, 1, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 160)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(256, 48)
        Me.TableLayoutPanel7.TabIndex = 6
        '
        'NLabel6
        '
        Me.NLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.NLabel6.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.NLabel6.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.NLabel6.ForeColor = System.Drawing.Color.White
        Me.NLabel6.Location = New System.Drawing.Point(4, 0)
        Me.NLabel6.Margin = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.NLabel6.Name = "NLabel6"
        Me.NLabel6.Size = New System.Drawing.Size(153, 48)
        Me.NLabel6.TabIndex = 0
        Me.NLabel6.Text = "連続検査"
        Me.NLabel6.TextColor = System.Drawing.Color.Empty
        Me.NLabel6.Theme = Nothing
        '
        'tglRunningMeas
        '
        Me.tglRunningMeas.Checked = False
        Me.tglRunningMeas.Dock = System.Windows.Forms.DockStyle.Top
        Me.tglRunningMeas.KnobColor = System.Drawing.Color.LightGray
        Me.tglRunningMeas.Location = New System.Drawing.Point(160, 3)
        Me.tglRunningMeas.Name = "tglRunningMeas"
        Me.tglRunningMeas.OffColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tglRunningMeas.OnColor = System.Drawing.Color.Orange
        Me.tglRunningMeas.Size = New System.Drawing.Size(93, 42)
        Me.tglRunningMeas.TabIndex = 1
        Me.tglRunningMeas.Text = "NToggleSwitch1"
        Me.tglRunningMeas.Theme = Nothing
        '
        'btnMeasureLive
        '
        Me.btnMeasureLive.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMeasureLive.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.btnMeasureLive.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnMeasureLive.ForeColor = System.Drawing.Color.Black
        Me.btnMeasureLive.Location = New System.Drawing.Point(8, 8)
        Me.btnMeasureLive.Margin = New System.Windows.Forms.Padding(8, 8, 4, 8)
        Me.btnMeasureLive.Name = "btnMeasureLive"
        Me.btnMeasureLive.NormalColor = System.Drawing.Color.Empty
        Me.btnMeasureLive.NormalTextColor = System.Drawing.Color.Empty
        Me.btnMeasureLive.Size = New System.Drawing.Size(116, 48)
        Me.btnMeasureLive.State = False
        Me.btnMeasureLive.TabIndex = 0
        Me.btnMeasureLive.Text = "Live画像検査"
        Me.btnMeasureLive.Theme = Nothing
        Me.btnMeasureLive.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.btnMeasureNext, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.btnMeasurePrev, 0, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(128, 64)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0, 0, 4, 0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(124, 54)
        Me.TableLayoutPanel6.TabIndex = 4
        '
        'btnMeasureNext
        '
        Me.btnMeasureNext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMeasureNext.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnMeasureNext.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnMeasureNext.ForeColor = System.Drawing.Color.Black
        Me.btnMeasureNext.Location = New System.Drawing.Point(66, 3)
        Me.btnMeasureNext.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnMeasureNext.Name = "btnMeasureNext"
        Me.btnMeasureNext.NormalColor = System.Drawing.Color.Empty
        Me.btnMeasureNext.NormalTextColor = System.Drawing.Color.Empty
        Me.btnMeasureNext.Size = New System.Drawing.Size(54, 48)
        Me.btnMeasureNext.State = False
        Me.btnMeasureNext.TabIndex = 3
        Me.btnMeasureNext.Text = "▶"
        Me.btnMeasureNext.Theme = Nothing
        Me.btnMeasureNext.UseVisualStyleBackColor = False
        '
        'btnMeasurePrev
        '
        Me.btnMeasurePrev.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMeasurePrev.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnMeasurePrev.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnMeasurePrev.ForeColor = System.Drawing.Color.Black
        Me.btnMeasurePrev.Location = New System.Drawing.Point(4, 3)
        Me.btnMeasurePrev.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnMeasurePrev.Name = "btnMeasurePrev"
        Me.btnMeasurePrev.NormalColor = System.Drawing.Color.Empty
        Me.btnMeasurePrev.NormalTextColor = System.Drawing.Color.Empty
        Me.btnMeasurePrev.Size = New System.Drawing.Size(54, 48)
        Me.btnMeasurePrev.State = False
        Me.btnMeasurePrev.TabIndex = 2
        Me.btnMeasurePrev.Text = "◀"
        Me.btnMeasurePrev.Theme = Nothing
        Me.btnMeasurePrev.UseVisualStyleBackColor = False
        '
        'btnMeasureFile
        '
        Me.btnMeasureFile.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.btnMeasureFile.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnMeasureFile.ForeColor = System.Drawing.Color.Black
        Me.btnMeasureFile.Location = New System.Drawing.Point(132, 8)
        Me.btnMeasureFile.Margin = New System.Windows.Forms.Padding(4, 8, 8, 3)
        Me.btnMeasureFile.Name = "btnMeasureFile"
        Me.btnMeasureFile.NormalColor = System.Drawing.Color.Empty
        Me.btnMeasureFile.NormalTextColor = System.Drawing.Color.Empty
        Me.btnMeasureFile.Size = New System.Drawing.Size(116, 48)
        Me.btnMeasureFile.State = False
        Me.btnMeasureFile.TabIndex = 1
        Me.btnMeasureFile.Text = "ファイル画像検査"
        Me.btnMeasureFile.Theme = Nothing
        Me.btnMeasureFile.UseVisualStyleBackColor = False
        '
        'NLabel2
        '
        Me.NLabel2.AutoSize = True
        Me.TableLayoutPanel5.SetColumnSpan(Me.NLabel2, 2)
        Me.NLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NLabel2.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.NLabel2.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel2.ForeColor = System.Drawing.Color.White
        Me.NLabel2.Location = New System.Drawing.Point(3, 208)
        Me.NLabel2.Name = "NLabel2"
        Me.NLabel2.Padding = New System.Windows.Forms.Padding(4)
        Me.NLabel2.Size = New System.Drawing.Size(250, 150)
        Me.NLabel2.TabIndex = 7
        Me.NLabel2.Text = "検査時の画像ファイルはセンサ本体に一時的に保存され、[AI学習]で再学習に使用できます。"
        Me.NLabel2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.NLabel2.TextColor = System.Drawing.Color.Empty
        Me.NLabel2.Theme = Nothing
        '
        'lblFileName
        '
        Me.TableLayoutPanel5.SetColumnSpan(Me.lblFileName, 2)
        Me.lblFileName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFileName.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblFileName.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblFileName.ForeColor = System.Drawing.Color.White
        Me.lblFileName.Location = New System.Drawing.Point(3, 118)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(250, 34)
        Me.lblFileName.TabIndex = 8
        Me.lblFileName.TextColor = System.Drawing.Color.Empty
        Me.lblFileName.Theme = Nothing
        Me.lblFileName.UseMnemonic = False
        '
        'pnlSpacer
        '
        Me.pnlSpacer.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel5.SetColumnSpan(Me.pnlSpacer, 2)
        Me.pnlSpacer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSpacer.Location = New System.Drawing.Point(0, 152)
        Me.pnlSpacer.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlSpacer.Name = "pnlSpacer"
        Me.pnlSpacer.Size = New System.Drawing.Size(256, 8)
        Me.pnlSpacer.TabIndex = 9
        '
        'Panel5
        '
        Me.Panel5.AutoSize = True
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel5.Controls.Add(Me.TableLayoutPanel8)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 554)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(256, 60)
        Me.Panel5.TabIndex = 4
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.btnAdvancedSetting, 0, 0)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(0, -2)
        Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(256, 64)
        Me.TableLayoutPanel8.TabIndex = 1
        '
        'btnAdvancedSetting
        '
        Me.btnAdvancedSetting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAdvancedSetting.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnAdvancedSetting.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnAdvancedSetting.ForeColor = System.Drawing.Color.Black
        Me.btnAdvancedSetting.Location = New System.Drawing.Point(8, 8)
        Me.btnAdvancedSetting.Margin = New System.Windows.Forms.Padding(8)
        Me.btnAdvancedSetting.Name = "btnAdvancedSetting"
        Me.btnAdvancedSetting.NormalColor = System.Drawing.Color.Empty
        Me.btnAdvancedSetting.NormalTextColor = System.Drawing.Color.Empty
        Me.btnAdvancedSetting.Size = New System.Drawing.Size(240, 48)
        Me.btnAdvancedSetting.State = False
        Me.btnAdvancedSetting.TabIndex = 0
        Me.btnAdvancedSetting.Text = "拡張設定"
        Me.btnAdvancedSetting.Theme = Nothing
        Me.btnAdvancedSetting.UseVisualStyleBackColor = False
        '
        'NLabel1
        '
        Me.NLabel1.AutoSize = True
        Me.NLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NLabel1.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.NLabel1.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel1.ForeColor = System.Drawing.Color.White
        Me.NLabel1.Location = New System.Drawing.Point(3, 614)
        Me.NLabel1.Name = "NLabel1"
        Me.NLabel1.Size = New System.Drawing.Size(1018, 27)
        Me.NLabel1.TabIndex = 2
        Me.NLabel1.TextColor = System.Drawing.Color.Empty
        Me.NLabel1.Theme = Nothing
        '
        'TestExecute
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MeasureState = FHV7AI_Common.MeasureState.MeasureStart
        Me.Name = "TestExecute"
        Me.Size = New System.Drawing.Size(1024, 641)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.pnlImageWindow.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlImageWindow As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ImageViewControl1 As FHV7AI_Common.ImageViewControl
    Friend WithEvents MeasureImageWindow1 As FHV7AI_Adjust_AiDnnInspectLite.MeasureImageWindowWrapper
    Friend WithEvents NLabel1 As FHV7AI_Common.NLabel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblTotalJudge As FHV7AI_Common.NLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblMeasureTime As FHV7AI_Common.NLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnMeasureLive As FHV7AI_Common.NButton
    Friend WithEvents btnMeasureFile As FHV7AI_Common.NButton
    Friend WithEvents btnMeasurePrev As FHV7AI_Common.NButton
    Friend WithEvents btnMeasureNext As FHV7AI_Common.NButton
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnAdvancedSetting As FHV7AI_Common.NButton
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents NLabel6 As FHV7AI_Common.NLabel
    Friend WithEvents tglRunningMeas As FHV7AI_Common.NToggleSwitch
    Friend WithEvents NLabel2 As FHV7AI_Common.NLabel
    Friend WithEvents lblFileName As FHV7AI_Common.NLabel
    Friend WithEvents pnlSpacer As System.Windows.Forms.Panel
    Friend WithEvents nvpPosScroll As NameValuePair
    Friend WithEvents nvpInspection As NameValuePair

End Class
