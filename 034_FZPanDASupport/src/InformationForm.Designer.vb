<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InformationForm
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
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InformationForm))
        Me.lblTypeText = New FZ_CustomControl.LabelEx()
        Me.lblVersionText = New FZ_CustomControl.LabelEx()
        Me.btnClose = New FZ_CustomControl.ImageButton()
        Me.lblType = New FZ_CustomControl.LabelEx()
        Me.lblVersion = New FZ_CustomControl.LabelEx()
        Me.btnCheckMem = New FZ_CustomControl.ImageButton()
        Me.lblOSVersionTitle = New FZ_CustomControl.LabelEx()
        Me.lblOSVersion = New FZ_CustomControl.LabelEx()
        Me.SuspendLayout()
        '
        'lblTypeText
        '
        Me.lblTypeText.DataIdent = ""
        Me.lblTypeText.DataType = FZ_CustomControl.DATATYPE.String
        Me.lblTypeText.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTypeText.Location = New System.Drawing.Point(15, 21)
        Me.lblTypeText.Name = "lblTypeText"
        Me.lblTypeText.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTypeText.RefreshWindow = Nothing
        Me.lblTypeText.Size = New System.Drawing.Size(169, 20)
        Me.lblTypeText.StopChangeEvent = True
        Me.lblTypeText.TabIndex = 0
        Me.lblTypeText.Text = "TypeText"
        Me.lblTypeText.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTypeText.TextIdent = ""
        Me.lblTypeText.TransparentBackground = True
        Me.lblTypeText.UnitNo = -1
        '
        'lblVersionText
        '
        Me.lblVersionText.DataIdent = ""
        Me.lblVersionText.DataType = FZ_CustomControl.DATATYPE.String
        Me.lblVersionText.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblVersionText.Location = New System.Drawing.Point(15, 57)
        Me.lblVersionText.Name = "lblVersionText"
        Me.lblVersionText.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblVersionText.RefreshWindow = Nothing
        Me.lblVersionText.Size = New System.Drawing.Size(169, 20)
        Me.lblVersionText.StopChangeEvent = True
        Me.lblVersionText.TabIndex = 1
        Me.lblVersionText.Text = "App Version"
        Me.lblVersionText.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblVersionText.TextIdent = ""
        Me.lblVersionText.TransparentBackground = True
        Me.lblVersionText.UnitNo = -1
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BorderColor = System.Drawing.Color.Empty
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.Button
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = FZ_CustomControl.DATATYPE.String
        Me.btnClose.DropDownMenu = Nothing
        Me.btnClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnClose.Icon = Nothing
        Me.btnClose.IconDisabled = Nothing
        Me.btnClose.ImageDisabled = CType(resources.GetObject("btnClose.ImageDisabled"), System.Drawing.Image)
        Me.btnClose.ImageEnabledOFF = CType(resources.GetObject("btnClose.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnClose.ImageEnabledON = CType(resources.GetObject("btnClose.ImageEnabledON"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(402, 129)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RefreshWindow = Nothing
        Me.btnClose.Size = New System.Drawing.Size(80, 40)
        Me.btnClose.StopChangeEvent = True
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextIdent = ""
        Me.btnClose.TransparentBackground = False
        Me.btnClose.UnitNo = -1
        '
        'lblType
        '
        Me.lblType.DataIdent = ""
        Me.lblType.DataType = FZ_CustomControl.DATATYPE.String
        Me.lblType.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblType.Location = New System.Drawing.Point(190, 21)
        Me.lblType.Name = "lblType"
        Me.lblType.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblType.RefreshWindow = Nothing
        Me.lblType.Size = New System.Drawing.Size(292, 20)
        Me.lblType.StopChangeEvent = True
        Me.lblType.TabIndex = 3
        Me.lblType.Text = "Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblType.TextIdent = ""
        Me.lblType.TransparentBackground = True
        Me.lblType.UnitNo = -1
        '
        'lblVersion
        '
        Me.lblVersion.DataIdent = ""
        Me.lblVersion.DataType = FZ_CustomControl.DATATYPE.String
        Me.lblVersion.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblVersion.Location = New System.Drawing.Point(190, 57)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblVersion.RefreshWindow = Nothing
        Me.lblVersion.Size = New System.Drawing.Size(292, 20)
        Me.lblVersion.StopChangeEvent = True
        Me.lblVersion.TabIndex = 4
        Me.lblVersion.Text = "App Version"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblVersion.TextIdent = ""
        Me.lblVersion.TransparentBackground = True
        Me.lblVersion.UnitNo = -1
        '
        'btnCheckMem
        '
        Me.btnCheckMem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCheckMem.BorderColor = System.Drawing.Color.Empty
        Me.btnCheckMem.ButtonStyle = FZ_CustomControl.ButtonStyle.Button
        Me.btnCheckMem.DataIdent = ""
        Me.btnCheckMem.DataType = FZ_CustomControl.DATATYPE.String
        Me.btnCheckMem.DropDownMenu = Nothing
        Me.btnCheckMem.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCheckMem.Icon = Nothing
        Me.btnCheckMem.IconDisabled = Nothing
        Me.btnCheckMem.ImageDisabled = CType(resources.GetObject("btnCheckMem.ImageDisabled"), System.Drawing.Image)
        Me.btnCheckMem.ImageEnabledOFF = CType(resources.GetObject("btnCheckMem.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCheckMem.ImageEnabledON = CType(resources.GetObject("btnCheckMem.ImageEnabledON"), System.Drawing.Image)
        Me.btnCheckMem.Location = New System.Drawing.Point(15, 129)
        Me.btnCheckMem.Name = "btnCheckMem"
        Me.btnCheckMem.RefreshWindow = Nothing
        Me.btnCheckMem.Size = New System.Drawing.Size(107, 40)
        Me.btnCheckMem.StopChangeEvent = True
        Me.btnCheckMem.TabIndex = 5
        Me.btnCheckMem.Text = "Check memory"
        Me.btnCheckMem.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCheckMem.TextIdent = ""
        Me.btnCheckMem.TransparentBackground = False
        Me.btnCheckMem.UnitNo = -1
        '
        'lblOSVersionTitle
        '
        Me.lblOSVersionTitle.DataIdent = ""
        Me.lblOSVersionTitle.DataType = FZ_CustomControl.DATATYPE.String
        Me.lblOSVersionTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblOSVersionTitle.Location = New System.Drawing.Point(15, 93)
        Me.lblOSVersionTitle.Name = "lblOSVersionTitle"
        Me.lblOSVersionTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblOSVersionTitle.RefreshWindow = Nothing
        Me.lblOSVersionTitle.Size = New System.Drawing.Size(169, 20)
        Me.lblOSVersionTitle.StopChangeEvent = True
        Me.lblOSVersionTitle.TabIndex = 6
        Me.lblOSVersionTitle.Text = "OS Version"
        Me.lblOSVersionTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOSVersionTitle.TextIdent = ""
        Me.lblOSVersionTitle.TransparentBackground = True
        Me.lblOSVersionTitle.UnitNo = -1
        '
        'lblOSVersion
        '
        Me.lblOSVersion.DataIdent = ""
        Me.lblOSVersion.DataType = FZ_CustomControl.DATATYPE.String
        Me.lblOSVersion.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblOSVersion.Location = New System.Drawing.Point(190, 93)
        Me.lblOSVersion.Name = "lblOSVersion"
        Me.lblOSVersion.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblOSVersion.RefreshWindow = Nothing
        Me.lblOSVersion.Size = New System.Drawing.Size(292, 20)
        Me.lblOSVersion.StopChangeEvent = True
        Me.lblOSVersion.TabIndex = 7
        Me.lblOSVersion.Text = "OS Version"
        Me.lblOSVersion.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOSVersion.TextIdent = ""
        Me.lblOSVersion.TransparentBackground = True
        Me.lblOSVersion.UnitNo = -1
        '
        'InformationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(497, 185)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblOSVersion)
        Me.Controls.Add(Me.lblOSVersionTitle)
        Me.Controls.Add(Me.btnCheckMem)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblVersionText)
        Me.Controls.Add(Me.lblTypeText)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InformationForm"
        Me.Text = "InformationForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTypeText As FZ_CustomControl.LabelEx
    Friend WithEvents lblVersionText As FZ_CustomControl.LabelEx
    Friend WithEvents btnClose As FZ_CustomControl.ImageButton
    Friend WithEvents lblType As FZ_CustomControl.LabelEx
    Friend WithEvents lblVersion As FZ_CustomControl.LabelEx
    Friend WithEvents btnCheckMem As FZ_CustomControl.ImageButton
    Friend WithEvents lblOSVersionTitle As FZ_CustomControl.LabelEx
    Friend WithEvents lblOSVersion As FZ_CustomControl.LabelEx
End Class
