<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReadErrorForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReadErrorForm))
        Me.lblMessage = New FZ_CustomControl.LabelEx()
        Me.btnBreakOff = New FZ_CustomControl.ImageButton()
        Me.btnCon = New FZ_CustomControl.ImageButton()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.DataIdent = ""
        Me.lblMessage.DataType = FZ_CustomControl.DATATYPE.None
        Me.lblMessage.Location = New System.Drawing.Point(29, 30)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMessage.RefreshWindow = Nothing
        Me.lblMessage.Size = New System.Drawing.Size(640, 78)
        Me.lblMessage.StopChangeEvent = True
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "Message"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMessage.TextIdent = ""
        Me.lblMessage.TransparentBackground = True
        Me.lblMessage.UnitNo = -1
        '
        'btnBreakOff
        '
        Me.btnBreakOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBreakOff.BorderColor = System.Drawing.Color.Empty
        Me.btnBreakOff.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnBreakOff.DataIdent = ""
        Me.btnBreakOff.DataType = FZ_CustomControl.DATATYPE.None
        Me.btnBreakOff.DropDownMenu = Nothing
        Me.btnBreakOff.Icon = Nothing
        Me.btnBreakOff.IconDisabled = Nothing
        Me.btnBreakOff.ImageDisabled = CType(resources.GetObject("btnBreakOff.ImageDisabled"), System.Drawing.Image)
        Me.btnBreakOff.ImageEnabledOFF = CType(resources.GetObject("btnBreakOff.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnBreakOff.ImageEnabledON = CType(resources.GetObject("btnBreakOff.ImageEnabledON"), System.Drawing.Image)
        Me.btnBreakOff.Location = New System.Drawing.Point(558, 112)
        Me.btnBreakOff.Name = "btnBreakOff"
        Me.btnBreakOff.RefreshWindow = Nothing
        Me.btnBreakOff.Size = New System.Drawing.Size(105, 40)
        Me.btnBreakOff.StopChangeEvent = True
        Me.btnBreakOff.TabIndex = 22
        Me.btnBreakOff.Text = "中断"
        Me.btnBreakOff.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBreakOff.TextIdent = "btnBreakOff"
        Me.btnBreakOff.TransparentBackground = False
        Me.btnBreakOff.UnitNo = -1
        '
        'btnCon
        '
        Me.btnCon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCon.BorderColor = System.Drawing.Color.Empty
        Me.btnCon.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnCon.DataIdent = ""
        Me.btnCon.DataType = FZ_CustomControl.DATATYPE.None
        Me.btnCon.DropDownMenu = Nothing
        Me.btnCon.Icon = Nothing
        Me.btnCon.IconDisabled = Nothing
        Me.btnCon.ImageDisabled = CType(resources.GetObject("btnCon.ImageDisabled"), System.Drawing.Image)
        Me.btnCon.ImageEnabledOFF = CType(resources.GetObject("btnCon.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCon.ImageEnabledON = CType(resources.GetObject("btnCon.ImageEnabledON"), System.Drawing.Image)
        Me.btnCon.Location = New System.Drawing.Point(447, 112)
        Me.btnCon.Name = "btnCon"
        Me.btnCon.RefreshWindow = Nothing
        Me.btnCon.Size = New System.Drawing.Size(105, 40)
        Me.btnCon.StopChangeEvent = True
        Me.btnCon.TabIndex = 23
        Me.btnCon.Text = "続行"
        Me.btnCon.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCon.TextIdent = "btnCon"
        Me.btnCon.TransparentBackground = False
        Me.btnCon.UnitNo = -1
        '
        'ReadErrorForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(688, 164)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCon)
        Me.Controls.Add(Me.btnBreakOff)
        Me.Controls.Add(Me.lblMessage)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReadErrorForm"
        Me.Text = "エラー"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMessage As FZ_CustomControl.LabelEx
    Friend WithEvents btnBreakOff As FZ_CustomControl.ImageButton
    Friend WithEvents btnCon As FZ_CustomControl.ImageButton
End Class
