Imports FZ_CustomControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RadioButton
    Inherits FormParts_Base

    'Control はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RadioButton))
        Me.radioButtonEx = New RadioButtonExFixed
        Me.SuspendLayout()
        '
        'radioButtonEx
        '
        Me.radioButtonEx.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.radioButtonEx.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.radioButtonEx.Location = New System.Drawing.Point(12, 12)
        Me.radioButtonEx.Name = "radioButtonEx"
        Me.radioButtonEx.RefreshWindow = Nothing
        Me.radioButtonEx.Size = New System.Drawing.Size(138, 25)
        Me.radioButtonEx.TabIndex = 8
        Me.radioButtonEx.Text = "radioButton"
        Me.radioButtonEx.TextIdent = ""
        Me.radioButtonEx.TransparentBackground = True
        Me.radioButtonEx.UnitNo = -1
        Me.radioButtonEx.Value = 0
        '
        'RadioButton
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.radioButtonEx)
        Me.IconImage = CType(resources.GetObject("$this.IconImage"), System.Drawing.Image)
        Me.Name = "RadioButton"
        Me.Size = New System.Drawing.Size(162, 49)
        Me.Controls.SetChildIndex(Me.radioButtonEx, 0)
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents radioButtonEx As RadioButtonExFixed

End Class
