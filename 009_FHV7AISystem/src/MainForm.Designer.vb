Imports FHV7AI_Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MainForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ThemeDefault1 As FHV7AI_Common.ThemeDefault = New FHV7AI_Common.ThemeDefault()
        Me.pnlTopArea = New System.Windows.Forms.Panel()
        Me.cmmHeader = New FHV7AI_Common.CommonHeader()
        Me.ThemeComponent1 = New FHV7AI_Common.ThemeComponent(Me.components)
        Me.pnlLeftArea = New System.Windows.Forms.Panel()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.stgContainer = New FHV7AI_System.SettingContainer()
        Me.pnlBottomArea = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnClose = New FHV7AI_Common.NButton()
        Me.pnlTopArea.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.pnlBottomArea.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTopArea
        '
        Me.pnlTopArea.Controls.Add(Me.cmmHeader)
        Me.pnlTopArea.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopArea.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopArea.Name = "pnlTopArea"
        Me.pnlTopArea.Size = New System.Drawing.Size(1264, 88)
        Me.pnlTopArea.TabIndex = 3
        '
        'cmmHeader
        '
        Me.cmmHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmmHeader.GuideRtf = Nothing
        Me.cmmHeader.GuideText = ""
        Me.cmmHeader.Job = ""
        Me.cmmHeader.JobSwitchEnabled = "False"
        Me.cmmHeader.Location = New System.Drawing.Point(0, 0)
        Me.cmmHeader.Mode = ""
        Me.cmmHeader.Name = "cmmHeader"
        Me.cmmHeader.Program = ""
        Me.cmmHeader.SaveEnabled = "False"
        Me.cmmHeader.Size = New System.Drawing.Size(1264, 88)
        Me.cmmHeader.SystemConfigEnabled = "False"
        Me.cmmHeader.TabIndex = 7
        Me.cmmHeader.Theme = Me.ThemeComponent1
        Me.ThemeComponent1.Theme = ThemeDefault1
        '
        'pnlLeftArea
        '
        Me.pnlLeftArea.AutoScroll = True
        Me.pnlLeftArea.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeftArea.Location = New System.Drawing.Point(0, 88)
        Me.pnlLeftArea.Name = "pnlLeftArea"
        Me.pnlLeftArea.Padding = New System.Windows.Forms.Padding(8)
        Me.pnlLeftArea.Size = New System.Drawing.Size(235, 592)
        Me.pnlLeftArea.TabIndex = 4
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.stgContainer)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(235, 88)
        Me.pnlMain.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(1029, 592)
        Me.pnlMain.TabIndex = 5
        '
        'stgContainer
        '
        Me.stgContainer.AutoScroll = True
        Me.stgContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stgContainer.Location = New System.Drawing.Point(0, 0)
        Me.stgContainer.Margin = New System.Windows.Forms.Padding(100874998)
        Me.stgContainer.Name = "stgContainer"
        Me.stgContainer.Size = New System.Drawing.Size(1029, 592)
        Me.stgContainer.TabIndex = 0
        '
        'pnlBottomArea
        '
        Me.pnlBottomArea.Controls.Add(Me.Panel1)
        Me.pnlBottomArea.Controls.Add(Me.btnClose)
        Me.pnlBottomArea.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomArea.Location = New System.Drawing.Point(0, 680)
        Me.pnlBottomArea.Name = "pnlBottomArea"
        Me.pnlBottomArea.Size = New System.Drawing.Size(1264, 81)
        Me.pnlBottomArea.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1264, 2)
        Me.Panel1.TabIndex = 2
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnClose.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnClose.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Location = New System.Drawing.Point(1080, 21)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.NormalColor = System.Drawing.Color.Empty
        Me.btnClose.NormalTextColor = System.Drawing.Color.Empty
        Me.btnClose.Size = New System.Drawing.Size(165, 48)
        Me.btnClose.State = False
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "閉じる"
        Me.btnClose.Theme = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1264, 761)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlLeftArea)
        Me.Controls.Add(Me.pnlTopArea)
        Me.Controls.Add(Me.pnlBottomArea)
        Me.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "MainForm"
        Me.Text = "メンテナンス"
        Me.pnlTopArea.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlBottomArea.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ThemeComponent1 As FHV7AI_Common.ThemeComponent
    Friend WithEvents pnlTopArea As System.Windows.Forms.Panel
    Friend WithEvents pnlLeftArea As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlBottomArea As System.Windows.Forms.Panel
    Friend WithEvents btnClose As FHV7AI_Common.NButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents stgContainer As SettingContainer
    Friend WithEvents cmmHeader As FHV7AI_Common.CommonHeader

End Class
