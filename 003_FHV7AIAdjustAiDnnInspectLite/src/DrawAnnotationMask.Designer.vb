<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrawAnnotationMask
    Inherits System.Windows.Forms.UserControl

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DrawAnnotationMask))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlImage = New System.Windows.Forms.Panel()
        Me.SetupImageWindow1 = New FZ_CustomControl.SetupImageWindow()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlDrawMode = New System.Windows.Forms.Panel()
        Me.btnErase = New FHV7AI_Common.NButton()
        Me.btnDraw = New FHV7AI_Common.NButton()
        Me.pnlDrawWidth = New System.Windows.Forms.Panel()
        Me.btnDrawWidth80 = New FHV7AI_Common.NButton()
        Me.btnDrawWidth40 = New FHV7AI_Common.NButton()
        Me.btnDrawWidth20 = New FHV7AI_Common.NButton()
        Me.btnDrawWidth10 = New FHV7AI_Common.NButton()
        Me.lblGuidance = New FHV7AI_Common.NLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlImage.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.pnlDrawMode.SuspendLayout()
        Me.pnlDrawWidth.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 136.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.pnlImage, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGuidance, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(896, 602)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'pnlImage
        '
        Me.pnlImage.Controls.Add(Me.SetupImageWindow1)
        Me.pnlImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImage.Location = New System.Drawing.Point(0, 32)
        Me.pnlImage.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Padding = New System.Windows.Forms.Padding(20)
        Me.pnlImage.Size = New System.Drawing.Size(760, 570)
        Me.pnlImage.TabIndex = 0
        '
        'SetupImageWindow1
        '
        Me.SetupImageWindow1.BackColor = System.Drawing.Color.Black
        Me.SetupImageWindow1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SetupImageWindow1.DrawColor = System.Drawing.Color.Green
        Me.SetupImageWindow1.DrawWidth = 2
        Me.SetupImageWindow1.FrameColor = System.Drawing.Color.LightBlue
        Me.SetupImageWindow1.FrameVisible = False
        Me.SetupImageWindow1.FrameWidth = CType(2UI, UInteger)
        Me.SetupImageWindow1.Image = Nothing
        Me.SetupImageWindow1.ImageGraphic = Nothing
        Me.SetupImageWindow1.Location = New System.Drawing.Point(20, 20)
        Me.SetupImageWindow1.magnification = -1.0R
        Me.SetupImageWindow1.Margin = New System.Windows.Forms.Padding(20)
        Me.SetupImageWindow1.Name = "SetupImageWindow1"
        Me.SetupImageWindow1.origin = New System.Drawing.Point(0, 0)
        Me.SetupImageWindow1.Size = New System.Drawing.Size(720, 530)
        Me.SetupImageWindow1.subNo = 0
        Me.SetupImageWindow1.TabIndex = 0
        Me.SetupImageWindow1.throughDisp = False
        Me.SetupImageWindow1.TransparentBackground = True
        Me.SetupImageWindow1.unitNo = -1
        Me.SetupImageWindow1.ZoomPosX = 0
        Me.SetupImageWindow1.ZoomPosY = 0
        Me.SetupImageWindow1.ZoomRate = 100.0R
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.pnlDrawMode, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.pnlDrawWidth, 0, 3)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(760, 32)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 76.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 232.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(136, 570)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'pnlDrawMode
        '
        Me.pnlDrawMode.Controls.Add(Me.btnErase)
        Me.pnlDrawMode.Controls.Add(Me.btnDraw)
        Me.pnlDrawMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDrawMode.Location = New System.Drawing.Point(0, 123)
        Me.pnlDrawMode.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlDrawMode.Name = "pnlDrawMode"
        Me.pnlDrawMode.Padding = New System.Windows.Forms.Padding(8)
        Me.pnlDrawMode.Size = New System.Drawing.Size(136, 76)
        Me.pnlDrawMode.TabIndex = 0
        '
        'btnErase
        '
        Me.btnErase.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnErase.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnErase.FontSize = CType(0, FHV7AI_Common.NButton.FontSizeEnum)
        Me.btnErase.ForeColor = System.Drawing.Color.Black
        Me.btnErase.Image = CType(resources.GetObject("btnErase.Image"), System.Drawing.Image)
        Me.btnErase.Location = New System.Drawing.Point(68, 8)
        Me.btnErase.Name = "btnErase"
        Me.btnErase.NormalColor = System.Drawing.Color.Empty
        Me.btnErase.NormalTextColor = System.Drawing.Color.Empty
        Me.btnErase.Size = New System.Drawing.Size(60, 60)
        Me.btnErase.State = False
        Me.btnErase.TabIndex = 1
        Me.btnErase.Theme = Nothing
        Me.btnErase.UseVisualStyleBackColor = False
        '
        'btnDraw
        '
        Me.btnDraw.BackColor = System.Drawing.Color.Orange
        Me.btnDraw.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnDraw.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnDraw.FontSize = CType(0, FHV7AI_Common.NButton.FontSizeEnum)
        Me.btnDraw.ForeColor = System.Drawing.Color.Black
        Me.btnDraw.Image = CType(resources.GetObject("btnDraw.Image"), System.Drawing.Image)
        Me.btnDraw.Location = New System.Drawing.Point(8, 8)
        Me.btnDraw.Name = "btnDraw"
        Me.btnDraw.NormalColor = System.Drawing.Color.Empty
        Me.btnDraw.NormalTextColor = System.Drawing.Color.Empty
        Me.btnDraw.Size = New System.Drawing.Size(60, 60)
        Me.btnDraw.State = True
        Me.btnDraw.TabIndex = 0
        Me.btnDraw.Theme = Nothing
        Me.btnDraw.UseVisualStyleBackColor = False
        '
        'pnlDrawWidth
        '
        Me.pnlDrawWidth.Controls.Add(Me.btnDrawWidth80)
        Me.pnlDrawWidth.Controls.Add(Me.btnDrawWidth40)
        Me.pnlDrawWidth.Controls.Add(Me.btnDrawWidth20)
        Me.pnlDrawWidth.Controls.Add(Me.btnDrawWidth10)
        Me.pnlDrawWidth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDrawWidth.Location = New System.Drawing.Point(0, 215)
        Me.pnlDrawWidth.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlDrawWidth.Name = "pnlDrawWidth"
        Me.pnlDrawWidth.Padding = New System.Windows.Forms.Padding(8)
        Me.pnlDrawWidth.Size = New System.Drawing.Size(136, 232)
        Me.pnlDrawWidth.TabIndex = 1
        '
        'btnDrawWidth80
        '
        Me.btnDrawWidth80.BackColor = System.Drawing.Color.Orange
        Me.btnDrawWidth80.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnDrawWidth80.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnDrawWidth80.FontSize = CType(0, FHV7AI_Common.NButton.FontSizeEnum)
        Me.btnDrawWidth80.ForeColor = System.Drawing.Color.Black
        Me.btnDrawWidth80.Image = CType(resources.GetObject("btnDrawWidth80.Image"), System.Drawing.Image)
        Me.btnDrawWidth80.Location = New System.Drawing.Point(8, 170)
        Me.btnDrawWidth80.Name = "btnDrawWidth80"
        Me.btnDrawWidth80.NormalColor = System.Drawing.Color.Empty
        Me.btnDrawWidth80.NormalTextColor = System.Drawing.Color.Empty
        Me.btnDrawWidth80.Size = New System.Drawing.Size(120, 54)
        Me.btnDrawWidth80.State = True
        Me.btnDrawWidth80.TabIndex = 4
        Me.btnDrawWidth80.Text = "80画素"
        Me.btnDrawWidth80.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrawWidth80.Theme = Nothing
        Me.btnDrawWidth80.UseVisualStyleBackColor = False
        '
        'btnDrawWidth40
        '
        Me.btnDrawWidth40.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnDrawWidth40.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnDrawWidth40.FontSize = CType(0, FHV7AI_Common.NButton.FontSizeEnum)
        Me.btnDrawWidth40.ForeColor = System.Drawing.Color.Black
        Me.btnDrawWidth40.Image = CType(resources.GetObject("btnDrawWidth40.Image"), System.Drawing.Image)
        Me.btnDrawWidth40.Location = New System.Drawing.Point(8, 116)
        Me.btnDrawWidth40.Name = "btnDrawWidth40"
        Me.btnDrawWidth40.NormalColor = System.Drawing.Color.Empty
        Me.btnDrawWidth40.NormalTextColor = System.Drawing.Color.Empty
        Me.btnDrawWidth40.Size = New System.Drawing.Size(120, 54)
        Me.btnDrawWidth40.State = False
        Me.btnDrawWidth40.TabIndex = 3
        Me.btnDrawWidth40.Text = "40画素"
        Me.btnDrawWidth40.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrawWidth40.Theme = Nothing
        Me.btnDrawWidth40.UseVisualStyleBackColor = False
        '
        'btnDrawWidth20
        '
        Me.btnDrawWidth20.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnDrawWidth20.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnDrawWidth20.FontSize = CType(0, FHV7AI_Common.NButton.FontSizeEnum)
        Me.btnDrawWidth20.ForeColor = System.Drawing.Color.Black
        Me.btnDrawWidth20.Image = CType(resources.GetObject("btnDrawWidth20.Image"), System.Drawing.Image)
        Me.btnDrawWidth20.Location = New System.Drawing.Point(8, 62)
        Me.btnDrawWidth20.Name = "btnDrawWidth20"
        Me.btnDrawWidth20.NormalColor = System.Drawing.Color.Empty
        Me.btnDrawWidth20.NormalTextColor = System.Drawing.Color.Empty
        Me.btnDrawWidth20.Size = New System.Drawing.Size(120, 54)
        Me.btnDrawWidth20.State = False
        Me.btnDrawWidth20.TabIndex = 2
        Me.btnDrawWidth20.Text = "20画素"
        Me.btnDrawWidth20.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrawWidth20.Theme = Nothing
        Me.btnDrawWidth20.UseVisualStyleBackColor = False
        '
        'btnDrawWidth10
        '
        Me.btnDrawWidth10.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnDrawWidth10.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnDrawWidth10.FontSize = CType(0, FHV7AI_Common.NButton.FontSizeEnum)
        Me.btnDrawWidth10.ForeColor = System.Drawing.Color.Black
        Me.btnDrawWidth10.Image = CType(resources.GetObject("btnDrawWidth10.Image"), System.Drawing.Image)
        Me.btnDrawWidth10.Location = New System.Drawing.Point(8, 8)
        Me.btnDrawWidth10.Name = "btnDrawWidth10"
        Me.btnDrawWidth10.NormalColor = System.Drawing.Color.Empty
        Me.btnDrawWidth10.NormalTextColor = System.Drawing.Color.Empty
        Me.btnDrawWidth10.Size = New System.Drawing.Size(120, 54)
        Me.btnDrawWidth10.State = False
        Me.btnDrawWidth10.TabIndex = 1
        Me.btnDrawWidth10.Text = "10画素"
        Me.btnDrawWidth10.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrawWidth10.Theme = Nothing
        Me.btnDrawWidth10.UseVisualStyleBackColor = False
        '
        'lblGuidance
        '
        Me.lblGuidance.AutoSize = True
        Me.lblGuidance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblGuidance.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblGuidance.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblGuidance.ForeColor = System.Drawing.Color.White
        Me.lblGuidance.Location = New System.Drawing.Point(3, 0)
        Me.lblGuidance.Name = "lblGuidance"
        Me.lblGuidance.Size = New System.Drawing.Size(754, 32)
        Me.lblGuidance.TabIndex = 2
        Me.lblGuidance.Text = "欠陥として抽出したい部分をマウスドラッグ操作で塗りつぶしてください"
        Me.lblGuidance.TextColor = System.Drawing.Color.Empty
        Me.lblGuidance.Theme = Nothing
        '
        'DrawAnnotationMask
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "DrawAnnotationMask"
        Me.Size = New System.Drawing.Size(896, 602)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.pnlImage.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.pnlDrawMode.ResumeLayout(False)
        Me.pnlDrawWidth.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents pnlImage As Panel
    Friend WithEvents SetupImageWindow1 As FZ_CustomControl.SetupImageWindow
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents pnlDrawMode As Panel
    Friend WithEvents btnErase As FHV7AI_Common.NButton
    Friend WithEvents btnDraw As FHV7AI_Common.NButton
    Friend WithEvents pnlDrawWidth As Panel
    Friend WithEvents btnDrawWidth80 As FHV7AI_Common.NButton
    Friend WithEvents btnDrawWidth40 As FHV7AI_Common.NButton
    Friend WithEvents btnDrawWidth20 As FHV7AI_Common.NButton
    Friend WithEvents btnDrawWidth10 As FHV7AI_Common.NButton
    Friend WithEvents lblGuidance As FHV7AI_Common.NLabel
End Class
