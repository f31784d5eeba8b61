<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfirmForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConfirmForm))
        Me.btnNo = New FZ_CustomControl.ImageButton
        Me.btnYes = New FZ_CustomControl.ImageButton
        Me.lblMessage = New FZ_CustomControl.LabelEx
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.btnExecute = New FZ_CustomControl.ImageButton
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnClose = New FZ_CustomControl.ImageButton
        Me.btnAll = New FZ_CustomControl.ImageButton
        Me.SuspendLayout()
        '
        'btnNo
        '
        Me.btnNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNo.BorderColor = System.Drawing.Color.Empty
        Me.btnNo.ButtonStyle = FZ_CustomControl.ButtonStyle.Change
        Me.btnNo.DataIdent = ""
        Me.btnNo.DataType = FZ_CustomControl.DATATYPE.NO_USE
        Me.btnNo.DropDownMenu = Nothing
        Me.btnNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnNo.Icon = Nothing
        Me.btnNo.IconDisabled = Nothing
        Me.btnNo.ImageDisabled = CType(resources.GetObject("btnNo.ImageDisabled"), System.Drawing.Image)
        Me.btnNo.ImageEnabledOFF = CType(resources.GetObject("btnNo.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnNo.ImageEnabledON = CType(resources.GetObject("btnNo.ImageEnabledON"), System.Drawing.Image)
        Me.btnNo.Location = New System.Drawing.Point(280, 60)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.RefreshWindow = Nothing
        Me.btnNo.Size = New System.Drawing.Size(100, 40)
        Me.btnNo.StopChangeEvent = True
        Me.btnNo.TabIndex = 5
        Me.btnNo.Text = "No"
        Me.btnNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNo.TextIdent = ""
        Me.btnNo.TransparentBackground = False
        Me.btnNo.UnitNo = -1
        '
        'btnYes
        '
        Me.btnYes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnYes.BorderColor = System.Drawing.Color.Empty
        Me.btnYes.ButtonStyle = FZ_CustomControl.ButtonStyle.Change
        Me.btnYes.DataIdent = ""
        Me.btnYes.DataType = FZ_CustomControl.DATATYPE.NO_USE
        Me.btnYes.DropDownMenu = Nothing
        Me.btnYes.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnYes.Icon = Nothing
        Me.btnYes.IconDisabled = Nothing
        Me.btnYes.ImageDisabled = CType(resources.GetObject("btnYes.ImageDisabled"), System.Drawing.Image)
        Me.btnYes.ImageEnabledOFF = CType(resources.GetObject("btnYes.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnYes.ImageEnabledON = CType(resources.GetObject("btnYes.ImageEnabledON"), System.Drawing.Image)
        Me.btnYes.Location = New System.Drawing.Point(174, 60)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.RefreshWindow = Nothing
        Me.btnYes.Size = New System.Drawing.Size(100, 40)
        Me.btnYes.StopChangeEvent = True
        Me.btnYes.TabIndex = 4
        Me.btnYes.Text = "Yes"
        Me.btnYes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnYes.TextIdent = ""
        Me.btnYes.TransparentBackground = False
        Me.btnYes.UnitNo = -1
        '
        'lblMessage
        '
        Me.lblMessage.DataIdent = ""
        Me.lblMessage.DataType = FZ_CustomControl.DATATYPE.NO_USE
        Me.lblMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMessage.Location = New System.Drawing.Point(20, 20)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.RefreshWindow = Nothing
        Me.lblMessage.Size = New System.Drawing.Size(220, 20)
        Me.lblMessage.StopChangeEvent = True
        Me.lblMessage.TabIndex = 3
        Me.lblMessage.Text = "Message"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMessage.TextIdent = ""
        Me.lblMessage.TransparentBackground = True
        Me.lblMessage.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Change
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.NO_USE
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(280, 60)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(100, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.BorderColor = System.Drawing.Color.Empty
        Me.btnExecute.ButtonStyle = FZ_CustomControl.ButtonStyle.Change
        Me.btnExecute.DataIdent = ""
        Me.btnExecute.DataType = FZ_CustomControl.DATATYPE.NO_USE
        Me.btnExecute.DropDownMenu = Nothing
        Me.btnExecute.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnExecute.Icon = Nothing
        Me.btnExecute.IconDisabled = Nothing
        Me.btnExecute.ImageDisabled = CType(resources.GetObject("btnExecute.ImageDisabled"), System.Drawing.Image)
        Me.btnExecute.ImageEnabledOFF = CType(resources.GetObject("btnExecute.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnExecute.ImageEnabledON = CType(resources.GetObject("btnExecute.ImageEnabledON"), System.Drawing.Image)
        Me.btnExecute.Location = New System.Drawing.Point(20, 60)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.RefreshWindow = Nothing
        Me.btnExecute.Size = New System.Drawing.Size(100, 40)
        Me.btnExecute.StopChangeEvent = True
        Me.btnExecute.TabIndex = 7
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExecute.TextIdent = ""
        Me.btnExecute.TransparentBackground = False
        Me.btnExecute.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Change
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.NO_USE
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(280, 60)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(100, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BorderColor = System.Drawing.Color.Empty
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.Change
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = FZ_CustomControl.DATATYPE.NO_USE
        Me.btnClose.DropDownMenu = Nothing
        Me.btnClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnClose.Icon = Nothing
        Me.btnClose.IconDisabled = Nothing
        Me.btnClose.ImageDisabled = CType(resources.GetObject("btnClose.ImageDisabled"), System.Drawing.Image)
        Me.btnClose.ImageEnabledOFF = CType(resources.GetObject("btnClose.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnClose.ImageEnabledON = CType(resources.GetObject("btnClose.ImageEnabledON"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(280, 60)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RefreshWindow = Nothing
        Me.btnClose.Size = New System.Drawing.Size(100, 40)
        Me.btnClose.StopChangeEvent = True
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextIdent = ""
        Me.btnClose.TransparentBackground = False
        Me.btnClose.UnitNo = -1
        '
        'btnAll
        '
        Me.btnAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAll.BorderColor = System.Drawing.Color.Empty
        Me.btnAll.ButtonStyle = FZ_CustomControl.ButtonStyle.Change
        Me.btnAll.DataIdent = ""
        Me.btnAll.DataType = FZ_CustomControl.DATATYPE.NO_USE
        Me.btnAll.DropDownMenu = Nothing
        Me.btnAll.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAll.Icon = Nothing
        Me.btnAll.IconDisabled = Nothing
        Me.btnAll.ImageDisabled = CType(resources.GetObject("btnAll.ImageDisabled"), System.Drawing.Image)
        Me.btnAll.ImageEnabledOFF = CType(resources.GetObject("btnAll.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnAll.ImageEnabledON = CType(resources.GetObject("btnAll.ImageEnabledON"), System.Drawing.Image)
        Me.btnAll.Location = New System.Drawing.Point(280, 60)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.RefreshWindow = Nothing
        Me.btnAll.Size = New System.Drawing.Size(100, 40)
        Me.btnAll.StopChangeEvent = True
        Me.btnAll.TabIndex = 10
        Me.btnAll.Text = "ALL"
        Me.btnAll.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAll.TextIdent = ""
        Me.btnAll.TransparentBackground = False
        Me.btnAll.UnitNo = -1
        '
        'ConfirmForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(398, 120)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnAll)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnNo)
        Me.Controls.Add(Me.btnYes)
        Me.Controls.Add(Me.lblMessage)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConfirmForm"
        Me.Text = "ConfirmDialog"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnNo As FZ_CustomControl.ImageButton
    Friend WithEvents btnYes As FZ_CustomControl.ImageButton
    Friend WithEvents lblMessage As FZ_CustomControl.LabelEx
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnExecute As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnClose As FZ_CustomControl.ImageButton
    Friend WithEvents btnAll As FZ_CustomControl.ImageButton
End Class
