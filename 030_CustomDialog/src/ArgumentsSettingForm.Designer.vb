<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArgumentsSettingForm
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

    Private mainMenu1 As System.Windows.Forms.MainMenu

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArgumentsSettingForm))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.listItem = New System.Windows.Forms.ListView
        Me.clmData = New System.Windows.Forms.ColumnHeader
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.cmbSubroutine = New FZ_CustomControl.ComboBoxEx
        Me.lblSubroutine = New FZ_CustomControl.LabelEx
        Me.btnDown = New FZ_CustomControl.ImageButton
        Me.btnUp = New FZ_CustomControl.ImageButton
        Me.btnDelete = New FZ_CustomControl.ImageButton
        Me.btnAdd = New FZ_CustomControl.ImageButton
        Me.btnEdit = New FZ_CustomControl.ImageButton
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Name = "ToolBar1"
        '
        'listItem
        '
        Me.listItem.Columns.Add(Me.clmData)
        Me.listItem.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.listItem.FullRowSelect = True
        Me.listItem.Location = New System.Drawing.Point(3, 65)
        Me.listItem.Name = "listItem"
        Me.listItem.Size = New System.Drawing.Size(632, 264)
        Me.listItem.TabIndex = 14
        Me.listItem.View = System.Windows.Forms.View.Details
        '
        'clmData
        '
        Me.clmData.Text = "データ"
        Me.clmData.Width = 625
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.BorderButton
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(555, 335)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 97
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.BorderButton
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = Nothing
        Me.btnOK.ImageEnabledOFF = Nothing
        Me.btnOK.ImageEnabledON = Nothing
        Me.btnOK.Location = New System.Drawing.Point(469, 335)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 96
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'cmbSubroutine
        '
        Me.cmbSubroutine.DataIdent = ""
        Me.cmbSubroutine.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.cmbSubroutine.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbSubroutine.Location = New System.Drawing.Point(222, 22)
        Me.cmbSubroutine.Name = "cmbSubroutine"
        Me.cmbSubroutine.RefreshWindow = Nothing
        Me.cmbSubroutine.Size = New System.Drawing.Size(413, 20)
        Me.cmbSubroutine.TabIndex = 118
        Me.cmbSubroutine.UnitNo = -1
        '
        'lblSubroutine
        '
        Me.lblSubroutine.DataIdent = ""
        Me.lblSubroutine.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblSubroutine.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSubroutine.Location = New System.Drawing.Point(4, 25)
        Me.lblSubroutine.Name = "lblSubroutine"
        Me.lblSubroutine.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSubroutine.RefreshWindow = Nothing
        Me.lblSubroutine.Size = New System.Drawing.Size(212, 17)
        Me.lblSubroutine.StopChangeEvent = True
        Me.lblSubroutine.TabIndex = 119
        Me.lblSubroutine.Text = "サブルーチン"
        Me.lblSubroutine.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSubroutine.TextIdent = ""
        Me.lblSubroutine.TransparentBackground = True
        Me.lblSubroutine.UnitNo = -1
        '
        'btnDown
        '
        Me.btnDown.BorderColor = System.Drawing.Color.Gray
        Me.btnDown.ButtonStyle = FZ_CustomControl.ButtonStyle.BorderButton
        Me.btnDown.DataIdent = ""
        Me.btnDown.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnDown.DropDownMenu = Nothing
        Me.btnDown.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDown.Icon = CType(resources.GetObject("btnDown.Icon"), System.Drawing.Image)
        Me.btnDown.IconDisabled = CType(resources.GetObject("btnDown.IconDisabled"), System.Drawing.Image)
        Me.btnDown.ImageDisabled = Nothing
        Me.btnDown.ImageEnabledOFF = Nothing
        Me.btnDown.ImageEnabledON = Nothing
        Me.btnDown.Location = New System.Drawing.Point(188, 335)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.RefreshWindow = Nothing
        Me.btnDown.Size = New System.Drawing.Size(40, 40)
        Me.btnDown.StopChangeEvent = True
        Me.btnDown.TabIndex = 101
        Me.btnDown.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDown.TextIdent = ""
        Me.btnDown.TransparentBackground = False
        Me.btnDown.UnitNo = -1
        '
        'btnUp
        '
        Me.btnUp.BorderColor = System.Drawing.Color.Gray
        Me.btnUp.ButtonStyle = FZ_CustomControl.ButtonStyle.BorderButton
        Me.btnUp.DataIdent = ""
        Me.btnUp.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnUp.DropDownMenu = Nothing
        Me.btnUp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnUp.Icon = CType(resources.GetObject("btnUp.Icon"), System.Drawing.Image)
        Me.btnUp.IconDisabled = CType(resources.GetObject("btnUp.IconDisabled"), System.Drawing.Image)
        Me.btnUp.ImageDisabled = Nothing
        Me.btnUp.ImageEnabledOFF = Nothing
        Me.btnUp.ImageEnabledON = Nothing
        Me.btnUp.Location = New System.Drawing.Point(142, 335)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.RefreshWindow = Nothing
        Me.btnUp.Size = New System.Drawing.Size(40, 40)
        Me.btnUp.StopChangeEvent = True
        Me.btnUp.TabIndex = 100
        Me.btnUp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUp.TextIdent = ""
        Me.btnUp.TransparentBackground = False
        Me.btnUp.UnitNo = -1
        '
        'btnDelete
        '
        Me.btnDelete.BorderColor = System.Drawing.Color.Gray
        Me.btnDelete.ButtonStyle = FZ_CustomControl.ButtonStyle.BorderButton
        Me.btnDelete.DataIdent = ""
        Me.btnDelete.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnDelete.DropDownMenu = Nothing
        Me.btnDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDelete.Icon = CType(resources.GetObject("btnDelete.Icon"), System.Drawing.Image)
        Me.btnDelete.IconDisabled = CType(resources.GetObject("btnDelete.IconDisabled"), System.Drawing.Image)
        Me.btnDelete.ImageDisabled = Nothing
        Me.btnDelete.ImageEnabledOFF = Nothing
        Me.btnDelete.ImageEnabledON = Nothing
        Me.btnDelete.Location = New System.Drawing.Point(96, 335)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RefreshWindow = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(40, 40)
        Me.btnDelete.StopChangeEvent = True
        Me.btnDelete.TabIndex = 99
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDelete.TextIdent = ""
        Me.btnDelete.TransparentBackground = False
        Me.btnDelete.UnitNo = -1
        '
        'btnAdd
        '
        Me.btnAdd.BorderColor = System.Drawing.Color.Gray
        Me.btnAdd.ButtonStyle = FZ_CustomControl.ButtonStyle.BorderButton
        Me.btnAdd.DataIdent = ""
        Me.btnAdd.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnAdd.DropDownMenu = Nothing
        Me.btnAdd.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAdd.Icon = CType(resources.GetObject("btnAdd.Icon"), System.Drawing.Image)
        Me.btnAdd.IconDisabled = CType(resources.GetObject("btnAdd.IconDisabled"), System.Drawing.Image)
        Me.btnAdd.ImageDisabled = Nothing
        Me.btnAdd.ImageEnabledOFF = Nothing
        Me.btnAdd.ImageEnabledON = Nothing
        Me.btnAdd.Location = New System.Drawing.Point(4, 335)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.RefreshWindow = Nothing
        Me.btnAdd.Size = New System.Drawing.Size(40, 40)
        Me.btnAdd.StopChangeEvent = True
        Me.btnAdd.TabIndex = 98
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAdd.TextIdent = ""
        Me.btnAdd.TransparentBackground = False
        Me.btnAdd.UnitNo = -1
        '
        'btnEdit
        '
        Me.btnEdit.BorderColor = System.Drawing.Color.Gray
        Me.btnEdit.ButtonStyle = FZ_CustomControl.ButtonStyle.BorderButton
        Me.btnEdit.DataIdent = ""
        Me.btnEdit.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnEdit.DropDownMenu = Nothing
        Me.btnEdit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnEdit.Icon = CType(resources.GetObject("btnEdit.Icon"), System.Drawing.Image)
        Me.btnEdit.IconDisabled = CType(resources.GetObject("btnEdit.IconDisabled"), System.Drawing.Image)
        Me.btnEdit.ImageDisabled = Nothing
        Me.btnEdit.ImageEnabledOFF = Nothing
        Me.btnEdit.ImageEnabledON = Nothing
        Me.btnEdit.Location = New System.Drawing.Point(50, 335)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.RefreshWindow = Nothing
        Me.btnEdit.Size = New System.Drawing.Size(40, 40)
        Me.btnEdit.StopChangeEvent = True
        Me.btnEdit.TabIndex = 120
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEdit.TextIdent = ""
        Me.btnEdit.TransparentBackground = False
        Me.btnEdit.UnitNo = -1
        '
        'ArgumentsSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(638, 381)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.lblSubroutine)
        Me.Controls.Add(Me.cmbSubroutine)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.listItem)
        Me.Menu = Me.mainMenu1
        Me.Name = "ArgumentsSettingForm"
        Me.Text = "ArgumentsSettingForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents listItem As System.Windows.Forms.ListView
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnDown As FZ_CustomControl.ImageButton
    Friend WithEvents btnUp As FZ_CustomControl.ImageButton
    Friend WithEvents btnDelete As FZ_CustomControl.ImageButton
    Friend WithEvents btnAdd As FZ_CustomControl.ImageButton
    Friend WithEvents cmbSubroutine As FZ_CustomControl.ComboBoxEx
    Friend WithEvents lblSubroutine As FZ_CustomControl.LabelEx
    Friend WithEvents clmData As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnEdit As FZ_CustomControl.ImageButton
End Class
