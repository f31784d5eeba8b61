<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MarcoLoadForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MarcoLoadForm))
        Me.dlgLoadSettingFile = New FZ_CustomControl.FileDialog
        Me.lblLoadFileName = New FZ_CustomControl.LabelEx
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.SuspendLayout()
        '
        'dlgLoadSettingFile
        '
        Me.dlgLoadSettingFile.DataIdent = ""
        Me.dlgLoadSettingFile.DataType = FZ_CustomControl.DATATYPE.Normal
        Me.dlgLoadSettingFile.ExSupportFolder = New String() {"RAMDisk"}
        Me.dlgLoadSettingFile.FileName = ""
        Me.dlgLoadSettingFile.Filter = "Mcrファイル|*.mcr|全てのファイル|*.*"
        Me.dlgLoadSettingFile.FilterIndex = 0
        Me.dlgLoadSettingFile.IsImage = False
        Me.dlgLoadSettingFile.IsLocalPC = False
        Me.dlgLoadSettingFile.IsMem = False
        Me.dlgLoadSettingFile.IsUSBMemory = True
        Me.dlgLoadSettingFile.Location = New System.Drawing.Point(139, 34)
        Me.dlgLoadSettingFile.ModeOpen = False
        Me.dlgLoadSettingFile.Name = "dlgLoadSettingFile"
        Me.dlgLoadSettingFile.PreviewEnabled = False
        Me.dlgLoadSettingFile.RefreshWindow = Nothing
        Me.dlgLoadSettingFile.RootFolder = "\"
        Me.dlgLoadSettingFile.Size = New System.Drawing.Size(300, 20)
        Me.dlgLoadSettingFile.StopChangeEvent = True
        Me.dlgLoadSettingFile.TabIndex = 10
        Me.dlgLoadSettingFile.TextIdent = ""
        Me.dlgLoadSettingFile.TextIdentFilter = ""
        Me.dlgLoadSettingFile.TransparentBackground = False
        Me.dlgLoadSettingFile.UnitNo = -1
        '
        'lblLoadFileName
        '
        Me.lblLoadFileName.DataIdent = ""
        Me.lblLoadFileName.DataType = FZ_CustomControl.DATATYPE.Normal
        Me.lblLoadFileName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblLoadFileName.Location = New System.Drawing.Point(23, 34)
        Me.lblLoadFileName.Name = "lblLoadFileName"
        Me.lblLoadFileName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblLoadFileName.RefreshWindow = Nothing
        Me.lblLoadFileName.Size = New System.Drawing.Size(110, 20)
        Me.lblLoadFileName.StopChangeEvent = True
        Me.lblLoadFileName.TabIndex = 9
        Me.lblLoadFileName.Text = "ファイル名："
        Me.lblLoadFileName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLoadFileName.TextIdent = ""
        Me.lblLoadFileName.TransparentBackground = True
        Me.lblLoadFileName.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.Normal
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(357, 76)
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
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.Normal
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(263, 76)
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
        'MarcoLoadForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(481, 146)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.dlgLoadSettingFile)
        Me.Controls.Add(Me.lblLoadFileName)
        Me.Name = "MarcoLoadForm"
        Me.Text = "MarcoLoadForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dlgLoadSettingFile As FZ_CustomControl.FileDialog
    Friend WithEvents lblLoadFileName As FZ_CustomControl.LabelEx
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
End Class
