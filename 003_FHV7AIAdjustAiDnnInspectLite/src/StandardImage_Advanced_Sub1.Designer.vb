<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StandardImage_Advanced_Sub1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StandardImage_Advanced_Sub1))
        Me.FigureComponent1 = New FHV7AI_Common.FigureComponent(Me.components)
        Me.SetupImageWindow1 = New FZ_CustomControl.SetupImageWindow()
        Me.pnlMeasurementArea = New System.Windows.Forms.TableLayoutPanel()
        Me.btnNext = New FHV7AI_Common.NButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.NLabel7 = New FHV7AI_Common.NLabel()
        Me.NLabel6 = New FHV7AI_Common.NLabel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnModelRegist = New FHV7AI_Common.NButton()
        Me.FigureSelector1 = New FigureSelector()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.NLabel2 = New FHV7AI_Common.NLabel()
        Me.NLabel1 = New FHV7AI_Common.NLabel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.pnlMeasurementArea.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'FigureComponent1
        '
        Me.FigureComponent1.Figure = Nothing
        Me.FigureComponent1.SetupImageWindow = Me.SetupImageWindow1
        Me.FigureComponent1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default
        '
        'SetupImageWindow1
        '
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
        Me.SetupImageWindow1.Margin = New System.Windows.Forms.Padding(20, 0, 20, 20)
        Me.SetupImageWindow1.Name = "SetupImageWindow1"
        Me.SetupImageWindow1.origin = New System.Drawing.Point(0, 0)
        Me.SetupImageWindow1.Size = New System.Drawing.Size(648, 486)
        Me.SetupImageWindow1.subNo = 0
        Me.SetupImageWindow1.TabIndex = 14
        Me.SetupImageWindow1.throughDisp = False
        Me.SetupImageWindow1.TransparentBackground = True
        Me.SetupImageWindow1.unitNo = 0
        Me.SetupImageWindow1.ZoomPosX = 0
        Me.SetupImageWindow1.ZoomPosY = 0
        Me.SetupImageWindow1.ZoomRate = 100.0R
        '
        'pnlMeasurementArea
        '
        Me.pnlMeasurementArea.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlMeasurementArea.ColumnCount = 2
        Me.pnlMeasurementArea.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlMeasurementArea.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 264.0!))
        Me.pnlMeasurementArea.Controls.Add(Me.btnNext, 1, 3)
        Me.pnlMeasurementArea.Controls.Add(Me.Panel2, 0, 0)
        Me.pnlMeasurementArea.Controls.Add(Me.TableLayoutPanel4, 1, 2)
        Me.pnlMeasurementArea.Controls.Add(Me.Panel1, 1, 1)
        Me.pnlMeasurementArea.Controls.Add(Me.Panel5, 0, 1)
        Me.pnlMeasurementArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMeasurementArea.Location = New System.Drawing.Point(0, 0)
        Me.pnlMeasurementArea.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlMeasurementArea.Name = "pnlMeasurementArea"
        Me.pnlMeasurementArea.Padding = New System.Windows.Forms.Padding(3)
        Me.pnlMeasurementArea.RowCount = 4
        Me.pnlMeasurementArea.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.pnlMeasurementArea.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 162.0!))
        Me.pnlMeasurementArea.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlMeasurementArea.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.pnlMeasurementArea.Size = New System.Drawing.Size(959, 593)
        Me.pnlMeasurementArea.TabIndex = 15
        '
        'btnNext
        '
        Me.btnNext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNext.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnNext.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Location = New System.Drawing.Point(695, 539)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.NormalColor = System.Drawing.Color.Empty
        Me.btnNext.NormalTextColor = System.Drawing.Color.Empty
        Me.btnNext.Size = New System.Drawing.Size(258, 48)
        Me.btnNext.State = False
        Me.btnNext.TabIndex = 4
        Me.btnNext.Text = "次へ"
        Me.btnNext.Theme = Nothing
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.pnlMeasurementArea.SetColumnSpan(Me.Panel2, 2)
        Me.Panel2.Controls.Add(Me.NLabel7)
        Me.Panel2.Controls.Add(Me.NLabel6)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(953, 50)
        Me.Panel2.TabIndex = 14
        '
        'NLabel7
        '
        Me.NLabel7.AutoSize = True
        Me.NLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.NLabel7.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.NLabel7.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.NLabel7.ForeColor = System.Drawing.Color.White
        Me.NLabel7.Location = New System.Drawing.Point(0, 25)
        Me.NLabel7.Margin = New System.Windows.Forms.Padding(8)
        Me.NLabel7.Name = "NLabel7"
        Me.NLabel7.Size = New System.Drawing.Size(454, 25)
        Me.NLabel7.TabIndex = 12
        Me.NLabel7.Text = "位置補正の対象物を囲うように図形を登録してください。"
        Me.NLabel7.TextColor = System.Drawing.Color.Empty
        Me.NLabel7.Theme = Nothing
        '
        'NLabel6
        '
        Me.NLabel6.AutoSize = True
        Me.NLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.NLabel6.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.NLabel6.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.NLabel6.ForeColor = System.Drawing.Color.White
        Me.NLabel6.Location = New System.Drawing.Point(0, 0)
        Me.NLabel6.Margin = New System.Windows.Forms.Padding(8)
        Me.NLabel6.Name = "NLabel6"
        Me.NLabel6.Size = New System.Drawing.Size(824, 25)
        Me.NLabel6.TabIndex = 11
        Me.NLabel6.Text = "検査対象が載せられているトレイや土台など、常に視野内に存在するものを位置ずれ対象としてください。"
        Me.NLabel6.TextColor = System.Drawing.Color.Empty
        Me.NLabel6.Theme = Nothing
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.btnModelRegist, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.FigureSelector1, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(695, 218)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(258, 315)
        Me.TableLayoutPanel4.TabIndex = 15
        '
        'btnModelRegist
        '
        Me.btnModelRegist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnModelRegist.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnModelRegist.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnModelRegist.ForeColor = System.Drawing.Color.Black
        Me.btnModelRegist.Location = New System.Drawing.Point(3, 67)
        Me.btnModelRegist.Name = "btnModelRegist"
        Me.btnModelRegist.NormalColor = System.Drawing.Color.Empty
        Me.btnModelRegist.NormalTextColor = System.Drawing.Color.Empty
        Me.btnModelRegist.Size = New System.Drawing.Size(252, 48)
        Me.btnModelRegist.State = False
        Me.btnModelRegist.TabIndex = 1
        Me.btnModelRegist.Text = "登録"
        Me.btnModelRegist.Theme = Nothing
        Me.btnModelRegist.UseVisualStyleBackColor = False
        '
        'FigureSelector1
        '
        Me.FigureSelector1.CircleEnabled = True
        Me.FigureSelector1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FigureSelector1.EnableUnselect = False
        Me.FigureSelector1.FigureKind = 0
        Me.FigureSelector1.Location = New System.Drawing.Point(3, 3)
        Me.FigureSelector1.Name = "FigureSelector1"
        Me.FigureSelector1.PolygonEnabled = True
        Me.FigureSelector1.RectangleEnabled = True
        Me.FigureSelector1.SelectedFigure = FigureSelector.FigureType.None
        Me.FigureSelector1.Size = New System.Drawing.Size(252, 58)
        Me.FigureSelector1.SuppressEvents = False
        Me.FigureSelector1.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(696, 57)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(256, 154)
        Me.Panel1.TabIndex = 13
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel4.Controls.Add(Me.PictureBox2)
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Controls.Add(Me.NLabel2)
        Me.Panel4.Controls.Add(Me.NLabel1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(248, 146)
        Me.Panel4.TabIndex = 12
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(127, 40)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(122, 103)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 40)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(122, 103)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'NLabel2
        '
        Me.NLabel2.AutoSize = True
        Me.NLabel2.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.NLabel2.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel2.ForeColor = System.Drawing.Color.White
        Me.NLabel2.Location = New System.Drawing.Point(132, 17)
        Me.NLabel2.Name = "NLabel2"
        Me.NLabel2.Size = New System.Drawing.Size(96, 19)
        Me.NLabel2.TabIndex = 1
        Me.NLabel2.Text = "悪い図形登録"
        Me.NLabel2.TextColor = System.Drawing.Color.Empty
        Me.NLabel2.Theme = Nothing
        '
        'NLabel1
        '
        Me.NLabel1.AutoSize = True
        Me.NLabel1.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.NLabel1.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel1.ForeColor = System.Drawing.Color.White
        Me.NLabel1.Location = New System.Drawing.Point(11, 17)
        Me.NLabel1.Name = "NLabel1"
        Me.NLabel1.Size = New System.Drawing.Size(96, 19)
        Me.NLabel1.TabIndex = 0
        Me.NLabel1.Text = "良い図形登録"
        Me.NLabel1.TextColor = System.Drawing.Color.Empty
        Me.NLabel1.Theme = Nothing
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.SetupImageWindow1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 53)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(20)
        Me.pnlMeasurementArea.SetRowSpan(Me.Panel5, 3)
        Me.Panel5.Size = New System.Drawing.Size(689, 537)
        Me.Panel5.TabIndex = 16
        '
        'StandardImage_Advanced_Sub1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.pnlMeasurementArea)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "StandardImage_Advanced_Sub1"
        Me.Size = New System.Drawing.Size(959, 593)
        Me.pnlMeasurementArea.ResumeLayout(False)
        Me.pnlMeasurementArea.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FigureComponent1 As FHV7AI_Common.FigureComponent
    Friend WithEvents pnlMeasurementArea As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnNext As FHV7AI_Common.NButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents NLabel7 As FHV7AI_Common.NLabel
    Friend WithEvents NLabel6 As FHV7AI_Common.NLabel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnModelRegist As FHV7AI_Common.NButton
    Friend WithEvents FigureSelector1 As FigureSelector
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NLabel2 As FHV7AI_Common.NLabel
    Friend WithEvents NLabel1 As FHV7AI_Common.NLabel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents SetupImageWindow1 As FZ_CustomControl.SetupImageWindow

End Class
