<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComboBox
    Inherits FormParts_Base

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComboBox))
        Me.ComboBoxEx = New CustomDialog.ComboBoxExFixed()
        Me.SuspendLayout()
        '
        'ComboBoxEx
        '
        Me.ComboBoxEx.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ComboBoxEx.DataIdent = ""
        Me.ComboBoxEx.DataType = FZ_CustomControl.DATATYPE.LOT
        Me.ComboBoxEx.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxEx.Location = New System.Drawing.Point(12, 12)
        Me.ComboBoxEx.Name = "ComboBoxEx"
        Me.ComboBoxEx.RefreshWindow = Nothing
        Me.ComboBoxEx.Size = New System.Drawing.Size(272, 21)
        Me.ComboBoxEx.TabIndex = 8
        Me.ComboBoxEx.UnitNo = -1
        '
        'ComboBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.ComboBoxEx)
        Me.IconImage = CType(resources.GetObject("$this.IconImage"), System.Drawing.Image)
        Me.Name = "ComboBox"
        Me.Size = New System.Drawing.Size(296, 45)
        Me.Controls.SetChildIndex(Me.ComboBoxEx, 0)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ComboBoxEx As CustomDialog.ComboBoxExFixed

End Class
