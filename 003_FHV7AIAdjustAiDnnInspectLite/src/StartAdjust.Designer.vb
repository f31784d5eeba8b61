<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartAdjust
    Inherits FHV7AI_Common.UserControlCommon

    'UserControl は Dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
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
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.lblAIModel = New FHV7AI_Common.NLabel()
        Me.lblAiTraining = New FHV7AI_Common.NLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.pnlImageTray = New System.Windows.Forms.Panel()
        Me.pbStandardImage = New System.Windows.Forms.PictureBox()
        Me.lblPositionCorrect = New FHV7AI_Common.NLabel()
        Me.lblMasterImage = New FHV7AI_Common.NLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lblSortedNgImage = New FHV7AI_Common.NLabel()
        Me.lblSortedOkImage = New FHV7AI_Common.NLabel()
        Me.lblPreSortImage = New FHV7AI_Common.NLabel()
        Me.lblTrainingImage = New FHV7AI_Common.NLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblFocus = New FHV7AI_Common.NLabel()
        Me.lblBrightness = New FHV7AI_Common.NLabel()
        Me.lblImageAdjust = New FHV7AI_Common.NLabel()
        Me.StorageCapacity1 = New FHV7AI_Common.StorageCapacity()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnlImageTray.SuspendLayout()
        CType(Me.pbStandardImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.StorageCapacity1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1024, 641)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel4, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1024, 580)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel4.Controls.Add(Me.TableLayoutPanel6)
        Me.Panel4.Controls.Add(Me.TableLayoutPanel7)
        Me.Panel4.Controls.Add(Me.lblAiTraining)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(516, 207)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(504, 369)
        Me.Panel4.TabIndex = 3
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 179)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(504, 190)
        Me.TableLayoutPanel6.TabIndex = 7
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Panel9, 1, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 35)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(504, 144)
        Me.TableLayoutPanel7.TabIndex = 8
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.lblAIModel)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(48, 0)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(456, 144)
        Me.Panel9.TabIndex = 0
        '
        'lblAIModel
        '
        Me.lblAIModel.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblAIModel.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblAIModel.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblAIModel.ForeColor = System.Drawing.Color.White
        Me.lblAIModel.Location = New System.Drawing.Point(0, 0)
        Me.lblAIModel.Name = "lblAIModel"
        Me.lblAIModel.Size = New System.Drawing.Size(456, 37)
        Me.lblAIModel.TabIndex = 3
        Me.lblAIModel.Text = "学習モデル : なし"
        Me.lblAIModel.TextColor = System.Drawing.Color.Empty
        Me.lblAIModel.Theme = Nothing
        '
        'lblAiTraining
        '
        Me.lblAiTraining.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblAiTraining.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.lblAiTraining.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lblAiTraining.ForeColor = System.Drawing.Color.White
        Me.lblAiTraining.Location = New System.Drawing.Point(0, 0)
        Me.lblAiTraining.Margin = New System.Windows.Forms.Padding(8)
        Me.lblAiTraining.Name = "lblAiTraining"
        Me.lblAiTraining.Size = New System.Drawing.Size(504, 35)
        Me.lblAiTraining.TabIndex = 0
        Me.lblAiTraining.Text = "AI学習実行"
        Me.lblAiTraining.TextColor = System.Drawing.Color.Empty
        Me.lblAiTraining.Theme = Nothing
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel3.Controls.Add(Me.TableLayoutPanel4)
        Me.Panel3.Controls.Add(Me.lblMasterImage)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(4, 207)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(504, 369)
        Me.Panel3.TabIndex = 2
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Panel6, 1, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 35)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(504, 334)
        Me.TableLayoutPanel4.TabIndex = 2
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.pnlImageTray)
        Me.Panel6.Controls.Add(Me.lblPositionCorrect)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(51, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(450, 328)
        Me.Panel6.TabIndex = 0
        '
        'pnlImageTray
        '
        Me.pnlImageTray.Controls.Add(Me.pbStandardImage)
        Me.pnlImageTray.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImageTray.Location = New System.Drawing.Point(0, 0)
        Me.pnlImageTray.Margin = New System.Windows.Forms.Padding(20)
        Me.pnlImageTray.Name = "pnlImageTray"
        Me.pnlImageTray.Size = New System.Drawing.Size(450, 291)
        Me.pnlImageTray.TabIndex = 5
        '
        'pbStandardImage
        '
        Me.pbStandardImage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbStandardImage.BackColor = System.Drawing.Color.Black
        Me.pbStandardImage.Location = New System.Drawing.Point(0, 0)
        Me.pbStandardImage.Name = "pbStandardImage"
        Me.pbStandardImage.Size = New System.Drawing.Size(335, 291)
        Me.pbStandardImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbStandardImage.TabIndex = 0
        Me.pbStandardImage.TabStop = False
        '
        'lblPositionCorrect
        '
        Me.lblPositionCorrect.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPositionCorrect.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblPositionCorrect.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblPositionCorrect.ForeColor = System.Drawing.Color.White
        Me.lblPositionCorrect.Location = New System.Drawing.Point(0, 291)
        Me.lblPositionCorrect.Name = "lblPositionCorrect"
        Me.lblPositionCorrect.Size = New System.Drawing.Size(450, 37)
        Me.lblPositionCorrect.TabIndex = 4
        Me.lblPositionCorrect.Text = "位置ずれ修正 : 設定済み"
        Me.lblPositionCorrect.TextColor = System.Drawing.Color.Empty
        Me.lblPositionCorrect.Theme = Nothing
        '
        'lblMasterImage
        '
        Me.lblMasterImage.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMasterImage.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.lblMasterImage.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lblMasterImage.ForeColor = System.Drawing.Color.White
        Me.lblMasterImage.Location = New System.Drawing.Point(0, 0)
        Me.lblMasterImage.Margin = New System.Windows.Forms.Padding(8)
        Me.lblMasterImage.Name = "lblMasterImage"
        Me.lblMasterImage.Size = New System.Drawing.Size(504, 35)
        Me.lblMasterImage.TabIndex = 0
        Me.lblMasterImage.Text = "マスタ画像登録"
        Me.lblMasterImage.TextColor = System.Drawing.Color.Empty
        Me.lblMasterImage.Theme = Nothing
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.Controls.Add(Me.TableLayoutPanel5)
        Me.Panel2.Controls.Add(Me.lblTrainingImage)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(516, 4)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(504, 195)
        Me.Panel2.TabIndex = 1
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Panel7, 1, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 35)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(504, 160)
        Me.TableLayoutPanel5.TabIndex = 2
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.lblSortedNgImage)
        Me.Panel7.Controls.Add(Me.lblSortedOkImage)
        Me.Panel7.Controls.Add(Me.lblPreSortImage)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(48, 0)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(456, 160)
        Me.Panel7.TabIndex = 0
        '
        'lblSortedNgImage
        '
        Me.lblSortedNgImage.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSortedNgImage.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblSortedNgImage.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblSortedNgImage.ForeColor = System.Drawing.Color.White
        Me.lblSortedNgImage.Location = New System.Drawing.Point(0, 74)
        Me.lblSortedNgImage.Name = "lblSortedNgImage"
        Me.lblSortedNgImage.Size = New System.Drawing.Size(456, 37)
        Me.lblSortedNgImage.TabIndex = 2
        Me.lblSortedNgImage.Text = "振り分け後、NG画像：〇枚"
        Me.lblSortedNgImage.TextColor = System.Drawing.Color.Empty
        Me.lblSortedNgImage.Theme = Nothing
        '
        'lblSortedOkImage
        '
        Me.lblSortedOkImage.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSortedOkImage.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblSortedOkImage.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblSortedOkImage.ForeColor = System.Drawing.Color.White
        Me.lblSortedOkImage.Location = New System.Drawing.Point(0, 37)
        Me.lblSortedOkImage.Name = "lblSortedOkImage"
        Me.lblSortedOkImage.Size = New System.Drawing.Size(456, 37)
        Me.lblSortedOkImage.TabIndex = 1
        Me.lblSortedOkImage.Text = "振り分け後、OK画像：〇枚"
        Me.lblSortedOkImage.TextColor = System.Drawing.Color.Empty
        Me.lblSortedOkImage.Theme = Nothing
        '
        'lblPreSortImage
        '
        Me.lblPreSortImage.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPreSortImage.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblPreSortImage.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblPreSortImage.ForeColor = System.Drawing.Color.White
        Me.lblPreSortImage.Location = New System.Drawing.Point(0, 0)
        Me.lblPreSortImage.Name = "lblPreSortImage"
        Me.lblPreSortImage.Size = New System.Drawing.Size(456, 37)
        Me.lblPreSortImage.TabIndex = 0
        Me.lblPreSortImage.Text = "振り分け前画像：〇枚"
        Me.lblPreSortImage.TextColor = System.Drawing.Color.Empty
        Me.lblPreSortImage.Theme = Nothing
        '
        'lblTrainingImage
        '
        Me.lblTrainingImage.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTrainingImage.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.lblTrainingImage.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lblTrainingImage.ForeColor = System.Drawing.Color.White
        Me.lblTrainingImage.Location = New System.Drawing.Point(0, 0)
        Me.lblTrainingImage.Margin = New System.Windows.Forms.Padding(8)
        Me.lblTrainingImage.Name = "lblTrainingImage"
        Me.lblTrainingImage.Size = New System.Drawing.Size(504, 35)
        Me.lblTrainingImage.TabIndex = 0
        Me.lblTrainingImage.Text = "学習画像"
        Me.lblTrainingImage.TextColor = System.Drawing.Color.Empty
        Me.lblTrainingImage.Theme = Nothing
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel1.Controls.Add(Me.lblImageAdjust)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(504, 195)
        Me.Panel1.TabIndex = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel5, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 35)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(504, 160)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lblFocus)
        Me.Panel5.Controls.Add(Me.lblBrightness)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(48, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(456, 160)
        Me.Panel5.TabIndex = 0
        '
        'lblFocus
        '
        Me.lblFocus.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblFocus.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblFocus.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblFocus.ForeColor = System.Drawing.Color.White
        Me.lblFocus.Location = New System.Drawing.Point(0, 37)
        Me.lblFocus.Name = "lblFocus"
        Me.lblFocus.Size = New System.Drawing.Size(456, 37)
        Me.lblFocus.TabIndex = 1
        Me.lblFocus.Text = "フォーカス調整：実行済み"
        Me.lblFocus.TextColor = System.Drawing.Color.Empty
        Me.lblFocus.Theme = Nothing
        '
        'lblBrightness
        '
        Me.lblBrightness.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblBrightness.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblBrightness.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblBrightness.ForeColor = System.Drawing.Color.White
        Me.lblBrightness.Location = New System.Drawing.Point(0, 0)
        Me.lblBrightness.Name = "lblBrightness"
        Me.lblBrightness.Size = New System.Drawing.Size(456, 37)
        Me.lblBrightness.TabIndex = 0
        Me.lblBrightness.Text = "明るさ設定：レベル５"
        Me.lblBrightness.TextColor = System.Drawing.Color.Empty
        Me.lblBrightness.Theme = Nothing
        '
        'lblImageAdjust
        '
        Me.lblImageAdjust.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblImageAdjust.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.lblImageAdjust.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lblImageAdjust.ForeColor = System.Drawing.Color.White
        Me.lblImageAdjust.Location = New System.Drawing.Point(0, 0)
        Me.lblImageAdjust.Margin = New System.Windows.Forms.Padding(8)
        Me.lblImageAdjust.Name = "lblImageAdjust"
        Me.lblImageAdjust.Size = New System.Drawing.Size(504, 35)
        Me.lblImageAdjust.TabIndex = 0
        Me.lblImageAdjust.Text = "画像調整"
        Me.lblImageAdjust.TextColor = System.Drawing.Color.Empty
        Me.lblImageAdjust.Theme = Nothing
        '
        'StorageCapacity1
        '
        Me.StorageCapacity1.BarMargin = New System.Windows.Forms.Padding(20)
        Me.StorageCapacity1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StorageCapacity1.Location = New System.Drawing.Point(3, 583)
        Me.StorageCapacity1.Name = "StorageCapacity1"
        Me.StorageCapacity1.Size = New System.Drawing.Size(1018, 55)
        Me.StorageCapacity1.TabIndex = 1
        Me.StorageCapacity1.Theme = Nothing
        '
        'StartAdjust
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MeasureState = FHV7AI_Common.MeasureState.MeasureStop
        Me.Name = "StartAdjust"
        Me.Size = New System.Drawing.Size(1024, 641)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.pnlImageTray.ResumeLayout(False)
        CType(Me.pbStandardImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblAiTraining As FHV7AI_Common.NLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblMasterImage As FHV7AI_Common.NLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblTrainingImage As FHV7AI_Common.NLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblImageAdjust As FHV7AI_Common.NLabel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lblFocus As FHV7AI_Common.NLabel
    Friend WithEvents lblBrightness As FHV7AI_Common.NLabel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents pbStandardImage As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lblSortedNgImage As FHV7AI_Common.NLabel
    Friend WithEvents lblSortedOkImage As FHV7AI_Common.NLabel
    Friend WithEvents lblPreSortImage As FHV7AI_Common.NLabel
    Friend WithEvents lblAIModel As FHV7AI_Common.NLabel
    Friend WithEvents lblPositionCorrect As FHV7AI_Common.NLabel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents pnlImageTray As System.Windows.Forms.Panel
    Friend WithEvents StorageCapacity1 As FHV7AI_Common.StorageCapacity

End Class
