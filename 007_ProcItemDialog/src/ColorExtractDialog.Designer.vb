<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ColorExtractDialog
    Inherits ProcItemForm.ProcItemForm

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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.imgSetupImage = New FZ_CustomControl.SetupImageWindow()
        Me.pnlImage = New System.Windows.Forms.Panel()
        Me.lblSubNo = New System.Windows.Forms.Label()
        Me.valSubNo = New FZ_CustomControl.ValueSetControl()
        Me.zbrSetupImage = New FZ_CustomControl.ZoomBrowser()
        Me.pnlImageTool = New System.Windows.Forms.Panel()
        Me.btnChangeThrough = New System.Windows.Forms.Button()
        Me.pnlFigset = New System.Windows.Forms.Panel()
        Me.chkAutoSetting = New System.Windows.Forms.CheckBox()
        Me.colSetting = New FZ_CustomControl.ColorExtractControl()
        Me.pnlButton = New System.Windows.Forms.Panel()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnlImage.SuspendLayout
        Me.pnlImageTool.SuspendLayout
        Me.pnlFigset.SuspendLayout
        Me.pnlButton.SuspendLayout
        Me.SuspendLayout
        '
        'imgSetupImage
        '
        Me.imgSetupImage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.imgSetupImage.BackColor = System.Drawing.Color.Black
        Me.imgSetupImage.DrawColor = System.Drawing.Color.Green
        Me.imgSetupImage.DrawWidth = 2
        Me.imgSetupImage.Font = New System.Drawing.Font("Meiryo UI", 9!)
        Me.imgSetupImage.FrameColor = System.Drawing.Color.LightBlue
        Me.imgSetupImage.FrameVisible = false
        Me.imgSetupImage.FrameWidth = CType(2,UInteger)
        Me.imgSetupImage.Image = Nothing
        Me.imgSetupImage.ImageGraphic = Nothing
        Me.imgSetupImage.Location = New System.Drawing.Point(8, 8)
        Me.imgSetupImage.magnification = 1
        Me.imgSetupImage.Name = "imgSetupImage"
        Me.imgSetupImage.origin = New System.Drawing.Point(0, 0)
        Me.imgSetupImage.Size = New System.Drawing.Size(640, 480)
        Me.imgSetupImage.subNo = 0
        Me.imgSetupImage.TabIndex = 1
        Me.imgSetupImage.throughDisp = false
        Me.imgSetupImage.TransparentBackground = true
        Me.imgSetupImage.unitNo = -1
        Me.imgSetupImage.ZoomPosX = 0
        Me.imgSetupImage.ZoomPosY = 0
        Me.imgSetupImage.ZoomRate = 100
        '
        'pnlImage
        '
        Me.pnlImage.Controls.Add(Me.lblSubNo)
        Me.pnlImage.Controls.Add(Me.valSubNo)
        Me.pnlImage.Controls.Add(Me.imgSetupImage)
        Me.pnlImage.Controls.Add(Me.zbrSetupImage)
        Me.pnlImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImage.Location = New System.Drawing.Point(336, 56)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(656, 602)
        Me.pnlImage.TabIndex = 9
        '
        'lblSubNo
        '
        Me.lblSubNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblSubNo.AutoSize = true
        Me.lblSubNo.Location = New System.Drawing.Point(384, 501)
        Me.lblSubNo.Name = "lblSubNo"
        Me.lblSubNo.Size = New System.Drawing.Size(79, 15)
        Me.lblSubNo.TabIndex = 4
        Me.lblSubNo.Text = "Sub-number"
        '
        'valSubNo
        '
        Me.valSubNo.AdjustMode = FZ_CustomControl.ARRAYSTYLE.MAN
        Me.valSubNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.valSubNo.BackColor = System.Drawing.SystemColors.Control
        Me.valSubNo.DataIdent = ""
        Me.valSubNo.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.valSubNo.DecimalDigits = 0
        Me.valSubNo.Interval = 100
        Me.valSubNo.Location = New System.Drawing.Point(472, 496)
        Me.valSubNo.MaxValue = 2147483647
        Me.valSubNo.MinValue = 0
        Me.valSubNo.Name = "valSubNo"
        Me.valSubNo.PushChange = 1
        Me.valSubNo.PushMargin = 500
        Me.valSubNo.RefreshWindow = Nothing
        Me.valSubNo.Size = New System.Drawing.Size(175, 25)
        Me.valSubNo.StopChangeEvent = true
        Me.valSubNo.TabIndex = 3
        Me.valSubNo.TextIdent = ""
        Me.valSubNo.TransparentBackground = true
        Me.valSubNo.UnitNo = -1
        Me.valSubNo.Value = 0
        '
        'zbrSetupImage
        '
        Me.zbrSetupImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.zbrSetupImage.BackColor = System.Drawing.SystemColors.Control
        Me.zbrSetupImage.DataIdent = ""
        Me.zbrSetupImage.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.zbrSetupImage.Font = New System.Drawing.Font("Meiryo UI", 9!)
        Me.zbrSetupImage.ImageWindow = Me.imgSetupImage
        Me.zbrSetupImage.Location = New System.Drawing.Point(8, 496)
        Me.zbrSetupImage.Name = "zbrSetupImage"
        Me.zbrSetupImage.RefreshWindow = Nothing
        Me.zbrSetupImage.Size = New System.Drawing.Size(272, 98)
        Me.zbrSetupImage.StopChangeEvent = true
        Me.zbrSetupImage.TabIndex = 2
        Me.zbrSetupImage.Text = "ZoomBrowser1"
        Me.zbrSetupImage.TextIdent = ""
        Me.zbrSetupImage.TransparentBackground = true
        Me.zbrSetupImage.UnitNo = -1
        '
        'pnlImageTool
        '
        Me.pnlImageTool.Controls.Add(Me.btnChangeThrough)
        Me.pnlImageTool.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlImageTool.Location = New System.Drawing.Point(336, 0)
        Me.pnlImageTool.Name = "pnlImageTool"
        Me.pnlImageTool.Size = New System.Drawing.Size(656, 56)
        Me.pnlImageTool.TabIndex = 7
        '
        'btnChangeThrough
        '
        Me.btnChangeThrough.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnChangeThrough.Font = New System.Drawing.Font("Meiryo UI", 9!)
        Me.btnChangeThrough.Location = New System.Drawing.Point(568, 8)
        Me.btnChangeThrough.Name = "btnChangeThrough"
        Me.btnChangeThrough.Size = New System.Drawing.Size(80, 40)
        Me.btnChangeThrough.TabIndex = 0
        Me.btnChangeThrough.Text = "Through"
        Me.btnChangeThrough.UseVisualStyleBackColor = true
        '
        'pnlFigset
        '
        Me.pnlFigset.Controls.Add(Me.chkAutoSetting)
        Me.pnlFigset.Controls.Add(Me.colSetting)
        Me.pnlFigset.Controls.Add(Me.pnlButton)
        Me.pnlFigset.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlFigset.Location = New System.Drawing.Point(0, 0)
        Me.pnlFigset.Name = "pnlFigset"
        Me.pnlFigset.Size = New System.Drawing.Size(336, 658)
        Me.pnlFigset.TabIndex = 8
        '
        'chkAutoSetting
        '
        Me.chkAutoSetting.AutoSize = true
        Me.chkAutoSetting.Font = New System.Drawing.Font("Meiryo UI", 9!)
        Me.chkAutoSetting.Location = New System.Drawing.Point(8, 8)
        Me.chkAutoSetting.Name = "chkAutoSetting"
        Me.chkAutoSetting.Size = New System.Drawing.Size(95, 19)
        Me.chkAutoSetting.TabIndex = 6
        Me.chkAutoSetting.Text = "AutoSetting"
        Me.chkAutoSetting.UseVisualStyleBackColor = true
        '
        'colSetting
        '
        Me.colSetting.AutoSetting = false
        Me.colSetting.BackColor = System.Drawing.SystemColors.Control
        Me.colSetting.DataIdent = "tempPixelColor"
        Me.colSetting.DataIdent_HLow = ""
        Me.colSetting.DataIdent_HUpp = ""
        Me.colSetting.DataIdent_SLow = ""
        Me.colSetting.DataIdent_SUpp = ""
        Me.colSetting.DataIdent_VLow = ""
        Me.colSetting.DataIdent_VUpp = ""
        Me.colSetting.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.colSetting.Font = New System.Drawing.Font("Meiryo UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.colSetting.GetColorMode = FZ_CustomControl.ColorMode.ADAPTIVE
        Me.colSetting.H_Low = 0
        Me.colSetting.H_Upp = 359
        Me.colSetting.ImageWindow = Me.imgSetupImage
        Me.colSetting.Location = New System.Drawing.Point(8, 32)
        Me.colSetting.Name = "colSetting"
        Me.colSetting.RefreshWindow = Nothing
        Me.colSetting.S_Low = 0
        Me.colSetting.S_Upp = 255
        Me.colSetting.Size = New System.Drawing.Size(300, 280)
        Me.colSetting.StopChangeEvent = true
        Me.colSetting.TabIndex = 5
        Me.colSetting.Text = "ColorExtractControl1"
        Me.colSetting.TextIdent = ""
        Me.colSetting.TransparentBackground = true
        Me.colSetting.UnitNo = -1
        Me.colSetting.V_Low = 0
        Me.colSetting.V_Upp = 255
        '
        'pnlButton
        '
        Me.pnlButton.Controls.Add(Me.btnOk)
        Me.pnlButton.Controls.Add(Me.btnCancel)
        Me.pnlButton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButton.Location = New System.Drawing.Point(0, 600)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(336, 58)
        Me.pnlButton.TabIndex = 4
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnOk.Font = New System.Drawing.Font("Meiryo UI", 9!)
        Me.btnOk.Location = New System.Drawing.Point(8, 8)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(80, 40)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = true
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Font = New System.Drawing.Font("Meiryo UI", 9!)
        Me.btnCancel.Location = New System.Drawing.Point(96, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = true
        '
        'ColorExtractDialog
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(992, 658)
        Me.ControlBox = false
        Me.Controls.Add(Me.pnlImage)
        Me.Controls.Add(Me.pnlImageTool)
        Me.Controls.Add(Me.pnlFigset)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ColorExtractDialog"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ColorExtractDialog"
        Me.pnlImage.ResumeLayout(false)
        Me.pnlImage.PerformLayout
        Me.pnlImageTool.ResumeLayout(false)
        Me.pnlFigset.ResumeLayout(false)
        Me.pnlFigset.PerformLayout
        Me.pnlButton.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents imgSetupImage As FZ_CustomControl.SetupImageWindow
    Friend WithEvents pnlImage As System.Windows.Forms.Panel
    Friend WithEvents zbrSetupImage As FZ_CustomControl.ZoomBrowser
    Friend WithEvents pnlImageTool As System.Windows.Forms.Panel
    Friend WithEvents btnChangeThrough As System.Windows.Forms.Button
    Friend WithEvents pnlFigset As System.Windows.Forms.Panel
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents colSetting As FZ_CustomControl.ColorExtractControl
    Friend WithEvents chkAutoSetting As System.Windows.Forms.CheckBox
    Friend WithEvents valSubNo As FZ_CustomControl.ValueSetControl
    Friend WithEvents lblSubNo As System.Windows.Forms.Label
End Class
