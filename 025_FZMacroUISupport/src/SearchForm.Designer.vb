<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearchForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.btnSearchUp = New FZ_CustomControl.ImageButton
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.lblSearch = New FZ_CustomControl.LabelEx
        Me.chkOptionSetting = New FZ_CustomControl.CheckBoxEx
        Me.btnSearchDown = New FZ_CustomControl.ImageButton
        Me.chkUpDown = New FZ_CustomControl.CheckBoxEx
        Me.lblReplacement = New FZ_CustomControl.LabelEx
        Me.btnReplacement = New FZ_CustomControl.ImageButton
        Me.btnSearch = New FZ_CustomControl.ImageButton
        Me.btnReplacementAll = New FZ_CustomControl.ImageButton
        Me.btnShowKeyBord = New FZ_CustomControl.ImageButton
        Me.txtSearchString = New FZ_CustomControl.TextBoxEx
        Me.txtReplacement = New FZ_CustomControl.TextBoxEx
        Me.btnShowKeyBord2 = New FZ_CustomControl.ImageButton
        Me.lblErrMsg = New FZ_CustomControl.LabelEx
        Me.SuspendLayout()
        '
        'btnSearchUp
        '
        Me.btnSearchUp.BorderColor = System.Drawing.Color.Empty
        Me.btnSearchUp.ButtonStyle = FZ_CustomControl.ButtonStyle.Button
        Me.btnSearchUp.DataIdent = ""
        Me.btnSearchUp.DataType = FZ_CustomControl.DATATYPE.LOCAL
        Me.btnSearchUp.DropDownMenu = Nothing
        Me.btnSearchUp.Enabled = False
        Me.btnSearchUp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSearchUp.Icon = Nothing
        Me.btnSearchUp.IconDisabled = Nothing
        Me.btnSearchUp.ImageDisabled = Nothing
        Me.btnSearchUp.ImageEnabledOFF = Nothing
        Me.btnSearchUp.ImageEnabledON = Nothing
        Me.btnSearchUp.Location = New System.Drawing.Point(415, 10)
        Me.btnSearchUp.Name = "btnSearchUp"
        Me.btnSearchUp.RefreshWindow = Nothing
        Me.btnSearchUp.Size = New System.Drawing.Size(120, 30)
        Me.btnSearchUp.StopChangeEvent = True
        Me.btnSearchUp.TabIndex = 5
        Me.btnSearchUp.Text = "上検索"
        Me.btnSearchUp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSearchUp.TextIdent = ""
        Me.btnSearchUp.TransparentBackground = True
        Me.btnSearchUp.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Button
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.LOCAL
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(415, 85)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(120, 30)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "閉じる"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = True
        Me.btnCancel.UnitNo = -1
        '
        'lblSearch
        '
        Me.lblSearch.DataIdent = ""
        Me.lblSearch.DataType = FZ_CustomControl.DATATYPE.LOCAL
        Me.lblSearch.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSearch.Location = New System.Drawing.Point(13, 20)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSearch.RefreshWindow = Nothing
        Me.lblSearch.Size = New System.Drawing.Size(141, 20)
        Me.lblSearch.StopChangeEvent = True
        Me.lblSearch.TabIndex = 4
        Me.lblSearch.Text = "検索する文字列 :"
        Me.lblSearch.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSearch.TextIdent = ""
        Me.lblSearch.TransparentBackground = True
        Me.lblSearch.UnitNo = -1
        '
        'chkOptionSetting
        '
        Me.chkOptionSetting.DataIdent = ""
        Me.chkOptionSetting.DataType = FZ_CustomControl.DATATYPE.LOCAL
        Me.chkOptionSetting.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkOptionSetting.Location = New System.Drawing.Point(13, 100)
        Me.chkOptionSetting.Name = "chkOptionSetting"
        Me.chkOptionSetting.RefreshWindow = Nothing
        Me.chkOptionSetting.Size = New System.Drawing.Size(194, 18)
        Me.chkOptionSetting.TabIndex = 4
        Me.chkOptionSetting.Text = "大文字と小文字を区別する"
        Me.chkOptionSetting.TextIdent = ""
        Me.chkOptionSetting.UnitNo = -1
        Me.chkOptionSetting.ValueOff = 0
        Me.chkOptionSetting.ValueOn = 1
        '
        'btnSearchDown
        '
        Me.btnSearchDown.BorderColor = System.Drawing.Color.Empty
        Me.btnSearchDown.ButtonStyle = FZ_CustomControl.ButtonStyle.Button
        Me.btnSearchDown.DataIdent = ""
        Me.btnSearchDown.DataType = FZ_CustomControl.DATATYPE.LOCAL
        Me.btnSearchDown.DropDownMenu = Nothing
        Me.btnSearchDown.Enabled = False
        Me.btnSearchDown.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSearchDown.Icon = Nothing
        Me.btnSearchDown.IconDisabled = Nothing
        Me.btnSearchDown.ImageDisabled = Nothing
        Me.btnSearchDown.ImageEnabledOFF = Nothing
        Me.btnSearchDown.ImageEnabledON = Nothing
        Me.btnSearchDown.Location = New System.Drawing.Point(415, 45)
        Me.btnSearchDown.Name = "btnSearchDown"
        Me.btnSearchDown.RefreshWindow = Nothing
        Me.btnSearchDown.Size = New System.Drawing.Size(120, 30)
        Me.btnSearchDown.StopChangeEvent = True
        Me.btnSearchDown.TabIndex = 6
        Me.btnSearchDown.Text = "下検索"
        Me.btnSearchDown.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSearchDown.TextIdent = ""
        Me.btnSearchDown.TransparentBackground = True
        Me.btnSearchDown.UnitNo = -1
        '
        'chkUpDown
        '
        Me.chkUpDown.DataIdent = ""
        Me.chkUpDown.DataType = FZ_CustomControl.DATATYPE.LOCAL
        Me.chkUpDown.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkUpDown.Location = New System.Drawing.Point(13, 66)
        Me.chkUpDown.Name = "chkUpDown"
        Me.chkUpDown.RefreshWindow = Nothing
        Me.chkUpDown.Size = New System.Drawing.Size(194, 22)
        Me.chkUpDown.TabIndex = 3
        Me.chkUpDown.Text = "上へ検索"
        Me.chkUpDown.TextIdent = ""
        Me.chkUpDown.UnitNo = -1
        Me.chkUpDown.ValueOff = 0
        Me.chkUpDown.ValueOn = 1
        Me.chkUpDown.Visible = False
        '
        'lblReplacement
        '
        Me.lblReplacement.DataIdent = ""
        Me.lblReplacement.DataType = FZ_CustomControl.DATATYPE.LOCAL
        Me.lblReplacement.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblReplacement.Location = New System.Drawing.Point(13, 47)
        Me.lblReplacement.Name = "lblReplacement"
        Me.lblReplacement.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblReplacement.RefreshWindow = Nothing
        Me.lblReplacement.Size = New System.Drawing.Size(141, 20)
        Me.lblReplacement.StopChangeEvent = True
        Me.lblReplacement.TabIndex = 11
        Me.lblReplacement.Text = "置換後の文字列 :"
        Me.lblReplacement.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblReplacement.TextIdent = ""
        Me.lblReplacement.TransparentBackground = True
        Me.lblReplacement.UnitNo = -1
        Me.lblReplacement.Visible = False
        '
        'btnReplacement
        '
        Me.btnReplacement.BorderColor = System.Drawing.Color.Empty
        Me.btnReplacement.ButtonStyle = FZ_CustomControl.ButtonStyle.Button
        Me.btnReplacement.DataIdent = ""
        Me.btnReplacement.DataType = FZ_CustomControl.DATATYPE.LOCAL
        Me.btnReplacement.DropDownMenu = Nothing
        Me.btnReplacement.Enabled = False
        Me.btnReplacement.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnReplacement.Icon = Nothing
        Me.btnReplacement.IconDisabled = Nothing
        Me.btnReplacement.ImageDisabled = Nothing
        Me.btnReplacement.ImageEnabledOFF = Nothing
        Me.btnReplacement.ImageEnabledON = Nothing
        Me.btnReplacement.Location = New System.Drawing.Point(415, 45)
        Me.btnReplacement.Name = "btnReplacement"
        Me.btnReplacement.RefreshWindow = Nothing
        Me.btnReplacement.Size = New System.Drawing.Size(120, 30)
        Me.btnReplacement.StopChangeEvent = True
        Me.btnReplacement.TabIndex = 13
        Me.btnReplacement.Text = "置換"
        Me.btnReplacement.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnReplacement.TextIdent = ""
        Me.btnReplacement.TransparentBackground = True
        Me.btnReplacement.UnitNo = -1
        Me.btnReplacement.Visible = False
        '
        'btnSearch
        '
        Me.btnSearch.BorderColor = System.Drawing.Color.Empty
        Me.btnSearch.ButtonStyle = FZ_CustomControl.ButtonStyle.Button
        Me.btnSearch.DataIdent = ""
        Me.btnSearch.DataType = FZ_CustomControl.DATATYPE.LOCAL
        Me.btnSearch.DropDownMenu = Nothing
        Me.btnSearch.Enabled = False
        Me.btnSearch.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSearch.Icon = Nothing
        Me.btnSearch.IconDisabled = Nothing
        Me.btnSearch.ImageDisabled = Nothing
        Me.btnSearch.ImageEnabledOFF = Nothing
        Me.btnSearch.ImageEnabledON = Nothing
        Me.btnSearch.Location = New System.Drawing.Point(415, 10)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.RefreshWindow = Nothing
        Me.btnSearch.Size = New System.Drawing.Size(120, 30)
        Me.btnSearch.StopChangeEvent = True
        Me.btnSearch.TabIndex = 12
        Me.btnSearch.Text = "次を検索"
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSearch.TextIdent = ""
        Me.btnSearch.TransparentBackground = True
        Me.btnSearch.UnitNo = -1
        Me.btnSearch.Visible = False
        '
        'btnReplacementAll
        '
        Me.btnReplacementAll.BorderColor = System.Drawing.Color.Empty
        Me.btnReplacementAll.ButtonStyle = FZ_CustomControl.ButtonStyle.Button
        Me.btnReplacementAll.DataIdent = ""
        Me.btnReplacementAll.DataType = FZ_CustomControl.DATATYPE.LOCAL
        Me.btnReplacementAll.DropDownMenu = Nothing
        Me.btnReplacementAll.Enabled = False
        Me.btnReplacementAll.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnReplacementAll.Icon = Nothing
        Me.btnReplacementAll.IconDisabled = Nothing
        Me.btnReplacementAll.ImageDisabled = Nothing
        Me.btnReplacementAll.ImageEnabledOFF = Nothing
        Me.btnReplacementAll.ImageEnabledON = Nothing
        Me.btnReplacementAll.Location = New System.Drawing.Point(415, 80)
        Me.btnReplacementAll.Name = "btnReplacementAll"
        Me.btnReplacementAll.RefreshWindow = Nothing
        Me.btnReplacementAll.Size = New System.Drawing.Size(120, 30)
        Me.btnReplacementAll.StopChangeEvent = True
        Me.btnReplacementAll.TabIndex = 7
        Me.btnReplacementAll.Text = "すべて置換"
        Me.btnReplacementAll.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnReplacementAll.TextIdent = ""
        Me.btnReplacementAll.TransparentBackground = True
        Me.btnReplacementAll.UnitNo = -1
        Me.btnReplacementAll.Visible = False
        '
        'btnShowKeyBord
        '
        Me.btnShowKeyBord.BorderColor = System.Drawing.Color.Empty
        Me.btnShowKeyBord.ButtonStyle = FZ_CustomControl.ButtonStyle.Button
        Me.btnShowKeyBord.DataIdent = ""
        Me.btnShowKeyBord.DataType = FZ_CustomControl.DATATYPE.LOCAL
        Me.btnShowKeyBord.DropDownMenu = Nothing
        Me.btnShowKeyBord.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnShowKeyBord.Icon = Nothing
        Me.btnShowKeyBord.IconDisabled = Nothing
        Me.btnShowKeyBord.ImageDisabled = Nothing
        Me.btnShowKeyBord.ImageEnabledOFF = Nothing
        Me.btnShowKeyBord.ImageEnabledON = Nothing
        Me.btnShowKeyBord.Location = New System.Drawing.Point(379, 17)
        Me.btnShowKeyBord.Name = "btnShowKeyBord"
        Me.btnShowKeyBord.RefreshWindow = Nothing
        Me.btnShowKeyBord.Size = New System.Drawing.Size(20, 20)
        Me.btnShowKeyBord.StopChangeEvent = True
        Me.btnShowKeyBord.TabIndex = 1
        Me.btnShowKeyBord.Text = "..."
        Me.btnShowKeyBord.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnShowKeyBord.TextIdent = ""
        Me.btnShowKeyBord.TransparentBackground = True
        Me.btnShowKeyBord.UnitNo = -1
        '
        'txtSearchString
        '
        Me.txtSearchString.DataIdent = ""
        Me.txtSearchString.DataType = FZ_CustomControl.DATATYPE.LOCAL
        Me.txtSearchString.DoSubClass = False
        Me.txtSearchString.Location = New System.Drawing.Point(159, 17)
        Me.txtSearchString.Name = "txtSearchString"
        Me.txtSearchString.RefreshWindow = Nothing
        Me.txtSearchString.Size = New System.Drawing.Size(219, 23)
        Me.txtSearchString.TabIndex = 0
        Me.txtSearchString.TextIdent = ""
        Me.txtSearchString.UnitNo = -1
        '
        'txtReplacement
        '
        Me.txtReplacement.DataIdent = ""
        Me.txtReplacement.DataType = FZ_CustomControl.DATATYPE.LOCAL
        Me.txtReplacement.DoSubClass = False
        Me.txtReplacement.Location = New System.Drawing.Point(159, 46)
        Me.txtReplacement.Name = "txtReplacement"
        Me.txtReplacement.RefreshWindow = Nothing
        Me.txtReplacement.Size = New System.Drawing.Size(219, 23)
        Me.txtReplacement.TabIndex = 14
        Me.txtReplacement.TextIdent = ""
        Me.txtReplacement.UnitNo = -1
        Me.txtReplacement.Visible = False
        '
        'btnShowKeyBord2
        '
        Me.btnShowKeyBord2.BorderColor = System.Drawing.Color.Empty
        Me.btnShowKeyBord2.ButtonStyle = FZ_CustomControl.ButtonStyle.Button
        Me.btnShowKeyBord2.DataIdent = ""
        Me.btnShowKeyBord2.DataType = FZ_CustomControl.DATATYPE.LOCAL
        Me.btnShowKeyBord2.DropDownMenu = Nothing
        Me.btnShowKeyBord2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnShowKeyBord2.Icon = Nothing
        Me.btnShowKeyBord2.IconDisabled = Nothing
        Me.btnShowKeyBord2.ImageDisabled = Nothing
        Me.btnShowKeyBord2.ImageEnabledOFF = Nothing
        Me.btnShowKeyBord2.ImageEnabledON = Nothing
        Me.btnShowKeyBord2.Location = New System.Drawing.Point(379, 46)
        Me.btnShowKeyBord2.Name = "btnShowKeyBord2"
        Me.btnShowKeyBord2.RefreshWindow = Nothing
        Me.btnShowKeyBord2.Size = New System.Drawing.Size(20, 20)
        Me.btnShowKeyBord2.StopChangeEvent = True
        Me.btnShowKeyBord2.TabIndex = 15
        Me.btnShowKeyBord2.Text = "..."
        Me.btnShowKeyBord2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnShowKeyBord2.TextIdent = ""
        Me.btnShowKeyBord2.TransparentBackground = True
        Me.btnShowKeyBord2.UnitNo = -1
        Me.btnShowKeyBord2.Visible = False
        '
        'lblErrMsg
        '
        Me.lblErrMsg.DataIdent = ""
        Me.lblErrMsg.DataType = FZ_CustomControl.DATATYPE.LOCAL
        Me.lblErrMsg.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblErrMsg.ForeColor = System.Drawing.Color.Red
        Me.lblErrMsg.Location = New System.Drawing.Point(13, 79)
        Me.lblErrMsg.Name = "lblErrMsg"
        Me.lblErrMsg.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblErrMsg.RefreshWindow = Nothing
        Me.lblErrMsg.Size = New System.Drawing.Size(386, 18)
        Me.lblErrMsg.StopChangeEvent = True
        Me.lblErrMsg.TabIndex = 16
        Me.lblErrMsg.Text = "Error Message"
        Me.lblErrMsg.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblErrMsg.TextIdent = ""
        Me.lblErrMsg.TransparentBackground = True
        Me.lblErrMsg.UnitNo = -1
        Me.lblErrMsg.Visible = False
        '
        'SearchForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ClientSize = New System.Drawing.Size(548, 125)
        Me.Controls.Add(Me.lblErrMsg)
        Me.Controls.Add(Me.txtReplacement)
        Me.Controls.Add(Me.btnShowKeyBord2)
        Me.Controls.Add(Me.txtSearchString)
        Me.Controls.Add(Me.btnShowKeyBord)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSearchDown)
        Me.Controls.Add(Me.btnSearchUp)
        Me.Controls.Add(Me.btnReplacementAll)
        Me.Controls.Add(Me.btnReplacement)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.lblReplacement)
        Me.Controls.Add(Me.chkUpDown)
        Me.Controls.Add(Me.chkOptionSetting)
        Me.Controls.Add(Me.lblSearch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SearchForm"
        Me.Text = "検索"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSearchUp As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents lblSearch As FZ_CustomControl.LabelEx
    Friend WithEvents chkOptionSetting As FZ_CustomControl.CheckBoxEx
    Friend WithEvents btnSearchDown As FZ_CustomControl.ImageButton
    Friend WithEvents chkUpDown As FZ_CustomControl.CheckBoxEx
    Friend WithEvents lblReplacement As FZ_CustomControl.LabelEx
    Friend WithEvents btnReplacement As FZ_CustomControl.ImageButton
    Friend WithEvents btnSearch As FZ_CustomControl.ImageButton
    Friend WithEvents btnReplacementAll As FZ_CustomControl.ImageButton
    Friend WithEvents btnShowKeyBord As FZ_CustomControl.ImageButton
    Friend WithEvents txtSearchString As FZ_CustomControl.TextBoxEx
    Friend WithEvents txtReplacement As FZ_CustomControl.TextBoxEx
    Friend WithEvents btnShowKeyBord2 As FZ_CustomControl.ImageButton
    Friend WithEvents lblErrMsg As FZ_CustomControl.LabelEx
End Class
