<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogImageTransfer
    Inherits SettingBase

    'Form overrides dispose to clean up the component list.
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.flowPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblTransferImage = New FHV7AI_Common.NLabel()
        Me.lblPickupTransfer = New FHV7AI_Common.NLabel()
        Me.lblPickUpItem = New FHV7AI_Common.NLabel()
        Me.lblPickUpItem_Info = New FHV7AI_Common.NLabel()
        Me.btnPickup = New FHV7AI_Common.NButton()
        Me.Label3 = New FHV7AI_Common.NLabel()
        Me.lblSaveImage = New FHV7AI_Common.NLabel()
        Me.lblSaveDir = New FHV7AI_Common.NLabel()
        Me.lblPCDir = New FHV7AI_Common.NLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtBoxSaveDir = New System.Windows.Forms.TextBox()
        Me.btnSaveFileDialog = New FHV7AI_Common.NButton()
        Me.lblSaveExecute = New FHV7AI_Common.NLabel()
        Me.btnSave = New FHV7AI_Common.NButton()
        Me.NLabel1 = New FHV7AI_Common.NLabel()
        Me.lblDeleteImage = New FHV7AI_Common.NLabel()
        Me.btnDelete = New FHV7AI_Common.NButton()
        Me.NLabel4 = New FHV7AI_Common.NLabel()
        Me.BackgroundWorker_Save = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker_Delete = New System.ComponentModel.BackgroundWorker()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.flowPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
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
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1024, 582)
        Me.TableLayoutPanel1.TabIndex = 11
        '
        'flowPanel
        '
        Me.flowPanel.AutoSize = True
        Me.flowPanel.Controls.Add(Me.lblTransferImage)
        Me.flowPanel.Controls.Add(Me.lblPickupTransfer)
        Me.flowPanel.Controls.Add(Me.lblPickUpItem)
        Me.flowPanel.Controls.Add(Me.lblPickUpItem_Info)
        Me.flowPanel.Controls.Add(Me.btnPickup)
        Me.flowPanel.Controls.Add(Me.Label3)
        Me.flowPanel.Controls.Add(Me.lblSaveImage)
        Me.flowPanel.Controls.Add(Me.lblSaveDir)
        Me.flowPanel.Controls.Add(Me.lblPCDir)
        Me.flowPanel.Controls.Add(Me.Panel1)
        Me.flowPanel.Controls.Add(Me.lblSaveExecute)
        Me.flowPanel.Controls.Add(Me.btnSave)
        Me.flowPanel.Controls.Add(Me.NLabel1)
        Me.flowPanel.Controls.Add(Me.lblDeleteImage)
        Me.flowPanel.Controls.Add(Me.btnDelete)
        Me.flowPanel.Controls.Add(Me.NLabel4)
        Me.flowPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.flowPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowPanel.Location = New System.Drawing.Point(4, 4)
        Me.flowPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.flowPanel.Name = "flowPanel"
        Me.flowPanel.Size = New System.Drawing.Size(852, 574)
        Me.flowPanel.TabIndex = 11
        Me.flowPanel.WrapContents = False
        '
        'lblTransferImage
        '
        Me.lblTransferImage.AutoSize = True
        Me.lblTransferImage.Font = New System.Drawing.Font("Meiryo UI", 19.0!)
        Me.lblTransferImage.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lblTransferImage.ForeColor = System.Drawing.Color.White
        Me.lblTransferImage.Location = New System.Drawing.Point(3, 0)
        Me.lblTransferImage.Name = "lblTransferImage"
        Me.lblTransferImage.Padding = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.lblTransferImage.Size = New System.Drawing.Size(261, 49)
        Me.lblTransferImage.TabIndex = 0
        Me.lblTransferImage.Text = "ロギング画像転送"
        Me.lblTransferImage.TextColor = System.Drawing.Color.Empty
        Me.lblTransferImage.Theme = Nothing
        '
        'lblPickupTransfer
        '
        Me.lblPickupTransfer.AutoSize = True
        Me.lblPickupTransfer.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lblPickupTransfer.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblPickupTransfer.ForeColor = System.Drawing.Color.White
        Me.lblPickupTransfer.Location = New System.Drawing.Point(3, 49)
        Me.lblPickupTransfer.Name = "lblPickupTransfer"
        Me.lblPickupTransfer.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblPickupTransfer.Size = New System.Drawing.Size(322, 40)
        Me.lblPickupTransfer.TabIndex = 1
        Me.lblPickupTransfer.Text = "対象検査プログラムの選択"
        Me.lblPickupTransfer.TextColor = System.Drawing.Color.Empty
        Me.lblPickupTransfer.Theme = Nothing
        '
        'lblPickUpItem
        '
        Me.lblPickUpItem.AutoSize = True
        Me.lblPickUpItem.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblPickUpItem.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblPickUpItem.ForeColor = System.Drawing.Color.White
        Me.lblPickUpItem.Location = New System.Drawing.Point(3, 89)
        Me.lblPickUpItem.Name = "lblPickUpItem"
        Me.lblPickUpItem.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.lblPickUpItem.Size = New System.Drawing.Size(294, 28)
        Me.lblPickUpItem.TabIndex = 28
        Me.lblPickUpItem.Text = "選択中の検査プログラム："
        Me.lblPickUpItem.TextColor = System.Drawing.Color.Empty
        Me.lblPickUpItem.Theme = Nothing
        '
        'lblPickUpItem_Info
        '
        Me.lblPickUpItem_Info.AutoSize = True
        Me.lblPickUpItem_Info.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblPickUpItem_Info.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblPickUpItem_Info.ForeColor = System.Drawing.Color.White
        Me.lblPickUpItem_Info.Location = New System.Drawing.Point(3, 117)
        Me.lblPickUpItem_Info.Name = "lblPickUpItem_Info"
        Me.lblPickUpItem_Info.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.lblPickUpItem_Info.Size = New System.Drawing.Size(146, 28)
        Me.lblPickUpItem_Info.TabIndex = 29
        Me.lblPickUpItem_Info.Text = "--- ---"
        Me.lblPickUpItem_Info.TextColor = System.Drawing.Color.Empty
        Me.lblPickUpItem_Info.Theme = Nothing
        '
        'btnPickup
        '
        Me.btnPickup.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnPickup.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnPickup.ForeColor = System.Drawing.Color.Black
        Me.btnPickup.Location = New System.Drawing.Point(80, 148)
        Me.btnPickup.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.btnPickup.Name = "btnPickup"
        Me.btnPickup.NormalColor = System.Drawing.Color.Empty
        Me.btnPickup.NormalTextColor = System.Drawing.Color.Empty
        Me.btnPickup.Size = New System.Drawing.Size(123, 48)
        Me.btnPickup.State = False
        Me.btnPickup.TabIndex = 27
        Me.btnPickup.Text = "選択"
        Me.btnPickup.Theme = Nothing
        Me.btnPickup.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.Label3.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(3, 199)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.Label3.Size = New System.Drawing.Size(44, 32)
        Me.Label3.TabIndex = 11
        Me.Label3.TextColor = System.Drawing.Color.Empty
        Me.Label3.Theme = Nothing
        '
        'lblSaveImage
        '
        Me.lblSaveImage.AutoSize = True
        Me.lblSaveImage.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lblSaveImage.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblSaveImage.ForeColor = System.Drawing.Color.White
        Me.lblSaveImage.Location = New System.Drawing.Point(3, 231)
        Me.lblSaveImage.Name = "lblSaveImage"
        Me.lblSaveImage.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblSaveImage.Size = New System.Drawing.Size(236, 40)
        Me.lblSaveImage.TabIndex = 38
        Me.lblSaveImage.Text = "ロギング画像保存"
        Me.lblSaveImage.TextColor = System.Drawing.Color.Empty
        Me.lblSaveImage.Theme = Nothing
        '
        'lblSaveDir
        '
        Me.lblSaveDir.AutoSize = True
        Me.lblSaveDir.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lblSaveDir.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblSaveDir.ForeColor = System.Drawing.Color.White
        Me.lblSaveDir.Location = New System.Drawing.Point(3, 271)
        Me.lblSaveDir.Name = "lblSaveDir"
        Me.lblSaveDir.Padding = New System.Windows.Forms.Padding(80, 4, 4, 4)
        Me.lblSaveDir.Size = New System.Drawing.Size(224, 40)
        Me.lblSaveDir.TabIndex = 31
        Me.lblSaveDir.Text = "保存先選択"
        Me.lblSaveDir.TextColor = System.Drawing.Color.Empty
        Me.lblSaveDir.Theme = Nothing
        '
        'lblPCDir
        '
        Me.lblPCDir.AutoSize = True
        Me.lblPCDir.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblPCDir.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblPCDir.ForeColor = System.Drawing.Color.White
        Me.lblPCDir.Location = New System.Drawing.Point(3, 311)
        Me.lblPCDir.Name = "lblPCDir"
        Me.lblPCDir.Padding = New System.Windows.Forms.Padding(120, 2, 2, 2)
        Me.lblPCDir.Size = New System.Drawing.Size(496, 28)
        Me.lblPCDir.TabIndex = 32
        Me.lblPCDir.Text = "遠隔操作PCの保存先フォルダを選択してください"
        Me.lblPCDir.TextColor = System.Drawing.Color.Empty
        Me.lblPCDir.Theme = Nothing
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtBoxSaveDir)
        Me.Panel1.Controls.Add(Me.btnSaveFileDialog)
        Me.Panel1.Location = New System.Drawing.Point(120, 342)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(120, 3, 3, 3)
        Me.Panel1.MaximumSize = New System.Drawing.Size(0, 28)
        Me.Panel1.MinimumSize = New System.Drawing.Size(580, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(587, 28)
        Me.Panel1.TabIndex = 35
        '
        'txtBoxSaveDir
        '
        Me.txtBoxSaveDir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxSaveDir.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxSaveDir.Location = New System.Drawing.Point(0, 0)
        Me.txtBoxSaveDir.Name = "txtBoxSaveDir"
        Me.txtBoxSaveDir.ReadOnly = True
        Me.txtBoxSaveDir.Size = New System.Drawing.Size(540, 33)
        Me.txtBoxSaveDir.TabIndex = 33
        '
        'btnSaveFileDialog
        '
        Me.btnSaveFileDialog.AutoSize = True
        Me.btnSaveFileDialog.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSaveFileDialog.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.btnSaveFileDialog.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnSaveFileDialog.ForeColor = System.Drawing.Color.Black
        Me.btnSaveFileDialog.Location = New System.Drawing.Point(540, 0)
        Me.btnSaveFileDialog.Name = "btnSaveFileDialog"
        Me.btnSaveFileDialog.NormalColor = System.Drawing.Color.Empty
        Me.btnSaveFileDialog.NormalTextColor = System.Drawing.Color.Empty
        Me.btnSaveFileDialog.Size = New System.Drawing.Size(47, 28)
        Me.btnSaveFileDialog.State = False
        Me.btnSaveFileDialog.TabIndex = 34
        Me.btnSaveFileDialog.Text = "..."
        Me.btnSaveFileDialog.Theme = Nothing
        Me.btnSaveFileDialog.UseVisualStyleBackColor = False
        '
        'lblSaveExecute
        '
        Me.lblSaveExecute.AutoSize = True
        Me.lblSaveExecute.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lblSaveExecute.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblSaveExecute.ForeColor = System.Drawing.Color.White
        Me.lblSaveExecute.Location = New System.Drawing.Point(3, 373)
        Me.lblSaveExecute.Name = "lblSaveExecute"
        Me.lblSaveExecute.Padding = New System.Windows.Forms.Padding(80, 4, 4, 4)
        Me.lblSaveExecute.Size = New System.Drawing.Size(199, 40)
        Me.lblSaveExecute.TabIndex = 9
        Me.lblSaveExecute.Text = "保存実行"
        Me.lblSaveExecute.TextColor = System.Drawing.Color.Empty
        Me.lblSaveExecute.Theme = Nothing
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnSave.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Location = New System.Drawing.Point(120, 416)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(120, 3, 3, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.NormalColor = System.Drawing.Color.Empty
        Me.btnSave.NormalTextColor = System.Drawing.Color.Empty
        Me.btnSave.Size = New System.Drawing.Size(123, 48)
        Me.btnSave.State = False
        Me.btnSave.TabIndex = 36
        Me.btnSave.Text = "実行"
        Me.btnSave.Theme = Nothing
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'NLabel1
        '
        Me.NLabel1.AutoSize = True
        Me.NLabel1.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.NLabel1.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel1.ForeColor = System.Drawing.Color.White
        Me.NLabel1.Location = New System.Drawing.Point(3, 467)
        Me.NLabel1.Name = "NLabel1"
        Me.NLabel1.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.NLabel1.Size = New System.Drawing.Size(44, 32)
        Me.NLabel1.TabIndex = 37
        Me.NLabel1.TextColor = System.Drawing.Color.Empty
        Me.NLabel1.Theme = Nothing
        '
        'lblDeleteImage
        '
        Me.lblDeleteImage.AutoSize = True
        Me.lblDeleteImage.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lblDeleteImage.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblDeleteImage.ForeColor = System.Drawing.Color.White
        Me.lblDeleteImage.Location = New System.Drawing.Point(3, 499)
        Me.lblDeleteImage.Name = "lblDeleteImage"
        Me.lblDeleteImage.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblDeleteImage.Size = New System.Drawing.Size(236, 40)
        Me.lblDeleteImage.TabIndex = 39
        Me.lblDeleteImage.Text = "ロギング画像削除"
        Me.lblDeleteImage.TextColor = System.Drawing.Color.Empty
        Me.lblDeleteImage.Theme = Nothing
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnDelete.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnDelete.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Location = New System.Drawing.Point(120, 542)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(120, 3, 3, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.NormalColor = System.Drawing.Color.Empty
        Me.btnDelete.NormalTextColor = System.Drawing.Color.Empty
        Me.btnDelete.Size = New System.Drawing.Size(123, 48)
        Me.btnDelete.State = False
        Me.btnDelete.TabIndex = 40
        Me.btnDelete.Text = "実行"
        Me.btnDelete.Theme = Nothing
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'NLabel4
        '
        Me.NLabel4.AutoSize = True
        Me.NLabel4.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.NLabel4.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel4.ForeColor = System.Drawing.Color.White
        Me.NLabel4.Location = New System.Drawing.Point(3, 593)
        Me.NLabel4.Name = "NLabel4"
        Me.NLabel4.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.NLabel4.Size = New System.Drawing.Size(44, 32)
        Me.NLabel4.TabIndex = 41
        Me.NLabel4.TextColor = System.Drawing.Color.Empty
        Me.NLabel4.Theme = Nothing
        '
        'BackgroundWorker_Save
        '
        '
        'BackgroundWorker_Delete
        '
        '
        'LogImageTransfer
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "LogImageTransfer"
        Me.Size = New System.Drawing.Size(1040, 598)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.flowPanel.ResumeLayout(False)
        Me.flowPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents flowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblTransferImage As FHV7AI_Common.NLabel
    Friend WithEvents lblPickupTransfer As FHV7AI_Common.NLabel
    Friend WithEvents btnPickup As FHV7AI_Common.NButton
    Friend WithEvents lblPickUpItem As FHV7AI_Common.NLabel
    Friend WithEvents lblSaveExecute As FHV7AI_Common.NLabel
    Friend WithEvents lblPickUpItem_Info As FHV7AI_Common.NLabel
    Friend WithEvents Label3 As FHV7AI_Common.NLabel
    Friend WithEvents lblSaveDir As FHV7AI_Common.NLabel
    Friend WithEvents lblPCDir As FHV7AI_Common.NLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtBoxSaveDir As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveFileDialog As FHV7AI_Common.NButton
    Friend WithEvents Label8 As FHV7AI_Common.NLabel
    Friend WithEvents btnSave As FHV7AI_Common.NButton
    Friend WithEvents NLabel1 As FHV7AI_Common.NLabel
    Friend WithEvents lblSaveImage As FHV7AI_Common.NLabel
    Friend WithEvents lblDeleteImage As FHV7AI_Common.NLabel
    Friend WithEvents btnDelete As FHV7AI_Common.NButton
    Friend WithEvents NLabel4 As FHV7AI_Common.NLabel
    Friend WithEvents BackgroundWorker_Save As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker_Delete As System.ComponentModel.BackgroundWorker
End Class
