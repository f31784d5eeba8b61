<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CommentSetDialog
	Inherits System.Windows.Forms.Form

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
		Me.skbValue = New FZ_CustomControl.SoftKeyboard2
		Me.btnCancel = New System.Windows.Forms.Button
		Me.btnOk = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'skbValue
		'
		Me.skbValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
		            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.skbValue.BackColor = System.Drawing.SystemColors.Control
		Me.skbValue.Caption = " "
		Me.skbValue.DataIdent = ""
		Me.skbValue.DataType = FZ_CustomControl.DATATYPE.STRING
		Me.skbValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.skbValue.ForFileName = False
		Me.skbValue.JapaneseEnabled = True
		Me.skbValue.Location = New System.Drawing.Point(9, 8)
		Me.skbValue.MaxLength = 1024
		Me.skbValue.MinLength = 0
		Me.skbValue.MultiLine = False
		Me.skbValue.Name = "skbValue"
		Me.skbValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.skbValue.ReadOnly = False
		Me.skbValue.RefreshWindow = Nothing
		Me.skbValue.Size = New System.Drawing.Size(488, 20)
		Me.skbValue.StopChangeEvent = True
		Me.skbValue.TabIndex = 10
		Me.skbValue.TabStop = False
		Me.skbValue.TextIdent = ""
		Me.skbValue.TextIdentCaption = ""
		Me.skbValue.TextString = ""
		Me.skbValue.TransparentBackground = True
		Me.skbValue.UnitNo = -1
		Me.skbValue.WordWrap = True
		'
		'btnCancel
		'
		Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
		Me.btnCancel.Location = New System.Drawing.Point(417, 40)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(80, 40)
		Me.btnCancel.TabIndex = 9
		Me.btnCancel.Text = "Cancel"
		Me.btnCancel.UseVisualStyleBackColor = True
		'
		'btnOk
		'
		Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnOk.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
		Me.btnOk.Location = New System.Drawing.Point(329, 40)
		Me.btnOk.Margin = New System.Windows.Forms.Padding(8)
		Me.btnOk.Name = "btnOk"
		Me.btnOk.Size = New System.Drawing.Size(80, 40)
		Me.btnOk.TabIndex = 8
		Me.btnOk.Text = "OK"
		Me.btnOk.UseVisualStyleBackColor = True
		'
		'CommentSetDialog
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.ClientSize = New System.Drawing.Size(505, 89)
		Me.ControlBox = False
		Me.Controls.Add(Me.skbValue)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOk)
		Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "CommentSetDialog"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "CommentSetDialog"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents skbValue As FZ_CustomControl.SoftKeyboard2
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents btnOk As System.Windows.Forms.Button
End Class
