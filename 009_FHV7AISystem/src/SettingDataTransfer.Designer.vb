<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingDataTransfer
    Inherits FHV7AI_System.SettingBase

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingDataTransfer))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.flpAction = New System.Windows.Forms.FlowLayoutPanel()
        Me.lbOpeSelect = New FHV7AI_Common.NLabel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.rdoSave = New System.Windows.Forms.RadioButton()
        Me.lbFileSave = New FHV7AI_Common.NLabel()
        Me.rdoLoad = New System.Windows.Forms.RadioButton()
        Me.lbFileRead = New FHV7AI_Common.NLabel()
        Me.Label5 = New FHV7AI_Common.NLabel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.flpSave = New System.Windows.Forms.FlowLayoutPanel()
        Me.lbSettingDataSave = New FHV7AI_Common.NLabel()
        Me.lbSavePathSelect = New FHV7AI_Common.NLabel()
        Me.lbSavePathSelectMessage = New FHV7AI_Common.NLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnSaveFileDialog = New FHV7AI_Common.NButton()
        Me.txtSavePath = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnSkb = New FHV7AI_Common.NButton()
        Me.lbSaveFileName = New FHV7AI_Common.NLabel()
        Me.txtSaveFileName = New System.Windows.Forms.TextBox()
        Me.lbSave = New FHV7AI_Common.NLabel()
        Me.btnSave = New FHV7AI_Common.NButton()
        Me.NLabel1 = New FHV7AI_Common.NLabel()
        Me.flpLoad = New System.Windows.Forms.FlowLayoutPanel()
        Me.lbSettingDataLoad = New FHV7AI_Common.NLabel()
        Me.lbLoadFileSelect = New FHV7AI_Common.NLabel()
        Me.lbLoadFileSelectMessage = New FHV7AI_Common.NLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtLoadFileSelect = New System.Windows.Forms.TextBox()
        Me.btnLoadFileDialog = New FHV7AI_Common.NButton()
        Me.lbLoad = New FHV7AI_Common.NLabel()
        Me.btnLoad = New FHV7AI_Common.NButton()
        Me.NLabel2 = New FHV7AI_Common.NLabel()
        Me.flowPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.BackgroundWorker_Load = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker_Save = New System.ComponentModel.BackgroundWorker()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.flpAction.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.flpSave.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.flpLoad.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 164.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.flpAction, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 8)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1002, 814)
        Me.TableLayoutPanel1.TabIndex = 12
        '
        'flpAction
        '
        Me.flpAction.Controls.Add(Me.lbOpeSelect)
        Me.flpAction.Controls.Add(Me.FlowLayoutPanel1)
        Me.flpAction.Controls.Add(Me.Label5)
        Me.flpAction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpAction.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpAction.Location = New System.Drawing.Point(4, 4)
        Me.flpAction.Margin = New System.Windows.Forms.Padding(4)
        Me.flpAction.Name = "flpAction"
        Me.flpAction.Size = New System.Drawing.Size(830, 192)
        Me.flpAction.TabIndex = 44
        '
        'lbOpeSelect
        '
        Me.lbOpeSelect.AutoSize = True
        Me.lbOpeSelect.Font = New System.Drawing.Font("Meiryo UI", 19.0!)
        Me.lbOpeSelect.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lbOpeSelect.ForeColor = System.Drawing.Color.White
        Me.lbOpeSelect.Location = New System.Drawing.Point(3, 0)
        Me.lbOpeSelect.Name = "lbOpeSelect"
        Me.lbOpeSelect.Padding = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.lbOpeSelect.Size = New System.Drawing.Size(135, 41)
        Me.lbOpeSelect.TabIndex = 1
        Me.lbOpeSelect.Text = "操作選択"
        Me.lbOpeSelect.TextColor = System.Drawing.Color.Empty
        Me.lbOpeSelect.Theme = Nothing
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.Controls.Add(Me.rdoSave)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbFileSave)
        Me.FlowLayoutPanel1.Controls.Add(Me.rdoLoad)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbFileRead)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(40, 44)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(40, 3, 3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(618, 119)
        Me.FlowLayoutPanel1.TabIndex = 38
        '
        'rdoSave
        '
        Me.rdoSave.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoSave.AutoSize = True
        Me.rdoSave.Checked = True
        Me.rdoSave.FlatAppearance.BorderSize = 0
        Me.rdoSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rdoSave.Font = New System.Drawing.Font("Meiryo UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoSave.Image = My.Resources.Resources.FileSave_On
        Me.rdoSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdoSave.Location = New System.Drawing.Point(0, 0)
        Me.rdoSave.Margin = New System.Windows.Forms.Padding(0)
        Me.rdoSave.Name = "rdoSave"
        Me.rdoSave.Size = New System.Drawing.Size(138, 119)
        Me.rdoSave.TabIndex = 12
        Me.rdoSave.TabStop = True
        Me.rdoSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdoSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rdoSave.UseVisualStyleBackColor = True
        '
        'lbFileSave
        '
        Me.lbFileSave.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbFileSave.AutoSize = True
        Me.lbFileSave.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lbFileSave.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lbFileSave.ForeColor = System.Drawing.Color.White
        Me.lbFileSave.Location = New System.Drawing.Point(141, 47)
        Me.lbFileSave.Margin = New System.Windows.Forms.Padding(3, 0, 60, 0)
        Me.lbFileSave.Name = "lbFileSave"
        Me.lbFileSave.Size = New System.Drawing.Size(108, 25)
        Me.lbFileSave.TabIndex = 14
        Me.lbFileSave.Text = "ファイル保存"
        Me.lbFileSave.TextColor = System.Drawing.Color.Empty
        Me.lbFileSave.Theme = Nothing
        '
        'rdoLoad
        '
        Me.rdoLoad.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoLoad.AutoSize = True
        Me.rdoLoad.FlatAppearance.BorderSize = 0
        Me.rdoLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rdoLoad.Font = New System.Drawing.Font("Meiryo UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoLoad.Image = My.Resources.Resources.FileLoad_Off
        Me.rdoLoad.Location = New System.Drawing.Point(309, 0)
        Me.rdoLoad.Margin = New System.Windows.Forms.Padding(0)
        Me.rdoLoad.Name = "rdoLoad"
        Me.rdoLoad.Size = New System.Drawing.Size(138, 119)
        Me.rdoLoad.TabIndex = 13
        Me.rdoLoad.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rdoLoad.UseVisualStyleBackColor = False
        '
        'lbFileRead
        '
        Me.lbFileRead.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbFileRead.AutoSize = True
        Me.lbFileRead.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lbFileRead.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lbFileRead.ForeColor = System.Drawing.Color.White
        Me.lbFileRead.Location = New System.Drawing.Point(450, 47)
        Me.lbFileRead.Margin = New System.Windows.Forms.Padding(3, 0, 60, 0)
        Me.lbFileRead.Name = "lbFileRead"
        Me.lbFileRead.Size = New System.Drawing.Size(108, 25)
        Me.lbFileRead.TabIndex = 15
        Me.lbFileRead.Text = "ファイル読込"
        Me.lbFileRead.TextColor = System.Drawing.Color.Empty
        Me.lbFileRead.Theme = Nothing
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.Label5.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(3, 166)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.Label5.Size = New System.Drawing.Size(82, 23)
        Me.Label5.TabIndex = 43
        Me.Label5.TextColor = System.Drawing.Color.Empty
        Me.Label5.Theme = Nothing
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.Controls.Add(Me.flpSave)
        Me.FlowLayoutPanel2.Controls.Add(Me.flpLoad)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(4, 204)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(830, 600)
        Me.FlowLayoutPanel2.TabIndex = 0
        '
        'flpSave
        '
        Me.flpSave.Controls.Add(Me.lbSettingDataSave)
        Me.flpSave.Controls.Add(Me.lbSavePathSelect)
        Me.flpSave.Controls.Add(Me.lbSavePathSelectMessage)
        Me.flpSave.Controls.Add(Me.Panel3)
        Me.flpSave.Controls.Add(Me.Panel2)
        Me.flpSave.Controls.Add(Me.lbSave)
        Me.flpSave.Controls.Add(Me.btnSave)
        Me.flpSave.Controls.Add(Me.NLabel1)
        Me.flpSave.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpSave.Location = New System.Drawing.Point(4, 4)
        Me.flpSave.Margin = New System.Windows.Forms.Padding(4)
        Me.flpSave.Name = "flpSave"
        Me.flpSave.Size = New System.Drawing.Size(842, 330)
        Me.flpSave.TabIndex = 41
        Me.flpSave.WrapContents = False
        '
        'lbSettingDataSave
        '
        Me.lbSettingDataSave.AutoSize = True
        Me.lbSettingDataSave.Font = New System.Drawing.Font("Meiryo UI", 19.0!)
        Me.lbSettingDataSave.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lbSettingDataSave.ForeColor = System.Drawing.Color.White
        Me.lbSettingDataSave.Location = New System.Drawing.Point(3, 0)
        Me.lbSettingDataSave.Name = "lbSettingDataSave"
        Me.lbSettingDataSave.Padding = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.lbSettingDataSave.Size = New System.Drawing.Size(195, 41)
        Me.lbSettingDataSave.TabIndex = 0
        Me.lbSettingDataSave.Text = "設定データ保存"
        Me.lbSettingDataSave.TextColor = System.Drawing.Color.Empty
        Me.lbSettingDataSave.Theme = Nothing
        '
        'lbSavePathSelect
        '
        Me.lbSavePathSelect.AutoSize = True
        Me.lbSavePathSelect.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lbSavePathSelect.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lbSavePathSelect.ForeColor = System.Drawing.Color.White
        Me.lbSavePathSelect.Location = New System.Drawing.Point(3, 41)
        Me.lbSavePathSelect.Name = "lbSavePathSelect"
        Me.lbSavePathSelect.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lbSavePathSelect.Size = New System.Drawing.Size(156, 33)
        Me.lbSavePathSelect.TabIndex = 31
        Me.lbSavePathSelect.Text = "保存先選択"
        Me.lbSavePathSelect.TextColor = System.Drawing.Color.Empty
        Me.lbSavePathSelect.Theme = Nothing
        '
        'lbSavePathSelectMessage
        '
        Me.lbSavePathSelectMessage.AutoSize = True
        Me.lbSavePathSelectMessage.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lbSavePathSelectMessage.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lbSavePathSelectMessage.ForeColor = System.Drawing.Color.White
        Me.lbSavePathSelectMessage.Location = New System.Drawing.Point(3, 74)
        Me.lbSavePathSelectMessage.Name = "lbSavePathSelectMessage"
        Me.lbSavePathSelectMessage.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.lbSavePathSelectMessage.Size = New System.Drawing.Size(318, 23)
        Me.lbSavePathSelectMessage.TabIndex = 32
        Me.lbSavePathSelectMessage.Text = "操作用PCの保存先を選択してください"
        Me.lbSavePathSelectMessage.TextColor = System.Drawing.Color.Empty
        Me.lbSavePathSelectMessage.Theme = Nothing
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnSaveFileDialog)
        Me.Panel3.Controls.Add(Me.txtSavePath)
        Me.Panel3.Location = New System.Drawing.Point(3, 100)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(838, 34)
        Me.Panel3.TabIndex = 47
        '
        'btnSaveFileDialog
        '
        Me.btnSaveFileDialog.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.btnSaveFileDialog.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnSaveFileDialog.ForeColor = System.Drawing.Color.Black
        Me.btnSaveFileDialog.Location = New System.Drawing.Point(475, 3)
        Me.btnSaveFileDialog.Name = "btnSaveFileDialog"
        Me.btnSaveFileDialog.NormalColor = System.Drawing.Color.Empty
        Me.btnSaveFileDialog.NormalTextColor = System.Drawing.Color.Empty
        Me.btnSaveFileDialog.Size = New System.Drawing.Size(37, 28)
        Me.btnSaveFileDialog.State = False
        Me.btnSaveFileDialog.TabIndex = 35
        Me.btnSaveFileDialog.Text = "..."
        Me.btnSaveFileDialog.Theme = Nothing
        Me.btnSaveFileDialog.UseVisualStyleBackColor = False
        '
        'txtSavePath
        '
        Me.txtSavePath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSavePath.Location = New System.Drawing.Point(77, 3)
        Me.txtSavePath.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.txtSavePath.Name = "txtSavePath"
        Me.txtSavePath.ReadOnly = True
        Me.txtSavePath.Size = New System.Drawing.Size(401, 28)
        Me.txtSavePath.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnSkb)
        Me.Panel2.Controls.Add(Me.lbSaveFileName)
        Me.Panel2.Controls.Add(Me.txtSaveFileName)
        Me.Panel2.Location = New System.Drawing.Point(0, 137)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(841, 72)
        Me.Panel2.TabIndex = 46
        '
        'btnSkb
        '
        Me.btnSkb.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.btnSkb.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnSkb.ForeColor = System.Drawing.Color.Black
        Me.btnSkb.Image = CType(resources.GetObject("btnSkb.Image"), System.Drawing.Image)
        Me.btnSkb.Location = New System.Drawing.Point(526, 33)
        Me.btnSkb.Margin = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.btnSkb.Name = "btnSkb"
        Me.btnSkb.NormalColor = System.Drawing.Color.Empty
        Me.btnSkb.NormalTextColor = System.Drawing.Color.Empty
        Me.btnSkb.Size = New System.Drawing.Size(54, 36)
        Me.btnSkb.State = False
        Me.btnSkb.TabIndex = 48
        Me.btnSkb.Theme = Nothing
        Me.btnSkb.UseVisualStyleBackColor = False
        '
        'lbSaveFileName
        '
        Me.lbSaveFileName.AutoSize = True
        Me.lbSaveFileName.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lbSaveFileName.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lbSaveFileName.ForeColor = System.Drawing.Color.White
        Me.lbSaveFileName.Location = New System.Drawing.Point(3, 0)
        Me.lbSaveFileName.Name = "lbSaveFileName"
        Me.lbSaveFileName.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lbSaveFileName.Size = New System.Drawing.Size(172, 33)
        Me.lbSaveFileName.TabIndex = 1
        Me.lbSaveFileName.Text = "保存ファイル名"
        Me.lbSaveFileName.TextColor = System.Drawing.Color.Empty
        Me.lbSaveFileName.Theme = Nothing
        '
        'txtSaveFileName
        '
        Me.txtSaveFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSaveFileName.Location = New System.Drawing.Point(80, 39)
        Me.txtSaveFileName.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.txtSaveFileName.Name = "txtSaveFileName"
        Me.txtSaveFileName.Size = New System.Drawing.Size(435, 28)
        Me.txtSaveFileName.TabIndex = 35
        '
        'lbSave
        '
        Me.lbSave.AutoSize = True
        Me.lbSave.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lbSave.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lbSave.ForeColor = System.Drawing.Color.White
        Me.lbSave.Location = New System.Drawing.Point(3, 209)
        Me.lbSave.Name = "lbSave"
        Me.lbSave.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lbSave.Size = New System.Drawing.Size(136, 33)
        Me.lbSave.TabIndex = 9
        Me.lbSave.Text = "保存実行"
        Me.lbSave.TextColor = System.Drawing.Color.Empty
        Me.lbSave.Theme = Nothing
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnSave.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Location = New System.Drawing.Point(80, 245)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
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
        Me.NLabel1.Location = New System.Drawing.Point(3, 296)
        Me.NLabel1.Name = "NLabel1"
        Me.NLabel1.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.NLabel1.Size = New System.Drawing.Size(82, 23)
        Me.NLabel1.TabIndex = 44
        Me.NLabel1.TextColor = System.Drawing.Color.Empty
        Me.NLabel1.Theme = Nothing
        '
        'flpLoad
        '
        Me.flpLoad.Controls.Add(Me.lbSettingDataLoad)
        Me.flpLoad.Controls.Add(Me.lbLoadFileSelect)
        Me.flpLoad.Controls.Add(Me.lbLoadFileSelectMessage)
        Me.flpLoad.Controls.Add(Me.Panel1)
        Me.flpLoad.Controls.Add(Me.lbLoad)
        Me.flpLoad.Controls.Add(Me.btnLoad)
        Me.flpLoad.Controls.Add(Me.NLabel2)
        Me.flpLoad.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpLoad.Location = New System.Drawing.Point(4, 342)
        Me.flpLoad.Margin = New System.Windows.Forms.Padding(4)
        Me.flpLoad.Name = "flpLoad"
        Me.flpLoad.Size = New System.Drawing.Size(842, 254)
        Me.flpLoad.TabIndex = 42
        Me.flpLoad.Visible = False
        Me.flpLoad.WrapContents = False
        '
        'lbSettingDataLoad
        '
        Me.lbSettingDataLoad.AutoSize = True
        Me.lbSettingDataLoad.Font = New System.Drawing.Font("Meiryo UI", 19.0!)
        Me.lbSettingDataLoad.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lbSettingDataLoad.ForeColor = System.Drawing.Color.White
        Me.lbSettingDataLoad.Location = New System.Drawing.Point(3, 0)
        Me.lbSettingDataLoad.Name = "lbSettingDataLoad"
        Me.lbSettingDataLoad.Padding = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.lbSettingDataLoad.Size = New System.Drawing.Size(195, 41)
        Me.lbSettingDataLoad.TabIndex = 0
        Me.lbSettingDataLoad.Text = "設定データ読込"
        Me.lbSettingDataLoad.TextColor = System.Drawing.Color.Empty
        Me.lbSettingDataLoad.Theme = Nothing
        '
        'lbLoadFileSelect
        '
        Me.lbLoadFileSelect.AutoSize = True
        Me.lbLoadFileSelect.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lbLoadFileSelect.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lbLoadFileSelect.ForeColor = System.Drawing.Color.White
        Me.lbLoadFileSelect.Location = New System.Drawing.Point(3, 41)
        Me.lbLoadFileSelect.Name = "lbLoadFileSelect"
        Me.lbLoadFileSelect.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lbLoadFileSelect.Size = New System.Drawing.Size(192, 33)
        Me.lbLoadFileSelect.TabIndex = 31
        Me.lbLoadFileSelect.Text = "読込ファイル選択"
        Me.lbLoadFileSelect.TextColor = System.Drawing.Color.Empty
        Me.lbLoadFileSelect.Theme = Nothing
        '
        'lbLoadFileSelectMessage
        '
        Me.lbLoadFileSelectMessage.AutoSize = True
        Me.lbLoadFileSelectMessage.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lbLoadFileSelectMessage.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lbLoadFileSelectMessage.ForeColor = System.Drawing.Color.White
        Me.lbLoadFileSelectMessage.Location = New System.Drawing.Point(3, 74)
        Me.lbLoadFileSelectMessage.Name = "lbLoadFileSelectMessage"
        Me.lbLoadFileSelectMessage.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.lbLoadFileSelectMessage.Size = New System.Drawing.Size(318, 23)
        Me.lbLoadFileSelectMessage.TabIndex = 32
        Me.lbLoadFileSelectMessage.Text = "操作用PCの保存先を選択してください"
        Me.lbLoadFileSelectMessage.TextColor = System.Drawing.Color.Empty
        Me.lbLoadFileSelectMessage.Theme = Nothing
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtLoadFileSelect)
        Me.Panel1.Controls.Add(Me.btnLoadFileDialog)
        Me.Panel1.Location = New System.Drawing.Point(80, 100)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.Panel1.MaximumSize = New System.Drawing.Size(438, 28)
        Me.Panel1.MinimumSize = New System.Drawing.Size(438, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(438, 28)
        Me.Panel1.TabIndex = 35
        '
        'txtLoadFileSelect
        '
        Me.txtLoadFileSelect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLoadFileSelect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLoadFileSelect.Location = New System.Drawing.Point(0, 0)
        Me.txtLoadFileSelect.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.txtLoadFileSelect.Name = "txtLoadFileSelect"
        Me.txtLoadFileSelect.ReadOnly = True
        Me.txtLoadFileSelect.Size = New System.Drawing.Size(401, 28)
        Me.txtLoadFileSelect.TabIndex = 33
        '
        'btnLoadFileDialog
        '
        Me.btnLoadFileDialog.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnLoadFileDialog.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.btnLoadFileDialog.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnLoadFileDialog.ForeColor = System.Drawing.Color.Black
        Me.btnLoadFileDialog.Location = New System.Drawing.Point(401, 0)
        Me.btnLoadFileDialog.Name = "btnLoadFileDialog"
        Me.btnLoadFileDialog.NormalColor = System.Drawing.Color.Empty
        Me.btnLoadFileDialog.NormalTextColor = System.Drawing.Color.Empty
        Me.btnLoadFileDialog.Size = New System.Drawing.Size(37, 28)
        Me.btnLoadFileDialog.State = False
        Me.btnLoadFileDialog.TabIndex = 34
        Me.btnLoadFileDialog.Text = "..."
        Me.btnLoadFileDialog.Theme = Nothing
        Me.btnLoadFileDialog.UseVisualStyleBackColor = False
        '
        'lbLoad
        '
        Me.lbLoad.AutoSize = True
        Me.lbLoad.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lbLoad.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lbLoad.ForeColor = System.Drawing.Color.White
        Me.lbLoad.Location = New System.Drawing.Point(3, 131)
        Me.lbLoad.Name = "lbLoad"
        Me.lbLoad.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lbLoad.Size = New System.Drawing.Size(136, 33)
        Me.lbLoad.TabIndex = 9
        Me.lbLoad.Text = "読込実行"
        Me.lbLoad.TextColor = System.Drawing.Color.Empty
        Me.lbLoad.Theme = Nothing
        '
        'btnLoad
        '
        Me.btnLoad.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnLoad.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnLoad.ForeColor = System.Drawing.Color.Black
        Me.btnLoad.Location = New System.Drawing.Point(80, 167)
        Me.btnLoad.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.NormalColor = System.Drawing.Color.Empty
        Me.btnLoad.NormalTextColor = System.Drawing.Color.Empty
        Me.btnLoad.Size = New System.Drawing.Size(123, 48)
        Me.btnLoad.State = False
        Me.btnLoad.TabIndex = 36
        Me.btnLoad.Text = "実行"
        Me.btnLoad.Theme = Nothing
        Me.btnLoad.UseVisualStyleBackColor = False
        '
        'NLabel2
        '
        Me.NLabel2.AutoSize = True
        Me.NLabel2.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.NLabel2.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel2.ForeColor = System.Drawing.Color.White
        Me.NLabel2.Location = New System.Drawing.Point(3, 218)
        Me.NLabel2.Name = "NLabel2"
        Me.NLabel2.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.NLabel2.Size = New System.Drawing.Size(82, 23)
        Me.NLabel2.TabIndex = 44
        Me.NLabel2.TextColor = System.Drawing.Color.Empty
        Me.NLabel2.Theme = Nothing
        '
        'flowPanel
        '
        Me.flowPanel.AutoSize = True
        Me.flowPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.flowPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowPanel.Location = New System.Drawing.Point(8, 8)
        Me.flowPanel.Name = "flowPanel"
        Me.flowPanel.Size = New System.Drawing.Size(1002, 0)
        Me.flowPanel.TabIndex = 11
        Me.flowPanel.WrapContents = False
        '
        'BackgroundWorker_Load
        '
        '
        'BackgroundWorker_Save
        '
        '
        'SettingDataTransfer
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.flowPanel)
        Me.Name = "SettingDataTransfer"
        Me.Size = New System.Drawing.Size(1018, 830)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.flpAction.ResumeLayout(False)
        Me.flpAction.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.flpSave.ResumeLayout(False)
        Me.flpSave.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.flpLoad.ResumeLayout(False)
        Me.flpLoad.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents flpAction As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lbOpeSelect As FHV7AI_Common.NLabel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents rdoSave As System.Windows.Forms.RadioButton
    Friend WithEvents lbFileSave As FHV7AI_Common.NLabel
    Friend WithEvents rdoLoad As System.Windows.Forms.RadioButton
    Friend WithEvents lbFileRead As FHV7AI_Common.NLabel
    Friend WithEvents Label5 As FHV7AI_Common.NLabel
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents flpSave As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lbSettingDataSave As FHV7AI_Common.NLabel
    Friend WithEvents lbSavePathSelect As FHV7AI_Common.NLabel
    Friend WithEvents lbSavePathSelectMessage As FHV7AI_Common.NLabel
    Friend WithEvents lbSaveFileName As FHV7AI_Common.NLabel
    Friend WithEvents txtSaveFileName As System.Windows.Forms.TextBox
    Friend WithEvents lbSave As FHV7AI_Common.NLabel
    Friend WithEvents btnSave As FHV7AI_Common.NButton
    Friend WithEvents flpLoad As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lbSettingDataLoad As FHV7AI_Common.NLabel
    Friend WithEvents lbLoadFileSelect As FHV7AI_Common.NLabel
    Friend WithEvents lbLoadFileSelectMessage As FHV7AI_Common.NLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtLoadFileSelect As System.Windows.Forms.TextBox
    Friend WithEvents btnLoadFileDialog As FHV7AI_Common.NButton
    Friend WithEvents lbLoad As FHV7AI_Common.NLabel
    Friend WithEvents btnLoad As FHV7AI_Common.NButton
    Friend WithEvents NLabel1 As FHV7AI_Common.NLabel
    Friend WithEvents NLabel2 As FHV7AI_Common.NLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtSavePath As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveFileDialog As FHV7AI_Common.NButton
    Friend WithEvents BackgroundWorker_Load As ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker_Save As ComponentModel.BackgroundWorker
    Friend WithEvents btnSkb As FHV7AI_Common.NButton
End Class
