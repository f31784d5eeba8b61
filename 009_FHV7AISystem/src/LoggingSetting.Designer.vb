<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoggingSetting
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.flowPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblImageLoggingSetting = New FHV7AI_Common.NLabel()
        Me.lblImageLogging = New FHV7AI_Common.NLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblToggle = New FHV7AI_Common.NLabel()
        Me.ToggleSwitch1 = New FHV7AI_Common.NToggleSwitch()
        Me.Label19 = New FHV7AI_Common.NLabel()
        Me.NLabel1 = New FHV7AI_Common.NLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblLoggingCondition = New FHV7AI_Common.NLabel()
        Me.rdoImgSaveAll = New FHV7AI_System.CustomRadioButton()
        Me.rdoImgCaseNG = New FHV7AI_System.CustomRadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.flowPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1334, 504)
        Me.TableLayoutPanel1.TabIndex = 12
        '
        'flowPanel
        '
        Me.flowPanel.AutoSize = True
        Me.flowPanel.Controls.Add(Me.lblImageLoggingSetting)
        Me.flowPanel.Controls.Add(Me.lblImageLogging)
        Me.flowPanel.Controls.Add(Me.Panel1)
        Me.flowPanel.Controls.Add(Me.Label19)
        Me.flowPanel.Controls.Add(Me.NLabel1)
        Me.flowPanel.Controls.Add(Me.Panel2)
        Me.flowPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.flowPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowPanel.Location = New System.Drawing.Point(4, 4)
        Me.flowPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.flowPanel.Name = "flowPanel"
        Me.flowPanel.Size = New System.Drawing.Size(1162, 351)
        Me.flowPanel.TabIndex = 12
        Me.flowPanel.WrapContents = False
        '
        'lblImageLoggingSetting
        '
        Me.lblImageLoggingSetting.AutoSize = True
        Me.lblImageLoggingSetting.Font = New System.Drawing.Font("Meiryo UI", 19.0!)
        Me.lblImageLoggingSetting.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lblImageLoggingSetting.ForeColor = System.Drawing.Color.White
        Me.lblImageLoggingSetting.Location = New System.Drawing.Point(3, 0)
        Me.lblImageLoggingSetting.Name = "lblImageLoggingSetting"
        Me.lblImageLoggingSetting.Padding = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.lblImageLoggingSetting.Size = New System.Drawing.Size(261, 49)
        Me.lblImageLoggingSetting.TabIndex = 0
        Me.lblImageLoggingSetting.Text = "画像ロギング設定"
        Me.lblImageLoggingSetting.TextColor = System.Drawing.Color.Empty
        Me.lblImageLoggingSetting.Theme = Nothing
        '
        'lblImageLogging
        '
        Me.lblImageLogging.AutoSize = True
        Me.lblImageLogging.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lblImageLogging.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblImageLogging.ForeColor = System.Drawing.Color.White
        Me.lblImageLogging.Location = New System.Drawing.Point(3, 49)
        Me.lblImageLogging.Name = "lblImageLogging"
        Me.lblImageLogging.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblImageLogging.Size = New System.Drawing.Size(136, 40)
        Me.lblImageLogging.TabIndex = 1
        Me.lblImageLogging.Text = "ロギング"
        Me.lblImageLogging.TextColor = System.Drawing.Color.Empty
        Me.lblImageLogging.Theme = Nothing
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblToggle)
        Me.Panel1.Controls.Add(Me.ToggleSwitch1)
        Me.Panel1.Location = New System.Drawing.Point(80, 92)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(152, 24)
        Me.Panel1.TabIndex = 27
        '
        'lblToggle
        '
        Me.lblToggle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblToggle.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblToggle.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblToggle.ForeColor = System.Drawing.Color.White
        Me.lblToggle.Location = New System.Drawing.Point(0, 0)
        Me.lblToggle.Name = "lblToggle"
        Me.lblToggle.Size = New System.Drawing.Size(78, 24)
        Me.lblToggle.TabIndex = 3
        Me.lblToggle.Text = "オフ"
        Me.lblToggle.TextColor = System.Drawing.Color.Empty
        Me.lblToggle.Theme = Nothing
        '
        'ToggleSwitch1
        '
        Me.ToggleSwitch1.Checked = False
        Me.ToggleSwitch1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ToggleSwitch1.KnobColor = System.Drawing.Color.LightGray
        Me.ToggleSwitch1.Location = New System.Drawing.Point(78, 0)
        Me.ToggleSwitch1.Name = "ToggleSwitch1"
        Me.ToggleSwitch1.OffColor = System.Drawing.Color.Empty
        Me.ToggleSwitch1.OnColor = System.Drawing.Color.Empty
        Me.ToggleSwitch1.Size = New System.Drawing.Size(74, 24)
        Me.ToggleSwitch1.TabIndex = 2
        Me.ToggleSwitch1.Theme = Nothing
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.Label19.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(3, 119)
        Me.Label19.Name = "Label19"
        Me.Label19.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.Label19.Size = New System.Drawing.Size(82, 28)
        Me.Label19.TabIndex = 28
        Me.Label19.TextColor = System.Drawing.Color.Empty
        Me.Label19.Theme = Nothing
        '
        'NLabel1
        '
        Me.NLabel1.AutoSize = True
        Me.NLabel1.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.NLabel1.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel1.ForeColor = System.Drawing.Color.White
        Me.NLabel1.Location = New System.Drawing.Point(3, 147)
        Me.NLabel1.Name = "NLabel1"
        Me.NLabel1.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.NLabel1.Size = New System.Drawing.Size(82, 28)
        Me.NLabel1.TabIndex = 29
        Me.NLabel1.TextColor = System.Drawing.Color.Empty
        Me.NLabel1.Theme = Nothing
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblLoggingCondition)
        Me.Panel2.Controls.Add(Me.rdoImgSaveAll)
        Me.Panel2.Controls.Add(Me.rdoImgCaseNG)
        Me.Panel2.Location = New System.Drawing.Point(3, 178)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(372, 170)
        Me.Panel2.TabIndex = 30
        '
        'lblLoggingCondition
        '
        Me.lblLoggingCondition.AutoSize = True
        Me.lblLoggingCondition.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lblLoggingCondition.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblLoggingCondition.ForeColor = System.Drawing.Color.White
        Me.lblLoggingCondition.Location = New System.Drawing.Point(3, 0)
        Me.lblLoggingCondition.Name = "lblLoggingCondition"
        Me.lblLoggingCondition.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblLoggingCondition.Size = New System.Drawing.Size(186, 40)
        Me.lblLoggingCondition.TabIndex = 21
        Me.lblLoggingCondition.Text = "ロギング条件"
        Me.lblLoggingCondition.TextColor = System.Drawing.Color.Empty
        Me.lblLoggingCondition.Theme = Nothing
        '
        'rdoImgSaveAll
        '
        Me.rdoImgSaveAll.AutoSize = True
        Me.rdoImgSaveAll.Checked = True
        Me.rdoImgSaveAll.DisabledForeColor = System.Drawing.SystemColors.ControlDark
        Me.rdoImgSaveAll.Font = New System.Drawing.Font("Meiryo UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoImgSaveAll.ForeColor = System.Drawing.Color.White
        Me.rdoImgSaveAll.Location = New System.Drawing.Point(80, 43)
        Me.rdoImgSaveAll.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.rdoImgSaveAll.Name = "rdoImgSaveAll"
        Me.rdoImgSaveAll.Size = New System.Drawing.Size(116, 28)
        Me.rdoImgSaveAll.TabIndex = 19
        Me.rdoImgSaveAll.TabStop = True
        Me.rdoImgSaveAll.Text = "すべて保存"
        Me.rdoImgSaveAll.UseVisualStyleBackColor = True
        '
        'rdoImgCaseNG
        '
        Me.rdoImgCaseNG.AutoSize = True
        Me.rdoImgCaseNG.DisabledForeColor = System.Drawing.SystemColors.ControlDark
        Me.rdoImgCaseNG.Font = New System.Drawing.Font("Meiryo UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoImgCaseNG.ForeColor = System.Drawing.Color.White
        Me.rdoImgCaseNG.Location = New System.Drawing.Point(80, 77)
        Me.rdoImgCaseNG.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.rdoImgCaseNG.Name = "rdoImgCaseNG"
        Me.rdoImgCaseNG.Size = New System.Drawing.Size(130, 28)
        Me.rdoImgCaseNG.TabIndex = 20
        Me.rdoImgCaseNG.Text = "NGのみ保存"
        Me.rdoImgCaseNG.UseVisualStyleBackColor = True
        '
        'LoggingSetting
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "LoggingSetting"
        Me.Size = New System.Drawing.Size(1350, 520)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.flowPanel.ResumeLayout(False)
        Me.flowPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents flowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblImageLoggingSetting As FHV7AI_Common.NLabel
    Friend WithEvents lblImageLogging As FHV7AI_Common.NLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblToggle As FHV7AI_Common.NLabel
    Friend WithEvents Label19 As FHV7AI_Common.NLabel
    Friend WithEvents NLabel1 As FHV7AI_Common.NLabel
    Friend WithEvents ToggleSwitch1 As FHV7AI_Common.NToggleSwitch
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblLoggingCondition As FHV7AI_Common.NLabel
    Friend WithEvents rdoImgSaveAll As CustomRadioButton
    Friend WithEvents rdoImgCaseNG As CustomRadioButton
End Class
