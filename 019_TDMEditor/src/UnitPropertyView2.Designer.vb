<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UnitPropertyView2
	Inherits AppFrameLib.ProcItemView

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします.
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

	'Windows フォーム デザイナーで必要です.
	Private components As System.ComponentModel.IContainer

	'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です.
	'Windows フォーム デザイナーを使用して変更できます.  
	'コード エディターを使って変更しないでください.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UnitPropertyView2))
		Me.TabPageIcons = New System.Windows.Forms.ImageList(Me.components)
		Me.tabMain = New System.Windows.Forms.TabControl()
		Me.cmenuSwitchTab = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.cmenuTitle = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.menuShowScroll = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.pnlBottom = New TDM_Editor.DrawGripPanel()
		Me.btnShowReadOnly = New System.Windows.Forms.Button()
		Me.btnSwitchTab = New System.Windows.Forms.Button()
		Me.btnOk = New System.Windows.Forms.Button()
		Me.btnCancel = New System.Windows.Forms.Button()
		Me.cmenuTitle.SuspendLayout()
		Me.pnlBottom.SuspendLayout()
		Me.SuspendLayout()
		'
		'TabPageIcons
		'
		Me.TabPageIcons.ImageStream = CType(resources.GetObject("TabPageIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.TabPageIcons.TransparentColor = System.Drawing.Color.Transparent
		Me.TabPageIcons.Images.SetKeyName(0, "Edit.png")
		'
		'tabMain
		'
		Me.tabMain.Alignment = System.Windows.Forms.TabAlignment.Bottom
		Me.tabMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tabMain.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.tabMain.ImageList = Me.TabPageIcons
		Me.tabMain.ItemSize = New System.Drawing.Size(62, 20)
		Me.tabMain.Location = New System.Drawing.Point(-4, -4)
		Me.tabMain.Name = "tabMain"
		Me.tabMain.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tabMain.SelectedIndex = 0
		Me.tabMain.Size = New System.Drawing.Size(1029, 703)
		Me.tabMain.TabIndex = 0
		'
		'cmenuSwitchTab
		'
		Me.cmenuSwitchTab.Name = "cmenuSwitchTab"
		Me.cmenuSwitchTab.Size = New System.Drawing.Size(61, 4)
		'
		'ImageList1
		'
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
		Me.ImageList1.Images.SetKeyName(0, "SychronizeList.png")
		Me.ImageList1.Images.SetKeyName(1, "CloakHide_16x.png")
		Me.ImageList1.Images.SetKeyName(2, "Visible_16x.png")
		'
		'cmenuTitle
		'
		Me.cmenuTitle.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuShowScroll})
		Me.cmenuTitle.Name = "cmenuTitle"
		Me.cmenuTitle.Size = New System.Drawing.Size(155, 26)
		'
		'menuShowScroll
		'
		Me.menuShowScroll.Name = "menuShowScroll"
		Me.menuShowScroll.Size = New System.Drawing.Size(154, 22)
		Me.menuShowScroll.Text = "Show scroll bar"
		'
		'pnlBottom
		'
		Me.pnlBottom.Controls.Add(Me.btnShowReadOnly)
		Me.pnlBottom.Controls.Add(Me.btnSwitchTab)
		Me.pnlBottom.Controls.Add(Me.btnOk)
		Me.pnlBottom.Controls.Add(Me.btnCancel)
		Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.pnlBottom.Location = New System.Drawing.Point(0, 700)
		Me.pnlBottom.Name = "pnlBottom"
		Me.pnlBottom.Size = New System.Drawing.Size(1022, 38)
		Me.pnlBottom.TabIndex = 1
		'
		'btnShowReadOnly
		'
		Me.btnShowReadOnly.ImageIndex = 1
		Me.btnShowReadOnly.ImageList = Me.ImageList1
		Me.btnShowReadOnly.Location = New System.Drawing.Point(110, 2)
		Me.btnShowReadOnly.Name = "btnShowReadOnly"
		Me.btnShowReadOnly.Size = New System.Drawing.Size(32, 32)
		Me.btnShowReadOnly.TabIndex = 5
		Me.btnShowReadOnly.UseVisualStyleBackColor = True
		'
		'btnSwitchTab
		'
		Me.btnSwitchTab.ImageIndex = 0
		Me.btnSwitchTab.ImageList = Me.ImageList1
		Me.btnSwitchTab.Location = New System.Drawing.Point(8, 2)
		Me.btnSwitchTab.Name = "btnSwitchTab"
		Me.btnSwitchTab.Size = New System.Drawing.Size(96, 32)
		Me.btnSwitchTab.TabIndex = 4
		Me.btnSwitchTab.Text = "表示切替"
		Me.btnSwitchTab.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.btnSwitchTab.UseVisualStyleBackColor = True
		'
		'btnOk
		'
		Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.btnOk.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.btnOk.Location = New System.Drawing.Point(165, 2)
		Me.btnOk.Name = "btnOk"
		Me.btnOk.Size = New System.Drawing.Size(80, 32)
		Me.btnOk.TabIndex = 2
		Me.btnOk.Text = "OK"
		Me.btnOk.UseVisualStyleBackColor = True
		'
		'btnCancel
		'
		Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
		Me.btnCancel.Location = New System.Drawing.Point(253, 2)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(80, 32)
		Me.btnCancel.TabIndex = 1
		Me.btnCancel.Text = "Cancel"
		Me.btnCancel.UseVisualStyleBackColor = True
		'
		'UnitPropertyView2
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.ClientSize = New System.Drawing.Size(1022, 738)
		Me.Controls.Add(Me.tabMain)
		Me.Controls.Add(Me.pnlBottom)
		Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MaximizeBox = True
		Me.MinimumSize = New System.Drawing.Size(200, 200)
		Me.Name = "UnitPropertyView2"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "UnitPropertyView2"
		Me.cmenuTitle.ResumeLayout(False)
		Me.pnlBottom.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents tabMain As System.Windows.Forms.TabControl
	Friend WithEvents pnlBottom As DrawGripPanel
	Friend WithEvents btnOk As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents TabPageIcons As System.Windows.Forms.ImageList
	Friend WithEvents btnSwitchTab As System.Windows.Forms.Button
	Friend WithEvents cmenuSwitchTab As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Friend WithEvents cmenuTitle As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents menuShowScroll As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents btnShowReadOnly As System.Windows.Forms.Button
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
