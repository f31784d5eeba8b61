Imports FHV7AI_Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SoftwareUpdate
    Inherits SettingBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.flowPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblSoftwareUpDate = New FHV7AI_Common.NLabel()
        Me.lblCurrentVer = New FHV7AI_Common.NLabel()
        Me.lblCurrentVer_Value = New FHV7AI_Common.NLabel()
        Me.Label19 = New FHV7AI_Common.NLabel()
        Me.btnSoftwareUpdate = New FHV7AI_Common.NButton()
        Me.NLabel1 = New FHV7AI_Common.NLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.flowPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(991, 213)
        Me.TableLayoutPanel1.TabIndex = 11
        '
        'flowPanel
        '
        Me.flowPanel.AutoSize = True
        Me.flowPanel.Controls.Add(Me.lblSoftwareUpDate)
        Me.flowPanel.Controls.Add(Me.lblCurrentVer)
        Me.flowPanel.Controls.Add(Me.lblCurrentVer_Value)
        Me.flowPanel.Controls.Add(Me.Label19)
        Me.flowPanel.Controls.Add(Me.btnSoftwareUpdate)
        Me.flowPanel.Controls.Add(Me.NLabel1)
        Me.flowPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.flowPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowPanel.Location = New System.Drawing.Point(4, 4)
        Me.flowPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.flowPanel.Name = "flowPanel"
        Me.flowPanel.Size = New System.Drawing.Size(819, 205)
        Me.flowPanel.TabIndex = 11
        Me.flowPanel.WrapContents = False
        '
        'lblSoftwareUpDate
        '
        Me.lblSoftwareUpDate.AutoSize = True
        Me.lblSoftwareUpDate.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.lblSoftwareUpDate.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lblSoftwareUpDate.ForeColor = System.Drawing.Color.White
        Me.lblSoftwareUpDate.Location = New System.Drawing.Point(3, 0)
        Me.lblSoftwareUpDate.Name = "lblSoftwareUpDate"
        Me.lblSoftwareUpDate.Padding = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.lblSoftwareUpDate.Size = New System.Drawing.Size(142, 43)
        Me.lblSoftwareUpDate.TabIndex = 0
        Me.lblSoftwareUpDate.Text = "ソフト更新"
        Me.lblSoftwareUpDate.TextColor = System.Drawing.Color.Empty
        Me.lblSoftwareUpDate.Theme = Nothing
        '
        'lblCurrentVer
        '
        Me.lblCurrentVer.AutoSize = True
        Me.lblCurrentVer.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblCurrentVer.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblCurrentVer.ForeColor = System.Drawing.Color.White
        Me.lblCurrentVer.Location = New System.Drawing.Point(3, 43)
        Me.lblCurrentVer.Name = "lblCurrentVer"
        Me.lblCurrentVer.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblCurrentVer.Size = New System.Drawing.Size(248, 36)
        Me.lblCurrentVer.TabIndex = 1
        Me.lblCurrentVer.Text = "現在のソフトバージョン"
        Me.lblCurrentVer.TextColor = System.Drawing.Color.Empty
        Me.lblCurrentVer.Theme = Nothing
        '
        'lblCurrentVer_Value
        '
        Me.lblCurrentVer_Value.AutoSize = True
        Me.lblCurrentVer_Value.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblCurrentVer_Value.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblCurrentVer_Value.ForeColor = System.Drawing.Color.White
        Me.lblCurrentVer_Value.Location = New System.Drawing.Point(3, 79)
        Me.lblCurrentVer_Value.Name = "lblCurrentVer_Value"
        Me.lblCurrentVer_Value.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.lblCurrentVer_Value.Size = New System.Drawing.Size(355, 24)
        Me.lblCurrentVer_Value.TabIndex = 2
        Me.lblCurrentVer_Value.Text = "Ver.6.70 FHV-AI XXX 2025/06/26"
        Me.lblCurrentVer_Value.TextColor = System.Drawing.Color.Empty
        Me.lblCurrentVer_Value.Theme = Nothing
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.Label19.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(3, 103)
        Me.Label19.Name = "Label19"
        Me.Label19.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.Label19.Size = New System.Drawing.Size(82, 24)
        Me.Label19.TabIndex = 20
        Me.Label19.TextColor = System.Drawing.Color.Empty
        Me.Label19.Theme = Nothing
        '
        'btnSoftwareUpdate
        '
        Me.btnSoftwareUpdate.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btnSoftwareUpdate.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnSoftwareUpdate.ForeColor = System.Drawing.Color.Black
        Me.btnSoftwareUpdate.Location = New System.Drawing.Point(80, 130)
        Me.btnSoftwareUpdate.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.btnSoftwareUpdate.Name = "btnSoftwareUpdate"
        Me.btnSoftwareUpdate.NormalColor = System.Drawing.Color.Empty
        Me.btnSoftwareUpdate.NormalTextColor = System.Drawing.Color.Empty
        Me.btnSoftwareUpdate.Size = New System.Drawing.Size(180, 48)
        Me.btnSoftwareUpdate.State = False
        Me.btnSoftwareUpdate.TabIndex = 27
        Me.btnSoftwareUpdate.Text = "ソフト更新実行"
        Me.btnSoftwareUpdate.Theme = Nothing
        Me.btnSoftwareUpdate.UseVisualStyleBackColor = False
        '
        'NLabel1
        '
        Me.NLabel1.AutoSize = True
        Me.NLabel1.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.NLabel1.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel1.ForeColor = System.Drawing.Color.White
        Me.NLabel1.Location = New System.Drawing.Point(3, 181)
        Me.NLabel1.Name = "NLabel1"
        Me.NLabel1.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.NLabel1.Size = New System.Drawing.Size(82, 24)
        Me.NLabel1.TabIndex = 29
        Me.NLabel1.TextColor = System.Drawing.Color.Empty
        Me.NLabel1.Theme = Nothing
        '
        'SoftwareUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "SoftwareUpdate"
        Me.Size = New System.Drawing.Size(1007, 502)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.flowPanel.ResumeLayout(False)
        Me.flowPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents flowPanel As FlowLayoutPanel
    Friend WithEvents lblSoftwareUpDate As FHV7AI_Common.NLabel
    Friend WithEvents lblCurrentVer As FHV7AI_Common.NLabel
    Friend WithEvents lblCurrentVer_Value As FHV7AI_Common.NLabel
    Friend WithEvents Label19 As FHV7AI_Common.NLabel
    Friend WithEvents NLabel1 As FHV7AI_Common.NLabel
    Friend WithEvents btnSoftwareUpdate As FHV7AI_Common.NButton
End Class
