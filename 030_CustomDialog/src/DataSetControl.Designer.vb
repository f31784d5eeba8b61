<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataSetControl
    Inherits System.Windows.Forms.UserControl

    'UserControl は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.skbTargetUnitLabel = New FZ_CustomControl.SoftKeyboard
        Me.chkTargetUnitLabel = New FZ_CustomControl.CheckBoxEx
        Me.numTargetDataNo = New FZ_CustomControl.NumericBox
        Me.btnTargetDataNo = New FZ_CustomControl.ImageButton
        Me.lblTargetUnitLabel = New FZ_CustomControl.LabelEx
        Me.lblTargetUnitNo = New FZ_CustomControl.LabelEx
        Me.cmbTargetUnitNo = New FZ_CustomControl.ComboBoxEx
        Me.lblTargetDataNo = New FZ_CustomControl.LabelEx
        Me.pnlUnitData = New System.Windows.Forms.Panel
        Me.cmbDataType = New FZ_CustomControl.ComboBoxEx
        Me.lblDataType = New FZ_CustomControl.LabelEx
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.pnlUnitDataNo = New System.Windows.Forms.Panel
        Me.pnlUnitDataIdent = New System.Windows.Forms.Panel
        Me.skbUnitDataIdent = New FZ_CustomControl.SoftKeyboard
        Me.lblTargetDataIdent = New FZ_CustomControl.LabelEx
        Me.pnlScenevar = New System.Windows.Forms.Panel
        Me.txtSceneVar = New System.Windows.Forms.TextBox
        Me.btnSceneVar = New FZ_CustomControl.ImageButton
        Me.lblSceneVar = New FZ_CustomControl.LabelEx
        Me.pnlSystemVar = New System.Windows.Forms.Panel
        Me.txtSystemVar = New System.Windows.Forms.TextBox
        Me.btnSystemVar = New FZ_CustomControl.ImageButton
        Me.lblSystemVar = New FZ_CustomControl.LabelEx
        Me.pnlSystemData = New System.Windows.Forms.Panel
        Me.lblSysIdent1 = New FZ_CustomControl.LabelEx
        Me.skbSysIdent2 = New FZ_CustomControl.SoftKeyboard
        Me.skbSysIdent1 = New FZ_CustomControl.SoftKeyboard
        Me.lblSysIdent2 = New FZ_CustomControl.LabelEx
        Me.GroupPanel1 = New FZ_CustomControl.GroupPanel
        Me.pnlUnitData.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlUnitDataNo.SuspendLayout()
        Me.pnlUnitDataIdent.SuspendLayout()
        Me.pnlScenevar.SuspendLayout()
        Me.pnlSystemVar.SuspendLayout()
        Me.pnlSystemData.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'skbTargetUnitLabel
        '
        Me.skbTargetUnitLabel.Caption = " "
        Me.skbTargetUnitLabel.DataIdent = ""
        Me.skbTargetUnitLabel.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.skbTargetUnitLabel.ForFileName = False
        Me.skbTargetUnitLabel.JapaneseEnabled = True
        Me.skbTargetUnitLabel.Location = New System.Drawing.Point(179, 30)
        Me.skbTargetUnitLabel.MaxLength = 32
        Me.skbTargetUnitLabel.MinLength = 0
        Me.skbTargetUnitLabel.MultiLine = False
        Me.skbTargetUnitLabel.Name = "skbTargetUnitLabel"
        Me.skbTargetUnitLabel.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbTargetUnitLabel.ReadOnly = False
        Me.skbTargetUnitLabel.RefreshWindow = Nothing
        Me.skbTargetUnitLabel.Size = New System.Drawing.Size(158, 20)
        Me.skbTargetUnitLabel.StopChangeEvent = True
        Me.skbTargetUnitLabel.TabIndex = 109
        Me.skbTargetUnitLabel.TabStop = False
        Me.skbTargetUnitLabel.Text = "SoftKeyboard21"
        Me.skbTargetUnitLabel.TextIdent = ""
        Me.skbTargetUnitLabel.TextIdentCaption = ""
        Me.skbTargetUnitLabel.TextString = ""
        Me.skbTargetUnitLabel.TransparentBackground = True
        Me.skbTargetUnitLabel.UnitNo = -1
        '
        'chkTargetUnitLabel
        '
        Me.chkTargetUnitLabel.DataIdent = ""
        Me.chkTargetUnitLabel.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkTargetUnitLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkTargetUnitLabel.Location = New System.Drawing.Point(155, 30)
        Me.chkTargetUnitLabel.Name = "chkTargetUnitLabel"
        Me.chkTargetUnitLabel.RefreshWindow = Nothing
        Me.chkTargetUnitLabel.Size = New System.Drawing.Size(31, 21)
        Me.chkTargetUnitLabel.TabIndex = 102
        Me.chkTargetUnitLabel.Text = " "
        Me.chkTargetUnitLabel.TextIdent = ""
        Me.chkTargetUnitLabel.UnitNo = -1
        Me.chkTargetUnitLabel.ValueOff = 0
        Me.chkTargetUnitLabel.ValueOn = 1
        '
        'numTargetDataNo
        '
        Me.numTargetDataNo.BackColor = System.Drawing.SystemColors.Window
        Me.numTargetDataNo.DataIdent = ""
        Me.numTargetDataNo.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numTargetDataNo.DecimalDigits = 0
        Me.numTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numTargetDataNo.ForeColor = System.Drawing.Color.Black
        Me.numTargetDataNo.Location = New System.Drawing.Point(155, 4)
        Me.numTargetDataNo.MaxValue = 9999999.0R
        Me.numTargetDataNo.Measurement = 0.0R
        Me.numTargetDataNo.MinValue = 0.0R
        Me.numTargetDataNo.Name = "numTargetDataNo"
        Me.numTargetDataNo.RefreshWindow = Nothing
        Me.numTargetDataNo.Size = New System.Drawing.Size(88, 20)
        Me.numTargetDataNo.StopChangeEvent = True
        Me.numTargetDataNo.TabIndex = 108
        Me.numTargetDataNo.TextIdent = ""
        Me.numTargetDataNo.TransparentBackground = False
        Me.numTargetDataNo.UnitNo = -1
        Me.numTargetDataNo.Value = 0.0R
        '
        'btnTargetDataNo
        '
        Me.btnTargetDataNo.BorderColor = System.Drawing.Color.Empty
        Me.btnTargetDataNo.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnTargetDataNo.DataIdent = ""
        Me.btnTargetDataNo.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnTargetDataNo.DropDownMenu = Nothing
        Me.btnTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnTargetDataNo.Icon = Nothing
        Me.btnTargetDataNo.IconDisabled = Nothing
        Me.btnTargetDataNo.ImageDisabled = Nothing
        Me.btnTargetDataNo.ImageEnabledOFF = Nothing
        Me.btnTargetDataNo.ImageEnabledON = Nothing
        Me.btnTargetDataNo.Location = New System.Drawing.Point(250, 4)
        Me.btnTargetDataNo.Name = "btnTargetDataNo"
        Me.btnTargetDataNo.RefreshWindow = Nothing
        Me.btnTargetDataNo.Size = New System.Drawing.Size(88, 20)
        Me.btnTargetDataNo.StopChangeEvent = True
        Me.btnTargetDataNo.TabIndex = 107
        Me.btnTargetDataNo.Text = "データ参照"
        Me.btnTargetDataNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTargetDataNo.TextIdent = ""
        Me.btnTargetDataNo.TransparentBackground = False
        Me.btnTargetDataNo.UnitNo = -1
        '
        'lblTargetUnitLabel
        '
        Me.lblTargetUnitLabel.DataIdent = ""
        Me.lblTargetUnitLabel.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblTargetUnitLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblTargetUnitLabel.Location = New System.Drawing.Point(11, 34)
        Me.lblTargetUnitLabel.Name = "lblTargetUnitLabel"
        Me.lblTargetUnitLabel.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTargetUnitLabel.RefreshWindow = Nothing
        Me.lblTargetUnitLabel.Size = New System.Drawing.Size(144, 18)
        Me.lblTargetUnitLabel.StopChangeEvent = True
        Me.lblTargetUnitLabel.TabIndex = 105
        Me.lblTargetUnitLabel.Text = "ユニットラベル : "
        Me.lblTargetUnitLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTargetUnitLabel.TextIdent = ""
        Me.lblTargetUnitLabel.TransparentBackground = True
        Me.lblTargetUnitLabel.UnitNo = -1
        '
        'lblTargetUnitNo
        '
        Me.lblTargetUnitNo.DataIdent = ""
        Me.lblTargetUnitNo.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblTargetUnitNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblTargetUnitNo.Location = New System.Drawing.Point(11, 8)
        Me.lblTargetUnitNo.Name = "lblTargetUnitNo"
        Me.lblTargetUnitNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTargetUnitNo.RefreshWindow = Nothing
        Me.lblTargetUnitNo.Size = New System.Drawing.Size(125, 16)
        Me.lblTargetUnitNo.StopChangeEvent = True
        Me.lblTargetUnitNo.TabIndex = 106
        Me.lblTargetUnitNo.Text = "ユニット番号 : "
        Me.lblTargetUnitNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTargetUnitNo.TextIdent = ""
        Me.lblTargetUnitNo.TransparentBackground = True
        Me.lblTargetUnitNo.UnitNo = -1
        '
        'cmbTargetUnitNo
        '
        Me.cmbTargetUnitNo.DataIdent = ""
        Me.cmbTargetUnitNo.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.cmbTargetUnitNo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbTargetUnitNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbTargetUnitNo.Location = New System.Drawing.Point(155, 4)
        Me.cmbTargetUnitNo.Name = "cmbTargetUnitNo"
        Me.cmbTargetUnitNo.RefreshWindow = Nothing
        Me.cmbTargetUnitNo.Size = New System.Drawing.Size(183, 21)
        Me.cmbTargetUnitNo.TabIndex = 104
        Me.cmbTargetUnitNo.UnitNo = -1
        '
        'lblTargetDataNo
        '
        Me.lblTargetDataNo.DataIdent = ""
        Me.lblTargetDataNo.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblTargetDataNo.Location = New System.Drawing.Point(11, 8)
        Me.lblTargetDataNo.Name = "lblTargetDataNo"
        Me.lblTargetDataNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTargetDataNo.RefreshWindow = Nothing
        Me.lblTargetDataNo.Size = New System.Drawing.Size(125, 16)
        Me.lblTargetDataNo.StopChangeEvent = True
        Me.lblTargetDataNo.TabIndex = 103
        Me.lblTargetDataNo.Text = "データ番号 : "
        Me.lblTargetDataNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTargetDataNo.TextIdent = ""
        Me.lblTargetDataNo.TransparentBackground = True
        Me.lblTargetDataNo.UnitNo = -1
        '
        'pnlUnitData
        '
        Me.pnlUnitData.Controls.Add(Me.lblTargetUnitNo)
        Me.pnlUnitData.Controls.Add(Me.skbTargetUnitLabel)
        Me.pnlUnitData.Controls.Add(Me.chkTargetUnitLabel)
        Me.pnlUnitData.Controls.Add(Me.cmbTargetUnitNo)
        Me.pnlUnitData.Controls.Add(Me.lblTargetUnitLabel)
        Me.pnlUnitData.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUnitData.Location = New System.Drawing.Point(0, 0)
        Me.pnlUnitData.Name = "pnlUnitData"
        Me.pnlUnitData.Size = New System.Drawing.Size(344, 56)
        Me.pnlUnitData.TabIndex = 5
        '
        'cmbDataType
        '
        Me.cmbDataType.DataIdent = ""
        Me.cmbDataType.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.cmbDataType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbDataType.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbDataType.Items.AddRange(New Object() {"UnitData(No)", "UnitData(Ident)", "SystemData", "SceneVar", "SystemVar", "DataTypeNone"})
        Me.cmbDataType.Location = New System.Drawing.Point(161, 8)
        Me.cmbDataType.Name = "cmbDataType"
        Me.cmbDataType.RefreshWindow = Nothing
        Me.cmbDataType.Size = New System.Drawing.Size(183, 21)
        Me.cmbDataType.TabIndex = 111
        Me.cmbDataType.UnitNo = -1
        '
        'lblDataType
        '
        Me.lblDataType.DataIdent = ""
        Me.lblDataType.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblDataType.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDataType.Location = New System.Drawing.Point(17, 12)
        Me.lblDataType.Name = "lblDataType"
        Me.lblDataType.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDataType.RefreshWindow = Nothing
        Me.lblDataType.Size = New System.Drawing.Size(125, 16)
        Me.lblDataType.StopChangeEvent = True
        Me.lblDataType.TabIndex = 106
        Me.lblDataType.Text = "データ種別: "
        Me.lblDataType.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDataType.TextIdent = ""
        Me.lblDataType.TransparentBackground = True
        Me.lblDataType.UnitNo = -1
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.pnlUnitDataNo)
        Me.Panel2.Controls.Add(Me.pnlUnitDataIdent)
        Me.Panel2.Controls.Add(Me.pnlScenevar)
        Me.Panel2.Controls.Add(Me.pnlSystemVar)
        Me.Panel2.Controls.Add(Me.pnlSystemData)
        Me.Panel2.Controls.Add(Me.pnlUnitData)
        Me.Panel2.Location = New System.Drawing.Point(6, 32)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(344, 364)
        Me.Panel2.TabIndex = 0
        '
        'pnlUnitDataNo
        '
        Me.pnlUnitDataNo.Controls.Add(Me.lblTargetDataNo)
        Me.pnlUnitDataNo.Controls.Add(Me.btnTargetDataNo)
        Me.pnlUnitDataNo.Controls.Add(Me.numTargetDataNo)
        Me.pnlUnitDataNo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUnitDataNo.Location = New System.Drawing.Point(0, 213)
        Me.pnlUnitDataNo.Name = "pnlUnitDataNo"
        Me.pnlUnitDataNo.Size = New System.Drawing.Size(344, 32)
        Me.pnlUnitDataNo.TabIndex = 0
        '
        'pnlUnitDataIdent
        '
        Me.pnlUnitDataIdent.Controls.Add(Me.skbUnitDataIdent)
        Me.pnlUnitDataIdent.Controls.Add(Me.lblTargetDataIdent)
        Me.pnlUnitDataIdent.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUnitDataIdent.Location = New System.Drawing.Point(0, 181)
        Me.pnlUnitDataIdent.Name = "pnlUnitDataIdent"
        Me.pnlUnitDataIdent.Size = New System.Drawing.Size(344, 32)
        Me.pnlUnitDataIdent.TabIndex = 1
        '
        'skbUnitDataIdent
        '
        Me.skbUnitDataIdent.Caption = " "
        Me.skbUnitDataIdent.DataIdent = ""
        Me.skbUnitDataIdent.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.skbUnitDataIdent.ForFileName = False
        Me.skbUnitDataIdent.JapaneseEnabled = True
        Me.skbUnitDataIdent.Location = New System.Drawing.Point(155, 4)
        Me.skbUnitDataIdent.MaxLength = 255
        Me.skbUnitDataIdent.MinLength = 0
        Me.skbUnitDataIdent.MultiLine = False
        Me.skbUnitDataIdent.Name = "skbUnitDataIdent"
        Me.skbUnitDataIdent.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbUnitDataIdent.ReadOnly = False
        Me.skbUnitDataIdent.RefreshWindow = Nothing
        Me.skbUnitDataIdent.Size = New System.Drawing.Size(183, 20)
        Me.skbUnitDataIdent.StopChangeEvent = True
        Me.skbUnitDataIdent.TabIndex = 110
        Me.skbUnitDataIdent.TabStop = False
        Me.skbUnitDataIdent.Text = "SoftKeyboard21"
        Me.skbUnitDataIdent.TextIdent = ""
        Me.skbUnitDataIdent.TextIdentCaption = ""
        Me.skbUnitDataIdent.TextString = ""
        Me.skbUnitDataIdent.TransparentBackground = True
        Me.skbUnitDataIdent.UnitNo = -1
        '
        'lblTargetDataIdent
        '
        Me.lblTargetDataIdent.DataIdent = ""
        Me.lblTargetDataIdent.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblTargetDataIdent.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblTargetDataIdent.Location = New System.Drawing.Point(11, 8)
        Me.lblTargetDataIdent.Name = "lblTargetDataIdent"
        Me.lblTargetDataIdent.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTargetDataIdent.RefreshWindow = Nothing
        Me.lblTargetDataIdent.Size = New System.Drawing.Size(125, 16)
        Me.lblTargetDataIdent.StopChangeEvent = True
        Me.lblTargetDataIdent.TabIndex = 103
        Me.lblTargetDataIdent.Text = "データ識別名 : "
        Me.lblTargetDataIdent.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTargetDataIdent.TextIdent = ""
        Me.lblTargetDataIdent.TransparentBackground = True
        Me.lblTargetDataIdent.UnitNo = -1
        '
        'pnlScenevar
        '
        Me.pnlScenevar.Controls.Add(Me.txtSceneVar)
        Me.pnlScenevar.Controls.Add(Me.btnSceneVar)
        Me.pnlScenevar.Controls.Add(Me.lblSceneVar)
        Me.pnlScenevar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlScenevar.Location = New System.Drawing.Point(0, 149)
        Me.pnlScenevar.Name = "pnlScenevar"
        Me.pnlScenevar.Size = New System.Drawing.Size(344, 32)
        Me.pnlScenevar.TabIndex = 2
        '
        'txtSceneVar
        '
        Me.txtSceneVar.BackColor = System.Drawing.Color.White
        Me.txtSceneVar.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.txtSceneVar.Location = New System.Drawing.Point(155, 5)
        Me.txtSceneVar.Name = "txtSceneVar"
        Me.txtSceneVar.ReadOnly = True
        Me.txtSceneVar.Size = New System.Drawing.Size(163, 21)
        Me.txtSceneVar.TabIndex = 6
        Me.txtSceneVar.Text = "aaaa"
        '
        'btnSceneVar
        '
        Me.btnSceneVar.BorderColor = System.Drawing.Color.Empty
        Me.btnSceneVar.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnSceneVar.DataIdent = ""
        Me.btnSceneVar.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnSceneVar.DropDownMenu = Nothing
        Me.btnSceneVar.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.btnSceneVar.Icon = Nothing
        Me.btnSceneVar.IconDisabled = Nothing
        Me.btnSceneVar.ImageDisabled = Nothing
        Me.btnSceneVar.ImageEnabledOFF = Nothing
        Me.btnSceneVar.ImageEnabledON = Nothing
        Me.btnSceneVar.Location = New System.Drawing.Point(318, 5)
        Me.btnSceneVar.Name = "btnSceneVar"
        Me.btnSceneVar.RefreshWindow = Nothing
        Me.btnSceneVar.Size = New System.Drawing.Size(20, 20)
        Me.btnSceneVar.StopChangeEvent = True
        Me.btnSceneVar.TabIndex = 7
        Me.btnSceneVar.Text = "..."
        Me.btnSceneVar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSceneVar.TextIdent = ""
        Me.btnSceneVar.TransparentBackground = True
        Me.btnSceneVar.UnitNo = -1
        '
        'lblSceneVar
        '
        Me.lblSceneVar.DataIdent = ""
        Me.lblSceneVar.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblSceneVar.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSceneVar.Location = New System.Drawing.Point(11, 8)
        Me.lblSceneVar.Name = "lblSceneVar"
        Me.lblSceneVar.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSceneVar.RefreshWindow = Nothing
        Me.lblSceneVar.Size = New System.Drawing.Size(144, 18)
        Me.lblSceneVar.StopChangeEvent = True
        Me.lblSceneVar.TabIndex = 105
        Me.lblSceneVar.Text = "シーン変数 : "
        Me.lblSceneVar.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSceneVar.TextIdent = ""
        Me.lblSceneVar.TransparentBackground = True
        Me.lblSceneVar.UnitNo = -1
        '
        'pnlSystemVar
        '
        Me.pnlSystemVar.Controls.Add(Me.txtSystemVar)
        Me.pnlSystemVar.Controls.Add(Me.btnSystemVar)
        Me.pnlSystemVar.Controls.Add(Me.lblSystemVar)
        Me.pnlSystemVar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSystemVar.Location = New System.Drawing.Point(0, 117)
        Me.pnlSystemVar.Name = "pnlSystemVar"
        Me.pnlSystemVar.Size = New System.Drawing.Size(344, 32)
        Me.pnlSystemVar.TabIndex = 3
        '
        'txtSystemVar
        '
        Me.txtSystemVar.BackColor = System.Drawing.Color.White
        Me.txtSystemVar.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.txtSystemVar.Location = New System.Drawing.Point(155, 5)
        Me.txtSystemVar.Name = "txtSystemVar"
        Me.txtSystemVar.ReadOnly = True
        Me.txtSystemVar.Size = New System.Drawing.Size(163, 21)
        Me.txtSystemVar.TabIndex = 6
        Me.txtSystemVar.Text = "aaaa"
        '
        'btnSystemVar
        '
        Me.btnSystemVar.BorderColor = System.Drawing.Color.Empty
        Me.btnSystemVar.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnSystemVar.DataIdent = ""
        Me.btnSystemVar.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnSystemVar.DropDownMenu = Nothing
        Me.btnSystemVar.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.btnSystemVar.Icon = Nothing
        Me.btnSystemVar.IconDisabled = Nothing
        Me.btnSystemVar.ImageDisabled = Nothing
        Me.btnSystemVar.ImageEnabledOFF = Nothing
        Me.btnSystemVar.ImageEnabledON = Nothing
        Me.btnSystemVar.Location = New System.Drawing.Point(318, 5)
        Me.btnSystemVar.Name = "btnSystemVar"
        Me.btnSystemVar.RefreshWindow = Nothing
        Me.btnSystemVar.Size = New System.Drawing.Size(20, 20)
        Me.btnSystemVar.StopChangeEvent = True
        Me.btnSystemVar.TabIndex = 7
        Me.btnSystemVar.Text = "..."
        Me.btnSystemVar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSystemVar.TextIdent = ""
        Me.btnSystemVar.TransparentBackground = True
        Me.btnSystemVar.UnitNo = -1
        '
        'lblSystemVar
        '
        Me.lblSystemVar.DataIdent = ""
        Me.lblSystemVar.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblSystemVar.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSystemVar.Location = New System.Drawing.Point(11, 8)
        Me.lblSystemVar.Name = "lblSystemVar"
        Me.lblSystemVar.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSystemVar.RefreshWindow = Nothing
        Me.lblSystemVar.Size = New System.Drawing.Size(144, 18)
        Me.lblSystemVar.StopChangeEvent = True
        Me.lblSystemVar.TabIndex = 105
        Me.lblSystemVar.Text = "システム変数"
        Me.lblSystemVar.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSystemVar.TextIdent = ""
        Me.lblSystemVar.TransparentBackground = True
        Me.lblSystemVar.UnitNo = -1
        '
        'pnlSystemData
        '
        Me.pnlSystemData.Controls.Add(Me.lblSysIdent1)
        Me.pnlSystemData.Controls.Add(Me.skbSysIdent2)
        Me.pnlSystemData.Controls.Add(Me.skbSysIdent1)
        Me.pnlSystemData.Controls.Add(Me.lblSysIdent2)
        Me.pnlSystemData.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSystemData.Location = New System.Drawing.Point(0, 56)
        Me.pnlSystemData.Name = "pnlSystemData"
        Me.pnlSystemData.Size = New System.Drawing.Size(344, 61)
        Me.pnlSystemData.TabIndex = 4
        '
        'lblSysIdent1
        '
        Me.lblSysIdent1.DataIdent = ""
        Me.lblSysIdent1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblSysIdent1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSysIdent1.Location = New System.Drawing.Point(11, 8)
        Me.lblSysIdent1.Name = "lblSysIdent1"
        Me.lblSysIdent1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSysIdent1.RefreshWindow = Nothing
        Me.lblSysIdent1.Size = New System.Drawing.Size(125, 16)
        Me.lblSysIdent1.StopChangeEvent = True
        Me.lblSysIdent1.TabIndex = 106
        Me.lblSysIdent1.Text = "識別名1 : "
        Me.lblSysIdent1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSysIdent1.TextIdent = ""
        Me.lblSysIdent1.TransparentBackground = True
        Me.lblSysIdent1.UnitNo = -1
        '
        'skbSysIdent2
        '
        Me.skbSysIdent2.Caption = " "
        Me.skbSysIdent2.DataIdent = ""
        Me.skbSysIdent2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.skbSysIdent2.ForFileName = False
        Me.skbSysIdent2.JapaneseEnabled = True
        Me.skbSysIdent2.Location = New System.Drawing.Point(155, 32)
        Me.skbSysIdent2.MaxLength = 255
        Me.skbSysIdent2.MinLength = 0
        Me.skbSysIdent2.MultiLine = False
        Me.skbSysIdent2.Name = "skbSysIdent2"
        Me.skbSysIdent2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbSysIdent2.ReadOnly = False
        Me.skbSysIdent2.RefreshWindow = Nothing
        Me.skbSysIdent2.Size = New System.Drawing.Size(183, 20)
        Me.skbSysIdent2.StopChangeEvent = True
        Me.skbSysIdent2.TabIndex = 109
        Me.skbSysIdent2.TabStop = False
        Me.skbSysIdent2.Text = "SoftKeyboard21"
        Me.skbSysIdent2.TextIdent = ""
        Me.skbSysIdent2.TextIdentCaption = ""
        Me.skbSysIdent2.TextString = ""
        Me.skbSysIdent2.TransparentBackground = True
        Me.skbSysIdent2.UnitNo = -1
        '
        'skbSysIdent1
        '
        Me.skbSysIdent1.Caption = " "
        Me.skbSysIdent1.DataIdent = ""
        Me.skbSysIdent1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.skbSysIdent1.ForFileName = False
        Me.skbSysIdent1.JapaneseEnabled = True
        Me.skbSysIdent1.Location = New System.Drawing.Point(155, 6)
        Me.skbSysIdent1.MaxLength = 255
        Me.skbSysIdent1.MinLength = 0
        Me.skbSysIdent1.MultiLine = False
        Me.skbSysIdent1.Name = "skbSysIdent1"
        Me.skbSysIdent1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbSysIdent1.ReadOnly = False
        Me.skbSysIdent1.RefreshWindow = Nothing
        Me.skbSysIdent1.Size = New System.Drawing.Size(183, 20)
        Me.skbSysIdent1.StopChangeEvent = True
        Me.skbSysIdent1.TabIndex = 109
        Me.skbSysIdent1.TabStop = False
        Me.skbSysIdent1.Text = "SoftKeyboard21"
        Me.skbSysIdent1.TextIdent = ""
        Me.skbSysIdent1.TextIdentCaption = ""
        Me.skbSysIdent1.TextString = ""
        Me.skbSysIdent1.TransparentBackground = True
        Me.skbSysIdent1.UnitNo = -1
        '
        'lblSysIdent2
        '
        Me.lblSysIdent2.DataIdent = ""
        Me.lblSysIdent2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblSysIdent2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSysIdent2.Location = New System.Drawing.Point(11, 34)
        Me.lblSysIdent2.Name = "lblSysIdent2"
        Me.lblSysIdent2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSysIdent2.RefreshWindow = Nothing
        Me.lblSysIdent2.Size = New System.Drawing.Size(144, 18)
        Me.lblSysIdent2.StopChangeEvent = True
        Me.lblSysIdent2.TabIndex = 105
        Me.lblSysIdent2.Text = "識別名2"
        Me.lblSysIdent2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSysIdent2.TextIdent = ""
        Me.lblSysIdent2.TransparentBackground = True
        Me.lblSysIdent2.UnitNo = -1
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Controls.Add(Me.Panel2)
        Me.GroupPanel1.Controls.Add(Me.lblDataType)
        Me.GroupPanel1.Controls.Add(Me.cmbDataType)
        Me.GroupPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel1.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel1.FrameWidth = 2
        Me.GroupPanel1.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(357, 401)
        Me.GroupPanel1.TabIndex = 0
        Me.GroupPanel1.TextIdent = ""
        Me.GroupPanel1.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel1.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.GroupPanel1.TitleText = ""
        Me.GroupPanel1.TransparentBackground = False
        '
        'DataSetControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.GroupPanel1)
        Me.Name = "DataSetControl"
        Me.Size = New System.Drawing.Size(357, 401)
        Me.pnlUnitData.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlUnitDataNo.ResumeLayout(False)
        Me.pnlUnitDataIdent.ResumeLayout(False)
        Me.pnlScenevar.ResumeLayout(False)
        Me.pnlScenevar.PerformLayout()
        Me.pnlSystemVar.ResumeLayout(False)
        Me.pnlSystemVar.PerformLayout()
        Me.pnlSystemData.ResumeLayout(False)
        Me.GroupPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
   Friend WithEvents skbTargetUnitLabel As FZ_CustomControl.SoftKeyboard
   Friend WithEvents chkTargetUnitLabel As FZ_CustomControl.CheckBoxEx
   Friend WithEvents numTargetDataNo As FZ_CustomControl.NumericBox
   Friend WithEvents btnTargetDataNo As FZ_CustomControl.ImageButton
   Friend WithEvents lblTargetUnitLabel As FZ_CustomControl.LabelEx
   Friend WithEvents lblTargetUnitNo As FZ_CustomControl.LabelEx
   Friend WithEvents cmbTargetUnitNo As FZ_CustomControl.ComboBoxEx
   Friend WithEvents lblTargetDataNo As FZ_CustomControl.LabelEx
   Friend WithEvents pnlUnitData As System.Windows.Forms.Panel
   Friend WithEvents cmbDataType As FZ_CustomControl.ComboBoxEx
   Friend WithEvents lblDataType As FZ_CustomControl.LabelEx
   Friend WithEvents Panel2 As System.Windows.Forms.Panel
   Friend WithEvents pnlSystemData As System.Windows.Forms.Panel
   Friend WithEvents lblSysIdent1 As FZ_CustomControl.LabelEx
   Friend WithEvents skbSysIdent2 As FZ_CustomControl.SoftKeyboard
   Friend WithEvents skbSysIdent1 As FZ_CustomControl.SoftKeyboard
   Friend WithEvents lblSysIdent2 As FZ_CustomControl.LabelEx
   Friend WithEvents pnlScenevar As System.Windows.Forms.Panel
   Friend WithEvents lblSceneVar As FZ_CustomControl.LabelEx
   Friend WithEvents pnlSystemVar As System.Windows.Forms.Panel
   Friend WithEvents lblSystemVar As FZ_CustomControl.LabelEx
   Friend WithEvents GroupPanel1 As FZ_CustomControl.GroupPanel
   Friend WithEvents pnlUnitDataIdent As System.Windows.Forms.Panel
   Friend WithEvents skbUnitDataIdent As FZ_CustomControl.SoftKeyboard
   Friend WithEvents lblTargetDataIdent As FZ_CustomControl.LabelEx
   Friend WithEvents pnlUnitDataNo As System.Windows.Forms.Panel
   Friend WithEvents btnSceneVar As FZ_CustomControl.ImageButton
   Friend WithEvents txtSceneVar As System.Windows.Forms.TextBox
   Friend WithEvents txtSystemVar As System.Windows.Forms.TextBox
   Friend WithEvents btnSystemVar As FZ_CustomControl.ImageButton

End Class
