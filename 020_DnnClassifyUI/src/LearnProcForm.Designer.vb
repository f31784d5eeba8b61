<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LearnProcForm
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnCansel = New System.Windows.Forms.Button
        Me.ProgressBarExtraction = New System.Windows.Forms.ProgressBar
        Me.lblFeatureExtraction = New System.Windows.Forms.Label
        Me.TextBoxMessage = New System.Windows.Forms.TextBox
        Me.lblLearning = New System.Windows.Forms.Label
        Me.FXTimer = New System.Windows.Forms.Timer(Me.components)
        Me.LearningTimer = New System.Windows.Forms.Timer(Me.components)
        Me.btnOK = New System.Windows.Forms.Button
        Me.ProgressBarTestProgress = New System.Windows.Forms.ProgressBar
        Me.TextTrainStatus = New System.Windows.Forms.TextBox
        Me.ProgressBarTrainProgress = New System.Windows.Forms.ProgressBar
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblTraining = New System.Windows.Forms.Label
        Me.lblTesting = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnStop = New System.Windows.Forms.Button
        Me.txtLearnMessage = New System.Windows.Forms.TextBox
        Me.learningFinishMessage = New System.Windows.Forms.TextBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCansel
        '
        Me.btnCansel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCansel.Location = New System.Drawing.Point(155, 637)
        Me.btnCansel.Name = "btnCansel"
        Me.btnCansel.Size = New System.Drawing.Size(185, 27)
        Me.btnCansel.TabIndex = 0
        Me.btnCansel.Text = "Cansel"
        Me.btnCansel.UseVisualStyleBackColor = True
        '
        'ProgressBarExtraction
        '
        Me.ProgressBarExtraction.Location = New System.Drawing.Point(133, 27)
        Me.ProgressBarExtraction.Maximum = 100000
        Me.ProgressBarExtraction.Name = "ProgressBarExtraction"
        Me.ProgressBarExtraction.Size = New System.Drawing.Size(336, 16)
        Me.ProgressBarExtraction.TabIndex = 1
        '
        'lblFeatureExtraction
        '
        Me.lblFeatureExtraction.AutoSize = True
        Me.lblFeatureExtraction.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFeatureExtraction.ForeColor = System.Drawing.Color.Black
        Me.lblFeatureExtraction.Location = New System.Drawing.Point(10, 27)
        Me.lblFeatureExtraction.Name = "lblFeatureExtraction"
        Me.lblFeatureExtraction.Size = New System.Drawing.Size(117, 12)
        Me.lblFeatureExtraction.TabIndex = 2
        Me.lblFeatureExtraction.Text = "Feature extraction"
        '
        'TextBoxMessage
        '
        Me.TextBoxMessage.Location = New System.Drawing.Point(0, 333)
        Me.TextBoxMessage.Multiline = True
        Me.TextBoxMessage.Name = "TextBoxMessage"
        Me.TextBoxMessage.ReadOnly = True
        Me.TextBoxMessage.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxMessage.Size = New System.Drawing.Size(482, 298)
        Me.TextBoxMessage.TabIndex = 3
        Me.TextBoxMessage.WordWrap = False
        '
        'lblLearning
        '
        Me.lblLearning.AutoSize = True
        Me.lblLearning.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLearning.Location = New System.Drawing.Point(10, 50)
        Me.lblLearning.Name = "lblLearning"
        Me.lblLearning.Size = New System.Drawing.Size(56, 12)
        Me.lblLearning.TabIndex = 4
        Me.lblLearning.Text = "Learning"
        '
        'FXTimer
        '
        Me.FXTimer.Interval = 10
        '
        'LearningTimer
        '
        Me.LearningTimer.Interval = 30
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(12, 637)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(137, 27)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Visible = False
        '
        'ProgressBarTestProgress
        '
        Me.ProgressBarTestProgress.Location = New System.Drawing.Point(133, 90)
        Me.ProgressBarTestProgress.Name = "ProgressBarTestProgress"
        Me.ProgressBarTestProgress.Size = New System.Drawing.Size(336, 16)
        Me.ProgressBarTestProgress.TabIndex = 6
        '
        'TextTrainStatus
        '
        Me.TextTrainStatus.Location = New System.Drawing.Point(133, 44)
        Me.TextTrainStatus.Multiline = True
        Me.TextTrainStatus.Name = "TextTrainStatus"
        Me.TextTrainStatus.ReadOnly = True
        Me.TextTrainStatus.Size = New System.Drawing.Size(336, 25)
        Me.TextTrainStatus.TabIndex = 7
        '
        'ProgressBarTrainProgress
        '
        Me.ProgressBarTrainProgress.Location = New System.Drawing.Point(133, 71)
        Me.ProgressBarTrainProgress.Name = "ProgressBarTrainProgress"
        Me.ProgressBarTrainProgress.Size = New System.Drawing.Size(336, 16)
        Me.ProgressBarTrainProgress.TabIndex = 8
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PictureBox1.Location = New System.Drawing.Point(0, 109)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(482, 222)
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'lblTraining
        '
        Me.lblTraining.AutoSize = True
        Me.lblTraining.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTraining.Location = New System.Drawing.Point(84, 72)
        Me.lblTraining.Name = "lblTraining"
        Me.lblTraining.Size = New System.Drawing.Size(46, 12)
        Me.lblTraining.TabIndex = 13
        Me.lblTraining.Text = "Training"
        '
        'lblTesting
        '
        Me.lblTesting.AutoSize = True
        Me.lblTesting.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTesting.Location = New System.Drawing.Point(84, 92)
        Me.lblTesting.Name = "lblTesting"
        Me.lblTesting.Size = New System.Drawing.Size(43, 12)
        Me.lblTesting.TabIndex = 14
        Me.lblTesting.Text = "Testing"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(84, 51)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(38, 12)
        Me.lblStatus.TabIndex = 15
        Me.lblStatus.Text = "Status"
        '
        'btnStop
        '
        Me.btnStop.Enabled = False
        Me.btnStop.Location = New System.Drawing.Point(12, 63)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(65, 24)
        Me.btnStop.TabIndex = 16
        Me.btnStop.Text = "Stop itteration"
        Me.btnStop.UseVisualStyleBackColor = True
        Me.btnStop.Visible = False
        '
        'txtLearnMessage
        '
        Me.txtLearnMessage.BackColor = System.Drawing.SystemColors.Info
        Me.txtLearnMessage.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLearnMessage.ForeColor = System.Drawing.Color.Red
        Me.txtLearnMessage.Location = New System.Drawing.Point(3, -1)
        Me.txtLearnMessage.Multiline = True
        Me.txtLearnMessage.Name = "txtLearnMessage"
        Me.txtLearnMessage.ReadOnly = True
        Me.txtLearnMessage.Size = New System.Drawing.Size(479, 25)
        Me.txtLearnMessage.TabIndex = 18
        Me.txtLearnMessage.Text = "[ATTENTION] DO NOT REMOVE EXTERNAL DRIVE"
        Me.txtLearnMessage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'learningFinishMessage
        '
        Me.learningFinishMessage.BackColor = System.Drawing.Color.Pink
        Me.learningFinishMessage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.learningFinishMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.8!, System.Drawing.FontStyle.Bold)
        Me.learningFinishMessage.ForeColor = System.Drawing.Color.Black
        Me.learningFinishMessage.Location = New System.Drawing.Point(54, 199)
        Me.learningFinishMessage.Multiline = True
        Me.learningFinishMessage.Name = "learningFinishMessage"
        Me.learningFinishMessage.ReadOnly = True
        Me.learningFinishMessage.Size = New System.Drawing.Size(361, 27)
        Me.learningFinishMessage.TabIndex = 19
        Me.learningFinishMessage.Text = "[ATTENTION] DO NOT REMOVE EXTERNAL DRIVE"
        Me.learningFinishMessage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.learningFinishMessage.Visible = False
        '
        'LearnProcForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(481, 672)
        Me.ControlBox = False
        Me.Controls.Add(Me.learningFinishMessage)
        Me.Controls.Add(Me.txtLearnMessage)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblTesting)
        Me.Controls.Add(Me.lblTraining)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ProgressBarTrainProgress)
        Me.Controls.Add(Me.TextTrainStatus)
        Me.Controls.Add(Me.ProgressBarTestProgress)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblLearning)
        Me.Controls.Add(Me.TextBoxMessage)
        Me.Controls.Add(Me.lblFeatureExtraction)
        Me.Controls.Add(Me.ProgressBarExtraction)
        Me.Controls.Add(Me.btnCansel)
        Me.Name = "LearnProcForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Auto learning"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCansel As System.Windows.Forms.Button
    Friend WithEvents ProgressBarExtraction As System.Windows.Forms.ProgressBar
    Friend WithEvents lblFeatureExtraction As System.Windows.Forms.Label
    Friend WithEvents TextBoxMessage As System.Windows.Forms.TextBox
    Friend WithEvents lblLearning As System.Windows.Forms.Label
    Friend WithEvents FXTimer As System.Windows.Forms.Timer
    Friend WithEvents LearningTimer As System.Windows.Forms.Timer
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ProgressBarTestProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents TextTrainStatus As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBarTrainProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTraining As System.Windows.Forms.Label
    Friend WithEvents lblTesting As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents txtLearnMessage As System.Windows.Forms.TextBox
    Friend WithEvents learningFinishMessage As System.Windows.Forms.TextBox
End Class
