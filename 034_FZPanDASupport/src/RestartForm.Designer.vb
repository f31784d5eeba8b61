<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RestartForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RestartForm))
        Me.lblExplain = New FZ_CustomControl.LabelEx
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.SuspendLayout()
        '
        'lblExplain
        '
        CType(Me.lblExplain, FZ_CustomControl.ControlBase).DataIdent = ""
        CType(Me.lblExplain, FZ_CustomControl.ControlBase).DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblExplain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblExplain.Location = New System.Drawing.Point(14, 18)
        Me.lblExplain.Name = "lblExplain"
        CType(Me.lblExplain, FZ_CustomControl.ControlBase).RefreshWindow = Nothing
        Me.lblExplain.Size = New System.Drawing.Size(427, 61)
        CType(Me.lblExplain, FZ_CustomControl.ControlBase).StopChangeEvent = True
        Me.lblExplain.TabIndex = 0
        Me.lblExplain.Text = "Explain"
        Me.lblExplain.TextAlign = System.Drawing.ContentAlignment.TopLeft
        CType(Me.lblExplain, FZ_CustomControl.ControlBase).TextIdent = ""
        CType(Me.lblExplain, FZ_CustomControl.ControlBase).TransparentBackground = True
        CType(Me.lblExplain, FZ_CustomControl.ControlBase).UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.NONE
        CType(Me.btnOK, FZ_CustomControl.ControlBase).DataIdent = ""
        CType(Me.btnOK, FZ_CustomControl.ControlBase).DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(255, 84)
        Me.btnOK.Name = "btnOK"
        CType(Me.btnOK, FZ_CustomControl.ControlBase).RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        CType(Me.btnOK, FZ_CustomControl.ControlBase).StopChangeEvent = True
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        CType(Me.btnOK, FZ_CustomControl.ControlBase).TextIdent = ""
        CType(Me.btnOK, FZ_CustomControl.ControlBase).TransparentBackground = False
        CType(Me.btnOK, FZ_CustomControl.ControlBase).UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.NONE
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).DataIdent = ""
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(361, 84)
        Me.btnCancel.Name = "btnCancel"
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).StopChangeEvent = True
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).TextIdent = ""
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).TransparentBackground = False
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).UnitNo = -1
        '
        'RestartForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(452, 138)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblExplain)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RestartForm"
        Me.Text = "RestartForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblExplain As FZ_CustomControl.LabelEx
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
End Class
