<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParamListPage
    Inherits ProcItemSettingPage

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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParamListPage))
        Me.pnlInputBottom = New System.Windows.Forms.Panel
        Me.txtInputDescriptiom = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.pageInputParam = New System.Windows.Forms.TabPage
        Me.dgvInput = New ProcItemDialog.ParamDataGridView
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pageOutputParam = New System.Windows.Forms.TabPage
        Me.dgvOutput = New ProcItemDialog.ParamDataGridView
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pnlOutputBottom = New System.Windows.Forms.Panel
        Me.txtOutputDescription = New System.Windows.Forms.TextBox
        Me.ToolStrip1 = New ProcItemDialog.ToolStripEx
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.btnFilterDuplicates = New System.Windows.Forms.ToolStripButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlInputBottom.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.pageInputParam.SuspendLayout()
        Me.pageOutputParam.SuspendLayout()
        Me.pnlOutputBottom.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlInputBottom
        '
        Me.pnlInputBottom.Controls.Add(Me.txtInputDescriptiom)
        Me.pnlInputBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlInputBottom.Location = New System.Drawing.Point(3, 328)
        Me.pnlInputBottom.Name = "pnlInputBottom"
        Me.pnlInputBottom.Size = New System.Drawing.Size(839, 75)
        Me.pnlInputBottom.TabIndex = 2
        '
        'txtInputDescriptiom
        '
        Me.txtInputDescriptiom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInputDescriptiom.Location = New System.Drawing.Point(0, 0)
        Me.txtInputDescriptiom.MaxLength = 0
        Me.txtInputDescriptiom.Multiline = True
        Me.txtInputDescriptiom.Name = "txtInputDescriptiom"
        Me.txtInputDescriptiom.ReadOnly = True
        Me.txtInputDescriptiom.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtInputDescriptiom.Size = New System.Drawing.Size(839, 75)
        Me.txtInputDescriptiom.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.pageInputParam)
        Me.TabControl1.Controls.Add(Me.pageOutputParam)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 25)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(853, 434)
        Me.TabControl1.TabIndex = 3
        '
        'pageInputParam
        '
        Me.pageInputParam.Controls.Add(Me.dgvInput)
        Me.pageInputParam.Controls.Add(Me.Splitter1)
        Me.pageInputParam.Controls.Add(Me.pnlInputBottom)
        Me.pageInputParam.Location = New System.Drawing.Point(4, 24)
        Me.pageInputParam.Name = "pageInputParam"
        Me.pageInputParam.Padding = New System.Windows.Forms.Padding(3)
        Me.pageInputParam.Size = New System.Drawing.Size(845, 406)
        Me.pageInputParam.TabIndex = 0
        Me.pageInputParam.Text = "input"
        '
        'dgvInput
        '
        Me.dgvInput.CollapseVisible = True
        Me.dgvInput.DataTable = Nothing
        Me.dgvInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvInput.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dgvInput.GroupHeaderFont = New System.Drawing.Font("Meiryo UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.dgvInput.Location = New System.Drawing.Point(3, 3)
        Me.dgvInput.Name = "dgvInput"
        Me.dgvInput.NameColumnWidth = 142
        Me.dgvInput.Size = New System.Drawing.Size(839, 321)
        Me.dgvInput.TabIndex = 3
        Me.dgvInput.ValueColumnWidth = 431
        Me.dgvInput.VariableAssignVisible = True
        Me.dgvInput.VariableColumnWidth = 123
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(3, 324)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(839, 4)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'pageOutputParam
        '
        Me.pageOutputParam.Controls.Add(Me.dgvOutput)
        Me.pageOutputParam.Controls.Add(Me.Splitter2)
        Me.pageOutputParam.Controls.Add(Me.pnlOutputBottom)
        Me.pageOutputParam.Location = New System.Drawing.Point(4, 24)
        Me.pageOutputParam.Name = "pageOutputParam"
        Me.pageOutputParam.Padding = New System.Windows.Forms.Padding(3)
        Me.pageOutputParam.Size = New System.Drawing.Size(845, 406)
        Me.pageOutputParam.TabIndex = 1
        Me.pageOutputParam.Text = "output"
        '
        'dgvOutput
        '
        Me.dgvOutput.CollapseVisible = True
        Me.dgvOutput.DataTable = Nothing
        Me.dgvOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvOutput.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dgvOutput.GroupHeaderFont = New System.Drawing.Font("Meiryo UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.dgvOutput.Location = New System.Drawing.Point(3, 3)
        Me.dgvOutput.Name = "dgvOutput"
        Me.dgvOutput.NameColumnWidth = 141
        Me.dgvOutput.Size = New System.Drawing.Size(839, 321)
        Me.dgvOutput.TabIndex = 6
        Me.dgvOutput.ValueColumnWidth = 431
        Me.dgvOutput.VariableAssignVisible = True
        Me.dgvOutput.VariableColumnWidth = 124
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter2.Location = New System.Drawing.Point(3, 324)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(839, 4)
        Me.Splitter2.TabIndex = 1
        Me.Splitter2.TabStop = False
        '
        'pnlOutputBottom
        '
        Me.pnlOutputBottom.Controls.Add(Me.txtOutputDescription)
        Me.pnlOutputBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlOutputBottom.Location = New System.Drawing.Point(3, 328)
        Me.pnlOutputBottom.Name = "pnlOutputBottom"
        Me.pnlOutputBottom.Size = New System.Drawing.Size(839, 75)
        Me.pnlOutputBottom.TabIndex = 5
        '
        'txtOutputDescription
        '
        Me.txtOutputDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOutputDescription.Location = New System.Drawing.Point(0, 0)
        Me.txtOutputDescription.MaxLength = 0
        Me.txtOutputDescription.Multiline = True
        Me.txtOutputDescription.Name = "txtOutputDescription"
        Me.txtOutputDescription.ReadOnly = True
        Me.txtOutputDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtOutputDescription.Size = New System.Drawing.Size(839, 75)
        Me.txtOutputDescription.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRefresh, Me.btnFilterDuplicates})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(853, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnRefresh
        '
        Me.btnRefresh.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.Refresh
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        '
        'btnFilterDuplicates
        '
        Me.btnFilterDuplicates.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnFilterDuplicates.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFilterDuplicates.Image = CType(resources.GetObject("btnFilterDuplicates.Image"), System.Drawing.Image)
        Me.btnFilterDuplicates.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFilterDuplicates.Name = "btnFilterDuplicates"
        Me.btnFilterDuplicates.Size = New System.Drawing.Size(23, 22)
        Me.btnFilterDuplicates.Text = "ToolStripButton1"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "FilterDuplicate_OFF.png")
        Me.ImageList1.Images.SetKeyName(1, "FilterDuplicate_ON.png")
        '
        'ParamListPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "ParamListPage"
        Me.Size = New System.Drawing.Size(853, 459)
        Me.pnlInputBottom.ResumeLayout(False)
        Me.pnlInputBottom.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.pageInputParam.ResumeLayout(False)
        Me.pageOutputParam.ResumeLayout(False)
        Me.pnlOutputBottom.ResumeLayout(False)
        Me.pnlOutputBottom.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlInputBottom As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents pageInputParam As System.Windows.Forms.TabPage
    Friend WithEvents pageOutputParam As System.Windows.Forms.TabPage
    Friend WithEvents pnlOutputBottom As System.Windows.Forms.Panel
    Friend WithEvents dgvInput As ProcItemDialog.ParamDataGridView
    Friend WithEvents dgvOutput As ProcItemDialog.ParamDataGridView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents ToolStrip1 As ProcItemDialog.ToolStripEx
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents txtInputDescriptiom As System.Windows.Forms.TextBox
    Friend WithEvents txtOutputDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnFilterDuplicates As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

End Class
