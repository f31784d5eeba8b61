<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LimitBox
    Inherits FormParts_Base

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LimitBox))
        Me.LimitBox1 = New CustomDialog.LimitBoxFixed
        Me.SuspendLayout()
        '
        'LimitBox1
        '
        Me.LimitBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LimitBox1.ArrayMode = FZ_CustomControl.ARRAYSTYLE.NORMAL
        Me.LimitBox1.BackColor = System.Drawing.Color.White
        Me.LimitBox1.DataIdent = ""
        Me.LimitBox1.DataIdentLow = ""
        Me.LimitBox1.DataIdentUpp = ""
        Me.LimitBox1.DataType = FZ_CustomControl.DATATYPE.NUMERIC
        Me.LimitBox1.DecimalDigits = 4
        Me.LimitBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LimitBox1.Location = New System.Drawing.Point(12, 12)
        Me.LimitBox1.LowValue = -999999.9999
        Me.LimitBox1.MaxValue = 999999.9999
        Me.LimitBox1.MinValue = -999999.9999
        Me.LimitBox1.Name = "LimitBox1"
        Me.LimitBox1.RefreshWindow = Nothing
        Me.LimitBox1.Size = New System.Drawing.Size(277, 23)
        Me.LimitBox1.StopChangeEvent = True
        Me.LimitBox1.TabIndex = 8
        Me.LimitBox1.Text = "LimitBox1"
        Me.LimitBox1.TextIdent = ""
        Me.LimitBox1.TransparentBackground = True
        Me.LimitBox1.UnitNo = -1
        Me.LimitBox1.UppValue = 999999.9999
        '
        'LimitBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.LimitBox1)
        Me.IconImage = CType(resources.GetObject("$this.IconImage"), System.Drawing.Image)
        Me.Name = "LimitBox"
        Me.Size = New System.Drawing.Size(301, 47)
        Me.Controls.SetChildIndex(Me.LimitBox1, 0)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LimitBox1 As LimitBoxFixed
End Class
