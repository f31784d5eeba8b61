<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CommunicationLog
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlLogRecording = New FZ_CustomControl.GroupPanel
        Me.btnRecording = New FZ_CustomControl.ImageButton
        Me.lblCurrentState = New FZ_CustomControl.LabelEx
        Me.pnlCommunicationLog = New FZ_CustomControl.GroupPanel
        Me.pnlOperationSaveIn = New FZ_CustomControl.GroupPanel
        Me.flbFolderName = New FZ_CustomControl.FolderBrowser
        Me.lblFolderName = New FZ_CustomControl.LabelEx
        Me.chkStartedBoot = New FZ_CustomControl.CheckBoxEx
        Me.pnlLogRecording.SuspendLayout()
        Me.pnlCommunicationLog.SuspendLayout()
        Me.pnlOperationSaveIn.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlLogRecording
        '
        Me.pnlLogRecording.BackColor = System.Drawing.SystemColors.Control
        Me.pnlLogRecording.Controls.Add(Me.btnRecording)
        Me.pnlLogRecording.Controls.Add(Me.lblCurrentState)
        Me.pnlLogRecording.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlLogRecording.FrameWidth = 2
        Me.pnlLogRecording.Location = New System.Drawing.Point(0, 156)
        Me.pnlLogRecording.Name = "pnlLogRecording"
        Me.pnlLogRecording.Size = New System.Drawing.Size(333, 79)
        Me.pnlLogRecording.TabIndex = 13
        Me.pnlLogRecording.TextIdent = "CommunicationLogRecording"
        Me.pnlLogRecording.TitleColor = System.Drawing.Color.Black
        Me.pnlLogRecording.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.pnlLogRecording.TitleText = "CommunicationLogRecording"
        Me.pnlLogRecording.TransparentBackground = False
        '
        'btnRecording
        '
        Me.btnRecording.BorderColor = System.Drawing.Color.Empty
        Me.btnRecording.ButtonStyle = CType(0, FZ_CustomControl.ButtonStyle)
        Me.btnRecording.DataIdent = ""
        Me.btnRecording.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnRecording.DropDownMenu = Nothing
        Me.btnRecording.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnRecording.Icon = Nothing
        Me.btnRecording.IconDisabled = Nothing
        Me.btnRecording.ImageDisabled = Nothing
        Me.btnRecording.ImageEnabledOFF = Nothing
        Me.btnRecording.ImageEnabledON = Nothing
        Me.btnRecording.Location = New System.Drawing.Point(236, 22)
        Me.btnRecording.Name = "btnRecording"
        Me.btnRecording.RefreshWindow = Nothing
        Me.btnRecording.Size = New System.Drawing.Size(80, 40)
        Me.btnRecording.StopChangeEvent = True
        Me.btnRecording.TabIndex = 1
        Me.btnRecording.Text = "XXXX"
        Me.btnRecording.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRecording.TextIdent = ""
        Me.btnRecording.TransparentBackground = True
        Me.btnRecording.UnitNo = -1
        '
        'lblCurrentState
        '
        Me.lblCurrentState.BackColor = System.Drawing.SystemColors.Control
        Me.lblCurrentState.DataIdent = ""
        Me.lblCurrentState.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblCurrentState.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCurrentState.Location = New System.Drawing.Point(14, 35)
        Me.lblCurrentState.Name = "lblCurrentState"
        Me.lblCurrentState.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCurrentState.RefreshWindow = Nothing
        Me.lblCurrentState.Size = New System.Drawing.Size(206, 20)
        Me.lblCurrentState.StopChangeEvent = True
        Me.lblCurrentState.TabIndex = 0
        Me.lblCurrentState.Text = "XXXX"
        Me.lblCurrentState.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCurrentState.TextIdent = ""
        Me.lblCurrentState.TransparentBackground = True
        Me.lblCurrentState.UnitNo = -1
        '
        'pnlCommunicationLog
        '
        Me.pnlCommunicationLog.BackColor = System.Drawing.SystemColors.Control
        Me.pnlCommunicationLog.Controls.Add(Me.pnlOperationSaveIn)
        Me.pnlCommunicationLog.Controls.Add(Me.chkStartedBoot)
        Me.pnlCommunicationLog.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlCommunicationLog.FrameWidth = 2
        Me.pnlCommunicationLog.Location = New System.Drawing.Point(0, 0)
        Me.pnlCommunicationLog.Name = "pnlCommunicationLog"
        Me.pnlCommunicationLog.Size = New System.Drawing.Size(480, 150)
        Me.pnlCommunicationLog.TabIndex = 12
        Me.pnlCommunicationLog.TextIdent = "CommunicationLogSetting"
        Me.pnlCommunicationLog.TitleColor = System.Drawing.Color.Black
        Me.pnlCommunicationLog.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.pnlCommunicationLog.TitleText = "CommunicationLog"
        Me.pnlCommunicationLog.TransparentBackground = False
        '
        'pnlOperationSaveIn
        '
        Me.pnlOperationSaveIn.BackColor = System.Drawing.SystemColors.Control
        Me.pnlOperationSaveIn.Controls.Add(Me.flbFolderName)
        Me.pnlOperationSaveIn.Controls.Add(Me.lblFolderName)
        Me.pnlOperationSaveIn.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlOperationSaveIn.FrameWidth = 2
        Me.pnlOperationSaveIn.Location = New System.Drawing.Point(6, 70)
        Me.pnlOperationSaveIn.Name = "pnlOperationSaveIn"
        Me.pnlOperationSaveIn.Size = New System.Drawing.Size(468, 67)
        Me.pnlOperationSaveIn.TabIndex = 3
        Me.pnlOperationSaveIn.TextIdent = "CommunicationLogSaveDestination"
        Me.pnlOperationSaveIn.TitleColor = System.Drawing.Color.Black
        Me.pnlOperationSaveIn.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.pnlOperationSaveIn.TitleText = "Save in"
        Me.pnlOperationSaveIn.TransparentBackground = False
        '
        'flbFolderName
        '
        Me.flbFolderName.ConnectionSelectEnable = False
        Me.flbFolderName.DataIdent = ""
        Me.flbFolderName.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.flbFolderName.ExSupportFolder = New String() {"RAMDisk"}
        Me.flbFolderName.FolderName = ""
        Me.flbFolderName.IsImageFolder = True
        Me.flbFolderName.IsLocalPC = True
        Me.flbFolderName.IsMemFolder = True
        Me.flbFolderName.IsUSBMemory = True
        Me.flbFolderName.Location = New System.Drawing.Point(118, 27)
        Me.flbFolderName.Name = "flbFolderName"
        Me.flbFolderName.PathTypesToDisplay = 1
        Me.flbFolderName.RefreshWindow = Nothing
        Me.flbFolderName.RootFolder = ".\"
        Me.flbFolderName.ShowQuickAccess = True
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
        Me.lblFolderName.BackColor = System.Drawing.SystemColors.Control
        Me.lblFolderName.DataIdent = ""
        Me.lblFolderName.DataType = CType(2, FZ_CustomControl.DATATYPE)
        Me.lblFolderName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblFolderName.Location = New System.Drawing.Point(8, 29)
        Me.lblFolderName.Name = "lblFolderName"
        Me.lblFolderName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblFolderName.RefreshWindow = Nothing
        Me.lblFolderName.Size = New System.Drawing.Size(103, 20)
        Me.lblFolderName.StopChangeEvent = True
        Me.lblFolderName.TabIndex = 8
        Me.lblFolderName.Text = "Folder name"
        Me.lblFolderName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblFolderName.TextIdent = "CommunicationLogSaveFolder"
        Me.lblFolderName.TransparentBackground = True
        Me.lblFolderName.UnitNo = -1
        '
        'chkStartedBoot
        '
        Me.chkStartedBoot.AutoSize = True
        Me.chkStartedBoot.DataIdent = ""
        Me.chkStartedBoot.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkStartedBoot.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkStartedBoot.Location = New System.Drawing.Point(14, 33)
        Me.chkStartedBoot.Name = "chkStartedBoot"
        Me.chkStartedBoot.RefreshWindow = Nothing
        Me.chkStartedBoot.Size = New System.Drawing.Size(166, 18)
        Me.chkStartedBoot.TabIndex = 5
        Me.chkStartedBoot.Text = "Started at boot time"
        Me.chkStartedBoot.TextIdent = "CommunicationLogStartedBoot"
        Me.chkStartedBoot.UnitNo = -1
        Me.chkStartedBoot.UseVisualStyleBackColor = True
        Me.chkStartedBoot.ValueOff = 0
        Me.chkStartedBoot.ValueOn = 1
        '
        'CommunicationLog
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.pnlLogRecording)
        Me.Controls.Add(Me.pnlCommunicationLog)
        Me.Name = "CommunicationLog"
        Me.Size = New System.Drawing.Size(480, 235)
        Me.pnlLogRecording.ResumeLayout(False)
        Me.pnlCommunicationLog.ResumeLayout(False)
        Me.pnlCommunicationLog.PerformLayout()
        Me.pnlOperationSaveIn.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlLogRecording As FZ_CustomControl.GroupPanel
    Friend WithEvents btnRecording As FZ_CustomControl.ImageButton
    Friend WithEvents lblCurrentState As FZ_CustomControl.LabelEx
    Friend WithEvents pnlCommunicationLog As FZ_CustomControl.GroupPanel
    Friend WithEvents pnlOperationSaveIn As FZ_CustomControl.GroupPanel
    Friend WithEvents flbFolderName As FZ_CustomControl.FolderBrowser
    Friend WithEvents lblFolderName As FZ_CustomControl.LabelEx
    Friend WithEvents chkStartedBoot As FZ_CustomControl.CheckBoxEx
End Class
