<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWindow
    Inherits System.Windows.Forms.Form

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
        Me.DGV_List = New System.Windows.Forms.DataGridView()
        Me.btnAllOn = New System.Windows.Forms.Button()
        Me.btnAlloff = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.TabRunAct = New System.Windows.Forms.TabControl()
        Me.tabReflect = New System.Windows.Forms.TabPage()
        Me.RefSceneNoNum = New System.Windows.Forms.NumericUpDown()
        Me.RefSceneNo = New System.Windows.Forms.RadioButton()
        Me.RefCurrentScn = New System.Windows.Forms.RadioButton()
        Me.RefRunStop = New System.Windows.Forms.Button()
        Me.RefSaveChk = New System.Windows.Forms.CheckBox()
        Me.RefRunBtn = New System.Windows.Forms.Button()
        Me.ReftgtMode = New System.Windows.Forms.ComboBox()
        Me.RefTagetLbl = New System.Windows.Forms.Label()
        Me.RefFileSel = New System.Windows.Forms.Button()
        Me.RefFileName = New System.Windows.Forms.TextBox()
        Me.RefSceneLbl = New System.Windows.Forms.Label()
        Me.RefSystemLbl = New System.Windows.Forms.Label()
        Me.tabCollation = New System.Windows.Forms.TabPage()
        Me.CollSceneNoNum = New System.Windows.Forms.NumericUpDown()
        Me.CollSceneNo = New System.Windows.Forms.RadioButton()
        Me.CollCurrentScn = New System.Windows.Forms.RadioButton()
        Me.CollRunStop = New System.Windows.Forms.Button()
        Me.CollRunBtn = New System.Windows.Forms.Button()
        Me.CollSaveChk = New System.Windows.Forms.CheckBox()
        Me.ColltgtMode = New System.Windows.Forms.ComboBox()
        Me.CollTagetLbl = New System.Windows.Forms.Label()
        Me.CollFileSel = New System.Windows.Forms.Button()
        Me.CollFileName = New System.Windows.Forms.TextBox()
        Me.CollSystemLbl = New System.Windows.Forms.Label()
        Me.CollSceneLbl = New System.Windows.Forms.Label()
        Me.tabBackup = New System.Windows.Forms.TabPage()
        Me.BackRunStop = New System.Windows.Forms.Button()
        Me.BackRunBtn = New System.Windows.Forms.Button()
        Me.BackSceneNoNum = New System.Windows.Forms.NumericUpDown()
        Me.BackSceneNo = New System.Windows.Forms.RadioButton()
        Me.BackCurrentScn = New System.Windows.Forms.RadioButton()
        Me.BacktgtMode = New System.Windows.Forms.ComboBox()
        Me.BackTagetLbl = New System.Windows.Forms.Label()
        Me.BackFolderSel = New System.Windows.Forms.Button()
        Me.BackFolderName = New System.Windows.Forms.TextBox()
        Me.BackDestLbl = New System.Windows.Forms.Label()
        Me.BackSceneLbl = New System.Windows.Forms.Label()
        Me.TabVersionup = New System.Windows.Forms.TabPage()
        Me.lblVerupToolVersion = New System.Windows.Forms.Label()
        Me.btnVersionUpStop = New System.Windows.Forms.Button()
        Me.btnVersionUp = New System.Windows.Forms.Button()
        Me.btnTgtFileSelect = New System.Windows.Forms.Button()
        Me.tbTgtFileName = New System.Windows.Forms.TextBox()
        Me.lblFilePath = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EndToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DGV_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabRunAct.SuspendLayout()
        Me.tabReflect.SuspendLayout()
        CType(Me.RefSceneNoNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCollation.SuspendLayout()
        CType(Me.CollSceneNoNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBackup.SuspendLayout()
        CType(Me.BackSceneNoNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabVersionup.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV_List
        '
        Me.DGV_List.AllowUserToAddRows = False
        Me.DGV_List.AllowUserToResizeRows = False
        Me.DGV_List.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_List.Location = New System.Drawing.Point(14, 175)
        Me.DGV_List.Name = "DGV_List"
        Me.DGV_List.RowHeadersVisible = False
        Me.DGV_List.RowTemplate.Height = 21
        Me.DGV_List.Size = New System.Drawing.Size(776, 355)
        Me.DGV_List.TabIndex = 7
        Me.DGV_List.TabStop = False
        '
        'btnAllOn
        '
        Me.btnAllOn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAllOn.Location = New System.Drawing.Point(14, 536)
        Me.btnAllOn.Name = "btnAllOn"
        Me.btnAllOn.Size = New System.Drawing.Size(65, 27)
        Me.btnAllOn.TabIndex = 14
        Me.btnAllOn.Text = "Select all"
        Me.btnAllOn.UseVisualStyleBackColor = True
        '
        'btnAlloff
        '
        Me.btnAlloff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAlloff.Location = New System.Drawing.Point(79, 536)
        Me.btnAlloff.Name = "btnAlloff"
        Me.btnAlloff.Size = New System.Drawing.Size(65, 27)
        Me.btnAlloff.TabIndex = 15
        Me.btnAlloff.Text = "Cancel all"
        Me.btnAlloff.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.Location = New System.Drawing.Point(713, 536)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(77, 27)
        Me.BtnClose.TabIndex = 16
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnUpdate
        '
        Me.BtnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnUpdate.Location = New System.Drawing.Point(569, 536)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(132, 27)
        Me.BtnUpdate.TabIndex = 21
        Me.BtnUpdate.Text = "Update connection"
        Me.BtnUpdate.UseVisualStyleBackColor = True
        '
        'TabRunAct
        '
        Me.TabRunAct.Controls.Add(Me.tabReflect)
        Me.TabRunAct.Controls.Add(Me.tabCollation)
        Me.TabRunAct.Controls.Add(Me.tabBackup)
        Me.TabRunAct.Controls.Add(Me.TabVersionup)
        Me.TabRunAct.Location = New System.Drawing.Point(14, 33)
        Me.TabRunAct.Name = "TabRunAct"
        Me.TabRunAct.SelectedIndex = 0
        Me.TabRunAct.Size = New System.Drawing.Size(776, 131)
        Me.TabRunAct.TabIndex = 1
        '
        'tabReflect
        '
        Me.tabReflect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabReflect.Controls.Add(Me.RefSceneNoNum)
        Me.tabReflect.Controls.Add(Me.RefSceneNo)
        Me.tabReflect.Controls.Add(Me.RefCurrentScn)
        Me.tabReflect.Controls.Add(Me.RefRunStop)
        Me.tabReflect.Controls.Add(Me.RefSaveChk)
        Me.tabReflect.Controls.Add(Me.RefRunBtn)
        Me.tabReflect.Controls.Add(Me.ReftgtMode)
        Me.tabReflect.Controls.Add(Me.RefTagetLbl)
        Me.tabReflect.Controls.Add(Me.RefFileSel)
        Me.tabReflect.Controls.Add(Me.RefFileName)
        Me.tabReflect.Controls.Add(Me.RefSceneLbl)
        Me.tabReflect.Controls.Add(Me.RefSystemLbl)
        Me.tabReflect.Location = New System.Drawing.Point(4, 22)
        Me.tabReflect.Name = "tabReflect"
        Me.tabReflect.Padding = New System.Windows.Forms.Padding(3)
        Me.tabReflect.Size = New System.Drawing.Size(768, 105)
        Me.tabReflect.TabIndex = 0
        Me.tabReflect.Text = "Reflect"
        Me.tabReflect.UseVisualStyleBackColor = True
        '
        'RefSceneNoNum
        '
        Me.RefSceneNoNum.Location = New System.Drawing.Point(383, 71)
        Me.RefSceneNoNum.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.RefSceneNoNum.Name = "RefSceneNoNum"
        Me.RefSceneNoNum.Size = New System.Drawing.Size(91, 19)
        Me.RefSceneNoNum.TabIndex = 31
        '
        'RefSceneNo
        '
        Me.RefSceneNo.AutoSize = True
        Me.RefSceneNo.Location = New System.Drawing.Point(304, 74)
        Me.RefSceneNo.Name = "RefSceneNo"
        Me.RefSceneNo.Size = New System.Drawing.Size(74, 16)
        Me.RefSceneNo.TabIndex = 30
        Me.RefSceneNo.TabStop = True
        Me.RefSceneNo.Text = "Scene No."
        Me.RefSceneNo.UseVisualStyleBackColor = True
        '
        'RefCurrentScn
        '
        Me.RefCurrentScn.AutoSize = True
        Me.RefCurrentScn.Location = New System.Drawing.Point(159, 74)
        Me.RefCurrentScn.Name = "RefCurrentScn"
        Me.RefCurrentScn.Size = New System.Drawing.Size(95, 16)
        Me.RefCurrentScn.TabIndex = 29
        Me.RefCurrentScn.TabStop = True
        Me.RefCurrentScn.Text = "Current scene"
        Me.RefCurrentScn.UseVisualStyleBackColor = True
        '
        'RefRunStop
        '
        Me.RefRunStop.Enabled = False
        Me.RefRunStop.Location = New System.Drawing.Point(660, 67)
        Me.RefRunStop.Name = "RefRunStop"
        Me.RefRunStop.Size = New System.Drawing.Size(87, 28)
        Me.RefRunStop.TabIndex = 28
        Me.RefRunStop.Text = "Stop"
        Me.RefRunStop.UseVisualStyleBackColor = True
        '
        'RefSaveChk
        '
        Me.RefSaveChk.AutoSize = True
        Me.RefSaveChk.Location = New System.Drawing.Point(320, 18)
        Me.RefSaveChk.Name = "RefSaveChk"
        Me.RefSaveChk.Size = New System.Drawing.Size(76, 16)
        Me.RefSaveChk.TabIndex = 7
        Me.RefSaveChk.Text = "Data save"
        Me.RefSaveChk.UseVisualStyleBackColor = True
        '
        'RefRunBtn
        '
        Me.RefRunBtn.Location = New System.Drawing.Point(660, 13)
        Me.RefRunBtn.Name = "RefRunBtn"
        Me.RefRunBtn.Size = New System.Drawing.Size(87, 46)
        Me.RefRunBtn.TabIndex = 27
        Me.RefRunBtn.Text = "Restore"
        Me.RefRunBtn.UseVisualStyleBackColor = True
        '
        'ReftgtMode
        '
        Me.ReftgtMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ReftgtMode.FormattingEnabled = True
        Me.ReftgtMode.Location = New System.Drawing.Point(160, 14)
        Me.ReftgtMode.Name = "ReftgtMode"
        Me.ReftgtMode.Size = New System.Drawing.Size(121, 20)
        Me.ReftgtMode.TabIndex = 6
        '
        'RefTagetLbl
        '
        Me.RefTagetLbl.AutoSize = True
        Me.RefTagetLbl.Location = New System.Drawing.Point(22, 17)
        Me.RefTagetLbl.Name = "RefTagetLbl"
        Me.RefTagetLbl.Size = New System.Drawing.Size(56, 12)
        Me.RefTagetLbl.TabIndex = 5
        Me.RefTagetLbl.Text = "Target    :"
        '
        'RefFileSel
        '
        Me.RefFileSel.Location = New System.Drawing.Point(592, 39)
        Me.RefFileSel.Name = "RefFileSel"
        Me.RefFileSel.Size = New System.Drawing.Size(37, 20)
        Me.RefFileSel.TabIndex = 3
        Me.RefFileSel.Text = "・・・"
        Me.RefFileSel.UseVisualStyleBackColor = True
        '
        'RefFileName
        '
        Me.RefFileName.Location = New System.Drawing.Point(160, 40)
        Me.RefFileName.Name = "RefFileName"
        Me.RefFileName.ReadOnly = True
        Me.RefFileName.Size = New System.Drawing.Size(433, 19)
        Me.RefFileName.TabIndex = 2
        '
        'RefSceneLbl
        '
        Me.RefSceneLbl.AutoSize = True
        Me.RefSceneLbl.Location = New System.Drawing.Point(22, 74)
        Me.RefSceneLbl.Name = "RefSceneLbl"
        Me.RefSceneLbl.Size = New System.Drawing.Size(56, 12)
        Me.RefSceneLbl.TabIndex = 1
        Me.RefSceneLbl.Text = "Scene No."
        '
        'RefSystemLbl
        '
        Me.RefSystemLbl.AutoSize = True
        Me.RefSystemLbl.Location = New System.Drawing.Point(22, 44)
        Me.RefSystemLbl.Name = "RefSystemLbl"
        Me.RefSystemLbl.Size = New System.Drawing.Size(96, 12)
        Me.RefSystemLbl.TabIndex = 0
        Me.RefSystemLbl.Text = "Master File name:"
        '
        'tabCollation
        '
        Me.tabCollation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabCollation.Controls.Add(Me.CollSceneNoNum)
        Me.tabCollation.Controls.Add(Me.CollSceneNo)
        Me.tabCollation.Controls.Add(Me.CollCurrentScn)
        Me.tabCollation.Controls.Add(Me.CollRunStop)
        Me.tabCollation.Controls.Add(Me.CollRunBtn)
        Me.tabCollation.Controls.Add(Me.CollSaveChk)
        Me.tabCollation.Controls.Add(Me.ColltgtMode)
        Me.tabCollation.Controls.Add(Me.CollTagetLbl)
        Me.tabCollation.Controls.Add(Me.CollFileSel)
        Me.tabCollation.Controls.Add(Me.CollFileName)
        Me.tabCollation.Controls.Add(Me.CollSystemLbl)
        Me.tabCollation.Controls.Add(Me.CollSceneLbl)
        Me.tabCollation.Location = New System.Drawing.Point(4, 22)
        Me.tabCollation.Name = "tabCollation"
        Me.tabCollation.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCollation.Size = New System.Drawing.Size(768, 105)
        Me.tabCollation.TabIndex = 1
        Me.tabCollation.Text = "Collation"
        Me.tabCollation.UseVisualStyleBackColor = True
        '
        'CollSceneNoNum
        '
        Me.CollSceneNoNum.Location = New System.Drawing.Point(383, 71)
        Me.CollSceneNoNum.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.CollSceneNoNum.Name = "CollSceneNoNum"
        Me.CollSceneNoNum.Size = New System.Drawing.Size(91, 19)
        Me.CollSceneNoNum.TabIndex = 34
        '
        'CollSceneNo
        '
        Me.CollSceneNo.AutoSize = True
        Me.CollSceneNo.Location = New System.Drawing.Point(304, 74)
        Me.CollSceneNo.Name = "CollSceneNo"
        Me.CollSceneNo.Size = New System.Drawing.Size(74, 16)
        Me.CollSceneNo.TabIndex = 33
        Me.CollSceneNo.TabStop = True
        Me.CollSceneNo.Text = "Scene No."
        Me.CollSceneNo.UseVisualStyleBackColor = True
        '
        'CollCurrentScn
        '
        Me.CollCurrentScn.AutoSize = True
        Me.CollCurrentScn.Location = New System.Drawing.Point(159, 74)
        Me.CollCurrentScn.Name = "CollCurrentScn"
        Me.CollCurrentScn.Size = New System.Drawing.Size(95, 16)
        Me.CollCurrentScn.TabIndex = 32
        Me.CollCurrentScn.TabStop = True
        Me.CollCurrentScn.Text = "Current scene"
        Me.CollCurrentScn.UseVisualStyleBackColor = True
        '
        'CollRunStop
        '
        Me.CollRunStop.Enabled = False
        Me.CollRunStop.Location = New System.Drawing.Point(660, 67)
        Me.CollRunStop.Name = "CollRunStop"
        Me.CollRunStop.Size = New System.Drawing.Size(87, 28)
        Me.CollRunStop.TabIndex = 30
        Me.CollRunStop.Text = "Stop"
        Me.CollRunStop.UseVisualStyleBackColor = True
        '
        'CollRunBtn
        '
        Me.CollRunBtn.Location = New System.Drawing.Point(660, 13)
        Me.CollRunBtn.Name = "CollRunBtn"
        Me.CollRunBtn.Size = New System.Drawing.Size(87, 46)
        Me.CollRunBtn.TabIndex = 29
        Me.CollRunBtn.Text = "Restore"
        Me.CollRunBtn.UseVisualStyleBackColor = True
        '
        'CollSaveChk
        '
        Me.CollSaveChk.AutoSize = True
        Me.CollSaveChk.Location = New System.Drawing.Point(320, 18)
        Me.CollSaveChk.Name = "CollSaveChk"
        Me.CollSaveChk.Size = New System.Drawing.Size(76, 16)
        Me.CollSaveChk.TabIndex = 10
        Me.CollSaveChk.Text = "Data save"
        Me.CollSaveChk.UseVisualStyleBackColor = True
        Me.CollSaveChk.Visible = False
        '
        'ColltgtMode
        '
        Me.ColltgtMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ColltgtMode.FormattingEnabled = True
        Me.ColltgtMode.Location = New System.Drawing.Point(160, 14)
        Me.ColltgtMode.Name = "ColltgtMode"
        Me.ColltgtMode.Size = New System.Drawing.Size(121, 20)
        Me.ColltgtMode.TabIndex = 9
        '
        'CollTagetLbl
        '
        Me.CollTagetLbl.AutoSize = True
        Me.CollTagetLbl.Location = New System.Drawing.Point(22, 17)
        Me.CollTagetLbl.Name = "CollTagetLbl"
        Me.CollTagetLbl.Size = New System.Drawing.Size(56, 12)
        Me.CollTagetLbl.TabIndex = 8
        Me.CollTagetLbl.Text = "Target    :"
        '
        'CollFileSel
        '
        Me.CollFileSel.Location = New System.Drawing.Point(592, 39)
        Me.CollFileSel.Name = "CollFileSel"
        Me.CollFileSel.Size = New System.Drawing.Size(37, 20)
        Me.CollFileSel.TabIndex = 6
        Me.CollFileSel.Text = "・・・"
        Me.CollFileSel.UseVisualStyleBackColor = True
        '
        'CollFileName
        '
        Me.CollFileName.Location = New System.Drawing.Point(160, 40)
        Me.CollFileName.Name = "CollFileName"
        Me.CollFileName.ReadOnly = True
        Me.CollFileName.Size = New System.Drawing.Size(433, 19)
        Me.CollFileName.TabIndex = 5
        '
        'CollSystemLbl
        '
        Me.CollSystemLbl.AutoSize = True
        Me.CollSystemLbl.Location = New System.Drawing.Point(22, 44)
        Me.CollSystemLbl.Name = "CollSystemLbl"
        Me.CollSystemLbl.Size = New System.Drawing.Size(96, 12)
        Me.CollSystemLbl.TabIndex = 3
        Me.CollSystemLbl.Text = "Master File name:"
        '
        'CollSceneLbl
        '
        Me.CollSceneLbl.AutoSize = True
        Me.CollSceneLbl.Location = New System.Drawing.Point(22, 74)
        Me.CollSceneLbl.Name = "CollSceneLbl"
        Me.CollSceneLbl.Size = New System.Drawing.Size(56, 12)
        Me.CollSceneLbl.TabIndex = 2
        Me.CollSceneLbl.Text = "Scene No."
        '
        'tabBackup
        '
        Me.tabBackup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabBackup.Controls.Add(Me.BackRunStop)
        Me.tabBackup.Controls.Add(Me.BackRunBtn)
        Me.tabBackup.Controls.Add(Me.BackSceneNoNum)
        Me.tabBackup.Controls.Add(Me.BackSceneNo)
        Me.tabBackup.Controls.Add(Me.BackCurrentScn)
        Me.tabBackup.Controls.Add(Me.BacktgtMode)
        Me.tabBackup.Controls.Add(Me.BackTagetLbl)
        Me.tabBackup.Controls.Add(Me.BackFolderSel)
        Me.tabBackup.Controls.Add(Me.BackFolderName)
        Me.tabBackup.Controls.Add(Me.BackDestLbl)
        Me.tabBackup.Controls.Add(Me.BackSceneLbl)
        Me.tabBackup.Location = New System.Drawing.Point(4, 22)
        Me.tabBackup.Name = "tabBackup"
        Me.tabBackup.Size = New System.Drawing.Size(768, 105)
        Me.tabBackup.TabIndex = 2
        Me.tabBackup.Text = "Backup"
        Me.tabBackup.UseVisualStyleBackColor = True
        '
        'BackRunStop
        '
        Me.BackRunStop.Enabled = False
        Me.BackRunStop.Location = New System.Drawing.Point(660, 67)
        Me.BackRunStop.Name = "BackRunStop"
        Me.BackRunStop.Size = New System.Drawing.Size(87, 28)
        Me.BackRunStop.TabIndex = 36
        Me.BackRunStop.Text = "Stop"
        Me.BackRunStop.UseVisualStyleBackColor = True
        '
        'BackRunBtn
        '
        Me.BackRunBtn.Location = New System.Drawing.Point(660, 13)
        Me.BackRunBtn.Name = "BackRunBtn"
        Me.BackRunBtn.Size = New System.Drawing.Size(87, 46)
        Me.BackRunBtn.TabIndex = 35
        Me.BackRunBtn.Text = "Backup"
        Me.BackRunBtn.UseVisualStyleBackColor = True
        '
        'BackSceneNoNum
        '
        Me.BackSceneNoNum.Location = New System.Drawing.Point(383, 71)
        Me.BackSceneNoNum.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.BackSceneNoNum.Name = "BackSceneNoNum"
        Me.BackSceneNoNum.Size = New System.Drawing.Size(91, 19)
        Me.BackSceneNoNum.TabIndex = 34
        '
        'BackSceneNo
        '
        Me.BackSceneNo.AutoSize = True
        Me.BackSceneNo.Location = New System.Drawing.Point(304, 74)
        Me.BackSceneNo.Name = "BackSceneNo"
        Me.BackSceneNo.Size = New System.Drawing.Size(74, 16)
        Me.BackSceneNo.TabIndex = 33
        Me.BackSceneNo.TabStop = True
        Me.BackSceneNo.Text = "Scene No."
        Me.BackSceneNo.UseVisualStyleBackColor = True
        '
        'BackCurrentScn
        '
        Me.BackCurrentScn.AutoSize = True
        Me.BackCurrentScn.Location = New System.Drawing.Point(159, 74)
        Me.BackCurrentScn.Name = "BackCurrentScn"
        Me.BackCurrentScn.Size = New System.Drawing.Size(95, 16)
        Me.BackCurrentScn.TabIndex = 32
        Me.BackCurrentScn.TabStop = True
        Me.BackCurrentScn.Text = "Current scene"
        Me.BackCurrentScn.UseVisualStyleBackColor = True
        '
        'BacktgtMode
        '
        Me.BacktgtMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BacktgtMode.FormattingEnabled = True
        Me.BacktgtMode.Location = New System.Drawing.Point(160, 14)
        Me.BacktgtMode.Name = "BacktgtMode"
        Me.BacktgtMode.Size = New System.Drawing.Size(121, 20)
        Me.BacktgtMode.TabIndex = 14
        '
        'BackTagetLbl
        '
        Me.BackTagetLbl.AutoSize = True
        Me.BackTagetLbl.Location = New System.Drawing.Point(22, 17)
        Me.BackTagetLbl.Name = "BackTagetLbl"
        Me.BackTagetLbl.Size = New System.Drawing.Size(56, 12)
        Me.BackTagetLbl.TabIndex = 13
        Me.BackTagetLbl.Text = "Target    :"
        '
        'BackFolderSel
        '
        Me.BackFolderSel.Location = New System.Drawing.Point(592, 40)
        Me.BackFolderSel.Name = "BackFolderSel"
        Me.BackFolderSel.Size = New System.Drawing.Size(37, 20)
        Me.BackFolderSel.TabIndex = 12
        Me.BackFolderSel.Text = "・・・"
        Me.BackFolderSel.UseVisualStyleBackColor = True
        '
        'BackFolderName
        '
        Me.BackFolderName.Location = New System.Drawing.Point(181, 40)
        Me.BackFolderName.Name = "BackFolderName"
        Me.BackFolderName.ReadOnly = True
        Me.BackFolderName.Size = New System.Drawing.Size(412, 19)
        Me.BackFolderName.TabIndex = 11
        '
        'BackDestLbl
        '
        Me.BackDestLbl.AutoSize = True
        Me.BackDestLbl.Location = New System.Drawing.Point(22, 44)
        Me.BackDestLbl.Name = "BackDestLbl"
        Me.BackDestLbl.Size = New System.Drawing.Size(149, 12)
        Me.BackDestLbl.TabIndex = 10
        Me.BackDestLbl.Text = "Transfer data storage folder"
        '
        'BackSceneLbl
        '
        Me.BackSceneLbl.AutoSize = True
        Me.BackSceneLbl.Location = New System.Drawing.Point(22, 74)
        Me.BackSceneLbl.Name = "BackSceneLbl"
        Me.BackSceneLbl.Size = New System.Drawing.Size(56, 12)
        Me.BackSceneLbl.TabIndex = 8
        Me.BackSceneLbl.Text = "Scene No."
        '
        'TabVersionup
        '
        Me.TabVersionup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabVersionup.Controls.Add(Me.lblVerupToolVersion)
        Me.TabVersionup.Controls.Add(Me.btnVersionUpStop)
        Me.TabVersionup.Controls.Add(Me.btnVersionUp)
        Me.TabVersionup.Controls.Add(Me.btnTgtFileSelect)
        Me.TabVersionup.Controls.Add(Me.tbTgtFileName)
        Me.TabVersionup.Controls.Add(Me.lblFilePath)
        Me.TabVersionup.Location = New System.Drawing.Point(4, 22)
        Me.TabVersionup.Name = "TabVersionup"
        Me.TabVersionup.Size = New System.Drawing.Size(768, 105)
        Me.TabVersionup.TabIndex = 3
        Me.TabVersionup.Text = "Firmware update"
        Me.TabVersionup.UseVisualStyleBackColor = True
        '
        'lblVerupToolVersion
        '
        Me.lblVerupToolVersion.AutoSize = True
        Me.lblVerupToolVersion.Location = New System.Drawing.Point(205, 47)
        Me.lblVerupToolVersion.Name = "lblVerupToolVersion"
        Me.lblVerupToolVersion.Size = New System.Drawing.Size(195, 12)
        Me.lblVerupToolVersion.TabIndex = 31
        Me.lblVerupToolVersion.Text = "FZ/FH/FJ-XXX Ver.6.40 2019/10/12"
        '
        'btnVersionUpStop
        '
        Me.btnVersionUpStop.Enabled = False
        Me.btnVersionUpStop.Location = New System.Drawing.Point(660, 67)
        Me.btnVersionUpStop.Name = "btnVersionUpStop"
        Me.btnVersionUpStop.Size = New System.Drawing.Size(87, 28)
        Me.btnVersionUpStop.TabIndex = 30
        Me.btnVersionUpStop.Text = "Stop"
        Me.btnVersionUpStop.UseVisualStyleBackColor = True
        '
        'btnVersionUp
        '
        Me.btnVersionUp.Location = New System.Drawing.Point(660, 13)
        Me.btnVersionUp.Name = "btnVersionUp"
        Me.btnVersionUp.Size = New System.Drawing.Size(87, 46)
        Me.btnVersionUp.TabIndex = 29
        Me.btnVersionUp.Text = "Firmware update"
        Me.btnVersionUp.UseVisualStyleBackColor = True
        '
        'btnTgtFileSelect
        '
        Me.btnTgtFileSelect.Location = New System.Drawing.Point(592, 13)
        Me.btnTgtFileSelect.Name = "btnTgtFileSelect"
        Me.btnTgtFileSelect.Size = New System.Drawing.Size(37, 20)
        Me.btnTgtFileSelect.TabIndex = 6
        Me.btnTgtFileSelect.Text = "・・・"
        Me.btnTgtFileSelect.UseVisualStyleBackColor = True
        '
        'tbTgtFileName
        '
        Me.tbTgtFileName.Location = New System.Drawing.Point(196, 14)
        Me.tbTgtFileName.Name = "tbTgtFileName"
        Me.tbTgtFileName.ReadOnly = True
        Me.tbTgtFileName.Size = New System.Drawing.Size(400, 19)
        Me.tbTgtFileName.TabIndex = 5
        '
        'lblFilePath
        '
        Me.lblFilePath.AutoSize = True
        Me.lblFilePath.Location = New System.Drawing.Point(22, 17)
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.Size = New System.Drawing.Size(165, 12)
        Me.lblFilePath.TabIndex = 4
        Me.lblFilePath.Text = "Remote firmware upgrade tool :"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditConfigurationToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(802, 24)
        Me.MenuStrip1.TabIndex = 29
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EndToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'EndToolStripMenuItem
        '
        Me.EndToolStripMenuItem.Name = "EndToolStripMenuItem"
        Me.EndToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.EndToolStripMenuItem.Text = "End"
        '
        'EditConfigurationToolStripMenuItem
        '
        Me.EditConfigurationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddConfigurationToolStripMenuItem, Me.DeleteConfigurationToolStripMenuItem, Me.SaveConfigurationToolStripMenuItem, Me.LoadConfigurationToolStripMenuItem})
        Me.EditConfigurationToolStripMenuItem.Name = "EditConfigurationToolStripMenuItem"
        Me.EditConfigurationToolStripMenuItem.Size = New System.Drawing.Size(114, 20)
        Me.EditConfigurationToolStripMenuItem.Text = "Edit configuration"
        '
        'AddConfigurationToolStripMenuItem
        '
        Me.AddConfigurationToolStripMenuItem.Name = "AddConfigurationToolStripMenuItem"
        Me.AddConfigurationToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.AddConfigurationToolStripMenuItem.Text = "Add configuration"
        '
        'DeleteConfigurationToolStripMenuItem
        '
        Me.DeleteConfigurationToolStripMenuItem.Name = "DeleteConfigurationToolStripMenuItem"
        Me.DeleteConfigurationToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.DeleteConfigurationToolStripMenuItem.Text = "Delete configuration"
        '
        'SaveConfigurationToolStripMenuItem
        '
        Me.SaveConfigurationToolStripMenuItem.Name = "SaveConfigurationToolStripMenuItem"
        Me.SaveConfigurationToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.SaveConfigurationToolStripMenuItem.Text = "Save configuration"
        '
        'LoadConfigurationToolStripMenuItem
        '
        Me.LoadConfigurationToolStripMenuItem.Name = "LoadConfigurationToolStripMenuItem"
        Me.LoadConfigurationToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.LoadConfigurationToolStripMenuItem.Text = "Load configuration"
        '
        'MainWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(802, 571)
        Me.Controls.Add(Me.TabRunAct)
        Me.Controls.Add(Me.BtnUpdate)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.btnAlloff)
        Me.Controls.Add(Me.btnAllOn)
        Me.Controls.Add(Me.DGV_List)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "MainWindow"
        Me.Text = "設定値一括編集ツール"
        CType(Me.DGV_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabRunAct.ResumeLayout(False)
        Me.tabReflect.ResumeLayout(False)
        Me.tabReflect.PerformLayout()
        CType(Me.RefSceneNoNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCollation.ResumeLayout(False)
        Me.tabCollation.PerformLayout()
        CType(Me.CollSceneNoNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBackup.ResumeLayout(False)
        Me.tabBackup.PerformLayout()
        CType(Me.BackSceneNoNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabVersionup.ResumeLayout(False)
        Me.TabVersionup.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV_List As System.Windows.Forms.DataGridView
    Friend WithEvents btnAllOn As System.Windows.Forms.Button
    Friend WithEvents btnAlloff As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents TabRunAct As System.Windows.Forms.TabControl
    Friend WithEvents tabReflect As System.Windows.Forms.TabPage
    Friend WithEvents tabCollation As System.Windows.Forms.TabPage
    Friend WithEvents RefSystemLbl As System.Windows.Forms.Label
    Friend WithEvents tabBackup As System.Windows.Forms.TabPage
    Friend WithEvents RefFileName As System.Windows.Forms.TextBox
    Friend WithEvents RefSceneLbl As System.Windows.Forms.Label
    Friend WithEvents CollSceneLbl As System.Windows.Forms.Label
    Friend WithEvents RefFileSel As System.Windows.Forms.Button
    Friend WithEvents CollSystemLbl As System.Windows.Forms.Label
    Friend WithEvents CollFileSel As System.Windows.Forms.Button
    Friend WithEvents CollFileName As System.Windows.Forms.TextBox
    Friend WithEvents BackSceneLbl As System.Windows.Forms.Label
    Friend WithEvents BackFolderSel As System.Windows.Forms.Button
    Friend WithEvents BackFolderName As System.Windows.Forms.TextBox
    Friend WithEvents BackDestLbl As System.Windows.Forms.Label
    Friend WithEvents RefRunBtn As System.Windows.Forms.Button
    Friend WithEvents ReftgtMode As System.Windows.Forms.ComboBox
    Friend WithEvents RefTagetLbl As System.Windows.Forms.Label
    Friend WithEvents ColltgtMode As System.Windows.Forms.ComboBox
    Friend WithEvents CollTagetLbl As System.Windows.Forms.Label
    Friend WithEvents BacktgtMode As System.Windows.Forms.ComboBox
    Friend WithEvents BackTagetLbl As System.Windows.Forms.Label
    Friend WithEvents RefSaveChk As System.Windows.Forms.CheckBox
    Friend WithEvents CollSaveChk As System.Windows.Forms.CheckBox
    Friend WithEvents RefRunStop As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EndToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefCurrentScn As System.Windows.Forms.RadioButton
    Friend WithEvents TabVersionup As System.Windows.Forms.TabPage
    Friend WithEvents RefSceneNoNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents RefSceneNo As System.Windows.Forms.RadioButton
    Friend WithEvents CollRunStop As System.Windows.Forms.Button
    Friend WithEvents CollRunBtn As System.Windows.Forms.Button
    Friend WithEvents CollSceneNoNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents CollSceneNo As System.Windows.Forms.RadioButton
    Friend WithEvents CollCurrentScn As System.Windows.Forms.RadioButton
    Friend WithEvents BackSceneNoNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents BackSceneNo As System.Windows.Forms.RadioButton
    Friend WithEvents BackCurrentScn As System.Windows.Forms.RadioButton
    Friend WithEvents BackRunStop As System.Windows.Forms.Button
    Friend WithEvents BackRunBtn As System.Windows.Forms.Button
    Friend WithEvents lblVerupToolVersion As Label
    Friend WithEvents btnVersionUpStop As Button
    Friend WithEvents btnVersionUp As Button
    Friend WithEvents btnTgtFileSelect As Button
    Friend WithEvents tbTgtFileName As TextBox
    Friend WithEvents lblFilePath As Label
End Class
