<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BinalizationWindow
    Inherits ToolWindow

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
        Me.GrayExtractControl1 = New FZ_CustomControl.GrayExtractControl()
        Me.btnAuto = New System.Windows.Forms.Button()
        Me.chkColorInvert = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'GrayExtractControl1
        '
        Me.GrayExtractControl1.BackColor = System.Drawing.SystemColors.Control
        Me.GrayExtractControl1.DataIdent = ""
        Me.GrayExtractControl1.DataIdentLow = ""
        Me.GrayExtractControl1.DataIdentUpp = ""
        Me.GrayExtractControl1.DataType = FZ_CustomControl.DATATYPE.DOUBLE
        Me.GrayExtractControl1.Location = New System.Drawing.Point(8, 0)
        Me.GrayExtractControl1.LowValue = 0
        Me.GrayExtractControl1.MaxLevel = 255
        Me.GrayExtractControl1.Name = "GrayExtractControl1"
        Me.GrayExtractControl1.RefreshWindow = Nothing
        Me.GrayExtractControl1.Size = New System.Drawing.Size(156, 216)
        Me.GrayExtractControl1.StopChangeEvent = True
        Me.GrayExtractControl1.TabIndex = 1
        Me.GrayExtractControl1.Text = "GrayExtractControl1"
        Me.GrayExtractControl1.TextIdent = ""
        Me.GrayExtractControl1.TransparentBackground = True
        Me.GrayExtractControl1.UnitNo = -1
        Me.GrayExtractControl1.UppValue = 255.0R
        '
        'btnAuto
        '
        Me.btnAuto.Location = New System.Drawing.Point(8, 248)
        Me.btnAuto.Name = "btnAuto"
        Me.btnAuto.Size = New System.Drawing.Size(80, 40)
        Me.btnAuto.TabIndex = 3
        Me.btnAuto.Text = "auto"
        Me.btnAuto.UseVisualStyleBackColor = True
        '
        'chkColorInvert
        '
        Me.chkColorInvert.AutoSize = True
        Me.chkColorInvert.Location = New System.Drawing.Point(8, 224)
        Me.chkColorInvert.Name = "chkColorInvert"
        Me.chkColorInvert.Size = New System.Drawing.Size(78, 16)
        Me.chkColorInvert.TabIndex = 4
        Me.chkColorInvert.Text = "CheckBox1"
        Me.chkColorInvert.UseVisualStyleBackColor = True
        '
        'BinalizationWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.chkColorInvert)
        Me.Controls.Add(Me.btnAuto)
        Me.Controls.Add(Me.GrayExtractControl1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "BinalizationWindow"
        Me.Size = New System.Drawing.Size(172, 296)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrayExtractControl1 As FZ_CustomControl.GrayExtractControl
    Friend WithEvents btnAuto As System.Windows.Forms.Button
    Friend WithEvents chkColorInvert As System.Windows.Forms.CheckBox

End Class
