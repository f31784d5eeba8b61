<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PointWindow
    Inherits ProcItemDialog.ToolWindow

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
        Me.stdMain = New FZ_CustomControl.StandardSet()
        Me.btnAuto = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'stdMain
        '
        Me.stdMain.BackColor = System.Drawing.SystemColors.Control
        Me.stdMain.DataIdent = ""
        Me.stdMain.DataIdentPosX = ""
        Me.stdMain.DataIdentPosY = ""
        Me.stdMain.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.stdMain.DecimalDigits = 0
        Me.stdMain.ImageWindow = Nothing
        Me.stdMain.Interval = 100
        Me.stdMain.Location = New System.Drawing.Point(8, 8)
        Me.stdMain.MaxX = 639.0R
        Me.stdMain.MaxY = 479.0R
        Me.stdMain.MinX = 0.0R
        Me.stdMain.MinY = 0.0R
        Me.stdMain.Name = "stdMain"
        Me.stdMain.Position = New System.Drawing.Point(0, 0)
        Me.stdMain.PositionX = 0.0R
        Me.stdMain.PositionY = 0.0R
        Me.stdMain.PushChange = 1.0R
        Me.stdMain.PushMargin = 500
        Me.stdMain.RefreshWindow = Nothing
        Me.stdMain.Size = New System.Drawing.Size(248, 72)
        Me.stdMain.StopChangeEvent = True
        Me.stdMain.TabIndex = 1
        Me.stdMain.Text = "StandardSet1"
        Me.stdMain.TextIdent = ""
        Me.stdMain.TransparentBackground = True
        Me.stdMain.UnitNo = -1
        '
        'btnAuto
        '
        Me.btnAuto.Location = New System.Drawing.Point(8, 88)
        Me.btnAuto.Name = "btnAuto"
        Me.btnAuto.Size = New System.Drawing.Size(80, 40)
        Me.btnAuto.TabIndex = 2
        Me.btnAuto.Text = "auto"
        Me.btnAuto.UseVisualStyleBackColor = True
        '
        'PointWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.stdMain)
        Me.Controls.Add(Me.btnAuto)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "PointWindow"
        Me.Size = New System.Drawing.Size(260, 138)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents stdMain As FZ_CustomControl.StandardSet
    Friend WithEvents btnAuto As System.Windows.Forms.Button

End Class
