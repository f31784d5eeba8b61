<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ColorExtractWindow
    Inherits ToolWindow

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
        Me.clrMain = New FZ_CustomControl.ColorExtractControl()
        Me.grpSelectedDetail = New System.Windows.Forms.GroupBox()
        Me.cmbBackColor = New System.Windows.Forms.ComboBox()
        Me.chkOrNot = New System.Windows.Forms.CheckBox()
        Me.lblBackColor = New System.Windows.Forms.Label()
        Me.dgvExtractMulti = New System.Windows.Forms.DataGridView()
        Me.colEnable = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPreview = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClear = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.chkColorInvert = New System.Windows.Forms.CheckBox()
        Me.grpSelectedDetail.SuspendLayout()
        CType(Me.dgvExtractMulti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'clrMain
        '
        Me.clrMain.AutoSetting = True
        Me.clrMain.BackColor = System.Drawing.SystemColors.Control
        Me.clrMain.DataIdent = ""
        Me.clrMain.DataIdent_HLow = ""
        Me.clrMain.DataIdent_HUpp = ""
        Me.clrMain.DataIdent_SLow = ""
        Me.clrMain.DataIdent_SUpp = ""
        Me.clrMain.DataIdent_VLow = ""
        Me.clrMain.DataIdent_VUpp = ""
        Me.clrMain.DataType = FZ_CustomControl.DATATYPE.INTHREE
        Me.clrMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.clrMain.GetColorMode = FZ_CustomControl.ColorMode.HSV
        Me.clrMain.H_Low = 0
        Me.clrMain.H_Upp = 359
        Me.clrMain.ImageWindow = Nothing
        Me.clrMain.Location = New System.Drawing.Point(8, 0)
        Me.clrMain.Name = "clrMain"
        Me.clrMain.RefreshWindow = Nothing
        Me.clrMain.S_Low = 0
        Me.clrMain.S_Upp = 255
        Me.clrMain.Size = New System.Drawing.Size(300, 280)
        Me.clrMain.StopChangeEvent = True
        Me.clrMain.TabIndex = 3
        Me.clrMain.Text = "ColorExtractControl1"
        Me.clrMain.TextIdent = ""
        Me.clrMain.TransparentBackground = True
        Me.clrMain.UnitNo = -1
        Me.clrMain.V_Low = 0
        Me.clrMain.V_Upp = 255
        '
        'grpSelectedDetail
        '
        Me.grpSelectedDetail.Controls.Add(Me.cmbBackColor)
        Me.grpSelectedDetail.Controls.Add(Me.chkOrNot)
        Me.grpSelectedDetail.Controls.Add(Me.lblBackColor)
        Me.grpSelectedDetail.Controls.Add(Me.clrMain)
        Me.grpSelectedDetail.Location = New System.Drawing.Point(8, 144)
        Me.grpSelectedDetail.Name = "grpSelectedDetail"
        Me.grpSelectedDetail.Size = New System.Drawing.Size(320, 352)
        Me.grpSelectedDetail.TabIndex = 5
        Me.grpSelectedDetail.TabStop = False
        Me.grpSelectedDetail.Text = "GroupBox1"
        '
        'cmbBackColor
        '
        Me.cmbBackColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBackColor.FormattingEnabled = True
        Me.cmbBackColor.Items.AddRange(New Object() {"Black", "White", "Red", "Green", "Blue"})
        Me.cmbBackColor.Location = New System.Drawing.Point(160, 296)
        Me.cmbBackColor.Name = "cmbBackColor"
        Me.cmbBackColor.Size = New System.Drawing.Size(137, 20)
        Me.cmbBackColor.TabIndex = 4
        '
        'chkOrNot
        '
        Me.chkOrNot.AutoSize = True
        Me.chkOrNot.Location = New System.Drawing.Point(8, 280)
        Me.chkOrNot.Name = "chkOrNot"
        Me.chkOrNot.Size = New System.Drawing.Size(78, 16)
        Me.chkOrNot.TabIndex = 6
        Me.chkOrNot.Text = "CheckBox1"
        Me.chkOrNot.UseVisualStyleBackColor = True
        '
        'lblBackColor
        '
        Me.lblBackColor.AutoSize = True
        Me.lblBackColor.Location = New System.Drawing.Point(8, 304)
        Me.lblBackColor.Name = "lblBackColor"
        Me.lblBackColor.Size = New System.Drawing.Size(71, 12)
        Me.lblBackColor.TabIndex = 6
        Me.lblBackColor.Text = "BackColor :"
        '
        'dgvExtractMulti
        '
        Me.dgvExtractMulti.AllowUserToAddRows = False
        Me.dgvExtractMulti.AllowUserToDeleteRows = False
        Me.dgvExtractMulti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvExtractMulti.ColumnHeadersVisible = False
        Me.dgvExtractMulti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colEnable, Me.colName, Me.colPreview, Me.colClear})
        Me.dgvExtractMulti.Location = New System.Drawing.Point(8, 32)
        Me.dgvExtractMulti.MultiSelect = False
        Me.dgvExtractMulti.Name = "dgvExtractMulti"
        Me.dgvExtractMulti.RowHeadersVisible = False
        Me.dgvExtractMulti.RowTemplate.Height = 21
        Me.dgvExtractMulti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvExtractMulti.Size = New System.Drawing.Size(320, 104)
        Me.dgvExtractMulti.TabIndex = 0
        '
        'colEnable
        '
        Me.colEnable.FillWeight = 30.0!
        Me.colEnable.HeaderText = ""
        Me.colEnable.Name = "colEnable"
        Me.colEnable.Width = 30
        '
        'colName
        '
        Me.colName.FillWeight = 155.0!
        Me.colName.HeaderText = "name"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        Me.colName.Width = 155
        '
        'colPreview
        '
        Me.colPreview.FillWeight = 30.0!
        Me.colPreview.HeaderText = ""
        Me.colPreview.Name = "colPreview"
        Me.colPreview.ReadOnly = True
        Me.colPreview.Width = 30
        '
        'colClear
        '
        Me.colClear.FillWeight = 80.0!
        Me.colClear.HeaderText = ""
        Me.colClear.Name = "colClear"
        Me.colClear.Width = 80
        '
        'chkColorInvert
        '
        Me.chkColorInvert.AutoSize = True
        Me.chkColorInvert.Location = New System.Drawing.Point(8, 8)
        Me.chkColorInvert.Name = "chkColorInvert"
        Me.chkColorInvert.Size = New System.Drawing.Size(78, 16)
        Me.chkColorInvert.TabIndex = 6
        Me.chkColorInvert.Text = "CheckBox1"
        Me.chkColorInvert.UseVisualStyleBackColor = True
        '
        'ColorExtractWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.grpSelectedDetail)
        Me.Controls.Add(Me.chkColorInvert)
        Me.Controls.Add(Me.dgvExtractMulti)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "ColorExtractWindow"
        Me.Size = New System.Drawing.Size(338, 506)
        Me.grpSelectedDetail.ResumeLayout(False)
        Me.grpSelectedDetail.PerformLayout()
        CType(Me.dgvExtractMulti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents clrMain As FZ_CustomControl.ColorExtractControl
    Friend WithEvents grpSelectedDetail As System.Windows.Forms.GroupBox
    Friend WithEvents cmbBackColor As System.Windows.Forms.ComboBox
    Friend WithEvents chkOrNot As System.Windows.Forms.CheckBox
    Friend WithEvents lblBackColor As System.Windows.Forms.Label
    Friend WithEvents dgvExtractMulti As System.Windows.Forms.DataGridView
    Friend WithEvents colEnable As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPreview As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClear As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents chkColorInvert As System.Windows.Forms.CheckBox

End Class
