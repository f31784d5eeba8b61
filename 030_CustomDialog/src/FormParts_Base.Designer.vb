<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormParts_Base
    Inherits System.Windows.Forms.UserControl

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlResizeLeftBase = New System.Windows.Forms.Panel()
        Me.pnlResizeLeft = New CirclePanel()
        Me.pnlResizeLeftTop = New CirclePanel()
        Me.pnlResizeLeftBottom = New CirclePanel()
        Me.pnlResizeRightBase = New System.Windows.Forms.Panel()
        Me.pnlResizeRight = New CirclePanel()
        Me.pnlResizeRightTop = New CirclePanel()
        Me.pnlResizeRightBottom = New CirclePanel()
        Me.pnlResizeBottomBase = New System.Windows.Forms.Panel()
        Me.pnlResizeBottom = New CirclePanel()
        Me.pnlResizeTopBase = New System.Windows.Forms.Panel()
        Me.pnlResizeTop = New CirclePanel()
        Me.pnlResizeLeftBase.SuspendLayout()
        Me.pnlResizeRightBase.SuspendLayout()
        Me.pnlResizeBottomBase.SuspendLayout()
        Me.pnlResizeTopBase.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlResizeLeftBase
        '
        Me.pnlResizeLeftBase.BackColor = System.Drawing.Color.Transparent
        Me.pnlResizeLeftBase.Controls.Add(Me.pnlResizeLeft)
        Me.pnlResizeLeftBase.Controls.Add(Me.pnlResizeLeftTop)
        Me.pnlResizeLeftBase.Controls.Add(Me.pnlResizeLeftBottom)
        Me.pnlResizeLeftBase.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlResizeLeftBase.Location = New System.Drawing.Point(0, 0)
        Me.pnlResizeLeftBase.Name = "pnlResizeLeftBase"
        Me.pnlResizeLeftBase.Size = New System.Drawing.Size(12, 295)
        Me.pnlResizeLeftBase.Visible = False
        '
        'pnlResizeLeft
        '
        Me.pnlResizeLeft.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.pnlResizeLeft.InsideColor = System.Drawing.Color.White
        Me.pnlResizeLeft.InsideColorFocused = System.Drawing.Color.Blue
        Me.pnlResizeLeft.LineColor = System.Drawing.Color.Black
        Me.pnlResizeLeft.LineWidth = 1
        Me.pnlResizeLeft.Location = New System.Drawing.Point(0, 142)
        Me.pnlResizeLeft.Name = "pnlResizeLeft"
        Me.pnlResizeLeft.Size = New System.Drawing.Size(12, 11)
        '
        'pnlResizeLeftTop
        '
        Me.pnlResizeLeftTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlResizeLeftTop.InsideColor = System.Drawing.Color.White
        Me.pnlResizeLeftTop.InsideColorFocused = System.Drawing.Color.Blue
        Me.pnlResizeLeftTop.LineColor = System.Drawing.Color.Black
        Me.pnlResizeLeftTop.LineWidth = 1
        Me.pnlResizeLeftTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlResizeLeftTop.Name = "pnlResizeLeftTop"
        Me.pnlResizeLeftTop.Size = New System.Drawing.Size(12, 11)
        '
        'pnlResizeLeftBottom
        '
        Me.pnlResizeLeftBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlResizeLeftBottom.InsideColor = System.Drawing.Color.White
        Me.pnlResizeLeftBottom.InsideColorFocused = System.Drawing.Color.Blue
        Me.pnlResizeLeftBottom.LineColor = System.Drawing.Color.Black
        Me.pnlResizeLeftBottom.LineWidth = 1
        Me.pnlResizeLeftBottom.Location = New System.Drawing.Point(0, 284)
        Me.pnlResizeLeftBottom.Name = "pnlResizeLeftBottom"
        Me.pnlResizeLeftBottom.Size = New System.Drawing.Size(12, 11)
        '
        'pnlResizeRightBase
        '
        Me.pnlResizeRightBase.BackColor = System.Drawing.Color.Transparent
        Me.pnlResizeRightBase.Controls.Add(Me.pnlResizeRight)
        Me.pnlResizeRightBase.Controls.Add(Me.pnlResizeRightTop)
        Me.pnlResizeRightBase.Controls.Add(Me.pnlResizeRightBottom)
        Me.pnlResizeRightBase.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlResizeRightBase.Location = New System.Drawing.Point(305, 0)
        Me.pnlResizeRightBase.Name = "pnlResizeRightBase"
        Me.pnlResizeRightBase.Size = New System.Drawing.Size(12, 295)
        Me.pnlResizeRightBase.Visible = False
        '
        'pnlResizeRight
        '
        Me.pnlResizeRight.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.pnlResizeRight.InsideColor = System.Drawing.Color.White
        Me.pnlResizeRight.InsideColorFocused = System.Drawing.Color.Blue
        Me.pnlResizeRight.LineColor = System.Drawing.Color.Black
        Me.pnlResizeRight.LineWidth = 1
        Me.pnlResizeRight.Location = New System.Drawing.Point(0, 142)
        Me.pnlResizeRight.Name = "pnlResizeRight"
        Me.pnlResizeRight.Size = New System.Drawing.Size(12, 11)
        '
        'pnlResizeRightTop
        '
        Me.pnlResizeRightTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlResizeRightTop.InsideColor = System.Drawing.Color.White
        Me.pnlResizeRightTop.InsideColorFocused = System.Drawing.Color.Blue
        Me.pnlResizeRightTop.LineColor = System.Drawing.Color.Black
        Me.pnlResizeRightTop.LineWidth = 1
        Me.pnlResizeRightTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlResizeRightTop.Name = "pnlResizeRightTop"
        Me.pnlResizeRightTop.Size = New System.Drawing.Size(12, 11)
        '
        'pnlResizeRightBottom
        '
        Me.pnlResizeRightBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlResizeRightBottom.InsideColor = System.Drawing.Color.White
        Me.pnlResizeRightBottom.InsideColorFocused = System.Drawing.Color.Blue
        Me.pnlResizeRightBottom.LineColor = System.Drawing.Color.Black
        Me.pnlResizeRightBottom.LineWidth = 1
        Me.pnlResizeRightBottom.Location = New System.Drawing.Point(0, 284)
        Me.pnlResizeRightBottom.Name = "pnlResizeRightBottom"
        Me.pnlResizeRightBottom.Size = New System.Drawing.Size(12, 11)
        '
        'pnlResizeBottomBase
        '
        Me.pnlResizeBottomBase.Controls.Add(Me.pnlResizeBottom)
        Me.pnlResizeBottomBase.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlResizeBottomBase.Location = New System.Drawing.Point(12, 284)
        Me.pnlResizeBottomBase.Name = "pnlResizeBottomBase"
        Me.pnlResizeBottomBase.Size = New System.Drawing.Size(293, 11)
        Me.pnlResizeBottomBase.Visible = False
        '
        'pnlResizeBottom
        '
        Me.pnlResizeBottom.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom
        Me.pnlResizeBottom.InsideColor = System.Drawing.Color.White
        Me.pnlResizeBottom.InsideColorFocused = System.Drawing.Color.Blue
        Me.pnlResizeBottom.LineColor = System.Drawing.Color.Black
        Me.pnlResizeBottom.LineWidth = 1
        Me.pnlResizeBottom.Location = New System.Drawing.Point(140, 0)
        Me.pnlResizeBottom.Name = "pnlResizeBottom"
        Me.pnlResizeBottom.Size = New System.Drawing.Size(12, 11)
        '
        'pnlResizeTopBase
        '
        Me.pnlResizeTopBase.Controls.Add(Me.pnlResizeTop)
        Me.pnlResizeTopBase.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlResizeTopBase.Location = New System.Drawing.Point(12, 0)
        Me.pnlResizeTopBase.Name = "pnlResizeTopBase"
        Me.pnlResizeTopBase.Size = New System.Drawing.Size(293, 11)
        Me.pnlResizeTopBase.Visible = False
        '
        'pnlResizeTop
        '
        Me.pnlResizeTop.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlResizeTop.InsideColor = System.Drawing.Color.White
        Me.pnlResizeTop.InsideColorFocused = System.Drawing.Color.Blue
        Me.pnlResizeTop.LineColor = System.Drawing.Color.Black
        Me.pnlResizeTop.LineWidth = 1
        Me.pnlResizeTop.Location = New System.Drawing.Point(140, 0)
        Me.pnlResizeTop.Name = "pnlResizeTop"
        Me.pnlResizeTop.Size = New System.Drawing.Size(12, 11)
        '
        'FormParts_Base
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.pnlResizeTopBase)
        Me.Controls.Add(Me.pnlResizeBottomBase)
        Me.Controls.Add(Me.pnlResizeRightBase)
        Me.Controls.Add(Me.pnlResizeLeftBase)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.Name = "FormParts_Base"
        Me.Size = New System.Drawing.Size(317, 295)
        Me.pnlResizeLeftBase.ResumeLayout(False)
        Me.pnlResizeRightBase.ResumeLayout(False)
        Me.pnlResizeBottomBase.ResumeLayout(False)
        Me.pnlResizeTopBase.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlResizeRightBottom As CirclePanel
    Friend WithEvents pnlResizeTopBase As System.Windows.Forms.Panel
    Friend WithEvents pnlResizeLeftBottom As CirclePanel
    Friend WithEvents pnlResizeLeftBase As System.Windows.Forms.Panel
    Friend WithEvents pnlResizeRightBase As System.Windows.Forms.Panel
    Friend WithEvents pnlResizeBottomBase As System.Windows.Forms.Panel
    Friend WithEvents pnlResizeLeftTop As CirclePanel
    Friend WithEvents pnlResizeRightTop As CirclePanel
    Friend WithEvents pnlResizeLeft As CirclePanel
    Friend WithEvents pnlResizeBottom As CirclePanel
    Friend WithEvents pnlResizeRight As CirclePanel
    Friend WithEvents pnlResizeTop As CirclePanel

End Class
