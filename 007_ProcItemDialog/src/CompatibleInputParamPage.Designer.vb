<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompatibleInputParamPage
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CompatibleInputParamPage))
        Me.lblInputNoData = New System.Windows.Forms.Label
        Me.dgvInput = New SafeDataGridView
        Me.colInputExpand = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colInputExpandSub = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colInputName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colInputLabel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colInputVariable = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmenuInputParam = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmenuInParamCut = New System.Windows.Forms.ToolStripMenuItem
        Me.cmenuInParamCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.cmenuInParamPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.cmenuInParamSequentialPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator
        Me.cmenuInParamDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.colInputVariableSet = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colInputValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colInputValueSet = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colEditable = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colInputDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlDataGrid = New System.Windows.Forms.Panel
        CType(Me.dgvInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmenuInputParam.SuspendLayout()
        Me.pnlDataGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInputNoData
        '
        Me.lblInputNoData.AutoSize = True
        Me.lblInputNoData.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.lblInputNoData.ForeColor = System.Drawing.Color.Red
        Me.lblInputNoData.Location = New System.Drawing.Point(16, 32)
        Me.lblInputNoData.Name = "lblInputNoData"
        Me.lblInputNoData.Size = New System.Drawing.Size(70, 15)
        Me.lblInputNoData.TabIndex = 1
        Me.lblInputNoData.Text = "パラメータなし"
        Me.lblInputNoData.Visible = False
        '
        'dgvInput
        '
        Me.dgvInput.AllowUserToAddRows = False
        Me.dgvInput.AllowUserToDeleteRows = False
        Me.dgvInput.AllowUserToResizeRows = False
        Me.dgvInput.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvInput.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvInput.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgvInput.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvInput.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colInputExpand, Me.colInputExpandSub, Me.colInputName, Me.colInputLabel, Me.colInputVariable, Me.colInputVariableSet, Me.colInputValue, Me.colInputValueSet, Me.colEditable, Me.colInputDescription})
        Me.dgvInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvInput.GridColor = System.Drawing.SystemColors.ControlLight
        Me.dgvInput.Location = New System.Drawing.Point(0, 0)
        Me.dgvInput.Name = "dgvInput"
        Me.dgvInput.ReadOnly = True
        Me.dgvInput.RowHeadersVisible = False
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.dgvInput.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvInput.RowTemplate.Height = 21
        Me.dgvInput.Size = New System.Drawing.Size(611, 309)
        Me.dgvInput.TabIndex = 0
        Me.dgvInput.VirtualMode = True
        '
        'colInputExpand
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.colInputExpand.DefaultCellStyle = DataGridViewCellStyle21
        Me.colInputExpand.HeaderText = ""
        Me.colInputExpand.Name = "colInputExpand"
        Me.colInputExpand.ReadOnly = True
        Me.colInputExpand.Width = 20
        '
        'colInputExpandSub
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Meiryo UI", 8.25!)
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.Black
        Me.colInputExpandSub.DefaultCellStyle = DataGridViewCellStyle22
        Me.colInputExpandSub.HeaderText = ""
        Me.colInputExpandSub.Name = "colInputExpandSub"
        Me.colInputExpandSub.ReadOnly = True
        Me.colInputExpandSub.Width = 20
        '
        'colInputName
        '
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.colInputName.DefaultCellStyle = DataGridViewCellStyle23
        Me.colInputName.FillWeight = 129.0!
        Me.colInputName.HeaderText = "parameter"
        Me.colInputName.Name = "colInputName"
        Me.colInputName.ReadOnly = True
        Me.colInputName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInputName.Width = 129
        '
        'colInputLabel
        '
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        Me.colInputLabel.DefaultCellStyle = DataGridViewCellStyle11
        Me.colInputLabel.FillWeight = 24.0!
        Me.colInputLabel.HeaderText = ""
        Me.colInputLabel.Name = "colInputLabel"
        Me.colInputLabel.ReadOnly = True
        Me.colInputLabel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInputLabel.Visible = False
        Me.colInputLabel.Width = 24
        '
        'colInputVariable
        '
        Me.colInputVariable.ContextMenuStrip = Me.cmenuInputParam
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colInputVariable.DefaultCellStyle = DataGridViewCellStyle12
        Me.colInputVariable.FillWeight = 105.0!
        Me.colInputVariable.HeaderText = "Variable"
        Me.colInputVariable.Name = "colInputVariable"
        Me.colInputVariable.ReadOnly = True
        Me.colInputVariable.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInputVariable.Width = 105
        '
        'cmenuInputParam
        '
        Me.cmenuInputParam.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmenuInParamCut, Me.cmenuInParamCopy, Me.cmenuInParamPaste, Me.cmenuInParamSequentialPaste, Me.ToolStripMenuItem10, Me.cmenuInParamDelete})
        Me.cmenuInputParam.Name = "cmenuParam"
        Me.cmenuInputParam.Size = New System.Drawing.Size(180, 120)
        '
        'cmenuInParamCut
        '
        Me.cmenuInParamCut.Name = "cmenuInParamCut"
        Me.cmenuInParamCut.Size = New System.Drawing.Size(179, 22)
        Me.cmenuInParamCut.Text = "Cut"
        '
        'cmenuInParamCopy
        '
        Me.cmenuInParamCopy.Name = "cmenuInParamCopy"
        Me.cmenuInParamCopy.Size = New System.Drawing.Size(179, 22)
        Me.cmenuInParamCopy.Text = "Copy"
        '
        'cmenuInParamPaste
        '
        Me.cmenuInParamPaste.Name = "cmenuInParamPaste"
        Me.cmenuInParamPaste.Size = New System.Drawing.Size(179, 22)
        Me.cmenuInParamPaste.Text = "Paste"
        '
        'cmenuInParamSequentialPaste
        '
        Me.cmenuInParamSequentialPaste.Name = "cmenuInParamSequentialPaste"
        Me.cmenuInParamSequentialPaste.Size = New System.Drawing.Size(179, 22)
        Me.cmenuInParamSequentialPaste.Text = "Sequential No Paste"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(176, 6)
        '
        'cmenuInParamDelete
        '
        Me.cmenuInParamDelete.Name = "cmenuInParamDelete"
        Me.cmenuInParamDelete.Size = New System.Drawing.Size(179, 22)
        Me.cmenuInParamDelete.Text = "Delete"
        '
        'colInputVariableSet
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.colInputVariableSet.DefaultCellStyle = DataGridViewCellStyle9
        Me.colInputVariableSet.FillWeight = 24.0!
        Me.colInputVariableSet.HeaderText = ""
        Me.colInputVariableSet.Name = "colInputVariableSet"
        Me.colInputVariableSet.ReadOnly = True
        Me.colInputVariableSet.Text = ""
        Me.colInputVariableSet.Width = 24
        '
        'colInputValue
        '
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        Me.colInputValue.DefaultCellStyle = DataGridViewCellStyle19
        Me.colInputValue.FillWeight = 80.0!
        Me.colInputValue.HeaderText = "Value"
        Me.colInputValue.Name = "colInputValue"
        Me.colInputValue.ReadOnly = True
        Me.colInputValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInputValue.Width = 80
        '
        'colInputValueSet
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.colInputValueSet.DefaultCellStyle = DataGridViewCellStyle1
        Me.colInputValueSet.FillWeight = 24.0!
        Me.colInputValueSet.HeaderText = ""
        Me.colInputValueSet.Name = "colInputValueSet"
        Me.colInputValueSet.ReadOnly = True
        Me.colInputValueSet.Text = ""
        Me.colInputValueSet.Width = 24
        '
        'colEditable
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.colEditable.DefaultCellStyle = DataGridViewCellStyle2
        Me.colEditable.FillWeight = 24.0!
        Me.colEditable.HeaderText = ""
        Me.colEditable.Name = "colEditable"
        Me.colEditable.ReadOnly = True
        Me.colEditable.Width = 24
        '
        'colInputDescription
        '
        Me.colInputDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.colInputDescription.DefaultCellStyle = DataGridViewCellStyle3
        Me.colInputDescription.FillWeight = 600.0!
        Me.colInputDescription.HeaderText = "Description"
        Me.colInputDescription.Name = "colInputDescription"
        Me.colInputDescription.ReadOnly = True
        Me.colInputDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Expand_16x.png")
        Me.ImageList1.Images.SetKeyName(1, "Collapse_16x.png")
        Me.ImageList1.Images.SetKeyName(2, "ToggleLock.png")
        Me.ImageList1.Images.SetKeyName(3, "Lock_16x.png")
        Me.ImageList1.Images.SetKeyName(4, "Unlock_16x.png")
        '
        'pnlDataGrid
        '
        Me.pnlDataGrid.Controls.Add(Me.lblInputNoData)
        Me.pnlDataGrid.Controls.Add(Me.dgvInput)
        Me.pnlDataGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDataGrid.Location = New System.Drawing.Point(0, 0)
        Me.pnlDataGrid.Name = "pnlDataGrid"
        Me.pnlDataGrid.Size = New System.Drawing.Size(611, 309)
        Me.pnlDataGrid.TabIndex = 3
        '
        'CompatibleInputParamPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.pnlDataGrid)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.Name = "CompatibleInputParamPage"
        Me.Size = New System.Drawing.Size(611, 309)
        CType(Me.dgvInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmenuInputParam.ResumeLayout(False)
        Me.pnlDataGrid.ResumeLayout(False)
        Me.pnlDataGrid.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblInputNoData As System.Windows.Forms.Label
    Friend WithEvents dgvInput As SafeDataGridView
    Friend WithEvents cmenuInputParam As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmenuInParamCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuInParamCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuInParamPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuInParamSequentialPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmenuInParamDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents colInputExpand As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colInputExpandSub As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colInputName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInputLabel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInputVariable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInputVariableSet As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colInputValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInputValueSet As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colEditable As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colInputDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlDataGrid As System.Windows.Forms.Panel

End Class
