<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PointDialog
    Inherits FZ_FormBase.FZ_FormBase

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
        Me.imgSetupImage = New FZ_CustomControl.SetupImageWindow()
        Me.zbrSetupImage = New FZ_CustomControl.ZoomBrowser()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnlButton = New System.Windows.Forms.Panel()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.pnlFigset = New System.Windows.Forms.Panel()
        Me.stsPosition = New FZ_CustomControl.StandardSet()
        Me.pnlImage = New System.Windows.Forms.Panel()
        Me.lblSubNo = New System.Windows.Forms.Label()
        Me.valSubNo = New FZ_CustomControl.ValueSetControl()
        Me.pnlImageTool = New System.Windows.Forms.Panel()
        Me.btnChangeThrough = New System.Windows.Forms.Button()
        Me.pnlButton.SuspendLayout()
        Me.pnlFigset.SuspendLayout()
        Me.pnlImage.SuspendLayout()
        Me.pnlImageTool.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgSetupImage
        '
        Me.imgSetupImage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.imgSetupImage.BackColor = System.Drawing.Color.Black
        Me.imgSetupImage.DrawColor = System.Drawing.Color.Green
        Me.imgSetupImage.DrawWidth = 2
        Me.imgSetupImage.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.imgSetupImage.FrameColor = System.Drawing.Color.LightBlue
        Me.imgSetupImage.FrameVisible = False
        Me.imgSetupImage.FrameWidth = CType(2UI, UInteger)
        Me.imgSetupImage.Image = Nothing
        Me.imgSetupImage.ImageGraphic = Nothing
        Me.imgSetupImage.Location = New System.Drawing.Point(8, 8)
        Me.imgSetupImage.magnification = 1.0R
        Me.imgSetupImage.Name = "imgSetupImage"
        Me.imgSetupImage.origin = New System.Drawing.Point(0, 0)
        Me.imgSetupImage.Size = New System.Drawing.Size(640, 480)
        Me.imgSetupImage.subNo = 0
        Me.imgSetupImage.TabIndex = 1
        Me.imgSetupImage.throughDisp = False
        Me.imgSetupImage.TransparentBackground = True
        Me.imgSetupImage.unitNo = -1
        Me.imgSetupImage.ZoomPosX = 0
        Me.imgSetupImage.ZoomPosY = 0
        Me.imgSetupImage.ZoomRate = 100.0R
        '
        'zbrSetupImage
        '
        Me.zbrSetupImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.zbrSetupImage.BackColor = System.Drawing.SystemColors.Control
        Me.zbrSetupImage.DataIdent = ""
        Me.zbrSetupImage.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.zbrSetupImage.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.zbrSetupImage.ImageWindow = Me.imgSetupImage
        Me.zbrSetupImage.Location = New System.Drawing.Point(8, 496)
        Me.zbrSetupImage.Name = "zbrSetupImage"
        Me.zbrSetupImage.RefreshWindow = Nothing
        Me.zbrSetupImage.Size = New System.Drawing.Size(272, 98)
        Me.zbrSetupImage.StopChangeEvent = True
        Me.zbrSetupImage.TabIndex = 2
        Me.zbrSetupImage.Text = "ZoomBrowser1"
        Me.zbrSetupImage.TextIdent = ""
        Me.zbrSetupImage.TransparentBackground = True
        Me.zbrSetupImage.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.btnCancel.Location = New System.Drawing.Point(96, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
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
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.btnOk.Location = New System.Drawing.Point(8, 8)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(80, 40)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'pnlFigset
        '
        Me.pnlFigset.Controls.Add(Me.stsPosition)
        Me.pnlFigset.Controls.Add(Me.pnlButton)
        Me.pnlFigset.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlFigset.Location = New System.Drawing.Point(0, 0)
        Me.pnlFigset.Name = "pnlFigset"
        Me.pnlFigset.Size = New System.Drawing.Size(336, 658)
        Me.pnlFigset.TabIndex = 5
        '
        'stsPosition
        '
        Me.stsPosition.BackColor = System.Drawing.SystemColors.Control
        Me.stsPosition.DataIdent = ""
        Me.stsPosition.DataIdentPosX = ""
        Me.stsPosition.DataIdentPosY = ""
        Me.stsPosition.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.stsPosition.DecimalDigits = 0
        Me.stsPosition.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.stsPosition.ImageWindow = Me.imgSetupImage
        Me.stsPosition.Interval = 100
        Me.stsPosition.Location = New System.Drawing.Point(16, 8)
        Me.stsPosition.MaxX = 639.0R
        Me.stsPosition.MaxY = 479.0R
        Me.stsPosition.MinX = 0R
        Me.stsPosition.MinY = 0R
        Me.stsPosition.Name = "stsPosition"
        Me.stsPosition.Position = New System.Drawing.Point(0, 0)
        Me.stsPosition.PositionX = 0.0R
        Me.stsPosition.PositionY = 0.0R
        Me.stsPosition.PushChange = 1.0R
        Me.stsPosition.PushMargin = 500
        Me.stsPosition.RefreshWindow = Nothing
        Me.stsPosition.Size = New System.Drawing.Size(304, 90)
        Me.stsPosition.StopChangeEvent = True
        Me.stsPosition.TabIndex = 6
        Me.stsPosition.Text = "StandardSet1"
        Me.stsPosition.TextIdent = ""
        Me.stsPosition.TransparentBackground = True
        Me.stsPosition.UnitNo = -1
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
        Me.pnlImage.TabIndex = 6
        '
        'lblSubNo
        '
        Me.lblSubNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSubNo.AutoSize = True
        Me.lblSubNo.Location = New System.Drawing.Point(384, 501)
        Me.lblSubNo.Name = "lblSubNo"
        Me.lblSubNo.Size = New System.Drawing.Size(79, 15)
        Me.lblSubNo.TabIndex = 5
        Me.lblSubNo.Text = "Sub-number"
        '
        'valSubNo
        '
        Me.valSubNo.AdjustMode = FZ_CustomControl.ARRAYSTYLE.ADJUST_STOP
        Me.valSubNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.valSubNo.BackColor = System.Drawing.SystemColors.Control
        Me.valSubNo.DataIdent = ""
        Me.valSubNo.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.valSubNo.DecimalDigits = 0
        Me.valSubNo.Interval = 100
        Me.valSubNo.Location = New System.Drawing.Point(472, 496)
        Me.valSubNo.MaxValue = 2147483647.0R
        Me.valSubNo.MinValue = 0R
        Me.valSubNo.Name = "valSubNo"
        Me.valSubNo.PushChange = 1.0R
        Me.valSubNo.PushMargin = 500
        Me.valSubNo.RefreshWindow = Nothing
        Me.valSubNo.Size = New System.Drawing.Size(175, 25)
        Me.valSubNo.StopChangeEvent = True
        Me.valSubNo.TabIndex = 4
        Me.valSubNo.TextIdent = ""
        Me.valSubNo.TransparentBackground = True
        Me.valSubNo.UnitNo = -1
        Me.valSubNo.Value = 0.0R
        '
        'pnlImageTool
        '
        Me.pnlImageTool.Controls.Add(Me.btnChangeThrough)
        Me.pnlImageTool.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlImageTool.Location = New System.Drawing.Point(336, 0)
        Me.pnlImageTool.Name = "pnlImageTool"
        Me.pnlImageTool.Size = New System.Drawing.Size(656, 56)
        Me.pnlImageTool.TabIndex = 3
        '
        'btnChangeThrough
        '
        Me.btnChangeThrough.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChangeThrough.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.btnChangeThrough.Location = New System.Drawing.Point(568, 8)
        Me.btnChangeThrough.Name = "btnChangeThrough"
        Me.btnChangeThrough.Size = New System.Drawing.Size(80, 40)
        Me.btnChangeThrough.TabIndex = 0
        Me.btnChangeThrough.Text = "Through"
        Me.btnChangeThrough.UseVisualStyleBackColor = True
        '
        'PointDialog
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(992, 658)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlImage)
        Me.Controls.Add(Me.pnlImageTool)
        Me.Controls.Add(Me.pnlFigset)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimumSize = New System.Drawing.Size(640, 520)
        Me.Name = "PointDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FigureSetting"
        Me.pnlButton.ResumeLayout(False)
        Me.pnlFigset.ResumeLayout(False)
        Me.pnlImage.ResumeLayout(False)
        Me.pnlImage.PerformLayout()
        Me.pnlImageTool.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgSetupImage As FZ_CustomControl.SetupImageWindow
    Friend WithEvents zbrSetupImage As FZ_CustomControl.ZoomBrowser
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents pnlFigset As System.Windows.Forms.Panel
    Friend WithEvents pnlImage As System.Windows.Forms.Panel
    Friend WithEvents pnlImageTool As System.Windows.Forms.Panel
    Friend WithEvents btnChangeThrough As System.Windows.Forms.Button
    Friend WithEvents stsPosition As FZ_CustomControl.StandardSet
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents valSubNo As FZ_CustomControl.ValueSetControl
    Friend WithEvents lblSubNo As System.Windows.Forms.Label
End Class
