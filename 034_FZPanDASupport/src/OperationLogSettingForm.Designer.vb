<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OperationLogSettingForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OperationLogSettingForm))
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.pnlOperationLogging = New FZ_CustomControl.GroupPanel
        Me.pnlOperationSaveIn = New FZ_CustomControl.GroupPanel
        Me.flbFolderName = New FZ_CustomControl.FolderBrowser
        Me.lblFolderName = New FZ_CustomControl.LabelEx
        Me.chkStartedBoot = New FZ_CustomControl.CheckBoxEx
        Me.pnlOperationLogging.SuspendLayout()
        Me.pnlOperationSaveIn.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.first
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(420, 181)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.first
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(322, 181)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'pnlOperationLogging
        '
        Me.pnlOperationLogging.Controls.Add(Me.pnlOperationSaveIn)
        Me.pnlOperationLogging.Controls.Add(Me.chkStartedBoot)
        Me.pnlOperationLogging.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlOperationLogging.FrameWidth = 2
        Me.pnlOperationLogging.Location = New System.Drawing.Point(20, 14)
        Me.pnlOperationLogging.Name = "pnlOperationLogging"
        Me.pnlOperationLogging.Size = New System.Drawing.Size(480, 150)
        Me.pnlOperationLogging.TextIdent = ""
        Me.pnlOperationLogging.TitleColor = System.Drawing.Color.Black
        Me.pnlOperationLogging.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlOperationLogging.TitleText = "OperationLogging"
        Me.pnlOperationLogging.TransparentBackground = False
        '
        'pnlOperationSaveIn
        '
        Me.pnlOperationSaveIn.Controls.Add(Me.flbFolderName)
        Me.pnlOperationSaveIn.Controls.Add(Me.lblFolderName)
        Me.pnlOperationSaveIn.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlOperationSaveIn.FrameWidth = 2
        Me.pnlOperationSaveIn.Location = New System.Drawing.Point(6, 70)
        Me.pnlOperationSaveIn.Name = "pnlOperationSaveIn"
        Me.pnlOperationSaveIn.Size = New System.Drawing.Size(468, 67)
        Me.pnlOperationSaveIn.TextIdent = ""
        Me.pnlOperationSaveIn.TitleColor = System.Drawing.Color.Black
        Me.pnlOperationSaveIn.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlOperationSaveIn.TitleText = "Save in"
        Me.pnlOperationSaveIn.TransparentBackground = False
        '
        'flbFolderName
        '
        Me.flbFolderName.ConnectionSelectEnable = False
        Me.flbFolderName.DataIdent = ""
        Me.flbFolderName.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.flbFolderName.ExSupportFolder = New String() {"RAMDisk"}
        Me.flbFolderName.FolderName = ""
        Me.flbFolderName.IsImageFolder = True
        Me.flbFolderName.IsLocalPC = True
        Me.flbFolderName.IsMemFolder = True
        Me.flbFolderName.IsUSBMemory = True
        Me.flbFolderName.Location = New System.Drawing.Point(118, 27)
        Me.flbFolderName.Name = "flbFolderName"
        Me.flbFolderName.RefreshWindow = Nothing
        Me.flbFolderName.RootFolder = ".\"
        Me.flbFolderName.Size = New System.Drawing.Size(340, 20)
        Me.flbFolderName.StopChangeEvent = True
        Me.flbFolderName.TabIndex = 14
        Me.flbFolderName.TextIdent = ""
        Me.flbFolderName.TransparentBackground = True
        Me.flbFolderName.UnitNo = -1
        Me.flbFolderName.VisibleNewFolder = True
        '
        'lblFolderName
        '
        Me.lblFolderName.DataIdent = ""
        Me.lblFolderName.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblFolderName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblFolderName.Location = New System.Drawing.Point(8, 29)
        Me.lblFolderName.Name = "lblFolderName"
        Me.lblFolderName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblFolderName.RefreshWindow = Nothing
        Me.lblFolderName.Size = New System.Drawing.Size(103, 20)
        Me.lblFolderName.StopChangeEvent = True
        Me.lblFolderName.TabIndex = 8
        Me.lblFolderName.Text = "File name"
        Me.lblFolderName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblFolderName.TextIdent = ""
        Me.lblFolderName.TransparentBackground = True
        Me.lblFolderName.UnitNo = -1
        '
        'chkStartedBoot
        '
        Me.chkStartedBoot.DataIdent = ""
        Me.chkStartedBoot.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.chkStartedBoot.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkStartedBoot.Location = New System.Drawing.Point(14, 33)
        Me.chkStartedBoot.Name = "chkStartedBoot"
        Me.chkStartedBoot.RefreshWindow = Nothing
        Me.chkStartedBoot.Size = New System.Drawing.Size(166, 18)
        Me.chkStartedBoot.TabIndex = 5
        Me.chkStartedBoot.Text = "Started at boot time"
        Me.chkStartedBoot.TextIdent = ""
        Me.chkStartedBoot.UnitNo = -1
        Me.chkStartedBoot.ValueOff = 0
        Me.chkStartedBoot.ValueOn = 1
        '
        'OperationLogSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(518, 237)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlOperationLogging)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Name = "OperationLogForm"
        Me.Text = "OperationLogForm"
        Me.pnlOperationLogging.ResumeLayout(False)
        Me.pnlOperationSaveIn.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents pnlOperationLogging As FZ_CustomControl.GroupPanel
    Friend WithEvents pnlOperationSaveIn As FZ_CustomControl.GroupPanel
    Friend WithEvents flbFolderName As FZ_CustomControl.FolderBrowser
    Friend WithEvents lblFolderName As FZ_CustomControl.LabelEx
    Friend WithEvents chkStartedBoot As FZ_CustomControl.CheckBoxEx
End Class
