<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CaptureSettingForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CaptureSettingForm))
        Me.lblSaveFolder = New FZ_CustomControl.LabelEx
        Me.fldCapturePath = New FZ_CustomControl.FolderBrowser
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.SuspendLayout()
        '
        'lblSaveFolder
        '
        Me.lblSaveFolder.DataIdent = ""
        Me.lblSaveFolder.DataType = FZ_CustomControl.DATATYPE.NULL
        Me.lblSaveFolder.Location = New System.Drawing.Point(12, 13)
        Me.lblSaveFolder.Name = "lblSaveFolder"
        Me.lblSaveFolder.RefreshWindow = Nothing
        Me.lblSaveFolder.Size = New System.Drawing.Size(200, 20)
        Me.lblSaveFolder.StopChangeEvent = True
        Me.lblSaveFolder.TabIndex = 1
        Me.lblSaveFolder.Text = "SaveFolder"
        Me.lblSaveFolder.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSaveFolder.TextIdent = ""
        Me.lblSaveFolder.TransparentBackground = True
        Me.lblSaveFolder.UnitNo = -1
        '
        'fldCapturePath
        '
        Me.fldCapturePath.ConnectionSelectEnable = False
        Me.fldCapturePath.DataIdent = ""
        Me.fldCapturePath.DataType = FZ_CustomControl.DATATYPE.NULL
        Me.fldCapturePath.ExSupportFolder = New String() {"RAMDisk"}
        Me.fldCapturePath.FolderName = "\RAMDisk"
        Me.fldCapturePath.IsImageFolder = False
        Me.fldCapturePath.IsLocalPC = False
        Me.fldCapturePath.IsMemFolder = False
        Me.fldCapturePath.IsUSBMemory = True
        Me.fldCapturePath.Location = New System.Drawing.Point(22, 39)
        Me.fldCapturePath.Name = "fldCapturePath"
        Me.fldCapturePath.RefreshWindow = Nothing
        Me.fldCapturePath.RootFolder = "\"
        Me.fldCapturePath.Size = New System.Drawing.Size(348, 20)
        Me.fldCapturePath.StopChangeEvent = True
        Me.fldCapturePath.TabIndex = 5
        Me.fldCapturePath.TextIdent = ""
        Me.fldCapturePath.TransparentBackground = False
        Me.fldCapturePath.UnitNo = -1
        Me.fldCapturePath.VisibleNewFolder = True
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Gloss
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.NULL
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(196, 84)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Gloss
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.NULL
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(302, 84)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'CaptureSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(399, 142)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.fldCapturePath)
        Me.Controls.Add(Me.lblSaveFolder)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CaptureSettingForm"
        Me.Text = "CaptureSettingForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblSaveFolder As FZ_CustomControl.LabelEx
    Friend WithEvents fldCapturePath As FZ_CustomControl.FolderBrowser
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
End Class
