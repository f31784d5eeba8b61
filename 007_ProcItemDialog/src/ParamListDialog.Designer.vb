<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParamListDialog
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
		Me.Splitter1 = New System.Windows.Forms.Splitter
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.lblDescription = New System.Windows.Forms.TextBox
		Me.dgvMain = New ProcItemDialog.ParamDataGridView
		Me.Panel2 = New System.Windows.Forms.Panel
		Me.btnClose = New System.Windows.Forms.Button
		Me.Panel1.SuspendLayout()
		Me.Panel2.SuspendLayout()
		Me.SuspendLayout()
		'
		'Splitter1
		'
		Me.Splitter1.BackColor = System.Drawing.SystemColors.ControlDark
		Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Splitter1.Location = New System.Drawing.Point(0, 258)
		Me.Splitter1.Name = "Splitter1"
		Me.Splitter1.Size = New System.Drawing.Size(466, 4)
		Me.Splitter1.TabIndex = 2
		Me.Splitter1.TabStop = False
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.lblDescription)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Panel1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Panel1.Location = New System.Drawing.Point(0, 262)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(466, 42)
		Me.Panel1.TabIndex = 3
		'
		'lblDescription
		'
		Me.lblDescription.Dock = System.Windows.Forms.DockStyle.Fill
		Me.lblDescription.Location = New System.Drawing.Point(0, 0)
		Me.lblDescription.MaxLength = 0
		Me.lblDescription.Multiline = True
		Me.lblDescription.Name = "lblDescription"
		Me.lblDescription.ReadOnly = True
		Me.lblDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me.lblDescription.Size = New System.Drawing.Size(466, 42)
		Me.lblDescription.TabIndex = 1
		'
		'dgvMain
		'
		Me.dgvMain.CollapseVisible = True
		Me.dgvMain.DataTable = Nothing
		Me.dgvMain.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dgvMain.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.dgvMain.GroupHeaderFont = New System.Drawing.Font("Meiryo UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
		Me.dgvMain.Location = New System.Drawing.Point(0, 0)
		Me.dgvMain.Name = "dgvMain"
		Me.dgvMain.NameColumnWidth = 214
		Me.dgvMain.Size = New System.Drawing.Size(466, 258)
		Me.dgvMain.TabIndex = 1
		Me.dgvMain.ValueColumnWidth = 137
		Me.dgvMain.VariableAssignVisible = False
		Me.dgvMain.VariableColumnWidth = 90
		'
		'Panel2
		'
		Me.Panel2.Controls.Add(Me.btnClose)
		Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Panel2.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
		Me.Panel2.Location = New System.Drawing.Point(0, 304)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(466, 58)
		Me.Panel2.TabIndex = 4
		'
		'btnClose
		'
		Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnClose.Location = New System.Drawing.Point(376, 8)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.Size = New System.Drawing.Size(80, 40)
		Me.btnClose.TabIndex = 0
		Me.btnClose.Text = "Close"
		Me.btnClose.UseVisualStyleBackColor = True
		'
		'ParamListDialog
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.ClientSize = New System.Drawing.Size(466, 362)
		Me.Controls.Add(Me.dgvMain)
		Me.Controls.Add(Me.Splitter1)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.Panel2)
		Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "ParamListDialog"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "ParamListDialog"
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.Panel2.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents dgvMain As ProcItemDialog.ParamDataGridView
	Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents lblDescription As System.Windows.Forms.TextBox
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
