<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdjustImage_Advanced
    Inherits FHV7AI_Common.UserControlCommon

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NLabel1 = New FHV7AI_Common.NLabel()
        Me.NLabel2 = New FHV7AI_Common.NLabel()
        Me.NLabel3 = New FHV7AI_Common.NLabel()
        Me.NLabel4 = New FHV7AI_Common.NLabel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnTop = New FHV7AI_Common.NButton()
        Me.btnBottom = New FHV7AI_Common.NButton()
        Me.btnLeft = New FHV7AI_Common.NButton()
        Me.btnRight = New FHV7AI_Common.NButton()
        Me.NLabel5 = New FHV7AI_Common.NLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'NLabel1
        '
        Me.NLabel1.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.NLabel1.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.NLabel1.ForeColor = System.Drawing.Color.White
        Me.NLabel1.Location = New System.Drawing.Point(8, 111)
        Me.NLabel1.Name = "NLabel1"
        Me.NLabel1.Size = New System.Drawing.Size(152, 28)
        Me.NLabel1.TabIndex = 4
        Me.NLabel1.Text = "左"
        Me.NLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NLabel1.TextColor = Nothing
        Me.NLabel1.Theme = Nothing
        Me.NLabel1.UseMnemonic = False
        '
        'NLabel2
        '
        Me.NLabel2.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.NLabel2.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.NLabel2.ForeColor = System.Drawing.Color.White
        Me.NLabel2.Location = New System.Drawing.Point(368, 111)
        Me.NLabel2.Name = "NLabel2"
        Me.NLabel2.Size = New System.Drawing.Size(152, 28)
        Me.NLabel2.TabIndex = 5
        Me.NLabel2.Text = "右"
        Me.NLabel2.TextColor = Nothing
        Me.NLabel2.Theme = Nothing
        '
        'NLabel3
        '
        Me.NLabel3.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.NLabel3.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.NLabel3.ForeColor = System.Drawing.Color.White
        Me.NLabel3.Location = New System.Drawing.Point(184, 230)
        Me.NLabel3.Name = "NLabel3"
        Me.NLabel3.Size = New System.Drawing.Size(152, 28)
        Me.NLabel3.TabIndex = 6
        Me.NLabel3.Text = "下"
        Me.NLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NLabel3.TextColor = Nothing
        Me.NLabel3.Theme = Nothing
        '
        'NLabel4
        '
        Me.NLabel4.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.NLabel4.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.NLabel4.ForeColor = System.Drawing.Color.White
        Me.NLabel4.Location = New System.Drawing.Point(184, 0)
        Me.NLabel4.Name = "NLabel4"
        Me.NLabel4.Size = New System.Drawing.Size(152, 28)
        Me.NLabel4.TabIndex = 7
        Me.NLabel4.Text = "上"
        Me.NLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NLabel4.TextColor = Nothing
        Me.NLabel4.Theme = Nothing
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.NLabel5, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(534, 328)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.NLabel4)
        Me.Panel1.Controls.Add(Me.btnTop)
        Me.Panel1.Controls.Add(Me.btnBottom)
        Me.Panel1.Controls.Add(Me.NLabel3)
        Me.Panel1.Controls.Add(Me.btnLeft)
        Me.Panel1.Controls.Add(Me.NLabel2)
        Me.Panel1.Controls.Add(Me.btnRight)
        Me.Panel1.Controls.Add(Me.NLabel1)
        Me.Panel1.Location = New System.Drawing.Point(3, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(528, 262)
        Me.Panel1.TabIndex = 9
        '
        'btnTop
        '
        Me.btnTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnTop.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnTop.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnTop.ForeColor = System.Drawing.Color.Black
        Me.btnTop.Location = New System.Drawing.Point(200, 31)
        Me.btnTop.Name = "btnTop"
        Me.btnTop.NormalColor = Nothing
        Me.btnTop.NormalTextColor = Nothing
        Me.btnTop.Size = New System.Drawing.Size(120, 40)
        Me.btnTop.State = False
        Me.btnTop.TabIndex = 0
        Me.btnTop.Theme = Nothing
        Me.btnTop.UseVisualStyleBackColor = False
        '
        'btnBottom
        '
        Me.btnBottom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnBottom.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnBottom.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnBottom.ForeColor = System.Drawing.Color.Black
        Me.btnBottom.Location = New System.Drawing.Point(200, 187)
        Me.btnBottom.Name = "btnBottom"
        Me.btnBottom.NormalColor = Nothing
        Me.btnBottom.NormalTextColor = Nothing
        Me.btnBottom.Size = New System.Drawing.Size(120, 40)
        Me.btnBottom.State = False
        Me.btnBottom.TabIndex = 1
        Me.btnBottom.Theme = Nothing
        Me.btnBottom.UseVisualStyleBackColor = False
        '
        'btnLeft
        '
        Me.btnLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnLeft.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnLeft.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnLeft.ForeColor = System.Drawing.Color.Black
        Me.btnLeft.Location = New System.Drawing.Point(160, 70)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.NormalColor = Nothing
        Me.btnLeft.NormalTextColor = Nothing
        Me.btnLeft.Size = New System.Drawing.Size(40, 120)
        Me.btnLeft.State = False
        Me.btnLeft.TabIndex = 2
        Me.btnLeft.Theme = Nothing
        Me.btnLeft.UseVisualStyleBackColor = False
        '
        'btnRight
        '
        Me.btnRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnRight.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnRight.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnRight.ForeColor = System.Drawing.Color.Black
        Me.btnRight.Location = New System.Drawing.Point(320, 70)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.NormalColor = Nothing
        Me.btnRight.NormalTextColor = Nothing
        Me.btnRight.Size = New System.Drawing.Size(40, 120)
        Me.btnRight.State = False
        Me.btnRight.TabIndex = 3
        Me.btnRight.Theme = Nothing
        Me.btnRight.UseVisualStyleBackColor = False
        '
        'NLabel5
        '
        Me.NLabel5.AutoSize = True
        Me.NLabel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NLabel5.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.NLabel5.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.NLabel5.ForeColor = System.Drawing.Color.White
        Me.NLabel5.Location = New System.Drawing.Point(8, 8)
        Me.NLabel5.Margin = New System.Windows.Forms.Padding(8)
        Me.NLabel5.Name = "NLabel5"
        Me.NLabel5.Size = New System.Drawing.Size(518, 32)
        Me.NLabel5.TabIndex = 10
        Me.NLabel5.Text = "点灯または消灯する部位を設定します"
        Me.NLabel5.TextColor = Nothing
        Me.NLabel5.Theme = Nothing
        '
        'AdjustImage_Advanced
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "AdjustImage_Advanced"
        Me.Size = New System.Drawing.Size(534, 328)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnTop As FHV7AI_Common.NButton
    Friend WithEvents btnBottom As FHV7AI_Common.NButton
    Friend WithEvents btnLeft As FHV7AI_Common.NButton
    Friend WithEvents btnRight As FHV7AI_Common.NButton
    Friend WithEvents NLabel1 As FHV7AI_Common.NLabel
    Friend WithEvents NLabel2 As FHV7AI_Common.NLabel
    Friend WithEvents NLabel3 As FHV7AI_Common.NLabel
    Friend WithEvents NLabel4 As FHV7AI_Common.NLabel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents NLabel5 As FHV7AI_Common.NLabel
End Class
