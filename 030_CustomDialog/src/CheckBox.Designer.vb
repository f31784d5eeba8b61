<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CheckBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CheckBox))
        Me.CheckBoxEx = New CustomDialog.CheckBoxExFixed
        Me.SuspendLayout()
        '
        'CheckBoxEx
        '
        Me.CheckBoxEx.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxEx.DataIdent = ""
        Me.CheckBoxEx.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.CheckBoxEx.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBoxEx.Location = New System.Drawing.Point(12, 12)
        Me.CheckBoxEx.Name = "CheckBoxEx"
        Me.CheckBoxEx.RefreshWindow = Nothing
        Me.CheckBoxEx.Size = New System.Drawing.Size(103, 18)
        Me.CheckBoxEx.TabIndex = 8
        Me.CheckBoxEx.Text = "CheckBoxEx1"
        Me.CheckBoxEx.TextIdent = ""
        Me.CheckBoxEx.UnitNo = -1
        Me.CheckBoxEx.ValueOff = 0
        Me.CheckBoxEx.ValueOn = 1
        '
        'CheckBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.CheckBoxEx)
        Me.IconImage = CType(resources.GetObject("$this.IconImage"), System.Drawing.Image)
        Me.Name = "CheckBox"
        Me.Size = New System.Drawing.Size(127, 42)
        Me.Controls.SetChildIndex(Me.CheckBoxEx, 0)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CheckBoxEx As CheckBoxExFixed
End Class
