<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RefValueEditForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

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
        Me.SearchImageName = New FZ_CustomControl.SoftKeyboard2
        Me.Label1 = New System.Windows.Forms.Label
        Me.UnitDataBtn = New FZ_CustomControl.ImageButton
        Me.GlobalDataBtn = New FZ_CustomControl.ImageButton
        Me.SystemDataBtn = New FZ_CustomControl.ImageButton
        Me.UnitGroupBox = New System.Windows.Forms.Panel
        Me.unitName = New FZ_CustomControl.SoftKeyboard2
        Me.rdoIdentifierInput = New FZ_CustomControl.RadioButtonEx
        Me.rdoIdentifierSelect = New FZ_CustomControl.RadioButtonEx
        Me.RefUnitDataListView = New UnitDataControl.UnitDataListView
        Me.UnitcmbUnit = New FZ_CustomControl.UnitComboBox
        Me.GlobalGroupBox = New System.Windows.Forms.Panel
        Me.GlobalDataName = New FZ_CustomControl.SoftKeyboard2
        Me.SystemGroupBox = New System.Windows.Forms.Panel
        Me.SysComboBox = New FZ_CustomControl.ComboBoxEx
        Me.SystemDataList = New System.Windows.Forms.ListBox
        Me.inputRdo = New System.Windows.Forms.RadioButton
        Me.selRdo = New System.Windows.Forms.RadioButton
        Me.systemDataName = New FZ_CustomControl.SoftKeyboard2
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOk = New FZ_CustomControl.ImageButton
        Me.UnitGroupBox.SuspendLayout()
        Me.GlobalGroupBox.SuspendLayout()
        Me.SystemGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'SearchImageName
        '
        Me.SearchImageName.Caption = " "
        Me.SearchImageName.DataIdent = ""
        Me.SearchImageName.DataType = FZ_CustomControl.DATATYPE.INVALUE
        Me.SearchImageName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.SearchImageName.ForFileName = False
        Me.SearchImageName.JapaneseEnabled = False
        Me.SearchImageName.Location = New System.Drawing.Point(24, 34)
        Me.SearchImageName.MaxLength = 23
        Me.SearchImageName.MinLength = 0
        Me.SearchImageName.MultiLine = False
        Me.SearchImageName.Name = "SearchImageName"
        Me.SearchImageName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SearchImageName.ReadOnly = False
        Me.SearchImageName.RefreshWindow = Nothing
        Me.SearchImageName.Size = New System.Drawing.Size(236, 20)
        Me.SearchImageName.StopChangeEvent = True
        Me.SearchImageName.TabIndex = 11
        Me.SearchImageName.TabStop = False
        Me.SearchImageName.TextIdent = ""
        Me.SearchImageName.TextIdentCaption = ""
        Me.SearchImageName.TextString = ""
        Me.SearchImageName.TransparentBackground = True
        Me.SearchImageName.UnitNo = -1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(24, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(236, 24)
        Me.Label1.Text = "参照変数名"
        '
        'UnitDataBtn
        '
        Me.UnitDataBtn.BorderColor = System.Drawing.Color.Empty
        Me.UnitDataBtn.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.UnitDataBtn.DataIdent = ""
        Me.UnitDataBtn.DataType = FZ_CustomControl.DATATYPE.INVALUE
        Me.UnitDataBtn.DropDownMenu = Nothing
        Me.UnitDataBtn.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.UnitDataBtn.Icon = Nothing
        Me.UnitDataBtn.IconDisabled = Nothing
        Me.UnitDataBtn.ImageDisabled = Nothing
        Me.UnitDataBtn.ImageEnabledOFF = Nothing
        Me.UnitDataBtn.ImageEnabledON = Nothing
        Me.UnitDataBtn.Location = New System.Drawing.Point(22, 73)
        Me.UnitDataBtn.Name = "UnitDataBtn"
        Me.UnitDataBtn.RefreshWindow = Nothing
        Me.UnitDataBtn.Size = New System.Drawing.Size(80, 40)
        Me.UnitDataBtn.StopChangeEvent = True
        Me.UnitDataBtn.TabIndex = 13
        Me.UnitDataBtn.Text = "ユニット"
        Me.UnitDataBtn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.UnitDataBtn.TextIdent = ""
        Me.UnitDataBtn.TransparentBackground = True
        Me.UnitDataBtn.UnitNo = -1
        '
        'GlobalDataBtn
        '
        Me.GlobalDataBtn.BorderColor = System.Drawing.Color.Empty
        Me.GlobalDataBtn.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.GlobalDataBtn.DataIdent = ""
        Me.GlobalDataBtn.DataType = FZ_CustomControl.DATATYPE.INVALUE
        Me.GlobalDataBtn.DropDownMenu = Nothing
        Me.GlobalDataBtn.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GlobalDataBtn.Icon = Nothing
        Me.GlobalDataBtn.IconDisabled = Nothing
        Me.GlobalDataBtn.ImageDisabled = Nothing
        Me.GlobalDataBtn.ImageEnabledOFF = Nothing
        Me.GlobalDataBtn.ImageEnabledON = Nothing
        Me.GlobalDataBtn.Location = New System.Drawing.Point(101, 73)
        Me.GlobalDataBtn.Name = "GlobalDataBtn"
        Me.GlobalDataBtn.RefreshWindow = Nothing
        Me.GlobalDataBtn.Size = New System.Drawing.Size(80, 40)
        Me.GlobalDataBtn.StopChangeEvent = True
        Me.GlobalDataBtn.TabIndex = 13
        Me.GlobalDataBtn.Text = "グローバル"
        Me.GlobalDataBtn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.GlobalDataBtn.TextIdent = ""
        Me.GlobalDataBtn.TransparentBackground = True
        Me.GlobalDataBtn.UnitNo = -1
        '
        'SystemDataBtn
        '
        Me.SystemDataBtn.BorderColor = System.Drawing.Color.Empty
        Me.SystemDataBtn.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.SystemDataBtn.DataIdent = ""
        Me.SystemDataBtn.DataType = FZ_CustomControl.DATATYPE.INVALUE
        Me.SystemDataBtn.DropDownMenu = Nothing
        Me.SystemDataBtn.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.SystemDataBtn.Icon = Nothing
        Me.SystemDataBtn.IconDisabled = Nothing
        Me.SystemDataBtn.ImageDisabled = Nothing
        Me.SystemDataBtn.ImageEnabledOFF = Nothing
        Me.SystemDataBtn.ImageEnabledON = Nothing
        Me.SystemDataBtn.Location = New System.Drawing.Point(180, 73)
        Me.SystemDataBtn.Name = "SystemDataBtn"
        Me.SystemDataBtn.RefreshWindow = Nothing
        Me.SystemDataBtn.Size = New System.Drawing.Size(80, 40)
        Me.SystemDataBtn.StopChangeEvent = True
        Me.SystemDataBtn.TabIndex = 13
        Me.SystemDataBtn.Text = "システム"
        Me.SystemDataBtn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SystemDataBtn.TextIdent = ""
        Me.SystemDataBtn.TransparentBackground = True
        Me.SystemDataBtn.UnitNo = -1
        '
        'UnitGroupBox
        '
        Me.UnitGroupBox.Controls.Add(Me.unitName)
        Me.UnitGroupBox.Controls.Add(Me.rdoIdentifierInput)
        Me.UnitGroupBox.Controls.Add(Me.rdoIdentifierSelect)
        Me.UnitGroupBox.Controls.Add(Me.RefUnitDataListView)
        Me.UnitGroupBox.Controls.Add(Me.UnitcmbUnit)
        Me.UnitGroupBox.Location = New System.Drawing.Point(15, 119)
        Me.UnitGroupBox.Name = "UnitGroupBox"
        Me.UnitGroupBox.Size = New System.Drawing.Size(656, 290)
        Me.UnitGroupBox.Visible = False
        '
        'unitName
        '
        Me.unitName.Caption = " "
        Me.unitName.DataIdent = ""
        Me.unitName.DataType = FZ_CustomControl.DATATYPE.INVALUE
        Me.unitName.Enabled = False
        Me.unitName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.unitName.ForFileName = False
        Me.unitName.JapaneseEnabled = False
        Me.unitName.Location = New System.Drawing.Point(9, 249)
        Me.unitName.MaxLength = 255
        Me.unitName.MinLength = 0
        Me.unitName.MultiLine = False
        Me.unitName.Name = "unitName"
        Me.unitName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.unitName.ReadOnly = False
        Me.unitName.RefreshWindow = Nothing
        Me.unitName.Size = New System.Drawing.Size(236, 20)
        Me.unitName.StopChangeEvent = True
        Me.unitName.TabIndex = 12
        Me.unitName.TabStop = False
        Me.unitName.TextIdent = ""
        Me.unitName.TextIdentCaption = ""
        Me.unitName.TextString = ""
        Me.unitName.TransparentBackground = True
        Me.unitName.UnitNo = -1
        '
        'rdoIdentifierInput
        '
        Me.rdoIdentifierInput.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rdoIdentifierInput.DataIdent = "overallJudge"
        Me.rdoIdentifierInput.DataType = FZ_CustomControl.DATATYPE.UNITDATA
        Me.rdoIdentifierInput.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoIdentifierInput.Location = New System.Drawing.Point(9, 224)
        Me.rdoIdentifierInput.Name = "rdoIdentifierInput"
        Me.rdoIdentifierInput.RefreshWindow = Nothing
        Me.rdoIdentifierInput.Size = New System.Drawing.Size(71, 22)
        Me.rdoIdentifierInput.TabIndex = 7
        Me.rdoIdentifierInput.TabStop = False
        Me.rdoIdentifierInput.Text = "入力"
        Me.rdoIdentifierInput.TextIdent = ""
        Me.rdoIdentifierInput.TransparentBackground = True
        Me.rdoIdentifierInput.UnitNo = -1
        Me.rdoIdentifierInput.Value = 0
        '
        'rdoIdentifierSelect
        '
        Me.rdoIdentifierSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rdoIdentifierSelect.Checked = True
        Me.rdoIdentifierSelect.DataIdent = "overallJudge"
        Me.rdoIdentifierSelect.DataType = FZ_CustomControl.DATATYPE.UNITDATA
        Me.rdoIdentifierSelect.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoIdentifierSelect.Location = New System.Drawing.Point(9, 38)
        Me.rdoIdentifierSelect.Name = "rdoIdentifierSelect"
        Me.rdoIdentifierSelect.RefreshWindow = Nothing
        Me.rdoIdentifierSelect.Size = New System.Drawing.Size(71, 22)
        Me.rdoIdentifierSelect.TabIndex = 6
        Me.rdoIdentifierSelect.TabStop = False
        Me.rdoIdentifierSelect.Text = "選択"
        Me.rdoIdentifierSelect.TextIdent = ""
        Me.rdoIdentifierSelect.TransparentBackground = True
        Me.rdoIdentifierSelect.UnitNo = -1
        Me.rdoIdentifierSelect.Value = 0
        '
        'RefUnitDataListView
        '
        Me.RefUnitDataListView.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.RefUnitDataListView.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.RefUnitDataListView.IdentVisible = True
        Me.RefUnitDataListView.Location = New System.Drawing.Point(10, 64)
        Me.RefUnitDataListView.Name = "RefUnitDataListView"
        Me.RefUnitDataListView.SearchType = UnitDataControl.UnitDataListView.SEARCH_TYPE.SearchTypeStartWith
        Me.RefUnitDataListView.SelectedIndex = -1
        Me.RefUnitDataListView.SelectedUnitDataIdent = ""
        Me.RefUnitDataListView.SelectedUnitDataNo = -1
        Me.RefUnitDataListView.Size = New System.Drawing.Size(635, 157)
        Me.RefUnitDataListView.SymbolDispFlg = True
        Me.RefUnitDataListView.TabIndex = 2
        Me.RefUnitDataListView.UnitIdent = ""
        '
        'UnitcmbUnit
        '
        Me.UnitcmbUnit.DataIdent = "targetUnitNo"
        Me.UnitcmbUnit.DataType = FZ_CustomControl.DATATYPE.UNITDATA
        Me.UnitcmbUnit.FilterCategories = Nothing
        Me.UnitcmbUnit.FilterCategory = 0
        Me.UnitcmbUnit.FilterItemName = ""
        Me.UnitcmbUnit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.UnitcmbUnit.ItemNo = -1
        Me.UnitcmbUnit.Location = New System.Drawing.Point(9, 16)
        Me.UnitcmbUnit.MaxUnitNo = 9999
        Me.UnitcmbUnit.MinUnitNo = 0
        Me.UnitcmbUnit.Name = "UnitcmbUnit"
        Me.UnitcmbUnit.NothingString = "<なし>"
        Me.UnitcmbUnit.RefreshEnabled = True
        Me.UnitcmbUnit.RefreshWindow = Nothing
        Me.UnitcmbUnit.Size = New System.Drawing.Size(236, 20)
        Me.UnitcmbUnit.StopChangeEvent = True
        Me.UnitcmbUnit.SupportNothing = False
        Me.UnitcmbUnit.TabIndex = 1
        Me.UnitcmbUnit.TextIdent = ""
        Me.UnitcmbUnit.TransparentBackground = True
        Me.UnitcmbUnit.UnitNo = -1
        '
        'GlobalGroupBox
        '
        Me.GlobalGroupBox.Controls.Add(Me.GlobalDataName)
        Me.GlobalGroupBox.Location = New System.Drawing.Point(15, 119)
        Me.GlobalGroupBox.Name = "GlobalGroupBox"
        Me.GlobalGroupBox.Size = New System.Drawing.Size(250, 290)
        Me.GlobalGroupBox.Visible = False
        '
        'GlobalDataName
        '
        Me.GlobalDataName.Caption = " "
        Me.GlobalDataName.DataIdent = ""
        Me.GlobalDataName.DataType = FZ_CustomControl.DATATYPE.INVALUE
        Me.GlobalDataName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GlobalDataName.ForFileName = False
        Me.GlobalDataName.JapaneseEnabled = False
        Me.GlobalDataName.Location = New System.Drawing.Point(11, 18)
        Me.GlobalDataName.MaxLength = 255
        Me.GlobalDataName.MinLength = 0
        Me.GlobalDataName.MultiLine = False
        Me.GlobalDataName.Name = "GlobalDataName"
        Me.GlobalDataName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GlobalDataName.ReadOnly = False
        Me.GlobalDataName.RefreshWindow = Nothing
        Me.GlobalDataName.Size = New System.Drawing.Size(228, 20)
        Me.GlobalDataName.StopChangeEvent = True
        Me.GlobalDataName.TabIndex = 11
        Me.GlobalDataName.TabStop = False
        Me.GlobalDataName.TextIdent = ""
        Me.GlobalDataName.TextIdentCaption = ""
        Me.GlobalDataName.TextString = ""
        Me.GlobalDataName.TransparentBackground = True
        Me.GlobalDataName.UnitNo = -1
        '
        'SystemGroupBox
        '
        Me.SystemGroupBox.Controls.Add(Me.SysComboBox)
        Me.SystemGroupBox.Controls.Add(Me.SystemDataList)
        Me.SystemGroupBox.Controls.Add(Me.inputRdo)
        Me.SystemGroupBox.Controls.Add(Me.selRdo)
        Me.SystemGroupBox.Controls.Add(Me.systemDataName)
        Me.SystemGroupBox.Location = New System.Drawing.Point(15, 119)
        Me.SystemGroupBox.Name = "SystemGroupBox"
        Me.SystemGroupBox.Size = New System.Drawing.Size(250, 290)
        Me.SystemGroupBox.Visible = False
        '
        'SysComboBox
        '
        Me.SysComboBox.DataIdent = ""
        Me.SysComboBox.DataType = FZ_CustomControl.DATATYPE.INVALUE
        Me.SysComboBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.SysComboBox.Location = New System.Drawing.Point(11, 18)
        Me.SysComboBox.Name = "SysComboBox"
        Me.SysComboBox.RefreshWindow = Nothing
        Me.SysComboBox.Size = New System.Drawing.Size(228, 20)
        Me.SysComboBox.TabIndex = 22
        Me.SysComboBox.UnitNo = -1
        '
        'SystemDataList
        '
        Me.SystemDataList.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.SystemDataList.Location = New System.Drawing.Point(11, 71)
        Me.SystemDataList.Name = "SystemDataList"
        Me.SystemDataList.Size = New System.Drawing.Size(228, 145)
        Me.SystemDataList.TabIndex = 12
        '
        'inputRdo
        '
        Me.inputRdo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.inputRdo.Location = New System.Drawing.Point(11, 227)
        Me.inputRdo.Name = "inputRdo"
        Me.inputRdo.Size = New System.Drawing.Size(120, 20)
        Me.inputRdo.TabIndex = 2
        Me.inputRdo.Text = "入力"
        '
        'selRdo
        '
        Me.selRdo.Checked = True
        Me.selRdo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.selRdo.Location = New System.Drawing.Point(11, 49)
        Me.selRdo.Name = "selRdo"
        Me.selRdo.Size = New System.Drawing.Size(120, 20)
        Me.selRdo.TabIndex = 2
        Me.selRdo.Text = "選択"
        '
        'systemDataName
        '
        Me.systemDataName.Caption = " "
        Me.systemDataName.DataIdent = ""
        Me.systemDataName.DataType = FZ_CustomControl.DATATYPE.INVALUE
        Me.systemDataName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.systemDataName.ForFileName = False
        Me.systemDataName.JapaneseEnabled = False
        Me.systemDataName.Location = New System.Drawing.Point(11, 250)
        Me.systemDataName.MaxLength = 255
        Me.systemDataName.MinLength = 0
        Me.systemDataName.MultiLine = False
        Me.systemDataName.Name = "systemDataName"
        Me.systemDataName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.systemDataName.ReadOnly = False
        Me.systemDataName.RefreshWindow = Nothing
        Me.systemDataName.Size = New System.Drawing.Size(228, 20)
        Me.systemDataName.StopChangeEvent = True
        Me.systemDataName.TabIndex = 11
        Me.systemDataName.TabStop = False
        Me.systemDataName.TextIdent = ""
        Me.systemDataName.TextIdentCaption = ""
        Me.systemDataName.TextString = ""
        Me.systemDataName.TransparentBackground = True
        Me.systemDataName.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.INVALUE
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(101, 418)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = True
        Me.btnCancel.UnitNo = -1
        '
        'btnOk
        '
        Me.btnOk.BorderColor = System.Drawing.Color.Empty
        Me.btnOk.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnOk.DataIdent = ""
        Me.btnOk.DataType = FZ_CustomControl.DATATYPE.INVALUE
        Me.btnOk.DropDownMenu = Nothing
        Me.btnOk.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOk.Icon = Nothing
        Me.btnOk.IconDisabled = Nothing
        Me.btnOk.ImageDisabled = Nothing
        Me.btnOk.ImageEnabledOFF = Nothing
        Me.btnOk.ImageEnabledON = Nothing
        Me.btnOk.Location = New System.Drawing.Point(15, 418)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.RefreshWindow = Nothing
        Me.btnOk.Size = New System.Drawing.Size(80, 40)
        Me.btnOk.StopChangeEvent = True
        Me.btnOk.TabIndex = 16
        Me.btnOk.Text = "OK"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOk.TextIdent = ""
        Me.btnOk.TransparentBackground = True
        Me.btnOk.UnitNo = -1
        '
        'RefValueEditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(678, 464)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.UnitGroupBox)
        Me.Controls.Add(Me.GlobalGroupBox)
        Me.Controls.Add(Me.SystemGroupBox)
        Me.Controls.Add(Me.SystemDataBtn)
        Me.Controls.Add(Me.GlobalDataBtn)
        Me.Controls.Add(Me.UnitDataBtn)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SearchImageName)
        Me.Name = "RefValueEditForm"
        Me.Text = "RefValueEditForm"
        Me.UnitGroupBox.ResumeLayout(False)
        Me.GlobalGroupBox.ResumeLayout(False)
        Me.SystemGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SearchImageName As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UnitDataBtn As FZ_CustomControl.ImageButton
    Friend WithEvents GlobalDataBtn As FZ_CustomControl.ImageButton
    Friend WithEvents SystemDataBtn As FZ_CustomControl.ImageButton
    Friend WithEvents UnitGroupBox As System.Windows.Forms.Panel
    Friend WithEvents SystemGroupBox As System.Windows.Forms.Panel
    Friend WithEvents GlobalGroupBox As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOk As FZ_CustomControl.ImageButton
    Friend WithEvents inputRdo As System.Windows.Forms.RadioButton
    Friend WithEvents selRdo As System.Windows.Forms.RadioButton
    Friend WithEvents systemDataName As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents GlobalDataName As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents SystemDataList As System.Windows.Forms.ListBox
    Friend WithEvents UnitcmbUnit As FZ_CustomControl.UnitComboBox
    Friend WithEvents RefUnitDataListView As UnitDataControl.UnitDataListView
    Friend WithEvents SysComboBox As FZ_CustomControl.ComboBoxEx
    Friend WithEvents rdoIdentifierInput As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoIdentifierSelect As FZ_CustomControl.RadioButtonEx
    Friend WithEvents unitName As FZ_CustomControl.SoftKeyboard2
End Class
