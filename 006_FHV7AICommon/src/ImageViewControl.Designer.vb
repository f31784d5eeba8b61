<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageViewControl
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

    'Window フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImageViewControl))
        Me.NToolTip1 = New FHV7AI_Common.NToolTip()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbPosComp = New FHV7AI_Common.NLabel()
        Me.tglPosComp = New FHV7AI_Common.NToggleSwitch()
        Me.lbCrossLine = New FHV7AI_Common.NLabel()
        Me.tglCrossLine = New FHV7AI_Common.NToggleSwitch()
        Me.btnStill = New FHV7AI_Common.NButton()
        Me.btnLive = New FHV7AI_Common.NButton()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'NToolTip1
        '
        Me.NToolTip1.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NToolTip1.IsBalloon = False
        Me.NToolTip1.OwnerDraw = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbPosComp)
        Me.Panel1.Controls.Add(Me.tglPosComp)
        Me.Panel1.Controls.Add(Me.lbCrossLine)
        Me.Panel1.Controls.Add(Me.tglCrossLine)
        Me.Panel1.Controls.Add(Me.btnStill)
        Me.Panel1.Controls.Add(Me.btnLive)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 54)
        Me.Panel1.TabIndex = 0
        '
        'lbPosComp
        '
        Me.lbPosComp.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbPosComp.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lbPosComp.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lbPosComp.ForeColor = System.Drawing.Color.White
        Me.lbPosComp.Location = New System.Drawing.Point(296, 0)
        Me.lbPosComp.Name = "lbPosComp"
        Me.lbPosComp.Size = New System.Drawing.Size(200, 54)
        Me.lbPosComp.TabIndex = 5
        Me.lbPosComp.Text = "位置修正画像表示"
        Me.lbPosComp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPosComp.TextColor = System.Drawing.Color.Empty
        Me.lbPosComp.Theme = Nothing
        '
        'tglPosComp
        '
        Me.tglPosComp.Checked = False
        Me.tglPosComp.Dock = System.Windows.Forms.DockStyle.Right
        Me.tglPosComp.KnobColor = System.Drawing.Color.LightGray
        Me.tglPosComp.Location = New System.Drawing.Point(496, 0)
        Me.tglPosComp.Name = "tglPosComp"
        Me.tglPosComp.OffColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tglPosComp.OnColor = System.Drawing.Color.Orange
        Me.tglPosComp.Size = New System.Drawing.Size(60, 54)
        Me.tglPosComp.TabIndex = 4
        Me.tglPosComp.Text = "NToggleSwitch1"
        Me.tglPosComp.Theme = Nothing
        '
        'lbCrossLine
        '
        Me.lbCrossLine.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbCrossLine.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lbCrossLine.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lbCrossLine.ForeColor = System.Drawing.Color.White
        Me.lbCrossLine.Location = New System.Drawing.Point(556, 0)
        Me.lbCrossLine.Name = "lbCrossLine"
        Me.lbCrossLine.Size = New System.Drawing.Size(144, 54)
        Me.lbCrossLine.TabIndex = 3
        Me.lbCrossLine.Text = "十字ガイド表示"
        Me.lbCrossLine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbCrossLine.TextColor = System.Drawing.Color.Empty
        Me.lbCrossLine.Theme = Nothing
        '
        'tglCrossLine
        '
        Me.tglCrossLine.Checked = False
        Me.tglCrossLine.Dock = System.Windows.Forms.DockStyle.Right
        Me.tglCrossLine.KnobColor = System.Drawing.Color.LightGray
        Me.tglCrossLine.Location = New System.Drawing.Point(700, 0)
        Me.tglCrossLine.Name = "tglCrossLine"
        Me.tglCrossLine.OffColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tglCrossLine.OnColor = System.Drawing.Color.Orange
        Me.tglCrossLine.Size = New System.Drawing.Size(60, 54)
        Me.tglCrossLine.TabIndex = 2
        Me.tglCrossLine.Text = "NToggleSwitch1"
        Me.tglCrossLine.Theme = Nothing
        '
        'btnStill
        '
        Me.btnStill.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnStill.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnStill.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnStill.ForeColor = System.Drawing.Color.Black
        Me.btnStill.Image = CType(resources.GetObject("btnStill.Image"), System.Drawing.Image)
        Me.btnStill.Location = New System.Drawing.Point(48, 0)
        Me.btnStill.Name = "btnStill"
        Me.btnStill.NormalColor = System.Drawing.Color.Empty
        Me.btnStill.NormalTextColor = System.Drawing.Color.Empty
        Me.btnStill.Size = New System.Drawing.Size(48, 54)
        Me.btnStill.State = False
        Me.btnStill.TabIndex = 1
        Me.btnStill.Theme = Nothing
        Me.btnStill.UseVisualStyleBackColor = False
        '
        'btnLive
        '
        Me.btnLive.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnLive.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnLive.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnLive.ForeColor = System.Drawing.Color.Black
        Me.btnLive.Image = CType(resources.GetObject("btnLive.Image"), System.Drawing.Image)
        Me.btnLive.Location = New System.Drawing.Point(0, 0)
        Me.btnLive.Name = "btnLive"
        Me.btnLive.NormalColor = System.Drawing.Color.Empty
        Me.btnLive.NormalTextColor = System.Drawing.Color.Empty
        Me.btnLive.Size = New System.Drawing.Size(48, 54)
        Me.btnLive.State = False
        Me.btnLive.TabIndex = 0
        Me.btnLive.Theme = Nothing
        Me.btnLive.UseVisualStyleBackColor = False
        '
        'ImageViewControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "ImageViewControl"
        Me.Size = New System.Drawing.Size(760, 54)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents NToolTip1 As NToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbPosComp As FHV7AI_Common.NLabel
    Friend WithEvents tglPosComp As FHV7AI_Common.NToggleSwitch
    Friend WithEvents lbCrossLine As FHV7AI_Common.NLabel
    Friend WithEvents tglCrossLine As FHV7AI_Common.NToggleSwitch
    Friend WithEvents btnStill As FHV7AI_Common.NButton
    Friend WithEvents btnLive As FHV7AI_Common.NButton

End Class
