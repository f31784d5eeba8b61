<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MaskEditorWindow
    Inherits ProcItemDialog.ToolWindow

    'Windows Form デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows Form デザイナで必要です。
    'Windows Form デザイナは、この手順を使用して変更できます。  
    'コード エディタを使って変更しないでください。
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkMaskEnabled = New System.Windows.Forms.CheckBox
        Me.tabMaskMode = New System.Windows.Forms.TabControl
        Me.pageStatic = New System.Windows.Forms.TabPage
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.grpStaticType = New System.Windows.Forms.GroupBox
        Me.rdoCreateManual = New System.Windows.Forms.RadioButton
        Me.rdoCreateUnitRefernce = New System.Windows.Forms.RadioButton
        Me.grpStatiMaskUnit = New System.Windows.Forms.GroupBox
        Me.lblStaticImageNo = New System.Windows.Forms.Label
        Me.lblStaticUnit = New System.Windows.Forms.Label
        Me.lblStaticUnitMaskError = New System.Windows.Forms.Label
        Me.valStaticImageNo = New FZ_CustomControl.ValueSetControl
        Me.ucbStaticUnit = New FZ_CustomControl.UnitComboBox
        Me.grpAddMaskSeed = New System.Windows.Forms.GroupBox
        Me.btnMaskSeedFig = New System.Windows.Forms.Button
        Me.btnUndo = New System.Windows.Forms.Button
        Me.rdoAddNotMask = New System.Windows.Forms.RadioButton
        Me.rdoAddOrMask = New System.Windows.Forms.RadioButton
        Me.grpFreeHand = New System.Windows.Forms.GroupBox
        Me.lblDotSize = New System.Windows.Forms.Label
        Me.lblFreehandWarn2 = New System.Windows.Forms.Label
        Me.lblFreehandWarn1 = New System.Windows.Forms.Label
        Me.valMaskPenSize = New FZ_CustomControl.ValueSetControl
        Me.rdoRemoveMask = New System.Windows.Forms.RadioButton
        Me.rdoAddMask = New System.Windows.Forms.RadioButton
        Me.grpAdjustMask = New System.Windows.Forms.GroupBox
        Me.sldLevel = New FZ_CustomControl.SliderSet
        Me.chkInvertMask = New System.Windows.Forms.CheckBox
        Me.grpRegion = New System.Windows.Forms.GroupBox
        Me.figRegion = New FZ_CustomControl.FigureSetControl
        Me.grpSelectArea = New System.Windows.Forms.GroupBox
        Me.figMaskSeed = New FZ_CustomControl.FigureSetControl
        Me.grpImageDisp = New System.Windows.Forms.GroupBox
        Me.lblBackColor = New System.Windows.Forms.Label
        Me.cmbBackColor = New System.Windows.Forms.ComboBox
        Me.toolStaticMask = New ProcItemDialog.ToolStripEx
        Me.btnReagionSet = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnFreeHandEdit = New System.Windows.Forms.ToolStripButton
        Me.btnMaskSeedFig2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClear = New System.Windows.Forms.ToolStripButton
        Me.pageDynamic = New System.Windows.Forms.TabPage
        Me.grpDynamicMask = New System.Windows.Forms.GroupBox
        Me.lblDynaImageNo = New System.Windows.Forms.Label
        Me.lblDynaUnitNo = New System.Windows.Forms.Label
        Me.lblDynamicMaskError = New System.Windows.Forms.Label
        Me.valDynamicImageNo = New FZ_CustomControl.ValueSetControl
        Me.ucbDynamicUnit = New FZ_CustomControl.UnitComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.tabMaskMode.SuspendLayout()
        Me.pageStatic.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.grpStaticType.SuspendLayout()
        Me.grpStatiMaskUnit.SuspendLayout()
        Me.grpAddMaskSeed.SuspendLayout()
        Me.grpFreeHand.SuspendLayout()
        Me.grpAdjustMask.SuspendLayout()
        Me.grpRegion.SuspendLayout()
        Me.grpSelectArea.SuspendLayout()
        Me.grpImageDisp.SuspendLayout()
        Me.toolStaticMask.SuspendLayout()
        Me.pageDynamic.SuspendLayout()
        Me.grpDynamicMask.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkMaskEnabled
        '
        Me.chkMaskEnabled.AutoSize = True
        Me.chkMaskEnabled.Location = New System.Drawing.Point(8, 8)
        Me.chkMaskEnabled.Name = "chkMaskEnabled"
        Me.chkMaskEnabled.Size = New System.Drawing.Size(78, 16)
        Me.chkMaskEnabled.TabIndex = 1
        Me.chkMaskEnabled.Text = "CheckBox1"
        Me.chkMaskEnabled.UseVisualStyleBackColor = True
        '
        'tabMaskMode
        '
        Me.tabMaskMode.Controls.Add(Me.pageStatic)
        Me.tabMaskMode.Controls.Add(Me.pageDynamic)
        Me.tabMaskMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tabMaskMode.Location = New System.Drawing.Point(0, 0)
        Me.tabMaskMode.Margin = New System.Windows.Forms.Padding(0)
        Me.tabMaskMode.Name = "tabMaskMode"
        Me.tabMaskMode.SelectedIndex = 0
        Me.tabMaskMode.Size = New System.Drawing.Size(1085, 528)
        Me.tabMaskMode.TabIndex = 2
        '
        'pageStatic
        '
        Me.pageStatic.Controls.Add(Me.FlowLayoutPanel1)
        Me.pageStatic.Controls.Add(Me.toolStaticMask)
        Me.pageStatic.Location = New System.Drawing.Point(4, 22)
        Me.pageStatic.Name = "pageStatic"
        Me.pageStatic.Padding = New System.Windows.Forms.Padding(1)
        Me.pageStatic.Size = New System.Drawing.Size(1077, 502)
        Me.pageStatic.TabIndex = 0
        Me.pageStatic.Text = "Static"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.grpStaticType)
        Me.FlowLayoutPanel1.Controls.Add(Me.grpStatiMaskUnit)
        Me.FlowLayoutPanel1.Controls.Add(Me.grpAddMaskSeed)
        Me.FlowLayoutPanel1.Controls.Add(Me.grpFreeHand)
        Me.FlowLayoutPanel1.Controls.Add(Me.grpAdjustMask)
        Me.FlowLayoutPanel1.Controls.Add(Me.grpRegion)
        Me.FlowLayoutPanel1.Controls.Add(Me.grpSelectArea)
        Me.FlowLayoutPanel1.Controls.Add(Me.grpImageDisp)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(1, 32)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1075, 469)
        Me.FlowLayoutPanel1.TabIndex = 3
        '
        'grpStaticType
        '
        Me.grpStaticType.Controls.Add(Me.rdoCreateManual)
        Me.grpStaticType.Controls.Add(Me.rdoCreateUnitRefernce)
        Me.grpStaticType.Location = New System.Drawing.Point(3, 3)
        Me.grpStaticType.Name = "grpStaticType"
        Me.grpStaticType.Size = New System.Drawing.Size(254, 69)
        Me.grpStaticType.TabIndex = 2
        Me.grpStaticType.TabStop = False
        '
        'rdoCreateManual
        '
        Me.rdoCreateManual.AutoSize = True
        Me.rdoCreateManual.Location = New System.Drawing.Point(11, 19)
        Me.rdoCreateManual.Name = "rdoCreateManual"
        Me.rdoCreateManual.Size = New System.Drawing.Size(59, 16)
        Me.rdoCreateManual.TabIndex = 0
        Me.rdoCreateManual.TabStop = True
        Me.rdoCreateManual.Text = "Manual"
        Me.rdoCreateManual.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoCreateManual.UseVisualStyleBackColor = True
        '
        'rdoCreateUnitRefernce
        '
        Me.rdoCreateUnitRefernce.AutoSize = True
        Me.rdoCreateUnitRefernce.Location = New System.Drawing.Point(11, 43)
        Me.rdoCreateUnitRefernce.Name = "rdoCreateUnitRefernce"
        Me.rdoCreateUnitRefernce.Size = New System.Drawing.Size(47, 16)
        Me.rdoCreateUnitRefernce.TabIndex = 0
        Me.rdoCreateUnitRefernce.TabStop = True
        Me.rdoCreateUnitRefernce.Text = "Unit"
        Me.rdoCreateUnitRefernce.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoCreateUnitRefernce.UseVisualStyleBackColor = True
        '
        'grpStatiMaskUnit
        '
        Me.grpStatiMaskUnit.Controls.Add(Me.lblStaticImageNo)
        Me.grpStatiMaskUnit.Controls.Add(Me.lblStaticUnit)
        Me.grpStatiMaskUnit.Controls.Add(Me.lblStaticUnitMaskError)
        Me.grpStatiMaskUnit.Controls.Add(Me.valStaticImageNo)
        Me.grpStatiMaskUnit.Controls.Add(Me.ucbStaticUnit)
        Me.grpStatiMaskUnit.Location = New System.Drawing.Point(263, 3)
        Me.grpStatiMaskUnit.Name = "grpStatiMaskUnit"
        Me.grpStatiMaskUnit.Size = New System.Drawing.Size(254, 115)
        Me.grpStatiMaskUnit.TabIndex = 1
        Me.grpStatiMaskUnit.TabStop = False
        Me.grpStatiMaskUnit.Text = "unit"
        '
        'lblStaticImageNo
        '
        Me.lblStaticImageNo.AutoSize = True
        Me.lblStaticImageNo.Location = New System.Drawing.Point(8, 69)
        Me.lblStaticImageNo.Name = "lblStaticImageNo"
        Me.lblStaticImageNo.Size = New System.Drawing.Size(41, 12)
        Me.lblStaticImageNo.TabIndex = 3
        Me.lblStaticImageNo.Text = "Label2"
        '
        'lblStaticUnit
        '
        Me.lblStaticUnit.AutoSize = True
        Me.lblStaticUnit.Location = New System.Drawing.Point(8, 35)
        Me.lblStaticUnit.Name = "lblStaticUnit"
        Me.lblStaticUnit.Size = New System.Drawing.Size(41, 12)
        Me.lblStaticUnit.TabIndex = 3
        Me.lblStaticUnit.Text = "Label2"
        '
        'lblStaticUnitMaskError
        '
        Me.lblStaticUnitMaskError.AutoSize = True
        Me.lblStaticUnitMaskError.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.lblStaticUnitMaskError.ForeColor = System.Drawing.Color.Red
        Me.lblStaticUnitMaskError.Location = New System.Drawing.Point(8, 92)
        Me.lblStaticUnitMaskError.Name = "lblStaticUnitMaskError"
        Me.lblStaticUnitMaskError.Size = New System.Drawing.Size(111, 15)
        Me.lblStaticUnitMaskError.TabIndex = 2
        Me.lblStaticUnitMaskError.Text = "Mask create error"
        '
        'valStaticImageNo
        '
        Me.valStaticImageNo.AdjustMode = FZ_CustomControl.ARRAYSTYLE.RIGHT_TOP
        Me.valStaticImageNo.BackColor = System.Drawing.SystemColors.Control
        Me.valStaticImageNo.DataIdent = ""
        Me.valStaticImageNo.DataType = FZ_CustomControl.DATATYPE.DT_UNDEFINE
        Me.valStaticImageNo.DecimalDigits = 0
        Me.valStaticImageNo.Interval = 100
        Me.valStaticImageNo.Location = New System.Drawing.Point(112, 64)
        Me.valStaticImageNo.MaxValue = CType(20, Double)
        Me.valStaticImageNo.MinValue = CType(0, Double)
        Me.valStaticImageNo.Name = "valStaticImageNo"
        Me.valStaticImageNo.PushChange = CType(1, Double)
        Me.valStaticImageNo.PushMargin = 500
        Me.valStaticImageNo.RefreshWindow = Nothing
        Me.valStaticImageNo.Size = New System.Drawing.Size(128, 25)
        Me.valStaticImageNo.StopChangeEvent = True
        Me.valStaticImageNo.TabIndex = 1
        Me.valStaticImageNo.Text = "ValueSetControl1"
        Me.valStaticImageNo.TextIdent = ""
        Me.valStaticImageNo.TransparentBackground = True
        Me.valStaticImageNo.UnitNo = -1
        Me.valStaticImageNo.Value = CType(0, Double)
        '
        'ucbStaticUnit
        '
        Me.ucbStaticUnit.DataIdent = ""
        Me.ucbStaticUnit.DataType = FZ_CustomControl.DATATYPE.DT_UNDEFINE
        Me.ucbStaticUnit.FilterCategories = New Integer() {2}
        Me.ucbStaticUnit.FilterCategory = 0
        Me.ucbStaticUnit.FilterItemName = ""
        Me.ucbStaticUnit.ItemNo = -1
        Me.ucbStaticUnit.Location = New System.Drawing.Point(112, 32)
        Me.ucbStaticUnit.MaxUnitNo = -1
        Me.ucbStaticUnit.MinUnitNo = -1
        Me.ucbStaticUnit.Name = "ucbStaticUnit"
        Me.ucbStaticUnit.NothingString = ""
        Me.ucbStaticUnit.RefreshEnabled = True
        Me.ucbStaticUnit.RefreshWindow = Nothing
        Me.ucbStaticUnit.SceneNo = -1
        Me.ucbStaticUnit.Size = New System.Drawing.Size(128, 20)
        Me.ucbStaticUnit.StopChangeEvent = True
        Me.ucbStaticUnit.SupportNothing = True
        Me.ucbStaticUnit.TabIndex = 0
        Me.ucbStaticUnit.TextIdent = ""
        Me.ucbStaticUnit.TransparentBackground = True
        Me.ucbStaticUnit.UnitNo = -1
        '
        'grpAddMaskSeed
        '
        Me.grpAddMaskSeed.Controls.Add(Me.btnMaskSeedFig)
        Me.grpAddMaskSeed.Controls.Add(Me.btnUndo)
        Me.grpAddMaskSeed.Controls.Add(Me.rdoAddNotMask)
        Me.grpAddMaskSeed.Controls.Add(Me.rdoAddOrMask)
        Me.grpAddMaskSeed.Location = New System.Drawing.Point(523, 3)
        Me.grpAddMaskSeed.Name = "grpAddMaskSeed"
        Me.grpAddMaskSeed.Size = New System.Drawing.Size(254, 61)
        Me.grpAddMaskSeed.TabIndex = 1
        Me.grpAddMaskSeed.TabStop = False
        Me.grpAddMaskSeed.Text = "MaskSeed"
        '
        'btnMaskSeedFig
        '
        Me.btnMaskSeedFig.Image = My.Resources.Resources.Edit
        Me.btnMaskSeedFig.Location = New System.Drawing.Point(144, 20)
        Me.btnMaskSeedFig.Name = "btnMaskSeedFig"
        Me.btnMaskSeedFig.Size = New System.Drawing.Size(32, 32)
        Me.btnMaskSeedFig.TabIndex = 5
        Me.btnMaskSeedFig.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMaskSeedFig.UseVisualStyleBackColor = True
        '
        'btnUndo
        '
        Me.btnUndo.Image = My.Resources.Resources.Undo_16
        Me.btnUndo.Location = New System.Drawing.Point(112, 20)
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Size = New System.Drawing.Size(32, 32)
        Me.btnUndo.TabIndex = 4
        Me.btnUndo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUndo.UseVisualStyleBackColor = True
        '
        'rdoAddNotMask
        '
        Me.rdoAddNotMask.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoAddNotMask.Location = New System.Drawing.Point(56, 20)
        Me.rdoAddNotMask.Name = "rdoAddNotMask"
        Me.rdoAddNotMask.Size = New System.Drawing.Size(48, 32)
        Me.rdoAddNotMask.TabIndex = 2
        Me.rdoAddNotMask.TabStop = True
        Me.rdoAddNotMask.Text = "NOT"
        Me.rdoAddNotMask.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoAddNotMask.UseVisualStyleBackColor = True
        '
        'rdoAddOrMask
        '
        Me.rdoAddOrMask.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoAddOrMask.Location = New System.Drawing.Point(8, 20)
        Me.rdoAddOrMask.Name = "rdoAddOrMask"
        Me.rdoAddOrMask.Size = New System.Drawing.Size(48, 32)
        Me.rdoAddOrMask.TabIndex = 1
        Me.rdoAddOrMask.TabStop = True
        Me.rdoAddOrMask.Text = "OR"
        Me.rdoAddOrMask.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoAddOrMask.UseVisualStyleBackColor = True
        '
        'grpFreeHand
        '
        Me.grpFreeHand.Controls.Add(Me.lblDotSize)
        Me.grpFreeHand.Controls.Add(Me.lblFreehandWarn2)
        Me.grpFreeHand.Controls.Add(Me.lblFreehandWarn1)
        Me.grpFreeHand.Controls.Add(Me.valMaskPenSize)
        Me.grpFreeHand.Controls.Add(Me.rdoRemoveMask)
        Me.grpFreeHand.Controls.Add(Me.rdoAddMask)
        Me.grpFreeHand.Location = New System.Drawing.Point(783, 3)
        Me.grpFreeHand.Name = "grpFreeHand"
        Me.grpFreeHand.Size = New System.Drawing.Size(254, 124)
        Me.grpFreeHand.TabIndex = 1
        Me.grpFreeHand.TabStop = False
        Me.grpFreeHand.Text = "FreeHand"
        '
        'lblDotSize
        '
        Me.lblDotSize.AutoSize = True
        Me.lblDotSize.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDotSize.Location = New System.Drawing.Point(8, 54)
        Me.lblDotSize.Name = "lblDotSize"
        Me.lblDotSize.Size = New System.Drawing.Size(53, 12)
        Me.lblDotSize.TabIndex = 2
        Me.lblDotSize.Text = "warnning"
        '
        'lblFreehandWarn2
        '
        Me.lblFreehandWarn2.AutoSize = True
        Me.lblFreehandWarn2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFreehandWarn2.Location = New System.Drawing.Point(8, 100)
        Me.lblFreehandWarn2.Name = "lblFreehandWarn2"
        Me.lblFreehandWarn2.Size = New System.Drawing.Size(53, 12)
        Me.lblFreehandWarn2.TabIndex = 2
        Me.lblFreehandWarn2.Text = "warnning"
        '
        'lblFreehandWarn1
        '
        Me.lblFreehandWarn1.AutoSize = True
        Me.lblFreehandWarn1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFreehandWarn1.Location = New System.Drawing.Point(8, 82)
        Me.lblFreehandWarn1.Name = "lblFreehandWarn1"
        Me.lblFreehandWarn1.Size = New System.Drawing.Size(53, 12)
        Me.lblFreehandWarn1.TabIndex = 2
        Me.lblFreehandWarn1.Text = "warnning"
        '
        'valMaskPenSize
        '
        Me.valMaskPenSize.AdjustMode = FZ_CustomControl.ARRAYSTYLE.RIGHT_TOP
        Me.valMaskPenSize.BackColor = System.Drawing.SystemColors.Control
        Me.valMaskPenSize.DataIdent = ""
        Me.valMaskPenSize.DataType = FZ_CustomControl.DATATYPE.DT_UNDEFINE
        Me.valMaskPenSize.DecimalDigits = 0
        Me.valMaskPenSize.Interval = 100
        Me.valMaskPenSize.Location = New System.Drawing.Point(112, 50)
        Me.valMaskPenSize.MaxValue = CType(20, Double)
        Me.valMaskPenSize.MinValue = CType(1, Double)
        Me.valMaskPenSize.Name = "valMaskPenSize"
        Me.valMaskPenSize.PushChange = CType(1, Double)
        Me.valMaskPenSize.PushMargin = 2
        Me.valMaskPenSize.RefreshWindow = Nothing
        Me.valMaskPenSize.Size = New System.Drawing.Size(119, 25)
        Me.valMaskPenSize.StopChangeEvent = True
        Me.valMaskPenSize.TabIndex = 1
        Me.valMaskPenSize.Text = "ValueSetControl1"
        Me.valMaskPenSize.TextIdent = ""
        Me.valMaskPenSize.TransparentBackground = True
        Me.valMaskPenSize.UnitNo = -1
        Me.valMaskPenSize.Value = CType(1, Double)
        '
        'rdoRemoveMask
        '
        Me.rdoRemoveMask.AutoSize = True
        Me.rdoRemoveMask.Location = New System.Drawing.Point(120, 24)
        Me.rdoRemoveMask.Name = "rdoRemoveMask"
        Me.rdoRemoveMask.Size = New System.Drawing.Size(89, 16)
        Me.rdoRemoveMask.TabIndex = 0
        Me.rdoRemoveMask.TabStop = True
        Me.rdoRemoveMask.Text = "Remove Mask"
        Me.rdoRemoveMask.UseVisualStyleBackColor = True
        '
        'rdoAddMask
        '
        Me.rdoAddMask.AutoSize = True
        Me.rdoAddMask.Location = New System.Drawing.Point(8, 24)
        Me.rdoAddMask.Name = "rdoAddMask"
        Me.rdoAddMask.Size = New System.Drawing.Size(71, 16)
        Me.rdoAddMask.TabIndex = 0
        Me.rdoAddMask.TabStop = True
        Me.rdoAddMask.Text = "Add Mask"
        Me.rdoAddMask.UseVisualStyleBackColor = True
        '
        'grpAdjustMask
        '
        Me.grpAdjustMask.Controls.Add(Me.sldLevel)
        Me.grpAdjustMask.Controls.Add(Me.chkInvertMask)
        Me.grpAdjustMask.Location = New System.Drawing.Point(3, 133)
        Me.grpAdjustMask.Name = "grpAdjustMask"
        Me.grpAdjustMask.Size = New System.Drawing.Size(254, 124)
        Me.grpAdjustMask.TabIndex = 1
        Me.grpAdjustMask.TabStop = False
        Me.grpAdjustMask.Text = "Adjust"
        '
        'sldLevel
        '
        Me.sldLevel.BackColor = System.Drawing.SystemColors.Control
        Me.sldLevel.DataIdent = ""
        Me.sldLevel.DataType = FZ_CustomControl.DATATYPE.DT_UNDEFINE
        Me.sldLevel.DecimalDigits = 0
        Me.sldLevel.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.sldLevel.Interval = 100
        Me.sldLevel.LargeChange = CType(1, Double)
        Me.sldLevel.Location = New System.Drawing.Point(10, 48)
        Me.sldLevel.MaxValue = CType(10, Double)
        Me.sldLevel.Measurement = CType(0, Double)
        Me.sldLevel.MinValue = CType(-10, Double)
        Me.sldLevel.Name = "sldLevel"
        Me.sldLevel.PushMargin = 500
        Me.sldLevel.RefreshWindow = Nothing
        Me.sldLevel.Size = New System.Drawing.Size(222, 70)
        Me.sldLevel.SliderStyle = FZ_CustomControl.ARRAYSTYLE.RIGHT_BOTTOM
        Me.sldLevel.SmallChange = CType(1, Double)
        Me.sldLevel.StopChangeEvent = True
        Me.sldLevel.TabIndex = 1
        Me.sldLevel.TabStop = False
        Me.sldLevel.Text = "SliderSet1"
        Me.sldLevel.TextIdent = ""
        Me.sldLevel.TickFrequency = CType(10, Double)
        Me.sldLevel.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldLevel.Title = "label"
        Me.sldLevel.TrackBarOnly = False
        Me.sldLevel.TransparentBackground = True
        Me.sldLevel.UnitNo = -1
        '
        'chkInvertMask
        '
        Me.chkInvertMask.AutoSize = True
        Me.chkInvertMask.Location = New System.Drawing.Point(10, 24)
        Me.chkInvertMask.Name = "chkInvertMask"
        Me.chkInvertMask.Size = New System.Drawing.Size(84, 16)
        Me.chkInvertMask.TabIndex = 0
        Me.chkInvertMask.Text = "InvertMask"
        Me.chkInvertMask.UseVisualStyleBackColor = True
        '
        'grpRegion
        '
        Me.grpRegion.Controls.Add(Me.figRegion)
        Me.grpRegion.Location = New System.Drawing.Point(263, 133)
        Me.grpRegion.Name = "grpRegion"
        Me.grpRegion.Size = New System.Drawing.Size(254, 375)
        Me.grpRegion.TabIndex = 0
        Me.grpRegion.TabStop = False
        Me.grpRegion.Text = "region"
        '
        'figRegion
        '
        Me.figRegion.BackColor = System.Drawing.SystemColors.Control
        Me.figRegion.CautionMessage = "Please register the figure."
        Me.figRegion.CautionMessageFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        Me.figRegion.CircleMode = 0
        Me.figRegion.DataIdent = ""
        Me.figRegion.DataIdentNum_Figure = -1
        Me.figRegion.DataType = FZ_CustomControl.DATATYPE.DT_UNDEFINE
        Me.figRegion.DeleteDisable = True
        Me.figRegion.FigureKind = 0
        Me.figRegion.FigureMax = 1
        Me.figRegion.ImageWindow = Nothing
        Me.figRegion.IsExpand = False
        Me.figRegion.LineArrowMode = False
        Me.figRegion.Location = New System.Drawing.Point(4, 18)
        Me.figRegion.Name = "figRegion"
        Me.figRegion.NotOnlyFigureEnabled = False
        Me.figRegion.OrNotEnabled = False
        Me.figRegion.RefreshWindow = Nothing
        Me.figRegion.SelectedIndex = -1
        Me.figRegion.Size = New System.Drawing.Size(246, 308)
        Me.figRegion.StopChangeEvent = True
        Me.figRegion.TabIndex = 0
        Me.figRegion.Text = "FigureSetControl1"
        Me.figRegion.TextIdent = ""
        Me.figRegion.TransparentBackground = True
        Me.figRegion.UnitNo = -1
        '
        'grpSelectArea
        '
        Me.grpSelectArea.Controls.Add(Me.figMaskSeed)
        Me.grpSelectArea.Location = New System.Drawing.Point(523, 133)
        Me.grpSelectArea.Name = "grpSelectArea"
        Me.grpSelectArea.Size = New System.Drawing.Size(254, 375)
        Me.grpSelectArea.TabIndex = 0
        Me.grpSelectArea.TabStop = False
        Me.grpSelectArea.Text = "Mask seed"
        '
        'figMaskSeed
        '
        Me.figMaskSeed.BackColor = System.Drawing.SystemColors.Control
        Me.figMaskSeed.CautionMessage = "Please register the figure."
        Me.figMaskSeed.CautionMessageFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        Me.figMaskSeed.CircleMode = 0
        Me.figMaskSeed.DataIdent = ""
        Me.figMaskSeed.DataIdentNum_Figure = -1
        Me.figMaskSeed.DataType = FZ_CustomControl.DATATYPE.DT_UNDEFINE
        Me.figMaskSeed.DeleteDisable = False
        Me.figMaskSeed.FigureKind = 0
        Me.figMaskSeed.FigureMax = 100
        Me.figMaskSeed.ImageWindow = Nothing
        Me.figMaskSeed.IsExpand = False
        Me.figMaskSeed.LineArrowMode = False
        Me.figMaskSeed.Location = New System.Drawing.Point(4, 18)
        Me.figMaskSeed.Name = "figMaskSeed"
        Me.figMaskSeed.NotOnlyFigureEnabled = False
        Me.figMaskSeed.OrNotEnabled = True
        Me.figMaskSeed.RefreshWindow = Nothing
        Me.figMaskSeed.SelectedIndex = -1
        Me.figMaskSeed.Size = New System.Drawing.Size(246, 308)
        Me.figMaskSeed.StopChangeEvent = True
        Me.figMaskSeed.TabIndex = 0
        Me.figMaskSeed.Text = "FigureSetControl1"
        Me.figMaskSeed.TextIdent = ""
        Me.figMaskSeed.TransparentBackground = True
        Me.figMaskSeed.UnitNo = -1
        '
        'grpImageDisp
        '
        Me.grpImageDisp.Controls.Add(Me.lblBackColor)
        Me.grpImageDisp.Controls.Add(Me.cmbBackColor)
        Me.grpImageDisp.Location = New System.Drawing.Point(783, 133)
        Me.grpImageDisp.Name = "grpImageDisp"
        Me.grpImageDisp.Size = New System.Drawing.Size(254, 53)
        Me.grpImageDisp.TabIndex = 3
        Me.grpImageDisp.TabStop = False
        Me.grpImageDisp.Text = "GroupBox2"
        '
        'lblBackColor
        '
        Me.lblBackColor.AutoSize = True
        Me.lblBackColor.Location = New System.Drawing.Point(8, 24)
        Me.lblBackColor.Name = "lblBackColor"
        Me.lblBackColor.Size = New System.Drawing.Size(59, 12)
        Me.lblBackColor.TabIndex = 4
        Me.lblBackColor.Text = "BackColor"
        '
        'cmbBackColor
        '
        Me.cmbBackColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBackColor.FormattingEnabled = True
        Me.cmbBackColor.Items.AddRange(New Object() {"Item0", "Item1", "Item2", "Item3", "Item4"})
        Me.cmbBackColor.Location = New System.Drawing.Point(120, 20)
        Me.cmbBackColor.Name = "cmbBackColor"
        Me.cmbBackColor.Size = New System.Drawing.Size(120, 20)
        Me.cmbBackColor.TabIndex = 4
        '
        'toolStaticMask
        '
        Me.toolStaticMask.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.toolStaticMask.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolStaticMask.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.toolStaticMask.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnReagionSet, Me.ToolStripSeparator1, Me.btnFreeHandEdit, Me.btnMaskSeedFig2, Me.ToolStripSeparator2, Me.btnClear})
        Me.toolStaticMask.Location = New System.Drawing.Point(1, 1)
        Me.toolStaticMask.Name = "toolStaticMask"
        Me.toolStaticMask.Size = New System.Drawing.Size(1075, 31)
        Me.toolStaticMask.TabIndex = 2
        Me.toolStaticMask.Text = "ToolStrip1"
        '
        'btnReagionSet
        '
        Me.btnReagionSet.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnReagionSet.Image = My.Resources.Resources.Select_32
        Me.btnReagionSet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReagionSet.Name = "btnReagionSet"
        Me.btnReagionSet.Size = New System.Drawing.Size(28, 28)
        Me.btnReagionSet.Text = "Region"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'btnFreeHandEdit
        '
        Me.btnFreeHandEdit.CheckOnClick = True
        Me.btnFreeHandEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFreeHandEdit.Image = My.Resources.Resources.EditorZone_32
        Me.btnFreeHandEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFreeHandEdit.Name = "btnFreeHandEdit"
        Me.btnFreeHandEdit.Size = New System.Drawing.Size(28, 28)
        Me.btnFreeHandEdit.Text = "Freehand"
        Me.btnFreeHandEdit.ToolTipText = " "
        '
        'btnMaskSeedFig2
        '
        Me.btnMaskSeedFig2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMaskSeedFig2.Image = My.Resources.Resources.Edit
        Me.btnMaskSeedFig2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMaskSeedFig2.Name = "btnMaskSeedFig2"
        Me.btnMaskSeedFig2.Size = New System.Drawing.Size(28, 28)
        Me.btnMaskSeedFig2.Text = "ToolStripButton1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'btnClear
        '
        Me.btnClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnClear.Image = My.Resources.Resources.Cancel
        Me.btnClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(28, 28)
        Me.btnClear.Text = "ToolStripButton1"
        '
        'pageDynamic
        '
        Me.pageDynamic.Controls.Add(Me.grpDynamicMask)
        Me.pageDynamic.Location = New System.Drawing.Point(4, 22)
        Me.pageDynamic.Name = "pageDynamic"
        Me.pageDynamic.Padding = New System.Windows.Forms.Padding(3)
        Me.pageDynamic.Size = New System.Drawing.Size(1077, 422)
        Me.pageDynamic.TabIndex = 1
        Me.pageDynamic.Text = "Dynamic"
        '
        'grpDynamicMask
        '
        Me.grpDynamicMask.Controls.Add(Me.lblDynaImageNo)
        Me.grpDynamicMask.Controls.Add(Me.lblDynaUnitNo)
        Me.grpDynamicMask.Controls.Add(Me.lblDynamicMaskError)
        Me.grpDynamicMask.Controls.Add(Me.valDynamicImageNo)
        Me.grpDynamicMask.Controls.Add(Me.ucbDynamicUnit)
        Me.grpDynamicMask.Location = New System.Drawing.Point(2, 2)
        Me.grpDynamicMask.Name = "grpDynamicMask"
        Me.grpDynamicMask.Size = New System.Drawing.Size(254, 118)
        Me.grpDynamicMask.TabIndex = 2
        Me.grpDynamicMask.TabStop = False
        Me.grpDynamicMask.Text = "unit"
        '
        'lblDynaImageNo
        '
        Me.lblDynaImageNo.AutoSize = True
        Me.lblDynaImageNo.Location = New System.Drawing.Point(8, 65)
        Me.lblDynaImageNo.Name = "lblDynaImageNo"
        Me.lblDynaImageNo.Size = New System.Drawing.Size(41, 12)
        Me.lblDynaImageNo.TabIndex = 5
        Me.lblDynaImageNo.Text = "Label2"
        '
        'lblDynaUnitNo
        '
        Me.lblDynaUnitNo.AutoSize = True
        Me.lblDynaUnitNo.Location = New System.Drawing.Point(8, 31)
        Me.lblDynaUnitNo.Name = "lblDynaUnitNo"
        Me.lblDynaUnitNo.Size = New System.Drawing.Size(41, 12)
        Me.lblDynaUnitNo.TabIndex = 4
        Me.lblDynaUnitNo.Text = "Label2"
        '
        'lblDynamicMaskError
        '
        Me.lblDynamicMaskError.AutoSize = True
        Me.lblDynamicMaskError.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.lblDynamicMaskError.ForeColor = System.Drawing.Color.Red
        Me.lblDynamicMaskError.Location = New System.Drawing.Point(8, 92)
        Me.lblDynamicMaskError.Name = "lblDynamicMaskError"
        Me.lblDynamicMaskError.Size = New System.Drawing.Size(111, 15)
        Me.lblDynamicMaskError.TabIndex = 3
        Me.lblDynamicMaskError.Text = "Mask create error"
        '
        'valDynamicImageNo
        '
        Me.valDynamicImageNo.AdjustMode = FZ_CustomControl.ARRAYSTYLE.RIGHT_TOP
        Me.valDynamicImageNo.BackColor = System.Drawing.SystemColors.Control
        Me.valDynamicImageNo.DataIdent = ""
        Me.valDynamicImageNo.DataType = FZ_CustomControl.DATATYPE.DT_UNDEFINE
        Me.valDynamicImageNo.DecimalDigits = 0
        Me.valDynamicImageNo.Interval = 100
        Me.valDynamicImageNo.Location = New System.Drawing.Point(112, 60)
        Me.valDynamicImageNo.MaxValue = CType(20, Double)
        Me.valDynamicImageNo.MinValue = CType(0, Double)
        Me.valDynamicImageNo.Name = "valDynamicImageNo"
        Me.valDynamicImageNo.PushChange = CType(1, Double)
        Me.valDynamicImageNo.PushMargin = 500
        Me.valDynamicImageNo.RefreshWindow = Nothing
        Me.valDynamicImageNo.Size = New System.Drawing.Size(128, 25)
        Me.valDynamicImageNo.StopChangeEvent = True
        Me.valDynamicImageNo.TabIndex = 1
        Me.valDynamicImageNo.Text = "ValueSetControl1"
        Me.valDynamicImageNo.TextIdent = ""
        Me.valDynamicImageNo.TransparentBackground = True
        Me.valDynamicImageNo.UnitNo = -1
        Me.valDynamicImageNo.Value = CType(0, Double)
        '
        'ucbDynamicUnit
        '
        Me.ucbDynamicUnit.DataIdent = ""
        Me.ucbDynamicUnit.DataType = FZ_CustomControl.DATATYPE.DT_UNDEFINE
        Me.ucbDynamicUnit.FilterCategories = New Integer() {2}
        Me.ucbDynamicUnit.FilterCategory = 0
        Me.ucbDynamicUnit.FilterItemName = ""
        Me.ucbDynamicUnit.ItemNo = -1
        Me.ucbDynamicUnit.Location = New System.Drawing.Point(112, 28)
        Me.ucbDynamicUnit.MaxUnitNo = -1
        Me.ucbDynamicUnit.MinUnitNo = -1
        Me.ucbDynamicUnit.Name = "ucbDynamicUnit"
        Me.ucbDynamicUnit.NothingString = ""
        Me.ucbDynamicUnit.RefreshEnabled = True
        Me.ucbDynamicUnit.RefreshWindow = Nothing
        Me.ucbDynamicUnit.SceneNo = -1
        Me.ucbDynamicUnit.Size = New System.Drawing.Size(128, 20)
        Me.ucbDynamicUnit.StopChangeEvent = True
        Me.ucbDynamicUnit.SupportNothing = True
        Me.ucbDynamicUnit.TabIndex = 0
        Me.ucbDynamicUnit.TextIdent = ""
        Me.ucbDynamicUnit.TransparentBackground = True
        Me.ucbDynamicUnit.UnitNo = -1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1090, 536)
        Me.Panel1.TabIndex = 3
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.tabMaskMode)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(1090, 536)
        Me.FlowLayoutPanel2.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chkMaskEnabled)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1090, 32)
        Me.Panel2.TabIndex = 4
        '
        'MaskEditorWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "MaskEditorWindow"
        Me.Size = New System.Drawing.Size(1090, 568)
        Me.Title = "Mask"
        Me.tabMaskMode.ResumeLayout(False)
        Me.pageStatic.ResumeLayout(False)
        Me.pageStatic.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.grpStaticType.ResumeLayout(False)
        Me.grpStaticType.PerformLayout()
        Me.grpStatiMaskUnit.ResumeLayout(False)
        Me.grpStatiMaskUnit.PerformLayout()
        Me.grpAddMaskSeed.ResumeLayout(False)
        Me.grpFreeHand.ResumeLayout(False)
        Me.grpFreeHand.PerformLayout()
        Me.grpAdjustMask.ResumeLayout(False)
        Me.grpAdjustMask.PerformLayout()
        Me.grpRegion.ResumeLayout(False)
        Me.grpSelectArea.ResumeLayout(False)
        Me.grpImageDisp.ResumeLayout(False)
        Me.grpImageDisp.PerformLayout()
        Me.toolStaticMask.ResumeLayout(False)
        Me.toolStaticMask.PerformLayout()
        Me.pageDynamic.ResumeLayout(False)
        Me.grpDynamicMask.ResumeLayout(False)
        Me.grpDynamicMask.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkMaskEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents tabMaskMode As System.Windows.Forms.TabControl
    Friend WithEvents pageStatic As System.Windows.Forms.TabPage
    Friend WithEvents pageDynamic As System.Windows.Forms.TabPage
    Friend WithEvents rdoCreateManual As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCreateUnitRefernce As System.Windows.Forms.RadioButton
    Friend WithEvents toolStaticMask As ProcItemDialog.ToolStripEx
    Friend WithEvents btnFreeHandEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnReagionSet As System.Windows.Forms.ToolStripButton
    Friend WithEvents grpRegion As System.Windows.Forms.GroupBox
    Friend WithEvents figRegion As FZ_CustomControl.FigureSetControl
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grpAdjustMask As System.Windows.Forms.GroupBox
    Friend WithEvents sldLevel As FZ_CustomControl.SliderSet
    Friend WithEvents chkInvertMask As System.Windows.Forms.CheckBox
    Friend WithEvents grpSelectArea As System.Windows.Forms.GroupBox
    Friend WithEvents figMaskSeed As FZ_CustomControl.FigureSetControl
    Friend WithEvents grpFreeHand As System.Windows.Forms.GroupBox
    Friend WithEvents rdoRemoveMask As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAddMask As System.Windows.Forms.RadioButton
    Friend WithEvents valMaskPenSize As FZ_CustomControl.ValueSetControl
    Friend WithEvents grpAddMaskSeed As System.Windows.Forms.GroupBox
    Friend WithEvents rdoAddNotMask As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAddOrMask As System.Windows.Forms.RadioButton
    Friend WithEvents btnUndo As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpStatiMaskUnit As System.Windows.Forms.GroupBox
    Friend WithEvents valStaticImageNo As FZ_CustomControl.ValueSetControl
    Friend WithEvents ucbStaticUnit As FZ_CustomControl.UnitComboBox
    Friend WithEvents lblStaticUnitMaskError As System.Windows.Forms.Label
    Friend WithEvents btnMaskSeedFig As System.Windows.Forms.Button
    Friend WithEvents grpStaticType As System.Windows.Forms.GroupBox
    Friend WithEvents lblFreehandWarn1 As System.Windows.Forms.Label
    Friend WithEvents grpDynamicMask As System.Windows.Forms.GroupBox
    Friend WithEvents valDynamicImageNo As FZ_CustomControl.ValueSetControl
    Friend WithEvents ucbDynamicUnit As FZ_CustomControl.UnitComboBox
    Friend WithEvents lblDynamicMaskError As System.Windows.Forms.Label
    Friend WithEvents grpImageDisp As System.Windows.Forms.GroupBox
    Friend WithEvents cmbBackColor As System.Windows.Forms.ComboBox
    Friend WithEvents lblBackColor As System.Windows.Forms.Label
    Friend WithEvents lblStaticImageNo As System.Windows.Forms.Label
    Friend WithEvents lblStaticUnit As System.Windows.Forms.Label
    Friend WithEvents lblDynaImageNo As System.Windows.Forms.Label
    Friend WithEvents lblDynaUnitNo As System.Windows.Forms.Label
    Friend WithEvents lblDotSize As System.Windows.Forms.Label
    Friend WithEvents lblFreehandWarn2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnMaskSeedFig2 As System.Windows.Forms.ToolStripButton
End Class
