<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FigureDialog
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.figFigureSetting = New FZ_CustomControl.FigureSetControl
        Me.imgSetupImage = New FZ_CustomControl.SetupImageWindow
        Me.zbrSetupImage = New FZ_CustomControl.ZoomBrowser
        Me.pnlButton = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.pnlFigset = New System.Windows.Forms.Panel
        Me.pnlImage = New System.Windows.Forms.Panel
        Me.lblSubNo = New System.Windows.Forms.Label
        Me.valSubNo = New FZ_CustomControl.ValueSetControl
        Me.pnlImageTool = New System.Windows.Forms.Panel
        Me.btnChangeThrough = New System.Windows.Forms.Button
        Me.pnlButton.SuspendLayout()
        Me.pnlFigset.SuspendLayout()
        Me.pnlImage.SuspendLayout()
        Me.pnlImageTool.SuspendLayout()
        Me.SuspendLayout()
        '
        'figFigureSetting
        '
        Me.figFigureSetting.BackColor = System.Drawing.SystemColors.Control
        Me.figFigureSetting.CautionMessage = "Please register the figure."
        Me.figFigureSetting.CautionMessageFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        Me.figFigureSetting.CircleMode = 0
        Me.figFigureSetting.DataIdent = ""
        Me.figFigureSetting.DataIdentNum_Figure = -1
        Me.figFigureSetting.DataType = FZ_CustomControl.DATATYPE.EnumData
        Me.figFigureSetting.DeleteDisable = False
        Me.figFigureSetting.FigureKind = 0
        Me.figFigureSetting.FigureMax = 100
        Me.figFigureSetting.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.figFigureSetting.ImageWindow = Me.imgSetupImage
        Me.figFigureSetting.LineArrowMode = False
        Me.figFigureSetting.Location = New System.Drawing.Point(8, 8)
        Me.figFigureSetting.Name = "figFigureSetting"
        Me.figFigureSetting.NotOnlyFigureEnabled = False
        Me.figFigureSetting.OrNotEnabled = True
        Me.figFigureSetting.RefreshWindow = Nothing
        Me.figFigureSetting.SelectedIndex = -1
        Me.figFigureSetting.Size = New System.Drawing.Size(320, 420)
        Me.figFigureSetting.StopChangeEvent = True
        Me.figFigureSetting.TabIndex = 0
        Me.figFigureSetting.Text = "FigureSetControl1"
        Me.figFigureSetting.TextIdent = ""
        Me.figFigureSetting.TransparentBackground = True
        Me.figFigureSetting.UnitNo = -1
        '
        'imgSetupImage
        '
        Me.imgSetupImage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgSetupImage.BackColor = System.Drawing.Color.Black
        Me.imgSetupImage.DrawColor = System.Drawing.Color.Green
        Me.imgSetupImage.DrawWidth = 2
        Me.imgSetupImage.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.imgSetupImage.FrameColor = System.Drawing.Color.LightBlue
        Me.imgSetupImage.FrameVisible = False
        Me.imgSetupImage.FrameWidth = CType(2, UInteger)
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
        Me.zbrSetupImage.DataType = FZ_CustomControl.DATATYPE.intData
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
        'pnlButton
        '
        Me.pnlButton.Controls.Add(Me.btnClose)
        Me.pnlButton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButton.Location = New System.Drawing.Point(0, 600)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(336, 58)
        Me.pnlButton.TabIndex = 4
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.btnClose.Location = New System.Drawing.Point(8, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 40)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pnlFigset
        '
        Me.pnlFigset.Controls.Add(Me.figFigureSetting)
        Me.pnlFigset.Controls.Add(Me.pnlButton)
        Me.pnlFigset.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlFigset.Location = New System.Drawing.Point(0, 0)
        Me.pnlFigset.Name = "pnlFigset"
        Me.pnlFigset.Size = New System.Drawing.Size(336, 658)
        Me.pnlFigset.TabIndex = 5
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
        Me.valSubNo.AdjustMode = FZ_CustomControl.ARRAYSTYLE.ROW_NUM_WIDTH
        Me.valSubNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.valSubNo.BackColor = System.Drawing.SystemColors.Control
        Me.valSubNo.DataIdent = ""
        Me.valSubNo.DataType = FZ_CustomControl.DATATYPE.intData
        Me.valSubNo.DecimalDigits = CType(0, Short)
        Me.valSubNo.Interval = 100
        Me.valSubNo.Location = New System.Drawing.Point(472, 496)
        Me.valSubNo.MaxValue = 2147483647
        Me.valSubNo.MinValue = 0
        Me.valSubNo.Name = "valSubNo"
        Me.valSubNo.PushChange = 1
        Me.valSubNo.PushMargin = 500
        Me.valSubNo.RefreshWindow = Nothing
        Me.valSubNo.Size = New System.Drawing.Size(175, 25)
        Me.valSubNo.StopChangeEvent = True
        Me.valSubNo.TabIndex = 4
        Me.valSubNo.TextIdent = ""
        Me.valSubNo.TransparentBackground = True
        Me.valSubNo.UnitNo = -1
        Me.valSubNo.Value = 0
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
        'FigureDialog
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
        Me.Name = "FigureDialog"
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
    Friend WithEvents figFigureSetting As FZ_CustomControl.FigureSetControl
    Friend WithEvents imgSetupImage As FZ_CustomControl.SetupImageWindow
    Friend WithEvents zbrSetupImage As FZ_CustomControl.ZoomBrowser
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents pnlFigset As System.Windows.Forms.Panel
    Friend WithEvents pnlImage As System.Windows.Forms.Panel
    Friend WithEvents pnlImageTool As System.Windows.Forms.Panel
    Friend WithEvents btnChangeThrough As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents valSubNo As FZ_CustomControl.ValueSetControl
    Friend WithEvents lblSubNo As System.Windows.Forms.Label

End Class
