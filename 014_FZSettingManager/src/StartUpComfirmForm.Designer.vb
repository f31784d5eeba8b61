<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartUpComfirmForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartUpComfirmForm))
        Me.lblMessage = New FZ_CustomControl.LabelEx
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnSaveContinue = New FZ_CustomControl.ImageButton
        Me.btnContinue = New FZ_CustomControl.ImageButton
        Me.SuspendLayout()
        '
        'lblMessage
        '
        CType(Me.lblMessage, FZ_CustomControl.ControlBase).DataIdent = ""
        CType(Me.lblMessage, FZ_CustomControl.ControlBase).DataType = FZ_CustomControl.DATATYPE.BIT
        Me.lblMessage.Location = New System.Drawing.Point(12, 13)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        CType(Me.lblMessage, FZ_CustomControl.ControlBase).RefreshWindow = Nothing
        Me.lblMessage.Size = New System.Drawing.Size(545, 113)
        CType(Me.lblMessage, FZ_CustomControl.ControlBase).StopChangeEvent = True
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "Message"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopLeft
        CType(Me.lblMessage, FZ_CustomControl.ControlBase).TextIdent = ""
        CType(Me.lblMessage, FZ_CustomControl.ControlBase).TransparentBackground = True
        CType(Me.lblMessage, FZ_CustomControl.ControlBase).UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.BUTTON
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).DataIdent = ""
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).DataType = FZ_CustomControl.DATATYPE.BIT
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(434, 135)
        Me.btnCancel.Name = "btnCancel"
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(105, 40)
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).StopChangeEvent = True
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).TextIdent = "btnCancel"
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).TransparentBackground = False
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).UnitNo = -1
        '
        'btnSaveContinue
        '
        Me.btnSaveContinue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveContinue.BorderColor = System.Drawing.Color.Empty
        Me.btnSaveContinue.ButtonStyle = FZ_CustomControl.ButtonStyle.BUTTON
        CType(Me.btnSaveContinue, FZ_CustomControl.ControlBase).DataIdent = ""
        CType(Me.btnSaveContinue, FZ_CustomControl.ControlBase).DataType = FZ_CustomControl.DATATYPE.BIT
        Me.btnSaveContinue.DropDownMenu = Nothing
        Me.btnSaveContinue.Icon = Nothing
        Me.btnSaveContinue.IconDisabled = Nothing
        Me.btnSaveContinue.ImageDisabled = CType(resources.GetObject("btnSaveContinue.ImageDisabled"), System.Drawing.Image)
        Me.btnSaveContinue.ImageEnabledOFF = CType(resources.GetObject("btnSaveContinue.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnSaveContinue.ImageEnabledON = CType(resources.GetObject("btnSaveContinue.ImageEnabledON"), System.Drawing.Image)
        Me.btnSaveContinue.Location = New System.Drawing.Point(212, 135)
        Me.btnSaveContinue.Name = "btnSaveContinue"
        CType(Me.btnSaveContinue, FZ_CustomControl.ControlBase).RefreshWindow = Nothing
        Me.btnSaveContinue.Size = New System.Drawing.Size(105, 40)
        CType(Me.btnSaveContinue, FZ_CustomControl.ControlBase).StopChangeEvent = True
        Me.btnSaveContinue.TabIndex = 21
        Me.btnSaveContinue.Text = "続行"
        Me.btnSaveContinue.TextAlign = System.Drawing.ContentAlignment.TopCenter
        CType(Me.btnSaveContinue, FZ_CustomControl.ControlBase).TextIdent = "btnSaveContinue"
        CType(Me.btnSaveContinue, FZ_CustomControl.ControlBase).TransparentBackground = False
        CType(Me.btnSaveContinue, FZ_CustomControl.ControlBase).UnitNo = -1
        '
        'btnContinue
        '
        Me.btnContinue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnContinue.BorderColor = System.Drawing.Color.Empty
        Me.btnContinue.ButtonStyle = FZ_CustomControl.ButtonStyle.BUTTON
        CType(Me.btnContinue, FZ_CustomControl.ControlBase).DataIdent = ""
        CType(Me.btnContinue, FZ_CustomControl.ControlBase).DataType = FZ_CustomControl.DATATYPE.BIT
        Me.btnContinue.DropDownMenu = Nothing
        Me.btnContinue.Icon = Nothing
        Me.btnContinue.IconDisabled = Nothing
        Me.btnContinue.ImageDisabled = CType(resources.GetObject("btnContinue.ImageDisabled"), System.Drawing.Image)
        Me.btnContinue.ImageEnabledOFF = CType(resources.GetObject("btnContinue.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnContinue.ImageEnabledON = CType(resources.GetObject("btnContinue.ImageEnabledON"), System.Drawing.Image)
        Me.btnContinue.Location = New System.Drawing.Point(323, 135)
        Me.btnContinue.Name = "btnContinue"
        CType(Me.btnContinue, FZ_CustomControl.ControlBase).RefreshWindow = Nothing
        Me.btnContinue.Size = New System.Drawing.Size(105, 40)
        CType(Me.btnContinue, FZ_CustomControl.ControlBase).StopChangeEvent = True
        Me.btnContinue.TabIndex = 23
        Me.btnContinue.Text = "保存せず続行"
        Me.btnContinue.TextAlign = System.Drawing.ContentAlignment.TopCenter
        CType(Me.btnContinue, FZ_CustomControl.ControlBase).TextIdent = ""
        CType(Me.btnContinue, FZ_CustomControl.ControlBase).TransparentBackground = False
        CType(Me.btnContinue, FZ_CustomControl.ControlBase).UnitNo = -1
        '
        'StartUpComfirmForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(564, 187)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSaveContinue)
        Me.Controls.Add(Me.lblMessage)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StartUpComfirmForm"
        Me.Text = "確認"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblMessage As FZ_CustomControl.LabelEx
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnSaveContinue As FZ_CustomControl.ImageButton
    Friend WithEvents btnContinue As FZ_CustomControl.ImageButton
End Class
