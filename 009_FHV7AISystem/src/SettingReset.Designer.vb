<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingReset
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.flowPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.lblSensorInitialization = New FHV7AI_Common.NLabel
        Me.Label19 = New FHV7AI_Common.NLabel
        Me.btnSystemReset = New FHV7AI_Common.NButton
        Me.NLabel1 = New FHV7AI_Common.NLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblCaution_Logging = New FHV7AI_Common.NLabel
        Me.lblCaution_IMAGES2 = New FHV7AI_Common.NLabel
        Me.lblCaution_IMAGES1 = New FHV7AI_Common.NLabel
        Me.lblCaution_SettingData = New FHV7AI_Common.NLabel
        Me.NLabel4 = New FHV7AI_Common.NLabel
        Me.NLabel3 = New FHV7AI_Common.NLabel
        Me.NLabel2 = New FHV7AI_Common.NLabel
        Me.lblCaution_Title = New FHV7AI_Common.NLabel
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
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 8)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(925, 423)
        Me.TableLayoutPanel1.TabIndex = 12
        '
        'flowPanel
        '
        Me.flowPanel.Controls.Add(Me.lblSensorInitialization)
        Me.flowPanel.Controls.Add(Me.Label19)
        Me.flowPanel.Controls.Add(Me.btnSystemReset)
        Me.flowPanel.Controls.Add(Me.NLabel1)
        Me.flowPanel.Controls.Add(Me.Panel1)
        Me.flowPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flowPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowPanel.Location = New System.Drawing.Point(4, 4)
        Me.flowPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.flowPanel.Name = "flowPanel"
        Me.flowPanel.Size = New System.Drawing.Size(753, 415)
        Me.flowPanel.TabIndex = 12
        Me.flowPanel.WrapContents = False
        '
        'lblSensorInitialization
        '
        Me.lblSensorInitialization.AutoSize = True
        Me.lblSensorInitialization.Font = New System.Drawing.Font("Meiryo UI", 19.0!)
        Me.lblSensorInitialization.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblSensorInitialization.ForeColor = System.Drawing.Color.White
        Me.lblSensorInitialization.Location = New System.Drawing.Point(3, 0)
        Me.lblSensorInitialization.Name = "lblSensorInitialization"
        Me.lblSensorInitialization.Padding = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.lblSensorInitialization.Size = New System.Drawing.Size(206, 49)
        Me.lblSensorInitialization.TabIndex = 0
        Me.lblSensorInitialization.Text = "センサ初期化"
        Me.lblSensorInitialization.TextColor = System.Drawing.Color.Empty
        Me.lblSensorInitialization.Theme = Nothing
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
        'btnSystemReset
        '
        Me.btnSystemReset.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnSystemReset.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnSystemReset.ForeColor = System.Drawing.Color.Black
        Me.btnSystemReset.Location = New System.Drawing.Point(80, 80)
        Me.btnSystemReset.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.btnSystemReset.Name = "btnSystemReset"
        Me.btnSystemReset.NormalColor = System.Drawing.Color.Empty
        Me.btnSystemReset.NormalTextColor = System.Drawing.Color.Empty
        Me.btnSystemReset.Size = New System.Drawing.Size(180, 48)
        Me.btnSystemReset.State = False
        Me.btnSystemReset.TabIndex = 26
        Me.btnSystemReset.Text = "初期化実行"
        Me.btnSystemReset.Theme = Nothing
        Me.btnSystemReset.UseVisualStyleBackColor = False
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
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblCaution_Logging)
        Me.Panel1.Controls.Add(Me.lblCaution_IMAGES2)
        Me.Panel1.Controls.Add(Me.lblCaution_IMAGES1)
        Me.Panel1.Controls.Add(Me.lblCaution_SettingData)
        Me.Panel1.Controls.Add(Me.NLabel4)
        Me.Panel1.Controls.Add(Me.NLabel3)
        Me.Panel1.Controls.Add(Me.NLabel2)
        Me.Panel1.Controls.Add(Me.lblCaution_Title)
        Me.Panel1.Location = New System.Drawing.Point(3, 162)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(751, 264)
        Me.Panel1.TabIndex = 28
        '
        'lblCaution_Logging
        '
        Me.lblCaution_Logging.AutoSize = True
        Me.lblCaution_Logging.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblCaution_Logging.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblCaution_Logging.ForeColor = System.Drawing.Color.White
        Me.lblCaution_Logging.Location = New System.Drawing.Point(100, 169)
        Me.lblCaution_Logging.Name = "lblCaution_Logging"
        Me.lblCaution_Logging.Size = New System.Drawing.Size(511, 24)
        Me.lblCaution_Logging.TabIndex = 7
        Me.lblCaution_Logging.Text = "microSDカードに保存されている運転時にロギングした画像ファイル"
        Me.lblCaution_Logging.TextColor = System.Drawing.Color.Empty
        Me.lblCaution_Logging.Theme = Nothing
        '
        'lblCaution_IMAGES2
        '
        Me.lblCaution_IMAGES2.AutoSize = True
        Me.lblCaution_IMAGES2.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblCaution_IMAGES2.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblCaution_IMAGES2.ForeColor = System.Drawing.Color.White
        Me.lblCaution_IMAGES2.Location = New System.Drawing.Point(100, 137)
        Me.lblCaution_IMAGES2.Name = "lblCaution_IMAGES2"
        Me.lblCaution_IMAGES2.Size = New System.Drawing.Size(244, 24)
        Me.lblCaution_IMAGES2.TabIndex = 6
        Me.lblCaution_IMAGES2.Text = "AI学習に使用する画像ファイル"
        Me.lblCaution_IMAGES2.TextColor = System.Drawing.Color.Empty
        Me.lblCaution_IMAGES2.Theme = Nothing
        '
        'lblCaution_IMAGES1
        '
        Me.lblCaution_IMAGES1.AutoSize = True
        Me.lblCaution_IMAGES1.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblCaution_IMAGES1.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblCaution_IMAGES1.ForeColor = System.Drawing.Color.White
        Me.lblCaution_IMAGES1.Location = New System.Drawing.Point(100, 102)
        Me.lblCaution_IMAGES1.Name = "lblCaution_IMAGES1"
        Me.lblCaution_IMAGES1.Size = New System.Drawing.Size(447, 24)
        Me.lblCaution_IMAGES1.TabIndex = 5
        Me.lblCaution_IMAGES1.Text = "microSDカードに保存されているマスタ画像の画像ファイル"
        Me.lblCaution_IMAGES1.TextColor = System.Drawing.Color.Empty
        Me.lblCaution_IMAGES1.Theme = Nothing
        '
        'lblCaution_SettingData
        '
        Me.lblCaution_SettingData.AutoSize = True
        Me.lblCaution_SettingData.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblCaution_SettingData.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblCaution_SettingData.ForeColor = System.Drawing.Color.White
        Me.lblCaution_SettingData.Location = New System.Drawing.Point(100, 65)
        Me.lblCaution_SettingData.Name = "lblCaution_SettingData"
        Me.lblCaution_SettingData.Size = New System.Drawing.Size(305, 24)
        Me.lblCaution_SettingData.TabIndex = 4
        Me.lblCaution_SettingData.Text = "センサ本体に保存されている設定データ"
        Me.lblCaution_SettingData.TextColor = System.Drawing.Color.Empty
        Me.lblCaution_SettingData.Theme = Nothing
        '
        'NLabel4
        '
        Me.NLabel4.AutoSize = True
        Me.NLabel4.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.NLabel4.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel4.ForeColor = System.Drawing.Color.White
        Me.NLabel4.Location = New System.Drawing.Point(73, 169)
        Me.NLabel4.Name = "NLabel4"
        Me.NLabel4.Size = New System.Drawing.Size(18, 24)
        Me.NLabel4.TabIndex = 3
        Me.NLabel4.Text = "-"
        Me.NLabel4.TextColor = System.Drawing.Color.Empty
        Me.NLabel4.Theme = Nothing
        '
        'NLabel3
        '
        Me.NLabel3.AutoSize = True
        Me.NLabel3.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.NLabel3.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel3.ForeColor = System.Drawing.Color.White
        Me.NLabel3.Location = New System.Drawing.Point(73, 101)
        Me.NLabel3.Name = "NLabel3"
        Me.NLabel3.Size = New System.Drawing.Size(18, 24)
        Me.NLabel3.TabIndex = 2
        Me.NLabel3.Text = "-"
        Me.NLabel3.TextColor = System.Drawing.Color.Empty
        Me.NLabel3.Theme = Nothing
        '
        'NLabel2
        '
        Me.NLabel2.AutoSize = True
        Me.NLabel2.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.NLabel2.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.NLabel2.ForeColor = System.Drawing.Color.White
        Me.NLabel2.Location = New System.Drawing.Point(73, 64)
        Me.NLabel2.Name = "NLabel2"
        Me.NLabel2.Size = New System.Drawing.Size(18, 24)
        Me.NLabel2.TabIndex = 1
        Me.NLabel2.Text = "-"
        Me.NLabel2.TextColor = System.Drawing.Color.Empty
        Me.NLabel2.Theme = Nothing
        '
        'lblCaution_Title
        '
        Me.lblCaution_Title.AutoSize = True
        Me.lblCaution_Title.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblCaution_Title.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblCaution_Title.ForeColor = System.Drawing.Color.White
        Me.lblCaution_Title.Location = New System.Drawing.Point(73, 21)
        Me.lblCaution_Title.Name = "lblCaution_Title"
        Me.lblCaution_Title.Size = New System.Drawing.Size(575, 24)
        Me.lblCaution_Title.TabIndex = 0
        Me.lblCaution_Title.Text = "センサ初期化を実行すると、下記の設定データと画像ファイルが削除されます"
        Me.lblCaution_Title.TextColor = System.Drawing.Color.Empty
        Me.lblCaution_Title.Theme = Nothing
        '
        'SettingReset
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "SettingReset"
        Me.Size = New System.Drawing.Size(941, 475)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.flowPanel.ResumeLayout(False)
        Me.flowPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents flowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblSensorInitialization As FHV7AI_Common.NLabel
    Friend WithEvents Label19 As FHV7AI_Common.NLabel
    Friend WithEvents btnSystemReset As FHV7AI_Common.NButton
    Friend WithEvents NLabel1 As FHV7AI_Common.NLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblCaution_Logging As FHV7AI_Common.NLabel
    Friend WithEvents lblCaution_IMAGES2 As FHV7AI_Common.NLabel
    Friend WithEvents lblCaution_IMAGES1 As FHV7AI_Common.NLabel
    Friend WithEvents lblCaution_SettingData As FHV7AI_Common.NLabel
    Friend WithEvents NLabel4 As FHV7AI_Common.NLabel
    Friend WithEvents NLabel3 As FHV7AI_Common.NLabel
    Friend WithEvents NLabel2 As FHV7AI_Common.NLabel
    Friend WithEvents lblCaution_Title As FHV7AI_Common.NLabel

End Class
