<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalculationDataGridView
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvMain = New SafeDataGridView
        Me.colDataName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAssignSet = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colEqualSymbol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colExpression = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colExpressionSet = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colResult = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCommentView = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colComment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCommentSet = New System.Windows.Forms.DataGridViewButtonColumn()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvMain
        '
        Me.dgvMain.AllowUserToAddRows = False
        Me.dgvMain.AllowUserToDeleteRows = False
        Me.dgvMain.AllowUserToOrderColumns = True
        Me.dgvMain.AllowUserToResizeRows = False
        Me.dgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDataName, Me.colAssignSet, Me.colEqualSymbol, Me.colExpression, Me.colExpressionSet, Me.colResult, Me.colCommentView, Me.colComment, Me.colCommentSet})
        Me.dgvMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMain.Location = New System.Drawing.Point(0, 0)
        Me.dgvMain.Name = "dgvMain"
        Me.dgvMain.RowHeadersVisible = False
        Me.dgvMain.RowTemplate.Height = 21
        Me.dgvMain.Size = New System.Drawing.Size(777, 483)
        Me.dgvMain.TabIndex = 0
        Me.dgvMain.VirtualMode = True
        '
        'colDataName
        '
        Me.colDataName.HeaderText = "data"
        Me.colDataName.Name = "colDataName"
        Me.colDataName.ReadOnly = True
        Me.colDataName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colAssignSet
        '
        Me.colAssignSet.FillWeight = 24.0!
        Me.colAssignSet.HeaderText = ""
        Me.colAssignSet.Name = "colAssignSet"
        Me.colAssignSet.Width = 24
        '
        'colEqualSymbol
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.colEqualSymbol.DefaultCellStyle = DataGridViewCellStyle2
        Me.colEqualSymbol.FillWeight = 24.0!
        Me.colEqualSymbol.HeaderText = ""
        Me.colEqualSymbol.Name = "colEqualSymbol"
        Me.colEqualSymbol.ReadOnly = True
        Me.colEqualSymbol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colEqualSymbol.Width = 24
        '
        'colExpression
        '
        Me.colExpression.FillWeight = 300.0!
        Me.colExpression.HeaderText = "expression"
        Me.colExpression.Name = "colExpression"
        Me.colExpression.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colExpression.Width = 300
        '
        'colExpressionSet
        '
        Me.colExpressionSet.FillWeight = 24.0!
        Me.colExpressionSet.HeaderText = ""
        Me.colExpressionSet.Name = "colExpressionSet"
        Me.colExpressionSet.ReadOnly = True
        Me.colExpressionSet.Width = 24
        '
        'colResult
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.colResult.DefaultCellStyle = DataGridViewCellStyle3
        Me.colResult.FillWeight = 80.0!
        Me.colResult.HeaderText = "result"
        Me.colResult.Name = "colResult"
        Me.colResult.ReadOnly = True
        Me.colResult.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colResult.Width = 80
        '
        'colCommentView
        '
        Me.colCommentView.FillWeight = 24.0!
        Me.colCommentView.HeaderText = ""
        Me.colCommentView.Name = "colCommentView"
        Me.colCommentView.Width = 24
        '
        'colComment
        '
        Me.colComment.FillWeight = 200.0!
        Me.colComment.HeaderText = "Comment"
        Me.colComment.Name = "colComment"
        Me.colComment.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colComment.Width = 200
        '
        'colCommentSet
        '
        Me.colCommentSet.FillWeight = 24.0!
        Me.colCommentSet.HeaderText = ""
        Me.colCommentSet.Name = "colCommentSet"
        Me.colCommentSet.ReadOnly = True
        Me.colCommentSet.Width = 24
        '
        'CalculationDataGridView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.dgvMain)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "CalculationDataGridView"
        Me.Size = New System.Drawing.Size(777, 483)
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvMain As SafeDataGridView
    Friend WithEvents colDataName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAssignSet As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colEqualSymbol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colExpression As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colExpressionSet As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colResult As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCommentView As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colComment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCommentSet As System.Windows.Forms.DataGridViewButtonColumn

End Class
