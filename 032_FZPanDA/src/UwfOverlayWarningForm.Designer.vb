<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UwfOverlayWarningForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnClose = New FZ_CustomControl.ImageButton
        Me.btnSaveClose = New FZ_CustomControl.ImageButton
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.lblCloseMessage = New FZ_CustomControl.LabelEx
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.BorderColor = System.Drawing.Color.Empty
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.Small
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = FZ_CustomControl.DATATYPE.Base
        Me.btnClose.DropDownMenu = Nothing
        Me.btnClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnClose.Icon = Nothing
        Me.btnClose.IconDisabled = Nothing
        Me.btnClose.ImageDisabled = Nothing
        Me.btnClose.ImageEnabledOFF = Nothing
        Me.btnClose.ImageEnabledON = Nothing
        Me.btnClose.Location = New System.Drawing.Point(170, 104)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RefreshWindow = Nothing
        Me.btnClose.Size = New System.Drawing.Size(90, 40)
        Me.btnClose.StopChangeEvent = True
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "いいえ"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextIdent = ""
        Me.btnClose.TransparentBackground = True
        Me.btnClose.UnitNo = -1
        '
        'btnSaveClose
        '
        Me.btnSaveClose.BorderColor = System.Drawing.Color.Empty
        Me.btnSaveClose.ButtonStyle = FZ_CustomControl.ButtonStyle.Small
        Me.btnSaveClose.DataIdent = ""
        Me.btnSaveClose.DataType = FZ_CustomControl.DATATYPE.Base
        Me.btnSaveClose.DropDownMenu = Nothing
        Me.btnSaveClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnSaveClose.Icon = Nothing
        Me.btnSaveClose.IconDisabled = Nothing
        Me.btnSaveClose.ImageDisabled = Nothing
        Me.btnSaveClose.ImageEnabledOFF = Nothing
        Me.btnSaveClose.ImageEnabledON = Nothing
        Me.btnSaveClose.Location = New System.Drawing.Point(37, 104)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.RefreshWindow = Nothing
        Me.btnSaveClose.Size = New System.Drawing.Size(90, 40)
        Me.btnSaveClose.StopChangeEvent = True
        Me.btnSaveClose.TabIndex = 1
        Me.btnSaveClose.Text = "はい"
        Me.btnSaveClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSaveClose.TextIdent = ""
        Me.btnSaveClose.TransparentBackground = True
        Me.btnSaveClose.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Small
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.Base
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(292, 104)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(90, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = True
        Me.btnCancel.UnitNo = -1
        '
        'lblCloseMessage
        '
        Me.lblCloseMessage.BackColor = System.Drawing.SystemColors.Control
        Me.lblCloseMessage.DataIdent = ""
        Me.lblCloseMessage.DataType = FZ_CustomControl.DATATYPE.Base
        Me.lblCloseMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCloseMessage.Location = New System.Drawing.Point(12, 25)
        Me.lblCloseMessage.Name = "lblCloseMessage"
        Me.lblCloseMessage.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCloseMessage.RefreshWindow = Nothing
        Me.lblCloseMessage.Size = New System.Drawing.Size(401, 72)
        Me.lblCloseMessage.StopChangeEvent = True
        Me.lblCloseMessage.TabIndex = 3
        Me.lblCloseMessage.Text = "アプリケーションを終了します。"
        Me.lblCloseMessage.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCloseMessage.TextIdent = ""
        Me.lblCloseMessage.TransparentBackground = True
        Me.lblCloseMessage.UnitNo = -1
        '
        'UwfOverlayWarningForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(429, 176)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCloseMessage)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSaveClose)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "UwfOverlayWarningForm"
        Me.Text = "CloseConfirmForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As FZ_CustomControl.ImageButton
    Friend WithEvents btnSaveClose As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents lblCloseMessage As FZ_CustomControl.LabelEx
End Class
