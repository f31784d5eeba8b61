<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfirmForm
    Inherits System.Windows.Forms.Form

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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RtryBtn = New System.Windows.Forms.Button
        Me.StopBtn = New System.Windows.Forms.Button
        Me.SkipBtn = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'RtryBtn
        '
        Me.RtryBtn.Location = New System.Drawing.Point(20, 30)
        Me.RtryBtn.Name = "RtryBtn"
        Me.RtryBtn.Size = New System.Drawing.Size(100, 40)
        Me.RtryBtn.TabIndex = 1
        Me.RtryBtn.Text = "リトライ"
        Me.RtryBtn.UseVisualStyleBackColor = True
        '
        'StopBtn
        '
        Me.StopBtn.Location = New System.Drawing.Point(230, 30)
        Me.StopBtn.Name = "StopBtn"
        Me.StopBtn.Size = New System.Drawing.Size(100, 40)
        Me.StopBtn.TabIndex = 1
        Me.StopBtn.Text = "中断"
        Me.StopBtn.UseVisualStyleBackColor = True
        '
        'SkipBtn
        '
        Me.SkipBtn.Location = New System.Drawing.Point(125, 30)
        Me.SkipBtn.Name = "SkipBtn"
        Me.SkipBtn.Size = New System.Drawing.Size(100, 40)
        Me.SkipBtn.TabIndex = 1
        Me.SkipBtn.Text = "スキップ"
        Me.SkipBtn.UseVisualStyleBackColor = True
        '
        'ConfirmForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(352, 105)
        Me.Controls.Add(Me.RtryBtn)
        Me.Controls.Add(Me.SkipBtn)
        Me.Controls.Add(Me.StopBtn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "ConfirmForm"
        Me.Text = "エラー確認"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RtryBtn As System.Windows.Forms.Button
    Friend WithEvents StopBtn As System.Windows.Forms.Button
    Friend WithEvents SkipBtn As System.Windows.Forms.Button
End Class
