Imports FHV7AI_Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CaptureImages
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
        TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        NLabel1 = New FHV7AI_Common.NLabel()
        TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        pnlImageWindow = New System.Windows.Forms.TableLayoutPanel()
        MeasureImageWindow1 = New MeasureImageWindowWrapper()
        ImageViewControl1 = New FHV7AI_Common.ImageViewControl()
        TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Panel1 = New System.Windows.Forms.Panel()
        rdoManualMultiple = New System.Windows.Forms.RadioButton()
        rdoExternalSingle = New System.Windows.Forms.RadioButton()
        rdoManualSingle = New System.Windows.Forms.RadioButton()
        NLabel2 = New FHV7AI_Common.NLabel()
        Panel3 = New System.Windows.Forms.Panel()
        pnlManualSingle = New System.Windows.Forms.Panel()
        btnRegistUncat = New FHV7AI_Common.NButton()
        btnRegistNoJudge = New FHV7AI_Common.NButton()
        btnRegistNg = New FHV7AI_Common.NButton()
        btnRegistOk = New FHV7AI_Common.NButton()
        lblRegisterLiveImage = New FHV7AI_Common.NLabel()
        pnlExternalSingle = New System.Windows.Forms.Panel()
        NLabel7 = New FHV7AI_Common.NLabel()
        NLabel4 = New FHV7AI_Common.NLabel()
        pnlManualMultiple = New System.Windows.Forms.Panel()
        NLabel8 = New FHV7AI_Common.NLabel()
        btnRegistStart = New FHV7AI_Common.NButton()
        NLabel5 = New FHV7AI_Common.NLabel()
        TableLayoutPanel1.SuspendLayout()
        TableLayoutPanel2.SuspendLayout()
        pnlImageWindow.SuspendLayout()
        TableLayoutPanel4.SuspendLayout()
        Panel1.SuspendLayout()
        Panel3.SuspendLayout()
        pnlManualSingle.SuspendLayout()
        pnlExternalSingle.SuspendLayout()
        pnlManualMultiple.SuspendLayout()
        SuspendLayout()
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.ColumnCount = 1
        TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100F))
        TableLayoutPanel1.Controls.Add(NLabel1, 0, 1)
        TableLayoutPanel1.Controls.Add(TableLayoutPanel2, 0, 0)
        TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 2
        TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100F))
        TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27F))
        TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20F))
        TableLayoutPanel1.Size = New System.Drawing.Size(1024, 642)
        TableLayoutPanel1.TabIndex = 1
        ' 
        ' NLabel1
        ' 
        NLabel1.AutoSize = True
        NLabel1.Font = New System.Drawing.Font("Meiryo UI", 11F)
        NLabel1.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        NLabel1.ForeColor = System.Drawing.Color.White
        NLabel1.Location = New System.Drawing.Point(3, 615)
        NLabel1.Name = "NLabel1"
        NLabel1.Size = New System.Drawing.Size(0, 19)
        NLabel1.TabIndex = 3
        NLabel1.TextColor = System.Drawing.Color.Empty
        NLabel1.Theme = Nothing
        ' 
        ' TableLayoutPanel2
        ' 
        TableLayoutPanel2.ColumnCount = 2
        TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100F))
        TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 264F))
        TableLayoutPanel2.Controls.Add(pnlImageWindow, 0, 0)
        TableLayoutPanel2.Controls.Add(TableLayoutPanel4, 1, 0)
        TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        TableLayoutPanel2.Name = "TableLayoutPanel2"
        TableLayoutPanel2.RowCount = 1
        TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100F))
        TableLayoutPanel2.Size = New System.Drawing.Size(1024, 615)
        TableLayoutPanel2.TabIndex = 1
        ' 
        ' pnlImageWindow
        ' 
        pnlImageWindow.BackColor = System.Drawing.Color.FromArgb(CByte(64), CByte(64), CByte(64))
        pnlImageWindow.ColumnCount = 1
        pnlImageWindow.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100F))
        pnlImageWindow.Controls.Add(MeasureImageWindow1, 0, 0)
        pnlImageWindow.Controls.Add(ImageViewControl1, 0, 1)
        pnlImageWindow.Dock = System.Windows.Forms.DockStyle.Fill
        pnlImageWindow.Location = New System.Drawing.Point(4, 0)
        pnlImageWindow.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        pnlImageWindow.Name = "pnlImageWindow"
        pnlImageWindow.RowCount = 2
        pnlImageWindow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100F))
        pnlImageWindow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54F))
        pnlImageWindow.Size = New System.Drawing.Size(752, 615)
        pnlImageWindow.TabIndex = 0
        ' 
        ' MeasureImageWindow1
        ' 
        MeasureImageWindow1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        MeasureImageWindow1.BackColor = System.Drawing.Color.Black
        MeasureImageWindow1.ImageVisible = 0
        MeasureImageWindow1.Location = New System.Drawing.Point(20, 20)
        MeasureImageWindow1.Margin = New System.Windows.Forms.Padding(20, 20, 20, 0)
        MeasureImageWindow1.MinimumSize = New System.Drawing.Size(10, 10)
        MeasureImageWindow1.Name = "MeasureImageWindow1"
        MeasureImageWindow1.Size = New System.Drawing.Size(712, 541)
        MeasureImageWindow1.TabIndex = 3
        MeasureImageWindow1.UnitNo = 0
        MeasureImageWindow1.WindowNo = 32
        ' 
        ' ImageViewControl1
        ' 
        ImageViewControl1.BackColor = System.Drawing.Color.FromArgb(CByte(64), CByte(64), CByte(64))
        ImageViewControl1.CrosslineEnabled = False
        ImageViewControl1.DispCrossLine = False
        ImageViewControl1.DispPosComp = False
        ImageViewControl1.LiveDisp = False
        ImageViewControl1.LiveStillEnabled = True
        ImageViewControl1.Location = New System.Drawing.Point(0, 561)
        ImageViewControl1.Margin = New System.Windows.Forms.Padding(0)
        ImageViewControl1.Name = "ImageViewControl1"
        ImageViewControl1.PosCompEnabled = False
        ImageViewControl1.Size = New System.Drawing.Size(752, 54)
        ImageViewControl1.TabIndex = 0
        ImageViewControl1.Theme = Nothing
        ' 
        ' TableLayoutPanel4
        ' 
        TableLayoutPanel4.ColumnCount = 1
        TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100F))
        TableLayoutPanel4.Controls.Add(Panel1, 0, 0)
        TableLayoutPanel4.Controls.Add(Panel3, 0, 1)
        TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        TableLayoutPanel4.Location = New System.Drawing.Point(760, 0)
        TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        TableLayoutPanel4.Name = "TableLayoutPanel4"
        TableLayoutPanel4.RowCount = 2
        TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100F))
        TableLayoutPanel4.Size = New System.Drawing.Size(264, 615)
        TableLayoutPanel4.TabIndex = 1
        ' 
        ' Panel1
        ' 
        Panel1.AutoSize = True
        Panel1.BackColor = System.Drawing.Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Panel1.Controls.Add(rdoManualMultiple)
        Panel1.Controls.Add(rdoExternalSingle)
        Panel1.Controls.Add(rdoManualSingle)
        Panel1.Controls.Add(NLabel2)
        Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Panel1.Location = New System.Drawing.Point(4, 0)
        Panel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 4)
        Panel1.Name = "Panel1"
        Panel1.Padding = New System.Windows.Forms.Padding(8)
        Panel1.Size = New System.Drawing.Size(256, 145)
        Panel1.TabIndex = 0
        ' 
        ' rdoManualMultiple
        ' 
        rdoManualMultiple.AutoSize = True
        rdoManualMultiple.Dock = System.Windows.Forms.DockStyle.Top
        rdoManualMultiple.Font = New System.Drawing.Font("Meiryo UI", 12F)
        rdoManualMultiple.ForeColor = System.Drawing.Color.White
        rdoManualMultiple.Location = New System.Drawing.Point(8, 105)
        rdoManualMultiple.Name = "rdoManualMultiple"
        rdoManualMultiple.Padding = New System.Windows.Forms.Padding(4)
        rdoManualMultiple.Size = New System.Drawing.Size(240, 32)
        rdoManualMultiple.TabIndex = 3
        rdoManualMultiple.Text = "マニュアル操作で複数枚"
        rdoManualMultiple.UseVisualStyleBackColor = True
        ' 
        ' rdoExternalSingle
        ' 
        rdoExternalSingle.AutoSize = True
        rdoExternalSingle.Dock = System.Windows.Forms.DockStyle.Top
        rdoExternalSingle.Font = New System.Drawing.Font("Meiryo UI", 12F)
        rdoExternalSingle.ForeColor = System.Drawing.Color.White
        rdoExternalSingle.Location = New System.Drawing.Point(8, 73)
        rdoExternalSingle.Name = "rdoExternalSingle"
        rdoExternalSingle.Padding = New System.Windows.Forms.Padding(4)
        rdoExternalSingle.Size = New System.Drawing.Size(240, 32)
        rdoExternalSingle.TabIndex = 2
        rdoExternalSingle.Text = "外部入力で1枚ずつ"
        rdoExternalSingle.UseVisualStyleBackColor = True
        ' 
        ' rdoManualSingle
        ' 
        rdoManualSingle.AutoSize = True
        rdoManualSingle.Checked = True
        rdoManualSingle.Dock = System.Windows.Forms.DockStyle.Top
        rdoManualSingle.Font = New System.Drawing.Font("Meiryo UI", 12F)
        rdoManualSingle.ForeColor = System.Drawing.Color.White
        rdoManualSingle.Location = New System.Drawing.Point(8, 41)
        rdoManualSingle.Name = "rdoManualSingle"
        rdoManualSingle.Padding = New System.Windows.Forms.Padding(4)
        rdoManualSingle.Size = New System.Drawing.Size(240, 32)
        rdoManualSingle.TabIndex = 1
        rdoManualSingle.TabStop = True
        rdoManualSingle.Text = "マニュアル操作で1枚ずつ"
        rdoManualSingle.UseVisualStyleBackColor = True
        ' 
        ' NLabel2
        ' 
        NLabel2.AutoSize = True
        NLabel2.Dock = System.Windows.Forms.DockStyle.Top
        NLabel2.Font = New System.Drawing.Font("Meiryo UI", 15F)
        NLabel2.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        NLabel2.ForeColor = System.Drawing.Color.White
        NLabel2.Location = New System.Drawing.Point(8, 8)
        NLabel2.Name = "NLabel2"
        NLabel2.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        NLabel2.Size = New System.Drawing.Size(92, 33)
        NLabel2.TabIndex = 0
        NLabel2.Text = "撮像方法"
        NLabel2.TextColor = System.Drawing.Color.Empty
        NLabel2.Theme = Nothing
        ' 
        ' Panel3
        ' 
        Panel3.Controls.Add(pnlManualSingle)
        Panel3.Controls.Add(pnlExternalSingle)
        Panel3.Controls.Add(pnlManualMultiple)
        Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Panel3.Location = New System.Drawing.Point(4, 153)
        Panel3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 0)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(256, 462)
        Panel3.TabIndex = 1
        ' 
        ' pnlManualSingle
        ' 
        pnlManualSingle.BackColor = System.Drawing.Color.FromArgb(CByte(64), CByte(64), CByte(64))
        pnlManualSingle.Controls.Add(btnRegistUncat)
        pnlManualSingle.Controls.Add(btnRegistNoJudge)
        pnlManualSingle.Controls.Add(btnRegistNg)
        pnlManualSingle.Controls.Add(btnRegistOk)
        pnlManualSingle.Controls.Add(lblRegisterLiveImage)
        pnlManualSingle.Dock = System.Windows.Forms.DockStyle.Fill
        pnlManualSingle.Location = New System.Drawing.Point(0, 0)
        pnlManualSingle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 0)
        pnlManualSingle.Name = "pnlManualSingle"
        pnlManualSingle.Padding = New System.Windows.Forms.Padding(8)
        pnlManualSingle.Size = New System.Drawing.Size(256, 462)
        pnlManualSingle.TabIndex = 1
        ' 
        ' btnRegistUncat
        ' 
        btnRegistUncat.Dock = System.Windows.Forms.DockStyle.Top
        btnRegistUncat.Font = New System.Drawing.Font("Meiryo UI", 15F)
        btnRegistUncat.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        btnRegistUncat.ForeColor = System.Drawing.Color.Black
        btnRegistUncat.Location = New System.Drawing.Point(8, 185)
        btnRegistUncat.Name = "btnRegistUncat"
        btnRegistUncat.NormalColor = System.Drawing.Color.Empty
        btnRegistUncat.NormalTextColor = System.Drawing.Color.Empty
        btnRegistUncat.Padding = New System.Windows.Forms.Padding(4)
        btnRegistUncat.Size = New System.Drawing.Size(240, 48)
        btnRegistUncat.State = False
        btnRegistUncat.TabIndex = 5
        btnRegistUncat.Text = "登録"
        btnRegistUncat.Theme = Nothing
        btnRegistUncat.UseVisualStyleBackColor = False
        ' 
        ' btnRegistNoJudge
        ' 
        btnRegistNoJudge.Dock = System.Windows.Forms.DockStyle.Top
        btnRegistNoJudge.Font = New System.Drawing.Font("Meiryo UI", 15F)
        btnRegistNoJudge.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        btnRegistNoJudge.ForeColor = System.Drawing.Color.Black
        btnRegistNoJudge.Location = New System.Drawing.Point(8, 137)
        btnRegistNoJudge.Name = "btnRegistNoJudge"
        btnRegistNoJudge.NormalColor = System.Drawing.Color.Empty
        btnRegistNoJudge.NormalTextColor = System.Drawing.Color.Empty
        btnRegistNoJudge.Padding = New System.Windows.Forms.Padding(4)
        btnRegistNoJudge.Size = New System.Drawing.Size(240, 48)
        btnRegistNoJudge.State = False
        btnRegistNoJudge.TabIndex = 4
        btnRegistNoJudge.Text = "判定せずに登録"
        btnRegistNoJudge.Theme = Nothing
        btnRegistNoJudge.UseVisualStyleBackColor = False
        ' 
        ' btnRegistNg
        ' 
        btnRegistNg.Dock = System.Windows.Forms.DockStyle.Top
        btnRegistNg.Font = New System.Drawing.Font("Meiryo UI", 15F)
        btnRegistNg.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        btnRegistNg.ForeColor = System.Drawing.Color.Black
        btnRegistNg.Location = New System.Drawing.Point(8, 89)
        btnRegistNg.Name = "btnRegistNg"
        btnRegistNg.NormalColor = System.Drawing.Color.Empty
        btnRegistNg.NormalTextColor = System.Drawing.Color.Empty
        btnRegistNg.Padding = New System.Windows.Forms.Padding(4)
        btnRegistNg.Size = New System.Drawing.Size(240, 48)
        btnRegistNg.State = False
        btnRegistNg.TabIndex = 3
        btnRegistNg.Text = "NG画像登録"
        btnRegistNg.Theme = Nothing
        btnRegistNg.UseVisualStyleBackColor = False
        ' 
        ' btnRegistOk
        ' 
        btnRegistOk.Dock = System.Windows.Forms.DockStyle.Top
        btnRegistOk.Font = New System.Drawing.Font("Meiryo UI", 15F)
        btnRegistOk.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        btnRegistOk.ForeColor = System.Drawing.Color.Black
        btnRegistOk.Location = New System.Drawing.Point(8, 41)
        btnRegistOk.Name = "btnRegistOk"
        btnRegistOk.NormalColor = System.Drawing.Color.Empty
        btnRegistOk.NormalTextColor = System.Drawing.Color.Empty
        btnRegistOk.Size = New System.Drawing.Size(240, 48)
        btnRegistOk.State = False
        btnRegistOk.TabIndex = 2
        btnRegistOk.Text = "OK画像登録"
        btnRegistOk.Theme = Nothing
        btnRegistOk.UseVisualStyleBackColor = False
        ' 
        ' lblRegisterLiveImage
        ' 
        lblRegisterLiveImage.AutoSize = True
        lblRegisterLiveImage.Dock = System.Windows.Forms.DockStyle.Top
        lblRegisterLiveImage.Font = New System.Drawing.Font("Meiryo UI", 15F)
        lblRegisterLiveImage.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        lblRegisterLiveImage.ForeColor = System.Drawing.Color.White
        lblRegisterLiveImage.Location = New System.Drawing.Point(8, 8)
        lblRegisterLiveImage.Name = "lblRegisterLiveImage"
        lblRegisterLiveImage.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        lblRegisterLiveImage.Size = New System.Drawing.Size(131, 33)
        lblRegisterLiveImage.TabIndex = 1
        lblRegisterLiveImage.Text = "Live画像登録"
        lblRegisterLiveImage.TextColor = System.Drawing.Color.Empty
        lblRegisterLiveImage.Theme = Nothing
        ' 
        ' pnlExternalSingle
        ' 
        pnlExternalSingle.BackColor = System.Drawing.Color.FromArgb(CByte(64), CByte(64), CByte(64))
        pnlExternalSingle.Controls.Add(NLabel7)
        pnlExternalSingle.Controls.Add(NLabel4)
        pnlExternalSingle.Dock = System.Windows.Forms.DockStyle.Fill
        pnlExternalSingle.Location = New System.Drawing.Point(0, 0)
        pnlExternalSingle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 0)
        pnlExternalSingle.Name = "pnlExternalSingle"
        pnlExternalSingle.Padding = New System.Windows.Forms.Padding(8)
        pnlExternalSingle.Size = New System.Drawing.Size(256, 462)
        pnlExternalSingle.TabIndex = 2
        ' 
        ' NLabel7
        ' 
        NLabel7.Dock = System.Windows.Forms.DockStyle.Fill
        NLabel7.Font = New System.Drawing.Font("Meiryo UI", 11F)
        NLabel7.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        NLabel7.ForeColor = System.Drawing.Color.White
        NLabel7.Location = New System.Drawing.Point(8, 41)
        NLabel7.Name = "NLabel7"
        NLabel7.Size = New System.Drawing.Size(240, 413)
        NLabel7.TabIndex = 2
        NLabel7.Text = "外部機器からの「パラレルIOのSTEP信号入力」または「通信コマンド入力」により登録できます。"
        NLabel7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        NLabel7.TextColor = System.Drawing.Color.Empty
        NLabel7.Theme = Nothing
        ' 
        ' NLabel4
        ' 
        NLabel4.AutoSize = True
        NLabel4.Dock = System.Windows.Forms.DockStyle.Top
        NLabel4.Font = New System.Drawing.Font("Meiryo UI", 15F)
        NLabel4.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        NLabel4.ForeColor = System.Drawing.Color.White
        NLabel4.Location = New System.Drawing.Point(8, 8)
        NLabel4.Name = "NLabel4"
        NLabel4.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        NLabel4.Size = New System.Drawing.Size(131, 33)
        NLabel4.TabIndex = 1
        NLabel4.Text = "Live画像登録"
        NLabel4.TextColor = System.Drawing.Color.Empty
        NLabel4.Theme = Nothing
        ' 
        ' pnlManualMultiple
        ' 
        pnlManualMultiple.BackColor = System.Drawing.Color.FromArgb(CByte(64), CByte(64), CByte(64))
        pnlManualMultiple.Controls.Add(NLabel8)
        pnlManualMultiple.Controls.Add(btnRegistStart)
        pnlManualMultiple.Controls.Add(NLabel5)
        pnlManualMultiple.Dock = System.Windows.Forms.DockStyle.Fill
        pnlManualMultiple.Location = New System.Drawing.Point(0, 0)
        pnlManualMultiple.Margin = New System.Windows.Forms.Padding(4, 4, 4, 0)
        pnlManualMultiple.Name = "pnlManualMultiple"
        pnlManualMultiple.Padding = New System.Windows.Forms.Padding(8)
        pnlManualMultiple.Size = New System.Drawing.Size(256, 462)
        pnlManualMultiple.TabIndex = 3
        ' 
        ' NLabel8
        ' 
        NLabel8.Dock = System.Windows.Forms.DockStyle.Fill
        NLabel8.Font = New System.Drawing.Font("Meiryo UI", 11F)
        NLabel8.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        NLabel8.ForeColor = System.Drawing.Color.White
        NLabel8.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        NLabel8.Location = New System.Drawing.Point(8, 89)
        NLabel8.Margin = New System.Windows.Forms.Padding(0)
        NLabel8.Name = "NLabel8"
        NLabel8.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
        NLabel8.Size = New System.Drawing.Size(240, 365)
        NLabel8.TabIndex = 6
        NLabel8.Text = "1枚ずつ登録できないときに、連続して登録することができます。" & vbCrLf & "学習候補の枚数が増えるため、次の画像ファイルを振り分ける操作に時間がかかります。" & vbCrLf
        NLabel8.TextAlign = System.Drawing.ContentAlignment.TopLeft
        NLabel8.TextColor = System.Drawing.Color.Empty
        NLabel8.Theme = Nothing
        ' 
        ' btnRegistStart
        ' 
        btnRegistStart.Dock = System.Windows.Forms.DockStyle.Top
        btnRegistStart.Font = New System.Drawing.Font("Meiryo UI", 15F)
        btnRegistStart.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        btnRegistStart.ForeColor = System.Drawing.Color.Black
        btnRegistStart.Location = New System.Drawing.Point(8, 41)
        btnRegistStart.Name = "btnRegistStart"
        btnRegistStart.NormalColor = System.Drawing.Color.Empty
        btnRegistStart.NormalTextColor = System.Drawing.Color.Empty
        btnRegistStart.Size = New System.Drawing.Size(240, 48)
        btnRegistStart.State = False
        btnRegistStart.TabIndex = 4
        btnRegistStart.Text = "開始"
        btnRegistStart.Theme = Nothing
        btnRegistStart.UseVisualStyleBackColor = False
        ' 
        ' NLabel5
        ' 
        NLabel5.AutoSize = True
        NLabel5.Dock = System.Windows.Forms.DockStyle.Top
        NLabel5.Font = New System.Drawing.Font("Meiryo UI", 15F)
        NLabel5.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        NLabel5.ForeColor = System.Drawing.Color.White
        NLabel5.Location = New System.Drawing.Point(8, 8)
        NLabel5.Name = "NLabel5"
        NLabel5.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        NLabel5.Size = New System.Drawing.Size(171, 33)
        NLabel5.TabIndex = 1
        NLabel5.Text = "連続Live画像登録"
        NLabel5.TextColor = System.Drawing.Color.Empty
        NLabel5.Theme = Nothing
        ' 
        ' CaptureImages
        ' 
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Controls.Add(TableLayoutPanel1)
        MeasureState = FHV7AI_Common.MeasureState.MeasureStart
        Name = "CaptureImages"
        Size = New System.Drawing.Size(1024, 642)
        TableLayoutPanel1.ResumeLayout(False)
        TableLayoutPanel1.PerformLayout()
        TableLayoutPanel2.ResumeLayout(False)
        pnlImageWindow.ResumeLayout(False)
        TableLayoutPanel4.ResumeLayout(False)
        TableLayoutPanel4.PerformLayout()
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        Panel3.ResumeLayout(False)
        pnlManualSingle.ResumeLayout(False)
        pnlManualSingle.PerformLayout()
        pnlExternalSingle.ResumeLayout(False)
        pnlExternalSingle.PerformLayout()
        pnlManualMultiple.ResumeLayout(False)
        pnlManualMultiple.PerformLayout()
        ResumeLayout(False)
    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents pnlImageWindow As TableLayoutPanel
    Friend WithEvents ImageViewControl1 As ImageViewControl
    Friend WithEvents MeasureImageWindow1 As MeasureImageWindowWrapper
    Friend WithEvents NLabel1 As NLabel
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents rdoManualMultiple As RadioButton
    Friend WithEvents rdoExternalSingle As RadioButton
    Friend WithEvents rdoManualSingle As RadioButton
    Friend WithEvents NLabel2 As NLabel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents pnlManualMultiple As Panel
    Friend WithEvents NLabel8 As NLabel
    Friend WithEvents btnRegistStart As NButton
    Friend WithEvents NLabel5 As NLabel
    Friend WithEvents pnlExternalSingle As Panel
    Friend WithEvents NLabel7 As NLabel
    Friend WithEvents NLabel4 As NLabel
    Friend WithEvents pnlManualSingle As Panel
    Friend WithEvents btnRegistNoJudge As NButton
    Friend WithEvents btnRegistNg As NButton
    Friend WithEvents btnRegistOk As NButton
    Friend WithEvents lblRegisterLiveImage As NLabel
    Friend WithEvents btnRegistUncat As NButton
End Class
