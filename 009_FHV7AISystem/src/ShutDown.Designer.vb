<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShutDown
    Inherits SettingBase

    'UserControl は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。  
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.flowPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblShutDown = New FHV7AI_Common.NLabel()
        Me.Label19 = New FHV7AI_Common.NLabel()
        Me.btnShutDown = New FHV7AI_Common.NButton()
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
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 8)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(925, 167)
        Me.TableLayoutPanel1.TabIndex = 12
        '
        'flowPanel
        '
        Me.flowPanel.Controls.Add(Me.lblShutDown)
        Me.flowPanel.Controls.Add(Me.Label19)
        Me.flowPanel.Controls.Add(Me.btnShutDown)
        Me.flowPanel.Controls.Add(Me.NLabel1)
        Me.flowPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flowPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowPanel.Location = New System.Drawing.Point(4, 4)
        Me.flowPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.flowPanel.Name = "flowPanel"
        Me.flowPanel.Size = New System.Drawing.Size(753, 159)
        Me.flowPanel.TabIndex = 12
        Me.flowPanel.WrapContents = False
        '
        'lblShutDown
        '
        Me.lblShutDown.AutoSize = True
        Me.lblShutDown.Font = New System.Drawing.Font("Meiryo UI", 19.0!)
        Me.lblShutDown.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lblShutDown.ForeColor = System.Drawing.Color.White
        Me.lblShutDown.Location = New System.Drawing.Point(3, 0)
        Me.lblShutDown.Name = "lblShutDown"
        Me.lblShutDown.Padding = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.lblShutDown.Size = New System.Drawing.Size(194, 49)
        Me.lblShutDown.TabIndex = 0
        Me.lblShutDown.Text = "シャットダウン"
        Me.lblShutDown.TextColor = System.Drawing.Color.Empty
        Me.lblShutDown.Theme = Nothing
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.Label19.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(3, 49)
        Me.Label19.Name = "Label19"
        Me.Label19.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.Label19.Size = New System.Drawing.Size(82, 28)
        Me.Label19.TabIndex = 20
        Me.Label19.TextColor = System.Drawing.Color.Empty
        Me.Label19.Theme = Nothing
        '
        'btnShutDown
        '
        Me.btnShutDown.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnShutDown.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnShutDown.ForeColor = System.Drawing.Color.Black
        Me.btnShutDown.Location = New System.Drawing.Point(80, 80)
        Me.btnShutDown.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.btnShutDown.Name = "btnShutDown"
        Me.btnShutDown.NormalColor = System.Drawing.Color.Empty
        Me.btnShutDown.NormalTextColor = System.Drawing.Color.Empty
        Me.btnShutDown.Size = New System.Drawing.Size(180, 48)
        Me.btnShutDown.State = False
        Me.btnShutDown.TabIndex = 26
        Me.btnShutDown.Text = "シャットダウン"
        Me.btnShutDown.Theme = Nothing
        Me.btnShutDown.UseVisualStyleBackColor = False
        '
        'NLabel1
        '
        Me.NLabel1.AutoSize = True
        Me.NLabel1.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.NLabel1.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel1.ForeColor = System.Drawing.Color.White
        Me.NLabel1.Location = New System.Drawing.Point(3, 131)
        Me.NLabel1.Name = "NLabel1"
        Me.NLabel1.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.NLabel1.Size = New System.Drawing.Size(82, 28)
        Me.NLabel1.TabIndex = 27
        Me.NLabel1.TextColor = System.Drawing.Color.Empty
        Me.NLabel1.Theme = Nothing
        '
        'ShutDown
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "ShutDown"
        Me.Size = New System.Drawing.Size(941, 475)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.flowPanel.ResumeLayout(False)
        Me.flowPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents flowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblShutDown As FHV7AI_Common.NLabel
    Friend WithEvents Label19 As FHV7AI_Common.NLabel
    Friend WithEvents btnShutDown As FHV7AI_Common.NButton
    Friend WithEvents NLabel1 As FHV7AI_Common.NLabel

End Class
