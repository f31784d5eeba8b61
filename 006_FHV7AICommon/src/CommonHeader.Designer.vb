<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CommonHeader
    Inherits System.Windows.Forms.UserControl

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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CommonHeader))
        Me.tlpBase = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpLeft = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpRight = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.rtGuidance = New System.Windows.Forms.RichTextBox()
        Me.lblProgram = New FHV7AI_Common.NLabel()
        Me.lblMode = New FHV7AI_Common.NLabel()
        Me.lblJob = New FHV7AI_Common.NLabel()
        Me.btnJobSwitch = New FHV7AI_Common.NButton()
        Me.btnSystemConfig = New FHV7AI_Common.NButton()
        Me.btnHelpDetail = New FHV7AI_Common.NButton()
        Me.btnSave = New FHV7AI_Common.NButton()
        Me.NToolTip1 = New FHV7AI_Common.NToolTip()
        Me.tlpBase.SuspendLayout()
        Me.tlpLeft.SuspendLayout()
        Me.tlpRight.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpBase
        '
        Me.tlpBase.ColumnCount = 3
        Me.tlpBase.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 244.0!))
        Me.tlpBase.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBase.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 174.0!))
        Me.tlpBase.Controls.Add(Me.tlpLeft, 0, 0)
        Me.tlpBase.Controls.Add(Me.tlpRight, 2, 0)
        Me.tlpBase.Controls.Add(Me.rtGuidance, 1, 0)
        Me.tlpBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpBase.Location = New System.Drawing.Point(0, 0)
        Me.tlpBase.Name = "tlpBase"
        Me.tlpBase.RowCount = 1
        Me.tlpBase.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBase.Size = New System.Drawing.Size(1280, 112)
        Me.tlpBase.TabIndex = 0
        '
        'tlpLeft
        '
        Me.tlpLeft.ColumnCount = 1
        Me.tlpLeft.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLeft.Controls.Add(Me.lblProgram, 0, 2)
        Me.tlpLeft.Controls.Add(Me.lblMode, 0, 0)
        Me.tlpLeft.Controls.Add(Me.lblJob, 0, 1)
        Me.tlpLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpLeft.Location = New System.Drawing.Point(3, 3)
        Me.tlpLeft.Name = "tlpLeft"
        Me.tlpLeft.RowCount = 3
        Me.tlpLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 46.0!))
        Me.tlpLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 27.0!))
        Me.tlpLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 27.0!))
        Me.tlpLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpLeft.Size = New System.Drawing.Size(238, 106)
        Me.tlpLeft.TabIndex = 0
        '
        'tlpRight
        '
        Me.tlpRight.ColumnCount = 1
        Me.tlpRight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRight.Controls.Add(Me.btnJobSwitch, 0, 1)
        Me.tlpRight.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.tlpRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpRight.Location = New System.Drawing.Point(1106, 0)
        Me.tlpRight.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpRight.Name = "tlpRight"
        Me.tlpRight.RowCount = 2
        Me.tlpRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tlpRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRight.Size = New System.Drawing.Size(174, 112)
        Me.tlpRight.TabIndex = 1
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnSystemConfig, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnHelpDetail, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSave, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(174, 56)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'rtGuidance
        '
        Me.rtGuidance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rtGuidance.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtGuidance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtGuidance.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rtGuidance.Location = New System.Drawing.Point(247, 3)
        Me.rtGuidance.Name = "rtGuidance"
        Me.rtGuidance.ReadOnly = True
        Me.rtGuidance.Size = New System.Drawing.Size(856, 106)
        Me.rtGuidance.TabIndex = 2
        Me.rtGuidance.Text = ""
        '
        'lblProgram
        '
        Me.lblProgram.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblProgram.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblProgram.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblProgram.ForeColor = System.Drawing.Color.White
        Me.lblProgram.Location = New System.Drawing.Point(3, 76)
        Me.lblProgram.Name = "lblProgram"
        Me.lblProgram.Size = New System.Drawing.Size(232, 30)
        Me.lblProgram.TabIndex = 2
        Me.lblProgram.Text = "〇〇〇〇"
        Me.lblProgram.TextColor = System.Drawing.Color.Empty
        Me.lblProgram.Theme = Nothing
        Me.lblProgram.UseMnemonic = False
        '
        'lblMode
        '
        Me.lblMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMode.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.lblMode.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lblMode.ForeColor = System.Drawing.Color.White
        Me.lblMode.Location = New System.Drawing.Point(3, 0)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(232, 48)
        Me.lblMode.TabIndex = 0
        Me.lblMode.Text = "××"
        Me.lblMode.TextColor = System.Drawing.Color.Empty
        Me.lblMode.Theme = Nothing
        Me.lblMode.UseMnemonic = False
        '
        'lblJob
        '
        Me.lblJob.AutoEllipsis = True
        Me.lblJob.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblJob.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lblJob.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblJob.ForeColor = System.Drawing.Color.White
        Me.lblJob.Location = New System.Drawing.Point(3, 48)
        Me.lblJob.Name = "lblJob"
        Me.lblJob.Size = New System.Drawing.Size(232, 28)
        Me.lblJob.TabIndex = 1
        Me.lblJob.Text = "X.△△△"
        Me.lblJob.TextColor = System.Drawing.Color.Empty
        Me.lblJob.Theme = Nothing
        Me.lblJob.UseMnemonic = False
        '
        'btnJobSwitch
        '
        Me.btnJobSwitch.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnJobSwitch.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnJobSwitch.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnJobSwitch.ForeColor = System.Drawing.Color.Black
        Me.btnJobSwitch.Location = New System.Drawing.Point(4, 60)
        Me.btnJobSwitch.Margin = New System.Windows.Forms.Padding(4)
        Me.btnJobSwitch.Name = "btnJobSwitch"
        Me.btnJobSwitch.NormalColor = System.Drawing.Color.Empty
        Me.btnJobSwitch.NormalTextColor = System.Drawing.Color.Empty
        Me.btnJobSwitch.Size = New System.Drawing.Size(166, 48)
        Me.btnJobSwitch.State = False
        Me.btnJobSwitch.TabIndex = 0
        Me.btnJobSwitch.Text = "切り替え"
        Me.btnJobSwitch.Theme = Nothing
        Me.btnJobSwitch.UseVisualStyleBackColor = True
        '
        'btnSystemConfig
        '
        Me.btnSystemConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSystemConfig.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnSystemConfig.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnSystemConfig.ForeColor = System.Drawing.Color.Black
        Me.btnSystemConfig.Image = CType(resources.GetObject("btnSystemConfig.Image"), System.Drawing.Image)
        Me.btnSystemConfig.Location = New System.Drawing.Point(122, 4)
        Me.btnSystemConfig.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSystemConfig.Name = "btnSystemConfig"
        Me.btnSystemConfig.NormalColor = System.Drawing.Color.Empty
        Me.btnSystemConfig.NormalTextColor = System.Drawing.Color.Empty
        Me.btnSystemConfig.Size = New System.Drawing.Size(48, 48)
        Me.btnSystemConfig.State = False
        Me.btnSystemConfig.TabIndex = 0
        Me.btnSystemConfig.Theme = Nothing
        Me.NToolTip1.SetToolTip(Me.btnSystemConfig, "システム設定")
        Me.btnSystemConfig.UseVisualStyleBackColor = True
        '
        'btnHelpDetail
        '
        Me.btnHelpDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnHelpDetail.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.btnHelpDetail.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnHelpDetail.ForeColor = System.Drawing.Color.Black
        Me.btnHelpDetail.Image = CType(resources.GetObject("btnHelpDetail.Image"), System.Drawing.Image)
        Me.btnHelpDetail.Location = New System.Drawing.Point(4, 4)
        Me.btnHelpDetail.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelpDetail.Name = "btnHelpDetail"
        Me.btnHelpDetail.NormalColor = System.Drawing.Color.Empty
        Me.btnHelpDetail.NormalTextColor = System.Drawing.Color.Empty
        Me.btnHelpDetail.Size = New System.Drawing.Size(54, 48)
        Me.btnHelpDetail.State = False
        Me.btnHelpDetail.TabIndex = 1
        Me.btnHelpDetail.Theme = Nothing
        Me.NToolTip1.SetToolTip(Me.btnHelpDetail, "詳細ヘルプ")
        Me.btnHelpDetail.UseVisualStyleBackColor = True
        Me.btnHelpDetail.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSave.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnSave.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(66, 4)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.NormalColor = System.Drawing.Color.Empty
        Me.btnSave.NormalTextColor = System.Drawing.Color.Empty
        Me.btnSave.Size = New System.Drawing.Size(48, 48)
        Me.btnSave.State = False
        Me.btnSave.TabIndex = 2
        Me.btnSave.Theme = Nothing
        Me.NToolTip1.SetToolTip(Me.btnSave, "設定データ保存")
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'NToolTip1
        '
        Me.NToolTip1.Font = New System.Drawing.Font("Meiryo UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NToolTip1.IsBalloon = False
        Me.NToolTip1.OwnerDraw = True
        '
        'CommonHeader
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.tlpBase)
        Me.Name = "CommonHeader"
        Me.Size = New System.Drawing.Size(1280, 112)
        Me.tlpBase.ResumeLayout(False)
        Me.tlpLeft.ResumeLayout(False)
        Me.tlpRight.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpBase As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpLeft As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpRight As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblMode As FHV7AI_Common.NLabel
    Friend WithEvents lblJob As FHV7AI_Common.NLabel
    Friend WithEvents lblProgram As FHV7AI_Common.NLabel
    Friend WithEvents rtGuidance As System.Windows.Forms.RichTextBox
    Friend WithEvents btnJobSwitch As FHV7AI_Common.NButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnSystemConfig As FHV7AI_Common.NButton
    Friend WithEvents btnSave As FHV7AI_Common.NButton
    Friend WithEvents NToolTip1 As FHV7AI_Common.NToolTip
    Friend WithEvents btnHelpDetail As FHV7AI_Common.NButton

End Class
