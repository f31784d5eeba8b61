<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectImageForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectImageForm))
        Me.rdoFile = New System.Windows.Forms.RadioButton
        Me.rdoLogging = New System.Windows.Forms.RadioButton
        Me.dlgFileDialog = New FZ_CustomControl.FileDialog
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.cmbLoggingNo = New FZ_CustomControl.ComboBoxEx
        Me.SuspendLayout()
        '
        'rdoFile
        '
        Me.rdoFile.Checked = True
        Me.rdoFile.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoFile.Location = New System.Drawing.Point(18, 17)
        Me.rdoFile.Name = "rdoFile"
        Me.rdoFile.Size = New System.Drawing.Size(135, 20)
        Me.rdoFile.TabIndex = 0
        Me.rdoFile.Text = "File"
        '
        'rdoLogging
        '
        Me.rdoLogging.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoLogging.Location = New System.Drawing.Point(18, 52)
        Me.rdoLogging.Name = "rdoLogging"
        Me.rdoLogging.Size = New System.Drawing.Size(138, 20)
        Me.rdoLogging.TabIndex = 1
        Me.rdoLogging.Text = "Logging"
        '
        'dlgFileDialog
        '
        Me.dlgFileDialog.DataIdent = ""
        Me.dlgFileDialog.DataType = FZ_CustomControl.DATATYPE.LONG_TYPE
        Me.dlgFileDialog.ExSupportFolder = New String() {"RAMDisk"}
        Me.dlgFileDialog.FileName = ""
        Me.dlgFileDialog.Filter = "画像ファイル|*.bmp;*.byr|全てのファイル|*.*"
        Me.dlgFileDialog.FilterIndex = 0
        Me.dlgFileDialog.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.dlgFileDialog.IsImage = False
        Me.dlgFileDialog.IsLocalPC = False
        Me.dlgFileDialog.IsMem = False
        Me.dlgFileDialog.IsUSBMemory = True
        Me.dlgFileDialog.Location = New System.Drawing.Point(159, 17)
        Me.dlgFileDialog.ModeOpen = True
        Me.dlgFileDialog.Name = "dlgFileDialog"
        Me.dlgFileDialog.PreviewEnabled = True
        Me.dlgFileDialog.RefreshWindow = Nothing
        Me.dlgFileDialog.RootFolder = "\"
        Me.dlgFileDialog.Size = New System.Drawing.Size(381, 20)
        Me.dlgFileDialog.StopChangeEvent = True
        Me.dlgFileDialog.TabIndex = 2
        Me.dlgFileDialog.TextIdent = ""
        Me.dlgFileDialog.TextIdentFilter = ""
        Me.dlgFileDialog.TransparentBackground = False
        Me.dlgFileDialog.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL_TYPE
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.LONG_TYPE
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(361, 94)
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
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL_TYPE
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.LONG_TYPE
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(460, 94)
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
        'cmbLoggingNo
        '
        Me.cmbLoggingNo.DataIdent = ""
        Me.cmbLoggingNo.DataType = FZ_CustomControl.DATATYPE.LONG_TYPE
        Me.cmbLoggingNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbLoggingNo.Location = New System.Drawing.Point(162, 52)
        Me.cmbLoggingNo.Name = "cmbLoggingNo"
        Me.cmbLoggingNo.RefreshWindow = Nothing
        Me.cmbLoggingNo.Size = New System.Drawing.Size(381, 20)
        Me.cmbLoggingNo.TabIndex = 8
        Me.cmbLoggingNo.UnitNo = -1
        '
        'SelectImageForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(560, 147)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbLoggingNo)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.dlgFileDialog)
        Me.Controls.Add(Me.rdoLogging)
        Me.Controls.Add(Me.rdoFile)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SelectImageForm"
        Me.Text = "SelectImageForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rdoFile As System.Windows.Forms.RadioButton
    Friend WithEvents rdoLogging As System.Windows.Forms.RadioButton
    Friend WithEvents dlgFileDialog As FZ_CustomControl.FileDialog
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents cmbLoggingNo As FZ_CustomControl.ComboBoxEx
End Class
