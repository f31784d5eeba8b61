<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CameraModelSelectBox
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.lblCameraModelTitle = New FZ_CustomControl.LabelEx
        Me.cmbCameraModel = New FZ_CustomControl.ComboBoxEx
        Me.lblCameraModel = New FZ_CustomControl.LabelEx
        Me.SuspendLayout()
        '
        'lblCameraModelTitle
        '
        Me.lblCameraModelTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCameraModelTitle.DataIdent = ""
        Me.lblCameraModelTitle.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblCameraModelTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCameraModelTitle.Location = New System.Drawing.Point(0, 3)
        Me.lblCameraModelTitle.Name = "lblCameraModelTitle"
        Me.lblCameraModelTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCameraModelTitle.RefreshWindow = Nothing
        Me.lblCameraModelTitle.Size = New System.Drawing.Size(100, 15)
        Me.lblCameraModelTitle.StopChangeEvent = True
        Me.lblCameraModelTitle.TabIndex = 0
        Me.lblCameraModelTitle.Text = "カメラ00："
        Me.lblCameraModelTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraModelTitle.TextIdent = ""
        Me.lblCameraModelTitle.TransparentBackground = True
        Me.lblCameraModelTitle.UnitNo = -1
        '
        'cmbCameraModel
        '
        Me.cmbCameraModel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCameraModel.DataIdent = ""
        Me.cmbCameraModel.DataType = FZ_CustomControl.DATATYPE.INT
        Me.cmbCameraModel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbCameraModel.Location = New System.Drawing.Point(106, 0)
        Me.cmbCameraModel.Name = "cmbCameraModel"
        Me.cmbCameraModel.RefreshWindow = Nothing
        Me.cmbCameraModel.Size = New System.Drawing.Size(225, 20)
        Me.cmbCameraModel.TabIndex = 2
        Me.cmbCameraModel.UnitNo = -1
        '
        'lblCameraModel
        '
        Me.lblCameraModel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCameraModel.DataIdent = ""
        Me.lblCameraModel.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblCameraModel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCameraModel.Location = New System.Drawing.Point(106, 3)
        Me.lblCameraModel.Name = "lblCameraModel"
        Me.lblCameraModel.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCameraModel.RefreshWindow = Nothing
        Me.lblCameraModel.Size = New System.Drawing.Size(225, 15)
        Me.lblCameraModel.StopChangeEvent = True
        Me.lblCameraModel.TabIndex = 1
        Me.lblCameraModel.Text = "カメラ00："
        Me.lblCameraModel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraModel.TextIdent = ""
        Me.lblCameraModel.TransparentBackground = True
        Me.lblCameraModel.UnitNo = -1
        '
        'CameraModelSelectBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.cmbCameraModel)
        Me.Controls.Add(Me.lblCameraModel)
        Me.Controls.Add(Me.lblCameraModelTitle)
        Me.Name = "CameraModelSelectBox"
        Me.Size = New System.Drawing.Size(330, 20)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCameraModelTitle As FZ_CustomControl.LabelEx
    Friend WithEvents cmbCameraModel As FZ_CustomControl.ComboBoxEx
    Friend WithEvents lblCameraModel As FZ_CustomControl.LabelEx

End Class
