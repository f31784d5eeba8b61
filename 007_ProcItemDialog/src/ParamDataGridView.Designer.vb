<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParamDataGridView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParamDataGridView))
        Me.cmenuMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuPasteSequential = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgvMain = New ProcItemDialog.SafeDataGridView()
        Me.colCollapse0 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colCollapse1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colCollapse2 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colParamName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVariable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVariableSet = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colValueSet = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmenuMain.SuspendLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmenuMain
        '
        Me.cmenuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCut, Me.menuCopy, Me.menuPaste, Me.menuPasteSequential, Me.ToolStripMenuItem1, Me.menuDelete})
        Me.cmenuMain.Name = "cmenuMain"
        Me.cmenuMain.Size = New System.Drawing.Size(161, 120)
        '
        'menuCut
        '
        Me.menuCut.Image = Global.ProcItemDialog.My.Resources.Resources.CutHS
        Me.menuCut.Name = "menuCut"
        Me.menuCut.Size = New System.Drawing.Size(160, 22)
        Me.menuCut.Text = "Cut"
        '
        'menuCopy
        '
        Me.menuCopy.Image = Global.ProcItemDialog.My.Resources.Resources.CopyHS
        Me.menuCopy.Name = "menuCopy"
        Me.menuCopy.Size = New System.Drawing.Size(160, 22)
        Me.menuCopy.Text = "Copy"
        '
        'menuPaste
        '
        Me.menuPaste.Image = Global.ProcItemDialog.My.Resources.Resources.PasteHS
        Me.menuPaste.Name = "menuPaste"
        Me.menuPaste.Size = New System.Drawing.Size(160, 22)
        Me.menuPaste.Text = "Paste"
        '
        'menuPasteSequential
        '
        Me.menuPasteSequential.Image = Global.ProcItemDialog.My.Resources.Resources.PasteHS
        Me.menuPasteSequential.Name = "menuPasteSequential"
        Me.menuPasteSequential.Size = New System.Drawing.Size(160, 22)
        Me.menuPasteSequential.Text = "Sequential Paste"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(157, 6)
        '
        'menuDelete
        '
        Me.menuDelete.Image = Global.ProcItemDialog.My.Resources.Resources.Cancel
        Me.menuDelete.Name = "menuDelete"
        Me.menuDelete.Size = New System.Drawing.Size(160, 22)
        Me.menuDelete.Text = "Delete"
        '
        'dgvMain
        '
        Me.dgvMain.AllowUserToAddRows = False
        Me.dgvMain.AllowUserToDeleteRows = False
        Me.dgvMain.AllowUserToResizeRows = False
        Me.dgvMain.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvMain.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCollapse0, Me.colCollapse1, Me.colCollapse2, Me.colParamName, Me.colVariable, Me.colVariableSet, Me.colValue, Me.colValueSet})
        Me.dgvMain.ContextMenuStrip = Me.cmenuMain
        Me.dgvMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMain.Location = New System.Drawing.Point(0, 0)
        Me.dgvMain.Name = "dgvMain"
        Me.dgvMain.ReadOnly = True
        Me.dgvMain.RowHeadersVisible = False
        Me.dgvMain.RowTemplate.Height = 21
        Me.dgvMain.Size = New System.Drawing.Size(892, 572)
        Me.dgvMain.TabIndex = 2
        Me.dgvMain.VirtualMode = True
        '
        'colCollapse0
        '
        Me.colCollapse0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colCollapse0.DefaultCellStyle = DataGridViewCellStyle1
        Me.colCollapse0.FillWeight = 24.0!
        Me.colCollapse0.HeaderText = ""
        Me.colCollapse0.Name = "colCollapse0"
        Me.colCollapse0.ReadOnly = True
        Me.colCollapse0.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colCollapse0.Width = 28
        '
        'colCollapse1
        '
        Me.colCollapse1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colCollapse1.DefaultCellStyle = DataGridViewCellStyle2
        Me.colCollapse1.FillWeight = 24.0!
        Me.colCollapse1.HeaderText = ""
        Me.colCollapse1.Name = "colCollapse1"
        Me.colCollapse1.ReadOnly = True
        Me.colCollapse1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colCollapse1.Width = 28
        '
        'colCollapse2
        '
        Me.colCollapse2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colCollapse2.DefaultCellStyle = DataGridViewCellStyle3
        Me.colCollapse2.FillWeight = 24.0!
        Me.colCollapse2.HeaderText = ""
        Me.colCollapse2.Name = "colCollapse2"
        Me.colCollapse2.ReadOnly = True
        Me.colCollapse2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colCollapse2.Width = 28
        '
        'colParamName
        '
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colParamName.DefaultCellStyle = DataGridViewCellStyle4
        Me.colParamName.FillWeight = 328.0!
        Me.colParamName.HeaderText = "param"
        Me.colParamName.Name = "colParamName"
        Me.colParamName.ReadOnly = True
        '
        'colVariable
        '
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colVariable.DefaultCellStyle = DataGridViewCellStyle5
        Me.colVariable.FillWeight = 210.0!
        Me.colVariable.HeaderText = "Variable"
        Me.colVariable.Name = "colVariable"
        Me.colVariable.ReadOnly = True
        '
        'colVariableSet
        '
        Me.colVariableSet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colVariableSet.DefaultCellStyle = DataGridViewCellStyle6
        Me.colVariableSet.FillWeight = 24.0!
        Me.colVariableSet.HeaderText = ""
        Me.colVariableSet.Name = "colVariableSet"
        Me.colVariableSet.ReadOnly = True
        Me.colVariableSet.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colVariableSet.Width = 28
        '
        'colValue
        '
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colValue.DefaultCellStyle = DataGridViewCellStyle7
        Me.colValue.FillWeight = 210.0!
        Me.colValue.HeaderText = "value"
        Me.colValue.Name = "colValue"
        Me.colValue.ReadOnly = True
        '
        'colValueSet
        '
        Me.colValueSet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colValueSet.DefaultCellStyle = DataGridViewCellStyle8
        Me.colValueSet.FillWeight = 24.0!
        Me.colValueSet.HeaderText = ""
        Me.colValueSet.Name = "colValueSet"
        Me.colValueSet.ReadOnly = True
        Me.colValueSet.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colValueSet.Width = 28
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Expand_16x.png")
        Me.ImageList1.Images.SetKeyName(1, "Collapse_16x.png")
        '
        'ParamDataGridView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.dgvMain)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ParamDataGridView"
        Me.Size = New System.Drawing.Size(892, 572)
        Me.cmenuMain.ResumeLayout(False)
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvMain As ProcItemDialog.SafeDataGridView
    Friend WithEvents cmenuMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuPasteSequential As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents colCollapse0 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colCollapse1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colCollapse2 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colParamName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVariable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVariableSet As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colValueSet As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

End Class
