<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StandardImage_Advanced_Sub2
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
        Me.pnlMeasurementArea = New System.Windows.Forms.TableLayoutPanel
        Me.btnBack = New FHV7AI_Common.NButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.SetupImageWindow2 = New FZ_CustomControl.SetupImageWindow
        Me.lblImageAfter = New FHV7AI_Common.NLabel
        Me.SetupImageWindow1 = New FZ_CustomControl.SetupImageWindow
        Me.lblImageBefore = New FHV7AI_Common.NLabel
        Me.pnlMeasurementArea.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMeasurementArea
        '
        Me.pnlMeasurementArea.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlMeasurementArea.ColumnCount = 2
        Me.pnlMeasurementArea.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlMeasurementArea.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 264.0!))
        Me.pnlMeasurementArea.Controls.Add(Me.btnBack, 1, 3)
        Me.pnlMeasurementArea.Controls.Add(Me.Panel2, 0, 0)
        Me.pnlMeasurementArea.Controls.Add(Me.TableLayoutPanel1, 0, 1)
        Me.pnlMeasurementArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMeasurementArea.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.pnlMeasurementArea.Location = New System.Drawing.Point(0, 0)
        Me.pnlMeasurementArea.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlMeasurementArea.Name = "pnlMeasurementArea"
        Me.pnlMeasurementArea.Padding = New System.Windows.Forms.Padding(3)
        Me.pnlMeasurementArea.RowCount = 4
        Me.pnlMeasurementArea.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.pnlMeasurementArea.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 162.0!))
        Me.pnlMeasurementArea.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlMeasurementArea.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.pnlMeasurementArea.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.pnlMeasurementArea.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.pnlMeasurementArea.Size = New System.Drawing.Size(959, 593)
        Me.pnlMeasurementArea.TabIndex = 15
        '
        'btnBack
        '
        Me.btnBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBack.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnBack.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnBack.ForeColor = System.Drawing.Color.Black
        Me.btnBack.Location = New System.Drawing.Point(695, 539)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.NormalColor = System.Drawing.Color.Empty
        Me.btnBack.NormalTextColor = System.Drawing.Color.Empty
        Me.btnBack.Size = New System.Drawing.Size(258, 48)
        Me.btnBack.State = False
        Me.btnBack.TabIndex = 4
        Me.btnBack.Text = "戻る"
        Me.btnBack.Theme = Nothing
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.pnlMeasurementArea.SetColumnSpan(Me.Panel2, 2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(953, 1)
        Me.Panel2.TabIndex = 14
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.pnlMeasurementArea.SetColumnSpan(Me.TableLayoutPanel1, 2)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.SetupImageWindow2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblImageAfter, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SetupImageWindow1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblImageBefore, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.pnlMeasurementArea.SetRowSpan(Me.TableLayoutPanel1, 2)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(953, 533)
        Me.TableLayoutPanel1.TabIndex = 19
        '
        'SetupImageWindow2
        '
        Me.SetupImageWindow2.BackColor = System.Drawing.Color.Black
        Me.SetupImageWindow2.DrawColor = System.Drawing.Color.Green
        Me.SetupImageWindow2.DrawWidth = 2
        Me.SetupImageWindow2.FrameColor = System.Drawing.Color.LightBlue
        Me.SetupImageWindow2.FrameVisible = False
        Me.SetupImageWindow2.FrameWidth = CType(2, UInteger)
        Me.SetupImageWindow2.Image = Nothing
        Me.SetupImageWindow2.ImageGraphic = Nothing
        Me.SetupImageWindow2.Location = New System.Drawing.Point(496, 66)
        Me.SetupImageWindow2.magnification = -1
        Me.SetupImageWindow2.Margin = New System.Windows.Forms.Padding(20)
        Me.SetupImageWindow2.Name = "SetupImageWindow2"
        Me.SetupImageWindow2.origin = New System.Drawing.Point(0, 0)
        Me.SetupImageWindow2.Size = New System.Drawing.Size(436, 327)
        Me.SetupImageWindow2.subNo = 0
        Me.SetupImageWindow2.TabIndex = 15
        Me.SetupImageWindow2.throughDisp = False
        Me.SetupImageWindow2.TransparentBackground = True
        Me.SetupImageWindow2.unitNo = 0
        Me.SetupImageWindow2.ZoomPosX = 0
        Me.SetupImageWindow2.ZoomPosY = 0
        Me.SetupImageWindow2.ZoomRate = 100
        '
        'lblImageAfter
        '
        Me.lblImageAfter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblImageAfter.AutoSize = True
        Me.lblImageAfter.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lblImageAfter.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblImageAfter.ForeColor = System.Drawing.Color.White
        Me.lblImageAfter.Location = New System.Drawing.Point(496, 21)
        Me.lblImageAfter.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.lblImageAfter.Name = "lblImageAfter"
        Me.lblImageAfter.Size = New System.Drawing.Size(168, 25)
        Me.lblImageAfter.TabIndex = 17
        Me.lblImageAfter.Text = "位置補正後の画像"
        Me.lblImageAfter.TextColor = System.Drawing.Color.Empty
        Me.lblImageAfter.Theme = Nothing
        '
        'SetupImageWindow1
        '
        Me.SetupImageWindow1.BackColor = System.Drawing.Color.Black
        Me.SetupImageWindow1.DrawColor = System.Drawing.Color.Green
        Me.SetupImageWindow1.DrawWidth = 2
        Me.SetupImageWindow1.FrameColor = System.Drawing.Color.LightBlue
        Me.SetupImageWindow1.FrameVisible = False
        Me.SetupImageWindow1.FrameWidth = CType(2, UInteger)
        Me.SetupImageWindow1.Image = Nothing
        Me.SetupImageWindow1.ImageGraphic = Nothing
        Me.SetupImageWindow1.Location = New System.Drawing.Point(20, 66)
        Me.SetupImageWindow1.magnification = -1
        Me.SetupImageWindow1.Margin = New System.Windows.Forms.Padding(20)
        Me.SetupImageWindow1.Name = "SetupImageWindow1"
        Me.SetupImageWindow1.origin = New System.Drawing.Point(0, 0)
        Me.SetupImageWindow1.Size = New System.Drawing.Size(436, 327)
        Me.SetupImageWindow1.subNo = 0
        Me.SetupImageWindow1.TabIndex = 14
        Me.SetupImageWindow1.throughDisp = False
        Me.SetupImageWindow1.TransparentBackground = True
        Me.SetupImageWindow1.unitNo = 0
        Me.SetupImageWindow1.ZoomPosX = 0
        Me.SetupImageWindow1.ZoomPosY = 0
        Me.SetupImageWindow1.ZoomRate = 100
        '
        'lblImageBefore
        '
        Me.lblImageBefore.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblImageBefore.AutoSize = True
        Me.lblImageBefore.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lblImageBefore.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblImageBefore.ForeColor = System.Drawing.Color.White
        Me.lblImageBefore.Location = New System.Drawing.Point(20, 21)
        Me.lblImageBefore.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.lblImageBefore.Name = "lblImageBefore"
        Me.lblImageBefore.Size = New System.Drawing.Size(168, 25)
        Me.lblImageBefore.TabIndex = 16
        Me.lblImageBefore.Text = "位置補正前の画像"
        Me.lblImageBefore.TextColor = System.Drawing.Color.Empty
        Me.lblImageBefore.Theme = Nothing
        '
        'StandardImage_Advanced_Sub2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.pnlMeasurementArea)
        Me.Name = "StandardImage_Advanced_Sub2"
        Me.Size = New System.Drawing.Size(959, 593)
        Me.pnlMeasurementArea.ResumeLayout(False)
        Me.pnlMeasurementArea.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMeasurementArea As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnBack As FHV7AI_Common.NButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblImageAfter As FHV7AI_Common.NLabel
    Friend WithEvents lblImageBefore As FHV7AI_Common.NLabel
    Friend WithEvents SetupImageWindow2 As FZ_CustomControl.SetupImageWindow
    Friend WithEvents SetupImageWindow1 As FZ_CustomControl.SetupImageWindow
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
End Class
