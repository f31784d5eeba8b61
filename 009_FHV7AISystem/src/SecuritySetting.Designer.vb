Imports FHV7AI_Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SecuritySetting
    Inherits SettingBase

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

    ' メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    ' Windows フォーム デザイナーを使用して変更できます。  
    ' コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.flowPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.lbTitle = New FHV7AI_Common.NLabel()
        Me.Label19 = New FHV7AI_Common.NLabel()
        Me.btnApply = New FHV7AI_Common.NButton()
        Me.NLabel1 = New FHV7AI_Common.NLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.flowPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 164.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.flowPanel, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 8)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1003, 529)
        Me.TableLayoutPanel1.TabIndex = 12
        '
        'flowPanel
        '
        Me.flowPanel.AutoSize = True
        Me.flowPanel.Controls.Add(Me.lbTitle)
        Me.flowPanel.Controls.Add(Me.Label19)
        Me.flowPanel.Controls.Add(Me.btnApply)
        Me.flowPanel.Controls.Add(Me.NLabel1)
        Me.flowPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.flowPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowPanel.Location = New System.Drawing.Point(4, 4)
        Me.flowPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.flowPanel.Name = "flowPanel"
        Me.flowPanel.Size = New System.Drawing.Size(831, 145)
        Me.flowPanel.TabIndex = 12
        Me.flowPanel.WrapContents = False
        '
        'lbTitle
        '
        Me.lbTitle.AutoSize = True
        Me.lbTitle.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.lbTitle.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lbTitle.ForeColor = System.Drawing.Color.White
        Me.lbTitle.Location = New System.Drawing.Point(3, 0)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Padding = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.lbTitle.Size = New System.Drawing.Size(199, 43)
        Me.lbTitle.TabIndex = 0
        Me.lbTitle.Text = "セキュリティ設定"
        Me.lbTitle.TextColor = System.Drawing.Color.Empty
        Me.lbTitle.Theme = Nothing
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.Label19.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(3, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.Label19.Size = New System.Drawing.Size(82, 24)
        Me.Label19.TabIndex = 20
        Me.Label19.TextColor = System.Drawing.Color.Empty
        Me.Label19.Theme = Nothing
        '
        'btnApply
        '
        Me.btnApply.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btnApply.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnApply.ForeColor = System.Drawing.Color.Black
        Me.btnApply.Location = New System.Drawing.Point(80, 70)
        Me.btnApply.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.NormalColor = System.Drawing.Color.Empty
        Me.btnApply.NormalTextColor = System.Drawing.Color.Empty
        Me.btnApply.Size = New System.Drawing.Size(123, 48)
        Me.btnApply.State = False
        Me.btnApply.TabIndex = 26
        Me.btnApply.Text = "設定"
        Me.btnApply.Theme = Nothing
        Me.btnApply.UseVisualStyleBackColor = False
        '
        'NLabel1
        '
        Me.NLabel1.AutoSize = True
        Me.NLabel1.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.NLabel1.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel1.ForeColor = System.Drawing.Color.White
        Me.NLabel1.Location = New System.Drawing.Point(3, 121)
        Me.NLabel1.Name = "NLabel1"
        Me.NLabel1.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.NLabel1.Size = New System.Drawing.Size(82, 24)
        Me.NLabel1.TabIndex = 27
        Me.NLabel1.TextColor = System.Drawing.Color.Empty
        Me.NLabel1.Theme = Nothing
        '
        'SecuritySetting
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "SecuritySetting"
        Me.Size = New System.Drawing.Size(1019, 545)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.flowPanel.ResumeLayout(False)
        Me.flowPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents flowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lbTitle As NLabel
    Friend WithEvents Label19 As NLabel
    Friend WithEvents btnApply As NButton
    Friend WithEvents NLabel1 As NLabel
End Class
