<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZoomableSetupImageWIndow
    Inherits System.Windows.Forms.UserControl

    'UserControl は Dispose をオーバーライドして、コンポーネント リストをクリーンアップします。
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
        Me.imgMain = New ProcItemDialog.SetupImageWindowEx()
        Me.toolImageBottom = New ProcItemDialog.ToolStripEx()
        Me.btnFit = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomIn = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomOut = New System.Windows.Forms.ToolStripButton()
        Me.txtZoomScale = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLeft = New System.Windows.Forms.ToolStripButton()
        Me.btnRight = New System.Windows.Forms.ToolStripButton()
        Me.btnUp = New System.Windows.Forms.ToolStripButton()
        Me.btnDown = New System.Windows.Forms.ToolStripButton()
        Me.lblLocationInfo = New System.Windows.Forms.ToolStripLabel()
        Me.lblImageSize = New System.Windows.Forms.ToolStripLabel()
        Me.toolImageBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgMain
        '
        Me.imgMain.AspectRate = -1.0R
        Me.imgMain.BackColor = System.Drawing.Color.Black
        Me.imgMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.imgMain.DrawColor = System.Drawing.Color.Green
        Me.imgMain.DrawWidth = 2
        Me.imgMain.FrameColor = System.Drawing.Color.LightBlue
        Me.imgMain.FrameVisible = False
        Me.imgMain.FrameWidth = CType(2UI, UInteger)
        Me.imgMain.Image = Nothing
        Me.imgMain.ImageGraphic = Nothing
        Me.imgMain.Location = New System.Drawing.Point(0, 0)
        Me.imgMain.magnification = -1.0R
        Me.imgMain.Margin = New System.Windows.Forms.Padding(48, 24, 48, 24)
        Me.imgMain.Name = "imgMain"
        Me.imgMain.origin = New System.Drawing.Point(0, 0)
        Me.imgMain.Size = New System.Drawing.Size(640, 449)
        Me.imgMain.subNo = 0
        Me.imgMain.TabIndex = 4
        Me.imgMain.throughDisp = False
        Me.imgMain.TransparentBackground = True
        Me.imgMain.unitNo = -1
        Me.imgMain.ZoomMax = 16.0R
        Me.imgMain.ZoomMin = 0.01R
        Me.imgMain.ZoomPosX = 0
        Me.imgMain.ZoomPosY = 0
        Me.imgMain.ZoomRate = 100.0R
        Me.imgMain.ZoomRatio = 0.1R
        '
        'toolImageBottom
        '
        Me.toolImageBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.toolImageBottom.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolImageBottom.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.toolImageBottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnFit, Me.btnZoomIn, Me.btnZoomOut, Me.txtZoomScale, Me.ToolStripSeparator1, Me.btnLeft, Me.btnRight, Me.btnUp, Me.btnDown, Me.lblLocationInfo, Me.lblImageSize})
        Me.toolImageBottom.Location = New System.Drawing.Point(0, 449)
        Me.toolImageBottom.Name = "toolImageBottom"
        Me.toolImageBottom.Padding = New System.Windows.Forms.Padding(0, 0, 16, 0)
        Me.toolImageBottom.Size = New System.Drawing.Size(640, 31)
        Me.toolImageBottom.TabIndex = 3
        Me.toolImageBottom.Text = "ToolStrip2"
        '
        'btnFit
        '
        Me.btnFit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFit.Image = My.Resources.Resources.ZoomFit_32
        Me.btnFit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFit.Name = "btnFit"
        Me.btnFit.Size = New System.Drawing.Size(28, 28)
        Me.btnFit.Text = "ToolStripButton1"
        '
        'btnZoomIn
        '
        Me.btnZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnZoomIn.Image = My.Resources.Resources.ZoomIn_32
        Me.btnZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(28, 28)
        Me.btnZoomIn.Text = "ToolStripButton1"
        '
        'btnZoomOut
        '
        Me.btnZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnZoomOut.Image = My.Resources.Resources.ZoomOut_32
        Me.btnZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(28, 28)
        Me.btnZoomOut.Text = "ToolStripButton1"
        '
        'txtZoomScale
        '
        Me.txtZoomScale.MaxLength = 100
        Me.txtZoomScale.Name = "txtZoomScale"
        Me.txtZoomScale.ShortcutsEnabled = False
        Me.txtZoomScale.Size = New System.Drawing.Size(70, 31)
        Me.txtZoomScale.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'btnLeft
        '
        Me.btnLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLeft.Image = My.Resources.Resources.MoveLeft_32
        Me.btnLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(28, 28)
        Me.btnLeft.Text = "ToolStripButton1"
        '
        'btnRight
        '
        Me.btnRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRight.Image = My.Resources.Resources.MoveRight_32
        Me.btnRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(28, 28)
        Me.btnRight.Text = "ToolStripButton1"
        '
        'btnUp
        '
        Me.btnUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUp.Image = My.Resources.Resources.MoveUp_32
        Me.btnUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(28, 28)
        Me.btnUp.Text = "ToolStripButton1"
        '
        'btnDown
        '
        Me.btnDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDown.Image = My.Resources.Resources.MoveDown_32
        Me.btnDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(28, 28)
        Me.btnDown.Text = "ToolStripButton1"
        '
        'lblLocationInfo
        '
        Me.lblLocationInfo.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblLocationInfo.Name = "lblLocationInfo"
        Me.lblLocationInfo.Size = New System.Drawing.Size(13, 28)
        Me.lblLocationInfo.Text = "  "
        '
        'lblImageSize
        '
        Me.lblImageSize.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblImageSize.Name = "lblImageSize"
        Me.lblImageSize.Size = New System.Drawing.Size(13, 28)
        Me.lblImageSize.Text = "  "
        '
        'ZoomableSetupImageWIndow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.imgMain)
        Me.Controls.Add(Me.toolImageBottom)
        Me.Margin = New System.Windows.Forms.Padding(48, 24, 48, 24)
        Me.Name = "ZoomableSetupImageWIndow"
        Me.Size = New System.Drawing.Size(640, 480)
        Me.toolImageBottom.ResumeLayout(False)
        Me.toolImageBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolImageBottom As ToolStripEx
    Friend WithEvents btnFit As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoomIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoomOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblLocationInfo As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblImageSize As System.Windows.Forms.ToolStripLabel
    Friend WithEvents imgMain As ProcItemDialog.SetupImageWindowEx
    Friend WithEvents txtZoomScale As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
