<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScgDataSave
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'フォーム は dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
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
        Me.grpStorageLocation = New FZ_CustomControl.GroupPanel()
        Me.lblSceneGroupNo = New FZ_CustomControl.LabelEx()
        Me.vscSceneGroupNo = New FZ_CustomControl.ValueSetControl()
        Me.rdoSeparate = New FZ_CustomControl.RadioButtonEx()
        Me.rdoUseStorage = New FZ_CustomControl.RadioButtonEx()
        Me.rdoUseMainMemory = New FZ_CustomControl.RadioButtonEx()
        Me.fldStorageLocation = New FZ_CustomControl.FolderBrowser()
        Me.lblStorageLocation = New FZ_CustomControl.LabelEx()
        Me.btnOK = New FZ_CustomControl.ImageButton()
        Me.btnCancel = New FZ_CustomControl.ImageButton()
        Me.grpExternalStorage = New FZ_CustomControl.GroupPanel()
        Me.grpStorageLocation.SuspendLayout()
        Me.grpExternalStorage.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpStorageLocation
        '
        Me.grpStorageLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpStorageLocation.Controls.Add(Me.lblSceneGroupNo)
        Me.grpStorageLocation.Controls.Add(Me.vscSceneGroupNo)
        Me.grpStorageLocation.Controls.Add(Me.rdoSeparate)
        Me.grpStorageLocation.Controls.Add(Me.rdoUseStorage)
        Me.grpStorageLocation.Controls.Add(Me.rdoUseMainMemory)
        Me.grpStorageLocation.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpStorageLocation.FrameWidth = 2
        Me.grpStorageLocation.Location = New System.Drawing.Point(12, 8)
        Me.grpStorageLocation.Name = "grpStorageLocation"
        Me.grpStorageLocation.Size = New System.Drawing.Size(427, 158)
        Me.grpStorageLocation.TextIdent = ""
        Me.grpStorageLocation.TitleColor = System.Drawing.Color.Black
        Me.grpStorageLocation.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpStorageLocation.TitleText = "シーングループ保存先設定"
        Me.grpStorageLocation.TransparentBackground = False
        '
        'lblSceneGroupNo
        '
        Me.lblSceneGroupNo.DataIdent = ""
        Me.lblSceneGroupNo.DataType = FZ_CustomControl.DATATYPE.NON
        Me.lblSceneGroupNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSceneGroupNo.Location = New System.Drawing.Point(149, 122)
        Me.lblSceneGroupNo.Name = "lblSceneGroupNo"
        Me.lblSceneGroupNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSceneGroupNo.RefreshWindow = Nothing
        Me.lblSceneGroupNo.Size = New System.Drawing.Size(145, 18)
        Me.lblSceneGroupNo.StopChangeEvent = True
        Me.lblSceneGroupNo.TabIndex = 16
        Me.lblSceneGroupNo.Text = "シーングループ番号 :"
        Me.lblSceneGroupNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSceneGroupNo.TextIdent = ""
        Me.lblSceneGroupNo.TransparentBackground = True
        Me.lblSceneGroupNo.UnitNo = -1
        '
        'vscSceneGroupNo
        '
        Me.vscSceneGroupNo.AdjustMode = FZ_CustomControl.ARRAYSTYLE.FREE
        Me.vscSceneGroupNo.DataIdent = ""
        Me.vscSceneGroupNo.DataType = FZ_CustomControl.DATATYPE.NON
        Me.vscSceneGroupNo.DecimalDigits = 0
        Me.vscSceneGroupNo.Interval = 100
        Me.vscSceneGroupNo.Location = New System.Drawing.Point(300, 117)
        Me.vscSceneGroupNo.MaxValue = 9999.0R
        Me.vscSceneGroupNo.MinValue = 0.0R
        Me.vscSceneGroupNo.Name = "vscSceneGroupNo"
        Me.vscSceneGroupNo.PushChange = 1.0R
        Me.vscSceneGroupNo.PushMargin = 500
        Me.vscSceneGroupNo.RefreshWindow = Nothing
        Me.vscSceneGroupNo.Size = New System.Drawing.Size(112, 25)
        Me.vscSceneGroupNo.StopChangeEvent = True
        Me.vscSceneGroupNo.TabIndex = 15
        Me.vscSceneGroupNo.TextIdent = ""
        Me.vscSceneGroupNo.TransparentBackground = True
        Me.vscSceneGroupNo.UnitNo = -1
        Me.vscSceneGroupNo.Value = 1.0R
        '
        'rdoSeparate
        '
        Me.rdoSeparate.DataIdent = ""
        Me.rdoSeparate.DataType = FZ_CustomControl.DATATYPE.NON
        Me.rdoSeparate.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoSeparate.Location = New System.Drawing.Point(10, 86)
        Me.rdoSeparate.Name = "rdoSeparate"
        Me.rdoSeparate.RefreshWindow = Nothing
        Me.rdoSeparate.Size = New System.Drawing.Size(406, 22)
        Me.rdoSeparate.TabIndex = 14
        Me.rdoSeparate.TabStop = False
        Me.rdoSeparate.Text = "次のシーングループ以降を外部ストレージに保存する"
        Me.rdoSeparate.TextIdent = ""
        Me.rdoSeparate.TransparentBackground = True
        Me.rdoSeparate.UnitNo = -1
        Me.rdoSeparate.Value = CType(2, Short)
        '
        'rdoUseStorage
        '
        Me.rdoUseStorage.DataIdent = ""
        Me.rdoUseStorage.DataType = FZ_CustomControl.DATATYPE.NON
        Me.rdoUseStorage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoUseStorage.Location = New System.Drawing.Point(10, 58)
        Me.rdoUseStorage.Name = "rdoUseStorage"
        Me.rdoUseStorage.RefreshWindow = Nothing
        Me.rdoUseStorage.Size = New System.Drawing.Size(406, 22)
        Me.rdoUseStorage.TabIndex = 1
        Me.rdoUseStorage.TabStop = False
        Me.rdoUseStorage.Text = "すべて外部ストレージに保存する"
        Me.rdoUseStorage.TextIdent = ""
        Me.rdoUseStorage.TransparentBackground = True
        Me.rdoUseStorage.UnitNo = -1
        Me.rdoUseStorage.Value = CType(1, Short)
        '
        'rdoUseMainMemory
        '
        Me.rdoUseMainMemory.DataIdent = ""
        Me.rdoUseMainMemory.DataType = FZ_CustomControl.DATATYPE.NON
        Me.rdoUseMainMemory.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoUseMainMemory.Location = New System.Drawing.Point(10, 30)
        Me.rdoUseMainMemory.Name = "rdoUseMainMemory"
        Me.rdoUseMainMemory.RefreshWindow = Nothing
        Me.rdoUseMainMemory.Size = New System.Drawing.Size(406, 22)
        Me.rdoUseMainMemory.TabIndex = 0
        Me.rdoUseMainMemory.TabStop = False
        Me.rdoUseMainMemory.Text = "すべて本体メモリに保存する"
        Me.rdoUseMainMemory.TextIdent = ""
        Me.rdoUseMainMemory.TransparentBackground = True
        Me.rdoUseMainMemory.UnitNo = -1
        Me.rdoUseMainMemory.Value = CType(0, Short)
        '
        'fldStorageLocation
        '
        Me.fldStorageLocation.ConnectionSelectEnable = False
        Me.fldStorageLocation.DataIdent = ""
        Me.fldStorageLocation.DataType = FZ_CustomControl.DATATYPE.NON
        Me.fldStorageLocation.ExSupportFolder = Nothing
        Me.fldStorageLocation.FolderName = "?"
        Me.fldStorageLocation.IsImageFolder = True
        Me.fldStorageLocation.IsLocalPC = True
        Me.fldStorageLocation.IsMemFolder = True
        Me.fldStorageLocation.IsUSBMemory = True
        Me.fldStorageLocation.Location = New System.Drawing.Point(25, 47)
        Me.fldStorageLocation.Name = "fldStorageLocation"
        Me.fldStorageLocation.RefreshWindow = Nothing
        Me.fldStorageLocation.RootFolder = "\"
        Me.fldStorageLocation.Size = New System.Drawing.Size(387, 20)
        Me.fldStorageLocation.StopChangeEvent = True
        Me.fldStorageLocation.TabIndex = 3
        Me.fldStorageLocation.TextIdent = ""
        Me.fldStorageLocation.TransparentBackground = True
        Me.fldStorageLocation.UnitNo = -1
        Me.fldStorageLocation.VisibleNewFolder = True
        '
        'lblStorageLocation
        '
        Me.lblStorageLocation.DataIdent = ""
        Me.lblStorageLocation.DataType = FZ_CustomControl.DATATYPE.NON
        Me.lblStorageLocation.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblStorageLocation.Location = New System.Drawing.Point(12, 27)
        Me.lblStorageLocation.Name = "lblStorageLocation"
        Me.lblStorageLocation.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblStorageLocation.RefreshWindow = Nothing
        Me.lblStorageLocation.Size = New System.Drawing.Size(361, 14)
        Me.lblStorageLocation.StopChangeEvent = True
        Me.lblStorageLocation.TabIndex = 2
        Me.lblStorageLocation.Text = "外部ストレージ :"
        Me.lblStorageLocation.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblStorageLocation.TextIdent = ""
        Me.lblStorageLocation.TransparentBackground = True
        Me.lblStorageLocation.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.M_CLASSIC
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.NON
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = Nothing
        Me.btnOK.ImageEnabledOFF = Nothing
        Me.btnOK.ImageEnabledON = Nothing
        Me.btnOK.Location = New System.Drawing.Point(272, 317)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = True
        Me.btnOK.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.M_CLASSIC
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.NON
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(358, 317)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = True
        Me.btnCancel.UnitNo = -1
        '
        'grpExternalStorage
        '
        Me.grpExternalStorage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpExternalStorage.Controls.Add(Me.lblStorageLocation)
        Me.grpExternalStorage.Controls.Add(Me.fldStorageLocation)
        Me.grpExternalStorage.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpExternalStorage.FrameWidth = 2
        Me.grpExternalStorage.Location = New System.Drawing.Point(12, 177)
        Me.grpExternalStorage.Name = "grpExternalStorage"
        Me.grpExternalStorage.Size = New System.Drawing.Size(427, 109)
        Me.grpExternalStorage.TextIdent = ""
        Me.grpExternalStorage.TitleColor = System.Drawing.Color.Black
        Me.grpExternalStorage.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpExternalStorage.TitleText = "外部ストレージ設定"
        Me.grpExternalStorage.TransparentBackground = False
        '
        'ScgDataSave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(453, 366)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpExternalStorage)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpStorageLocation)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ScgDataSave"
        Me.Text = "シーングループ保存先設定"
        Me.grpStorageLocation.ResumeLayout(False)
        Me.grpExternalStorage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpStorageLocation As FZ_CustomControl.GroupPanel
    Friend WithEvents fldStorageLocation As FZ_CustomControl.FolderBrowser
    Friend WithEvents lblStorageLocation As FZ_CustomControl.LabelEx
    Friend WithEvents rdoUseStorage As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoUseMainMemory As FZ_CustomControl.RadioButtonEx
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents rdoSeparate As FZ_CustomControl.RadioButtonEx
    Friend WithEvents grpExternalStorage As FZ_CustomControl.GroupPanel
    Friend WithEvents lblSceneGroupNo As FZ_CustomControl.LabelEx
    Friend WithEvents vscSceneGroupNo As FZ_CustomControl.ValueSetControl

End Class
