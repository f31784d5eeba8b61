<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EvalResultForm
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.components = New System.ComponentModel.Container
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TextBoxMessage = New System.Windows.Forms.TextBox
        Me.TimerE = New System.Windows.Forms.Timer(Me.components)
        Me.btnClose = New System.Windows.Forms.Button
        Me.rdoScoreHistgram = New System.Windows.Forms.RadioButton
        Me.rdoLearnHistory = New System.Windows.Forms.RadioButton
        Me.rdoLearnHistory2 = New System.Windows.Forms.RadioButton
        Me.cmbHistType = New System.Windows.Forms.ComboBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PictureBox1.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(461, 219)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'TextBoxMessage
        '
        Me.TextBoxMessage.Location = New System.Drawing.Point(1, 269)
        Me.TextBoxMessage.Multiline = True
        Me.TextBoxMessage.Name = "TextBoxMessage"
        Me.TextBoxMessage.ReadOnly = True
        Me.TextBoxMessage.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxMessage.Size = New System.Drawing.Size(462, 367)
        Me.TextBoxMessage.TabIndex = 11
        Me.TextBoxMessage.WordWrap = False
        '
        'TimerE
        '
        Me.TimerE.Interval = 30
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(185, 642)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(95, 30)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'rdoScoreHistgram
        '
        Me.rdoScoreHistgram.AutoSize = True
        Me.rdoScoreHistgram.Location = New System.Drawing.Point(8, 222)
        Me.rdoScoreHistgram.Margin = New System.Windows.Forms.Padding(2)
        Me.rdoScoreHistgram.Name = "rdoScoreHistgram"
        Me.rdoScoreHistgram.Size = New System.Drawing.Size(100, 16)
        Me.rdoScoreHistgram.TabIndex = 13
        Me.rdoScoreHistgram.Text = "Score histgram"
        Me.rdoScoreHistgram.UseVisualStyleBackColor = True
        '
        'rdoLearnHistory
        '
        Me.rdoLearnHistory.AutoSize = True
        Me.rdoLearnHistory.Location = New System.Drawing.Point(175, 222)
        Me.rdoLearnHistory.Margin = New System.Windows.Forms.Padding(2)
        Me.rdoLearnHistory.Name = "rdoLearnHistory"
        Me.rdoLearnHistory.Size = New System.Drawing.Size(105, 16)
        Me.rdoLearnHistory.TabIndex = 14
        Me.rdoLearnHistory.Text = "Learning history"
        Me.rdoLearnHistory.UseVisualStyleBackColor = True
        '
        'rdoLearnHistory2
        '
        Me.rdoLearnHistory2.AutoSize = True
        Me.rdoLearnHistory2.Location = New System.Drawing.Point(308, 249)
        Me.rdoLearnHistory2.Margin = New System.Windows.Forms.Padding(2)
        Me.rdoLearnHistory2.Name = "rdoLearnHistory2"
        Me.rdoLearnHistory2.Size = New System.Drawing.Size(156, 16)
        Me.rdoLearnHistory2.TabIndex = 15
        Me.rdoLearnHistory2.Text = "Def. kind. Learning history"
        Me.rdoLearnHistory2.UseVisualStyleBackColor = True
        Me.rdoLearnHistory2.Visible = False
        '
        'cmbHistType
        '
        Me.cmbHistType.FormattingEnabled = True
        Me.cmbHistType.Location = New System.Drawing.Point(8, 248)
        Me.cmbHistType.Name = "cmbHistType"
        Me.cmbHistType.Size = New System.Drawing.Size(130, 20)
        Me.cmbHistType.TabIndex = 17
        Me.cmbHistType.Visible = False
        '
        'EvalResultForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 674)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbHistType)
        Me.Controls.Add(Me.rdoLearnHistory2)
        Me.Controls.Add(Me.rdoLearnHistory)
        Me.Controls.Add(Me.rdoScoreHistgram)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.TextBoxMessage)
        Me.Controls.Add(Me.PictureBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EvalResultForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Result of auto learning"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBoxMessage As System.Windows.Forms.TextBox
    Friend WithEvents TimerE As System.Windows.Forms.Timer
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents rdoScoreHistgram As System.Windows.Forms.RadioButton
    Friend WithEvents rdoLearnHistory As System.Windows.Forms.RadioButton
    Friend WithEvents rdoLearnHistory2 As System.Windows.Forms.RadioButton
    Friend WithEvents cmbHistType As System.Windows.Forms.ComboBox
End Class
