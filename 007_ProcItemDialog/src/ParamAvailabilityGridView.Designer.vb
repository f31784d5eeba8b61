<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParamAvailabilityGridView
    Inherits System.Windows.Forms.UserControl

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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParamAvailabilityGridView))
        Me.dgvMain = New ProcItemDialog.SafeDataGridView()
        Me.colCollapse = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colParamName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLockSet = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvMain
        '
        Me.dgvMain.AllowUserToAddRows = False
        Me.dgvMain.AllowUserToDeleteRows = False
        Me.dgvMain.AllowUserToResizeRows = False
        Me.dgvMain.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvMain.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCollapse, Me.colParamName, Me.colLockSet})
        Me.dgvMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMain.Location = New System.Drawing.Point(0, 0)
        Me.dgvMain.Name = "dgvMain"
        Me.dgvMain.ReadOnly = True
        Me.dgvMain.RowHeadersVisible = False
        Me.dgvMain.RowTemplate.Height = 21
        Me.dgvMain.Size = New System.Drawing.Size(283, 371)
        Me.dgvMain.TabIndex = 3
        Me.dgvMain.VirtualMode = True
        '
        'colCollapse
        '
        Me.colCollapse.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colCollapse.DefaultCellStyle = DataGridViewCellStyle1
        Me.colCollapse.FillWeight = 24.0!
        Me.colCollapse.HeaderText = ""
        Me.colCollapse.Name = "colCollapse"
        Me.colCollapse.ReadOnly = True
        Me.colCollapse.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colCollapse.Width = 28
        '
        'colParamName
        '
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colParamName.DefaultCellStyle = DataGridViewCellStyle2
        Me.colParamName.FillWeight = 328.0!
        Me.colParamName.HeaderText = "param"
        Me.colParamName.Name = "colParamName"
        Me.colParamName.ReadOnly = True
        '
        'colLockSet
        '
        Me.colLockSet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colLockSet.DefaultCellStyle = DataGridViewCellStyle3
        Me.colLockSet.FillWeight = 24.0!
        Me.colLockSet.HeaderText = ""
        Me.colLockSet.Name = "colLockSet"
        Me.colLockSet.ReadOnly = True
        Me.colLockSet.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colLockSet.Width = 28
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Expand_16x.png")
        Me.ImageList1.Images.SetKeyName(1, "Collapse_16x.png")
        Me.ImageList1.Images.SetKeyName(2, "Lock_16x_2.png")
        Me.ImageList1.Images.SetKeyName(3, "Unlock_16x_2.png")
        Me.ImageList1.Images.SetKeyName(4, "ToggleLock.png")
        '
        'ParamAvailabilityGridView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.dgvMain)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "ParamAvailabilityGridView"
        Me.Size = New System.Drawing.Size(283, 371)
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvMain As SafeDataGridView
    Friend WithEvents colCollapse As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colParamName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLockSet As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
