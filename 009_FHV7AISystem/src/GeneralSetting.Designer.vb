<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GeneralSetting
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.flowPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblGeneralSetting = New FHV7AI_Common.NLabel()
        Me.lblLanguage = New FHV7AI_Common.NLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblCurrentLanguage = New FHV7AI_Common.NLabel()
        Me.btnSetLanguage = New FHV7AI_Common.NButton()
        Me.Label19 = New FHV7AI_Common.NLabel()
        Me.lblWindowSize = New FHV7AI_Common.NLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSetWindowSize = New FHV7AI_Common.NButton()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblCurrentSize = New FHV7AI_Common.NLabel()
        Me.lblMaxSize = New FHV7AI_Common.NLabel()
        Me.NLabel1 = New FHV7AI_Common.NLabel()
        Me.lblDefaultProgram = New FHV7AI_Common.NLabel()
        Me.lblPickUpItem_Info = New FHV7AI_Common.NLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btn_SelectProgram = New FHV7AI_Common.NButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.flowPanel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1064, 582)
        Me.TableLayoutPanel1.TabIndex = 12
        '
        'flowPanel
        '
        Me.flowPanel.AutoSize = True
        Me.flowPanel.Controls.Add(Me.lblGeneralSetting)
        Me.flowPanel.Controls.Add(Me.lblLanguage)
        Me.flowPanel.Controls.Add(Me.Panel2)
        Me.flowPanel.Controls.Add(Me.Label19)
        Me.flowPanel.Controls.Add(Me.lblWindowSize)
        Me.flowPanel.Controls.Add(Me.Panel1)
        Me.flowPanel.Controls.Add(Me.NLabel1)
        Me.flowPanel.Controls.Add(Me.lblDefaultProgram)
        Me.flowPanel.Controls.Add(Me.lblPickUpItem_Info)
        Me.flowPanel.Controls.Add(Me.Panel3)
        Me.flowPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.flowPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowPanel.Location = New System.Drawing.Point(4, 4)
        Me.flowPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.flowPanel.Name = "flowPanel"
        Me.flowPanel.Size = New System.Drawing.Size(892, 485)
        Me.flowPanel.TabIndex = 12
        Me.flowPanel.WrapContents = False
        '
        'lblGeneralSetting
        '
        Me.lblGeneralSetting.AutoSize = True
        Me.lblGeneralSetting.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.lblGeneralSetting.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lblGeneralSetting.ForeColor = System.Drawing.Color.White
        Me.lblGeneralSetting.Location = New System.Drawing.Point(3, 0)
        Me.lblGeneralSetting.Name = "lblGeneralSetting"
        Me.lblGeneralSetting.Padding = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.lblGeneralSetting.Size = New System.Drawing.Size(118, 58)
        Me.lblGeneralSetting.TabIndex = 0
        Me.lblGeneralSetting.Text = "一般"
        Me.lblGeneralSetting.TextColor = System.Drawing.Color.Empty
        Me.lblGeneralSetting.Theme = Nothing
        '
        'lblLanguage
        '
        Me.lblLanguage.AutoSize = True
        Me.lblLanguage.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblLanguage.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblLanguage.ForeColor = System.Drawing.Color.White
        Me.lblLanguage.Location = New System.Drawing.Point(3, 58)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblLanguage.Size = New System.Drawing.Size(214, 49)
        Me.lblLanguage.TabIndex = 1
        Me.lblLanguage.Text = "Language"
        Me.lblLanguage.TextColor = System.Drawing.Color.Empty
        Me.lblLanguage.Theme = Nothing
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblCurrentLanguage)
        Me.Panel2.Controls.Add(Me.btnSetLanguage)
        Me.Panel2.Location = New System.Drawing.Point(80, 110)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(479, 52)
        Me.Panel2.TabIndex = 34
        '
        'lblCurrentLanguage
        '
        Me.lblCurrentLanguage.AutoSize = True
        Me.lblCurrentLanguage.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblCurrentLanguage.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblCurrentLanguage.ForeColor = System.Drawing.Color.White
        Me.lblCurrentLanguage.Location = New System.Drawing.Point(11, 16)
        Me.lblCurrentLanguage.Name = "lblCurrentLanguage"
        Me.lblCurrentLanguage.Size = New System.Drawing.Size(128, 30)
        Me.lblCurrentLanguage.TabIndex = 38
        Me.lblCurrentLanguage.Text = "Language"
        Me.lblCurrentLanguage.TextColor = System.Drawing.Color.Empty
        Me.lblCurrentLanguage.Theme = Nothing
        '
        'btnSetLanguage
        '
        Me.btnSetLanguage.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btnSetLanguage.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnSetLanguage.ForeColor = System.Drawing.Color.Black
        Me.btnSetLanguage.Location = New System.Drawing.Point(350, 3)
        Me.btnSetLanguage.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.btnSetLanguage.Name = "btnSetLanguage"
        Me.btnSetLanguage.NormalColor = System.Drawing.Color.Empty
        Me.btnSetLanguage.NormalTextColor = System.Drawing.Color.Empty
        Me.btnSetLanguage.Size = New System.Drawing.Size(123, 48)
        Me.btnSetLanguage.State = False
        Me.btnSetLanguage.TabIndex = 35
        Me.btnSetLanguage.Text = "設定"
        Me.btnSetLanguage.Theme = Nothing
        Me.btnSetLanguage.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.Label19.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(3, 165)
        Me.Label19.Name = "Label19"
        Me.Label19.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.Label19.Size = New System.Drawing.Size(82, 34)
        Me.Label19.TabIndex = 28
        Me.Label19.TextColor = System.Drawing.Color.Empty
        Me.Label19.Theme = Nothing
        '
        'lblWindowSize
        '
        Me.lblWindowSize.AutoSize = True
        Me.lblWindowSize.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblWindowSize.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblWindowSize.ForeColor = System.Drawing.Color.White
        Me.lblWindowSize.Location = New System.Drawing.Point(3, 199)
        Me.lblWindowSize.Name = "lblWindowSize"
        Me.lblWindowSize.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblWindowSize.Size = New System.Drawing.Size(419, 49)
        Me.lblWindowSize.TabIndex = 18
        Me.lblWindowSize.Text = "運転画面の表示サイズ設定"
        Me.lblWindowSize.TextColor = System.Drawing.Color.Empty
        Me.lblWindowSize.Theme = Nothing
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnSetWindowSize)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel1.Location = New System.Drawing.Point(80, 251)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(479, 52)
        Me.Panel1.TabIndex = 27
        '
        'btnSetWindowSize
        '
        Me.btnSetWindowSize.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btnSetWindowSize.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnSetWindowSize.ForeColor = System.Drawing.Color.Black
        Me.btnSetWindowSize.Location = New System.Drawing.Point(347, 3)
        Me.btnSetWindowSize.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.btnSetWindowSize.Name = "btnSetWindowSize"
        Me.btnSetWindowSize.NormalColor = System.Drawing.Color.Empty
        Me.btnSetWindowSize.NormalTextColor = System.Drawing.Color.Empty
        Me.btnSetWindowSize.Size = New System.Drawing.Size(123, 48)
        Me.btnSetWindowSize.State = False
        Me.btnSetWindowSize.TabIndex = 36
        Me.btnSetWindowSize.Text = "設定"
        Me.btnSetWindowSize.Theme = Nothing
        Me.btnSetWindowSize.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.78443!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.21557!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblCurrentSize, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblMaxSize, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(334, 49)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'lblCurrentSize
        '
        Me.lblCurrentSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCurrentSize.AutoSize = True
        Me.lblCurrentSize.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblCurrentSize.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblCurrentSize.ForeColor = System.Drawing.Color.White
        Me.lblCurrentSize.Location = New System.Drawing.Point(196, 9)
        Me.lblCurrentSize.Name = "lblCurrentSize"
        Me.lblCurrentSize.Size = New System.Drawing.Size(47, 30)
        Me.lblCurrentSize.TabIndex = 39
        Me.lblCurrentSize.Text = "オフ"
        Me.lblCurrentSize.TextColor = System.Drawing.Color.Empty
        Me.lblCurrentSize.Theme = Nothing
        '
        'lblMaxSize
        '
        Me.lblMaxSize.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblMaxSize.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblMaxSize.ForeColor = System.Drawing.Color.White
        Me.lblMaxSize.Location = New System.Drawing.Point(3, 0)
        Me.lblMaxSize.Name = "lblMaxSize"
        Me.lblMaxSize.Size = New System.Drawing.Size(187, 45)
        Me.lblMaxSize.TabIndex = 4
        Me.lblMaxSize.Text = "常に最大化表示:"
        Me.lblMaxSize.TextColor = System.Drawing.Color.Empty
        Me.lblMaxSize.Theme = Nothing
        '
        'NLabel1
        '
        Me.NLabel1.AutoSize = True
        Me.NLabel1.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.NLabel1.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.NLabel1.ForeColor = System.Drawing.Color.White
        Me.NLabel1.Location = New System.Drawing.Point(3, 306)
        Me.NLabel1.Name = "NLabel1"
        Me.NLabel1.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.NLabel1.Size = New System.Drawing.Size(82, 34)
        Me.NLabel1.TabIndex = 29
        Me.NLabel1.TextColor = System.Drawing.Color.Empty
        Me.NLabel1.Theme = Nothing
        '
        'lblDefaultProgram
        '
        Me.lblDefaultProgram.AutoSize = True
        Me.lblDefaultProgram.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblDefaultProgram.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblDefaultProgram.ForeColor = System.Drawing.Color.White
        Me.lblDefaultProgram.Location = New System.Drawing.Point(3, 340)
        Me.lblDefaultProgram.Name = "lblDefaultProgram"
        Me.lblDefaultProgram.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblDefaultProgram.Size = New System.Drawing.Size(368, 49)
        Me.lblDefaultProgram.TabIndex = 31
        Me.lblDefaultProgram.Text = "起動時の検査プログラム"
        Me.lblDefaultProgram.TextColor = System.Drawing.Color.Empty
        Me.lblDefaultProgram.Theme = Nothing
        '
        'lblPickUpItem_Info
        '
        Me.lblPickUpItem_Info.AutoSize = True
        Me.lblPickUpItem_Info.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPickUpItem_Info.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblPickUpItem_Info.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblPickUpItem_Info.ForeColor = System.Drawing.Color.White
        Me.lblPickUpItem_Info.Location = New System.Drawing.Point(3, 389)
        Me.lblPickUpItem_Info.Name = "lblPickUpItem_Info"
        Me.lblPickUpItem_Info.Padding = New System.Windows.Forms.Padding(80, 2, 2, 2)
        Me.lblPickUpItem_Info.Size = New System.Drawing.Size(764, 34)
        Me.lblPickUpItem_Info.TabIndex = 32
        Me.lblPickUpItem_Info.Text = "品種BBB　 (AI異物検査）　2025/6/18 XX:XX XXXXXXbytes"
        Me.lblPickUpItem_Info.TextColor = System.Drawing.Color.Empty
        Me.lblPickUpItem_Info.Theme = Nothing
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btn_SelectProgram)
        Me.Panel3.Location = New System.Drawing.Point(3, 426)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(556, 56)
        Me.Panel3.TabIndex = 35
        '
        'btn_SelectProgram
        '
        Me.btn_SelectProgram.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btn_SelectProgram.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btn_SelectProgram.ForeColor = System.Drawing.Color.Black
        Me.btn_SelectProgram.Location = New System.Drawing.Point(424, 0)
        Me.btn_SelectProgram.Margin = New System.Windows.Forms.Padding(80, 3, 3, 3)
        Me.btn_SelectProgram.Name = "btn_SelectProgram"
        Me.btn_SelectProgram.NormalColor = System.Drawing.Color.Empty
        Me.btn_SelectProgram.NormalTextColor = System.Drawing.Color.Empty
        Me.btn_SelectProgram.Size = New System.Drawing.Size(123, 48)
        Me.btn_SelectProgram.State = False
        Me.btn_SelectProgram.TabIndex = 33
        Me.btn_SelectProgram.Text = "設定"
        Me.btn_SelectProgram.Theme = Nothing
        Me.btn_SelectProgram.UseVisualStyleBackColor = False
        '
        'GeneralSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(15.0!, 30.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "GeneralSetting"
        Me.Size = New System.Drawing.Size(1080, 598)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.flowPanel.ResumeLayout(False)
        Me.flowPanel.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents flowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblGeneralSetting As FHV7AI_Common.NLabel
    Friend WithEvents lblLanguage As FHV7AI_Common.NLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As FHV7AI_Common.NLabel
    Friend WithEvents lblWindowSize As FHV7AI_Common.NLabel
    Friend WithEvents NLabel1 As FHV7AI_Common.NLabel
    Friend WithEvents lblMaxSize As FHV7AI_Common.NLabel
    Friend WithEvents lblDefaultProgram As FHV7AI_Common.NLabel
    Friend WithEvents lblPickUpItem_Info As FHV7AI_Common.NLabel
    Friend WithEvents btn_SelectProgram As FHV7AI_Common.NButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnSetLanguage As FHV7AI_Common.NButton
    Friend WithEvents btnSetWindowSize As FHV7AI_Common.NButton
    Friend WithEvents lblCurrentLanguage As FHV7AI_Common.NLabel
    Friend WithEvents lblCurrentSize As FHV7AI_Common.NLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel

End Class
