<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetEditableState
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Form は Dispose をオーバーライドして、コンポーネントの一覧をクリーンアップします。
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
        Me.rdonotEditable = New FZ_CustomControl.RadioButtonEx
        Me.rdoEditable = New FZ_CustomControl.RadioButtonEx
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'rdonotEditable
        '
        Me.rdonotEditable.AutoSize = True
        Me.rdonotEditable.DataIdent = ""
        Me.rdonotEditable.DataType = FZ_CustomControl.DATATYPE.DATA_STRING
        Me.rdonotEditable.Location = New System.Drawing.Point(25, 48)
        Me.rdonotEditable.Name = "rdonotEditable"
        Me.rdonotEditable.RefreshWindow = Nothing
        Me.rdonotEditable.Size = New System.Drawing.Size(119, 16)
        Me.rdonotEditable.TabIndex = 1
        Me.rdonotEditable.TabStop = True
        Me.rdonotEditable.Text = "すべての編集を禁止"
        Me.rdonotEditable.TextIdent = ""
        Me.rdonotEditable.TransparentBackground = True
        Me.rdonotEditable.UnitNo = -1
        Me.rdonotEditable.UseVisualStyleBackColor = True
        Me.rdonotEditable.Value = -9999
        '
        'rdoEditable
        '
        Me.rdoEditable.AutoSize = True
        Me.rdoEditable.DataIdent = ""
        Me.rdoEditable.DataType = FZ_CustomControl.DATATYPE.DATA_STRING
        Me.rdoEditable.Location = New System.Drawing.Point(25, 23)
        Me.rdoEditable.Name = "rdoEditable"
        Me.rdoEditable.RefreshWindow = Nothing
        Me.rdoEditable.Size = New System.Drawing.Size(119, 16)
        Me.rdoEditable.TabIndex = 0
        Me.rdoEditable.TabStop = True
        Me.rdoEditable.Text = "すべての編集を許可"
        Me.rdoEditable.TextIdent = ""
        Me.rdoEditable.TransparentBackground = True
        Me.rdoEditable.UnitNo = -1
        Me.rdoEditable.UseVisualStyleBackColor = True
        Me.rdoEditable.Value = -9999
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdonotEditable)
        Me.GroupBox1.Controls.Add(Me.rdoEditable)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 77)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "編集許可設定"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(147, 103)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(233, 103)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'SetEditableState
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 155)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "SetEditableState"
        Me.Text = "SetEditableState"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rdonotEditable As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoEditable As FZ_CustomControl.RadioButtonEx
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
