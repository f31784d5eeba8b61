<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BasicPage
    Inherits ProcItemSettingPage

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BasicPage))
        Me.pnlImageArea = New System.Windows.Forms.Panel
        Me.imgMain = New ProcItemDialog.ZoomableSetupImageWIndow
        Me.toolImageTop = New ProcItemDialog.ToolStripEx
        Me.lblDispSubNo = New System.Windows.Forms.ToolStripLabel
        Me.cmbImageSubNo = New System.Windows.Forms.ToolStripComboBox
        Me.menuMain = New System.Windows.Forms.MenuStrip
        Me.imgMeunIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlImageArea.SuspendLayout()
        Me.toolImageTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlImageArea
        '
        Me.pnlImageArea.Controls.Add(Me.imgMain)
        Me.pnlImageArea.Controls.Add(Me.toolImageTop)
        Me.pnlImageArea.Controls.Add(Me.menuMain)
        Me.pnlImageArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImageArea.Location = New System.Drawing.Point(0, 0)
        Me.pnlImageArea.Name = "pnlImageArea"
        Me.pnlImageArea.Size = New System.Drawing.Size(562, 540)
        Me.pnlImageArea.TabIndex = 0
        '
        'imgMain
        '
        Me.imgMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.imgMain.Location = New System.Drawing.Point(0, 24)
        Me.imgMain.Margin = New System.Windows.Forms.Padding(3, 12815, 3, 12815)
        Me.imgMain.MoveDownToolTip = "ToolStripButton1"
        Me.imgMain.MoveLeftToolTip = "ToolStripButton1"
        Me.imgMain.MoveLength = 20
        Me.imgMain.MoveRightToolTip = "ToolStripButton1"
        Me.imgMain.MoveUpToolTip = "ToolStripButton1"
        Me.imgMain.Name = "imgMain"
        Me.imgMain.Size = New System.Drawing.Size(562, 491)
        Me.imgMain.TabIndex = 2
        Me.imgMain.ZoomInTooltip = "ToolStripButton1"
        Me.imgMain.ZoomMax = 16
        Me.imgMain.ZoomMin = 0.01
        Me.imgMain.ZoomOutToolTip = "ToolStripButton1"
        Me.imgMain.ZoomRatio = 0.1
        Me.imgMain.ZoomResetTooltip = "ToolStripButton1"
        '
        'toolImageTop
        '
        Me.toolImageTop.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.toolImageTop.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolImageTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblDispSubNo, Me.cmbImageSubNo})
        Me.toolImageTop.Location = New System.Drawing.Point(0, 515)
        Me.toolImageTop.Name = "toolImageTop"
        Me.toolImageTop.Size = New System.Drawing.Size(562, 25)
        Me.toolImageTop.TabIndex = 1
        Me.toolImageTop.Text = "ToolStrip1"
        '
        'lblDispSubNo
        '
        Me.lblDispSubNo.Name = "lblDispSubNo"
        Me.lblDispSubNo.Size = New System.Drawing.Size(29, 22)
        Me.lblDispSubNo.Text = "disp"
        '
        'cmbImageSubNo
        '
        Me.cmbImageSubNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbImageSubNo.Name = "cmbImageSubNo"
        Me.cmbImageSubNo.Size = New System.Drawing.Size(121, 25)
        '
        'menuMain
        '
        Me.menuMain.AutoSize = False
        Me.menuMain.Location = New System.Drawing.Point(0, 0)
        Me.menuMain.Name = "menuMain"
        Me.menuMain.Size = New System.Drawing.Size(562, 24)
        Me.menuMain.TabIndex = 3
        Me.menuMain.Text = "MenuStrip1"
        '
        'imgMeunIcons
        '
        Me.imgMeunIcons.ImageStream = CType(resources.GetObject("imgMeunIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgMeunIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.imgMeunIcons.Images.SetKeyName(0, "Edit.png")
        Me.imgMeunIcons.Images.SetKeyName(1, "Warning_18.png")
        '
        'BasicPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.pnlImageArea)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "BasicPage"
        Me.Size = New System.Drawing.Size(562, 540)
        Me.pnlImageArea.ResumeLayout(False)
        Me.pnlImageArea.PerformLayout()
        Me.toolImageTop.ResumeLayout(False)
        Me.toolImageTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlImageArea As System.Windows.Forms.Panel
    Friend WithEvents toolImageTop As ProcItemDialog.ToolStripEx
    Friend WithEvents cmbImageSubNo As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents imgMain As ProcItemDialog.ZoomableSetupImageWIndow
    Friend WithEvents menuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents imgMeunIcons As System.Windows.Forms.ImageList
    Friend WithEvents lblDispSubNo As System.Windows.Forms.ToolStripLabel
End Class
