<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdjustImage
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnAdvancedSetting = New FHV7AI_Common.NButton()
        Me.btnFocus = New FHV7AI_Common.NButton()
        Me.pnlImageWindow = New System.Windows.Forms.TableLayoutPanel()
        Me.SetupImageWindow1 = New FZ_CustomControl.SetupImageWindow()
        Me.SelectBrightness1 = New FHV7AI_Common.SelectBrightness()
        Me.lblExposureTime = New FHV7AI_Common.NLabel()
        Me.FigureComponent1 = New FHV7AI_Common.FigureComponent(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlImageWindow.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblExposureTime, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1024, 641)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 264.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.pnlImageWindow, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1024, 614)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.Controls.Add(Me.btnAdvancedSetting)
        Me.Panel2.Controls.Add(Me.btnFocus)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(764, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(8)
        Me.Panel2.Size = New System.Drawing.Size(256, 614)
        Me.Panel2.TabIndex = 1
        '
        'btnAdvancedSetting
        '
        Me.btnAdvancedSetting.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAdvancedSetting.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnAdvancedSetting.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnAdvancedSetting.ForeColor = System.Drawing.Color.Black
        Me.btnAdvancedSetting.Location = New System.Drawing.Point(8, 558)
        Me.btnAdvancedSetting.Name = "btnAdvancedSetting"
        Me.btnAdvancedSetting.NormalColor = System.Drawing.Color.Empty
        Me.btnAdvancedSetting.NormalTextColor = System.Drawing.Color.Empty
        Me.btnAdvancedSetting.Size = New System.Drawing.Size(240, 48)
        Me.btnAdvancedSetting.State = False
        Me.btnAdvancedSetting.TabIndex = 1
        Me.btnAdvancedSetting.Text = "拡張設定"
        Me.btnAdvancedSetting.Theme = Nothing
        Me.btnAdvancedSetting.UseVisualStyleBackColor = False
        '
        'btnFocus
        '
        Me.btnFocus.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnFocus.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnFocus.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnFocus.ForeColor = System.Drawing.Color.Black
        Me.btnFocus.Location = New System.Drawing.Point(8, 8)
        Me.btnFocus.Margin = New System.Windows.Forms.Padding(20)
        Me.btnFocus.Name = "btnFocus"
        Me.btnFocus.NormalColor = System.Drawing.Color.Empty
        Me.btnFocus.NormalTextColor = System.Drawing.Color.Empty
        Me.btnFocus.Size = New System.Drawing.Size(240, 48)
        Me.btnFocus.State = False
        Me.btnFocus.TabIndex = 0
        Me.btnFocus.Text = "フォーカス設定"
        Me.btnFocus.Theme = Nothing
        Me.btnFocus.UseVisualStyleBackColor = False
        '
        'pnlImageWindow
        '
        Me.pnlImageWindow.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlImageWindow.ColumnCount = 1
        Me.pnlImageWindow.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlImageWindow.Controls.Add(Me.SetupImageWindow1, 0, 0)
        Me.pnlImageWindow.Controls.Add(Me.SelectBrightness1, 0, 1)
        Me.pnlImageWindow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImageWindow.Location = New System.Drawing.Point(4, 0)
        Me.pnlImageWindow.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.pnlImageWindow.Name = "pnlImageWindow"
        Me.pnlImageWindow.RowCount = 2
        Me.pnlImageWindow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlImageWindow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.pnlImageWindow.Size = New System.Drawing.Size(752, 614)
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
        Me.SetupImageWindow1.FrameWidth = CType(2, UInteger)
        Me.SetupImageWindow1.Image = Nothing
        Me.SetupImageWindow1.ImageGraphic = Nothing
        Me.SetupImageWindow1.Location = New System.Drawing.Point(20, 20)
        Me.SetupImageWindow1.magnification = -1.0R
        Me.SetupImageWindow1.Margin = New System.Windows.Forms.Padding(20, 20, 20, 0)
        Me.SetupImageWindow1.MinimumSize = New System.Drawing.Size(10, 10)
        Me.SetupImageWindow1.Name = "SetupImageWindow1"
        Me.SetupImageWindow1.origin = New System.Drawing.Point(0, 0)
        Me.SetupImageWindow1.Size = New System.Drawing.Size(712, 540)
        Me.SetupImageWindow1.subNo = 0
        Me.SetupImageWindow1.TabIndex = 4
        Me.SetupImageWindow1.throughDisp = False
        Me.SetupImageWindow1.TransparentBackground = True
        Me.SetupImageWindow1.unitNo = 0
        Me.SetupImageWindow1.ZoomPosX = 0
        Me.SetupImageWindow1.ZoomPosY = 0
        Me.SetupImageWindow1.ZoomRate = 100.0R
        '
        'SelectBrightness1
        '
        Me.SelectBrightness1.CrosslineEnabled = True
        Me.SelectBrightness1.DispCrossLine = False
        Me.SelectBrightness1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SelectBrightness1.level = 3
        Me.SelectBrightness1.Location = New System.Drawing.Point(3, 563)
        Me.SelectBrightness1.Name = "SelectBrightness1"
        Me.SelectBrightness1.Size = New System.Drawing.Size(746, 48)
        Me.SelectBrightness1.TabIndex = 5
        '
        'lblExposureTime
        '
        Me.lblExposureTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblExposureTime.AutoSize = True
        Me.lblExposureTime.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblExposureTime.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblExposureTime.ForeColor = System.Drawing.Color.White
        Me.lblExposureTime.Location = New System.Drawing.Point(24, 618)
        Me.lblExposureTime.Margin = New System.Windows.Forms.Padding(24, 0, 3, 0)
        Me.lblExposureTime.Name = "lblExposureTime"
        Me.lblExposureTime.Size = New System.Drawing.Size(173, 19)
        Me.lblExposureTime.TabIndex = 1
        Me.lblExposureTime.Text = "露光時間 : 12345 msec"
        Me.lblExposureTime.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblExposureTime.TextColor = System.Drawing.Color.Empty
        Me.lblExposureTime.Theme = Nothing
        '
        'FigureComponent1
        '
        Me.FigureComponent1.Figure = Nothing
        Me.FigureComponent1.SetupImageWindow = Me.SetupImageWindow1
        Me.FigureComponent1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        '
        'AdjustImage
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.MeasureState = FHV7AI_Common.MeasureState.NotSet
        Me.Name = "AdjustImage"
        Me.Size = New System.Drawing.Size(1024, 641)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlImageWindow.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnAdvancedSetting As FHV7AI_Common.NButton
    Friend WithEvents btnFocus As FHV7AI_Common.NButton
    Friend WithEvents pnlImageWindow As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SetupImageWindow1 As FZ_CustomControl.SetupImageWindow
    Friend WithEvents SelectBrightness1 As FHV7AI_Common.SelectBrightness
    Friend WithEvents FigureComponent1 As FHV7AI_Common.FigureComponent
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblExposureTime As FHV7AI_Common.NLabel
End Class
