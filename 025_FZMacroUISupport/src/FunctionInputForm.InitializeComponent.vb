Partial Public Class FunctionInputForm
    Inherits FZ_PanDAForm.FZ_PanDAForm
#Region " Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FunctionInputForm))
        Me.btnInsert = New FZ_CustomControl.ImageButton
        Me.btnLineDelete = New FZ_CustomControl.ImageButton
        Me.ItemTree1 = New System.Windows.Forms.TreeView
        Me.grpArgment = New FZ_CustomControl.GroupPanel
        Me.grpReference = New FZ_CustomControl.GroupPanel
        Me.lblDetail = New System.Windows.Forms.TextBox
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOk = New FZ_CustomControl.ImageButton
        Me.btnShowKeyBord = New FZ_CustomControl.ImageButton
        Me.btnEnter = New FZ_CustomControl.ImageButton
        Me.btnBackSpace = New FZ_CustomControl.ImageButton
        Me.btnDelete = New FZ_CustomControl.ImageButton
        Me.btnSpace = New FZ_CustomControl.ImageButton
        Me.btnSave = New FZ_CustomControl.ImageButton
        Me.EditRefValueBtn = New FZ_CustomControl.ImageButton
        Me.DelRefValueBtn = New FZ_CustomControl.ImageButton
        Me.AddRefValueBtn = New FZ_CustomControl.ImageButton
        Me.Recovery = New System.Windows.Forms.Button
        Me.grpRefValue = New FZ_CustomControl.GroupPanel
        Me.btnParaLoad = New FZ_CustomControl.ImageButton
        Me.btnParaSave = New FZ_CustomControl.ImageButton
        Me.RefValueListView = New System.Windows.Forms.ListView
        Me.btnRead = New FZ_CustomControl.ImageButton
        Me.btnRightLeft = New FZ_CustomControl.ImageButton
        Me.SurplusCharacterlbl = New FZ_CustomControl.LabelEx
        Me.SurplusCharacterNum = New FZ_CustomControl.LabelEx
        Me.lblGuide = New System.Windows.Forms.Label
        Me.grpFuncList = New FZ_CustomControl.GroupPanel
        Me.btnClear = New FZ_CustomControl.ImageButton
        Me.tcSupport = New System.Windows.Forms.TabControl
        Me.tbpFunc = New System.Windows.Forms.TabPage
        Me.tbpRefValue = New System.Windows.Forms.TabPage
        Me.tbpLabel = New System.Windows.Forms.TabPage
        Me.btnEditLabel = New FZ_CustomControl.ImageButton
        Me.lstLabel = New System.Windows.Forms.ListView
        Me.btnSetEditableState = New FZ_CustomControl.ImageButton
        Me.txtMacro = New FZ_MacroUISupport.RichTextEditor
        Me.btnDisp = New FZ_CustomControl.ImageButton
        Me.tscBtns = New FZ_CustomControl.TabSwitchButtons
        Me.grpReference.SuspendLayout()
        Me.grpRefValue.SuspendLayout()
        Me.grpFuncList.SuspendLayout()
        Me.tcSupport.SuspendLayout()
        Me.tbpFunc.SuspendLayout()
        Me.tbpRefValue.SuspendLayout()
        Me.tbpLabel.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnInsert
        '
        Me.btnInsert.BorderColor = System.Drawing.Color.Empty
        Me.btnInsert.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnInsert.DataIdent = ""
        Me.btnInsert.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnInsert.DropDownMenu = Nothing
        Me.btnInsert.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnInsert.Icon = Nothing
        Me.btnInsert.IconDisabled = Nothing
        Me.btnInsert.ImageDisabled = Nothing
        Me.btnInsert.ImageEnabledOFF = Nothing
        Me.btnInsert.ImageEnabledON = Nothing
        Me.btnInsert.Location = New System.Drawing.Point(333, 282)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.RefreshWindow = Nothing
        Me.btnInsert.Size = New System.Drawing.Size(80, 40)
        Me.btnInsert.StopChangeEvent = True
        Me.btnInsert.TabIndex = 1
        Me.btnInsert.Text = "Insert"
        Me.btnInsert.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnInsert.TextIdent = ""
        Me.btnInsert.TransparentBackground = True
        Me.btnInsert.UnitNo = -1
        '
        'btnLineDelete
        '
        Me.btnLineDelete.BorderColor = System.Drawing.Color.Empty
        Me.btnLineDelete.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnLineDelete.DataIdent = ""
        Me.btnLineDelete.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnLineDelete.DropDownMenu = Nothing
        Me.btnLineDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnLineDelete.Icon = Nothing
        Me.btnLineDelete.IconDisabled = Nothing
        Me.btnLineDelete.ImageDisabled = Nothing
        Me.btnLineDelete.ImageEnabledOFF = Nothing
        Me.btnLineDelete.ImageEnabledON = Nothing
        Me.btnLineDelete.Location = New System.Drawing.Point(98, 672)
        Me.btnLineDelete.Name = "btnLineDelete"
        Me.btnLineDelete.RefreshWindow = Nothing
        Me.btnLineDelete.Size = New System.Drawing.Size(80, 25)
        Me.btnLineDelete.StopChangeEvent = True
        Me.btnLineDelete.TabIndex = 1
        Me.btnLineDelete.Text = "Line Delete"
        Me.btnLineDelete.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLineDelete.TextIdent = ""
        Me.btnLineDelete.TransparentBackground = True
        Me.btnLineDelete.UnitNo = -1
        '
        'ItemTree1
        '
        Me.ItemTree1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.ItemTree1.Location = New System.Drawing.Point(3, 28)
        Me.ItemTree1.Name = "ItemTree1"
        Me.ItemTree1.Size = New System.Drawing.Size(410, 252)
        Me.ItemTree1.TabIndex = 2
        '
        'grpArgment
        '
        Me.grpArgment.AutoScroll = True
        Me.grpArgment.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpArgment.FrameWidth = 0
        Me.grpArgment.Location = New System.Drawing.Point(5, 324)
        Me.grpArgment.Name = "grpArgment"
        Me.grpArgment.Size = New System.Drawing.Size(438, 201)
        Me.grpArgment.TabIndex = 0
        Me.grpArgment.TextIdent = ""
        Me.grpArgment.TitleColor = System.Drawing.Color.Black
        Me.grpArgment.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpArgment.TitleText = ""
        Me.grpArgment.TransparentBackground = False
        '
        'grpReference
        '
        Me.grpReference.Controls.Add(Me.lblDetail)
        Me.grpReference.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpReference.FrameWidth = 2
        Me.grpReference.Location = New System.Drawing.Point(5, 527)
        Me.grpReference.Name = "grpReference"
        Me.grpReference.Size = New System.Drawing.Size(438, 136)
        Me.grpReference.TabIndex = 1
        Me.grpReference.TextIdent = ""
        Me.grpReference.TitleColor = System.Drawing.Color.Black
        Me.grpReference.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpReference.TitleText = "Reference"
        Me.grpReference.TransparentBackground = False
        Me.grpReference.Visible = False
        '
        'lblDetail
        '
        Me.lblDetail.BackColor = System.Drawing.SystemColors.Control
        Me.lblDetail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblDetail.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDetail.Location = New System.Drawing.Point(10, 20)
        Me.lblDetail.Multiline = True
        Me.lblDetail.Name = "lblDetail"
        Me.lblDetail.ReadOnly = True
        Me.lblDetail.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.lblDetail.Size = New System.Drawing.Size(415, 104)
        Me.lblDetail.TabIndex = 0
        Me.lblDetail.WordWrap = False
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(475, 672)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 25)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = True
        Me.btnCancel.UnitNo = -1
        '
        'btnOk
        '
        Me.btnOk.BorderColor = System.Drawing.Color.Empty
        Me.btnOk.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnOk.DataIdent = ""
        Me.btnOk.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnOk.DropDownMenu = Nothing
        Me.btnOk.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnOk.Icon = Nothing
        Me.btnOk.IconDisabled = Nothing
        Me.btnOk.ImageDisabled = Nothing
        Me.btnOk.ImageEnabledOFF = Nothing
        Me.btnOk.ImageEnabledON = Nothing
        Me.btnOk.Location = New System.Drawing.Point(389, 672)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.RefreshWindow = Nothing
        Me.btnOk.Size = New System.Drawing.Size(80, 25)
        Me.btnOk.StopChangeEvent = True
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "OK"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOk.TextIdent = ""
        Me.btnOk.TransparentBackground = True
        Me.btnOk.UnitNo = -1
        '
        'btnShowKeyBord
        '
        Me.btnShowKeyBord.BorderColor = System.Drawing.Color.Empty
        Me.btnShowKeyBord.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnShowKeyBord.DataIdent = ""
        Me.btnShowKeyBord.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnShowKeyBord.DropDownMenu = Nothing
        Me.btnShowKeyBord.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnShowKeyBord.Icon = Nothing
        Me.btnShowKeyBord.IconDisabled = Nothing
        Me.btnShowKeyBord.ImageDisabled = Nothing
        Me.btnShowKeyBord.ImageEnabledOFF = Nothing
        Me.btnShowKeyBord.ImageEnabledON = Nothing
        Me.btnShowKeyBord.Location = New System.Drawing.Point(12, 672)
        Me.btnShowKeyBord.Name = "btnShowKeyBord"
        Me.btnShowKeyBord.RefreshWindow = Nothing
        Me.btnShowKeyBord.Size = New System.Drawing.Size(80, 25)
        Me.btnShowKeyBord.StopChangeEvent = True
        Me.btnShowKeyBord.TabIndex = 7
        Me.btnShowKeyBord.Text = "KeyBord"
        Me.btnShowKeyBord.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnShowKeyBord.TextIdent = ""
        Me.btnShowKeyBord.TransparentBackground = True
        Me.btnShowKeyBord.UnitNo = -1
        '
        'btnEnter
        '
        Me.btnEnter.BorderColor = System.Drawing.Color.Empty
        Me.btnEnter.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnEnter.DataIdent = ""
        Me.btnEnter.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnEnter.DropDownMenu = Nothing
        Me.btnEnter.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnEnter.Icon = Nothing
        Me.btnEnter.IconDisabled = Nothing
        Me.btnEnter.ImageDisabled = Nothing
        Me.btnEnter.ImageEnabledOFF = Nothing
        Me.btnEnter.ImageEnabledON = Nothing
        Me.btnEnter.Location = New System.Drawing.Point(184, 641)
        Me.btnEnter.Name = "btnEnter"
        Me.btnEnter.RefreshWindow = Nothing
        Me.btnEnter.Size = New System.Drawing.Size(80, 25)
        Me.btnEnter.StopChangeEvent = True
        Me.btnEnter.TabIndex = 1
        Me.btnEnter.Text = "Enter"
        Me.btnEnter.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEnter.TextIdent = ""
        Me.btnEnter.TransparentBackground = True
        Me.btnEnter.UnitNo = -1
        '
        'btnBackSpace
        '
        Me.btnBackSpace.BorderColor = System.Drawing.Color.Empty
        Me.btnBackSpace.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnBackSpace.DataIdent = ""
        Me.btnBackSpace.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnBackSpace.DropDownMenu = Nothing
        Me.btnBackSpace.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnBackSpace.Icon = Nothing
        Me.btnBackSpace.IconDisabled = Nothing
        Me.btnBackSpace.ImageDisabled = Nothing
        Me.btnBackSpace.ImageEnabledOFF = Nothing
        Me.btnBackSpace.ImageEnabledON = Nothing
        Me.btnBackSpace.Location = New System.Drawing.Point(138, 641)
        Me.btnBackSpace.Name = "btnBackSpace"
        Me.btnBackSpace.RefreshWindow = Nothing
        Me.btnBackSpace.Size = New System.Drawing.Size(40, 25)
        Me.btnBackSpace.StopChangeEvent = True
        Me.btnBackSpace.TabIndex = 1
        Me.btnBackSpace.Text = "BS"
        Me.btnBackSpace.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBackSpace.TextIdent = ""
        Me.btnBackSpace.TransparentBackground = True
        Me.btnBackSpace.UnitNo = -1
        '
        'btnDelete
        '
        Me.btnDelete.BorderColor = System.Drawing.Color.Empty
        Me.btnDelete.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnDelete.DataIdent = ""
        Me.btnDelete.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnDelete.DropDownMenu = Nothing
        Me.btnDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnDelete.Icon = Nothing
        Me.btnDelete.IconDisabled = Nothing
        Me.btnDelete.ImageDisabled = Nothing
        Me.btnDelete.ImageEnabledOFF = Nothing
        Me.btnDelete.ImageEnabledON = Nothing
        Me.btnDelete.Location = New System.Drawing.Point(98, 641)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RefreshWindow = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(40, 25)
        Me.btnDelete.StopChangeEvent = True
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Text = "DEL"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDelete.TextIdent = ""
        Me.btnDelete.TransparentBackground = True
        Me.btnDelete.UnitNo = -1
        '
        'btnSpace
        '
        Me.btnSpace.BorderColor = System.Drawing.Color.Empty
        Me.btnSpace.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnSpace.DataIdent = ""
        Me.btnSpace.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnSpace.DropDownMenu = Nothing
        Me.btnSpace.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnSpace.Icon = Nothing
        Me.btnSpace.IconDisabled = Nothing
        Me.btnSpace.ImageDisabled = Nothing
        Me.btnSpace.ImageEnabledOFF = Nothing
        Me.btnSpace.ImageEnabledON = Nothing
        Me.btnSpace.Location = New System.Drawing.Point(184, 672)
        Me.btnSpace.Name = "btnSpace"
        Me.btnSpace.RefreshWindow = Nothing
        Me.btnSpace.Size = New System.Drawing.Size(80, 25)
        Me.btnSpace.StopChangeEvent = True
        Me.btnSpace.TabIndex = 1
        Me.btnSpace.Text = "Space"
        Me.btnSpace.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSpace.TextIdent = ""
        Me.btnSpace.TransparentBackground = True
        Me.btnSpace.UnitNo = -1
        '
        'btnSave
        '
        Me.btnSave.BorderColor = System.Drawing.Color.Empty
        Me.btnSave.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnSave.DataIdent = ""
        Me.btnSave.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnSave.DropDownMenu = Nothing
        Me.btnSave.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnSave.Icon = Nothing
        Me.btnSave.IconDisabled = Nothing
        Me.btnSave.ImageDisabled = Nothing
        Me.btnSave.ImageEnabledOFF = Nothing
        Me.btnSave.ImageEnabledON = Nothing
        Me.btnSave.Location = New System.Drawing.Point(389, 641)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.RefreshWindow = Nothing
        Me.btnSave.Size = New System.Drawing.Size(80, 25)
        Me.btnSave.StopChangeEvent = True
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "保存"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.TextIdent = ""
        Me.btnSave.TransparentBackground = True
        Me.btnSave.UnitNo = -1
        '
        'EditRefValueBtn
        '
        Me.EditRefValueBtn.BorderColor = System.Drawing.Color.Empty
        Me.EditRefValueBtn.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.EditRefValueBtn.DataIdent = ""
        Me.EditRefValueBtn.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.EditRefValueBtn.DropDownMenu = Nothing
        Me.EditRefValueBtn.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.EditRefValueBtn.Icon = Nothing
        Me.EditRefValueBtn.IconDisabled = Nothing
        Me.EditRefValueBtn.ImageDisabled = Nothing
        Me.EditRefValueBtn.ImageEnabledOFF = Nothing
        Me.EditRefValueBtn.ImageEnabledON = Nothing
        Me.EditRefValueBtn.Location = New System.Drawing.Point(333, 523)
        Me.EditRefValueBtn.Name = "EditRefValueBtn"
        Me.EditRefValueBtn.RefreshWindow = Nothing
        Me.EditRefValueBtn.Size = New System.Drawing.Size(80, 40)
        Me.EditRefValueBtn.StopChangeEvent = True
        Me.EditRefValueBtn.TabIndex = 10
        Me.EditRefValueBtn.Text = "編集"
        Me.EditRefValueBtn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.EditRefValueBtn.TextIdent = ""
        Me.EditRefValueBtn.TransparentBackground = True
        Me.EditRefValueBtn.UnitNo = -1
        '
        'DelRefValueBtn
        '
        Me.DelRefValueBtn.BorderColor = System.Drawing.Color.Empty
        Me.DelRefValueBtn.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.DelRefValueBtn.DataIdent = ""
        Me.DelRefValueBtn.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.DelRefValueBtn.DropDownMenu = Nothing
        Me.DelRefValueBtn.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.DelRefValueBtn.Icon = Nothing
        Me.DelRefValueBtn.IconDisabled = Nothing
        Me.DelRefValueBtn.ImageDisabled = Nothing
        Me.DelRefValueBtn.ImageEnabledOFF = Nothing
        Me.DelRefValueBtn.ImageEnabledON = Nothing
        Me.DelRefValueBtn.Location = New System.Drawing.Point(251, 523)
        Me.DelRefValueBtn.Name = "DelRefValueBtn"
        Me.DelRefValueBtn.RefreshWindow = Nothing
        Me.DelRefValueBtn.Size = New System.Drawing.Size(80, 40)
        Me.DelRefValueBtn.StopChangeEvent = True
        Me.DelRefValueBtn.TabIndex = 10
        Me.DelRefValueBtn.Text = "削除"
        Me.DelRefValueBtn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DelRefValueBtn.TextIdent = ""
        Me.DelRefValueBtn.TransparentBackground = True
        Me.DelRefValueBtn.UnitNo = -1
        '
        'AddRefValueBtn
        '
        Me.AddRefValueBtn.BorderColor = System.Drawing.Color.Empty
        Me.AddRefValueBtn.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.AddRefValueBtn.DataIdent = ""
        Me.AddRefValueBtn.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.AddRefValueBtn.DropDownMenu = Nothing
        Me.AddRefValueBtn.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.AddRefValueBtn.Icon = Nothing
        Me.AddRefValueBtn.IconDisabled = Nothing
        Me.AddRefValueBtn.ImageDisabled = Nothing
        Me.AddRefValueBtn.ImageEnabledOFF = Nothing
        Me.AddRefValueBtn.ImageEnabledON = Nothing
        Me.AddRefValueBtn.Location = New System.Drawing.Point(169, 523)
        Me.AddRefValueBtn.Name = "AddRefValueBtn"
        Me.AddRefValueBtn.RefreshWindow = Nothing
        Me.AddRefValueBtn.Size = New System.Drawing.Size(80, 40)
        Me.AddRefValueBtn.StopChangeEvent = True
        Me.AddRefValueBtn.TabIndex = 10
        Me.AddRefValueBtn.Text = "追加"
        Me.AddRefValueBtn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AddRefValueBtn.TextIdent = ""
        Me.AddRefValueBtn.TransparentBackground = True
        Me.AddRefValueBtn.UnitNo = -1
        '
        'Recovery
        '
        Me.Recovery.Location = New System.Drawing.Point(0, 0)
        Me.Recovery.Name = "Recovery"
        Me.Recovery.Size = New System.Drawing.Size(72, 20)
        Me.Recovery.TabIndex = 0
        '
        'grpRefValue
        '
        Me.grpRefValue.Controls.Add(Me.btnParaLoad)
        Me.grpRefValue.Controls.Add(Me.btnParaSave)
        Me.grpRefValue.Controls.Add(Me.RefValueListView)
        Me.grpRefValue.Controls.Add(Me.EditRefValueBtn)
        Me.grpRefValue.Controls.Add(Me.AddRefValueBtn)
        Me.grpRefValue.Controls.Add(Me.DelRefValueBtn)
        Me.grpRefValue.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpRefValue.FrameWidth = 0
        Me.grpRefValue.Location = New System.Drawing.Point(0, 0)
        Me.grpRefValue.Name = "grpRefValue"
        Me.grpRefValue.Size = New System.Drawing.Size(450, 636)
        Me.grpRefValue.TabIndex = 0
        Me.grpRefValue.TextIdent = ""
        Me.grpRefValue.TitleColor = System.Drawing.Color.Black
        Me.grpRefValue.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpRefValue.TitleText = ""
        Me.grpRefValue.TransparentBackground = True
        '
        'btnParaLoad
        '
        Me.btnParaLoad.BorderColor = System.Drawing.Color.Empty
        Me.btnParaLoad.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnParaLoad.DataIdent = ""
        Me.btnParaLoad.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnParaLoad.DropDownMenu = Nothing
        Me.btnParaLoad.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnParaLoad.Icon = Nothing
        Me.btnParaLoad.IconDisabled = Nothing
        Me.btnParaLoad.ImageDisabled = Nothing
        Me.btnParaLoad.ImageEnabledOFF = Nothing
        Me.btnParaLoad.ImageEnabledON = Nothing
        Me.btnParaLoad.Location = New System.Drawing.Point(333, 567)
        Me.btnParaLoad.Name = "btnParaLoad"
        Me.btnParaLoad.RefreshWindow = Nothing
        Me.btnParaLoad.Size = New System.Drawing.Size(80, 40)
        Me.btnParaLoad.StopChangeEvent = True
        Me.btnParaLoad.TabIndex = 12
        Me.btnParaLoad.Text = "読込"
        Me.btnParaLoad.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnParaLoad.TextIdent = ""
        Me.btnParaLoad.TransparentBackground = True
        Me.btnParaLoad.UnitNo = -1
        '
        'btnParaSave
        '
        Me.btnParaSave.BorderColor = System.Drawing.Color.Empty
        Me.btnParaSave.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnParaSave.DataIdent = ""
        Me.btnParaSave.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnParaSave.DropDownMenu = Nothing
        Me.btnParaSave.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnParaSave.Icon = Nothing
        Me.btnParaSave.IconDisabled = Nothing
        Me.btnParaSave.ImageDisabled = Nothing
        Me.btnParaSave.ImageEnabledOFF = Nothing
        Me.btnParaSave.ImageEnabledON = Nothing
        Me.btnParaSave.Location = New System.Drawing.Point(251, 567)
        Me.btnParaSave.Name = "btnParaSave"
        Me.btnParaSave.RefreshWindow = Nothing
        Me.btnParaSave.Size = New System.Drawing.Size(80, 40)
        Me.btnParaSave.StopChangeEvent = True
        Me.btnParaSave.TabIndex = 11
        Me.btnParaSave.Text = "保存"
        Me.btnParaSave.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnParaSave.TextIdent = ""
        Me.btnParaSave.TransparentBackground = True
        Me.btnParaSave.UnitNo = -1
        '
        'RefValueListView
        '
        Me.RefValueListView.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.RefValueListView.Location = New System.Drawing.Point(3, 28)
        Me.RefValueListView.Name = "RefValueListView"
        Me.RefValueListView.Size = New System.Drawing.Size(410, 493)
        Me.RefValueListView.TabIndex = 0
        Me.RefValueListView.UseCompatibleStateImageBehavior = False
        Me.RefValueListView.View = System.Windows.Forms.View.Details
        '
        'btnRead
        '
        Me.btnRead.BorderColor = System.Drawing.Color.Empty
        Me.btnRead.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnRead.DataIdent = ""
        Me.btnRead.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnRead.DropDownMenu = Nothing
        Me.btnRead.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnRead.Icon = Nothing
        Me.btnRead.IconDisabled = Nothing
        Me.btnRead.ImageDisabled = Nothing
        Me.btnRead.ImageEnabledOFF = Nothing
        Me.btnRead.ImageEnabledON = Nothing
        Me.btnRead.Location = New System.Drawing.Point(475, 641)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.RefreshWindow = Nothing
        Me.btnRead.Size = New System.Drawing.Size(80, 25)
        Me.btnRead.StopChangeEvent = True
        Me.btnRead.TabIndex = VK_ENTER
        Me.btnRead.Text = "読込"
        Me.btnRead.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRead.TextIdent = ""
        Me.btnRead.TransparentBackground = True
        Me.btnRead.UnitNo = -1
        '
        'btnRightLeft
        '
        Me.btnRightLeft.BorderColor = System.Drawing.Color.Empty
        Me.btnRightLeft.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnRightLeft.DataIdent = ""
        Me.btnRightLeft.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnRightLeft.DropDownMenu = Nothing
        Me.btnRightLeft.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnRightLeft.Icon = Nothing
        Me.btnRightLeft.IconDisabled = Nothing
        Me.btnRightLeft.ImageDisabled = Nothing
        Me.btnRightLeft.ImageEnabledOFF = Nothing
        Me.btnRightLeft.ImageEnabledON = Nothing
        Me.btnRightLeft.Location = New System.Drawing.Point(985, 2)
        Me.btnRightLeft.Name = "btnRightLeft"
        Me.btnRightLeft.RefreshWindow = Nothing
        Me.btnRightLeft.Size = New System.Drawing.Size(30, 30)
        Me.btnRightLeft.StopChangeEvent = True
        Me.btnRightLeft.TabIndex = 20
        Me.btnRightLeft.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRightLeft.TextIdent = ""
        Me.btnRightLeft.TransparentBackground = True
        Me.btnRightLeft.UnitNo = -1
        '
        'SurplusCharacterlbl
        '
        Me.SurplusCharacterlbl.DataIdent = ""
        Me.SurplusCharacterlbl.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.SurplusCharacterlbl.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.SurplusCharacterlbl.Location = New System.Drawing.Point(201, 620)
        Me.SurplusCharacterlbl.Name = "SurplusCharacterlbl"
        Me.SurplusCharacterlbl.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SurplusCharacterlbl.RefreshWindow = Nothing
        Me.SurplusCharacterlbl.Size = New System.Drawing.Size(233, 19)
        Me.SurplusCharacterlbl.StopChangeEvent = True
        Me.SurplusCharacterlbl.TabIndex = 83
        Me.SurplusCharacterlbl.Text = "残入力可能文字数 ："
        Me.SurplusCharacterlbl.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.SurplusCharacterlbl.TextIdent = ""
        Me.SurplusCharacterlbl.TransparentBackground = True
        Me.SurplusCharacterlbl.UnitNo = -1
        '
        'SurplusCharacterNum
        '
        Me.SurplusCharacterNum.DataIdent = ""
        Me.SurplusCharacterNum.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.SurplusCharacterNum.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.SurplusCharacterNum.Location = New System.Drawing.Point(440, 620)
        Me.SurplusCharacterNum.Name = "SurplusCharacterNum"
        Me.SurplusCharacterNum.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SurplusCharacterNum.RefreshWindow = Nothing
        Me.SurplusCharacterNum.Size = New System.Drawing.Size(80, 19)
        Me.SurplusCharacterNum.StopChangeEvent = True
        Me.SurplusCharacterNum.TabIndex = 84
        Me.SurplusCharacterNum.Text = "0"
        Me.SurplusCharacterNum.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.SurplusCharacterNum.TextIdent = ""
        Me.SurplusCharacterNum.TransparentBackground = True
        Me.SurplusCharacterNum.UnitNo = -1
        '
        'lblGuide
        '
        Me.lblGuide.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblGuide.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblGuide.Location = New System.Drawing.Point(12, 614)
        Me.lblGuide.Name = "lblGuide"
        Me.lblGuide.Size = New System.Drawing.Size(74, 24)
        Me.lblGuide.TabIndex = 103
        Me.lblGuide.Visible = False
        '
        'grpFuncList
        '
        Me.grpFuncList.Controls.Add(Me.grpArgment)
        Me.grpFuncList.Controls.Add(Me.grpReference)
        Me.grpFuncList.Controls.Add(Me.ItemTree1)
        Me.grpFuncList.Controls.Add(Me.btnInsert)
        Me.grpFuncList.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpFuncList.FrameWidth = 0
        Me.grpFuncList.Location = New System.Drawing.Point(0, 0)
        Me.grpFuncList.Name = "grpFuncList"
        Me.grpFuncList.Size = New System.Drawing.Size(450, 669)
        Me.grpFuncList.TabIndex = 0
        Me.grpFuncList.TextIdent = ""
        Me.grpFuncList.TitleColor = System.Drawing.Color.Black
        Me.grpFuncList.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpFuncList.TitleText = ""
        Me.grpFuncList.TransparentBackground = False
        '
        'btnClear
        '
        Me.btnClear.BorderColor = System.Drawing.Color.Empty
        Me.btnClear.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnClear.DataIdent = ""
        Me.btnClear.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnClear.DropDownMenu = Nothing
        Me.btnClear.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnClear.Icon = Nothing
        Me.btnClear.IconDisabled = Nothing
        Me.btnClear.ImageDisabled = Nothing
        Me.btnClear.ImageEnabledOFF = Nothing
        Me.btnClear.ImageEnabledON = Nothing
        Me.btnClear.Location = New System.Drawing.Point(303, 641)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.RefreshWindow = Nothing
        Me.btnClear.Size = New System.Drawing.Size(80, 25)
        Me.btnClear.StopChangeEvent = True
        Me.btnClear.TabIndex = 102
        Me.btnClear.Text = "クリア"
        Me.btnClear.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClear.TextIdent = ""
        Me.btnClear.TransparentBackground = True
        Me.btnClear.UnitNo = -1
        '
        'tcSupport
        '
        Me.tcSupport.Controls.Add(Me.tbpFunc)
        Me.tcSupport.Controls.Add(Me.tbpRefValue)
        Me.tcSupport.Controls.Add(Me.tbpLabel)
        Me.tcSupport.Location = New System.Drawing.Point(562, 0)
        Me.tcSupport.Name = "tcSupport"
        Me.tcSupport.SelectedIndex = 0
        Me.tcSupport.Size = New System.Drawing.Size(460, 743)
        Me.tcSupport.TabIndex = 109
        '
        'tbpFunc
        '
        Me.tbpFunc.Controls.Add(Me.grpFuncList)
        Me.tbpFunc.Location = New System.Drawing.Point(4, 22)
        Me.tbpFunc.Name = "tbpFunc"
        Me.tbpFunc.Size = New System.Drawing.Size(452, 717)
        Me.tbpFunc.TabIndex = 0
        Me.tbpFunc.Text = "関数入力"
        '
        'tbpRefValue
        '
        Me.tbpRefValue.Controls.Add(Me.grpRefValue)
        Me.tbpRefValue.Location = New System.Drawing.Point(4, 22)
        Me.tbpRefValue.Name = "tbpRefValue"
        Me.tbpRefValue.Size = New System.Drawing.Size(452, 717)
        Me.tbpRefValue.TabIndex = 1
        Me.tbpRefValue.Text = "参照編集"
        '
        'tbpLabel
        '
        Me.tbpLabel.Controls.Add(Me.btnEditLabel)
        Me.tbpLabel.Controls.Add(Me.lstLabel)
        Me.tbpLabel.Location = New System.Drawing.Point(4, 22)
        Me.tbpLabel.Name = "tbpLabel"
        Me.tbpLabel.Size = New System.Drawing.Size(452, 717)
        Me.tbpLabel.TabIndex = 2
        Me.tbpLabel.Text = "ラベル"
        '
        'btnEditLabel
        '
        Me.btnEditLabel.BorderColor = System.Drawing.Color.Empty
        Me.btnEditLabel.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnEditLabel.DataIdent = ""
        Me.btnEditLabel.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnEditLabel.DropDownMenu = Nothing
        Me.btnEditLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnEditLabel.Icon = Nothing
        Me.btnEditLabel.IconDisabled = Nothing
        Me.btnEditLabel.ImageDisabled = Nothing
        Me.btnEditLabel.ImageEnabledOFF = Nothing
        Me.btnEditLabel.ImageEnabledON = Nothing
        Me.btnEditLabel.Location = New System.Drawing.Point(333, 528)
        Me.btnEditLabel.Name = "btnEditLabel"
        Me.btnEditLabel.RefreshWindow = Nothing
        Me.btnEditLabel.Size = New System.Drawing.Size(80, 40)
        Me.btnEditLabel.StopChangeEvent = True
        Me.btnEditLabel.TabIndex = 11
        Me.btnEditLabel.Text = "編集"
        Me.btnEditLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEditLabel.TextIdent = ""
        Me.btnEditLabel.TransparentBackground = True
        Me.btnEditLabel.UnitNo = -1
        '
        'lstLabel
        '
        Me.lstLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lstLabel.Location = New System.Drawing.Point(3, 28)
        Me.lstLabel.Name = "lstLabel"
        Me.lstLabel.Size = New System.Drawing.Size(410, 497)
        Me.lstLabel.TabIndex = 1
        Me.lstLabel.UseCompatibleStateImageBehavior = False
        Me.lstLabel.View = System.Windows.Forms.View.Details
        '
        'btnSetEditableState
        '
        Me.btnSetEditableState.BorderColor = System.Drawing.Color.Empty
        Me.btnSetEditableState.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnSetEditableState.DataIdent = ""
        Me.btnSetEditableState.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnSetEditableState.DropDownMenu = Nothing
        Me.btnSetEditableState.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnSetEditableState.Icon = Nothing
        Me.btnSetEditableState.IconDisabled = Nothing
        Me.btnSetEditableState.ImageDisabled = Nothing
        Me.btnSetEditableState.ImageEnabledOFF = Nothing
        Me.btnSetEditableState.ImageEnabledON = Nothing
        Me.btnSetEditableState.Location = New System.Drawing.Point(12, 706)
        Me.btnSetEditableState.Name = "btnSetEditableState"
        Me.btnSetEditableState.RefreshWindow = Nothing
        Me.btnSetEditableState.Size = New System.Drawing.Size(112, 25)
        Me.btnSetEditableState.StopChangeEvent = True
        Me.btnSetEditableState.TabIndex = 111
        Me.btnSetEditableState.Text = "管理"
        Me.btnSetEditableState.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSetEditableState.TextIdent = ""
        Me.btnSetEditableState.TransparentBackground = True
        Me.btnSetEditableState.UnitNo = -1
        '
        'txtMacro
        '
        Me.txtMacro.AcceptsReturn = True
        Me.txtMacro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMacro.ContextMenuItemText = ""
        Me.txtMacro.DataIdent = ""
        Me.txtMacro.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.txtMacro.DoSubClass = False
        Me.txtMacro.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.txtMacro.FunctionNames = Nothing
        Me.txtMacro.Location = New System.Drawing.Point(12, 12)
        Me.txtMacro.MaxLength = 4100000
        Me.txtMacro.Multiline = True
        Me.txtMacro.Name = "txtMacro"
        Me.txtMacro.RefreshWindow = Nothing
        Me.txtMacro.RefValue = Nothing
        Me.txtMacro.RowHeaderBackColor = System.Drawing.Color.Gray
        Me.txtMacro.RowHeaderForeColor = System.Drawing.Color.Black
        Me.txtMacro.RowLineNumOffset = 1
        Me.txtMacro.RulerBackColor = System.Drawing.Color.Gray
        Me.txtMacro.RulerLineHeight = New Integer() {10, 3, 3, 3, 3, 5, 3, 3, 3, 3}
        Me.txtMacro.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtMacro.ShowFlag = False
        Me.txtMacro.ShowHightInfo = True
        Me.txtMacro.ShowInvisibleChar = True
        Me.txtMacro.ShowRowHeader = True
        Me.txtMacro.ShowRuler = True
        Me.txtMacro.Size = New System.Drawing.Size(540, 600)
        Me.txtMacro.TabIndex = 6
        Me.txtMacro.TextIdent = ""
        Me.txtMacro.UnitNo = -1
        '
        'btnDisp
        '
        Me.btnDisp.BorderColor = System.Drawing.Color.Empty
        Me.btnDisp.ButtonStyle = FZ_CustomControl.ButtonStyle.Custom
        Me.btnDisp.DataIdent = ""
        Me.btnDisp.DataType = FZ_CustomControl.DATATYPE.Undefined
        Me.btnDisp.DropDownMenu = Nothing
        Me.btnDisp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnDisp.Icon = Nothing
        Me.btnDisp.IconDisabled = Nothing
        Me.btnDisp.ImageDisabled = Nothing
        Me.btnDisp.ImageEnabledOFF = Nothing
        Me.btnDisp.ImageEnabledON = Nothing
        Me.btnDisp.Location = New System.Drawing.Point(12, 641)
        Me.btnDisp.Name = "btnDisp"
        Me.btnDisp.RefreshWindow = Nothing
        Me.btnDisp.Size = New System.Drawing.Size(80, 25)
        Me.btnDisp.StopChangeEvent = True
        Me.btnDisp.TabIndex = 96
        Me.btnDisp.Text = "Disp Option"
        Me.btnDisp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDisp.TextIdent = ""
        Me.btnDisp.TransparentBackground = True
        Me.btnDisp.UnitNo = -1
        '
        'tscBtns
        '
        Me.tscBtns.ButtonImageDisabled = CType(resources.GetObject("tscBtns.ButtonImageDisabled"), System.Drawing.Image)
        Me.tscBtns.ButtonImageOFF = CType(resources.GetObject("tscBtns.ButtonImageOFF"), System.Drawing.Image)
        Me.tscBtns.ButtonImageON = CType(resources.GetObject("tscBtns.ButtonImageON"), System.Drawing.Image)
        Me.tscBtns.Location = New System.Drawing.Point(564, 0)
        Me.tscBtns.Name = "tscBtns"
        Me.tscBtns.Size = New System.Drawing.Size(460, 42)
        Me.tscBtns.TabControl = Nothing
        Me.tscBtns.TabIndex = 110
        '
        'FunctionInputForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1022, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSetEditableState)
        Me.Controls.Add(Me.btnRightLeft)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnDisp)
        Me.Controls.Add(Me.lblGuide)
        Me.Controls.Add(Me.SurplusCharacterNum)
        Me.Controls.Add(Me.SurplusCharacterlbl)
        Me.Controls.Add(Me.btnRead)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnBackSpace)
        Me.Controls.Add(Me.btnSpace)
        Me.Controls.Add(Me.btnEnter)
        Me.Controls.Add(Me.btnLineDelete)
        Me.Controls.Add(Me.btnShowKeyBord)
        Me.Controls.Add(Me.txtMacro)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.tcSupport)
        Me.Controls.Add(Me.tscBtns)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FunctionInputForm"
        Me.Text = "EditorForm"
        Me.grpReference.ResumeLayout(False)
        Me.grpReference.PerformLayout()
        Me.grpRefValue.ResumeLayout(False)
        Me.grpFuncList.ResumeLayout(False)
        Me.tcSupport.ResumeLayout(False)
        Me.tbpFunc.ResumeLayout(False)
        Me.tbpRefValue.ResumeLayout(False)
        Me.tbpLabel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
