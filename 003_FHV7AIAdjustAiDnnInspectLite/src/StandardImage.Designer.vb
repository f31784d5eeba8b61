Imports FHV7AI_Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StandardImage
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
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.pbStandardImage = New System.Windows.Forms.PictureBox()
        Me.pnlFigureSelector = New System.Windows.Forms.Panel()
        Me.FigureSelector1 = New FHV7AI_Adjust_AiDnnInspectLite.FigureSelector()
        Me.NLabel2 = New FHV7AI_Common.NLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnDeleteMasterImage = New FHV7AI_Common.NButton()
        Me.btnRegisterStandardImage = New FHV7AI_Common.NButton()
        Me.btnRegisterImageFile = New FHV7AI_Common.NButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnAdvancedSetting = New FHV7AI_Common.NButton()
        Me.lblErrorText = New FHV7AI_Common.NLabel()
        Me.pnlImageWindow = New System.Windows.Forms.TableLayoutPanel()
        Me.SetupImageWindow1 = New FZ_CustomControl.SetupImageWindow()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.pnlDispStandardImage = New System.Windows.Forms.Panel()
        Me.lbDispStandardImage = New FHV7AI_Common.NLabel()
        Me.tglDispStandardImage = New FHV7AI_Common.NToggleSwitch()
        Me.ImageViewControl1 = New FHV7AI_Common.ImageViewControl()
        Me.FigureComponent1 = New FHV7AI_Common.FigureComponent(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        CType(Me.pbStandardImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFigureSelector.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnlImageWindow.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnlDispStandardImage.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1024, 642)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 264.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.pnlImageWindow, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1024, 615)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel6, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.pnlFigureSelector, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel4, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.lblErrorText, 0, 3)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(764, 0)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 5
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 104.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(256, 615)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 1
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.pbStandardImage, 0, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 64)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(256, 200)
        Me.TableLayoutPanel6.TabIndex = 9
        '
        'pbStandardImage
        '
        Me.pbStandardImage.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbStandardImage.BackColor = System.Drawing.Color.Black
        Me.pbStandardImage.Location = New System.Drawing.Point(16, 16)
        Me.pbStandardImage.Margin = New System.Windows.Forms.Padding(0)
        Me.pbStandardImage.Name = "pbStandardImage"
        Me.pbStandardImage.Size = New System.Drawing.Size(224, 168)
        Me.pbStandardImage.TabIndex = 4
        Me.pbStandardImage.TabStop = False
        '
        'pnlFigureSelector
        '
        Me.pnlFigureSelector.Controls.Add(Me.FigureSelector1)
        Me.pnlFigureSelector.Controls.Add(Me.NLabel2)
        Me.pnlFigureSelector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFigureSelector.Location = New System.Drawing.Point(0, 264)
        Me.pnlFigureSelector.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlFigureSelector.Name = "pnlFigureSelector"
        Me.pnlFigureSelector.Padding = New System.Windows.Forms.Padding(8)
        Me.pnlFigureSelector.Size = New System.Drawing.Size(256, 104)
        Me.pnlFigureSelector.TabIndex = 10
        '
        'FigureSelector1
        '
        Me.FigureSelector1.CircleEnabled = True
        Me.FigureSelector1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FigureSelector1.EnableUnselect = False
        Me.FigureSelector1.FigureKind = 0
        Me.FigureSelector1.Location = New System.Drawing.Point(8, 40)
        Me.FigureSelector1.Name = "FigureSelector1"
        Me.FigureSelector1.PolygonEnabled = False
        Me.FigureSelector1.RectangleEnabled = True
        Me.FigureSelector1.SelectedFigure = FHV7AI_Adjust_AiDnnInspectLite.FigureSelector.FigureType.None
        Me.FigureSelector1.Size = New System.Drawing.Size(240, 56)
        Me.FigureSelector1.SuppressEvents = False
        Me.FigureSelector1.TabIndex = 12
        '
        'NLabel2
        '
        Me.NLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.NLabel2.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.NLabel2.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.NLabel2.ForeColor = System.Drawing.Color.White
        Me.NLabel2.Location = New System.Drawing.Point(8, 8)
        Me.NLabel2.Name = "NLabel2"
        Me.NLabel2.Size = New System.Drawing.Size(240, 32)
        Me.NLabel2.TabIndex = 11
        Me.NLabel2.Text = "検査領域図形"
        Me.NLabel2.TextColor = System.Drawing.Color.Empty
        Me.NLabel2.Theme = Nothing
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnRegisterImageFile)
        Me.Panel3.Controls.Add(Me.btnDeleteMasterImage)
        Me.Panel3.Controls.Add(Me.btnRegisterStandardImage)
        Me.Panel3.AutoSize = True
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(8)
        Me.Panel3.Size = New System.Drawing.Size(256, 64)
        Me.Panel3.TabIndex = 12
        '
        'btnDeleteMasterImage
        '
        Me.btnDeleteMasterImage.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnDeleteMasterImage.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnDeleteMasterImage.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnDeleteMasterImage.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteMasterImage.Location = New System.Drawing.Point(8, 56)
        Me.btnDeleteMasterImage.Name = "btnDeleteMasterImage"
        Me.btnDeleteMasterImage.NormalColor = System.Drawing.Color.Empty
        Me.btnDeleteMasterImage.NormalTextColor = System.Drawing.Color.Empty
        Me.btnDeleteMasterImage.Size = New System.Drawing.Size(240, 48)
        Me.btnDeleteMasterImage.State = False
        Me.btnDeleteMasterImage.TabIndex = 10
        Me.btnDeleteMasterImage.Text = "マスタ画像削除"
        Me.btnDeleteMasterImage.Theme = Nothing
        Me.btnDeleteMasterImage.UseVisualStyleBackColor = False
        '
        'btnRegisterStandardImage
        '
        Me.btnRegisterStandardImage.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnRegisterStandardImage.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnRegisterStandardImage.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnRegisterStandardImage.ForeColor = System.Drawing.Color.Black
        Me.btnRegisterStandardImage.Location = New System.Drawing.Point(8, 8)
        Me.btnRegisterStandardImage.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRegisterStandardImage.Name = "btnRegisterStandardImage"
        Me.btnRegisterStandardImage.NormalColor = System.Drawing.Color.Empty
        Me.btnRegisterStandardImage.NormalTextColor = System.Drawing.Color.Empty
        Me.btnRegisterStandardImage.Size = New System.Drawing.Size(240, 48)
        Me.btnRegisterStandardImage.State = False
        Me.btnRegisterStandardImage.TabIndex = 1
        Me.btnRegisterStandardImage.Text = "Live画像登録"
        Me.btnRegisterStandardImage.Theme = Nothing
        Me.btnRegisterStandardImage.UseVisualStyleBackColor = False
        '
        'btnRegisterImageFile
        '
        Me.btnRegisterImageFile.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnRegisterImageFile.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnRegisterImageFile.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnRegisterImageFile.ForeColor = System.Drawing.Color.Black
        Me.btnRegisterImageFile.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRegisterImageFile.Name = "btnRegisterImageFile"
        Me.btnRegisterImageFile.Size = New System.Drawing.Size(240, 48)
        Me.btnRegisterImageFile.TabIndex = 2
        Me.btnRegisterImageFile.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.AutoSize = True
        Me.Panel4.Controls.Add(Me.btnAdvancedSetting)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 551)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(8)
        Me.Panel4.Size = New System.Drawing.Size(256, 64)
        Me.Panel4.TabIndex = 13
        '
        'btnAdvancedSetting
        '
        Me.btnAdvancedSetting.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAdvancedSetting.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnAdvancedSetting.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnAdvancedSetting.ForeColor = System.Drawing.Color.Black
        Me.btnAdvancedSetting.Location = New System.Drawing.Point(8, 8)
        Me.btnAdvancedSetting.Name = "btnAdvancedSetting"
        Me.btnAdvancedSetting.NormalColor = System.Drawing.Color.Empty
        Me.btnAdvancedSetting.NormalTextColor = System.Drawing.Color.Empty
        Me.btnAdvancedSetting.Size = New System.Drawing.Size(240, 48)
        Me.btnAdvancedSetting.State = False
        Me.btnAdvancedSetting.TabIndex = 6
        Me.btnAdvancedSetting.Text = "拡張設定"
        Me.btnAdvancedSetting.Theme = Nothing
        Me.btnAdvancedSetting.UseVisualStyleBackColor = False
        '
        'lblErrorText
        '
        Me.lblErrorText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblErrorText.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lblErrorText.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblErrorText.ForeColor = System.Drawing.Color.Red
        Me.lblErrorText.Location = New System.Drawing.Point(8, 376)
        Me.lblErrorText.Margin = New System.Windows.Forms.Padding(8)
        Me.lblErrorText.Name = "lblErrorText"
        Me.lblErrorText.Size = New System.Drawing.Size(240, 167)
        Me.lblErrorText.TabIndex = 14
        Me.lblErrorText.Text = "検査領域が小さすぎます。"
        Me.lblErrorText.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblErrorText.TextColor = System.Drawing.Color.Red
        Me.lblErrorText.Theme = Nothing
        Me.lblErrorText.Visible = False
        '
        'pnlImageWindow
        '
        Me.pnlImageWindow.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlImageWindow.ColumnCount = 1
        Me.pnlImageWindow.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlImageWindow.Controls.Add(Me.SetupImageWindow1, 0, 0)
        Me.pnlImageWindow.Controls.Add(Me.Panel5, 0, 1)
        Me.pnlImageWindow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImageWindow.Location = New System.Drawing.Point(4, 0)
        Me.pnlImageWindow.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.pnlImageWindow.Name = "pnlImageWindow"
        Me.pnlImageWindow.RowCount = 2
        Me.pnlImageWindow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlImageWindow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.pnlImageWindow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.pnlImageWindow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.pnlImageWindow.Size = New System.Drawing.Size(752, 615)
        Me.pnlImageWindow.TabIndex = 2
        '
        'SetupImageWindow1
        '
        Me.SetupImageWindow1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.SetupImageWindow1.BackColor = System.Drawing.Color.Black
        Me.SetupImageWindow1.DrawColor = System.Drawing.Color.Green
        Me.SetupImageWindow1.DrawWidth = 2
        Me.SetupImageWindow1.FrameColor = System.Drawing.Color.LightBlue
        Me.SetupImageWindow1.FrameVisible = False
        Me.SetupImageWindow1.FrameWidth = CType(2UI, UInteger)
        Me.SetupImageWindow1.Image = Nothing
        Me.SetupImageWindow1.ImageGraphic = Nothing
        Me.SetupImageWindow1.Location = New System.Drawing.Point(20, 20)
        Me.SetupImageWindow1.magnification = -1.0R
        Me.SetupImageWindow1.Margin = New System.Windows.Forms.Padding(20, 20, 20, 0)
        Me.SetupImageWindow1.MinimumSize = New System.Drawing.Size(10, 10)
        Me.SetupImageWindow1.Name = "SetupImageWindow1"
        Me.SetupImageWindow1.origin = New System.Drawing.Point(0, 0)
        Me.SetupImageWindow1.Size = New System.Drawing.Size(712, 541)
        Me.SetupImageWindow1.subNo = 0
        Me.SetupImageWindow1.TabIndex = 4
        Me.SetupImageWindow1.throughDisp = False
        Me.SetupImageWindow1.TransparentBackground = True
        Me.SetupImageWindow1.unitNo = 0
        Me.SetupImageWindow1.ZoomPosX = 0
        Me.SetupImageWindow1.ZoomPosY = 0
        Me.SetupImageWindow1.ZoomRate = 100.0R
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.pnlDispStandardImage)
        Me.Panel5.Controls.Add(Me.ImageViewControl1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 564)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(746, 48)
        Me.Panel5.TabIndex = 5
        '
        'pnlDispStandardImage
        '
        Me.pnlDispStandardImage.Controls.Add(Me.lbDispStandardImage)
        Me.pnlDispStandardImage.Controls.Add(Me.tglDispStandardImage)
        Me.pnlDispStandardImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDispStandardImage.Location = New System.Drawing.Point(0, 0)
        Me.pnlDispStandardImage.Name = "pnlDispStandardImage"
        Me.pnlDispStandardImage.Size = New System.Drawing.Size(562, 48)
        Me.pnlDispStandardImage.TabIndex = 1
        '
        'lbDispStandardImage
        '
        Me.lbDispStandardImage.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbDispStandardImage.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lbDispStandardImage.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lbDispStandardImage.ForeColor = System.Drawing.Color.White
        Me.lbDispStandardImage.Location = New System.Drawing.Point(357, 0)
        Me.lbDispStandardImage.Name = "lbDispStandardImage"
        Me.lbDispStandardImage.Size = New System.Drawing.Size(145, 48)
        Me.lbDispStandardImage.TabIndex = 5
        Me.lbDispStandardImage.Text = "マスタ画像表示"
        Me.lbDispStandardImage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbDispStandardImage.TextColor = System.Drawing.Color.Empty
        Me.lbDispStandardImage.Theme = Nothing
        '
        'tglDispStandardImage
        '
        Me.tglDispStandardImage.Checked = False
        Me.tglDispStandardImage.Dock = System.Windows.Forms.DockStyle.Right
        Me.tglDispStandardImage.KnobColor = System.Drawing.Color.LightGray
        Me.tglDispStandardImage.Location = New System.Drawing.Point(502, 0)
        Me.tglDispStandardImage.Name = "tglDispStandardImage"
        Me.tglDispStandardImage.OffColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tglDispStandardImage.OnColor = System.Drawing.Color.Orange
        Me.tglDispStandardImage.Size = New System.Drawing.Size(60, 48)
        Me.tglDispStandardImage.TabIndex = 4
        Me.tglDispStandardImage.Text = "NToggleSwitch1"
        Me.tglDispStandardImage.Theme = Nothing
        '
        'ImageViewControl1
        '
        Me.ImageViewControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ImageViewControl1.CrosslineEnabled = True
        Me.ImageViewControl1.DispCrossLine = False
        Me.ImageViewControl1.DispPosComp = False
        Me.ImageViewControl1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ImageViewControl1.LiveDisp = False
        Me.ImageViewControl1.LiveStillEnabled = False
        Me.ImageViewControl1.Location = New System.Drawing.Point(562, 0)
        Me.ImageViewControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.ImageViewControl1.Name = "ImageViewControl1"
        Me.ImageViewControl1.PosCompEnabled = False
        Me.ImageViewControl1.Size = New System.Drawing.Size(184, 48)
        Me.ImageViewControl1.TabIndex = 0
        Me.ImageViewControl1.Theme = Nothing
        '
        'FigureComponent1
        '
        Me.FigureComponent1.Figure = Nothing
        Me.FigureComponent1.SetupImageWindow = Me.SetupImageWindow1
        Me.FigureComponent1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default
        '
        'StandardImage
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.MeasureState = FHV7AI_Common.MeasureState.MeasureStart
        Me.Name = "StandardImage"
        Me.Size = New System.Drawing.Size(1024, 642)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        CType(Me.pbStandardImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFigureSelector.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.pnlImageWindow.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.pnlDispStandardImage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents btnRegisterStandardImage As NButton
    Friend WithEvents btnRegisterImageFile As NButton
    Friend WithEvents pbStandardImage As PictureBox
    Friend WithEvents btnAdvancedSetting As NButton
    Friend WithEvents pnlImageWindow As TableLayoutPanel
    Friend WithEvents ImageViewControl1 As ImageViewControl
    Friend WithEvents SetupImageWindow1 As FZ_CustomControl.SetupImageWindow
    Friend WithEvents TableLayoutPanel6 As TableLayoutPanel
    Friend WithEvents pnlFigureSelector As Panel
    Friend WithEvents NLabel2 As NLabel
    Friend WithEvents FigureSelector1 As FigureSelector
    Friend WithEvents FigureComponent1 As FigureComponent
    Friend WithEvents Panel3 As Panel
    Friend WithEvents btnDeleteMasterImage As NButton
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents pnlDispStandardImage As Panel
    Friend WithEvents lbDispStandardImage As NLabel
    Friend WithEvents tglDispStandardImage As NToggleSwitch
    Friend WithEvents lblErrorText As NLabel
End Class
