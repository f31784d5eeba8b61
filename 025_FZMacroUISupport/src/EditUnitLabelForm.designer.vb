<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditUnitLabelForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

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
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditUnitLabelForm))
        Me.lblUnitNo = New FZ_CustomControl.LabelEx
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.GroupPanel1 = New FZ_CustomControl.GroupPanel
        Me.lstUnitLabel = New System.Windows.Forms.ListView
        Me.btnDeleteLabel = New FZ_CustomControl.ImageButton
        Me.lblUnitTitle = New FZ_CustomControl.LabelEx
        Me.lblUnitLabel = New FZ_CustomControl.LabelEx
        Me.lblUnitNoValue = New FZ_CustomControl.LabelEx
        Me.lblUnitTitleValue = New FZ_CustomControl.LabelEx
        Me.skbUnitLabel = New FZ_CustomControl.SoftKeyboard2
        Me.GroupPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblUnitNo
        '
        Me.lblUnitNo.DataIdent = ""
        Me.lblUnitNo.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblUnitNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblUnitNo.Location = New System.Drawing.Point(12, 440)
        Me.lblUnitNo.Name = "lblUnitNo"
        Me.lblUnitNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUnitNo.RefreshWindow = Nothing
        Me.lblUnitNo.Size = New System.Drawing.Size(120, 20)
        Me.lblUnitNo.StopChangeEvent = True
        Me.lblUnitNo.TabIndex = 9
        Me.lblUnitNo.Text = "ユニット番号："
        Me.lblUnitNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUnitNo.TextIdent = ""
        Me.lblUnitNo.TransparentBackground = True
        Me.lblUnitNo.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Default
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(372, 552)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 57
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Default
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(278, 552)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 56
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Controls.Add(Me.lstUnitLabel)
        Me.GroupPanel1.Controls.Add(Me.btnDeleteLabel)
        Me.GroupPanel1.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel1.FrameWidth = 2
        Me.GroupPanel1.Location = New System.Drawing.Point(12, 12)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(454, 402)
        Me.GroupPanel1.TextIdent = ""
        Me.GroupPanel1.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel1.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel1.TitleText = ""
        Me.GroupPanel1.TransparentBackground = False
        '
        'lstUnitLabel
        '
        Me.lstUnitLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lstUnitLabel.Location = New System.Drawing.Point(16, 12)
        Me.lstUnitLabel.Name = "lstUnitLabel"
        Me.lstUnitLabel.Size = New System.Drawing.Size(415, 315)
        Me.lstUnitLabel.TabIndex = 0
        Me.lstUnitLabel.View = System.Windows.Forms.View.Details
        '
        'btnDeleteLabel
        '
        Me.btnDeleteLabel.BorderColor = System.Drawing.Color.Empty
        Me.btnDeleteLabel.ButtonStyle = FZ_CustomControl.ButtonStyle.Default
        Me.btnDeleteLabel.DataIdent = ""
        Me.btnDeleteLabel.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDeleteLabel.DropDownMenu = Nothing
        Me.btnDeleteLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDeleteLabel.Icon = CType(resources.GetObject("btnDeleteLabel.Icon"), System.Drawing.Image)
        Me.btnDeleteLabel.IconDisabled = CType(resources.GetObject("btnDeleteLabel.IconDisabled"), System.Drawing.Image)
        Me.btnDeleteLabel.ImageDisabled = Nothing
        Me.btnDeleteLabel.ImageEnabledOFF = Nothing
        Me.btnDeleteLabel.ImageEnabledON = Nothing
        Me.btnDeleteLabel.Location = New System.Drawing.Point(16, 342)
        Me.btnDeleteLabel.Name = "btnDeleteLabel"
        Me.btnDeleteLabel.RefreshWindow = Nothing
        Me.btnDeleteLabel.Size = New System.Drawing.Size(40, 40)
        Me.btnDeleteLabel.StopChangeEvent = True
        Me.btnDeleteLabel.TabIndex = 10
        Me.btnDeleteLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDeleteLabel.TextIdent = ""
        Me.btnDeleteLabel.TransparentBackground = True
        Me.btnDeleteLabel.UnitNo = -1
        '
        'lblUnitTitle
        '
        Me.lblUnitTitle.DataIdent = ""
        Me.lblUnitTitle.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblUnitTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblUnitTitle.Location = New System.Drawing.Point(12, 475)
        Me.lblUnitTitle.Name = "lblUnitTitle"
        Me.lblUnitTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUnitTitle.RefreshWindow = Nothing
        Me.lblUnitTitle.Size = New System.Drawing.Size(150, 20)
        Me.lblUnitTitle.StopChangeEvent = True
        Me.lblUnitTitle.TabIndex = 60
        Me.lblUnitTitle.Text = "ユニットタイトル:"
        Me.lblUnitTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUnitTitle.TextIdent = ""
        Me.lblUnitTitle.TransparentBackground = True
        Me.lblUnitTitle.UnitNo = -1
        '
        'lblUnitLabel
        '
        Me.lblUnitLabel.DataIdent = ""
        Me.lblUnitLabel.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblUnitLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblUnitLabel.Location = New System.Drawing.Point(12, 510)
        Me.lblUnitLabel.Name = "lblUnitLabel"
        Me.lblUnitLabel.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUnitLabel.RefreshWindow = Nothing
        Me.lblUnitLabel.Size = New System.Drawing.Size(150, 20)
        Me.lblUnitLabel.StopChangeEvent = True
        Me.lblUnitLabel.TabIndex = 61
        Me.lblUnitLabel.Text = "ユニットラベル："
        Me.lblUnitLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUnitLabel.TextIdent = ""
        Me.lblUnitLabel.TransparentBackground = True
        Me.lblUnitLabel.UnitNo = -1
        '
        'lblUnitNoValue
        '
        Me.lblUnitNoValue.DataIdent = ""
        Me.lblUnitNoValue.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblUnitNoValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblUnitNoValue.Location = New System.Drawing.Point(196, 440)
        Me.lblUnitNoValue.Name = "lblUnitNoValue"
        Me.lblUnitNoValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUnitNoValue.RefreshWindow = Nothing
        Me.lblUnitNoValue.Size = New System.Drawing.Size(110, 20)
        Me.lblUnitNoValue.StopChangeEvent = True
        Me.lblUnitNoValue.TabIndex = 62
        Me.lblUnitNoValue.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUnitNoValue.TextIdent = ""
        Me.lblUnitNoValue.TransparentBackground = True
        Me.lblUnitNoValue.UnitNo = -1
        '
        'lblUnitTitleValue
        '
        Me.lblUnitTitleValue.DataIdent = ""
        Me.lblUnitTitleValue.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblUnitTitleValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblUnitTitleValue.Location = New System.Drawing.Point(196, 475)
        Me.lblUnitTitleValue.Name = "lblUnitTitleValue"
        Me.lblUnitTitleValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUnitTitleValue.RefreshWindow = Nothing
        Me.lblUnitTitleValue.Size = New System.Drawing.Size(200, 20)
        Me.lblUnitTitleValue.StopChangeEvent = True
        Me.lblUnitTitleValue.TabIndex = 63
        Me.lblUnitTitleValue.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUnitTitleValue.TextIdent = ""
        Me.lblUnitTitleValue.TransparentBackground = True
        Me.lblUnitTitleValue.UnitNo = -1
        '
        'skbUnitLabel
        '
        Me.skbUnitLabel.Caption = " "
        Me.skbUnitLabel.DataIdent = ""
        Me.skbUnitLabel.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.skbUnitLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skbUnitLabel.ForFileName = False
        Me.skbUnitLabel.JapaneseEnabled = False
        Me.skbUnitLabel.Location = New System.Drawing.Point(196, 507)
        Me.skbUnitLabel.MaxLength = 32
        Me.skbUnitLabel.MinLength = 0
        Me.skbUnitLabel.MultiLine = False
        Me.skbUnitLabel.Name = "skbUnitLabel"
        Me.skbUnitLabel.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbUnitLabel.ReadOnly = False
        Me.skbUnitLabel.RefreshWindow = Nothing
        Me.skbUnitLabel.Size = New System.Drawing.Size(236, 20)
        Me.skbUnitLabel.StopChangeEvent = True
        Me.skbUnitLabel.TabIndex = 64
        Me.skbUnitLabel.TabStop = False
        Me.skbUnitLabel.TextIdent = ""
        Me.skbUnitLabel.TextIdentCaption = ""
        Me.skbUnitLabel.TextString = ""
        Me.skbUnitLabel.TransparentBackground = True
        Me.skbUnitLabel.UnitNo = -1
        '
        'EditUnitLabelForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(478, 615)
        Me.Controls.Add(Me.skbUnitLabel)
        Me.Controls.Add(Me.lblUnitTitleValue)
        Me.Controls.Add(Me.lblUnitNoValue)
        Me.Controls.Add(Me.lblUnitLabel)
        Me.Controls.Add(Me.lblUnitTitle)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblUnitNo)
        Me.Name = "EditUnitLabelForm"
        Me.Text = "EditUnitLabel"
        Me.GroupPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblUnitNo As FZ_CustomControl.LabelEx
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents GroupPanel1 As FZ_CustomControl.GroupPanel
    Friend WithEvents lstUnitLabel As System.Windows.Forms.ListView
    Friend WithEvents btnDeleteLabel As FZ_CustomControl.ImageButton
    Friend WithEvents lblUnitTitle As FZ_CustomControl.LabelEx
    Friend WithEvents lblUnitLabel As FZ_CustomControl.LabelEx
    Friend WithEvents lblUnitNoValue As FZ_CustomControl.LabelEx
    Friend WithEvents lblUnitTitleValue As FZ_CustomControl.LabelEx
    Friend WithEvents skbUnitLabel As FZ_CustomControl.SoftKeyboard2
End Class
