<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SoftKeybord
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SoftKeybord))
        Me.SoftKeyboard1 = New SoftKeyboardFixed
        Me.SuspendLayout()
        '
        'SoftKeyboard1
        '
        Me.SoftKeyboard1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SoftKeyboard1.BackColor = System.Drawing.SystemColors.Control
        Me.SoftKeyboard1.Caption = " "
        Me.SoftKeyboard1.DataIdent = ""
        Me.SoftKeyboard1.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.SoftKeyboard1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.SoftKeyboard1.ForFileName = False
        Me.SoftKeyboard1.JapaneseEnabled = True
        Me.SoftKeyboard1.Location = New System.Drawing.Point(12, 12)
        Me.SoftKeyboard1.MaxLength = 255
        Me.SoftKeyboard1.MinLength = 0
        Me.SoftKeyboard1.MultiLine = False
        Me.SoftKeyboard1.Name = "SoftKeyboard1"
        Me.SoftKeyboard1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SoftKeyboard1.ReadOnly = False
        Me.SoftKeyboard1.RefreshWindow = Nothing
        Me.SoftKeyboard1.Size = New System.Drawing.Size(210, 20)
        Me.SoftKeyboard1.StopChangeEvent = False
        Me.SoftKeyboard1.TabIndex = 8
        Me.SoftKeyboard1.Text = "SoftKeyboard1"
        Me.SoftKeyboard1.TextIdent = ""
        Me.SoftKeyboard1.TextIdentCaption = ""
        Me.SoftKeyboard1.TextString = "SoftKeyboard"
        Me.SoftKeyboard1.TransparentBackground = True
        Me.SoftKeyboard1.UnitNo = -1
        '
        'SoftKeybord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.SoftKeyboard1)
        Me.IconImage = CType(resources.GetObject("$this.IconImage"), System.Drawing.Image)
        Me.Name = "SoftKeybord"
        Me.Size = New System.Drawing.Size(234, 44)
        Me.Controls.SetChildIndex(Me.SoftKeyboard1, 0)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SoftKeyboard1 As SoftKeyboardFixed

End Class
