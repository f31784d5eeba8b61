<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataSetControl2
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupPanel1 = New FZ_CustomControl.GroupPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.pnlUnitDataIdent2 = New System.Windows.Forms.Panel
        Me.skbUnitDataIdent2 = New FZ_CustomControl.SoftKeyboard
        Me.lblTargetDataIdent2 = New FZ_CustomControl.LabelEx
        Me.pnlUnitDataNo2 = New System.Windows.Forms.Panel
        Me.lblDataNo2 = New FZ_CustomControl.LabelEx
        Me.btnTargetDataNo2 = New FZ_CustomControl.ImageButton
        Me.numTargetDataNo2 = New FZ_CustomControl.NumericBox
        Me.pnlScenevar2 = New System.Windows.Forms.Panel
        Me.txtSceneVar2 = New System.Windows.Forms.TextBox
        Me.btnSceneVar2 = New FZ_CustomControl.ImageButton
        Me.lblSceneVar2 = New FZ_CustomControl.LabelEx
        Me.pnlSystemVar2 = New System.Windows.Forms.Panel
        Me.txtSystemVar2 = New System.Windows.Forms.TextBox
        Me.btnSystemVar2 = New FZ_CustomControl.ImageButton
        Me.lblSystemVar2 = New FZ_CustomControl.LabelEx
        Me.pnlSystemData2 = New System.Windows.Forms.Panel
        Me.lblSysIdentA2 = New FZ_CustomControl.LabelEx
        Me.skbSysIdentB2 = New FZ_CustomControl.SoftKeyboard
        Me.skbSysIdentA2 = New FZ_CustomControl.SoftKeyboard
        Me.lblSysIdentB2 = New FZ_CustomControl.LabelEx
        Me.pnlUnitData2 = New System.Windows.Forms.Panel
        Me.lblUnitNo2 = New FZ_CustomControl.LabelEx
        Me.skbTargetUnitLabel2 = New FZ_CustomControl.SoftKeyboard
        Me.chkTargetUnitLabel2 = New FZ_CustomControl.CheckBoxEx
        Me.cmbTargetUnitNo2 = New FZ_CustomControl.ComboBoxEx
        Me.lblUnitLabel2 = New FZ_CustomControl.LabelEx
        Me.pnlDataType2 = New System.Windows.Forms.Panel
        Me.lblDataType2 = New FZ_CustomControl.LabelEx
        Me.cmbDataType2 = New FZ_CustomControl.ComboBoxEx
        Me.pnlScenevar1 = New System.Windows.Forms.Panel
        Me.txtSceneVar1 = New System.Windows.Forms.TextBox
        Me.btnSceneVar1 = New FZ_CustomControl.ImageButton
        Me.lblSceneVar1 = New FZ_CustomControl.LabelEx
        Me.pnlSystemVar1 = New System.Windows.Forms.Panel
        Me.txtSystemVar1 = New System.Windows.Forms.TextBox
        Me.btnSystemVar1 = New FZ_CustomControl.ImageButton
        Me.lblSystemVar1 = New FZ_CustomControl.LabelEx
        Me.pnlSystemData1 = New System.Windows.Forms.Panel
        Me.lblSysIdentA1 = New FZ_CustomControl.LabelEx
        Me.skbSysIdentB1 = New FZ_CustomControl.SoftKeyboard
        Me.skbSysIdentA1 = New FZ_CustomControl.SoftKeyboard
        Me.lblSysIdentB1 = New FZ_CustomControl.LabelEx
        Me.pnlUnitDataIdent1 = New System.Windows.Forms.Panel
        Me.skbUnitDataIdent1 = New FZ_CustomControl.SoftKeyboard
        Me.lblTargetDataIdent1 = New FZ_CustomControl.LabelEx
        Me.pnlUnitDataNo1 = New System.Windows.Forms.Panel
        Me.lblDataNo1 = New FZ_CustomControl.LabelEx
        Me.btnTargetDataNo1 = New FZ_CustomControl.ImageButton
        Me.numTargetDataNo1 = New FZ_CustomControl.NumericBox
        Me.pnlUnitData1 = New System.Windows.Forms.Panel
        Me.lblUnitNo1 = New FZ_CustomControl.LabelEx
        Me.skbTargetUnitLabel1 = New FZ_CustomControl.SoftKeyboard
        Me.chkTargetUnitLabel1 = New FZ_CustomControl.CheckBoxEx
        Me.cmbTargetUnitNo1 = New FZ_CustomControl.ComboBoxEx
        Me.lblUnitLabel1 = New FZ_CustomControl.LabelEx
        Me.pnlDataType1 = New System.Windows.Forms.Panel
        Me.lblDataType1 = New FZ_CustomControl.LabelEx
        Me.cmbDataType1 = New FZ_CustomControl.ComboBoxEx
        Me.GroupPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlUnitDataIdent2.SuspendLayout()
        Me.pnlUnitDataNo2.SuspendLayout()
        Me.pnlScenevar2.SuspendLayout()
        Me.pnlSystemVar2.SuspendLayout()
        Me.pnlSystemData2.SuspendLayout()
        Me.pnlUnitData2.SuspendLayout()
        Me.pnlDataType2.SuspendLayout()
        Me.pnlScenevar1.SuspendLayout()
        Me.pnlSystemVar1.SuspendLayout()
        Me.pnlSystemData1.SuspendLayout()
        Me.pnlUnitDataIdent1.SuspendLayout()
        Me.pnlUnitDataNo1.SuspendLayout()
        Me.pnlUnitData1.SuspendLayout()
        Me.pnlDataType1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Controls.Add(Me.Panel2)
        Me.GroupPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel1.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel1.FrameWidth = 2
        Me.GroupPanel1.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(357, 560)
        Me.GroupPanel1.TabIndex = 0
        Me.GroupPanel1.TextIdent = ""
        Me.GroupPanel1.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel1.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.GroupPanel1.TitleText = ""
        Me.GroupPanel1.TransparentBackground = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.pnlUnitDataIdent2)
        Me.Panel2.Controls.Add(Me.pnlUnitDataNo2)
        Me.Panel2.Controls.Add(Me.pnlScenevar2)
        Me.Panel2.Controls.Add(Me.pnlSystemVar2)
        Me.Panel2.Controls.Add(Me.pnlSystemData2)
        Me.Panel2.Controls.Add(Me.pnlUnitData2)
        Me.Panel2.Controls.Add(Me.pnlDataType2)
        Me.Panel2.Controls.Add(Me.pnlScenevar1)
        Me.Panel2.Controls.Add(Me.pnlSystemVar1)
        Me.Panel2.Controls.Add(Me.pnlSystemData1)
        Me.Panel2.Controls.Add(Me.pnlUnitDataIdent1)
        Me.Panel2.Controls.Add(Me.pnlUnitDataNo1)
        Me.Panel2.Controls.Add(Me.pnlUnitData1)
        Me.Panel2.Controls.Add(Me.pnlDataType1)
        Me.Panel2.Location = New System.Drawing.Point(6, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(344, 544)
        Me.Panel2.TabIndex = 0
        '
        'pnlUnitDataIdent2
        '
        Me.pnlUnitDataIdent2.Controls.Add(Me.skbUnitDataIdent2)
        Me.pnlUnitDataIdent2.Controls.Add(Me.lblTargetDataIdent2)
        Me.pnlUnitDataIdent2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUnitDataIdent2.Location = New System.Drawing.Point(0, 474)
        Me.pnlUnitDataIdent2.Name = "pnlUnitDataIdent2"
        Me.pnlUnitDataIdent2.Size = New System.Drawing.Size(344, 30)
        Me.pnlUnitDataIdent2.TabIndex = 0
        '
        'skbUnitDataIdent2
        '
        Me.skbUnitDataIdent2.Caption = " "
        Me.skbUnitDataIdent2.DataIdent = ""
        Me.skbUnitDataIdent2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.skbUnitDataIdent2.ForFileName = False
        Me.skbUnitDataIdent2.JapaneseEnabled = True
        Me.skbUnitDataIdent2.Location = New System.Drawing.Point(155, 4)
        Me.skbUnitDataIdent2.MaxLength = 255
        Me.skbUnitDataIdent2.MinLength = 0
        Me.skbUnitDataIdent2.MultiLine = False
        Me.skbUnitDataIdent2.Name = "skbUnitDataIdent2"
        Me.skbUnitDataIdent2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbUnitDataIdent2.ReadOnly = False
        Me.skbUnitDataIdent2.RefreshWindow = Nothing
        Me.skbUnitDataIdent2.Size = New System.Drawing.Size(183, 20)
        Me.skbUnitDataIdent2.StopChangeEvent = True
        Me.skbUnitDataIdent2.TabIndex = 110
        Me.skbUnitDataIdent2.TabStop = False
        Me.skbUnitDataIdent2.Text = "SoftKeyboard21"
        Me.skbUnitDataIdent2.TextIdent = ""
        Me.skbUnitDataIdent2.TextIdentCaption = ""
        Me.skbUnitDataIdent2.TextString = ""
        Me.skbUnitDataIdent2.TransparentBackground = True
        Me.skbUnitDataIdent2.UnitNo = -1
        '
        'lblTargetDataIdent2
        '
        Me.lblTargetDataIdent2.DataIdent = ""
        Me.lblTargetDataIdent2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblTargetDataIdent2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblTargetDataIdent2.Location = New System.Drawing.Point(24, 8)
        Me.lblTargetDataIdent2.Name = "lblTargetDataIdent2"
        Me.lblTargetDataIdent2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTargetDataIdent2.RefreshWindow = Nothing
        Me.lblTargetDataIdent2.Size = New System.Drawing.Size(125, 16)
        Me.lblTargetDataIdent2.StopChangeEvent = True
        Me.lblTargetDataIdent2.TabIndex = 103
        Me.lblTargetDataIdent2.Text = "データ識別名 : "
        Me.lblTargetDataIdent2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTargetDataIdent2.TextIdent = ""
        Me.lblTargetDataIdent2.TransparentBackground = True
        Me.lblTargetDataIdent2.UnitNo = -1
        '
        'pnlUnitDataNo2
        '
        Me.pnlUnitDataNo2.Controls.Add(Me.lblDataNo2)
        Me.pnlUnitDataNo2.Controls.Add(Me.btnTargetDataNo2)
        Me.pnlUnitDataNo2.Controls.Add(Me.numTargetDataNo2)
        Me.pnlUnitDataNo2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUnitDataNo2.Location = New System.Drawing.Point(0, 444)
        Me.pnlUnitDataNo2.Name = "pnlUnitDataNo2"
        Me.pnlUnitDataNo2.Size = New System.Drawing.Size(344, 30)
        Me.pnlUnitDataNo2.TabIndex = 1
        '
        'lblDataNo2
        '
        Me.lblDataNo2.DataIdent = ""
        Me.lblDataNo2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblDataNo2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDataNo2.Location = New System.Drawing.Point(24, 8)
        Me.lblDataNo2.Name = "lblDataNo2"
        Me.lblDataNo2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDataNo2.RefreshWindow = Nothing
        Me.lblDataNo2.Size = New System.Drawing.Size(125, 16)
        Me.lblDataNo2.StopChangeEvent = True
        Me.lblDataNo2.TabIndex = 103
        Me.lblDataNo2.Text = "データ番号 : "
        Me.lblDataNo2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDataNo2.TextIdent = ""
        Me.lblDataNo2.TransparentBackground = True
        Me.lblDataNo2.UnitNo = -1
        '
        'btnTargetDataNo2
        '
        Me.btnTargetDataNo2.BorderColor = System.Drawing.Color.Empty
        Me.btnTargetDataNo2.ButtonStyle = FZ_CustomControl.ButtonStyle.Default
        Me.btnTargetDataNo2.DataIdent = ""
        Me.btnTargetDataNo2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.btnTargetDataNo2.DropDownMenu = Nothing
        Me.btnTargetDataNo2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnTargetDataNo2.Icon = Nothing
        Me.btnTargetDataNo2.IconDisabled = Nothing
        Me.btnTargetDataNo2.ImageDisabled = Nothing
        Me.btnTargetDataNo2.ImageEnabledOFF = Nothing
        Me.btnTargetDataNo2.ImageEnabledON = Nothing
        Me.btnTargetDataNo2.Location = New System.Drawing.Point(250, 4)
        Me.btnTargetDataNo2.Name = "btnTargetDataNo2"
        Me.btnTargetDataNo2.RefreshWindow = Nothing
        Me.btnTargetDataNo2.Size = New System.Drawing.Size(88, 20)
        Me.btnTargetDataNo2.StopChangeEvent = True
        Me.btnTargetDataNo2.TabIndex = 107
        Me.btnTargetDataNo2.Text = "データ参照"
        Me.btnTargetDataNo2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTargetDataNo2.TextIdent = ""
        Me.btnTargetDataNo2.TransparentBackground = False
        Me.btnTargetDataNo2.UnitNo = -1
        '
        'numTargetDataNo2
        '
        Me.numTargetDataNo2.BackColor = System.Drawing.SystemColors.Window
        Me.numTargetDataNo2.DataIdent = ""
        Me.numTargetDataNo2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.numTargetDataNo2.DecimalDigits = 0
        Me.numTargetDataNo2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numTargetDataNo2.ForeColor = System.Drawing.Color.Black
        Me.numTargetDataNo2.Location = New System.Drawing.Point(155, 4)
        Me.numTargetDataNo2.MaxValue = 9999999.0!
        Me.numTargetDataNo2.Measurement = 0
        Me.numTargetDataNo2.MinValue = 0
        Me.numTargetDataNo2.Name = "numTargetDataNo2"
        Me.numTargetDataNo2.RefreshWindow = Nothing
        Me.numTargetDataNo2.Size = New System.Drawing.Size(88, 20)
        Me.numTargetDataNo2.StopChangeEvent = True
        Me.numTargetDataNo2.TabIndex = 108
        Me.numTargetDataNo2.TextIdent = ""
        Me.numTargetDataNo2.TransparentBackground = False
        Me.numTargetDataNo2.UnitNo = -1
        Me.numTargetDataNo2.Value = 0
        '
        'pnlScenevar2
        '
        Me.pnlScenevar2.Controls.Add(Me.txtSceneVar2)
        Me.pnlScenevar2.Controls.Add(Me.btnSceneVar2)
        Me.pnlScenevar2.Controls.Add(Me.lblSceneVar2)
        Me.pnlScenevar2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlScenevar2.Location = New System.Drawing.Point(0, 416)
        Me.pnlScenevar2.Name = "pnlScenevar2"
        Me.pnlScenevar2.Size = New System.Drawing.Size(344, 28)
        Me.pnlScenevar2.TabIndex = 2
        '
        'txtSceneVar2
        '
        Me.txtSceneVar2.BackColor = System.Drawing.Color.White
        Me.txtSceneVar2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.txtSceneVar2.Location = New System.Drawing.Point(155, 4)
        Me.txtSceneVar2.Name = "txtSceneVar2"
        Me.txtSceneVar2.ReadOnly = True
        Me.txtSceneVar2.Size = New System.Drawing.Size(163, 21)
        Me.txtSceneVar2.TabIndex = 106
        Me.txtSceneVar2.Text = "aaaa"
        '
        'btnSceneVar2
        '
        Me.btnSceneVar2.BorderColor = System.Drawing.Color.Empty
        Me.btnSceneVar2.ButtonStyle = FZ_CustomControl.ButtonStyle.Default
        Me.btnSceneVar2.DataIdent = ""
        Me.btnSceneVar2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.btnSceneVar2.DropDownMenu = Nothing
        Me.btnSceneVar2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.btnSceneVar2.Icon = Nothing
        Me.btnSceneVar2.IconDisabled = Nothing
        Me.btnSceneVar2.ImageDisabled = Nothing
        Me.btnSceneVar2.ImageEnabledOFF = Nothing
        Me.btnSceneVar2.ImageEnabledON = Nothing
        Me.btnSceneVar2.Location = New System.Drawing.Point(318, 4)
        Me.btnSceneVar2.Name = "btnSceneVar2"
        Me.btnSceneVar2.RefreshWindow = Nothing
        Me.btnSceneVar2.Size = New System.Drawing.Size(20, 20)
        Me.btnSceneVar2.StopChangeEvent = True
        Me.btnSceneVar2.TabIndex = 107
        Me.btnSceneVar2.Text = "..."
        Me.btnSceneVar2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSceneVar2.TextIdent = ""
        Me.btnSceneVar2.TransparentBackground = True
        Me.btnSceneVar2.UnitNo = -1
        '
        'lblSceneVar2
        '
        Me.lblSceneVar2.DataIdent = ""
        Me.lblSceneVar2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblSceneVar2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSceneVar2.Location = New System.Drawing.Point(24, 6)
        Me.lblSceneVar2.Name = "lblSceneVar2"
        Me.lblSceneVar2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSceneVar2.RefreshWindow = Nothing
        Me.lblSceneVar2.Size = New System.Drawing.Size(120, 18)
        Me.lblSceneVar2.StopChangeEvent = True
        Me.lblSceneVar2.TabIndex = 105
        Me.lblSceneVar2.Text = "シーン変数"
        Me.lblSceneVar2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSceneVar2.TextIdent = ""
        Me.lblSceneVar2.TransparentBackground = True
        Me.lblSceneVar2.UnitNo = -1
        '
        'pnlSystemVar2
        '
        Me.pnlSystemVar2.Controls.Add(Me.txtSystemVar2)
        Me.pnlSystemVar2.Controls.Add(Me.btnSystemVar2)
        Me.pnlSystemVar2.Controls.Add(Me.lblSystemVar2)
        Me.pnlSystemVar2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSystemVar2.Location = New System.Drawing.Point(0, 388)
        Me.pnlSystemVar2.Name = "pnlSystemVar2"
        Me.pnlSystemVar2.Size = New System.Drawing.Size(344, 28)
        Me.pnlSystemVar2.TabIndex = 3
        '
        'txtSystemVar2
        '
        Me.txtSystemVar2.BackColor = System.Drawing.Color.White
        Me.txtSystemVar2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.txtSystemVar2.Location = New System.Drawing.Point(155, 4)
        Me.txtSystemVar2.Name = "txtSystemVar2"
        Me.txtSystemVar2.ReadOnly = True
        Me.txtSystemVar2.Size = New System.Drawing.Size(163, 21)
        Me.txtSystemVar2.TabIndex = 106
        Me.txtSystemVar2.Text = "aaaa"
        '
        'btnSystemVar2
        '
        Me.btnSystemVar2.BorderColor = System.Drawing.Color.Empty
        Me.btnSystemVar2.ButtonStyle = FZ_CustomControl.ButtonStyle.Default
        Me.btnSystemVar2.DataIdent = ""
        Me.btnSystemVar2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.btnSystemVar2.DropDownMenu = Nothing
        Me.btnSystemVar2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.btnSystemVar2.Icon = Nothing
        Me.btnSystemVar2.IconDisabled = Nothing
        Me.btnSystemVar2.ImageDisabled = Nothing
        Me.btnSystemVar2.ImageEnabledOFF = Nothing
        Me.btnSystemVar2.ImageEnabledON = Nothing
        Me.btnSystemVar2.Location = New System.Drawing.Point(318, 4)
        Me.btnSystemVar2.Name = "btnSystemVar2"
        Me.btnSystemVar2.RefreshWindow = Nothing
        Me.btnSystemVar2.Size = New System.Drawing.Size(20, 20)
        Me.btnSystemVar2.StopChangeEvent = True
        Me.btnSystemVar2.TabIndex = 107
        Me.btnSystemVar2.Text = "..."
        Me.btnSystemVar2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSystemVar2.TextIdent = ""
        Me.btnSystemVar2.TransparentBackground = True
        Me.btnSystemVar2.UnitNo = -1
        '
        'lblSystemVar2
        '
        Me.lblSystemVar2.DataIdent = ""
        Me.lblSystemVar2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblSystemVar2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSystemVar2.Location = New System.Drawing.Point(24, 6)
        Me.lblSystemVar2.Name = "lblSystemVar2"
        Me.lblSystemVar2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSystemVar2.RefreshWindow = Nothing
        Me.lblSystemVar2.Size = New System.Drawing.Size(112, 18)
        Me.lblSystemVar2.StopChangeEvent = True
        Me.lblSystemVar2.TabIndex = 105
        Me.lblSystemVar2.Text = "システム変数"
        Me.lblSystemVar2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSystemVar2.TextIdent = ""
        Me.lblSystemVar2.TransparentBackground = True
        Me.lblSystemVar2.UnitNo = -1
        '
        'pnlSystemData2
        '
        Me.pnlSystemData2.Controls.Add(Me.lblSysIdentA2)
        Me.pnlSystemData2.Controls.Add(Me.skbSysIdentB2)
        Me.pnlSystemData2.Controls.Add(Me.skbSysIdentA2)
        Me.pnlSystemData2.Controls.Add(Me.lblSysIdentB2)
        Me.pnlSystemData2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSystemData2.Location = New System.Drawing.Point(0, 334)
        Me.pnlSystemData2.Name = "pnlSystemData2"
        Me.pnlSystemData2.Size = New System.Drawing.Size(344, 54)
        Me.pnlSystemData2.TabIndex = 4
        '
        'lblSysIdentA2
        '
        Me.lblSysIdentA2.DataIdent = ""
        Me.lblSysIdentA2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblSysIdentA2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSysIdentA2.Location = New System.Drawing.Point(24, 8)
        Me.lblSysIdentA2.Name = "lblSysIdentA2"
        Me.lblSysIdentA2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSysIdentA2.RefreshWindow = Nothing
        Me.lblSysIdentA2.Size = New System.Drawing.Size(125, 16)
        Me.lblSysIdentA2.StopChangeEvent = True
        Me.lblSysIdentA2.TabIndex = 106
        Me.lblSysIdentA2.Text = "識別名1 : "
        Me.lblSysIdentA2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSysIdentA2.TextIdent = ""
        Me.lblSysIdentA2.TransparentBackground = True
        Me.lblSysIdentA2.UnitNo = -1
        '
        'skbSysIdentB2
        '
        Me.skbSysIdentB2.Caption = " "
        Me.skbSysIdentB2.DataIdent = ""
        Me.skbSysIdentB2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.skbSysIdentB2.ForFileName = False
        Me.skbSysIdentB2.JapaneseEnabled = True
        Me.skbSysIdentB2.Location = New System.Drawing.Point(155, 30)
        Me.skbSysIdentB2.MaxLength = 255
        Me.skbSysIdentB2.MinLength = 0
        Me.skbSysIdentB2.MultiLine = False
        Me.skbSysIdentB2.Name = "skbSysIdentB2"
        Me.skbSysIdentB2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbSysIdentB2.ReadOnly = False
        Me.skbSysIdentB2.RefreshWindow = Nothing
        Me.skbSysIdentB2.Size = New System.Drawing.Size(183, 20)
        Me.skbSysIdentB2.StopChangeEvent = True
        Me.skbSysIdentB2.TabIndex = 109
        Me.skbSysIdentB2.TabStop = False
        Me.skbSysIdentB2.Text = "SoftKeyboard21"
        Me.skbSysIdentB2.TextIdent = ""
        Me.skbSysIdentB2.TextIdentCaption = ""
        Me.skbSysIdentB2.TextString = ""
        Me.skbSysIdentB2.TransparentBackground = True
        Me.skbSysIdentB2.UnitNo = -1
        '
        'skbSysIdentA2
        '
        Me.skbSysIdentA2.Caption = " "
        Me.skbSysIdentA2.DataIdent = ""
        Me.skbSysIdentA2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.skbSysIdentA2.ForFileName = False
        Me.skbSysIdentA2.JapaneseEnabled = True
        Me.skbSysIdentA2.Location = New System.Drawing.Point(155, 4)
        Me.skbSysIdentA2.MaxLength = 255
        Me.skbSysIdentA2.MinLength = 0
        Me.skbSysIdentA2.MultiLine = False
        Me.skbSysIdentA2.Name = "skbSysIdentA2"
        Me.skbSysIdentA2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbSysIdentA2.ReadOnly = False
        Me.skbSysIdentA2.RefreshWindow = Nothing
        Me.skbSysIdentA2.Size = New System.Drawing.Size(183, 20)
        Me.skbSysIdentA2.StopChangeEvent = True
        Me.skbSysIdentA2.TabIndex = 109
        Me.skbSysIdentA2.TabStop = False
        Me.skbSysIdentA2.Text = "SoftKeyboard21"
        Me.skbSysIdentA2.TextIdent = ""
        Me.skbSysIdentA2.TextIdentCaption = ""
        Me.skbSysIdentA2.TextString = ""
        Me.skbSysIdentA2.TransparentBackground = True
        Me.skbSysIdentA2.UnitNo = -1
        '
        'lblSysIdentB2
        '
        Me.lblSysIdentB2.DataIdent = ""
        Me.lblSysIdentB2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblSysIdentB2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSysIdentB2.Location = New System.Drawing.Point(24, 34)
        Me.lblSysIdentB2.Name = "lblSysIdentB2"
        Me.lblSysIdentB2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSysIdentB2.RefreshWindow = Nothing
        Me.lblSysIdentB2.Size = New System.Drawing.Size(112, 18)
        Me.lblSysIdentB2.StopChangeEvent = True
        Me.lblSysIdentB2.TabIndex = 105
        Me.lblSysIdentB2.Text = "識別名2"
        Me.lblSysIdentB2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSysIdentB2.TextIdent = ""
        Me.lblSysIdentB2.TransparentBackground = True
        Me.lblSysIdentB2.UnitNo = -1
        '
        'pnlUnitData2
        '
        Me.pnlUnitData2.Controls.Add(Me.lblUnitNo2)
        Me.pnlUnitData2.Controls.Add(Me.skbTargetUnitLabel2)
        Me.pnlUnitData2.Controls.Add(Me.chkTargetUnitLabel2)
        Me.pnlUnitData2.Controls.Add(Me.cmbTargetUnitNo2)
        Me.pnlUnitData2.Controls.Add(Me.lblUnitLabel2)
        Me.pnlUnitData2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUnitData2.Location = New System.Drawing.Point(0, 280)
        Me.pnlUnitData2.Name = "pnlUnitData2"
        Me.pnlUnitData2.Size = New System.Drawing.Size(344, 54)
        Me.pnlUnitData2.TabIndex = 5
        '
        'lblUnitNo2
        '
        Me.lblUnitNo2.DataIdent = ""
        Me.lblUnitNo2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblUnitNo2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblUnitNo2.Location = New System.Drawing.Point(24, 10)
        Me.lblUnitNo2.Name = "lblUnitNo2"
        Me.lblUnitNo2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUnitNo2.RefreshWindow = Nothing
        Me.lblUnitNo2.Size = New System.Drawing.Size(125, 16)
        Me.lblUnitNo2.StopChangeEvent = True
        Me.lblUnitNo2.TabIndex = 106
        Me.lblUnitNo2.Text = "ユニット番号 : "
        Me.lblUnitNo2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUnitNo2.TextIdent = ""
        Me.lblUnitNo2.TransparentBackground = True
        Me.lblUnitNo2.UnitNo = -1
        '
        'skbTargetUnitLabel2
        '
        Me.skbTargetUnitLabel2.Caption = " "
        Me.skbTargetUnitLabel2.DataIdent = ""
        Me.skbTargetUnitLabel2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.skbTargetUnitLabel2.ForFileName = False
        Me.skbTargetUnitLabel2.JapaneseEnabled = True
        Me.skbTargetUnitLabel2.Location = New System.Drawing.Point(179, 30)
        Me.skbTargetUnitLabel2.MaxLength = 32
        Me.skbTargetUnitLabel2.MinLength = 0
        Me.skbTargetUnitLabel2.MultiLine = False
        Me.skbTargetUnitLabel2.Name = "skbTargetUnitLabel2"
        Me.skbTargetUnitLabel2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbTargetUnitLabel2.ReadOnly = False
        Me.skbTargetUnitLabel2.RefreshWindow = Nothing
        Me.skbTargetUnitLabel2.Size = New System.Drawing.Size(158, 20)
        Me.skbTargetUnitLabel2.StopChangeEvent = True
        Me.skbTargetUnitLabel2.TabIndex = 109
        Me.skbTargetUnitLabel2.TabStop = False
        Me.skbTargetUnitLabel2.Text = "SoftKeyboard21"
        Me.skbTargetUnitLabel2.TextIdent = ""
        Me.skbTargetUnitLabel2.TextIdentCaption = ""
        Me.skbTargetUnitLabel2.TextString = ""
        Me.skbTargetUnitLabel2.TransparentBackground = True
        Me.skbTargetUnitLabel2.UnitNo = -1
        '
        'chkTargetUnitLabel2
        '
        Me.chkTargetUnitLabel2.DataIdent = ""
        Me.chkTargetUnitLabel2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.chkTargetUnitLabel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkTargetUnitLabel2.Location = New System.Drawing.Point(155, 30)
        Me.chkTargetUnitLabel2.Name = "chkTargetUnitLabel2"
        Me.chkTargetUnitLabel2.RefreshWindow = Nothing
        Me.chkTargetUnitLabel2.Size = New System.Drawing.Size(31, 21)
        Me.chkTargetUnitLabel2.TabIndex = 102
        Me.chkTargetUnitLabel2.Text = " "
        Me.chkTargetUnitLabel2.TextIdent = ""
        Me.chkTargetUnitLabel2.UnitNo = -1
        Me.chkTargetUnitLabel2.ValueOff = 0
        Me.chkTargetUnitLabel2.ValueOn = 1
        '
        'cmbTargetUnitNo2
        '
        Me.cmbTargetUnitNo2.DataIdent = ""
        Me.cmbTargetUnitNo2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.cmbTargetUnitNo2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbTargetUnitNo2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbTargetUnitNo2.Location = New System.Drawing.Point(155, 6)
        Me.cmbTargetUnitNo2.Name = "cmbTargetUnitNo2"
        Me.cmbTargetUnitNo2.RefreshWindow = Nothing
        Me.cmbTargetUnitNo2.Size = New System.Drawing.Size(183, 21)
        Me.cmbTargetUnitNo2.TabIndex = 104
        Me.cmbTargetUnitNo2.UnitNo = -1
        '
        'lblUnitLabel2
        '
        Me.lblUnitLabel2.DataIdent = ""
        Me.lblUnitLabel2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblUnitLabel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblUnitLabel2.Location = New System.Drawing.Point(24, 34)
        Me.lblUnitLabel2.Name = "lblUnitLabel2"
        Me.lblUnitLabel2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUnitLabel2.RefreshWindow = Nothing
        Me.lblUnitLabel2.Size = New System.Drawing.Size(144, 18)
        Me.lblUnitLabel2.StopChangeEvent = True
        Me.lblUnitLabel2.TabIndex = 105
        Me.lblUnitLabel2.Text = "ユニットラベル : "
        Me.lblUnitLabel2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUnitLabel2.TextIdent = ""
        Me.lblUnitLabel2.TransparentBackground = True
        Me.lblUnitLabel2.UnitNo = -1
        '
        'pnlDataType2
        '
        Me.pnlDataType2.Controls.Add(Me.lblDataType2)
        Me.pnlDataType2.Controls.Add(Me.cmbDataType2)
        Me.pnlDataType2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDataType2.Location = New System.Drawing.Point(0, 250)
        Me.pnlDataType2.Name = "pnlDataType2"
        Me.pnlDataType2.Size = New System.Drawing.Size(344, 30)
        Me.pnlDataType2.TabIndex = 6
        '
        'lblDataType2
        '
        Me.lblDataType2.DataIdent = ""
        Me.lblDataType2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblDataType2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDataType2.Location = New System.Drawing.Point(8, 8)
        Me.lblDataType2.Name = "lblDataType2"
        Me.lblDataType2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDataType2.RefreshWindow = Nothing
        Me.lblDataType2.Size = New System.Drawing.Size(125, 16)
        Me.lblDataType2.StopChangeEvent = True
        Me.lblDataType2.TabIndex = 113
        Me.lblDataType2.Text = "範囲上限："
        Me.lblDataType2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDataType2.TextIdent = ""
        Me.lblDataType2.TransparentBackground = True
        Me.lblDataType2.UnitNo = -1
        '
        'cmbDataType2
        '
        Me.cmbDataType2.DataIdent = ""
        Me.cmbDataType2.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.cmbDataType2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbDataType2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbDataType2.Items.AddRange(New Object() {"UnitData(No)", "UnitData(Indet)", "SystemData", "SceneVar", "SystemVar", "DataTypeNone"})
        Me.cmbDataType2.Location = New System.Drawing.Point(155, 4)
        Me.cmbDataType2.Name = "cmbDataType2"
        Me.cmbDataType2.RefreshWindow = Nothing
        Me.cmbDataType2.Size = New System.Drawing.Size(183, 21)
        Me.cmbDataType2.TabIndex = 114
        Me.cmbDataType2.UnitNo = -1
        '
        'pnlScenevar1
        '
        Me.pnlScenevar1.Controls.Add(Me.txtSceneVar1)
        Me.pnlScenevar1.Controls.Add(Me.btnSceneVar1)
        Me.pnlScenevar1.Controls.Add(Me.lblSceneVar1)
        Me.pnlScenevar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlScenevar1.Location = New System.Drawing.Point(0, 222)
        Me.pnlScenevar1.Name = "pnlScenevar1"
        Me.pnlScenevar1.Size = New System.Drawing.Size(344, 28)
        Me.pnlScenevar1.TabIndex = 7
        '
        'txtSceneVar1
        '
        Me.txtSceneVar1.BackColor = System.Drawing.Color.White
        Me.txtSceneVar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.txtSceneVar1.Location = New System.Drawing.Point(155, 4)
        Me.txtSceneVar1.Name = "txtSceneVar1"
        Me.txtSceneVar1.ReadOnly = True
        Me.txtSceneVar1.Size = New System.Drawing.Size(163, 21)
        Me.txtSceneVar1.TabIndex = 106
        Me.txtSceneVar1.Text = "aaaa"
        '
        'btnSceneVar1
        '
        Me.btnSceneVar1.BorderColor = System.Drawing.Color.Empty
        Me.btnSceneVar1.ButtonStyle = FZ_CustomControl.ButtonStyle.Default
        Me.btnSceneVar1.DataIdent = ""
        Me.btnSceneVar1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.btnSceneVar1.DropDownMenu = Nothing
        Me.btnSceneVar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.btnSceneVar1.Icon = Nothing
        Me.btnSceneVar1.IconDisabled = Nothing
        Me.btnSceneVar1.ImageDisabled = Nothing
        Me.btnSceneVar1.ImageEnabledOFF = Nothing
        Me.btnSceneVar1.ImageEnabledON = Nothing
        Me.btnSceneVar1.Location = New System.Drawing.Point(318, 4)
        Me.btnSceneVar1.Name = "btnSceneVar1"
        Me.btnSceneVar1.RefreshWindow = Nothing
        Me.btnSceneVar1.Size = New System.Drawing.Size(20, 20)
        Me.btnSceneVar1.StopChangeEvent = True
        Me.btnSceneVar1.TabIndex = 107
        Me.btnSceneVar1.Text = "..."
        Me.btnSceneVar1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSceneVar1.TextIdent = ""
        Me.btnSceneVar1.TransparentBackground = True
        Me.btnSceneVar1.UnitNo = -1
        '
        'lblSceneVar1
        '
        Me.lblSceneVar1.DataIdent = ""
        Me.lblSceneVar1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblSceneVar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSceneVar1.Location = New System.Drawing.Point(24, 8)
        Me.lblSceneVar1.Name = "lblSceneVar1"
        Me.lblSceneVar1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSceneVar1.RefreshWindow = Nothing
        Me.lblSceneVar1.Size = New System.Drawing.Size(112, 18)
        Me.lblSceneVar1.StopChangeEvent = True
        Me.lblSceneVar1.TabIndex = 105
        Me.lblSceneVar1.Text = "シーン変数"
        Me.lblSceneVar1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSceneVar1.TextIdent = ""
        Me.lblSceneVar1.TransparentBackground = True
        Me.lblSceneVar1.UnitNo = -1
        '
        'pnlSystemVar1
        '
        Me.pnlSystemVar1.Controls.Add(Me.txtSystemVar1)
        Me.pnlSystemVar1.Controls.Add(Me.btnSystemVar1)
        Me.pnlSystemVar1.Controls.Add(Me.lblSystemVar1)
        Me.pnlSystemVar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSystemVar1.Location = New System.Drawing.Point(0, 194)
        Me.pnlSystemVar1.Name = "pnlSystemVar1"
        Me.pnlSystemVar1.Size = New System.Drawing.Size(344, 28)
        Me.pnlSystemVar1.TabIndex = 8
        '
        'txtSystemVar1
        '
        Me.txtSystemVar1.BackColor = System.Drawing.Color.White
        Me.txtSystemVar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.txtSystemVar1.Location = New System.Drawing.Point(155, 4)
        Me.txtSystemVar1.Name = "txtSystemVar1"
        Me.txtSystemVar1.ReadOnly = True
        Me.txtSystemVar1.Size = New System.Drawing.Size(163, 21)
        Me.txtSystemVar1.TabIndex = 106
        Me.txtSystemVar1.Text = "aaaa"
        '
        'btnSystemVar1
        '
        Me.btnSystemVar1.BorderColor = System.Drawing.Color.Empty
        Me.btnSystemVar1.ButtonStyle = FZ_CustomControl.ButtonStyle.Default
        Me.btnSystemVar1.DataIdent = ""
        Me.btnSystemVar1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.btnSystemVar1.DropDownMenu = Nothing
        Me.btnSystemVar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.btnSystemVar1.Icon = Nothing
        Me.btnSystemVar1.IconDisabled = Nothing
        Me.btnSystemVar1.ImageDisabled = Nothing
        Me.btnSystemVar1.ImageEnabledOFF = Nothing
        Me.btnSystemVar1.ImageEnabledON = Nothing
        Me.btnSystemVar1.Location = New System.Drawing.Point(318, 4)
        Me.btnSystemVar1.Name = "btnSystemVar1"
        Me.btnSystemVar1.RefreshWindow = Nothing
        Me.btnSystemVar1.Size = New System.Drawing.Size(20, 20)
        Me.btnSystemVar1.StopChangeEvent = True
        Me.btnSystemVar1.TabIndex = 107
        Me.btnSystemVar1.Text = "..."
        Me.btnSystemVar1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSystemVar1.TextIdent = ""
        Me.btnSystemVar1.TransparentBackground = True
        Me.btnSystemVar1.UnitNo = -1
        '
        'lblSystemVar1
        '
        Me.lblSystemVar1.DataIdent = ""
        Me.lblSystemVar1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblSystemVar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSystemVar1.Location = New System.Drawing.Point(24, 8)
        Me.lblSystemVar1.Name = "lblSystemVar1"
        Me.lblSystemVar1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSystemVar1.RefreshWindow = Nothing
        Me.lblSystemVar1.Size = New System.Drawing.Size(112, 18)
        Me.lblSystemVar1.StopChangeEvent = True
        Me.lblSystemVar1.TabIndex = 105
        Me.lblSystemVar1.Text = "システム変数"
        Me.lblSystemVar1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSystemVar1.TextIdent = ""
        Me.lblSystemVar1.TransparentBackground = True
        Me.lblSystemVar1.UnitNo = -1
        '
        'pnlSystemData1
        '
        Me.pnlSystemData1.Controls.Add(Me.lblSysIdentA1)
        Me.pnlSystemData1.Controls.Add(Me.skbSysIdentB1)
        Me.pnlSystemData1.Controls.Add(Me.skbSysIdentA1)
        Me.pnlSystemData1.Controls.Add(Me.lblSysIdentB1)
        Me.pnlSystemData1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSystemData1.Location = New System.Drawing.Point(0, 140)
        Me.pnlSystemData1.Name = "pnlSystemData1"
        Me.pnlSystemData1.Size = New System.Drawing.Size(344, 54)
        Me.pnlSystemData1.TabIndex = 9
        '
        'lblSysIdentA1
        '
        Me.lblSysIdentA1.DataIdent = ""
        Me.lblSysIdentA1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblSysIdentA1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSysIdentA1.Location = New System.Drawing.Point(24, 8)
        Me.lblSysIdentA1.Name = "lblSysIdentA1"
        Me.lblSysIdentA1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSysIdentA1.RefreshWindow = Nothing
        Me.lblSysIdentA1.Size = New System.Drawing.Size(125, 16)
        Me.lblSysIdentA1.StopChangeEvent = True
        Me.lblSysIdentA1.TabIndex = 106
        Me.lblSysIdentA1.Text = "識別名1 : "
        Me.lblSysIdentA1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSysIdentA1.TextIdent = ""
        Me.lblSysIdentA1.TransparentBackground = True
        Me.lblSysIdentA1.UnitNo = -1
        '
        'skbSysIdentB1
        '
        Me.skbSysIdentB1.Caption = " "
        Me.skbSysIdentB1.DataIdent = ""
        Me.skbSysIdentB1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.skbSysIdentB1.ForFileName = False
        Me.skbSysIdentB1.JapaneseEnabled = True
        Me.skbSysIdentB1.Location = New System.Drawing.Point(155, 30)
        Me.skbSysIdentB1.MaxLength = 255
        Me.skbSysIdentB1.MinLength = 0
        Me.skbSysIdentB1.MultiLine = False
        Me.skbSysIdentB1.Name = "skbSysIdentB1"
        Me.skbSysIdentB1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbSysIdentB1.ReadOnly = False
        Me.skbSysIdentB1.RefreshWindow = Nothing
        Me.skbSysIdentB1.Size = New System.Drawing.Size(183, 20)
        Me.skbSysIdentB1.StopChangeEvent = True
        Me.skbSysIdentB1.TabIndex = 109
        Me.skbSysIdentB1.TabStop = False
        Me.skbSysIdentB1.Text = "SoftKeyboard21"
        Me.skbSysIdentB1.TextIdent = ""
        Me.skbSysIdentB1.TextIdentCaption = ""
        Me.skbSysIdentB1.TextString = ""
        Me.skbSysIdentB1.TransparentBackground = True
        Me.skbSysIdentB1.UnitNo = -1
        '
        'skbSysIdentA1
        '
        Me.skbSysIdentA1.Caption = " "
        Me.skbSysIdentA1.DataIdent = ""
        Me.skbSysIdentA1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.skbSysIdentA1.ForFileName = False
        Me.skbSysIdentA1.JapaneseEnabled = True
        Me.skbSysIdentA1.Location = New System.Drawing.Point(155, 4)
        Me.skbSysIdentA1.MaxLength = 255
        Me.skbSysIdentA1.MinLength = 0
        Me.skbSysIdentA1.MultiLine = False
        Me.skbSysIdentA1.Name = "skbSysIdentA1"
        Me.skbSysIdentA1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbSysIdentA1.ReadOnly = False
        Me.skbSysIdentA1.RefreshWindow = Nothing
        Me.skbSysIdentA1.Size = New System.Drawing.Size(183, 20)
        Me.skbSysIdentA1.StopChangeEvent = True
        Me.skbSysIdentA1.TabIndex = 109
        Me.skbSysIdentA1.TabStop = False
        Me.skbSysIdentA1.Text = "SoftKeyboard21"
        Me.skbSysIdentA1.TextIdent = ""
        Me.skbSysIdentA1.TextIdentCaption = ""
        Me.skbSysIdentA1.TextString = ""
        Me.skbSysIdentA1.TransparentBackground = True
        Me.skbSysIdentA1.UnitNo = -1
        '
        'lblSysIdentB1
        '
        Me.lblSysIdentB1.DataIdent = ""
        Me.lblSysIdentB1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblSysIdentB1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSysIdentB1.Location = New System.Drawing.Point(24, 34)
        Me.lblSysIdentB1.Name = "lblSysIdentB1"
        Me.lblSysIdentB1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSysIdentB1.RefreshWindow = Nothing
        Me.lblSysIdentB1.Size = New System.Drawing.Size(144, 18)
        Me.lblSysIdentB1.StopChangeEvent = True
        Me.lblSysIdentB1.TabIndex = 105
        Me.lblSysIdentB1.Text = "識別名2"
        Me.lblSysIdentB1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSysIdentB1.TextIdent = ""
        Me.lblSysIdentB1.TransparentBackground = True
        Me.lblSysIdentB1.UnitNo = -1
        '
        'pnlUnitDataIdent1
        '
        Me.pnlUnitDataIdent1.Controls.Add(Me.skbUnitDataIdent1)
        Me.pnlUnitDataIdent1.Controls.Add(Me.lblTargetDataIdent1)
        Me.pnlUnitDataIdent1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUnitDataIdent1.Location = New System.Drawing.Point(0, 114)
        Me.pnlUnitDataIdent1.Name = "pnlUnitDataIdent1"
        Me.pnlUnitDataIdent1.Size = New System.Drawing.Size(344, 26)
        Me.pnlUnitDataIdent1.TabIndex = 10
        '
        'skbUnitDataIdent1
        '
        Me.skbUnitDataIdent1.Caption = " "
        Me.skbUnitDataIdent1.DataIdent = ""
        Me.skbUnitDataIdent1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.skbUnitDataIdent1.ForFileName = False
        Me.skbUnitDataIdent1.JapaneseEnabled = True
        Me.skbUnitDataIdent1.Location = New System.Drawing.Point(155, 4)
        Me.skbUnitDataIdent1.MaxLength = 255
        Me.skbUnitDataIdent1.MinLength = 0
        Me.skbUnitDataIdent1.MultiLine = False
        Me.skbUnitDataIdent1.Name = "skbUnitDataIdent1"
        Me.skbUnitDataIdent1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbUnitDataIdent1.ReadOnly = False
        Me.skbUnitDataIdent1.RefreshWindow = Nothing
        Me.skbUnitDataIdent1.Size = New System.Drawing.Size(183, 20)
        Me.skbUnitDataIdent1.StopChangeEvent = True
        Me.skbUnitDataIdent1.TabIndex = 110
        Me.skbUnitDataIdent1.TabStop = False
        Me.skbUnitDataIdent1.Text = "SoftKeyboard21"
        Me.skbUnitDataIdent1.TextIdent = ""
        Me.skbUnitDataIdent1.TextIdentCaption = ""
        Me.skbUnitDataIdent1.TextString = ""
        Me.skbUnitDataIdent1.TransparentBackground = True
        Me.skbUnitDataIdent1.UnitNo = -1
        '
        'lblTargetDataIdent1
        '
        Me.lblTargetDataIdent1.DataIdent = ""
        Me.lblTargetDataIdent1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblTargetDataIdent1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblTargetDataIdent1.Location = New System.Drawing.Point(24, 8)
        Me.lblTargetDataIdent1.Name = "lblTargetDataIdent1"
        Me.lblTargetDataIdent1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTargetDataIdent1.RefreshWindow = Nothing
        Me.lblTargetDataIdent1.Size = New System.Drawing.Size(125, 16)
        Me.lblTargetDataIdent1.StopChangeEvent = True
        Me.lblTargetDataIdent1.TabIndex = 103
        Me.lblTargetDataIdent1.Text = "データ識別名 : "
        Me.lblTargetDataIdent1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTargetDataIdent1.TextIdent = ""
        Me.lblTargetDataIdent1.TransparentBackground = True
        Me.lblTargetDataIdent1.UnitNo = -1
        '
        'pnlUnitDataNo1
        '
        Me.pnlUnitDataNo1.Controls.Add(Me.lblDataNo1)
        Me.pnlUnitDataNo1.Controls.Add(Me.btnTargetDataNo1)
        Me.pnlUnitDataNo1.Controls.Add(Me.numTargetDataNo1)
        Me.pnlUnitDataNo1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUnitDataNo1.Location = New System.Drawing.Point(0, 84)
        Me.pnlUnitDataNo1.Name = "pnlUnitDataNo1"
        Me.pnlUnitDataNo1.Size = New System.Drawing.Size(344, 30)
        Me.pnlUnitDataNo1.TabIndex = 11
        '
        'lblDataNo1
        '
        Me.lblDataNo1.DataIdent = ""
        Me.lblDataNo1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblDataNo1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDataNo1.Location = New System.Drawing.Point(24, 8)
        Me.lblDataNo1.Name = "lblDataNo1"
        Me.lblDataNo1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDataNo1.RefreshWindow = Nothing
        Me.lblDataNo1.Size = New System.Drawing.Size(125, 16)
        Me.lblDataNo1.StopChangeEvent = True
        Me.lblDataNo1.TabIndex = 103
        Me.lblDataNo1.Text = "データ番号 : "
        Me.lblDataNo1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDataNo1.TextIdent = ""
        Me.lblDataNo1.TransparentBackground = True
        Me.lblDataNo1.UnitNo = -1
        '
        'btnTargetDataNo1
        '
        Me.btnTargetDataNo1.BorderColor = System.Drawing.Color.Empty
        Me.btnTargetDataNo1.ButtonStyle = FZ_CustomControl.ButtonStyle.Default
        Me.btnTargetDataNo1.DataIdent = ""
        Me.btnTargetDataNo1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.btnTargetDataNo1.DropDownMenu = Nothing
        Me.btnTargetDataNo1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnTargetDataNo1.Icon = Nothing
        Me.btnTargetDataNo1.IconDisabled = Nothing
        Me.btnTargetDataNo1.ImageDisabled = Nothing
        Me.btnTargetDataNo1.ImageEnabledOFF = Nothing
        Me.btnTargetDataNo1.ImageEnabledON = Nothing
        Me.btnTargetDataNo1.Location = New System.Drawing.Point(250, 4)
        Me.btnTargetDataNo1.Name = "btnTargetDataNo1"
        Me.btnTargetDataNo1.RefreshWindow = Nothing
        Me.btnTargetDataNo1.Size = New System.Drawing.Size(88, 20)
        Me.btnTargetDataNo1.StopChangeEvent = True
        Me.btnTargetDataNo1.TabIndex = 107
        Me.btnTargetDataNo1.Text = "データ参照"
        Me.btnTargetDataNo1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTargetDataNo1.TextIdent = ""
        Me.btnTargetDataNo1.TransparentBackground = False
        Me.btnTargetDataNo1.UnitNo = -1
        '
        'numTargetDataNo1
        '
        Me.numTargetDataNo1.BackColor = System.Drawing.SystemColors.Window
        Me.numTargetDataNo1.DataIdent = ""
        Me.numTargetDataNo1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.numTargetDataNo1.DecimalDigits = 0
        Me.numTargetDataNo1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numTargetDataNo1.ForeColor = System.Drawing.Color.Black
        Me.numTargetDataNo1.Location = New System.Drawing.Point(155, 4)
        Me.numTargetDataNo1.MaxValue = 9999999.0!
        Me.numTargetDataNo1.Measurement = 0
        Me.numTargetDataNo1.MinValue = 0
        Me.numTargetDataNo1.Name = "numTargetDataNo1"
        Me.numTargetDataNo1.RefreshWindow = Nothing
        Me.numTargetDataNo1.Size = New System.Drawing.Size(88, 20)
        Me.numTargetDataNo1.StopChangeEvent = True
        Me.numTargetDataNo1.TabIndex = 108
        Me.numTargetDataNo1.TextIdent = ""
        Me.numTargetDataNo1.TransparentBackground = False
        Me.numTargetDataNo1.UnitNo = -1
        Me.numTargetDataNo1.Value = 0
        '
        'pnlUnitData1
        '
        Me.pnlUnitData1.Controls.Add(Me.lblUnitNo1)
        Me.pnlUnitData1.Controls.Add(Me.skbTargetUnitLabel1)
        Me.pnlUnitData1.Controls.Add(Me.chkTargetUnitLabel1)
        Me.pnlUnitData1.Controls.Add(Me.cmbTargetUnitNo1)
        Me.pnlUnitData1.Controls.Add(Me.lblUnitLabel1)
        Me.pnlUnitData1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUnitData1.Location = New System.Drawing.Point(0, 30)
        Me.pnlUnitData1.Name = "pnlUnitData1"
        Me.pnlUnitData1.Size = New System.Drawing.Size(344, 54)
        Me.pnlUnitData1.TabIndex = 12
        '
        'lblUnitNo1
        '
        Me.lblUnitNo1.DataIdent = ""
        Me.lblUnitNo1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblUnitNo1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblUnitNo1.Location = New System.Drawing.Point(24, 8)
        Me.lblUnitNo1.Name = "lblUnitNo1"
        Me.lblUnitNo1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUnitNo1.RefreshWindow = Nothing
        Me.lblUnitNo1.Size = New System.Drawing.Size(125, 16)
        Me.lblUnitNo1.StopChangeEvent = True
        Me.lblUnitNo1.TabIndex = 106
        Me.lblUnitNo1.Text = "ユニット番号 : "
        Me.lblUnitNo1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUnitNo1.TextIdent = ""
        Me.lblUnitNo1.TransparentBackground = True
        Me.lblUnitNo1.UnitNo = -1
        '
        'skbTargetUnitLabel1
        '
        Me.skbTargetUnitLabel1.Caption = " "
        Me.skbTargetUnitLabel1.DataIdent = ""
        Me.skbTargetUnitLabel1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.skbTargetUnitLabel1.ForFileName = False
        Me.skbTargetUnitLabel1.JapaneseEnabled = True
        Me.skbTargetUnitLabel1.Location = New System.Drawing.Point(179, 30)
        Me.skbTargetUnitLabel1.MaxLength = 32
        Me.skbTargetUnitLabel1.MinLength = 0
        Me.skbTargetUnitLabel1.MultiLine = False
        Me.skbTargetUnitLabel1.Name = "skbTargetUnitLabel1"
        Me.skbTargetUnitLabel1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbTargetUnitLabel1.ReadOnly = False
        Me.skbTargetUnitLabel1.RefreshWindow = Nothing
        Me.skbTargetUnitLabel1.Size = New System.Drawing.Size(158, 20)
        Me.skbTargetUnitLabel1.StopChangeEvent = True
        Me.skbTargetUnitLabel1.TabIndex = 109
        Me.skbTargetUnitLabel1.TabStop = False
        Me.skbTargetUnitLabel1.Text = "SoftKeyboard21"
        Me.skbTargetUnitLabel1.TextIdent = ""
        Me.skbTargetUnitLabel1.TextIdentCaption = ""
        Me.skbTargetUnitLabel1.TextString = ""
        Me.skbTargetUnitLabel1.TransparentBackground = True
        Me.skbTargetUnitLabel1.UnitNo = -1
        '
        'chkTargetUnitLabel1
        '
        Me.chkTargetUnitLabel1.DataIdent = ""
        Me.chkTargetUnitLabel1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.chkTargetUnitLabel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkTargetUnitLabel1.Location = New System.Drawing.Point(155, 30)
        Me.chkTargetUnitLabel1.Name = "chkTargetUnitLabel1"
        Me.chkTargetUnitLabel1.RefreshWindow = Nothing
        Me.chkTargetUnitLabel1.Size = New System.Drawing.Size(31, 21)
        Me.chkTargetUnitLabel1.TabIndex = 102
        Me.chkTargetUnitLabel1.Text = " "
        Me.chkTargetUnitLabel1.TextIdent = ""
        Me.chkTargetUnitLabel1.UnitNo = -1
        Me.chkTargetUnitLabel1.ValueOff = 0
        Me.chkTargetUnitLabel1.ValueOn = 1
        '
        'cmbTargetUnitNo1
        '
        Me.cmbTargetUnitNo1.DataIdent = ""
        Me.cmbTargetUnitNo1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.cmbTargetUnitNo1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbTargetUnitNo1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbTargetUnitNo1.Location = New System.Drawing.Point(155, 4)
        Me.cmbTargetUnitNo1.Name = "cmbTargetUnitNo1"
        Me.cmbTargetUnitNo1.RefreshWindow = Nothing
        Me.cmbTargetUnitNo1.Size = New System.Drawing.Size(183, 21)
        Me.cmbTargetUnitNo1.TabIndex = 104
        Me.cmbTargetUnitNo1.UnitNo = -1
        '
        'lblUnitLabel1
        '
        Me.lblUnitLabel1.DataIdent = ""
        Me.lblUnitLabel1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblUnitLabel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblUnitLabel1.Location = New System.Drawing.Point(24, 34)
        Me.lblUnitLabel1.Name = "lblUnitLabel1"
        Me.lblUnitLabel1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUnitLabel1.RefreshWindow = Nothing
        Me.lblUnitLabel1.Size = New System.Drawing.Size(144, 18)
        Me.lblUnitLabel1.StopChangeEvent = True
        Me.lblUnitLabel1.TabIndex = 105
        Me.lblUnitLabel1.Text = "ユニットラベル : "
        Me.lblUnitLabel1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUnitLabel1.TextIdent = ""
        Me.lblUnitLabel1.TransparentBackground = True
        Me.lblUnitLabel1.UnitNo = -1
        '
        'pnlDataType1
        '
        Me.pnlDataType1.Controls.Add(Me.lblDataType1)
        Me.pnlDataType1.Controls.Add(Me.cmbDataType1)
        Me.pnlDataType1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDataType1.Location = New System.Drawing.Point(0, 0)
        Me.pnlDataType1.Name = "pnlDataType1"
        Me.pnlDataType1.Size = New System.Drawing.Size(344, 30)
        Me.pnlDataType1.TabIndex = 13
        '
        'lblDataType1
        '
        Me.lblDataType1.DataIdent = ""
        Me.lblDataType1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblDataType1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDataType1.Location = New System.Drawing.Point(8, 10)
        Me.lblDataType1.Name = "lblDataType1"
        Me.lblDataType1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDataType1.RefreshWindow = Nothing
        Me.lblDataType1.Size = New System.Drawing.Size(125, 16)
        Me.lblDataType1.StopChangeEvent = True
        Me.lblDataType1.TabIndex = 113
        Me.lblDataType1.Text = "範囲下限："
        Me.lblDataType1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDataType1.TextIdent = ""
        Me.lblDataType1.TransparentBackground = True
        Me.lblDataType1.UnitNo = -1
        '
        'cmbDataType1
        '
        Me.cmbDataType1.DataIdent = ""
        Me.cmbDataType1.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.cmbDataType1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbDataType1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbDataType1.Items.AddRange(New Object() {"UnitData(No)", "UnitData(Ident)", "SystemData", "SceneVar", "SystemVar", "DataTypeNone"})
        Me.cmbDataType1.Location = New System.Drawing.Point(155, 6)
        Me.cmbDataType1.Name = "cmbDataType1"
        Me.cmbDataType1.RefreshWindow = Nothing
        Me.cmbDataType1.Size = New System.Drawing.Size(183, 21)
        Me.cmbDataType1.TabIndex = 114
        Me.cmbDataType1.UnitNo = -1
        '
        'DataSetControl2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.GroupPanel1)
        Me.Name = "DataSetControl2"
        Me.Size = New System.Drawing.Size(357, 560)
        Me.GroupPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlUnitDataIdent2.ResumeLayout(False)
        Me.pnlUnitDataNo2.ResumeLayout(False)
        Me.pnlScenevar2.ResumeLayout(False)
        Me.pnlScenevar2.PerformLayout()
        Me.pnlSystemVar2.ResumeLayout(False)
        Me.pnlSystemVar2.PerformLayout()
        Me.pnlSystemData2.ResumeLayout(False)
        Me.pnlUnitData2.ResumeLayout(False)
        Me.pnlDataType2.ResumeLayout(False)
        Me.pnlScenevar1.ResumeLayout(False)
        Me.pnlScenevar1.PerformLayout()
        Me.pnlSystemVar1.ResumeLayout(False)
        Me.pnlSystemVar1.PerformLayout()
        Me.pnlSystemData1.ResumeLayout(False)
        Me.pnlUnitDataIdent1.ResumeLayout(False)
        Me.pnlUnitDataNo1.ResumeLayout(False)
        Me.pnlUnitData1.ResumeLayout(False)
        Me.pnlDataType1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupPanel1 As FZ_CustomControl.GroupPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pnlScenevar1 As System.Windows.Forms.Panel
    Friend WithEvents lblSceneVar1 As FZ_CustomControl.LabelEx
    Friend WithEvents pnlSystemVar1 As System.Windows.Forms.Panel
    Friend WithEvents lblSystemVar1 As FZ_CustomControl.LabelEx
    Friend WithEvents pnlSystemData1 As System.Windows.Forms.Panel
    Friend WithEvents lblSysIdentA1 As FZ_CustomControl.LabelEx
    Friend WithEvents skbSysIdentB1 As FZ_CustomControl.SoftKeyboard
    Friend WithEvents skbSysIdentA1 As FZ_CustomControl.SoftKeyboard
    Friend WithEvents lblSysIdentB1 As FZ_CustomControl.LabelEx
    Friend WithEvents pnlUnitData1 As System.Windows.Forms.Panel
    Friend WithEvents lblUnitNo1 As FZ_CustomControl.LabelEx
    Friend WithEvents skbTargetUnitLabel1 As FZ_CustomControl.SoftKeyboard
    Friend WithEvents lblDataNo1 As FZ_CustomControl.LabelEx
    Friend WithEvents chkTargetUnitLabel1 As FZ_CustomControl.CheckBoxEx
    Friend WithEvents cmbTargetUnitNo1 As FZ_CustomControl.ComboBoxEx
    Friend WithEvents numTargetDataNo1 As FZ_CustomControl.NumericBox
    Friend WithEvents lblUnitLabel1 As FZ_CustomControl.LabelEx
    Friend WithEvents btnTargetDataNo1 As FZ_CustomControl.ImageButton
    Friend WithEvents lblDataType1 As FZ_CustomControl.LabelEx
    Friend WithEvents cmbDataType1 As FZ_CustomControl.ComboBoxEx
    Friend WithEvents pnlDataType1 As System.Windows.Forms.Panel
    Friend WithEvents pnlScenevar2 As System.Windows.Forms.Panel
    Friend WithEvents lblSceneVar2 As FZ_CustomControl.LabelEx
    Friend WithEvents pnlSystemVar2 As System.Windows.Forms.Panel
    Friend WithEvents lblSystemVar2 As FZ_CustomControl.LabelEx
    Friend WithEvents pnlSystemData2 As System.Windows.Forms.Panel
    Friend WithEvents lblSysIdentA2 As FZ_CustomControl.LabelEx
    Friend WithEvents skbSysIdentB2 As FZ_CustomControl.SoftKeyboard
    Friend WithEvents skbSysIdentA2 As FZ_CustomControl.SoftKeyboard
    Friend WithEvents lblSysIdentB2 As FZ_CustomControl.LabelEx
    Friend WithEvents pnlUnitData2 As System.Windows.Forms.Panel
    Friend WithEvents lblUnitNo2 As FZ_CustomControl.LabelEx
    Friend WithEvents skbTargetUnitLabel2 As FZ_CustomControl.SoftKeyboard
    Friend WithEvents lblDataNo2 As FZ_CustomControl.LabelEx
    Friend WithEvents chkTargetUnitLabel2 As FZ_CustomControl.CheckBoxEx
    Friend WithEvents cmbTargetUnitNo2 As FZ_CustomControl.ComboBoxEx
    Friend WithEvents numTargetDataNo2 As FZ_CustomControl.NumericBox
    Friend WithEvents lblUnitLabel2 As FZ_CustomControl.LabelEx
    Friend WithEvents btnTargetDataNo2 As FZ_CustomControl.ImageButton
    Friend WithEvents pnlDataType2 As System.Windows.Forms.Panel
    Friend WithEvents lblDataType2 As FZ_CustomControl.LabelEx
    Friend WithEvents cmbDataType2 As FZ_CustomControl.ComboBoxEx
    Friend WithEvents pnlUnitDataNo1 As System.Windows.Forms.Panel
    Friend WithEvents pnlUnitDataIdent1 As System.Windows.Forms.Panel
    Friend WithEvents skbUnitDataIdent1 As FZ_CustomControl.SoftKeyboard
    Friend WithEvents lblTargetDataIdent1 As FZ_CustomControl.LabelEx
    Friend WithEvents pnlUnitDataNo2 As System.Windows.Forms.Panel
    Friend WithEvents pnlUnitDataIdent2 As System.Windows.Forms.Panel
    Friend WithEvents skbUnitDataIdent2 As FZ_CustomControl.SoftKeyboard
    Friend WithEvents lblTargetDataIdent2 As FZ_CustomControl.LabelEx
    Friend WithEvents txtSystemVar1 As System.Windows.Forms.TextBox
    Friend WithEvents btnSystemVar1 As FZ_CustomControl.ImageButton
    Friend WithEvents txtSceneVar1 As System.Windows.Forms.TextBox
    Friend WithEvents btnSceneVar1 As FZ_CustomControl.ImageButton
    Friend WithEvents txtSystemVar2 As System.Windows.Forms.TextBox
    Friend WithEvents btnSystemVar2 As FZ_CustomControl.ImageButton
    Friend WithEvents txtSceneVar2 As System.Windows.Forms.TextBox
    Friend WithEvents btnSceneVar2 As FZ_CustomControl.ImageButton

End Class
