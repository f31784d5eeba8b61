<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NumericBox
    Inherits CustomDialog.FormParts_Base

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NumericBox))
        Me.NumericBox1 = New NumericBoxFixed
        Me.SuspendLayout()
        '
        'NumericBox1
        '
        Me.NumericBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NumericBox1.BackColor = System.Drawing.Color.White
        Me.NumericBox1.DataIdent = ""
        Me.NumericBox1.DataType = FZ_CustomControl.DATATYPE.DT_DOUBLE
        Me.NumericBox1.DecimalDigits = 4
        Me.NumericBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.NumericBox1.ForeColor = System.Drawing.Color.Black
        Me.NumericBox1.Location = New System.Drawing.Point(12, 12)
        Me.NumericBox1.MaxValue = 999999.9999
        Me.NumericBox1.Measurement = 0
        Me.NumericBox1.MinValue = -999999.9999
        Me.NumericBox1.Name = "NumericBox1"
        Me.NumericBox1.RefreshWindow = Nothing
        Me.NumericBox1.Size = New System.Drawing.Size(140, 20)
        Me.NumericBox1.StopChangeEvent = True
        Me.NumericBox1.TabIndex = 8
        Me.NumericBox1.Text = "NumericBox1"
        Me.NumericBox1.TextIdent = ""
        Me.NumericBox1.TransparentBackground = False
        Me.NumericBox1.UnitNo = -1
        Me.NumericBox1.Value = 0
        '
        'NumericBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.NumericBox1)
        Me.IconImage = CType(resources.GetObject("$this.IconImage"), System.Drawing.Image)
        Me.Name = "NumericBox"
        Me.Size = New System.Drawing.Size(164, 44)
        Me.Controls.SetChildIndex(Me.NumericBox1, 0)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents NumericBox1 As NumericBoxFixed

End Class
