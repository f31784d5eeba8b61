<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTPForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTPForm))
        Me.lblAddress = New FZ_CustomControl.LabelEx
        Me.lblUserName = New FZ_CustomControl.LabelEx
        Me.lblUserPass = New FZ_CustomControl.LabelEx
        Me.lblFtpPortNo = New FZ_CustomControl.LabelEx
        Me.pnlExp = New FZ_CustomControl.GroupPanel
        Me.numFtpPortNo = New FZ_CustomControl.NumericBox
        Me.skbUserPass = New FZ_CustomControl.SoftKeyboard2
        Me.skbUserName = New FZ_CustomControl.SoftKeyboard2
        Me.numAdd4 = New FZ_CustomControl.NumericBox
        Me.numAdd3 = New FZ_CustomControl.NumericBox
        Me.chkAnonymous = New System.Windows.Forms.CheckBox
        Me.numAdd2 = New FZ_CustomControl.NumericBox
        Me.numAdd1 = New FZ_CustomControl.NumericBox
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.rdoFTPUnused = New System.Windows.Forms.RadioButton
        Me.rdoFTPUse = New System.Windows.Forms.RadioButton
        Me.pnlExp.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblAddress
        '
        Me.lblAddress.DataIdent = ""
        Me.lblAddress.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblAddress.Location = New System.Drawing.Point(14, 22)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.RefreshWindow = Nothing
        Me.lblAddress.Size = New System.Drawing.Size(135, 20)
        Me.lblAddress.StopChangeEvent = True
        Me.lblAddress.TabIndex = 0
        Me.lblAddress.Text = "Address"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAddress.TextIdent = ""
        Me.lblAddress.TransparentBackground = True
        Me.lblAddress.UnitNo = -1
        '
        'lblUserName
        '
        Me.lblUserName.DataIdent = ""
        Me.lblUserName.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblUserName.Location = New System.Drawing.Point(14, 61)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.RefreshWindow = Nothing
        Me.lblUserName.Size = New System.Drawing.Size(135, 20)
        Me.lblUserName.StopChangeEvent = True
        Me.lblUserName.TabIndex = 1
        Me.lblUserName.Text = "UserName"
        Me.lblUserName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUserName.TextIdent = ""
        Me.lblUserName.TransparentBackground = True
        Me.lblUserName.UnitNo = -1
        '
        'lblUserPass
        '
        Me.lblUserPass.DataIdent = ""
        Me.lblUserPass.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblUserPass.Location = New System.Drawing.Point(14, 100)
        Me.lblUserPass.Name = "lblUserPass"
        Me.lblUserPass.RefreshWindow = Nothing
        Me.lblUserPass.Size = New System.Drawing.Size(135, 20)
        Me.lblUserPass.StopChangeEvent = True
        Me.lblUserPass.TabIndex = 2
        Me.lblUserPass.Text = "UserPassword"
        Me.lblUserPass.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUserPass.TextIdent = ""
        Me.lblUserPass.TransparentBackground = True
        Me.lblUserPass.UnitNo = -1
        '
        'lblFtpPortNo
        '
        Me.lblFtpPortNo.DataIdent = ""
        Me.lblFtpPortNo.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblFtpPortNo.Location = New System.Drawing.Point(14, 139)
        Me.lblFtpPortNo.Name = "lblFtpPortNo"
        Me.lblFtpPortNo.RefreshWindow = Nothing
        Me.lblFtpPortNo.Size = New System.Drawing.Size(135, 20)
        Me.lblFtpPortNo.StopChangeEvent = True
        Me.lblFtpPortNo.TabIndex = 3
        Me.lblFtpPortNo.Text = "FtpPortNo"
        Me.lblFtpPortNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblFtpPortNo.TextIdent = ""
        Me.lblFtpPortNo.TransparentBackground = True
        Me.lblFtpPortNo.UnitNo = -1
        '
        'pnlExp
        '
        Me.pnlExp.Controls.Add(Me.numFtpPortNo)
        Me.pnlExp.Controls.Add(Me.lblAddress)
        Me.pnlExp.Controls.Add(Me.skbUserPass)
        Me.pnlExp.Controls.Add(Me.lblUserName)
        Me.pnlExp.Controls.Add(Me.skbUserName)
        Me.pnlExp.Controls.Add(Me.lblUserPass)
        Me.pnlExp.Controls.Add(Me.numAdd4)
        Me.pnlExp.Controls.Add(Me.lblFtpPortNo)
        Me.pnlExp.Controls.Add(Me.numAdd3)
        Me.pnlExp.Controls.Add(Me.chkAnonymous)
        Me.pnlExp.Controls.Add(Me.numAdd2)
        Me.pnlExp.Controls.Add(Me.numAdd1)
        Me.pnlExp.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlExp.FrameWidth = 2
        Me.pnlExp.Location = New System.Drawing.Point(22, 78)
        Me.pnlExp.Name = "pnlExp"
        Me.pnlExp.Size = New System.Drawing.Size(526, 179)
        Me.pnlExp.TextIdent = ""
        Me.pnlExp.TitleColor = System.Drawing.Color.Black
        Me.pnlExp.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlExp.TitleText = ""
        Me.pnlExp.TransparentBackground = False
        '
        'numFtpPortNo
        '
        Me.numFtpPortNo.DataIdent = ""
        Me.numFtpPortNo.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.numFtpPortNo.DecimalDigits = 0
        Me.numFtpPortNo.Location = New System.Drawing.Point(167, 139)
        Me.numFtpPortNo.MaxValue = 65535
        Me.numFtpPortNo.Measurement = 0
        Me.numFtpPortNo.MinValue = 0
        Me.numFtpPortNo.Name = "numFtpPortNo"
        Me.numFtpPortNo.RefreshWindow = Nothing
        Me.numFtpPortNo.Size = New System.Drawing.Size(81, 20)
        Me.numFtpPortNo.StopChangeEvent = True
        Me.numFtpPortNo.TabIndex = 16
        Me.numFtpPortNo.TextIdent = ""
        Me.numFtpPortNo.TransparentBackground = False
        Me.numFtpPortNo.UnitNo = -1
        Me.numFtpPortNo.Value = 0
        '
        'skbUserPass
        '
        Me.skbUserPass.Caption = " "
        Me.skbUserPass.DataIdent = ""
        Me.skbUserPass.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.skbUserPass.Location = New System.Drawing.Point(167, 100)
        Me.skbUserPass.MaxLength = 32
        Me.skbUserPass.MultiLine = False
        Me.skbUserPass.Name = "skbUserPass"
        Me.skbUserPass.RefreshWindow = Nothing
        Me.skbUserPass.Size = New System.Drawing.Size(200, 20)
        Me.skbUserPass.StopChangeEvent = True
        Me.skbUserPass.TabIndex = 15
        Me.skbUserPass.Text = "SoftKeyboard2"
        Me.skbUserPass.TextIdent = ""
        Me.skbUserPass.TextIdentCaption = ""
        Me.skbUserPass.TextString = "1234"
        Me.skbUserPass.TransparentBackground = False
        Me.skbUserPass.UnitNo = -1
        '
        'skbUserName
        '
        Me.skbUserName.Caption = " "
        Me.skbUserName.DataIdent = ""
        Me.skbUserName.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.skbUserName.Location = New System.Drawing.Point(167, 61)
        Me.skbUserName.MaxLength = 32
        Me.skbUserName.MultiLine = False
        Me.skbUserName.Name = "skbUserName"
        Me.skbUserName.RefreshWindow = Nothing
        Me.skbUserName.Size = New System.Drawing.Size(200, 20)
        Me.skbUserName.StopChangeEvent = True
        Me.skbUserName.TabIndex = 14
        Me.skbUserName.Text = "SoftKeyboard1"
        Me.skbUserName.TextIdent = ""
        Me.skbUserName.TextIdentCaption = ""
        Me.skbUserName.TextString = "USER01"
        Me.skbUserName.TransparentBackground = False
        Me.skbUserName.UnitNo = -1
        '
        'numAdd4
        '
        Me.numAdd4.DataIdent = ""
        Me.numAdd4.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.numAdd4.DecimalDigits = 0
        Me.numAdd4.Location = New System.Drawing.Point(434, 22)
        Me.numAdd4.MaxValue = 255
        Me.numAdd4.Measurement = 0
        Me.numAdd4.MinValue = 0
        Me.numAdd4.Name = "numAdd4"
        Me.numAdd4.RefreshWindow = Nothing
        Me.numAdd4.Size = New System.Drawing.Size(81, 20)
        Me.numAdd4.StopChangeEvent = True
        Me.numAdd4.TabIndex = 13
        Me.numAdd4.TextIdent = ""
        Me.numAdd4.TransparentBackground = False
        Me.numAdd4.UnitNo = -1
        Me.numAdd4.Value = 0
        '
        'numAdd3
        '
        Me.numAdd3.DataIdent = ""
        Me.numAdd3.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.numAdd3.DecimalDigits = 0
        Me.numAdd3.Location = New System.Drawing.Point(345, 22)
        Me.numAdd3.MaxValue = 255
        Me.numAdd3.Measurement = 0
        Me.numAdd3.MinValue = 0
        Me.numAdd3.Name = "numAdd3"
        Me.numAdd3.RefreshWindow = Nothing
        Me.numAdd3.Size = New System.Drawing.Size(81, 20)
        Me.numAdd3.StopChangeEvent = True
        Me.numAdd3.TabIndex = 12
        Me.numAdd3.TextIdent = ""
        Me.numAdd3.TransparentBackground = False
        Me.numAdd3.UnitNo = -1
        Me.numAdd3.Value = 0
        '
        'chkAnonymous
        '
        Me.chkAnonymous.Location = New System.Drawing.Point(393, 61)
        Me.chkAnonymous.Name = "chkAnonymous"
        Me.chkAnonymous.Size = New System.Drawing.Size(122, 20)
        Me.chkAnonymous.TabIndex = 6
        Me.chkAnonymous.Text = "anonymous"
        '
        'numAdd2
        '
        Me.numAdd2.DataIdent = ""
        Me.numAdd2.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.numAdd2.DecimalDigits = 0
        Me.numAdd2.Location = New System.Drawing.Point(256, 22)
        Me.numAdd2.MaxValue = 255
        Me.numAdd2.Measurement = 0
        Me.numAdd2.MinValue = 0
        Me.numAdd2.Name = "numAdd2"
        Me.numAdd2.RefreshWindow = Nothing
        Me.numAdd2.Size = New System.Drawing.Size(81, 20)
        Me.numAdd2.StopChangeEvent = True
        Me.numAdd2.TabIndex = 11
        Me.numAdd2.TextIdent = ""
        Me.numAdd2.TransparentBackground = False
        Me.numAdd2.UnitNo = -1
        Me.numAdd2.Value = 0
        '
        'numAdd1
        '
        Me.numAdd1.DataIdent = ""
        Me.numAdd1.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.numAdd1.DecimalDigits = 0
        Me.numAdd1.Location = New System.Drawing.Point(167, 22)
        Me.numAdd1.MaxValue = 223
        Me.numAdd1.Measurement = 0
        Me.numAdd1.MinValue = 1
        Me.numAdd1.Name = "numAdd1"
        Me.numAdd1.RefreshWindow = Nothing
        Me.numAdd1.Size = New System.Drawing.Size(81, 20)
        Me.numAdd1.StopChangeEvent = True
        Me.numAdd1.TabIndex = 10
        Me.numAdd1.TextIdent = ""
        Me.numAdd1.TransparentBackground = False
        Me.numAdd1.UnitNo = -1
        Me.numAdd1.Value = 0
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.SEQIMAGE
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(22, 301)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RefreshWindow = Nothing
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 7
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = ""
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.SEQIMAGE
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(364, 301)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.SEQIMAGE
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(468, 301)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'rdoFTPUnused
        '
        Me.rdoFTPUnused.Location = New System.Drawing.Point(22, 15)
        Me.rdoFTPUnused.Name = "rdoFTPUnused"
        Me.rdoFTPUnused.Size = New System.Drawing.Size(337, 20)
        Me.rdoFTPUnused.TabIndex = 18
        Me.rdoFTPUnused.Text = "FTP Unused"
        '
        'rdoFTPUse
        '
        Me.rdoFTPUse.Location = New System.Drawing.Point(22, 41)
        Me.rdoFTPUse.Name = "rdoFTPUse"
        Me.rdoFTPUse.Size = New System.Drawing.Size(337, 20)
        Me.rdoFTPUse.TabIndex = 19
        Me.rdoFTPUse.Text = "FTP Use"
        '
        'FTPForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(570, 360)
        Me.ControlBox = False
        Me.Controls.Add(Me.rdoFTPUse)
        Me.Controls.Add(Me.rdoFTPUnused)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.pnlExp)
        Me.Name = "FTPForm"
        Me.Text = "FTPForm"
        Me.pnlExp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblAddress As FZ_CustomControl.LabelEx
    Friend WithEvents lblUserName As FZ_CustomControl.LabelEx
    Friend WithEvents lblUserPass As FZ_CustomControl.LabelEx
    Friend WithEvents lblFtpPortNo As FZ_CustomControl.LabelEx
    Friend WithEvents pnlExp As FZ_CustomControl.GroupPanel
    Friend WithEvents chkAnonymous As System.Windows.Forms.CheckBox
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents numAdd1 As FZ_CustomControl.NumericBox
    Friend WithEvents numAdd2 As FZ_CustomControl.NumericBox
    Friend WithEvents numAdd3 As FZ_CustomControl.NumericBox
    Friend WithEvents numAdd4 As FZ_CustomControl.NumericBox
    Friend WithEvents skbUserName As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents skbUserPass As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents numFtpPortNo As FZ_CustomControl.NumericBox
    Friend WithEvents rdoFTPUnused As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFTPUse As System.Windows.Forms.RadioButton
End Class
