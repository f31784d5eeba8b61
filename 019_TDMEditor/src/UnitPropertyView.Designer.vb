<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UnitPropertyView
    Inherits AppFrameLib.PanDAView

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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UnitPropertyView))
        cmenuInputParam = New System.Windows.Forms.ContextMenuStrip(Me.components)
        cmenuInParamCut = New System.Windows.Forms.ToolStripMenuItem()
        cmenuInParamCopy = New System.Windows.Forms.ToolStripMenuItem()
        cmenuInParamPaste = New System.Windows.Forms.ToolStripMenuItem()
        cmenuInParamSequentialPaste = New System.Windows.Forms.ToolStripMenuItem()
        ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        cmenuInParamDelete = New System.Windows.Forms.ToolStripMenuItem()
        cmenuOutputParam = New System.Windows.Forms.ContextMenuStrip(Me.components)
        cmenuOutParamCut = New System.Windows.Forms.ToolStripMenuItem()
        cmenuOutParamCopy = New System.Windows.Forms.ToolStripMenuItem()
        cmenuOutParamPaste = New System.Windows.Forms.ToolStripMenuItem()
        cmenuOutParamSequentialPaste = New System.Windows.Forms.ToolStripMenuItem()
        ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        cmenuOutParamDelete = New System.Windows.Forms.ToolStripMenuItem()
        pnlButtonArea = New System.Windows.Forms.Panel()
        chkShowReadOnly = New System.Windows.Forms.CheckBox()
        chkShowVariable = New System.Windows.Forms.CheckBox()
        btnOk = New System.Windows.Forms.Button()
        btnCancel = New System.Windows.Forms.Button()
        TabControl1 = New System.Windows.Forms.TabControl()
        tabInputParam = New System.Windows.Forms.TabPage()
        lblInputNoData = New System.Windows.Forms.Label()
        tabOutputParam = New System.Windows.Forms.TabPage()
        lblOutputNoData = New System.Windows.Forms.Label()
        ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        dgvInput = New SafeDataGridView()
        colInputExpand = New System.Windows.Forms.DataGridViewButtonColumn()
        colInputExpandSub = New System.Windows.Forms.DataGridViewButtonColumn()
        colInputName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        colInputLabel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        colInputVariable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        colInputVariableSet = New System.Windows.Forms.DataGridViewButtonColumn()
        colInputValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        colInputValueSet = New System.Windows.Forms.DataGridViewButtonColumn()
        colInputDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        dgvOutput = New SafeDataGridView()
        colOutputExpand = New System.Windows.Forms.DataGridViewButtonColumn()
        colOutputExpandSub = New System.Windows.Forms.DataGridViewButtonColumn()
        colOutputName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        colOutputLabel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        colOutputVariable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        colOutputVariableSet = New System.Windows.Forms.DataGridViewButtonColumn()
        colOutputValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        colOutputDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ToolStrip1 = New ToolStripEx()
        btnUpdateAssignVar = New System.Windows.Forms.ToolStripButton()
        DataGridViewButtonColumn1 = New System.Windows.Forms.DataGridViewButtonColumn()
        DataGridViewButtonColumn2 = New System.Windows.Forms.DataGridViewButtonColumn()
        DataGridViewButtonColumn3 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.cmenuInputParam.SuspendLayout()
        Me.cmenuOutputParam.SuspendLayout()
        Me.pnlButtonArea.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabInputParam.SuspendLayout()
        Me.tabOutputParam.SuspendLayout()
        CType(Me.dgvInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmenuInputParam
        '
        Me.cmenuInputParam.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmenuInParamCut, Me.cmenuInParamCopy, Me.cmenuInParamPaste, Me.cmenuInParamSequentialPaste, Me.ToolStripMenuItem10, Me.cmenuInParamDelete})
        Me.cmenuInputParam.Name = "cmenuParam"
        Me.cmenuInputParam.Size = New System.Drawing.Size(180, 120)
        '
        'cmenuInParamCut
        '
        Me.cmenuInParamCut.Image = My.Resources.Resources.CutHS
        Me.cmenuInParamCut.Name = "cmenuInParamCut"
        Me.cmenuInParamCut.Size = New System.Drawing.Size(179, 22)
        Me.cmenuInParamCut.Text = "Cut"
        '
        'cmenuInParamCopy
        '
        Me.cmenuInParamCopy.Image = My.Resources.Resources.CopyHS
        Me.cmenuInParamCopy.Name = "cmenuInParamCopy"
        Me.cmenuInParamCopy.Size = New System.Drawing.Size(179, 22)
        Me.cmenuInParamCopy.Text = "Copy"
        '
        'cmenuInParamPaste
        '
        Me.cmenuInParamPaste.Image = My.Resources.Resources.PasteHS
        Me.cmenuInParamPaste.Name = "cmenuInParamPaste"
        Me.cmenuInParamPaste.Size = New System.Drawing.Size(179, 22)
        Me.cmenuInParamPaste.Text = "Paste"
        '
        'cmenuInParamSequentialPaste
        '
        Me.cmenuInParamSequentialPaste.Image = My.Resources.Resources.PasteHS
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
        Me.cmenuInParamDelete.Image = My.Resources.Resources.delete
        Me.cmenuInParamDelete.Name = "cmenuInParamDelete"
        Me.cmenuInParamDelete.Size = New System.Drawing.Size(179, 22)
        Me.cmenuInParamDelete.Text = "Delete"
        '
        'cmenuOutputParam
        '
        Me.cmenuOutputParam.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmenuOutParamCut, Me.cmenuOutParamCopy, Me.cmenuOutParamPaste, Me.cmenuOutParamSequentialPaste, Me.ToolStripMenuItem9, Me.cmenuOutParamDelete})
        Me.cmenuOutputParam.Name = "cmenuParam"
        Me.cmenuOutputParam.Size = New System.Drawing.Size(180, 120)
        '
        'cmenuOutParamCut
        '
        Me.cmenuOutParamCut.Image = My.Resources.Resources.CutHS
        Me.cmenuOutParamCut.Name = "cmenuOutParamCut"
        Me.cmenuOutParamCut.Size = New System.Drawing.Size(179, 22)
        Me.cmenuOutParamCut.Text = "Cut"
        '
        'cmenuOutParamCopy
        '
        Me.cmenuOutParamCopy.Image = My.Resources.Resources.CopyHS
        Me.cmenuOutParamCopy.Name = "cmenuOutParamCopy"
        Me.cmenuOutParamCopy.Size = New System.Drawing.Size(179, 22)
        Me.cmenuOutParamCopy.Text = "Copy"
        '
        'cmenuOutParamPaste
        '
        Me.cmenuOutParamPaste.Image = My.Resources.Resources.PasteHS
        Me.cmenuOutParamPaste.Name = "cmenuOutParamPaste"
        Me.cmenuOutParamPaste.Size = New System.Drawing.Size(179, 22)
        Me.cmenuOutParamPaste.Text = "Paste"
        '
        'cmenuOutParamSequentialPaste
        '
        Me.cmenuOutParamSequentialPaste.Image = My.Resources.Resources.PasteHS
        Me.cmenuOutParamSequentialPaste.Name = "cmenuOutParamSequentialPaste"
        Me.cmenuOutParamSequentialPaste.Size = New System.Drawing.Size(179, 22)
        Me.cmenuOutParamSequentialPaste.Text = "Sequential No Paste"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(176, 6)
        '
        'cmenuOutParamDelete
        '
        Me.cmenuOutParamDelete.Image = My.Resources.Resources.delete
        Me.cmenuOutParamDelete.Name = "cmenuOutParamDelete"
        Me.cmenuOutParamDelete.Size = New System.Drawing.Size(179, 22)
        Me.cmenuOutParamDelete.Text = "Delete"
        '
        'pnlButtonArea
        '
        Me.pnlButtonArea.Controls.Add(Me.chkShowReadOnly)
        Me.pnlButtonArea.Controls.Add(Me.chkShowVariable)
        Me.pnlButtonArea.Controls.Add(Me.btnOk)
        Me.pnlButtonArea.Controls.Add(Me.btnCancel)
        Me.pnlButtonArea.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtonArea.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.pnlButtonArea.Location = New System.Drawing.Point(0, 492)
        Me.pnlButtonArea.Name = "pnlButtonArea"
        Me.pnlButtonArea.Size = New System.Drawing.Size(594, 59)
        Me.pnlButtonArea.TabIndex = 5
        '
        'chkShowReadOnly
        '
        Me.chkShowReadOnly.AutoSize = True
        Me.chkShowReadOnly.Location = New System.Drawing.Point(8, 32)
        Me.chkShowReadOnly.Name = "chkShowReadOnly"
        Me.chkShowReadOnly.Size = New System.Drawing.Size(90, 19)
        Me.chkShowReadOnly.TabIndex = 2
        Me.chkShowReadOnly.Text = "CheckBox1"
        Me.chkShowReadOnly.UseVisualStyleBackColor = True
        Me.chkShowReadOnly.Visible = False
        '
        'chkShowVariable
        '
        Me.chkShowVariable.AutoSize = True
        Me.chkShowVariable.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.chkShowVariable.Location = New System.Drawing.Point(8, 8)
        Me.chkShowVariable.Name = "chkShowVariable"
        Me.chkShowVariable.Size = New System.Drawing.Size(90, 19)
        Me.chkShowVariable.TabIndex = 1
        Me.chkShowVariable.Text = "CheckBox1"
        Me.chkShowVariable.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOk.Location = New System.Drawing.Point(416, 8)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(80, 40)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.btnCancel.Location = New System.Drawing.Point(504, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabInputParam)
        Me.TabControl1.Controls.Add(Me.tabOutputParam)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.TabControl1.Location = New System.Drawing.Point(0, 25)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(594, 467)
        Me.TabControl1.TabIndex = 6
        '
        'tabInputParam
        '
        Me.tabInputParam.Controls.Add(Me.lblInputNoData)
        Me.tabInputParam.Controls.Add(Me.dgvInput)
        Me.tabInputParam.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.tabInputParam.Location = New System.Drawing.Point(4, 24)
        Me.tabInputParam.Name = "tabInputParam"
        Me.tabInputParam.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInputParam.Size = New System.Drawing.Size(586, 439)
        Me.tabInputParam.TabIndex = 0
        Me.tabInputParam.Text = "InputParam"
        Me.tabInputParam.UseVisualStyleBackColor = True
        '
        'lblInputNoData
        '
        Me.lblInputNoData.AutoSize = True
        Me.lblInputNoData.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.lblInputNoData.ForeColor = System.Drawing.Color.Red
        Me.lblInputNoData.Location = New System.Drawing.Point(8, 32)
        Me.lblInputNoData.Name = "lblInputNoData"
        Me.lblInputNoData.Size = New System.Drawing.Size(70, 15)
        Me.lblInputNoData.TabIndex = 1
        Me.lblInputNoData.Text = "パラメータなし"
        Me.lblInputNoData.Visible = False
        '
        'tabOutputParam
        '
        Me.tabOutputParam.Controls.Add(Me.lblOutputNoData)
        Me.tabOutputParam.Controls.Add(Me.dgvOutput)
        Me.tabOutputParam.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.tabOutputParam.Location = New System.Drawing.Point(4, 24)
        Me.tabOutputParam.Name = "tabOutputParam"
        Me.tabOutputParam.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOutputParam.Size = New System.Drawing.Size(586, 439)
        Me.tabOutputParam.TabIndex = 1
        Me.tabOutputParam.Text = "OutputParam"
        Me.tabOutputParam.UseVisualStyleBackColor = True
        '
        'lblOutputNoData
        '
        Me.lblOutputNoData.AutoSize = True
        Me.lblOutputNoData.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.lblOutputNoData.ForeColor = System.Drawing.Color.Red
        Me.lblOutputNoData.Location = New System.Drawing.Point(8, 32)
        Me.lblOutputNoData.Name = "lblOutputNoData"
        Me.lblOutputNoData.Size = New System.Drawing.Size(70, 15)
        Me.lblOutputNoData.TabIndex = 3
        Me.lblOutputNoData.Text = "パラメータなし"
        Me.lblOutputNoData.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Expand_16x.png")
        Me.ImageList1.Images.SetKeyName(1, "Collapse_16x.png")
        '
        'dgvInput
        '
        Me.dgvInput.AllowUserToAddRows = False
        Me.dgvInput.AllowUserToDeleteRows = False
        Me.dgvInput.AllowUserToResizeRows = False
        Me.dgvInput.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvInput.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvInput.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvInput.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvInput.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colInputExpand, Me.colInputExpandSub, Me.colInputName, Me.colInputLabel, Me.colInputVariable, Me.colInputVariableSet, Me.colInputValue, Me.colInputValueSet, Me.colInputDescription})
        Me.dgvInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvInput.GridColor = System.Drawing.SystemColors.ControlLight
        Me.dgvInput.Location = New System.Drawing.Point(3, 3)
        Me.dgvInput.Name = "dgvInput"
        Me.dgvInput.ReadOnly = True
        Me.dgvInput.RowHeadersVisible = False
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.dgvInput.RowsDefaultCellStyle = DataGridViewCellStyle40
        Me.dgvInput.RowTemplate.Height = 21
        Me.dgvInput.Size = New System.Drawing.Size(580, 433)
        Me.dgvInput.TabIndex = 0
        Me.dgvInput.VirtualMode = True
        '
        'colInputExpand
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.colInputExpand.DefaultCellStyle = DataGridViewCellStyle1
        Me.colInputExpand.HeaderText = ""
        Me.colInputExpand.Name = "colInputExpand"
        Me.colInputExpand.ReadOnly = True
        Me.colInputExpand.Width = 20
        '
        'colInputExpandSub
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Meiryo UI", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.colInputExpandSub.DefaultCellStyle = DataGridViewCellStyle2
        Me.colInputExpandSub.HeaderText = ""
        Me.colInputExpandSub.Name = "colInputExpandSub"
        Me.colInputExpandSub.ReadOnly = True
        Me.colInputExpandSub.Width = 20
        '
        'colInputName
        '
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.colInputName.DefaultCellStyle = DataGridViewCellStyle7
        Me.colInputName.FillWeight = 129.0!
        Me.colInputName.HeaderText = "parameter"
        Me.colInputName.Name = "colInputName"
        Me.colInputName.ReadOnly = True
        Me.colInputName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInputName.Width = 129
        '
        'colInputLabel
        '
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.colInputLabel.DefaultCellStyle = DataGridViewCellStyle8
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
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colInputVariable.DefaultCellStyle = DataGridViewCellStyle28
        Me.colInputVariable.FillWeight = 105.0!
        Me.colInputVariable.HeaderText = "Variable"
        Me.colInputVariable.Name = "colInputVariable"
        Me.colInputVariable.ReadOnly = True
        Me.colInputVariable.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInputVariable.Width = 105
        '
        'colInputVariableSet
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.colInputVariableSet.DefaultCellStyle = DataGridViewCellStyle19
        Me.colInputVariableSet.FillWeight = 24.0!
        Me.colInputVariableSet.HeaderText = ""
        Me.colInputVariableSet.Name = "colInputVariableSet"
        Me.colInputVariableSet.ReadOnly = True
        Me.colInputVariableSet.Text = ""
        Me.colInputVariableSet.Width = 24
        '
        'colInputValue
        '
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.Black
        Me.colInputValue.DefaultCellStyle = DataGridViewCellStyle29
        Me.colInputValue.FillWeight = 80.0!
        Me.colInputValue.HeaderText = "Value"
        Me.colInputValue.Name = "colInputValue"
        Me.colInputValue.ReadOnly = True
        Me.colInputValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInputValue.Width = 80
        '
        'colInputValueSet
        '
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.Color.Black
        Me.colInputValueSet.DefaultCellStyle = DataGridViewCellStyle30
        Me.colInputValueSet.FillWeight = 24.0!
        Me.colInputValueSet.HeaderText = ""
        Me.colInputValueSet.Name = "colInputValueSet"
        Me.colInputValueSet.ReadOnly = True
        Me.colInputValueSet.Text = ""
        Me.colInputValueSet.Width = 24
        '
        'colInputDescription
        '
        Me.colInputDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.Color.Black
        Me.colInputDescription.DefaultCellStyle = DataGridViewCellStyle31
        Me.colInputDescription.FillWeight = 600.0!
        Me.colInputDescription.HeaderText = "Description"
        Me.colInputDescription.Name = "colInputDescription"
        Me.colInputDescription.ReadOnly = True
        Me.colInputDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgvOutput
        '
        Me.dgvOutput.AllowUserToAddRows = False
        Me.dgvOutput.AllowUserToDeleteRows = False
        Me.dgvOutput.AllowUserToResizeRows = False
        Me.dgvOutput.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvOutput.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvOutput.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvOutput.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOutput.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colOutputExpand, Me.colOutputExpandSub, Me.colOutputName, Me.colOutputLabel, Me.colOutputVariable, Me.colOutputVariableSet, Me.colOutputValue, Me.colOutputDescription})
        Me.dgvOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvOutput.Location = New System.Drawing.Point(3, 3)
        Me.dgvOutput.Name = "dgvOutput"
        Me.dgvOutput.ReadOnly = True
        Me.dgvOutput.RowHeadersVisible = False
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.dgvOutput.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvOutput.RowTemplate.Height = 21
        Me.dgvOutput.Size = New System.Drawing.Size(580, 433)
        Me.dgvOutput.TabIndex = 0
        Me.dgvOutput.VirtualMode = True
        '
        'colOutputExpand
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        Me.colOutputExpand.DefaultCellStyle = DataGridViewCellStyle18
        Me.colOutputExpand.HeaderText = ""
        Me.colOutputExpand.Name = "colOutputExpand"
        Me.colOutputExpand.ReadOnly = True
        Me.colOutputExpand.Width = 20
        '
        'colOutputExpandSub
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.colOutputExpandSub.DefaultCellStyle = DataGridViewCellStyle5
        Me.colOutputExpandSub.HeaderText = ""
        Me.colOutputExpandSub.Name = "colOutputExpandSub"
        Me.colOutputExpandSub.ReadOnly = True
        Me.colOutputExpandSub.Width = 20
        '
        'colOutputName
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.colOutputName.DefaultCellStyle = DataGridViewCellStyle6
        Me.colOutputName.FillWeight = 129.0!
        Me.colOutputName.HeaderText = "parameter"
        Me.colOutputName.Name = "colOutputName"
        Me.colOutputName.ReadOnly = True
        Me.colOutputName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colOutputName.Width = 129
        '
        'colOutputLabel
        '
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.colOutputLabel.DefaultCellStyle = DataGridViewCellStyle9
        Me.colOutputLabel.FillWeight = 24.0!
        Me.colOutputLabel.HeaderText = ""
        Me.colOutputLabel.Name = "colOutputLabel"
        Me.colOutputLabel.ReadOnly = True
        Me.colOutputLabel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colOutputLabel.Visible = False
        Me.colOutputLabel.Width = 24
        '
        'colOutputVariable
        '
        Me.colOutputVariable.ContextMenuStrip = Me.cmenuOutputParam
        Me.colOutputVariable.FillWeight = 105.0!
        Me.colOutputVariable.HeaderText = "Variable"
        Me.colOutputVariable.Name = "colOutputVariable"
        Me.colOutputVariable.ReadOnly = True
        Me.colOutputVariable.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colOutputVariable.Width = 105
        '
        'colOutputVariableSet
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.colOutputVariableSet.DefaultCellStyle = DataGridViewCellStyle10
        Me.colOutputVariableSet.FillWeight = 24.0!
        Me.colOutputVariableSet.HeaderText = ""
        Me.colOutputVariableSet.Name = "colOutputVariableSet"
        Me.colOutputVariableSet.ReadOnly = True
        Me.colOutputVariableSet.Text = ""
        Me.colOutputVariableSet.Width = 24
        '
        'colOutputValue
        '
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        Me.colOutputValue.DefaultCellStyle = DataGridViewCellStyle11
        Me.colOutputValue.FillWeight = 104.0!
        Me.colOutputValue.HeaderText = "Value"
        Me.colOutputValue.Name = "colOutputValue"
        Me.colOutputValue.ReadOnly = True
        Me.colOutputValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colOutputValue.Width = 104
        '
        'colOutputDescription
        '
        Me.colOutputDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.Black
        Me.colOutputDescription.DefaultCellStyle = DataGridViewCellStyle26
        Me.colOutputDescription.FillWeight = 600.0!
        Me.colOutputDescription.HeaderText = "Description"
        Me.colOutputDescription.Name = "colOutputDescription"
        Me.colOutputDescription.ReadOnly = True
        Me.colOutputDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnUpdateAssignVar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(594, 25)
        Me.ToolStrip1.TabIndex = 7
        '
        'btnUpdateAssignVar
        '
        Me.btnUpdateAssignVar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUpdateAssignVar.Image = My.Resources.Resources.Refresh
        Me.btnUpdateAssignVar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUpdateAssignVar.Name = "btnUpdateAssignVar"
        Me.btnUpdateAssignVar.Size = New System.Drawing.Size(23, 22)
        '
        'DataGridViewButtonColumn1
        '
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridViewButtonColumn1.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewButtonColumn1.FillWeight = 24.0!
        Me.DataGridViewButtonColumn1.HeaderText = ""
        Me.DataGridViewButtonColumn1.Name = "DataGridViewButtonColumn1"
        Me.DataGridViewButtonColumn1.ReadOnly = True
        Me.DataGridViewButtonColumn1.Text = ""
        Me.DataGridViewButtonColumn1.Width = 24
        '
        'DataGridViewButtonColumn2
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewButtonColumn2.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewButtonColumn2.FillWeight = 24.0!
        Me.DataGridViewButtonColumn2.HeaderText = ""
        Me.DataGridViewButtonColumn2.Name = "DataGridViewButtonColumn2"
        Me.DataGridViewButtonColumn2.ReadOnly = True
        Me.DataGridViewButtonColumn2.Text = ""
        Me.DataGridViewButtonColumn2.Width = 24
        '
        'DataGridViewButtonColumn3
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridViewButtonColumn3.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewButtonColumn3.FillWeight = 24.0!
        Me.DataGridViewButtonColumn3.HeaderText = ""
        Me.DataGridViewButtonColumn3.Name = "DataGridViewButtonColumn3"
        Me.DataGridViewButtonColumn3.ReadOnly = True
        Me.DataGridViewButtonColumn3.Text = ""
        Me.DataGridViewButtonColumn3.Width = 24
        '
        'UnitPropertyView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(594, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.pnlButtonArea)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(256, 256)
        Me.Name = "UnitPropertyView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "UnitPropertyView"
        Me.cmenuInputParam.ResumeLayout(False)
        Me.cmenuOutputParam.ResumeLayout(False)
        Me.pnlButtonArea.ResumeLayout(False)
        Me.pnlButtonArea.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabInputParam.ResumeLayout(False)
        Me.tabInputParam.PerformLayout()
        Me.tabOutputParam.ResumeLayout(False)
        Me.tabOutputParam.PerformLayout()
        CType(Me.dgvInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvOutput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvInput As SafeDataGridView
    Friend WithEvents dgvOutput As SafeDataGridView
    Friend WithEvents cmenuOutputParam As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmenuOutParamCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuOutParamCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuOutParamPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuOutParamSequentialPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmenuOutParamDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuInputParam As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmenuInParamCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuInParamCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuInParamPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuInParamSequentialPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmenuInParamDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewButtonColumn1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DataGridViewButtonColumn2 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DataGridViewButtonColumn3 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents pnlButtonArea As System.Windows.Forms.Panel
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabInputParam As System.Windows.Forms.TabPage
    Friend WithEvents tabOutputParam As System.Windows.Forms.TabPage
    Friend WithEvents chkShowVariable As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStrip1 As ToolStripEx
    Friend WithEvents btnUpdateAssignVar As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkShowReadOnly As System.Windows.Forms.CheckBox
    Friend WithEvents lblInputNoData As System.Windows.Forms.Label
    Friend WithEvents lblOutputNoData As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents colInputExpand As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colInputExpandSub As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colInputName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInputLabel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInputVariable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInputVariableSet As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colInputValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInputValueSet As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colInputDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOutputExpand As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colOutputExpandSub As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colOutputName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOutputLabel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOutputVariable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOutputVariableSet As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colOutputValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOutputDescription As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
