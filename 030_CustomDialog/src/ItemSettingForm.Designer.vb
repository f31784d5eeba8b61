<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemSettingForm
    Inherits FZ_FormBase.FZ_FormBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.btnCancel = New FZ_CustomControl.ImageButton()
        Me.btnOK = New FZ_CustomControl.ImageButton()
        Me.txtItems = New FZ_CustomControl.SoftKeyboard()
        Me.lblItemName = New FZ_CustomControl.LabelEx()
        Me.lblDataNo = New FZ_CustomControl.LabelEx()
        Me.txtDataNo = New FZ_CustomControl.SoftKeyboard()
        Me.listDisplayer = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.listValue = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Flat
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(640, 248)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Flat
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = Nothing
        Me.btnOK.ImageEnabledOFF = Nothing
        Me.btnOK.ImageEnabledON = Nothing
        Me.btnOK.Location = New System.Drawing.Point(545, 248)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'txtItems
        '
        Me.txtItems.Caption = " "
        Me.txtItems.DataIdent = ""
        Me.txtItems.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.txtItems.ForFileName = False
        Me.txtItems.JapaneseEnabled = True
        Me.txtItems.Location = New System.Drawing.Point(16, 216)
        Me.txtItems.MaxLength = 65532
        Me.txtItems.MinLength = 0
        Me.txtItems.MultiLine = False
        Me.txtItems.Name = "txtItems"
        Me.txtItems.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtItems.ReadOnly = False
        Me.txtItems.RefreshWindow = Nothing
        Me.txtItems.Size = New System.Drawing.Size(432, 20)
        Me.txtItems.StopChangeEvent = True
        Me.txtItems.TabIndex = 6
        Me.txtItems.TextIdent = ""
        Me.txtItems.TextIdentCaption = ""
        Me.txtItems.TextString = ""
        Me.txtItems.TransparentBackground = True
        Me.txtItems.UnitNo = -1
        '
        'lblItemName
        '
        Me.lblItemName.DataIdent = ""
        Me.lblItemName.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblItemName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblItemName.Location = New System.Drawing.Point(16, 8)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblItemName.RefreshWindow = Nothing
        Me.lblItemName.Size = New System.Drawing.Size(108, 16)
        Me.lblItemName.StopChangeEvent = True
        Me.lblItemName.TabIndex = 96
        Me.lblItemName.Text = "アイテム内容 : "
        Me.lblItemName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblItemName.TextIdent = ""
        Me.lblItemName.TransparentBackground = True
        Me.lblItemName.UnitNo = -1
        '
        'lblDataNo
        '
        Me.lblDataNo.DataIdent = ""
        Me.lblDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDataNo.Location = New System.Drawing.Point(488, 8)
        Me.lblDataNo.Name = "lblDataNo"
        Me.lblDataNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDataNo.RefreshWindow = Nothing
        Me.lblDataNo.Size = New System.Drawing.Size(100, 16)
        Me.lblDataNo.StopChangeEvent = True
        Me.lblDataNo.TabIndex = 97
        Me.lblDataNo.Text = "データ番号 : "
        Me.lblDataNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDataNo.TextIdent = ""
        Me.lblDataNo.TransparentBackground = True
        Me.lblDataNo.UnitNo = -1
        '
        'txtDataNo
        '
        Me.txtDataNo.Caption = " "
        Me.txtDataNo.DataIdent = ""
        Me.txtDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.txtDataNo.ForFileName = False
        Me.txtDataNo.JapaneseEnabled = True
        Me.txtDataNo.Location = New System.Drawing.Point(488, 216)
        Me.txtDataNo.MaxLength = 65532
        Me.txtDataNo.MinLength = 0
        Me.txtDataNo.MultiLine = False
        Me.txtDataNo.Name = "txtDataNo"
        Me.txtDataNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtDataNo.ReadOnly = False
        Me.txtDataNo.RefreshWindow = Nothing
        Me.txtDataNo.Size = New System.Drawing.Size(232, 20)
        Me.txtDataNo.StopChangeEvent = True
        Me.txtDataNo.TabIndex = 98
        Me.txtDataNo.TextIdent = ""
        Me.txtDataNo.TextIdentCaption = ""
        Me.txtDataNo.TextString = ""
        Me.txtDataNo.TransparentBackground = True
        Me.txtDataNo.UnitNo = -1
        '
        'listDisplayer
        '
        Me.listDisplayer.Columns.Add(Me.ColumnHeader1)
        Me.listDisplayer.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.listDisplayer.FullRowSelect = True
        Me.listDisplayer.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.listDisplayer.Location = New System.Drawing.Point(16, 32)
        Me.listDisplayer.Name = "listDisplayer"
        Me.listDisplayer.Size = New System.Drawing.Size(432, 176)
        Me.listDisplayer.TabIndex = 99
        Me.listDisplayer.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ColumnHeader"
        Me.ColumnHeader1.Width = 427
        '
        'listValue
        '
        Me.listValue.Columns.Add(Me.ColumnHeader2)
        Me.listValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.listValue.FullRowSelect = True
        Me.listValue.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.listValue.Location = New System.Drawing.Point(488, 32)
        Me.listValue.Name = "listValue"
        Me.listValue.Size = New System.Drawing.Size(232, 176)
        Me.listValue.TabIndex = 100
        Me.listValue.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "ColumnHeader"
        Me.ColumnHeader2.Width = 227
        '
        'ItemSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(734, 307)
        Me.ControlBox = False
        Me.Controls.Add(Me.listValue)
        Me.Controls.Add(Me.listDisplayer)
        Me.Controls.Add(Me.txtDataNo)
        Me.Controls.Add(Me.lblDataNo)
        Me.Controls.Add(Me.lblItemName)
        Me.Controls.Add(Me.txtItems)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "ItemSettingForm"
        Me.Text = "アイテム設定"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents txtItems As FZ_CustomControl.SoftKeyboard
    Friend WithEvents lblItemName As FZ_CustomControl.LabelEx
    Friend WithEvents lblDataNo As FZ_CustomControl.LabelEx
    Friend WithEvents txtDataNo As FZ_CustomControl.SoftKeyboard
    Friend WithEvents listDisplayer As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents listValue As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
End Class
