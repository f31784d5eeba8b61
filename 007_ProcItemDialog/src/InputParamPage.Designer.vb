<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputParamPage
    Inherits ProcItemSettingPage

    'Form は Dispose をオーバーライドして、コンポーネントの一覧をクリーンアップします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InputParamPage))
        Me.pnlInputBottom = New System.Windows.Forms.Panel
        Me.txtInputDescriptiom = New System.Windows.Forms.TextBox
        Me.dgvInput = New ProcItemDialog.ParamDataGridView
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.ToolStrip1 = New ProcItemDialog.ToolStripEx
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.btnFilterDuplicates = New System.Windows.Forms.ToolStripButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlInputBottom.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlInputBottom
        '
        Me.pnlInputBottom.Controls.Add(Me.txtInputDescriptiom)
        Me.pnlInputBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlInputBottom.Location = New System.Drawing.Point(0, 384)
        Me.pnlInputBottom.Name = "pnlInputBottom"
        Me.pnlInputBottom.Size = New System.Drawing.Size(670, 42)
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
        Me.txtInputDescriptiom.Size = New System.Drawing.Size(670, 42)
        Me.txtInputDescriptiom.TabIndex = 1
        '
        'dgvInput
        '
        Me.dgvInput.CollapseVisible = True
        Me.dgvInput.DataTable = Nothing
        Me.dgvInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvInput.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dgvInput.GroupHeaderFont = New System.Drawing.Font("Meiryo UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.dgvInput.Location = New System.Drawing.Point(0, 25)
        Me.dgvInput.Name = "dgvInput"
        Me.dgvInput.NameColumnWidth = 148
        Me.dgvInput.Size = New System.Drawing.Size(670, 355)
        Me.dgvInput.TabIndex = 3
        Me.dgvInput.ValueColumnWidth = 249
        Me.dgvInput.VariableAssignVisible = True
        Me.dgvInput.VariableColumnWidth = 130
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 380)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(670, 4)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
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
        'InputParamPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.dgvInput)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.pnlInputBottom)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "InputParamPage"
        Me.Size = New System.Drawing.Size(670, 459)
        Me.pnlInputBottom.ResumeLayout(False)
        Me.pnlInputBottom.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlInputBottom As System.Windows.Forms.Panel
    Friend WithEvents dgvInput As ParamDataGridView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents ToolStrip1 As ToolStripEx
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtInputDescriptiom As System.Windows.Forms.TextBox
    Friend WithEvents btnFilterDuplicates As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

End Class
