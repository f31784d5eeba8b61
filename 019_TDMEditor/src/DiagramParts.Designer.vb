<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiagramParts
    Inherits System.Windows.Forms.UserControl

    'ユーザーコントロールがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.btnImage = New FZ_CustomControl.ImageButton
        Me.lblMainText = New System.Windows.Forms.Label
        Me.lblSubText = New System.Windows.Forms.Label
        Me.btnExpand = New System.Windows.Forms.Button
        Me.picEnable = New System.Windows.Forms.PictureBox
        CType(Me.picEnable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnImage
        '
        Me.btnImage.BorderColor = System.Drawing.Color.Empty
        Me.btnImage.ButtonStyle = FZ_CustomControl.ButtonStyle.Image
        Me.btnImage.DataIdent = ""
        Me.btnImage.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.btnImage.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnImage.DropDownMenu = Nothing
        Me.btnImage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnImage.Icon = Nothing
        Me.btnImage.IconDisabled = Nothing
        Me.btnImage.ImageDisabled = Nothing
        Me.btnImage.ImageEnabledOFF = Nothing
        Me.btnImage.ImageEnabledON = Nothing
        Me.btnImage.Location = New System.Drawing.Point(0, 0)
        Me.btnImage.Name = "btnImage"
        Me.btnImage.RefreshWindow = Nothing
        Me.btnImage.Size = New System.Drawing.Size(32, 32)
        Me.btnImage.StopChangeEvent = True
        Me.btnImage.TabIndex = 1
        Me.btnImage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImage.TextIdent = ""
        Me.btnImage.TransparentBackground = True
        Me.btnImage.UnitNo = -1
        '
        'lblMainText
        '
        Me.lblMainText.AllowDrop = True
        Me.lblMainText.AutoSize = True
        Me.lblMainText.BackColor = System.Drawing.Color.Transparent
        Me.lblMainText.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMainText.Location = New System.Drawing.Point(32, 0)
        Me.lblMainText.Name = "lblMainText"
        Me.lblMainText.Size = New System.Drawing.Size(91, 15)
        Me.lblMainText.TabIndex = 2
        Me.lblMainText.Text = "0.カメラ画像入力"
        Me.lblMainText.UseMnemonic = False
        '
        'lblSubText
        '
        Me.lblSubText.AllowDrop = True
        Me.lblSubText.AutoSize = True
        Me.lblSubText.BackColor = System.Drawing.Color.Transparent
        Me.lblSubText.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSubText.Location = New System.Drawing.Point(32, 16)
        Me.lblSubText.Name = "lblSubText"
        Me.lblSubText.Size = New System.Drawing.Size(24, 14)
        Me.lblSubText.TabIndex = 0
        Me.lblSubText.Text = "OK"
        '
        'btnExpand
        '
        Me.btnExpand.BackColor = System.Drawing.Color.Silver
        Me.btnExpand.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnExpand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExpand.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExpand.ForeColor = System.Drawing.Color.White
        Me.btnExpand.Location = New System.Drawing.Point(168, 0)
        Me.btnExpand.Name = "btnExpand"
        Me.btnExpand.Size = New System.Drawing.Size(32, 32)
        Me.btnExpand.TabIndex = 3
        Me.btnExpand.Text = "▼"
        Me.btnExpand.UseVisualStyleBackColor = False
        '
        'picEnable
        '
        Me.picEnable.BackColor = System.Drawing.Color.Transparent
        Me.picEnable.Image = My.Resources.Resources.UnitDisable
        Me.picEnable.Location = New System.Drawing.Point(0, 0)
        Me.picEnable.Name = "picEnable"
        Me.picEnable.Size = New System.Drawing.Size(16, 16)
        Me.picEnable.TabIndex = 4
        Me.picEnable.TabStop = False
        '
        'DiagramParts
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btnExpand)
        Me.Controls.Add(Me.picEnable)
        Me.Controls.Add(Me.lblMainText)
        Me.Controls.Add(Me.lblSubText)
        Me.Controls.Add(Me.btnImage)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "DiagramParts"
        Me.Size = New System.Drawing.Size(200, 32)
        CType(Me.picEnable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnImage As FZ_CustomControl.ImageButton
    Friend WithEvents lblMainText As System.Windows.Forms.Label
    Friend WithEvents lblSubText As System.Windows.Forms.Label
    Friend WithEvents btnExpand As System.Windows.Forms.Button
    Friend WithEvents picEnable As System.Windows.Forms.PictureBox

End Class
