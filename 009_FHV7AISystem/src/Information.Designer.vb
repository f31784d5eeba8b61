Imports FHV7AI_Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Information
    Inherits SettingBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.flpController = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblControllerInfo = New FHV7AI_Common.NLabel()
        Me.lblDateTime = New FHV7AI_Common.NLabel()
        Me.lblDateTime_Value = New FHV7AI_Common.NLabel()
        Me.lblIPAddress = New FHV7AI_Common.NLabel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblIPAddress_PC = New FHV7AI_Common.NLabel()
        Me.lblIPAddress_Controller = New FHV7AI_Common.NLabel()
        Me.lblIPAddress_PC_Value = New FHV7AI_Common.NLabel()
        Me.lblIPAddress_Controller_Value = New FHV7AI_Common.NLabel()
        Me.lblOSVersion = New FHV7AI_Common.NLabel()
        Me.lblOSVersion_Value = New FHV7AI_Common.NLabel()
        Me.flpSoftInfo = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblSoftwareInfo = New FHV7AI_Common.NLabel()
        Me.lblSoftwareVersion = New FHV7AI_Common.NLabel()
        Me.lblSoftwareVersion_Value = New FHV7AI_Common.NLabel()
        Me.flpDeviceInfo = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblDeviceInfo = New FHV7AI_Common.NLabel()
        Me.StorageCapacity1 = New FHV7AI_Common.StorageCapacity()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.flpController.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.flpSoftInfo.SuspendLayout()
        Me.flpDeviceInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 164.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.flpController, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.flpSoftInfo, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.flpDeviceInfo, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 8)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 122.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 126.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(947, 557)
        Me.TableLayoutPanel2.TabIndex = 9
        '
        'flpController
        '
        Me.flpController.Controls.Add(Me.lblControllerInfo)
        Me.flpController.Controls.Add(Me.lblDateTime)
        Me.flpController.Controls.Add(Me.lblDateTime_Value)
        Me.flpController.Controls.Add(Me.lblIPAddress)
        Me.flpController.Controls.Add(Me.TableLayoutPanel1)
        Me.flpController.Controls.Add(Me.lblOSVersion)
        Me.flpController.Controls.Add(Me.lblOSVersion_Value)
        Me.flpController.Dock = System.Windows.Forms.DockStyle.Top
        Me.flpController.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpController.Location = New System.Drawing.Point(4, 252)
        Me.flpController.Margin = New System.Windows.Forms.Padding(4)
        Me.flpController.Name = "flpController"
        Me.flpController.Size = New System.Drawing.Size(775, 268)
        Me.flpController.TabIndex = 1
        '
        'lblControllerInfo
        '
        Me.lblControllerInfo.AutoSize = True
        Me.lblControllerInfo.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.lblControllerInfo.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblControllerInfo.ForeColor = System.Drawing.Color.White
        Me.lblControllerInfo.Location = New System.Drawing.Point(3, 0)
        Me.lblControllerInfo.Name = "lblControllerInfo"
        Me.lblControllerInfo.Padding = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.lblControllerInfo.Size = New System.Drawing.Size(204, 43)
        Me.lblControllerInfo.TabIndex = 9
        Me.lblControllerInfo.Text = "コントローラ情報"
        Me.lblControllerInfo.TextColor = System.Drawing.Color.Empty
        Me.lblControllerInfo.Theme = Nothing
        '
        'lblDateTime
        '
        Me.lblDateTime.AutoSize = True
        Me.lblDateTime.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblDateTime.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblDateTime.ForeColor = System.Drawing.Color.White
        Me.lblDateTime.Location = New System.Drawing.Point(3, 43)
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblDateTime.Size = New System.Drawing.Size(100, 36)
        Me.lblDateTime.TabIndex = 10
        Me.lblDateTime.Text = "時刻"
        Me.lblDateTime.TextColor = System.Drawing.Color.Empty
        Me.lblDateTime.Theme = Nothing
        '
        'lblDateTime_Value
        '
        Me.lblDateTime_Value.AutoSize = True
        Me.lblDateTime_Value.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblDateTime_Value.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblDateTime_Value.ForeColor = System.Drawing.Color.White
        Me.lblDateTime_Value.Location = New System.Drawing.Point(3, 79)
        Me.lblDateTime_Value.Name = "lblDateTime_Value"
        Me.lblDateTime_Value.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.lblDateTime_Value.Size = New System.Drawing.Size(237, 24)
        Me.lblDateTime_Value.TabIndex = 11
        Me.lblDateTime_Value.Text = "2025/07/01 15:23"
        Me.lblDateTime_Value.TextColor = System.Drawing.Color.Empty
        Me.lblDateTime_Value.Theme = Nothing
        '
        'lblIPAddress
        '
        Me.lblIPAddress.AutoSize = True
        Me.lblIPAddress.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblIPAddress.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblIPAddress.ForeColor = System.Drawing.Color.White
        Me.lblIPAddress.Location = New System.Drawing.Point(3, 103)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblIPAddress.Size = New System.Drawing.Size(145, 36)
        Me.lblIPAddress.TabIndex = 12
        Me.lblIPAddress.Text = "IPアドレス"
        Me.lblIPAddress.TextColor = System.Drawing.Color.Empty
        Me.lblIPAddress.Theme = Nothing
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblIPAddress_PC, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblIPAddress_Controller, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblIPAddress_PC_Value, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblIPAddress_Controller_Value, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 142)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(80, 0, 0, 0)
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(286, 40)
        Me.TableLayoutPanel1.TabIndex = 19
        '
        'lblIPAddress_PC
        '
        Me.lblIPAddress_PC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblIPAddress_PC.AutoSize = True
        Me.lblIPAddress_PC.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblIPAddress_PC.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblIPAddress_PC.ForeColor = System.Drawing.Color.White
        Me.lblIPAddress_PC.Location = New System.Drawing.Point(83, 0)
        Me.lblIPAddress_PC.Name = "lblIPAddress_PC"
        Me.lblIPAddress_PC.Size = New System.Drawing.Size(46, 20)
        Me.lblIPAddress_PC.TabIndex = 0
        Me.lblIPAddress_PC.Text = "PC："
        Me.lblIPAddress_PC.TextColor = System.Drawing.Color.Empty
        Me.lblIPAddress_PC.Theme = Nothing
        '
        'lblIPAddress_Controller
        '
        Me.lblIPAddress_Controller.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblIPAddress_Controller.AutoSize = True
        Me.lblIPAddress_Controller.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblIPAddress_Controller.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblIPAddress_Controller.ForeColor = System.Drawing.Color.White
        Me.lblIPAddress_Controller.Location = New System.Drawing.Point(83, 20)
        Me.lblIPAddress_Controller.Name = "lblIPAddress_Controller"
        Me.lblIPAddress_Controller.Size = New System.Drawing.Size(95, 20)
        Me.lblIPAddress_Controller.TabIndex = 1
        Me.lblIPAddress_Controller.Text = "コントローラ："
        Me.lblIPAddress_Controller.TextColor = System.Drawing.Color.Empty
        Me.lblIPAddress_Controller.Theme = Nothing
        '
        'lblIPAddress_PC_Value
        '
        Me.lblIPAddress_PC_Value.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblIPAddress_PC_Value.AutoSize = True
        Me.lblIPAddress_PC_Value.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblIPAddress_PC_Value.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblIPAddress_PC_Value.ForeColor = System.Drawing.Color.White
        Me.lblIPAddress_PC_Value.Location = New System.Drawing.Point(186, 0)
        Me.lblIPAddress_PC_Value.Name = "lblIPAddress_PC_Value"
        Me.lblIPAddress_PC_Value.Size = New System.Drawing.Size(97, 20)
        Me.lblIPAddress_PC_Value.TabIndex = 2
        Me.lblIPAddress_PC_Value.Text = "10.5.6.150"
        Me.lblIPAddress_PC_Value.TextColor = System.Drawing.Color.Empty
        Me.lblIPAddress_PC_Value.Theme = Nothing
        '
        'lblIPAddress_Controller_Value
        '
        Me.lblIPAddress_Controller_Value.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblIPAddress_Controller_Value.AutoSize = True
        Me.lblIPAddress_Controller_Value.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblIPAddress_Controller_Value.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblIPAddress_Controller_Value.ForeColor = System.Drawing.Color.White
        Me.lblIPAddress_Controller_Value.Location = New System.Drawing.Point(186, 20)
        Me.lblIPAddress_Controller_Value.Name = "lblIPAddress_Controller_Value"
        Me.lblIPAddress_Controller_Value.Size = New System.Drawing.Size(97, 20)
        Me.lblIPAddress_Controller_Value.TabIndex = 3
        Me.lblIPAddress_Controller_Value.Text = "10.5.6.150"
        Me.lblIPAddress_Controller_Value.TextColor = System.Drawing.Color.Empty
        Me.lblIPAddress_Controller_Value.Theme = Nothing
        '
        'lblOSVersion
        '
        Me.lblOSVersion.AutoSize = True
        Me.lblOSVersion.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblOSVersion.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblOSVersion.ForeColor = System.Drawing.Color.White
        Me.lblOSVersion.Location = New System.Drawing.Point(3, 185)
        Me.lblOSVersion.Name = "lblOSVersion"
        Me.lblOSVersion.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblOSVersion.Size = New System.Drawing.Size(169, 36)
        Me.lblOSVersion.TabIndex = 20
        Me.lblOSVersion.Text = "OSバージョン"
        Me.lblOSVersion.TextColor = System.Drawing.Color.Empty
        Me.lblOSVersion.Theme = Nothing
        '
        'lblOSVersion_Value
        '
        Me.lblOSVersion_Value.AutoSize = True
        Me.lblOSVersion_Value.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblOSVersion_Value.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblOSVersion_Value.ForeColor = System.Drawing.Color.White
        Me.lblOSVersion_Value.Location = New System.Drawing.Point(3, 221)
        Me.lblOSVersion_Value.Name = "lblOSVersion_Value"
        Me.lblOSVersion_Value.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.lblOSVersion_Value.Size = New System.Drawing.Size(271, 24)
        Me.lblOSVersion_Value.TabIndex = 21
        Me.lblOSVersion_Value.Text = "Windows 11 Pro  24H2"
        Me.lblOSVersion_Value.TextColor = System.Drawing.Color.Empty
        Me.lblOSVersion_Value.Theme = Nothing
        '
        'flpSoftInfo
        '
        Me.flpSoftInfo.Controls.Add(Me.lblSoftwareInfo)
        Me.flpSoftInfo.Controls.Add(Me.lblSoftwareVersion)
        Me.flpSoftInfo.Controls.Add(Me.lblSoftwareVersion_Value)
        Me.flpSoftInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpSoftInfo.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpSoftInfo.Location = New System.Drawing.Point(4, 4)
        Me.flpSoftInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.flpSoftInfo.Name = "flpSoftInfo"
        Me.flpSoftInfo.Size = New System.Drawing.Size(775, 114)
        Me.flpSoftInfo.TabIndex = 0
        '
        'lblSoftwareInfo
        '
        Me.lblSoftwareInfo.AutoSize = True
        Me.lblSoftwareInfo.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.lblSoftwareInfo.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblSoftwareInfo.ForeColor = System.Drawing.Color.White
        Me.lblSoftwareInfo.Location = New System.Drawing.Point(3, 0)
        Me.lblSoftwareInfo.Name = "lblSoftwareInfo"
        Me.lblSoftwareInfo.Padding = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.lblSoftwareInfo.Size = New System.Drawing.Size(198, 43)
        Me.lblSoftwareInfo.TabIndex = 1
        Me.lblSoftwareInfo.Text = "ソフトウェア情報"
        Me.lblSoftwareInfo.TextColor = System.Drawing.Color.Empty
        Me.lblSoftwareInfo.Theme = Nothing
        '
        'lblSoftwareVersion
        '
        Me.lblSoftwareVersion.AutoSize = True
        Me.lblSoftwareVersion.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblSoftwareVersion.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblSoftwareVersion.ForeColor = System.Drawing.Color.White
        Me.lblSoftwareVersion.Location = New System.Drawing.Point(3, 43)
        Me.lblSoftwareVersion.Name = "lblSoftwareVersion"
        Me.lblSoftwareVersion.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblSoftwareVersion.Size = New System.Drawing.Size(232, 36)
        Me.lblSoftwareVersion.TabIndex = 2
        Me.lblSoftwareVersion.Text = "ソフトウェアバージョン"
        Me.lblSoftwareVersion.TextColor = System.Drawing.Color.Empty
        Me.lblSoftwareVersion.Theme = Nothing
        '
        'lblSoftwareVersion_Value
        '
        Me.lblSoftwareVersion_Value.AutoSize = True
        Me.lblSoftwareVersion_Value.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblSoftwareVersion_Value.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblSoftwareVersion_Value.ForeColor = System.Drawing.Color.White
        Me.lblSoftwareVersion_Value.Location = New System.Drawing.Point(3, 79)
        Me.lblSoftwareVersion_Value.Name = "lblSoftwareVersion_Value"
        Me.lblSoftwareVersion_Value.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.lblSoftwareVersion_Value.Size = New System.Drawing.Size(355, 24)
        Me.lblSoftwareVersion_Value.TabIndex = 3
        Me.lblSoftwareVersion_Value.Text = "Ver.6.70 FHV-AI XXX 2025/06/26"
        Me.lblSoftwareVersion_Value.TextColor = System.Drawing.Color.Empty
        Me.lblSoftwareVersion_Value.Theme = Nothing
        '
        'flpDeviceInfo
        '
        Me.flpDeviceInfo.Controls.Add(Me.lblDeviceInfo)
        Me.flpDeviceInfo.Controls.Add(Me.StorageCapacity1)
        Me.flpDeviceInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpDeviceInfo.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpDeviceInfo.Location = New System.Drawing.Point(4, 126)
        Me.flpDeviceInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.flpDeviceInfo.Name = "flpDeviceInfo"
        Me.flpDeviceInfo.Size = New System.Drawing.Size(775, 118)
        Me.flpDeviceInfo.TabIndex = 1
        '
        'lblDeviceInfo
        '
        Me.lblDeviceInfo.AutoSize = True
        Me.lblDeviceInfo.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.lblDeviceInfo.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblDeviceInfo.ForeColor = System.Drawing.Color.White
        Me.lblDeviceInfo.Location = New System.Drawing.Point(3, 0)
        Me.lblDeviceInfo.Name = "lblDeviceInfo"
        Me.lblDeviceInfo.Padding = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.lblDeviceInfo.Size = New System.Drawing.Size(171, 43)
        Me.lblDeviceInfo.TabIndex = 5
        Me.lblDeviceInfo.Text = "デバイス情報"
        Me.lblDeviceInfo.TextColor = System.Drawing.Color.Empty
        Me.lblDeviceInfo.Theme = Nothing
        '
        'StorageCapacity1
        '
        Me.StorageCapacity1.BarMargin = New System.Windows.Forms.Padding(20)
        Me.StorageCapacity1.Font = New System.Drawing.Font("Meiryo UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StorageCapacity1.Location = New System.Drawing.Point(30, 43)
        Me.StorageCapacity1.Margin = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.StorageCapacity1.Name = "StorageCapacity1"
        Me.StorageCapacity1.Size = New System.Drawing.Size(524, 54)
        Me.StorageCapacity1.TabIndex = 7
        Me.StorageCapacity1.Theme = Nothing
        '
        'Information
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Name = "Information"
        Me.Size = New System.Drawing.Size(963, 573)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.flpController.ResumeLayout(False)
        Me.flpController.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.flpSoftInfo.ResumeLayout(False)
        Me.flpSoftInfo.PerformLayout()
        Me.flpDeviceInfo.ResumeLayout(False)
        Me.flpDeviceInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents flpSoftInfo As FlowLayoutPanel
    Friend WithEvents flpController As FlowLayoutPanel
    Friend WithEvents lblControllerInfo As NLabel
    Friend WithEvents lblDateTime As NLabel
    Friend WithEvents lblDateTime_Value As NLabel
    Friend WithEvents lblIPAddress As NLabel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents lblIPAddress_PC As NLabel
    Friend WithEvents lblIPAddress_Controller As NLabel
    Friend WithEvents lblIPAddress_PC_Value As NLabel
    Friend WithEvents lblIPAddress_Controller_Value As NLabel
    Friend WithEvents lblOSVersion As NLabel
    Friend WithEvents lblOSVersion_Value As NLabel
    Friend WithEvents lblSoftwareInfo As NLabel
    Friend WithEvents lblSoftwareVersion As NLabel
    Friend WithEvents lblSoftwareVersion_Value As NLabel
    Friend WithEvents flpDeviceInfo As FlowLayoutPanel
    Friend WithEvents lblDeviceInfo As NLabel
    Friend WithEvents StorageCapacity1 As StorageCapacity
End Class
