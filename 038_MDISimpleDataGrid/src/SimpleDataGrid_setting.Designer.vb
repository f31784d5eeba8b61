<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SimpleDataGrid_setting
    Inherits FZ_PanDA.FZ_PanDA_MDIBase_Setting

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
        Me.grpGridColor = New FZ_CustomControl.GroupPanel
        Me.colorGridLine = New FZ_CustomControl.ColorSetControl
        Me.grpGeneral = New FZ_CustomControl.GroupPanel
        Me.chkAutoRowSize = New System.Windows.Forms.CheckBox
        Me.lblAutoCellSize = New System.Windows.Forms.Label
        Me.lblColumnCount = New System.Windows.Forms.Label
        Me.lblRowCount = New System.Windows.Forms.Label
        Me.valRowCount = New FZ_CustomControl.ValueSetControl
        Me.valColumnCount = New FZ_CustomControl.ValueSetControl
        Me.grpState = New FZ_CustomControl.GroupPanel
        Me.VarZOrder = New VariableManager.Control.VariableSet
        Me.lblZOrder = New FZ_CustomControl.LabelEx
        Me.grpFontSet = New FZ_CustomControl.GroupPanel
        Me.lblFontStyle = New FZ_CustomControl.LabelEx
        Me.cbFontStyleStrikeout = New FZ_CustomControl.CheckBoxEx
        Me.cbFontStyleUnderLine = New FZ_CustomControl.CheckBoxEx
        Me.cbFontStyleItalic = New FZ_CustomControl.CheckBoxEx
        Me.cbFontStyleBold = New FZ_CustomControl.CheckBoxEx
        Me.sldFontSize = New FZ_CustomControl.SliderSet
        Me.dgvMain = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmenuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.cmenuPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.cmenuPasteFormat = New System.Windows.Forms.ToolStripMenuItem
        Me.cmenuPasteWidth = New System.Windows.Forms.ToolStripMenuItem
        Me.cmenuPasteHeight = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.cmenuClear = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlGrid = New System.Windows.Forms.Panel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnCopy = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnPaste = New System.Windows.Forms.ToolStripButton
        Me.btnPasteFormat = New System.Windows.Forms.ToolStripButton
        Me.btnPasteWidth = New System.Windows.Forms.ToolStripButton
        Me.btnPasteHeight = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClear = New System.Windows.Forms.ToolStripButton
        Me.grpCellSetting = New FZ_CustomControl.GroupPanel
        Me.grpFormatSet = New FZ_CustomControl.GroupPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.dgvSampleCell = New System.Windows.Forms.DataGridView
        Me.colSampleDisp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.skbCellFormat = New FZ_CustomControl.SoftKeyboard
        Me.cboxCellAlign = New System.Windows.Forms.ComboBox
        Me.lblCellFormat = New System.Windows.Forms.Label
        Me.lblCellAlign = New System.Windows.Forms.Label
        Me.lblCellDataType = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.valCellDataVariable = New VariableManager.Control.VariableSet
        Me.skdCellDataText = New FZ_CustomControl.SoftKeyboard
        Me.grpCellBackColor = New FZ_CustomControl.GroupPanel
        Me.colorCellBackGround = New FZ_CustomControl.ColorSetControl
        Me.valCellBackColorVariable = New VariableManager.Control.VariableSet
        Me.lblBackColorVar = New System.Windows.Forms.Label
        Me.lblCellData = New System.Windows.Forms.Label
        Me.grpCellForeColor = New FZ_CustomControl.GroupPanel
        Me.colorCellForeColor = New FZ_CustomControl.ColorSetControl
        Me.valCellForeColorVariable = New VariableManager.Control.VariableSet
        Me.lblForeColorVar = New System.Windows.Forms.Label
        Me.cboxCellDataType = New System.Windows.Forms.ComboBox
        Me.grpGridColor.SuspendLayout()
        Me.grpGeneral.SuspendLayout()
        Me.grpState.SuspendLayout()
        Me.grpFontSet.SuspendLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlGrid.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.grpCellSetting.SuspendLayout()
        Me.grpFormatSet.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvSampleCell, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCellBackColor.SuspendLayout()
        Me.grpCellForeColor.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(881, 678)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(48, 24, 48, 24)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(801, 678)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(48, 24, 48, 24)
        '
        'grpGridColor
        '
        Me.grpGridColor.BackColor = System.Drawing.SystemColors.Control
        Me.grpGridColor.Controls.Add(Me.colorGridLine)
        Me.grpGridColor.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpGridColor.FrameWidth = 2
        Me.grpGridColor.Location = New System.Drawing.Point(8, 120)
        Me.grpGridColor.Name = "grpGridColor"
        Me.grpGridColor.Size = New System.Drawing.Size(296, 208)
        Me.grpGridColor.TabIndex = 14
        Me.grpGridColor.TextIdent = ""
        Me.grpGridColor.TitleColor = System.Drawing.Color.Black
        Me.grpGridColor.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.grpGridColor.TitleText = "枠線"
        Me.grpGridColor.TransparentBackground = False
        '
        'colorGridLine
        '
        Me.colorGridLine.B = 0
        Me.colorGridLine.BackColor = System.Drawing.SystemColors.Control
        Me.colorGridLine.ColorRangeSupport = False
        Me.colorGridLine.CompactMode = True
        Me.colorGridLine.DataIdent = ""
        Me.colorGridLine.DataIdent_B = ""
        Me.colorGridLine.DataIdent_G = ""
        Me.colorGridLine.DataIdent_GB = ""
        Me.colorGridLine.DataIdent_GG = ""
        Me.colorGridLine.DataIdent_GR = ""
        Me.colorGridLine.DataIdent_R = ""
        Me.colorGridLine.DataType = FZ_CustomControl.DATATYPE.Numerical
        Me.colorGridLine.G = 0
        Me.colorGridLine.GB = 0
        Me.colorGridLine.GG = 0
        Me.colorGridLine.GR = 0
        Me.colorGridLine.ImageWindow = Nothing
        Me.colorGridLine.Location = New System.Drawing.Point(32, 24)
        Me.colorGridLine.Name = "colorGridLine"
        Me.colorGridLine.R = 0
        Me.colorGridLine.RefreshWindow = Nothing
        Me.colorGridLine.Size = New System.Drawing.Size(225, 175)
        Me.colorGridLine.StopChangeEvent = True
        Me.colorGridLine.TabIndex = 0
        Me.colorGridLine.Text = "ColorSetControl1"
        Me.colorGridLine.TextIdent = ""
        Me.colorGridLine.TransparentBackground = True
        Me.colorGridLine.UnitNo = -1
        '
        'grpGeneral
        '
        Me.grpGeneral.BackColor = System.Drawing.SystemColors.Control
        Me.grpGeneral.Controls.Add(Me.chkAutoRowSize)
        Me.grpGeneral.Controls.Add(Me.grpGridColor)
        Me.grpGeneral.Controls.Add(Me.lblAutoCellSize)
        Me.grpGeneral.Controls.Add(Me.lblColumnCount)
        Me.grpGeneral.Controls.Add(Me.lblRowCount)
        Me.grpGeneral.Controls.Add(Me.valRowCount)
        Me.grpGeneral.Controls.Add(Me.valColumnCount)
        Me.grpGeneral.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpGeneral.FrameWidth = 2
        Me.grpGeneral.Location = New System.Drawing.Point(8, 228)
        Me.grpGeneral.Name = "grpGeneral"
        Me.grpGeneral.Size = New System.Drawing.Size(312, 340)
        Me.grpGeneral.TabIndex = 14
        Me.grpGeneral.TextIdent = ""
        Me.grpGeneral.TitleColor = System.Drawing.Color.Black
        Me.grpGeneral.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.grpGeneral.TitleText = "全体設定"
        Me.grpGeneral.TransparentBackground = False
        '
        'chkAutoRowSize
        '
        Me.chkAutoRowSize.AutoSize = True
        Me.chkAutoRowSize.Location = New System.Drawing.Point(144, 93)
        Me.chkAutoRowSize.Name = "chkAutoRowSize"
        Me.chkAutoRowSize.Size = New System.Drawing.Size(15, 14)
        Me.chkAutoRowSize.TabIndex = 2
        Me.chkAutoRowSize.UseMnemonic = False
        Me.chkAutoRowSize.UseVisualStyleBackColor = True
        '
        'lblAutoCellSize
        '
        Me.lblAutoCellSize.AutoSize = True
        Me.lblAutoCellSize.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblAutoCellSize.Location = New System.Drawing.Point(8, 94)
        Me.lblAutoCellSize.Name = "lblAutoCellSize"
        Me.lblAutoCellSize.Size = New System.Drawing.Size(77, 12)
        Me.lblAutoCellSize.TabIndex = 1
        Me.lblAutoCellSize.Text = "列幅自動調整"
        Me.lblAutoCellSize.UseMnemonic = False
        '
        'lblColumnCount
        '
        Me.lblColumnCount.AutoSize = True
        Me.lblColumnCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblColumnCount.Location = New System.Drawing.Point(8, 30)
        Me.lblColumnCount.Name = "lblColumnCount"
        Me.lblColumnCount.Size = New System.Drawing.Size(29, 12)
        Me.lblColumnCount.TabIndex = 1
        Me.lblColumnCount.Text = "列数"
        Me.lblColumnCount.UseMnemonic = False
        '
        'lblRowCount
        '
        Me.lblRowCount.AutoSize = True
        Me.lblRowCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblRowCount.Location = New System.Drawing.Point(8, 62)
        Me.lblRowCount.Name = "lblRowCount"
        Me.lblRowCount.Size = New System.Drawing.Size(29, 12)
        Me.lblRowCount.TabIndex = 1
        Me.lblRowCount.Text = "行数"
        Me.lblRowCount.UseMnemonic = False
        '
        'valRowCount
        '
        Me.valRowCount.AdjustMode = FZ_CustomControl.ARRAYSTYLE.Horizontal
        Me.valRowCount.BackColor = System.Drawing.SystemColors.Control
        Me.valRowCount.DataIdent = ""
        Me.valRowCount.DataType = FZ_CustomControl.DATATYPE.Numerical
        Me.valRowCount.DecimalDigits = 0
        Me.valRowCount.Interval = 100
        Me.valRowCount.Location = New System.Drawing.Point(144, 56)
        Me.valRowCount.MaxValue = 128
        Me.valRowCount.MinValue = 1
        Me.valRowCount.Name = "valRowCount"
        Me.valRowCount.PushChange = 1
        Me.valRowCount.PushMargin = 500
        Me.valRowCount.RefreshWindow = Nothing
        Me.valRowCount.Size = New System.Drawing.Size(160, 25)
        Me.valRowCount.StopChangeEvent = True
        Me.valRowCount.TabIndex = 0
        Me.valRowCount.Text = "ValueSetControl1"
        Me.valRowCount.TextIdent = ""
        Me.valRowCount.TransparentBackground = True
        Me.valRowCount.UnitNo = -1
        Me.valRowCount.Value = 4
        '
        'valColumnCount
        '
        Me.valColumnCount.AdjustMode = FZ_CustomControl.ARRAYSTYLE.Horizontal
        Me.valColumnCount.BackColor = System.Drawing.SystemColors.Control
        Me.valColumnCount.DataIdent = ""
        Me.valColumnCount.DataType = FZ_CustomControl.DATATYPE.Numerical
        Me.valColumnCount.DecimalDigits = 0
        Me.valColumnCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.valColumnCount.Interval = 100
        Me.valColumnCount.Location = New System.Drawing.Point(144, 24)
        Me.valColumnCount.MaxValue = 32
        Me.valColumnCount.MinValue = 1
        Me.valColumnCount.Name = "valColumnCount"
        Me.valColumnCount.PushChange = 1
        Me.valColumnCount.PushMargin = 500
        Me.valColumnCount.RefreshWindow = Nothing
        Me.valColumnCount.Size = New System.Drawing.Size(160, 25)
        Me.valColumnCount.StopChangeEvent = True
        Me.valColumnCount.TabIndex = 0
        Me.valColumnCount.Text = "ValueSetControl1"
        Me.valColumnCount.TextIdent = ""
        Me.valColumnCount.TransparentBackground = True
        Me.valColumnCount.UnitNo = -1
        Me.valColumnCount.Value = 4
        '
        'grpState
        '
        Me.grpState.BackColor = System.Drawing.SystemColors.Control
        Me.grpState.Controls.Add(Me.VarZOrder)
        Me.grpState.Controls.Add(Me.lblZOrder)
        Me.grpState.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpState.FrameWidth = 2
        Me.grpState.Location = New System.Drawing.Point(8, 576)
        Me.grpState.Name = "grpState"
        Me.grpState.Size = New System.Drawing.Size(312, 56)
        Me.grpState.TabIndex = 40
        Me.grpState.TextIdent = ""
        Me.grpState.TitleColor = System.Drawing.Color.Black
        Me.grpState.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpState.TitleText = "状態設定"
        Me.grpState.TransparentBackground = False
        '
        'VarZOrder
        '
        Me.VarZOrder.Location = New System.Drawing.Point(144, 24)
        Me.VarZOrder.Name = "VarZOrder"
        Me.VarZOrder.ScopeFilter = "*"
        Me.VarZOrder.Size = New System.Drawing.Size(158, 20)
        Me.VarZOrder.TabIndex = 23
        Me.VarZOrder.Variable = ""
        '
        'lblZOrder
        '
        Me.lblZOrder.BackColor = System.Drawing.SystemColors.Control
        Me.lblZOrder.DataIdent = ""
        Me.lblZOrder.DataType = FZ_CustomControl.DATATYPE.Numerical
        Me.lblZOrder.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblZOrder.Location = New System.Drawing.Point(11, 24)
        Me.lblZOrder.Name = "lblZOrder"
        Me.lblZOrder.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblZOrder.RefreshWindow = Nothing
        Me.lblZOrder.Size = New System.Drawing.Size(133, 20)
        Me.lblZOrder.StopChangeEvent = True
        Me.lblZOrder.TabIndex = 1
        Me.lblZOrder.Text = "前面/背面"
        Me.lblZOrder.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblZOrder.TextIdent = ""
        Me.lblZOrder.TransparentBackground = True
        Me.lblZOrder.UnitNo = -1
        '
        'grpFontSet
        '
        Me.grpFontSet.BackColor = System.Drawing.SystemColors.Control
        Me.grpFontSet.Controls.Add(Me.lblFontStyle)
        Me.grpFontSet.Controls.Add(Me.cbFontStyleStrikeout)
        Me.grpFontSet.Controls.Add(Me.cbFontStyleUnderLine)
        Me.grpFontSet.Controls.Add(Me.cbFontStyleItalic)
        Me.grpFontSet.Controls.Add(Me.cbFontStyleBold)
        Me.grpFontSet.Controls.Add(Me.sldFontSize)
        Me.grpFontSet.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpFontSet.FrameWidth = 2
        Me.grpFontSet.Location = New System.Drawing.Point(8, 96)
        Me.grpFontSet.Name = "grpFontSet"
        Me.grpFontSet.Size = New System.Drawing.Size(304, 104)
        Me.grpFontSet.TabIndex = 23
        Me.grpFontSet.TextIdent = ""
        Me.grpFontSet.TitleColor = System.Drawing.Color.Black
        Me.grpFontSet.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.grpFontSet.TitleText = "フォント設定"
        Me.grpFontSet.TransparentBackground = False
        '
        'lblFontStyle
        '
        Me.lblFontStyle.BackColor = System.Drawing.SystemColors.Control
        Me.lblFontStyle.DataIdent = ""
        Me.lblFontStyle.DataType = FZ_CustomControl.DATATYPE.Numerical
        Me.lblFontStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFontStyle.Location = New System.Drawing.Point(12, 56)
        Me.lblFontStyle.Name = "lblFontStyle"
        Me.lblFontStyle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblFontStyle.RefreshWindow = Nothing
        Me.lblFontStyle.Size = New System.Drawing.Size(76, 20)
        Me.lblFontStyle.StopChangeEvent = True
        Me.lblFontStyle.TabIndex = 1
        Me.lblFontStyle.Text = "Style :"
        Me.lblFontStyle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblFontStyle.TextIdent = ""
        Me.lblFontStyle.TransparentBackground = True
        Me.lblFontStyle.UnitNo = -1
        '
        'cbFontStyleStrikeout
        '
        Me.cbFontStyleStrikeout.AutoSize = True
        Me.cbFontStyleStrikeout.DataIdent = ""
        Me.cbFontStyleStrikeout.DataType = FZ_CustomControl.DATATYPE.Numerical
        Me.cbFontStyleStrikeout.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbFontStyleStrikeout.Location = New System.Drawing.Point(200, 80)
        Me.cbFontStyleStrikeout.Name = "cbFontStyleStrikeout"
        Me.cbFontStyleStrikeout.RefreshWindow = Nothing
        Me.cbFontStyleStrikeout.Size = New System.Drawing.Size(78, 16)
        Me.cbFontStyleStrikeout.TabIndex = 23
        Me.cbFontStyleStrikeout.Text = "Strikeout"
        Me.cbFontStyleStrikeout.TextIdent = ""
        Me.cbFontStyleStrikeout.UnitNo = -1
        Me.cbFontStyleStrikeout.UseMnemonic = False
        Me.cbFontStyleStrikeout.UseVisualStyleBackColor = True
        Me.cbFontStyleStrikeout.ValueOff = 0
        Me.cbFontStyleStrikeout.ValueOn = 1
        '
        'cbFontStyleUnderLine
        '
        Me.cbFontStyleUnderLine.AutoSize = True
        Me.cbFontStyleUnderLine.DataIdent = ""
        Me.cbFontStyleUnderLine.DataType = FZ_CustomControl.DATATYPE.Numerical
        Me.cbFontStyleUnderLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbFontStyleUnderLine.Location = New System.Drawing.Point(88, 80)
        Me.cbFontStyleUnderLine.Name = "cbFontStyleUnderLine"
        Me.cbFontStyleUnderLine.RefreshWindow = Nothing
        Me.cbFontStyleUnderLine.Size = New System.Drawing.Size(84, 16)
        Me.cbFontStyleUnderLine.TabIndex = 22
        Me.cbFontStyleUnderLine.Text = "Under Line"
        Me.cbFontStyleUnderLine.TextIdent = ""
        Me.cbFontStyleUnderLine.UnitNo = -1
        Me.cbFontStyleUnderLine.UseMnemonic = False
        Me.cbFontStyleUnderLine.UseVisualStyleBackColor = True
        Me.cbFontStyleUnderLine.ValueOff = 0
        Me.cbFontStyleUnderLine.ValueOn = 1
        '
        'cbFontStyleItalic
        '
        Me.cbFontStyleItalic.AutoSize = True
        Me.cbFontStyleItalic.DataIdent = ""
        Me.cbFontStyleItalic.DataType = FZ_CustomControl.DATATYPE.Numerical
        Me.cbFontStyleItalic.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbFontStyleItalic.Location = New System.Drawing.Point(200, 56)
        Me.cbFontStyleItalic.Name = "cbFontStyleItalic"
        Me.cbFontStyleItalic.RefreshWindow = Nothing
        Me.cbFontStyleItalic.Size = New System.Drawing.Size(60, 16)
        Me.cbFontStyleItalic.TabIndex = 21
        Me.cbFontStyleItalic.Text = "Italic"
        Me.cbFontStyleItalic.TextIdent = ""
        Me.cbFontStyleItalic.UnitNo = -1
        Me.cbFontStyleItalic.UseMnemonic = False
        Me.cbFontStyleItalic.UseVisualStyleBackColor = True
        Me.cbFontStyleItalic.ValueOff = 0
        Me.cbFontStyleItalic.ValueOn = 1
        '
        'cbFontStyleBold
        '
        Me.cbFontStyleBold.AutoSize = True
        Me.cbFontStyleBold.DataIdent = ""
        Me.cbFontStyleBold.DataType = FZ_CustomControl.DATATYPE.Numerical
        Me.cbFontStyleBold.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbFontStyleBold.Location = New System.Drawing.Point(88, 56)
        Me.cbFontStyleBold.Name = "cbFontStyleBold"
        Me.cbFontStyleBold.RefreshWindow = Nothing
        Me.cbFontStyleBold.Size = New System.Drawing.Size(48, 16)
        Me.cbFontStyleBold.TabIndex = 20
        Me.cbFontStyleBold.Text = "Bold"
        Me.cbFontStyleBold.TextIdent = ""
        Me.cbFontStyleBold.UnitNo = -1
        Me.cbFontStyleBold.UseMnemonic = False
        Me.cbFontStyleBold.UseVisualStyleBackColor = True
        Me.cbFontStyleBold.ValueOff = 0
        Me.cbFontStyleBold.ValueOn = 1
        '
        'sldFontSize
        '
        Me.sldFontSize.BackColor = System.Drawing.SystemColors.Control
        Me.sldFontSize.DataIdent = ""
        Me.sldFontSize.DataType = FZ_CustomControl.DATATYPE.Numerical
        Me.sldFontSize.DecimalDigits = 0
        Me.sldFontSize.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.sldFontSize.Interval = 100
        Me.sldFontSize.LargeChange = 10
        Me.sldFontSize.Location = New System.Drawing.Point(12, 18)
        Me.sldFontSize.MaxValue = 100
        Me.sldFontSize.Measurement = 9
        Me.sldFontSize.MinValue = 1
        Me.sldFontSize.Name = "sldFontSize"
        Me.sldFontSize.PushMargin = 500
        Me.sldFontSize.RefreshWindow = Nothing
        Me.sldFontSize.Size = New System.Drawing.Size(284, 45)
        Me.sldFontSize.SliderStyle = FZ_CustomControl.ARRAYSTYLE.Horizontal
        Me.sldFontSize.SmallChange = 1
        Me.sldFontSize.StopChangeEvent = True
        Me.sldFontSize.TabIndex = 19
        Me.sldFontSize.TabStop = False
        Me.sldFontSize.Text = "SliderSet1"
        Me.sldFontSize.TextIdent = ""
        Me.sldFontSize.TickFrequency = 10
        Me.sldFontSize.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldFontSize.Title = "Size :"
        Me.sldFontSize.TrackBarOnly = False
        Me.sldFontSize.TransparentBackground = True
        Me.sldFontSize.UnitNo = -1
        '
        'dgvMain
        '
        Me.dgvMain.AllowUserToAddRows = False
        Me.dgvMain.AllowUserToDeleteRows = False
        Me.dgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvMain.ColumnHeadersVisible = False
        Me.dgvMain.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgvMain.Location = New System.Drawing.Point(0, 0)
        Me.dgvMain.MultiSelect = False
        Me.dgvMain.Name = "dgvMain"
        Me.dgvMain.ReadOnly = True
        Me.dgvMain.RowHeadersVisible = False
        Me.dgvMain.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvMain.RowTemplate.Height = 21
        Me.dgvMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvMain.Size = New System.Drawing.Size(600, 152)
        Me.dgvMain.TabIndex = 15
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmenuCopy, Me.ToolStripMenuItem1, Me.cmenuPaste, Me.cmenuPasteFormat, Me.cmenuPasteWidth, Me.cmenuPasteHeight, Me.ToolStripMenuItem2, Me.cmenuClear})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(182, 148)
        '
        'cmenuCopy
        '
        Me.cmenuCopy.Image = My.Resources.Resources.CopyHS
        Me.cmenuCopy.Name = "cmenuCopy"
        Me.cmenuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.cmenuCopy.Size = New System.Drawing.Size(181, 22)
        Me.cmenuCopy.Text = "Copy"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(178, 6)
        '
        'cmenuPaste
        '
        Me.cmenuPaste.Image = My.Resources.Resources.PasteHS
        Me.cmenuPaste.Name = "cmenuPaste"
        Me.cmenuPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.cmenuPaste.Size = New System.Drawing.Size(181, 22)
        Me.cmenuPaste.Text = "Paste"
        '
        'cmenuPasteFormat
        '
        Me.cmenuPasteFormat.Image = My.Resources.Resources.PasteHS
        Me.cmenuPasteFormat.Name = "cmenuPasteFormat"
        Me.cmenuPasteFormat.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.cmenuPasteFormat.Size = New System.Drawing.Size(181, 22)
        Me.cmenuPasteFormat.Text = "Paste format"
        '
        'cmenuPasteWidth
        '
        Me.cmenuPasteWidth.Image = My.Resources.Resources.CellWidth
        Me.cmenuPasteWidth.Name = "cmenuPasteWidth"
        Me.cmenuPasteWidth.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.cmenuPasteWidth.Size = New System.Drawing.Size(181, 22)
        Me.cmenuPasteWidth.Text = "Paste width"
        '
        'cmenuPasteHeight
        '
        Me.cmenuPasteHeight.Image = My.Resources.Resources.CellHeight
        Me.cmenuPasteHeight.Name = "cmenuPasteHeight"
        Me.cmenuPasteHeight.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.cmenuPasteHeight.Size = New System.Drawing.Size(181, 22)
        Me.cmenuPasteHeight.Text = "Paste height"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(178, 6)
        '
        'cmenuClear
        '
        Me.cmenuClear.Image = My.Resources.Resources.Cancel
        Me.cmenuClear.Name = "cmenuClear"
        Me.cmenuClear.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.cmenuClear.Size = New System.Drawing.Size(181, 22)
        Me.cmenuClear.Text = "Clear"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.pnlGrid)
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(952, 216)
        Me.Panel1.TabIndex = 16
        '
        'pnlGrid
        '
        Me.pnlGrid.AutoScroll = True
        Me.pnlGrid.Controls.Add(Me.dgvMain)
        Me.pnlGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGrid.Location = New System.Drawing.Point(0, 25)
        Me.pnlGrid.Name = "pnlGrid"
        Me.pnlGrid.Size = New System.Drawing.Size(950, 189)
        Me.pnlGrid.TabIndex = 17
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCopy, Me.ToolStripSeparator1, Me.btnPaste, Me.btnPasteFormat, Me.btnPasteWidth, Me.btnPasteHeight, Me.ToolStripSeparator2, Me.btnClear})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(950, 25)
        Me.ToolStrip1.TabIndex = 16
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnCopy
        '
        Me.btnCopy.Image = My.Resources.Resources.CopyHS
        Me.btnCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(54, 22)
        Me.btnCopy.Text = "Copy"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnPaste
        '
        Me.btnPaste.Image = My.Resources.Resources.PasteHS
        Me.btnPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(55, 22)
        Me.btnPaste.Text = "Paste"
        '
        'btnPasteFormat
        '
        Me.btnPasteFormat.Image = My.Resources.Resources.PasteHS
        Me.btnPasteFormat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPasteFormat.Name = "btnPasteFormat"
        Me.btnPasteFormat.Size = New System.Drawing.Size(95, 22)
        Me.btnPasteFormat.Text = "Paste Format"
        '
        'btnPasteWidth
        '
        Me.btnPasteWidth.Image = My.Resources.Resources.CellWidth
        Me.btnPasteWidth.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPasteWidth.Name = "btnPasteWidth"
        Me.btnPasteWidth.Size = New System.Drawing.Size(88, 22)
        Me.btnPasteWidth.Text = "Paste width"
        '
        'btnPasteHeight
        '
        Me.btnPasteHeight.Image = My.Resources.Resources.CellHeight
        Me.btnPasteHeight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPasteHeight.Name = "btnPasteHeight"
        Me.btnPasteHeight.Size = New System.Drawing.Size(92, 22)
        Me.btnPasteHeight.Text = "Paste height"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnClear
        '
        Me.btnClear.Image = My.Resources.Resources.Cancel
        Me.btnClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(53, 22)
        Me.btnClear.Text = "Clear"
        '
        'grpCellSetting
        '
        Me.grpCellSetting.BackColor = System.Drawing.SystemColors.Control
        Me.grpCellSetting.Controls.Add(Me.grpFormatSet)
        Me.grpCellSetting.Controls.Add(Me.grpFontSet)
        Me.grpCellSetting.Controls.Add(Me.lblCellDataType)
        Me.grpCellSetting.Controls.Add(Me.Label7)
        Me.grpCellSetting.Controls.Add(Me.valCellDataVariable)
        Me.grpCellSetting.Controls.Add(Me.skdCellDataText)
        Me.grpCellSetting.Controls.Add(Me.grpCellBackColor)
        Me.grpCellSetting.Controls.Add(Me.lblCellData)
        Me.grpCellSetting.Controls.Add(Me.grpCellForeColor)
        Me.grpCellSetting.Controls.Add(Me.cboxCellDataType)
        Me.grpCellSetting.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCellSetting.FrameWidth = 2
        Me.grpCellSetting.Location = New System.Drawing.Point(328, 228)
        Me.grpCellSetting.Name = "grpCellSetting"
        Me.grpCellSetting.Size = New System.Drawing.Size(632, 444)
        Me.grpCellSetting.TabIndex = 17
        Me.grpCellSetting.TextIdent = ""
        Me.grpCellSetting.TitleColor = System.Drawing.Color.Black
        Me.grpCellSetting.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.grpCellSetting.TitleText = "セル単位設定"
        Me.grpCellSetting.TransparentBackground = False
        '
        'grpFormatSet
        '
        Me.grpFormatSet.BackColor = System.Drawing.SystemColors.Control
        Me.grpFormatSet.Controls.Add(Me.Panel2)
        Me.grpFormatSet.Controls.Add(Me.skbCellFormat)
        Me.grpFormatSet.Controls.Add(Me.cboxCellAlign)
        Me.grpFormatSet.Controls.Add(Me.lblCellFormat)
        Me.grpFormatSet.Controls.Add(Me.lblCellAlign)
        Me.grpFormatSet.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpFormatSet.FrameWidth = 2
        Me.grpFormatSet.Location = New System.Drawing.Point(320, 16)
        Me.grpFormatSet.Name = "grpFormatSet"
        Me.grpFormatSet.Size = New System.Drawing.Size(304, 184)
        Me.grpFormatSet.TabIndex = 25
        Me.grpFormatSet.TextIdent = ""
        Me.grpFormatSet.TitleColor = System.Drawing.Color.Black
        Me.grpFormatSet.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpFormatSet.TitleText = "書式"
        Me.grpFormatSet.TransparentBackground = False
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.AutoScrollMargin = New System.Drawing.Size(4, 4)
        Me.Panel2.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.dgvSampleCell)
        Me.Panel2.Location = New System.Drawing.Point(16, 80)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(272, 94)
        Me.Panel2.TabIndex = 25
        '
        'dgvSampleCell
        '
        Me.dgvSampleCell.AllowUserToAddRows = False
        Me.dgvSampleCell.AllowUserToDeleteRows = False
        Me.dgvSampleCell.AllowUserToResizeColumns = False
        Me.dgvSampleCell.AllowUserToResizeRows = False
        Me.dgvSampleCell.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSampleCell.ColumnHeadersVisible = False
        Me.dgvSampleCell.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSampleDisp})
        Me.dgvSampleCell.Location = New System.Drawing.Point(0, 0)
        Me.dgvSampleCell.MultiSelect = False
        Me.dgvSampleCell.Name = "dgvSampleCell"
        Me.dgvSampleCell.ReadOnly = True
        Me.dgvSampleCell.RowHeadersVisible = False
        Me.dgvSampleCell.RowTemplate.Height = 21
        Me.dgvSampleCell.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvSampleCell.Size = New System.Drawing.Size(152, 40)
        Me.dgvSampleCell.TabIndex = 0
        '
        'colSampleDisp
        '
        Me.colSampleDisp.HeaderText = "XXX"
        Me.colSampleDisp.Name = "colSampleDisp"
        Me.colSampleDisp.ReadOnly = True
        '
        'skbCellFormat
        '
        Me.skbCellFormat.BackColor = System.Drawing.SystemColors.Control
        Me.skbCellFormat.Caption = " "
        Me.skbCellFormat.DataIdent = ""
        Me.skbCellFormat.DataType = FZ_CustomControl.DATATYPE.Numerical
        Me.skbCellFormat.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.skbCellFormat.ForFileName = False
        Me.skbCellFormat.JapaneseEnabled = True
        Me.skbCellFormat.Location = New System.Drawing.Point(120, 48)
        Me.skbCellFormat.MaxLength = 255
        Me.skbCellFormat.MinLength = 0
        Me.skbCellFormat.MultiLine = False
        Me.skbCellFormat.Name = "skbCellFormat"
        Me.skbCellFormat.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbCellFormat.ReadOnly = False
        Me.skbCellFormat.RefreshWindow = Nothing
        Me.skbCellFormat.Size = New System.Drawing.Size(168, 20)
        Me.skbCellFormat.StopChangeEvent = True
        Me.skbCellFormat.TabIndex = 24
        Me.skbCellFormat.TextIdent = ""
        Me.skbCellFormat.TextIdentCaption = ""
        Me.skbCellFormat.TextString = "SoftKeyboard"
        Me.skbCellFormat.TransparentBackground = True
        Me.skbCellFormat.UnitNo = -1
        '
        'cboxCellAlign
        '
        Me.cboxCellAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxCellAlign.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cboxCellAlign.FormattingEnabled = True
        Me.cboxCellAlign.Location = New System.Drawing.Point(120, 20)
        Me.cboxCellAlign.Name = "cboxCellAlign"
        Me.cboxCellAlign.Size = New System.Drawing.Size(168, 20)
        Me.cboxCellAlign.TabIndex = 23
        '
        'lblCellFormat
        '
        Me.lblCellFormat.AutoSize = True
        Me.lblCellFormat.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCellFormat.Location = New System.Drawing.Point(16, 52)
        Me.lblCellFormat.Name = "lblCellFormat"
        Me.lblCellFormat.Size = New System.Drawing.Size(29, 12)
        Me.lblCellFormat.TabIndex = 22
        Me.lblCellFormat.Text = "書式"
        '
        'lblCellAlign
        '
        Me.lblCellAlign.AutoSize = True
        Me.lblCellAlign.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCellAlign.Location = New System.Drawing.Point(16, 24)
        Me.lblCellAlign.Name = "lblCellAlign"
        Me.lblCellAlign.Size = New System.Drawing.Size(53, 12)
        Me.lblCellAlign.TabIndex = 22
        Me.lblCellAlign.Text = "表示位置"
        '
        'lblCellDataType
        '
        Me.lblCellDataType.AutoSize = True
        Me.lblCellDataType.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCellDataType.Location = New System.Drawing.Point(8, 30)
        Me.lblCellDataType.Name = "lblCellDataType"
        Me.lblCellDataType.Size = New System.Drawing.Size(65, 12)
        Me.lblCellDataType.TabIndex = 0
        Me.lblCellDataType.Text = "データ種別"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 124)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 15)
        Me.Label7.TabIndex = 0
        '
        'valCellDataVariable
        '
        Me.valCellDataVariable.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.valCellDataVariable.Location = New System.Drawing.Point(136, 58)
        Me.valCellDataVariable.Name = "valCellDataVariable"
        Me.valCellDataVariable.ScopeFilter = "*"
        Me.valCellDataVariable.Size = New System.Drawing.Size(168, 20)
        Me.valCellDataVariable.TabIndex = 3
        Me.valCellDataVariable.Variable = ""
        '
        'skdCellDataText
        '
        Me.skdCellDataText.BackColor = System.Drawing.SystemColors.Control
        Me.skdCellDataText.Caption = " "
        Me.skdCellDataText.DataIdent = ""
        Me.skdCellDataText.DataType = FZ_CustomControl.DATATYPE.Numerical
        Me.skdCellDataText.ForFileName = False
        Me.skdCellDataText.JapaneseEnabled = True
        Me.skdCellDataText.Location = New System.Drawing.Point(136, 58)
        Me.skdCellDataText.MaxLength = 255
        Me.skdCellDataText.MinLength = 0
        Me.skdCellDataText.MultiLine = False
        Me.skdCellDataText.Name = "skdCellDataText"
        Me.skdCellDataText.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skdCellDataText.ReadOnly = False
        Me.skdCellDataText.RefreshWindow = Nothing
        Me.skdCellDataText.Size = New System.Drawing.Size(168, 20)
        Me.skdCellDataText.StopChangeEvent = True
        Me.skdCellDataText.TabIndex = 2
        Me.skdCellDataText.Text = "SoftKeyboard1"
        Me.skdCellDataText.TextIdent = ""
        Me.skdCellDataText.TextIdentCaption = ""
        Me.skdCellDataText.TextString = "SoftKeyboard"
        Me.skdCellDataText.TransparentBackground = True
        Me.skdCellDataText.UnitNo = -1
        '
        'grpCellBackColor
        '
        Me.grpCellBackColor.BackColor = System.Drawing.SystemColors.Control
        Me.grpCellBackColor.Controls.Add(Me.colorCellBackGround)
        Me.grpCellBackColor.Controls.Add(Me.valCellBackColorVariable)
        Me.grpCellBackColor.Controls.Add(Me.lblBackColorVar)
        Me.grpCellBackColor.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCellBackColor.FrameWidth = 2
        Me.grpCellBackColor.Location = New System.Drawing.Point(320, 200)
        Me.grpCellBackColor.Name = "grpCellBackColor"
        Me.grpCellBackColor.Size = New System.Drawing.Size(304, 236)
        Me.grpCellBackColor.TabIndex = 24
        Me.grpCellBackColor.TextIdent = ""
        Me.grpCellBackColor.TitleColor = System.Drawing.Color.Black
        Me.grpCellBackColor.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpCellBackColor.TitleText = "背景色"
        Me.grpCellBackColor.TransparentBackground = False
        '
        'colorCellBackGround
        '
        Me.colorCellBackGround.B = 0
        Me.colorCellBackGround.BackColor = System.Drawing.SystemColors.Control
        Me.colorCellBackGround.ColorRangeSupport = False
        Me.colorCellBackGround.CompactMode = True
        Me.colorCellBackGround.DataIdent = ""
        Me.colorCellBackGround.DataIdent_B = ""
        Me.colorCellBackGround.DataIdent_G = ""
        Me.colorCellBackGround.DataIdent_GB = ""
        Me.colorCellBackGround.DataIdent_GG = ""
        Me.colorCellBackGround.DataIdent_GR = ""
        Me.colorCellBackGround.DataIdent_R = ""
        Me.colorCellBackGround.DataType = FZ_CustomControl.DATATYPE.Numerical
        Me.colorCellBackGround.G = 0
        Me.colorCellBackGround.GB = 0
        Me.colorCellBackGround.GG = 0
        Me.colorCellBackGround.GR = 0
        Me.colorCellBackGround.ImageWindow = Nothing
        Me.colorCellBackGround.Location = New System.Drawing.Point(40, 24)
        Me.colorCellBackGround.Name = "colorCellBackGround"
        Me.colorCellBackGround.R = 0
        Me.colorCellBackGround.RefreshWindow = Nothing
        Me.colorCellBackGround.Size = New System.Drawing.Size(225, 175)
        Me.colorCellBackGround.StopChangeEvent = True
        Me.colorCellBackGround.TabIndex = 22
        Me.colorCellBackGround.Text = "ColorSetControl1"
        Me.colorCellBackGround.TextIdent = ""
        Me.colorCellBackGround.TransparentBackground = True
        Me.colorCellBackGround.UnitNo = -1
        '
        'valCellBackColorVariable
        '
        Me.valCellBackColorVariable.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.valCellBackColorVariable.Location = New System.Drawing.Point(112, 204)
        Me.valCellBackColorVariable.Name = "valCellBackColorVariable"
        Me.valCellBackColorVariable.ScopeFilter = "*"
        Me.valCellBackColorVariable.Size = New System.Drawing.Size(176, 20)
        Me.valCellBackColorVariable.TabIndex = 20
        Me.valCellBackColorVariable.Variable = ""
        '
        'lblBackColorVar
        '
        Me.lblBackColorVar.AutoSize = True
        Me.lblBackColorVar.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblBackColorVar.Location = New System.Drawing.Point(16, 208)
        Me.lblBackColorVar.Name = "lblBackColorVar"
        Me.lblBackColorVar.Size = New System.Drawing.Size(29, 12)
        Me.lblBackColorVar.TabIndex = 21
        Me.lblBackColorVar.Text = "変数"
        '
        'lblCellData
        '
        Me.lblCellData.AutoSize = True
        Me.lblCellData.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCellData.Location = New System.Drawing.Point(8, 62)
        Me.lblCellData.Name = "lblCellData"
        Me.lblCellData.Size = New System.Drawing.Size(17, 12)
        Me.lblCellData.TabIndex = 0
        Me.lblCellData.Text = "値"
        '
        'grpCellForeColor
        '
        Me.grpCellForeColor.BackColor = System.Drawing.SystemColors.Control
        Me.grpCellForeColor.Controls.Add(Me.colorCellForeColor)
        Me.grpCellForeColor.Controls.Add(Me.valCellForeColorVariable)
        Me.grpCellForeColor.Controls.Add(Me.lblForeColorVar)
        Me.grpCellForeColor.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCellForeColor.FrameWidth = 2
        Me.grpCellForeColor.Location = New System.Drawing.Point(8, 200)
        Me.grpCellForeColor.Name = "grpCellForeColor"
        Me.grpCellForeColor.Size = New System.Drawing.Size(304, 236)
        Me.grpCellForeColor.TabIndex = 23
        Me.grpCellForeColor.TextIdent = ""
        Me.grpCellForeColor.TitleColor = System.Drawing.Color.Black
        Me.grpCellForeColor.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpCellForeColor.TitleText = "文字色"
        Me.grpCellForeColor.TransparentBackground = False
        '
        'colorCellForeColor
        '
        Me.colorCellForeColor.B = 0
        Me.colorCellForeColor.BackColor = System.Drawing.SystemColors.Control
        Me.colorCellForeColor.ColorRangeSupport = False
        Me.colorCellForeColor.CompactMode = True
        Me.colorCellForeColor.DataIdent = ""
        Me.colorCellForeColor.DataIdent_B = ""
        Me.colorCellForeColor.DataIdent_G = ""
        Me.colorCellForeColor.DataIdent_GB = ""
        Me.colorCellForeColor.DataIdent_GG = ""
        Me.colorCellForeColor.DataIdent_GR = ""
        Me.colorCellForeColor.DataIdent_R = ""
        Me.colorCellForeColor.DataType = FZ_CustomControl.DATATYPE.Numerical
        Me.colorCellForeColor.G = 0
        Me.colorCellForeColor.GB = 0
        Me.colorCellForeColor.GG = 0
        Me.colorCellForeColor.GR = 0
        Me.colorCellForeColor.ImageWindow = Nothing
        Me.colorCellForeColor.Location = New System.Drawing.Point(40, 24)
        Me.colorCellForeColor.Name = "colorCellForeColor"
        Me.colorCellForeColor.R = 0
        Me.colorCellForeColor.RefreshWindow = Nothing
        Me.colorCellForeColor.Size = New System.Drawing.Size(225, 175)
        Me.colorCellForeColor.StopChangeEvent = True
        Me.colorCellForeColor.TabIndex = 0
        Me.colorCellForeColor.Text = "ColorSetControl1"
        Me.colorCellForeColor.TextIdent = ""
        Me.colorCellForeColor.TransparentBackground = True
        Me.colorCellForeColor.UnitNo = -1
        '
        'valCellForeColorVariable
        '
        Me.valCellForeColorVariable.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.valCellForeColorVariable.Location = New System.Drawing.Point(112, 204)
        Me.valCellForeColorVariable.Name = "valCellForeColorVariable"
        Me.valCellForeColorVariable.ScopeFilter = "*"
        Me.valCellForeColorVariable.Size = New System.Drawing.Size(176, 20)
        Me.valCellForeColorVariable.TabIndex = 20
        Me.valCellForeColorVariable.Variable = ""
        '
        'lblForeColorVar
        '
        Me.lblForeColorVar.AutoSize = True
        Me.lblForeColorVar.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblForeColorVar.Location = New System.Drawing.Point(16, 208)
        Me.lblForeColorVar.Name = "lblForeColorVar"
        Me.lblForeColorVar.Size = New System.Drawing.Size(29, 12)
        Me.lblForeColorVar.TabIndex = 21
        Me.lblForeColorVar.Text = "変数"
        '
        'cboxCellDataType
        '
        Me.cboxCellDataType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxCellDataType.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboxCellDataType.FormattingEnabled = True
        Me.cboxCellDataType.Location = New System.Drawing.Point(136, 26)
        Me.cboxCellDataType.Name = "cboxCellDataType"
        Me.cboxCellDataType.Size = New System.Drawing.Size(168, 20)
        Me.cboxCellDataType.TabIndex = 1
        '
        'SimpleDataGrid_setting
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(970, 712)
        Me.Controls.Add(Me.grpGeneral)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.grpState)
        Me.Controls.Add(Me.grpCellSetting)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(48, 24, 48, 24)
        Me.Name = "SimpleDataGrid_setting"
        Me.Text = "MDI_SimpleDataGrid_setting"
        Me.Controls.SetChildIndex(Me.grpCellSetting, 0)
        Me.Controls.SetChildIndex(Me.grpState, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.grpGeneral, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.grpGridColor.ResumeLayout(False)
        Me.grpGeneral.ResumeLayout(False)
        Me.grpGeneral.PerformLayout()
        Me.grpState.ResumeLayout(False)
        Me.grpFontSet.ResumeLayout(False)
        Me.grpFontSet.PerformLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlGrid.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grpCellSetting.ResumeLayout(False)
        Me.grpCellSetting.PerformLayout()
        Me.grpFormatSet.ResumeLayout(False)
        Me.grpFormatSet.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgvSampleCell, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCellBackColor.ResumeLayout(False)
        Me.grpCellBackColor.PerformLayout()
        Me.grpCellForeColor.ResumeLayout(False)
        Me.grpCellForeColor.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpGridColor As FZ_CustomControl.GroupPanel
    Friend WithEvents grpGeneral As FZ_CustomControl.GroupPanel
    Friend WithEvents dgvMain As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents colorGridLine As FZ_CustomControl.ColorSetControl
    Friend WithEvents chkAutoRowSize As System.Windows.Forms.CheckBox
    Friend WithEvents lblAutoCellSize As System.Windows.Forms.Label
    Friend WithEvents lblColumnCount As System.Windows.Forms.Label
    Friend WithEvents lblRowCount As System.Windows.Forms.Label
    Friend WithEvents valRowCount As FZ_CustomControl.ValueSetControl
    Friend WithEvents valColumnCount As FZ_CustomControl.ValueSetControl
    Friend WithEvents grpFontSet As FZ_CustomControl.GroupPanel
    Friend WithEvents lblFontStyle As FZ_CustomControl.LabelEx
    Friend WithEvents cbFontStyleStrikeout As FZ_CustomControl.CheckBoxEx
    Friend WithEvents cbFontStyleUnderLine As FZ_CustomControl.CheckBoxEx
    Friend WithEvents cbFontStyleItalic As FZ_CustomControl.CheckBoxEx
    Friend WithEvents cbFontStyleBold As FZ_CustomControl.CheckBoxEx
    Friend WithEvents sldFontSize As FZ_CustomControl.SliderSet
    Friend WithEvents grpCellSetting As FZ_CustomControl.GroupPanel
    Friend WithEvents lblCellData As System.Windows.Forms.Label
    Friend WithEvents lblCellDataType As System.Windows.Forms.Label
    Friend WithEvents colorCellForeColor As FZ_CustomControl.ColorSetControl
    Friend WithEvents skdCellDataText As FZ_CustomControl.SoftKeyboard
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboxCellDataType As System.Windows.Forms.ComboBox
    Friend WithEvents valCellDataVariable As VariableManager.Control.VariableSet
    Friend WithEvents lblForeColorVar As System.Windows.Forms.Label
    Friend WithEvents valCellForeColorVariable As VariableManager.Control.VariableSet
    Friend WithEvents colorCellBackGround As FZ_CustomControl.ColorSetControl
    Friend WithEvents grpCellBackColor As FZ_CustomControl.GroupPanel
    Friend WithEvents valCellBackColorVariable As VariableManager.Control.VariableSet
    Friend WithEvents lblBackColorVar As System.Windows.Forms.Label
    Friend WithEvents grpCellForeColor As FZ_CustomControl.GroupPanel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuPasteFormat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPaste As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPasteFormat As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlGrid As System.Windows.Forms.Panel
    Friend WithEvents btnPasteWidth As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPasteHeight As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmenuPasteWidth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmenuPasteHeight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grpState As FZ_CustomControl.GroupPanel
    Friend WithEvents VarZOrder As VariableManager.Control.VariableSet
    Friend WithEvents lblZOrder As FZ_CustomControl.LabelEx
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmenuClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grpFormatSet As FZ_CustomControl.GroupPanel
    Friend WithEvents cboxCellAlign As System.Windows.Forms.ComboBox
    Friend WithEvents lblCellAlign As System.Windows.Forms.Label
    Friend WithEvents lblCellFormat As System.Windows.Forms.Label
    Friend WithEvents skbCellFormat As FZ_CustomControl.SoftKeyboard
    Friend WithEvents dgvSampleCell As System.Windows.Forms.DataGridView
    Friend WithEvents colSampleDisp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
