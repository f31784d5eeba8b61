<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDI_FHV7AI_RunMode
    Inherits FZ_PanDA.FZ_PanDA_MDIBase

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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ThemeDefault1 As FHV7AI_Common.ThemeDefault = New FHV7AI_Common.ThemeDefault
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.btnSwitch = New FHV7AI_Common.NButton
        Me.ThemeComponent1 = New FHV7AI_Common.ThemeComponent(Me.components)
        Me.btnAdjust = New FHV7AI_Common.NButton
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.pnlStatics = New System.Windows.Forms.Panel
        Me.areaStatistics = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlStaticsTitle = New System.Windows.Forms.Panel
        Me.btnResetStatistics = New FHV7AI_Common.NButton
        Me.lbStatistics = New FHV7AI_Common.NLabel
        Me.pnlSpacer = New System.Windows.Forms.Panel
        Me.pnlUnitJudge = New System.Windows.Forms.Panel
        Me.areaResult = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblUnitJudge = New FHV7AI_Common.NLabel
        Me.pnlSpacer2 = New System.Windows.Forms.Panel
        Me.pnlTotalJudge = New System.Windows.Forms.Panel
        Me.lblJudge = New FHV7AI_Common.NLabel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblMeasureTime = New FHV7AI_Common.NLabel
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.lbMode = New FHV7AI_Common.NLabel
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.lblProgram = New FHV7AI_Common.NLabel
        Me.lblJob = New FHV7AI_Common.NLabel
        Me.pnlImageWindow = New System.Windows.Forms.Panel
        Me.MeasureImageWindow1 = New FZ_CustomControl.MeasureImageWindow
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlStatics.SuspendLayout()
        Me.pnlStaticsTitle.SuspendLayout()
        Me.pnlUnitJudge.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlTotalJudge.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.pnlImageWindow.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 62.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1264, 761)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.btnSwitch, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.btnAdjust, 2, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 702)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(1258, 56)
        Me.TableLayoutPanel4.TabIndex = 1
        '
        'btnSwitch
        '
        Me.btnSwitch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSwitch.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnSwitch.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnSwitch.ForeColor = System.Drawing.Color.Black
        Me.btnSwitch.Location = New System.Drawing.Point(861, 3)
        Me.btnSwitch.Name = "btnSwitch"
        Me.btnSwitch.NormalColor = System.Drawing.Color.Empty
        Me.btnSwitch.NormalTextColor = System.Drawing.Color.Empty
        Me.btnSwitch.Size = New System.Drawing.Size(194, 50)
        Me.btnSwitch.State = False
        Me.btnSwitch.TabIndex = 0
        Me.btnSwitch.Text = "設定切り替え"
        Me.btnSwitch.Theme = Me.ThemeComponent1
        Me.btnSwitch.UseVisualStyleBackColor = False
        Me.btnSwitch.Visible = False
        '
        'ThemeComponent1
        '
        Me.ThemeComponent1.Theme = ThemeDefault1
        '
        'btnAdjust
        '
        Me.btnAdjust.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAdjust.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnAdjust.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnAdjust.ForeColor = System.Drawing.Color.Black
        Me.btnAdjust.Location = New System.Drawing.Point(1061, 3)
        Me.btnAdjust.Name = "btnAdjust"
        Me.btnAdjust.NormalColor = System.Drawing.Color.Empty
        Me.btnAdjust.NormalTextColor = System.Drawing.Color.Empty
        Me.btnAdjust.Size = New System.Drawing.Size(194, 50)
        Me.btnAdjust.State = False
        Me.btnAdjust.TabIndex = 1
        Me.btnAdjust.Text = "調整する"
        Me.btnAdjust.Theme = Me.ThemeComponent1
        Me.btnAdjust.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 512.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel5, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1258, 693)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.pnlStatics)
        Me.Panel2.Controls.Add(Me.pnlSpacer)
        Me.Panel2.Controls.Add(Me.pnlUnitJudge)
        Me.Panel2.Controls.Add(Me.pnlSpacer2)
        Me.Panel2.Controls.Add(Me.pnlTotalJudge)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(749, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(506, 687)
        Me.Panel2.TabIndex = 1
        '
        'pnlStatics
        '
        Me.pnlStatics.AutoSize = True
        Me.pnlStatics.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlStatics.Controls.Add(Me.areaStatistics)
        Me.pnlStatics.Controls.Add(Me.pnlStaticsTitle)
        Me.pnlStatics.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlStatics.Location = New System.Drawing.Point(0, 248)
        Me.pnlStatics.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlStatics.Name = "pnlStatics"
        Me.pnlStatics.Size = New System.Drawing.Size(506, 94)
        Me.pnlStatics.TabIndex = 4
        '
        'areaStatistics
        '
        Me.areaStatistics.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.areaStatistics.BackColor = System.Drawing.Color.Transparent
        Me.areaStatistics.Dock = System.Windows.Forms.DockStyle.Top
        Me.areaStatistics.Location = New System.Drawing.Point(0, 44)
        Me.areaStatistics.Name = "areaStatistics"
        Me.areaStatistics.Size = New System.Drawing.Size(506, 50)
        Me.areaStatistics.TabIndex = 0
        '
        'pnlStaticsTitle
        '
        Me.pnlStaticsTitle.Controls.Add(Me.btnResetStatistics)
        Me.pnlStaticsTitle.Controls.Add(Me.lbStatistics)
        Me.pnlStaticsTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlStaticsTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnlStaticsTitle.Name = "pnlStaticsTitle"
        Me.pnlStaticsTitle.Size = New System.Drawing.Size(506, 44)
        Me.pnlStaticsTitle.TabIndex = 0
        '
        'btnResetStatistics
        '
        Me.btnResetStatistics.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnResetStatistics.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnResetStatistics.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnResetStatistics.ForeColor = System.Drawing.Color.Black
        Me.btnResetStatistics.Location = New System.Drawing.Point(431, 0)
        Me.btnResetStatistics.Name = "btnResetStatistics"
        Me.btnResetStatistics.NormalColor = System.Drawing.Color.Empty
        Me.btnResetStatistics.NormalTextColor = System.Drawing.Color.Empty
        Me.btnResetStatistics.Size = New System.Drawing.Size(75, 44)
        Me.btnResetStatistics.State = False
        Me.btnResetStatistics.TabIndex = 1
        Me.btnResetStatistics.Text = "クリア"
        Me.btnResetStatistics.Theme = Me.ThemeComponent1
        Me.btnResetStatistics.UseVisualStyleBackColor = False
        '
        'lbStatistics
        '
        Me.lbStatistics.AutoSize = True
        Me.lbStatistics.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbStatistics.Font = New System.Drawing.Font("Meiryo UI", 23.0!)
        Me.lbStatistics.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lbStatistics.ForeColor = System.Drawing.Color.White
        Me.lbStatistics.Location = New System.Drawing.Point(0, 0)
        Me.lbStatistics.Name = "lbStatistics"
        Me.lbStatistics.Size = New System.Drawing.Size(141, 40)
        Me.lbStatistics.TabIndex = 0
        Me.lbStatistics.Text = "統計情報"
        Me.lbStatistics.TextColor = System.Drawing.Color.Empty
        Me.lbStatistics.Theme = Me.ThemeComponent1
        '
        'pnlSpacer
        '
        Me.pnlSpacer.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSpacer.Location = New System.Drawing.Point(0, 232)
        Me.pnlSpacer.Name = "pnlSpacer"
        Me.pnlSpacer.Size = New System.Drawing.Size(506, 16)
        Me.pnlSpacer.TabIndex = 6
        '
        'pnlUnitJudge
        '
        Me.pnlUnitJudge.AutoSize = True
        Me.pnlUnitJudge.Controls.Add(Me.areaResult)
        Me.pnlUnitJudge.Controls.Add(Me.Panel1)
        Me.pnlUnitJudge.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUnitJudge.Location = New System.Drawing.Point(0, 144)
        Me.pnlUnitJudge.Name = "pnlUnitJudge"
        Me.pnlUnitJudge.Size = New System.Drawing.Size(506, 88)
        Me.pnlUnitJudge.TabIndex = 5
        '
        'areaResult
        '
        Me.areaResult.BackColor = System.Drawing.Color.Transparent
        Me.areaResult.Dock = System.Windows.Forms.DockStyle.Top
        Me.areaResult.Location = New System.Drawing.Point(0, 44)
        Me.areaResult.Name = "areaResult"
        Me.areaResult.Size = New System.Drawing.Size(506, 44)
        Me.areaResult.TabIndex = 8
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblUnitJudge)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(506, 44)
        Me.Panel1.TabIndex = 1
        '
        'lblUnitJudge
        '
        Me.lblUnitJudge.AutoSize = True
        Me.lblUnitJudge.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblUnitJudge.Font = New System.Drawing.Font("Meiryo UI", 23.0!)
        Me.lblUnitJudge.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblUnitJudge.ForeColor = System.Drawing.Color.White
        Me.lblUnitJudge.Location = New System.Drawing.Point(0, 0)
        Me.lblUnitJudge.Name = "lblUnitJudge"
        Me.lblUnitJudge.Size = New System.Drawing.Size(141, 40)
        Me.lblUnitJudge.TabIndex = 1
        Me.lblUnitJudge.Text = "個別判定"
        Me.lblUnitJudge.TextColor = System.Drawing.Color.Empty
        Me.lblUnitJudge.Theme = Me.ThemeComponent1
        '
        'pnlSpacer2
        '
        Me.pnlSpacer2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSpacer2.Location = New System.Drawing.Point(0, 128)
        Me.pnlSpacer2.Name = "pnlSpacer2"
        Me.pnlSpacer2.Size = New System.Drawing.Size(506, 16)
        Me.pnlSpacer2.TabIndex = 7
        '
        'pnlTotalJudge
        '
        Me.pnlTotalJudge.Controls.Add(Me.lblJudge)
        Me.pnlTotalJudge.Controls.Add(Me.Panel3)
        Me.pnlTotalJudge.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTotalJudge.Location = New System.Drawing.Point(0, 0)
        Me.pnlTotalJudge.Name = "pnlTotalJudge"
        Me.pnlTotalJudge.Size = New System.Drawing.Size(506, 128)
        Me.pnlTotalJudge.TabIndex = 7
        '
        'lblJudge
        '
        Me.lblJudge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblJudge.Font = New System.Drawing.Font("Meiryo UI", 54.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJudge.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lblJudge.ForeColor = System.Drawing.Color.White
        Me.lblJudge.Location = New System.Drawing.Point(0, 0)
        Me.lblJudge.Name = "lblJudge"
        Me.lblJudge.Size = New System.Drawing.Size(506, 88)
        Me.lblJudge.TabIndex = 6
        Me.lblJudge.Text = "--"
        Me.lblJudge.TextColor = System.Drawing.Color.Empty
        Me.lblJudge.Theme = Me.ThemeComponent1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblMeasureTime)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 88)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(506, 40)
        Me.Panel3.TabIndex = 7
        '
        'lblMeasureTime
        '
        Me.lblMeasureTime.AutoSize = True
        Me.lblMeasureTime.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblMeasureTime.Font = New System.Drawing.Font("Meiryo UI", 23.0!)
        Me.lblMeasureTime.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblMeasureTime.ForeColor = System.Drawing.Color.White
        Me.lblMeasureTime.Location = New System.Drawing.Point(0, 0)
        Me.lblMeasureTime.Name = "lblMeasureTime"
        Me.lblMeasureTime.Size = New System.Drawing.Size(141, 40)
        Me.lblMeasureTime.TabIndex = 1
        Me.lblMeasureTime.Text = "計測時間"
        Me.lblMeasureTime.TextColor = System.Drawing.Color.Empty
        Me.lblMeasureTime.Theme = Me.ThemeComponent1
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel7, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.pnlImageWindow, 0, 1)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 129.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(746, 693)
        Me.TableLayoutPanel5.TabIndex = 1
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.lbMode, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel8, 0, 1)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 63.0137!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 36.9863!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(746, 129)
        Me.TableLayoutPanel7.TabIndex = 4
        '
        'lbMode
        '
        Me.lbMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbMode.Font = New System.Drawing.Font("Meiryo UI", 32.0!, System.Drawing.FontStyle.Bold)
        Me.lbMode.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lbMode.ForeColor = System.Drawing.Color.White
        Me.lbMode.Location = New System.Drawing.Point(20, 0)
        Me.lbMode.Margin = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.lbMode.Name = "lbMode"
        Me.lbMode.Size = New System.Drawing.Size(726, 81)
        Me.lbMode.TabIndex = 0
        Me.lbMode.Text = "運転"
        Me.lbMode.TextColor = System.Drawing.Color.Empty
        Me.lbMode.Theme = Me.ThemeComponent1
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.lblProgram, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.lblJob, 0, 0)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(3, 84)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(740, 42)
        Me.TableLayoutPanel8.TabIndex = 3
        '
        'lblProgram
        '
        Me.lblProgram.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblProgram.Font = New System.Drawing.Font("Meiryo UI", 23.0!)
        Me.lblProgram.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblProgram.ForeColor = System.Drawing.Color.White
        Me.lblProgram.Location = New System.Drawing.Point(390, 0)
        Me.lblProgram.Margin = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.lblProgram.Name = "lblProgram"
        Me.lblProgram.Size = New System.Drawing.Size(350, 42)
        Me.lblProgram.TabIndex = 3
        Me.lblProgram.Text = "AI異物検査"
        Me.lblProgram.TextColor = System.Drawing.Color.Empty
        Me.lblProgram.Theme = Me.ThemeComponent1
        '
        'lblJob
        '
        Me.lblJob.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblJob.Font = New System.Drawing.Font("Meiryo UI", 23.0!)
        Me.lblJob.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblJob.ForeColor = System.Drawing.Color.White
        Me.lblJob.Location = New System.Drawing.Point(20, 0)
        Me.lblJob.Margin = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.lblJob.Name = "lblJob"
        Me.lblJob.Size = New System.Drawing.Size(350, 42)
        Me.lblJob.TabIndex = 2
        Me.lblJob.Text = "0.XXXX"
        Me.lblJob.TextColor = System.Drawing.Color.Empty
        Me.lblJob.Theme = Me.ThemeComponent1
        '
        'pnlImageWindow
        '
        Me.pnlImageWindow.Controls.Add(Me.MeasureImageWindow1)
        Me.pnlImageWindow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImageWindow.Location = New System.Drawing.Point(3, 132)
        Me.pnlImageWindow.Name = "pnlImageWindow"
        Me.pnlImageWindow.Size = New System.Drawing.Size(740, 558)
        Me.pnlImageWindow.TabIndex = 5
        '
        'MeasureImageWindow1
        '
        Me.MeasureImageWindow1.BackColor = System.Drawing.Color.Black
        Me.MeasureImageWindow1.FrameColor = System.Drawing.Color.LightBlue
        Me.MeasureImageWindow1.FrameVisible = False
        Me.MeasureImageWindow1.FrameWidth = CType(2, UInteger)
        Me.MeasureImageWindow1.Location = New System.Drawing.Point(16, 16)
        Me.MeasureImageWindow1.Name = "MeasureImageWindow1"
        Me.MeasureImageWindow1.Size = New System.Drawing.Size(720, 540)
        Me.MeasureImageWindow1.TabIndex = 0
        '
        'MDI_FHV7AI_RunMode
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1264, 761)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "MDI_FHV7AI_RunMode"
        Me.Text = "MDI_FHV7AI_RunMode"
        Me.Controls.SetChildIndex(Me.TableLayoutPanel1, 0)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlStatics.ResumeLayout(False)
        Me.pnlStaticsTitle.ResumeLayout(False)
        Me.pnlStaticsTitle.PerformLayout()
        Me.pnlUnitJudge.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlTotalJudge.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.pnlImageWindow.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ThemeComponent1 As FHV7AI_Common.ThemeComponent
    Friend WithEvents btnExecMeas As FHV7AI_Common.NButton
    Friend WithEvents NButton1 As FHV7AI_Common.NButton
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnSwitch As FHV7AI_Common.NButton
    Friend WithEvents btnAdjust As FHV7AI_Common.NButton
    Friend WithEvents pnlStatics As System.Windows.Forms.Panel
    Friend WithEvents pnlStaticsTitle As System.Windows.Forms.Panel
    Friend WithEvents btnResetStatistics As FHV7AI_Common.NButton
    Friend WithEvents lbStatistics As FHV7AI_Common.NLabel
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlUnitJudge As System.Windows.Forms.Panel
    Friend WithEvents lblJudge As FHV7AI_Common.NLabel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbMode As FHV7AI_Common.NLabel
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblProgram As FHV7AI_Common.NLabel
    Friend WithEvents lblJob As FHV7AI_Common.NLabel
    Friend WithEvents pnlImageWindow As System.Windows.Forms.Panel
    Friend WithEvents MeasureImageWindow1 As FZ_CustomControl.MeasureImageWindow
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pnlSpacer As System.Windows.Forms.Panel
    Friend WithEvents pnlSpacer2 As System.Windows.Forms.Panel
    Friend WithEvents pnlTotalJudge As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblMeasureTime As FHV7AI_Common.NLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblUnitJudge As FHV7AI_Common.NLabel
    Friend WithEvents areaStatistics As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents areaResult As System.Windows.Forms.FlowLayoutPanel
End Class
