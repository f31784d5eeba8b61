<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OutputParamPage
    Inherits ProcItemSettingPage

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OutputParamPage))
        Me.dgvOutput = New ProcItemDialog.ParamDataGridView
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pnlOutputBottom = New System.Windows.Forms.Panel
        Me.txtOutputDescription = New System.Windows.Forms.TextBox
        Me.ToolStrip1 = New ToolStripEx
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.btnFilterDuplicates = New System.Windows.Forms.ToolStripButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlOutputBottom.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvOutput
        '
        Me.dgvOutput.CollapseVisible = True
        Me.dgvOutput.DataTable = Nothing
        Me.dgvOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvOutput.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dgvOutput.GroupHeaderFont = New System.Drawing.Font("Meiryo UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.dgvOutput.Location = New System.Drawing.Point(0, 25)
        Me.dgvOutput.Name = "dgvOutput"
        Me.dgvOutput.NameColumnWidth = 148
        Me.dgvOutput.Size = New System.Drawing.Size(670, 355)
        Me.dgvOutput.TabIndex = 6
        Me.dgvOutput.ValueColumnWidth = 249
        Me.dgvOutput.VariableAssignVisible = True
        Me.dgvOutput.VariableColumnWidth = 130
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter2.Location = New System.Drawing.Point(0, 380)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(670, 4)
        Me.Splitter2.TabIndex = 1
        Me.Splitter2.TabStop = False
        '
        'pnlOutputBottom
        '
        Me.pnlOutputBottom.Controls.Add(Me.txtOutputDescription)
        Me.pnlOutputBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlOutputBottom.Location = New System.Drawing.Point(0, 384)
        Me.pnlOutputBottom.Name = "pnlOutputBottom"
        Me.pnlOutputBottom.Size = New System.Drawing.Size(670, 42)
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
        Me.txtOutputDescription.Size = New System.Drawing.Size(670, 42)
        Me.txtOutputDescription.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRefresh, Me.btnFilterDuplicates})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(670, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnRefresh
        '
        Me.btnRefresh.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = Global.ProcItemDialog.My.Resources.Resources.Refresh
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
        Me.btnFilterDuplicates.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "FilterDuplicate_OFF.png")
        Me.ImageList1.Images.SetKeyName(1, "FilterDuplicate_ON.png")
        '
        'OutputParamPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.dgvOutput)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.pnlOutputBottom)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "OutputParamPage"
        Me.Size = New System.Drawing.Size(670, 459)
        Me.pnlOutputBottom.ResumeLayout(False)
        Me.pnlOutputBottom.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlOutputBottom As System.Windows.Forms.Panel
    Friend WithEvents dgvOutput As ProcItemDialog.ParamDataGridView
    Friend WithEvents ToolStrip1 As ToolStripEx
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents txtOutputDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnFilterDuplicates As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

End Class
