<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShapeModelWindow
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShapeModelWindow))
        Me.tabShape = New System.Windows.Forms.TabControl()
        Me.pageCross = New System.Windows.Forms.TabPage()
        Me.chkCrossMask = New System.Windows.Forms.CheckBox()
        Me.valXLineLength = New FZ_CustomControl.ValueSetControl()
        Me.valXLineWidth = New FZ_CustomControl.ValueSetControl()
        Me.grpCrossMask = New System.Windows.Forms.GroupBox()
        Me.valMaskXLineWidth = New FZ_CustomControl.ValueSetControl()
        Me.valMaskYLineWidth = New FZ_CustomControl.ValueSetControl()
        Me.valMaskXLineLength = New FZ_CustomControl.ValueSetControl()
        Me.picCrossMask = New System.Windows.Forms.PictureBox()
        Me.valMaskYLineLength = New FZ_CustomControl.ValueSetControl()
        Me.picCross = New System.Windows.Forms.PictureBox()
        Me.valYLineWidth = New FZ_CustomControl.ValueSetControl()
        Me.valYLineLength = New FZ_CustomControl.ValueSetControl()
        Me.pageCircle = New System.Windows.Forms.TabPage()
        Me.chkCircleMask = New System.Windows.Forms.CheckBox()
        Me.valRadius = New FZ_CustomControl.ValueSetControl()
        Me.grpCircleMask = New System.Windows.Forms.GroupBox()
        Me.valMaskRadius = New FZ_CustomControl.ValueSetControl()
        Me.picMaskCircle = New System.Windows.Forms.PictureBox()
        Me.picCircle = New System.Windows.Forms.PictureBox()
        Me.pageRect = New System.Windows.Forms.TabPage()
        Me.chkRectMask = New System.Windows.Forms.CheckBox()
        Me.valX = New FZ_CustomControl.ValueSetControl()
        Me.grpRectMask = New System.Windows.Forms.GroupBox()
        Me.valMaskX = New FZ_CustomControl.ValueSetControl()
        Me.picMaskRect = New System.Windows.Forms.PictureBox()
        Me.valMaskY = New FZ_CustomControl.ValueSetControl()
        Me.valY = New FZ_CustomControl.ValueSetControl()
        Me.picRect = New System.Windows.Forms.PictureBox()
        Me.pageDiamond = New System.Windows.Forms.TabPage()
        Me.chkDiamondMask = New System.Windows.Forms.CheckBox()
        Me.valDX = New FZ_CustomControl.ValueSetControl()
        Me.grpDiamondMask = New System.Windows.Forms.GroupBox()
        Me.valDMaskX = New FZ_CustomControl.ValueSetControl()
        Me.picMaskDiamond = New System.Windows.Forms.PictureBox()
        Me.valDMaskY = New FZ_CustomControl.ValueSetControl()
        Me.valDY = New FZ_CustomControl.ValueSetControl()
        Me.picDiamond = New System.Windows.Forms.PictureBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.valAngle = New FZ_CustomControl.ValueSetControl()
        Me.stdMain = New FZ_CustomControl.StandardSet()
        Me.grpLocation = New System.Windows.Forms.GroupBox()
        Me.lblAngle = New System.Windows.Forms.Label()
        Me.btnRegist = New System.Windows.Forms.Button()
        Me.valOffset = New FZ_CustomControl.ValueSetControl()
        Me.valSmooth = New FZ_CustomControl.ValueSetControl()
        Me.lblOffset = New System.Windows.Forms.Label()
        Me.lblSmooth = New System.Windows.Forms.Label()
        Me.lblForeColor = New System.Windows.Forms.Label()
        Me.valForeColor = New FZ_CustomControl.ValueSetControl()
        Me.valBackColor = New FZ_CustomControl.ValueSetControl()
        Me.lblBackColor = New System.Windows.Forms.Label()
        Me.pnlForeColor = New System.Windows.Forms.Panel()
        Me.pnlBackColor = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.menuDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkSaveImage = New System.Windows.Forms.CheckBox()
        Me.tabShape.SuspendLayout()
        Me.pageCross.SuspendLayout()
        Me.grpCrossMask.SuspendLayout()
        CType(Me.picCrossMask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCross, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageCircle.SuspendLayout()
        Me.grpCircleMask.SuspendLayout()
        CType(Me.picMaskCircle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCircle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageRect.SuspendLayout()
        Me.grpRectMask.SuspendLayout()
        CType(Me.picMaskRect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageDiamond.SuspendLayout()
        Me.grpDiamondMask.SuspendLayout()
        CType(Me.picMaskDiamond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDiamond, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLocation.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabShape
        '
        Me.tabShape.Controls.Add(Me.pageCross)
        Me.tabShape.Controls.Add(Me.pageCircle)
        Me.tabShape.Controls.Add(Me.pageRect)
        Me.tabShape.Controls.Add(Me.pageDiamond)
        Me.tabShape.ImageList = Me.ImageList1
        Me.tabShape.Location = New System.Drawing.Point(0, 24)
        Me.tabShape.Name = "tabShape"
        Me.tabShape.SelectedIndex = 0
        Me.tabShape.Size = New System.Drawing.Size(338, 324)
        Me.tabShape.TabIndex = 1
        '
        'pageCross
        '
        Me.pageCross.Controls.Add(Me.chkCrossMask)
        Me.pageCross.Controls.Add(Me.valXLineLength)
        Me.pageCross.Controls.Add(Me.valXLineWidth)
        Me.pageCross.Controls.Add(Me.grpCrossMask)
        Me.pageCross.Controls.Add(Me.picCross)
        Me.pageCross.Controls.Add(Me.valYLineWidth)
        Me.pageCross.Controls.Add(Me.valYLineLength)
        Me.pageCross.ImageIndex = 1
        Me.pageCross.Location = New System.Drawing.Point(4, 23)
        Me.pageCross.Name = "pageCross"
        Me.pageCross.Padding = New System.Windows.Forms.Padding(3)
        Me.pageCross.Size = New System.Drawing.Size(330, 297)
        Me.pageCross.TabIndex = 0
        Me.pageCross.Text = "cross"
        '
        'chkCrossMask
        '
        Me.chkCrossMask.AutoSize = True
        Me.chkCrossMask.Location = New System.Drawing.Point(8, 138)
        Me.chkCrossMask.Name = "chkCrossMask"
        Me.chkCrossMask.Size = New System.Drawing.Size(48, 16)
        Me.chkCrossMask.TabIndex = 2
        Me.chkCrossMask.Text = "mask"
        Me.chkCrossMask.UseVisualStyleBackColor = True
        '
        'valXLineLength
        '
        Me.valXLineLength.AdjustMode = FZ_CustomControl.ARRAYSTYLE.OFF
        Me.valXLineLength.BackColor = System.Drawing.SystemColors.Control
        Me.valXLineLength.DataIdent = ""
        Me.valXLineLength.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valXLineLength.DecimalDigits = 0
        Me.valXLineLength.Interval = 100
        Me.valXLineLength.Location = New System.Drawing.Point(112, 7)
        Me.valXLineLength.MaxValue = 9999.0R
        Me.valXLineLength.MinValue = 0.0R
        Me.valXLineLength.Name = "valXLineLength"
        Me.valXLineLength.PushChange = 1.0R
        Me.valXLineLength.PushMargin = 500
        Me.valXLineLength.RefreshWindow = Nothing
        Me.valXLineLength.Size = New System.Drawing.Size(111, 25)
        Me.valXLineLength.StopChangeEvent = True
        Me.valXLineLength.TabIndex = 4
        Me.valXLineLength.Text = "ValueSetControl3"
        Me.valXLineLength.TextIdent = ""
        Me.valXLineLength.TransparentBackground = True
        Me.valXLineLength.UnitNo = -1
        Me.valXLineLength.Value = 100.0R
        '
        'valXLineWidth
        '
        Me.valXLineWidth.AdjustMode = FZ_CustomControl.ARRAYSTYLE.ON
        Me.valXLineWidth.BackColor = System.Drawing.SystemColors.Control
        Me.valXLineWidth.DataIdent = ""
        Me.valXLineWidth.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valXLineWidth.DecimalDigits = 0
        Me.valXLineWidth.Interval = 100
        Me.valXLineWidth.Location = New System.Drawing.Point(37, 48)
        Me.valXLineWidth.MaxValue = 9999.0R
        Me.valXLineWidth.MinValue = 0.0R
        Me.valXLineWidth.Name = "valXLineWidth"
        Me.valXLineWidth.PushChange = 1.0R
        Me.valXLineWidth.PushMargin = 500
        Me.valXLineWidth.RefreshWindow = Nothing
        Me.valXLineWidth.Size = New System.Drawing.Size(86, 50)
        Me.valXLineWidth.StopChangeEvent = True
        Me.valXLineWidth.TabIndex = 6
        Me.valXLineWidth.Text = "ValueSetControl7"
        Me.valXLineWidth.TextIdent = ""
        Me.valXLineWidth.TransparentBackground = True
        Me.valXLineWidth.UnitNo = -1
        Me.valXLineWidth.Value = 20.0R
        '
        'grpCrossMask
        '
        Me.grpCrossMask.Controls.Add(Me.valMaskXLineWidth)
        Me.grpCrossMask.Controls.Add(Me.valMaskYLineWidth)
        Me.grpCrossMask.Controls.Add(Me.valMaskXLineLength)
        Me.grpCrossMask.Controls.Add(Me.picCrossMask)
        Me.grpCrossMask.Controls.Add(Me.valMaskYLineLength)
        Me.grpCrossMask.Location = New System.Drawing.Point(4, 138)
        Me.grpCrossMask.Name = "grpCrossMask"
        Me.grpCrossMask.Size = New System.Drawing.Size(316, 152)
        Me.grpCrossMask.TabIndex = 4
        Me.grpCrossMask.TabStop = False
        '
        'valMaskXLineWidth
        '
        Me.valMaskXLineWidth.AdjustMode = FZ_CustomControl.ARRAYSTYLE.ON
        Me.valMaskXLineWidth.BackColor = System.Drawing.SystemColors.Control
        Me.valMaskXLineWidth.DataIdent = ""
        Me.valMaskXLineWidth.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valMaskXLineWidth.DecimalDigits = 0
        Me.valMaskXLineWidth.Interval = 100
        Me.valMaskXLineWidth.Location = New System.Drawing.Point(32, 54)
        Me.valMaskXLineWidth.MaxValue = 9999.0R
        Me.valMaskXLineWidth.MinValue = 0.0R
        Me.valMaskXLineWidth.Name = "valMaskXLineWidth"
        Me.valMaskXLineWidth.PushChange = 1.0R
        Me.valMaskXLineWidth.PushMargin = 500
        Me.valMaskXLineWidth.RefreshWindow = Nothing
        Me.valMaskXLineWidth.Size = New System.Drawing.Size(86, 50)
        Me.valMaskXLineWidth.StopChangeEvent = True
        Me.valMaskXLineWidth.TabIndex = 8
        Me.valMaskXLineWidth.Text = "ValueSetControl7"
        Me.valMaskXLineWidth.TextIdent = ""
        Me.valMaskXLineWidth.TransparentBackground = True
        Me.valMaskXLineWidth.UnitNo = -1
        Me.valMaskXLineWidth.Value = 20.0R
        '
        'valMaskYLineWidth
        '
        Me.valMaskYLineWidth.AdjustMode = FZ_CustomControl.ARRAYSTYLE.OFF
        Me.valMaskYLineWidth.BackColor = System.Drawing.SystemColors.Control
        Me.valMaskYLineWidth.DataIdent = ""
        Me.valMaskYLineWidth.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valMaskYLineWidth.DecimalDigits = 0
        Me.valMaskYLineWidth.Interval = 100
        Me.valMaskYLineWidth.Location = New System.Drawing.Point(109, 118)
        Me.valMaskYLineWidth.MaxValue = 9999.0R
        Me.valMaskYLineWidth.MinValue = 0.0R
        Me.valMaskYLineWidth.Name = "valMaskYLineWidth"
        Me.valMaskYLineWidth.PushChange = 1.0R
        Me.valMaskYLineWidth.PushMargin = 500
        Me.valMaskYLineWidth.RefreshWindow = Nothing
        Me.valMaskYLineWidth.Size = New System.Drawing.Size(111, 25)
        Me.valMaskYLineWidth.StopChangeEvent = True
        Me.valMaskYLineWidth.TabIndex = 7
        Me.valMaskYLineWidth.Text = "ValueSetControl3"
        Me.valMaskYLineWidth.TextIdent = ""
        Me.valMaskYLineWidth.TransparentBackground = True
        Me.valMaskYLineWidth.UnitNo = -1
        Me.valMaskYLineWidth.Value = 20.0R
        '
        'valMaskXLineLength
        '
        Me.valMaskXLineLength.AdjustMode = FZ_CustomControl.ARRAYSTYLE.OFF
        Me.valMaskXLineLength.BackColor = System.Drawing.SystemColors.Control
        Me.valMaskXLineLength.DataIdent = ""
        Me.valMaskXLineLength.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valMaskXLineLength.DecimalDigits = 0
        Me.valMaskXLineLength.Interval = 100
        Me.valMaskXLineLength.Location = New System.Drawing.Point(109, 13)
        Me.valMaskXLineLength.MaxValue = 9999.0R
        Me.valMaskXLineLength.MinValue = 0.0R
        Me.valMaskXLineLength.Name = "valMaskXLineLength"
        Me.valMaskXLineLength.PushChange = 1.0R
        Me.valMaskXLineLength.PushMargin = 500
        Me.valMaskXLineLength.RefreshWindow = Nothing
        Me.valMaskXLineLength.Size = New System.Drawing.Size(111, 25)
        Me.valMaskXLineLength.StopChangeEvent = True
        Me.valMaskXLineLength.TabIndex = 6
        Me.valMaskXLineLength.Text = "ValueSetControl3"
        Me.valMaskXLineLength.TextIdent = ""
        Me.valMaskXLineLength.TransparentBackground = True
        Me.valMaskXLineLength.UnitNo = -1
        Me.valMaskXLineLength.Value = 100.0R
        '
        'picCrossMask
        '
        Me.picCrossMask.Image = My.Resources.Resources.CrossMask_description
        Me.picCrossMask.Location = New System.Drawing.Point(125, 38)
        Me.picCrossMask.Name = "picCrossMask"
        Me.picCrossMask.Size = New System.Drawing.Size(80, 80)
        Me.picCrossMask.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCrossMask.TabIndex = 0
        Me.picCrossMask.TabStop = False
        '
        'valMaskYLineLength
        '
        Me.valMaskYLineLength.AdjustMode = FZ_CustomControl.ARRAYSTYLE.ON
        Me.valMaskYLineLength.BackColor = System.Drawing.SystemColors.Control
        Me.valMaskYLineLength.DataIdent = ""
        Me.valMaskYLineLength.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valMaskYLineLength.DecimalDigits = 0
        Me.valMaskYLineLength.Interval = 100
        Me.valMaskYLineLength.Location = New System.Drawing.Point(211, 54)
        Me.valMaskYLineLength.MaxValue = 9999.0R
        Me.valMaskYLineLength.MinValue = 0.0R
        Me.valMaskYLineLength.Name = "valMaskYLineLength"
        Me.valMaskYLineLength.PushChange = 1.0R
        Me.valMaskYLineLength.PushMargin = 500
        Me.valMaskYLineLength.RefreshWindow = Nothing
        Me.valMaskYLineLength.Size = New System.Drawing.Size(86, 50)
        Me.valMaskYLineLength.StopChangeEvent = True
        Me.valMaskYLineLength.TabIndex = 5
        Me.valMaskYLineLength.Text = "ValueSetControl3"
        Me.valMaskYLineLength.TextIdent = ""
        Me.valMaskYLineLength.TransparentBackground = True
        Me.valMaskYLineLength.UnitNo = -1
        Me.valMaskYLineLength.Value = 100.0R
        '
        'picCross
        '
        Me.picCross.Image = My.Resources.Resources.Cross_description
        Me.picCross.Location = New System.Drawing.Point(128, 32)
        Me.picCross.Name = "picCross"
        Me.picCross.Size = New System.Drawing.Size(80, 80)
        Me.picCross.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCross.TabIndex = 0
        Me.picCross.TabStop = False
        '
        'valYLineWidth
        '
        Me.valYLineWidth.AdjustMode = FZ_CustomControl.ARRAYSTYLE.OFF
        Me.valYLineWidth.BackColor = System.Drawing.SystemColors.Control
        Me.valYLineWidth.DataIdent = ""
        Me.valYLineWidth.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valYLineWidth.DecimalDigits = 0
        Me.valYLineWidth.Interval = 100
        Me.valYLineWidth.Location = New System.Drawing.Point(112, 112)
        Me.valYLineWidth.MaxValue = 9999.0R
        Me.valYLineWidth.MinValue = 0.0R
        Me.valYLineWidth.Name = "valYLineWidth"
        Me.valYLineWidth.PushChange = 1.0R
        Me.valYLineWidth.PushMargin = 500
        Me.valYLineWidth.RefreshWindow = Nothing
        Me.valYLineWidth.Size = New System.Drawing.Size(111, 25)
        Me.valYLineWidth.StopChangeEvent = True
        Me.valYLineWidth.TabIndex = 5
        Me.valYLineWidth.Text = "ValueSetControl3"
        Me.valYLineWidth.TextIdent = ""
        Me.valYLineWidth.TransparentBackground = True
        Me.valYLineWidth.UnitNo = -1
        Me.valYLineWidth.Value = 20.0R
        '
        'valYLineLength
        '
        Me.valYLineLength.AdjustMode = FZ_CustomControl.ARRAYSTYLE.ON
        Me.valYLineLength.BackColor = System.Drawing.SystemColors.Control
        Me.valYLineLength.DataIdent = ""
        Me.valYLineLength.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valYLineLength.DecimalDigits = 0
        Me.valYLineLength.Interval = 100
        Me.valYLineLength.Location = New System.Drawing.Point(213, 48)
        Me.valYLineLength.MaxValue = 9999.0R
        Me.valYLineLength.MinValue = 0.0R
        Me.valYLineLength.Name = "valYLineLength"
        Me.valYLineLength.PushChange = 1.0R
        Me.valYLineLength.PushMargin = 500
        Me.valYLineLength.RefreshWindow = Nothing
        Me.valYLineLength.Size = New System.Drawing.Size(86, 50)
        Me.valYLineLength.StopChangeEvent = True
        Me.valYLineLength.TabIndex = 5
        Me.valYLineLength.Text = "ValueSetControl3"
        Me.valYLineLength.TextIdent = ""
        Me.valYLineLength.TransparentBackground = True
        Me.valYLineLength.UnitNo = -1
        Me.valYLineLength.Value = 100.0R
        '
        'pageCircle
        '
        Me.pageCircle.Controls.Add(Me.chkCircleMask)
        Me.pageCircle.Controls.Add(Me.valRadius)
        Me.pageCircle.Controls.Add(Me.grpCircleMask)
        Me.pageCircle.Controls.Add(Me.picCircle)
        Me.pageCircle.ImageIndex = 0
        Me.pageCircle.Location = New System.Drawing.Point(4, 23)
        Me.pageCircle.Name = "pageCircle"
        Me.pageCircle.Padding = New System.Windows.Forms.Padding(3)
        Me.pageCircle.Size = New System.Drawing.Size(330, 297)
        Me.pageCircle.TabIndex = 1
        Me.pageCircle.Text = "circle"
        '
        'chkCircleMask
        '
        Me.chkCircleMask.AutoSize = True
        Me.chkCircleMask.Location = New System.Drawing.Point(8, 138)
        Me.chkCircleMask.Name = "chkCircleMask"
        Me.chkCircleMask.Size = New System.Drawing.Size(48, 16)
        Me.chkCircleMask.TabIndex = 2
        Me.chkCircleMask.Text = "mask"
        Me.chkCircleMask.UseVisualStyleBackColor = True
        '
        'valRadius
        '
        Me.valRadius.AdjustMode = FZ_CustomControl.ARRAYSTYLE.OFF
        Me.valRadius.BackColor = System.Drawing.SystemColors.Control
        Me.valRadius.DataIdent = ""
        Me.valRadius.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valRadius.DecimalDigits = 0
        Me.valRadius.Interval = 100
        Me.valRadius.Location = New System.Drawing.Point(112, 7)
        Me.valRadius.MaxValue = 9999.0R
        Me.valRadius.MinValue = 0.0R
        Me.valRadius.Name = "valRadius"
        Me.valRadius.PushChange = 1.0R
        Me.valRadius.PushMargin = 500
        Me.valRadius.RefreshWindow = Nothing
        Me.valRadius.Size = New System.Drawing.Size(111, 25)
        Me.valRadius.StopChangeEvent = True
        Me.valRadius.TabIndex = 9
        Me.valRadius.Text = "ValueSetControl3"
        Me.valRadius.TextIdent = ""
        Me.valRadius.TransparentBackground = True
        Me.valRadius.UnitNo = -1
        Me.valRadius.Value = 100.0R
        '
        'grpCircleMask
        '
        Me.grpCircleMask.Controls.Add(Me.valMaskRadius)
        Me.grpCircleMask.Controls.Add(Me.picMaskCircle)
        Me.grpCircleMask.Location = New System.Drawing.Point(4, 138)
        Me.grpCircleMask.Name = "grpCircleMask"
        Me.grpCircleMask.Size = New System.Drawing.Size(316, 152)
        Me.grpCircleMask.TabIndex = 8
        Me.grpCircleMask.TabStop = False
        '
        'valMaskRadius
        '
        Me.valMaskRadius.AdjustMode = FZ_CustomControl.ARRAYSTYLE.OFF
        Me.valMaskRadius.BackColor = System.Drawing.SystemColors.Control
        Me.valMaskRadius.DataIdent = ""
        Me.valMaskRadius.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valMaskRadius.DecimalDigits = 0
        Me.valMaskRadius.Interval = 100
        Me.valMaskRadius.Location = New System.Drawing.Point(109, 13)
        Me.valMaskRadius.MaxValue = 9999.0R
        Me.valMaskRadius.MinValue = 0.0R
        Me.valMaskRadius.Name = "valMaskRadius"
        Me.valMaskRadius.PushChange = 1.0R
        Me.valMaskRadius.PushMargin = 500
        Me.valMaskRadius.RefreshWindow = Nothing
        Me.valMaskRadius.Size = New System.Drawing.Size(111, 25)
        Me.valMaskRadius.StopChangeEvent = True
        Me.valMaskRadius.TabIndex = 6
        Me.valMaskRadius.Text = "ValueSetControl3"
        Me.valMaskRadius.TextIdent = ""
        Me.valMaskRadius.TransparentBackground = True
        Me.valMaskRadius.UnitNo = -1
        Me.valMaskRadius.Value = 100.0R
        '
        'picMaskCircle
        '
        Me.picMaskCircle.Image = My.Resources.Resources.CircleMask_description
        Me.picMaskCircle.Location = New System.Drawing.Point(125, 38)
        Me.picMaskCircle.Name = "picMaskCircle"
        Me.picMaskCircle.Size = New System.Drawing.Size(80, 80)
        Me.picMaskCircle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMaskCircle.TabIndex = 0
        Me.picMaskCircle.TabStop = False
        '
        'picCircle
        '
        Me.picCircle.Image = My.Resources.Resources.Circle_description
        Me.picCircle.Location = New System.Drawing.Point(128, 32)
        Me.picCircle.Name = "picCircle"
        Me.picCircle.Size = New System.Drawing.Size(80, 80)
        Me.picCircle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCircle.TabIndex = 7
        Me.picCircle.TabStop = False
        '
        'pageRect
        '
        Me.pageRect.Controls.Add(Me.chkRectMask)
        Me.pageRect.Controls.Add(Me.valX)
        Me.pageRect.Controls.Add(Me.grpRectMask)
        Me.pageRect.Controls.Add(Me.valY)
        Me.pageRect.Controls.Add(Me.picRect)
        Me.pageRect.ImageIndex = 3
        Me.pageRect.Location = New System.Drawing.Point(4, 23)
        Me.pageRect.Name = "pageRect"
        Me.pageRect.Padding = New System.Windows.Forms.Padding(3)
        Me.pageRect.Size = New System.Drawing.Size(330, 297)
        Me.pageRect.TabIndex = 2
        Me.pageRect.Text = "rectangle"
        '
        'chkRectMask
        '
        Me.chkRectMask.AutoSize = True
        Me.chkRectMask.Location = New System.Drawing.Point(8, 138)
        Me.chkRectMask.Name = "chkRectMask"
        Me.chkRectMask.Size = New System.Drawing.Size(48, 16)
        Me.chkRectMask.TabIndex = 2
        Me.chkRectMask.Text = "mask"
        Me.chkRectMask.UseVisualStyleBackColor = True
        '
        'valX
        '
        Me.valX.AdjustMode = FZ_CustomControl.ARRAYSTYLE.OFF
        Me.valX.BackColor = System.Drawing.SystemColors.Control
        Me.valX.DataIdent = ""
        Me.valX.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valX.DecimalDigits = 0
        Me.valX.Interval = 100
        Me.valX.Location = New System.Drawing.Point(112, 7)
        Me.valX.MaxValue = 9999.0R
        Me.valX.MinValue = 0.0R
        Me.valX.Name = "valX"
        Me.valX.PushChange = 1.0R
        Me.valX.PushMargin = 500
        Me.valX.RefreshWindow = Nothing
        Me.valX.Size = New System.Drawing.Size(111, 25)
        Me.valX.StopChangeEvent = True
        Me.valX.TabIndex = 9
        Me.valX.Text = "ValueSetControl3"
        Me.valX.TextIdent = ""
        Me.valX.TransparentBackground = True
        Me.valX.UnitNo = -1
        Me.valX.Value = 100.0R
        '
        'grpRectMask
        '
        Me.grpRectMask.Controls.Add(Me.valMaskX)
        Me.grpRectMask.Controls.Add(Me.picMaskRect)
        Me.grpRectMask.Controls.Add(Me.valMaskY)
        Me.grpRectMask.Location = New System.Drawing.Point(4, 138)
        Me.grpRectMask.Name = "grpRectMask"
        Me.grpRectMask.Size = New System.Drawing.Size(316, 152)
        Me.grpRectMask.TabIndex = 8
        Me.grpRectMask.TabStop = False
        '
        'valMaskX
        '
        Me.valMaskX.AdjustMode = FZ_CustomControl.ARRAYSTYLE.OFF
        Me.valMaskX.BackColor = System.Drawing.SystemColors.Control
        Me.valMaskX.DataIdent = ""
        Me.valMaskX.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valMaskX.DecimalDigits = 0
        Me.valMaskX.Interval = 100
        Me.valMaskX.Location = New System.Drawing.Point(109, 13)
        Me.valMaskX.MaxValue = 9999.0R
        Me.valMaskX.MinValue = 0.0R
        Me.valMaskX.Name = "valMaskX"
        Me.valMaskX.PushChange = 1.0R
        Me.valMaskX.PushMargin = 500
        Me.valMaskX.RefreshWindow = Nothing
        Me.valMaskX.Size = New System.Drawing.Size(111, 25)
        Me.valMaskX.StopChangeEvent = True
        Me.valMaskX.TabIndex = 6
        Me.valMaskX.Text = "ValueSetControl3"
        Me.valMaskX.TextIdent = ""
        Me.valMaskX.TransparentBackground = True
        Me.valMaskX.UnitNo = -1
        Me.valMaskX.Value = 100.0R
        '
        'picMaskRect
        '
        Me.picMaskRect.Image = My.Resources.Resources.RectMask_rescription
        Me.picMaskRect.Location = New System.Drawing.Point(125, 38)
        Me.picMaskRect.Name = "picMaskRect"
        Me.picMaskRect.Size = New System.Drawing.Size(80, 80)
        Me.picMaskRect.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMaskRect.TabIndex = 0
        Me.picMaskRect.TabStop = False
        '
        'valMaskY
        '
        Me.valMaskY.AdjustMode = FZ_CustomControl.ARRAYSTYLE.ON
        Me.valMaskY.BackColor = System.Drawing.SystemColors.Control
        Me.valMaskY.DataIdent = ""
        Me.valMaskY.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valMaskY.DecimalDigits = 0
        Me.valMaskY.Interval = 100
        Me.valMaskY.Location = New System.Drawing.Point(211, 54)
        Me.valMaskY.MaxValue = 9999.0R
        Me.valMaskY.MinValue = 0.0R
        Me.valMaskY.Name = "valMaskY"
        Me.valMaskY.PushChange = 1.0R
        Me.valMaskY.PushMargin = 500
        Me.valMaskY.RefreshWindow = Nothing
        Me.valMaskY.Size = New System.Drawing.Size(86, 50)
        Me.valMaskY.StopChangeEvent = True
        Me.valMaskY.TabIndex = 5
        Me.valMaskY.Text = "ValueSetControl3"
        Me.valMaskY.TextIdent = ""
        Me.valMaskY.TransparentBackground = True
        Me.valMaskY.UnitNo = -1
        Me.valMaskY.Value = 100.0R
        '
        'valY
        '
        Me.valY.AdjustMode = FZ_CustomControl.ARRAYSTYLE.ON
        Me.valY.BackColor = System.Drawing.SystemColors.Control
        Me.valY.DataIdent = ""
        Me.valY.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valY.DecimalDigits = 0
        Me.valY.Interval = 100
        Me.valY.Location = New System.Drawing.Point(213, 48)
        Me.valY.MaxValue = 9999.0R
        Me.valY.MinValue = 0.0R
        Me.valY.Name = "valY"
        Me.valY.PushChange = 1.0R
        Me.valY.PushMargin = 500
        Me.valY.RefreshWindow = Nothing
        Me.valY.Size = New System.Drawing.Size(86, 50)
        Me.valY.StopChangeEvent = True
        Me.valY.TabIndex = 11
        Me.valY.Text = "ValueSetControl3"
        Me.valY.TextIdent = ""
        Me.valY.TransparentBackground = True
        Me.valY.UnitNo = -1
        Me.valY.Value = 100.0R
        '
        'picRect
        '
        Me.picRect.Image = My.Resources.Resources.Rect_rescription
        Me.picRect.Location = New System.Drawing.Point(128, 32)
        Me.picRect.Name = "picRect"
        Me.picRect.Size = New System.Drawing.Size(80, 80)
        Me.picRect.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRect.TabIndex = 7
        Me.picRect.TabStop = False
        '
        'pageDiamond
        '
        Me.pageDiamond.Controls.Add(Me.chkDiamondMask)
        Me.pageDiamond.Controls.Add(Me.valDX)
        Me.pageDiamond.Controls.Add(Me.grpDiamondMask)
        Me.pageDiamond.Controls.Add(Me.valDY)
        Me.pageDiamond.Controls.Add(Me.picDiamond)
        Me.pageDiamond.ImageIndex = 2
        Me.pageDiamond.Location = New System.Drawing.Point(4, 23)
        Me.pageDiamond.Name = "pageDiamond"
        Me.pageDiamond.Padding = New System.Windows.Forms.Padding(3)
        Me.pageDiamond.Size = New System.Drawing.Size(330, 297)
        Me.pageDiamond.TabIndex = 3
        Me.pageDiamond.Text = "diamond"
        '
        'chkDiamondMask
        '
        Me.chkDiamondMask.AutoSize = True
        Me.chkDiamondMask.Location = New System.Drawing.Point(8, 138)
        Me.chkDiamondMask.Name = "chkDiamondMask"
        Me.chkDiamondMask.Size = New System.Drawing.Size(48, 16)
        Me.chkDiamondMask.TabIndex = 2
        Me.chkDiamondMask.Text = "mask"
        Me.chkDiamondMask.UseVisualStyleBackColor = True
        '
        'valDX
        '
        Me.valDX.AdjustMode = FZ_CustomControl.ARRAYSTYLE.OFF
        Me.valDX.BackColor = System.Drawing.SystemColors.Control
        Me.valDX.DataIdent = ""
        Me.valDX.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valDX.DecimalDigits = 0
        Me.valDX.Interval = 100
        Me.valDX.Location = New System.Drawing.Point(112, 7)
        Me.valDX.MaxValue = 9999.0R
        Me.valDX.MinValue = 0.0R
        Me.valDX.Name = "valDX"
        Me.valDX.PushChange = 1.0R
        Me.valDX.PushMargin = 500
        Me.valDX.RefreshWindow = Nothing
        Me.valDX.Size = New System.Drawing.Size(111, 25)
        Me.valDX.StopChangeEvent = True
        Me.valDX.TabIndex = 14
        Me.valDX.Text = "ValueSetControl3"
        Me.valDX.TextIdent = ""
        Me.valDX.TransparentBackground = True
        Me.valDX.UnitNo = -1
        Me.valDX.Value = 100.0R
        '
        'grpDiamondMask
        '
        Me.grpDiamondMask.Controls.Add(Me.valDMaskX)
        Me.grpDiamondMask.Controls.Add(Me.picMaskDiamond)
        Me.grpDiamondMask.Controls.Add(Me.valDMaskY)
        Me.grpDiamondMask.Location = New System.Drawing.Point(4, 138)
        Me.grpDiamondMask.Name = "grpDiamondMask"
        Me.grpDiamondMask.Size = New System.Drawing.Size(316, 152)
        Me.grpDiamondMask.TabIndex = 13
        Me.grpDiamondMask.TabStop = False
        '
        'valDMaskX
        '
        Me.valDMaskX.AdjustMode = FZ_CustomControl.ARRAYSTYLE.OFF
        Me.valDMaskX.BackColor = System.Drawing.SystemColors.Control
        Me.valDMaskX.DataIdent = ""
        Me.valDMaskX.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valDMaskX.DecimalDigits = 0
        Me.valDMaskX.Interval = 100
        Me.valDMaskX.Location = New System.Drawing.Point(109, 13)
        Me.valDMaskX.MaxValue = 9999.0R
        Me.valDMaskX.MinValue = 0.0R
        Me.valDMaskX.Name = "valDMaskX"
        Me.valDMaskX.PushChange = 1.0R
        Me.valDMaskX.PushMargin = 500
        Me.valDMaskX.RefreshWindow = Nothing
        Me.valDMaskX.Size = New System.Drawing.Size(111, 25)
        Me.valDMaskX.StopChangeEvent = True
        Me.valDMaskX.TabIndex = 6
        Me.valDMaskX.Text = "ValueSetControl3"
        Me.valDMaskX.TextIdent = ""
        Me.valDMaskX.TransparentBackground = True
        Me.valDMaskX.UnitNo = -1
        Me.valDMaskX.Value = 100.0R
        '
        'picMaskDiamond
        '
        Me.picMaskDiamond.Image = My.Resources.Resources.DiamondMask_description
        Me.picMaskDiamond.Location = New System.Drawing.Point(125, 38)
        Me.picMaskDiamond.Name = "picMaskDiamond"
        Me.picMaskDiamond.Size = New System.Drawing.Size(80, 80)
        Me.picMaskDiamond.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMaskDiamond.TabIndex = 0
        Me.picMaskDiamond.TabStop = False
        '
        'valDMaskY
        '
        Me.valDMaskY.AdjustMode = FZ_CustomControl.ARRAYSTYLE.ON
        Me.valDMaskY.BackColor = System.Drawing.SystemColors.Control
        Me.valDMaskY.DataIdent = ""
        Me.valDMaskY.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valDMaskY.DecimalDigits = 0
        Me.valDMaskY.Interval = 100
        Me.valDMaskY.Location = New System.Drawing.Point(211, 54)
        Me.valDMaskY.MaxValue = 9999.0R
        Me.valDMaskY.MinValue = 0.0R
        Me.valDMaskY.Name = "valDMaskY"
        Me.valDMaskY.PushChange = 1.0R
        Me.valDMaskY.PushMargin = 500
        Me.valDMaskY.RefreshWindow = Nothing
        Me.valDMaskY.Size = New System.Drawing.Size(86, 50)
        Me.valDMaskY.StopChangeEvent = True
        Me.valDMaskY.TabIndex = 5
        Me.valDMaskY.Text = "ValueSetControl3"
        Me.valDMaskY.TextIdent = ""
        Me.valDMaskY.TransparentBackground = True
        Me.valDMaskY.UnitNo = -1
        Me.valDMaskY.Value = 100.0R
        '
        'valDY
        '
        Me.valDY.AdjustMode = FZ_CustomControl.ARRAYSTYLE.ON
        Me.valDY.BackColor = System.Drawing.SystemColors.Control
        Me.valDY.DataIdent = ""
        Me.valDY.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valDY.DecimalDigits = 0
        Me.valDY.Interval = 100
        Me.valDY.Location = New System.Drawing.Point(213, 48)
        Me.valDY.MaxValue = 9999.0R
        Me.valDY.MinValue = 0.0R
        Me.valDY.Name = "valDY"
        Me.valDY.PushChange = 1.0R
        Me.valDY.PushMargin = 500
        Me.valDY.RefreshWindow = Nothing
        Me.valDY.Size = New System.Drawing.Size(86, 50)
        Me.valDY.StopChangeEvent = True
        Me.valDY.TabIndex = 15
        Me.valDY.Text = "ValueSetControl3"
        Me.valDY.TextIdent = ""
        Me.valDY.TransparentBackground = True
        Me.valDY.UnitNo = -1
        Me.valDY.Value = 100.0R
        '
        'picDiamond
        '
        Me.picDiamond.Image = My.Resources.Resources.Diamond_description
        Me.picDiamond.Location = New System.Drawing.Point(128, 32)
        Me.picDiamond.Name = "picDiamond"
        Me.picDiamond.Size = New System.Drawing.Size(80, 80)
        Me.picDiamond.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDiamond.TabIndex = 12
        Me.picDiamond.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Circle_icon.png")
        Me.ImageList1.Images.SetKeyName(1, "Cross_icon.png")
        Me.ImageList1.Images.SetKeyName(2, "Diamond_icon.png")
        Me.ImageList1.Images.SetKeyName(3, "Rect_icon.png")
        '
        'valAngle
        '
        Me.valAngle.AdjustMode = FZ_CustomControl.ARRAYSTYLE.OFF
        Me.valAngle.BackColor = System.Drawing.SystemColors.Control
        Me.valAngle.DataIdent = ""
        Me.valAngle.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valAngle.DecimalDigits = 4
        Me.valAngle.Interval = 100
        Me.valAngle.Location = New System.Drawing.Point(16, 102)
        Me.valAngle.MaxValue = 180.0R
        Me.valAngle.MinValue = -180.0R
        Me.valAngle.Name = "valAngle"
        Me.valAngle.PushChange = 0.1R
        Me.valAngle.PushMargin = 500
        Me.valAngle.RefreshWindow = Nothing
        Me.valAngle.Size = New System.Drawing.Size(147, 25)
        Me.valAngle.StopChangeEvent = True
        Me.valAngle.TabIndex = 5
        Me.valAngle.Text = "ValueSetControl1"
        Me.valAngle.TextIdent = ""
        Me.valAngle.TransparentBackground = True
        Me.valAngle.UnitNo = -1
        Me.valAngle.Value = 0.0R
        '
        'stdMain
        '
        Me.stdMain.BackColor = System.Drawing.SystemColors.Control
        Me.stdMain.DataIdent = ""
        Me.stdMain.DataIdentPosX = ""
        Me.stdMain.DataIdentPosY = ""
        Me.stdMain.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.stdMain.DecimalDigits = 0
        Me.stdMain.ImageWindow = Nothing
        Me.stdMain.Interval = 100
        Me.stdMain.Location = New System.Drawing.Point(15, 14)
        Me.stdMain.MaxX = 639.0R
        Me.stdMain.MaxY = 479.0R
        Me.stdMain.MinX = 0.0R
        Me.stdMain.MinY = 0.0R
        Me.stdMain.Name = "stdMain"
        Me.stdMain.Position = New System.Drawing.Point(0, 0)
        Me.stdMain.PositionX = 0.0R
        Me.stdMain.PositionY = 0.0R
        Me.stdMain.PushChange = 1.0R
        Me.stdMain.PushMargin = 500
        Me.stdMain.RefreshWindow = Nothing
        Me.stdMain.Size = New System.Drawing.Size(297, 90)
        Me.stdMain.StopChangeEvent = True
        Me.stdMain.TabIndex = 6
        Me.stdMain.Text = "StandardSet1"
        Me.stdMain.TextIdent = ""
        Me.stdMain.TransparentBackground = True
        Me.stdMain.UnitNo = -1
        '
        'grpLocation
        '
        Me.grpLocation.Controls.Add(Me.lblAngle)
        Me.grpLocation.Controls.Add(Me.valAngle)
        Me.grpLocation.Controls.Add(Me.stdMain)
        Me.grpLocation.Location = New System.Drawing.Point(10, 472)
        Me.grpLocation.Name = "grpLocation"
        Me.grpLocation.Size = New System.Drawing.Size(320, 136)
        Me.grpLocation.TabIndex = 7
        Me.grpLocation.TabStop = False
        Me.grpLocation.Text = "Location"
        '
        'lblAngle
        '
        Me.lblAngle.AutoSize = True
        Me.lblAngle.Location = New System.Drawing.Point(16, 82)
        Me.lblAngle.Name = "lblAngle"
        Me.lblAngle.Size = New System.Drawing.Size(35, 12)
        Me.lblAngle.TabIndex = 15
        Me.lblAngle.Text = "Angle"
        '
        'btnRegist
        '
        Me.btnRegist.Image = CType(resources.GetObject("btnRegist.Image"), System.Drawing.Image)
        Me.btnRegist.Location = New System.Drawing.Point(248, 632)
        Me.btnRegist.Name = "btnRegist"
        Me.btnRegist.Size = New System.Drawing.Size(80, 32)
        Me.btnRegist.TabIndex = 8
        Me.btnRegist.Text = "Regist"
        Me.btnRegist.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRegist.UseVisualStyleBackColor = True
        '
        'valOffset
        '
        Me.valOffset.AdjustMode = FZ_CustomControl.ARRAYSTYLE.OFF
        Me.valOffset.BackColor = System.Drawing.SystemColors.Control
        Me.valOffset.DataIdent = ""
        Me.valOffset.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valOffset.DecimalDigits = 0
        Me.valOffset.Interval = 100
        Me.valOffset.Location = New System.Drawing.Point(112, 352)
        Me.valOffset.MaxValue = 99.0R
        Me.valOffset.MinValue = 0.0R
        Me.valOffset.Name = "valOffset"
        Me.valOffset.PushChange = 1.0R
        Me.valOffset.PushMargin = 500
        Me.valOffset.RefreshWindow = Nothing
        Me.valOffset.Size = New System.Drawing.Size(120, 25)
        Me.valOffset.StopChangeEvent = True
        Me.valOffset.TabIndex = 9
        Me.valOffset.Text = "ValueSetControl1"
        Me.valOffset.TextIdent = ""
        Me.valOffset.TransparentBackground = True
        Me.valOffset.UnitNo = -1
        Me.valOffset.Value = 99.0R
        '
        'valSmooth
        '
        Me.valSmooth.AdjustMode = FZ_CustomControl.ARRAYSTYLE.OFF
        Me.valSmooth.BackColor = System.Drawing.SystemColors.Control
        Me.valSmooth.DataIdent = ""
        Me.valSmooth.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valSmooth.DecimalDigits = 0
        Me.valSmooth.Interval = 100
        Me.valSmooth.Location = New System.Drawing.Point(112, 382)
        Me.valSmooth.MaxValue = 9.0R
        Me.valSmooth.MinValue = 0.0R
        Me.valSmooth.Name = "valSmooth"
        Me.valSmooth.PushChange = 1.0R
        Me.valSmooth.PushMargin = 500
        Me.valSmooth.RefreshWindow = Nothing
        Me.valSmooth.Size = New System.Drawing.Size(120, 25)
        Me.valSmooth.StopChangeEvent = True
        Me.valSmooth.TabIndex = 9
        Me.valSmooth.Text = "ValueSetControl1"
        Me.valSmooth.TextIdent = ""
        Me.valSmooth.TransparentBackground = True
        Me.valSmooth.UnitNo = -1
        Me.valSmooth.Value = 9.0R
        '
        'lblOffset
        '
        Me.lblOffset.AutoSize = True
        Me.lblOffset.Location = New System.Drawing.Point(16, 357)
        Me.lblOffset.Name = "lblOffset"
        Me.lblOffset.Size = New System.Drawing.Size(41, 12)
        Me.lblOffset.TabIndex = 10
        Me.lblOffset.Text = "Offset"
        '
        'lblSmooth
        '
        Me.lblSmooth.AutoSize = True
        Me.lblSmooth.Location = New System.Drawing.Point(16, 387)
        Me.lblSmooth.Name = "lblSmooth"
        Me.lblSmooth.Size = New System.Drawing.Size(41, 12)
        Me.lblSmooth.TabIndex = 10
        Me.lblSmooth.Text = "Smooth"
        '
        'lblForeColor
        '
        Me.lblForeColor.AutoSize = True
        Me.lblForeColor.Location = New System.Drawing.Point(16, 417)
        Me.lblForeColor.Name = "lblForeColor"
        Me.lblForeColor.Size = New System.Drawing.Size(59, 12)
        Me.lblForeColor.TabIndex = 10
        Me.lblForeColor.Text = "ForeColor"
        '
        'valForeColor
        '
        Me.valForeColor.AdjustMode = FZ_CustomControl.ARRAYSTYLE.OFF
        Me.valForeColor.BackColor = System.Drawing.SystemColors.Control
        Me.valForeColor.DataIdent = ""
        Me.valForeColor.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valForeColor.DecimalDigits = 0
        Me.valForeColor.Interval = 100
        Me.valForeColor.Location = New System.Drawing.Point(112, 412)
        Me.valForeColor.MaxValue = 255.0R
        Me.valForeColor.MinValue = 1.0R
        Me.valForeColor.Name = "valForeColor"
        Me.valForeColor.PushChange = 1.0R
        Me.valForeColor.PushMargin = 500
        Me.valForeColor.RefreshWindow = Nothing
        Me.valForeColor.Size = New System.Drawing.Size(120, 25)
        Me.valForeColor.StopChangeEvent = True
        Me.valForeColor.TabIndex = 13
        Me.valForeColor.Text = "ValueSetControl1"
        Me.valForeColor.TextIdent = ""
        Me.valForeColor.TransparentBackground = True
        Me.valForeColor.UnitNo = -1
        Me.valForeColor.Value = 100.0R
        '
        'valBackColor
        '
        Me.valBackColor.AdjustMode = FZ_CustomControl.ARRAYSTYLE.OFF
        Me.valBackColor.BackColor = System.Drawing.SystemColors.Control
        Me.valBackColor.DataIdent = ""
        Me.valBackColor.DataType = FZ_CustomControl.DATATYPE.TYPE_GENERAL
        Me.valBackColor.DecimalDigits = 0
        Me.valBackColor.Interval = 100
        Me.valBackColor.Location = New System.Drawing.Point(112, 440)
        Me.valBackColor.MaxValue = 255.0R
        Me.valBackColor.MinValue = 1.0R
        Me.valBackColor.Name = "valBackColor"
        Me.valBackColor.PushChange = 1.0R
        Me.valBackColor.PushMargin = 500
        Me.valBackColor.RefreshWindow = Nothing
        Me.valBackColor.Size = New System.Drawing.Size(120, 25)
        Me.valBackColor.StopChangeEvent = True
        Me.valBackColor.TabIndex = 13
        Me.valBackColor.Text = "ValueSetControl1"
        Me.valBackColor.TextIdent = ""
        Me.valBackColor.TransparentBackground = True
        Me.valBackColor.UnitNo = -1
        Me.valBackColor.Value = 100.0R
        '
        'lblBackColor
        '
        Me.lblBackColor.AutoSize = True
        Me.lblBackColor.Location = New System.Drawing.Point(16, 445)
        Me.lblBackColor.Name = "lblBackColor"
        Me.lblBackColor.Size = New System.Drawing.Size(59, 12)
        Me.lblBackColor.TabIndex = 10
        Me.lblBackColor.Text = "BackColor"
        '
        'pnlForeColor
        '
        Me.pnlForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlForeColor.Location = New System.Drawing.Point(240, 412)
        Me.pnlForeColor.Name = "pnlForeColor"
        Me.pnlForeColor.Size = New System.Drawing.Size(64, 25)
        Me.pnlForeColor.TabIndex = 14
        '
        'pnlBackColor
        '
        Me.pnlBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBackColor.Location = New System.Drawing.Point(240, 440)
        Me.pnlBackColor.Name = "pnlBackColor"
        Me.pnlBackColor.Size = New System.Drawing.Size(64, 25)
        Me.pnlBackColor.TabIndex = 14
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuDetail})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(338, 24)
        Me.MenuStrip1.TabIndex = 15
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'menuDetail
        '
        Me.menuDetail.Name = "menuDetail"
        Me.menuDetail.Size = New System.Drawing.Size(49, 20)
        Me.menuDetail.Text = "Detail"
        '
        'chkSaveImage
        '
        Me.chkSaveImage.AutoSize = True
        Me.chkSaveImage.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSaveImage.Location = New System.Drawing.Point(12, 612)
        Me.chkSaveImage.Name = "chkSaveImage"
        Me.chkSaveImage.Size = New System.Drawing.Size(252, 16)
        Me.chkSaveImage.TabIndex = 16
        Me.chkSaveImage.Text = "モデル登録時に再登録用の画像を保存する"
        Me.chkSaveImage.UseVisualStyleBackColor = True
        '
        'ShapeModelWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.chkSaveImage)
        Me.Controls.Add(Me.valForeColor)
        Me.Controls.Add(Me.pnlForeColor)
        Me.Controls.Add(Me.pnlBackColor)
        Me.Controls.Add(Me.valBackColor)
        Me.Controls.Add(Me.grpLocation)
        Me.Controls.Add(Me.lblOffset)
        Me.Controls.Add(Me.valOffset)
        Me.Controls.Add(Me.valSmooth)
        Me.Controls.Add(Me.lblSmooth)
        Me.Controls.Add(Me.lblForeColor)
        Me.Controls.Add(Me.lblBackColor)
        Me.Controls.Add(Me.tabShape)
        Me.Controls.Add(Me.btnRegist)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "ShapeModelWindow"
        Me.Size = New System.Drawing.Size(338, 670)
        Me.tabShape.ResumeLayout(False)
        Me.pageCross.ResumeLayout(False)
        Me.pageCross.PerformLayout()
        Me.grpCrossMask.ResumeLayout(False)
        CType(Me.picCrossMask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCross, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageCircle.ResumeLayout(False)
        Me.pageCircle.PerformLayout()
        Me.grpCircleMask.ResumeLayout(False)
        CType(Me.picMaskCircle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCircle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRect.ResumeLayout(False)
        Me.pageRect.PerformLayout()
        Me.grpRectMask.ResumeLayout(False)
        CType(Me.picMaskRect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageDiamond.ResumeLayout(False)
        Me.pageDiamond.PerformLayout()
        Me.grpDiamondMask.ResumeLayout(False)
        CType(Me.picMaskDiamond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDiamond, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLocation.ResumeLayout(False)
        Me.grpLocation.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabShape As System.Windows.Forms.TabControl
    Friend WithEvents pageCross As System.Windows.Forms.TabPage
    Friend WithEvents pageCircle As System.Windows.Forms.TabPage
    Friend WithEvents pageRect As System.Windows.Forms.TabPage
    Friend WithEvents pageDiamond As System.Windows.Forms.TabPage
    Friend WithEvents chkCrossMask As System.Windows.Forms.CheckBox
    Friend WithEvents picCross As System.Windows.Forms.PictureBox
    Friend WithEvents valXLineWidth As FZ_CustomControl.ValueSetControl
    Friend WithEvents valYLineWidth As FZ_CustomControl.ValueSetControl
    Friend WithEvents valYLineLength As FZ_CustomControl.ValueSetControl
    Friend WithEvents valXLineLength As FZ_CustomControl.ValueSetControl
    Friend WithEvents grpCrossMask As System.Windows.Forms.GroupBox
    Friend WithEvents valMaskXLineWidth As FZ_CustomControl.ValueSetControl
    Friend WithEvents valMaskYLineWidth As FZ_CustomControl.ValueSetControl
    Friend WithEvents valMaskXLineLength As FZ_CustomControl.ValueSetControl
    Friend WithEvents picCrossMask As System.Windows.Forms.PictureBox
    Friend WithEvents valMaskYLineLength As FZ_CustomControl.ValueSetControl
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents valRadius As FZ_CustomControl.ValueSetControl
    Friend WithEvents grpCircleMask As System.Windows.Forms.GroupBox
    Friend WithEvents valMaskRadius As FZ_CustomControl.ValueSetControl
    Friend WithEvents chkCircleMask As System.Windows.Forms.CheckBox
    Friend WithEvents picMaskCircle As System.Windows.Forms.PictureBox
    Friend WithEvents picCircle As System.Windows.Forms.PictureBox
    Friend WithEvents valX As FZ_CustomControl.ValueSetControl
    Friend WithEvents grpRectMask As System.Windows.Forms.GroupBox
    Friend WithEvents valMaskX As FZ_CustomControl.ValueSetControl
    Friend WithEvents chkRectMask As System.Windows.Forms.CheckBox
    Friend WithEvents picMaskRect As System.Windows.Forms.PictureBox
    Friend WithEvents valMaskY As FZ_CustomControl.ValueSetControl
    Friend WithEvents picRect As System.Windows.Forms.PictureBox
    Friend WithEvents valY As FZ_CustomControl.ValueSetControl
    Friend WithEvents valDX As FZ_CustomControl.ValueSetControl
    Friend WithEvents grpDiamondMask As System.Windows.Forms.GroupBox
    Friend WithEvents valDMaskX As FZ_CustomControl.ValueSetControl
    Friend WithEvents chkDiamondMask As System.Windows.Forms.CheckBox
    Friend WithEvents picMaskDiamond As System.Windows.Forms.PictureBox
    Friend WithEvents valDMaskY As FZ_CustomControl.ValueSetControl
    Friend WithEvents valDY As FZ_CustomControl.ValueSetControl
    Friend WithEvents picDiamond As System.Windows.Forms.PictureBox
    Friend WithEvents valAngle As FZ_CustomControl.ValueSetControl
    Friend WithEvents stdMain As FZ_CustomControl.StandardSet
    Friend WithEvents grpLocation As System.Windows.Forms.GroupBox
    Friend WithEvents btnRegist As System.Windows.Forms.Button
    Friend WithEvents valOffset As FZ_CustomControl.ValueSetControl
    Friend WithEvents valSmooth As FZ_CustomControl.ValueSetControl
    Friend WithEvents lblOffset As System.Windows.Forms.Label
    Friend WithEvents lblSmooth As System.Windows.Forms.Label
    Friend WithEvents lblForeColor As System.Windows.Forms.Label
    Friend WithEvents valForeColor As FZ_CustomControl.ValueSetControl
    Friend WithEvents valBackColor As FZ_CustomControl.ValueSetControl
    Friend WithEvents lblBackColor As System.Windows.Forms.Label
    Friend WithEvents pnlForeColor As System.Windows.Forms.Panel
    Friend WithEvents pnlBackColor As System.Windows.Forms.Panel
    Friend WithEvents lblAngle As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents menuDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkSaveImage As System.Windows.Forms.CheckBox

End Class
