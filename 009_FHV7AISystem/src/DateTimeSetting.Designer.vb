<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DateTimeSetting
    Inherits SettingBase

    'Control overrides dispose to clean up the component list.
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Control Designer
    'It can be modified using the Control Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.flowPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.lblDateAndTimeSetting = New FHV7AI_Common.NLabel
        Me.lblCurrentTime = New FHV7AI_Common.NLabel
        Me.lblCurrentTime_Value = New FHV7AI_Common.NLabel
        Me.Label19 = New FHV7AI_Common.NLabel
        Me.lblSettingTime = New FHV7AI_Common.NLabel
        Me.FlowLayoutPanel5 = New System.Windows.Forms.FlowLayoutPanel
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel
        Me.lblDate = New FHV7AI_Common.NLabel
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.btnPCDate = New FHV7AI_Common.NButton
        Me.FlowLayoutPanel7 = New System.Windows.Forms.FlowLayoutPanel
        Me.FlowLayoutPanel8 = New System.Windows.Forms.FlowLayoutPanel
        Me.NLabel3 = New FHV7AI_Common.NLabel
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker
        Me.NButton3 = New FHV7AI_Common.NButton
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel
        Me.lblTime = New FHV7AI_Common.NLabel
        Me.dtpTime = New System.Windows.Forms.DateTimePicker
        Me.btnApply = New FHV7AI_Common.NButton
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel
        Me.NLabel1 = New FHV7AI_Common.NLabel
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.NButton1 = New FHV7AI_Common.NButton
        Me.NLabel5 = New FHV7AI_Common.NLabel
        Me.TableLayoutPanel3.SuspendLayout()
        Me.flowPanel.SuspendLayout()
        Me.FlowLayoutPanel5.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        Me.FlowLayoutPanel7.SuspendLayout()
        Me.FlowLayoutPanel8.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 164.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.flowPanel, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(8, 8)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(1066, 317)
        Me.TableLayoutPanel3.TabIndex = 10
        '
        'flowPanel
        '
        Me.flowPanel.AutoSize = True
        Me.flowPanel.BackColor = System.Drawing.SystemColors.Control
        Me.flowPanel.Controls.Add(Me.lblDateAndTimeSetting)
        Me.flowPanel.Controls.Add(Me.lblCurrentTime)
        Me.flowPanel.Controls.Add(Me.lblCurrentTime_Value)
        Me.flowPanel.Controls.Add(Me.Label19)
        Me.flowPanel.Controls.Add(Me.lblSettingTime)
        Me.flowPanel.Controls.Add(Me.FlowLayoutPanel5)
        Me.flowPanel.Controls.Add(Me.FlowLayoutPanel1)
        Me.flowPanel.Controls.Add(Me.NLabel5)
        Me.flowPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flowPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowPanel.Location = New System.Drawing.Point(4, 4)
        Me.flowPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.flowPanel.Name = "flowPanel"
        Me.flowPanel.Size = New System.Drawing.Size(894, 309)
        Me.flowPanel.TabIndex = 9
        Me.flowPanel.WrapContents = False
        '
        'lblDateAndTimeSetting
        '
        Me.lblDateAndTimeSetting.AutoSize = True
        Me.lblDateAndTimeSetting.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.lblDateAndTimeSetting.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblDateAndTimeSetting.ForeColor = System.Drawing.Color.White
        Me.lblDateAndTimeSetting.Location = New System.Drawing.Point(3, 0)
        Me.lblDateAndTimeSetting.Name = "lblDateAndTimeSetting"
        Me.lblDateAndTimeSetting.Padding = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.lblDateAndTimeSetting.Size = New System.Drawing.Size(139, 43)
        Me.lblDateAndTimeSetting.TabIndex = 0
        Me.lblDateAndTimeSetting.Text = "日時設定"
        Me.lblDateAndTimeSetting.TextColor = System.Drawing.Color.Empty
        Me.lblDateAndTimeSetting.Theme = Nothing
        '
        'lblCurrentTime
        '
        Me.lblCurrentTime.AutoSize = True
        Me.lblCurrentTime.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblCurrentTime.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblCurrentTime.ForeColor = System.Drawing.Color.White
        Me.lblCurrentTime.Location = New System.Drawing.Point(3, 43)
        Me.lblCurrentTime.Name = "lblCurrentTime"
        Me.lblCurrentTime.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblCurrentTime.Size = New System.Drawing.Size(144, 36)
        Me.lblCurrentTime.TabIndex = 1
        Me.lblCurrentTime.Text = "現在時刻"
        Me.lblCurrentTime.TextColor = System.Drawing.Color.Empty
        Me.lblCurrentTime.Theme = Nothing
        '
        'lblCurrentTime_Value
        '
        Me.lblCurrentTime_Value.AutoSize = True
        Me.lblCurrentTime_Value.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblCurrentTime_Value.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblCurrentTime_Value.ForeColor = System.Drawing.Color.White
        Me.lblCurrentTime_Value.Location = New System.Drawing.Point(3, 79)
        Me.lblCurrentTime_Value.Name = "lblCurrentTime_Value"
        Me.lblCurrentTime_Value.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.lblCurrentTime_Value.Size = New System.Drawing.Size(237, 24)
        Me.lblCurrentTime_Value.TabIndex = 2
        Me.lblCurrentTime_Value.Text = "2025/07/03 15:23"
        Me.lblCurrentTime_Value.TextColor = System.Drawing.Color.Empty
        Me.lblCurrentTime_Value.Theme = Nothing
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
        'lblSettingTime
        '
        Me.lblSettingTime.AutoSize = True
        Me.lblSettingTime.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblSettingTime.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblSettingTime.ForeColor = System.Drawing.Color.White
        Me.lblSettingTime.Location = New System.Drawing.Point(3, 127)
        Me.lblSettingTime.Name = "lblSettingTime"
        Me.lblSettingTime.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblSettingTime.Size = New System.Drawing.Size(144, 36)
        Me.lblSettingTime.TabIndex = 22
        Me.lblSettingTime.Text = "設定時刻"
        Me.lblSettingTime.TextColor = System.Drawing.Color.Empty
        Me.lblSettingTime.Theme = Nothing
        '
        'FlowLayoutPanel5
        '
        Me.FlowLayoutPanel5.Controls.Add(Me.FlowLayoutPanel6)
        Me.FlowLayoutPanel5.Controls.Add(Me.btnPCDate)
        Me.FlowLayoutPanel5.Controls.Add(Me.FlowLayoutPanel7)
        Me.FlowLayoutPanel5.Location = New System.Drawing.Point(0, 163)
        Me.FlowLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.FlowLayoutPanel5.Size = New System.Drawing.Size(476, 61)
        Me.FlowLayoutPanel5.TabIndex = 39
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.Controls.Add(Me.lblDate)
        Me.FlowLayoutPanel6.Controls.Add(Me.dtpDate)
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(240, 58)
        Me.FlowLayoutPanel6.TabIndex = 0
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblDate.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblDate.ForeColor = System.Drawing.Color.White
        Me.lblDate.Location = New System.Drawing.Point(3, 0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.lblDate.Size = New System.Drawing.Size(123, 24)
        Me.lblDate.TabIndex = 35
        Me.lblDate.Text = "日付"
        Me.lblDate.TextColor = System.Drawing.Color.Empty
        Me.lblDate.Theme = Nothing
        '
        'dtpDate
        '
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDate.Location = New System.Drawing.Point(100, 27)
        Me.dtpDate.Margin = New System.Windows.Forms.Padding(100, 3, 3, 3)
        Me.dtpDate.MinimumSize = New System.Drawing.Size(140, 28)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(140, 28)
        Me.dtpDate.TabIndex = 36
        '
        'btnPCDate
        '
        Me.btnPCDate.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btnPCDate.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnPCDate.ForeColor = System.Drawing.Color.Black
        Me.btnPCDate.Location = New System.Drawing.Point(280, 8)
        Me.btnPCDate.Margin = New System.Windows.Forms.Padding(40, 8, 3, 3)
        Me.btnPCDate.Name = "btnPCDate"
        Me.btnPCDate.NormalColor = System.Drawing.Color.Empty
        Me.btnPCDate.NormalTextColor = System.Drawing.Color.Empty
        Me.btnPCDate.Size = New System.Drawing.Size(169, 48)
        Me.btnPCDate.State = False
        Me.btnPCDate.TabIndex = 28
        Me.btnPCDate.Text = "PC時刻を取得"
        Me.btnPCDate.Theme = Nothing
        Me.btnPCDate.UseVisualStyleBackColor = False
        '
        'FlowLayoutPanel7
        '
        Me.FlowLayoutPanel7.Controls.Add(Me.FlowLayoutPanel8)
        Me.FlowLayoutPanel7.Controls.Add(Me.NButton3)
        Me.FlowLayoutPanel7.Location = New System.Drawing.Point(0, 59)
        Me.FlowLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        Me.FlowLayoutPanel7.Size = New System.Drawing.Size(419, 61)
        Me.FlowLayoutPanel7.TabIndex = 39
        '
        'FlowLayoutPanel8
        '
        Me.FlowLayoutPanel8.Controls.Add(Me.NLabel3)
        Me.FlowLayoutPanel8.Controls.Add(Me.DateTimePicker3)
        Me.FlowLayoutPanel8.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel8.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel8.Name = "FlowLayoutPanel8"
        Me.FlowLayoutPanel8.Size = New System.Drawing.Size(240, 58)
        Me.FlowLayoutPanel8.TabIndex = 0
        '
        'NLabel3
        '
        Me.NLabel3.AutoSize = True
        Me.NLabel3.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.NLabel3.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel3.ForeColor = System.Drawing.Color.White
        Me.NLabel3.Location = New System.Drawing.Point(3, 0)
        Me.NLabel3.Name = "NLabel3"
        Me.NLabel3.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.NLabel3.Size = New System.Drawing.Size(123, 24)
        Me.NLabel3.TabIndex = 35
        Me.NLabel3.Text = "時刻"
        Me.NLabel3.TextColor = System.Drawing.Color.Empty
        Me.NLabel3.Theme = Nothing
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker3.Location = New System.Drawing.Point(100, 27)
        Me.DateTimePicker3.Margin = New System.Windows.Forms.Padding(100, 3, 3, 3)
        Me.DateTimePicker3.MinimumSize = New System.Drawing.Size(140, 28)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.ShowUpDown = True
        Me.DateTimePicker3.Size = New System.Drawing.Size(140, 28)
        Me.DateTimePicker3.TabIndex = 34
        '
        'NButton3
        '
        Me.NButton3.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.NButton3.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.NButton3.ForeColor = System.Drawing.Color.Black
        Me.NButton3.Location = New System.Drawing.Point(280, 8)
        Me.NButton3.Margin = New System.Windows.Forms.Padding(40, 8, 3, 3)
        Me.NButton3.Name = "NButton3"
        Me.NButton3.NormalColor = System.Drawing.Color.Empty
        Me.NButton3.NormalTextColor = System.Drawing.Color.Empty
        Me.NButton3.Size = New System.Drawing.Size(123, 48)
        Me.NButton3.State = False
        Me.NButton3.TabIndex = 28
        Me.NButton3.Text = "適用"
        Me.NButton3.Theme = Nothing
        Me.NButton3.UseVisualStyleBackColor = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnApply)
        Me.FlowLayoutPanel1.Controls.Add(Me.FlowLayoutPanel3)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 224)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(419, 61)
        Me.FlowLayoutPanel1.TabIndex = 38
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.lblTime)
        Me.FlowLayoutPanel2.Controls.Add(Me.dtpTime)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(240, 58)
        Me.FlowLayoutPanel2.TabIndex = 0
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblTime.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblTime.ForeColor = System.Drawing.Color.White
        Me.lblTime.Location = New System.Drawing.Point(3, 0)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.lblTime.Size = New System.Drawing.Size(123, 24)
        Me.lblTime.TabIndex = 35
        Me.lblTime.Text = "時刻"
        Me.lblTime.TextColor = System.Drawing.Color.Empty
        Me.lblTime.Theme = Nothing
        '
        'dtpTime
        '
        Me.dtpTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpTime.Location = New System.Drawing.Point(100, 27)
        Me.dtpTime.Margin = New System.Windows.Forms.Padding(100, 3, 3, 3)
        Me.dtpTime.MinimumSize = New System.Drawing.Size(140, 28)
        Me.dtpTime.Name = "dtpTime"
        Me.dtpTime.ShowUpDown = True
        Me.dtpTime.Size = New System.Drawing.Size(140, 28)
        Me.dtpTime.TabIndex = 34
        '
        'btnApply
        '
        Me.btnApply.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btnApply.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnApply.ForeColor = System.Drawing.Color.Black
        Me.btnApply.Location = New System.Drawing.Point(280, 8)
        Me.btnApply.Margin = New System.Windows.Forms.Padding(40, 8, 3, 3)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.NormalColor = System.Drawing.Color.Empty
        Me.btnApply.NormalTextColor = System.Drawing.Color.Empty
        Me.btnApply.Size = New System.Drawing.Size(123, 48)
        Me.btnApply.State = False
        Me.btnApply.TabIndex = 28
        Me.btnApply.Text = "適用"
        Me.btnApply.Theme = Nothing
        Me.btnApply.UseVisualStyleBackColor = False
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.FlowLayoutPanel4)
        Me.FlowLayoutPanel3.Controls.Add(Me.NButton1)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(0, 59)
        Me.FlowLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(419, 61)
        Me.FlowLayoutPanel3.TabIndex = 39
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.Controls.Add(Me.NLabel1)
        Me.FlowLayoutPanel4.Controls.Add(Me.DateTimePicker1)
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(240, 58)
        Me.FlowLayoutPanel4.TabIndex = 0
        '
        'NLabel1
        '
        Me.NLabel1.AutoSize = True
        Me.NLabel1.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.NLabel1.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel1.ForeColor = System.Drawing.Color.White
        Me.NLabel1.Location = New System.Drawing.Point(3, 0)
        Me.NLabel1.Name = "NLabel1"
        Me.NLabel1.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.NLabel1.Size = New System.Drawing.Size(123, 24)
        Me.NLabel1.TabIndex = 35
        Me.NLabel1.Text = "時刻"
        Me.NLabel1.TextColor = System.Drawing.Color.Empty
        Me.NLabel1.Theme = Nothing
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker1.Location = New System.Drawing.Point(100, 27)
        Me.DateTimePicker1.Margin = New System.Windows.Forms.Padding(100, 3, 3, 3)
        Me.DateTimePicker1.MinimumSize = New System.Drawing.Size(140, 28)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(140, 28)
        Me.DateTimePicker1.TabIndex = 34
        '
        'NButton1
        '
        Me.NButton1.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.NButton1.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.NButton1.ForeColor = System.Drawing.Color.Black
        Me.NButton1.Location = New System.Drawing.Point(280, 8)
        Me.NButton1.Margin = New System.Windows.Forms.Padding(40, 8, 3, 3)
        Me.NButton1.Name = "NButton1"
        Me.NButton1.NormalColor = System.Drawing.Color.Empty
        Me.NButton1.NormalTextColor = System.Drawing.Color.Empty
        Me.NButton1.Size = New System.Drawing.Size(123, 48)
        Me.NButton1.State = False
        Me.NButton1.TabIndex = 28
        Me.NButton1.Text = "適用"
        Me.NButton1.Theme = Nothing
        Me.NButton1.UseVisualStyleBackColor = False
        '
        'NLabel5
        '
        Me.NLabel5.AutoSize = True
        Me.NLabel5.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.NLabel5.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel5.ForeColor = System.Drawing.Color.White
        Me.NLabel5.Location = New System.Drawing.Point(3, 285)
        Me.NLabel5.Name = "NLabel5"
        Me.NLabel5.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.NLabel5.Size = New System.Drawing.Size(82, 24)
        Me.NLabel5.TabIndex = 37
        Me.NLabel5.TextColor = System.Drawing.Color.Empty
        Me.NLabel5.Theme = Nothing
        '
        'DateTimeSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.Name = "DateTimeSetting"
        Me.Size = New System.Drawing.Size(1082, 398)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.flowPanel.ResumeLayout(False)
        Me.flowPanel.PerformLayout()
        Me.FlowLayoutPanel5.ResumeLayout(False)
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        Me.FlowLayoutPanel7.ResumeLayout(False)
        Me.FlowLayoutPanel8.ResumeLayout(False)
        Me.FlowLayoutPanel8.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents flowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblDateAndTimeSetting As FHV7AI_Common.NLabel
    Friend WithEvents lblCurrentTime As FHV7AI_Common.NLabel
    Friend WithEvents lblCurrentTime_Value As FHV7AI_Common.NLabel
    Friend WithEvents Label19 As FHV7AI_Common.NLabel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSettingTime As FHV7AI_Common.NLabel
    Friend WithEvents btnApply As FHV7AI_Common.NButton
    Friend WithEvents lblTime As FHV7AI_Common.NLabel
    Friend WithEvents dtpTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents NLabel5 As FHV7AI_Common.NLabel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel5 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblDate As FHV7AI_Common.NLabel
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnPCDate As FHV7AI_Common.NButton
    Friend WithEvents FlowLayoutPanel7 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel8 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents NLabel3 As FHV7AI_Common.NLabel
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents NButton3 As FHV7AI_Common.NButton
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents NLabel1 As FHV7AI_Common.NLabel
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents NButton1 As FHV7AI_Common.NButton

End Class
