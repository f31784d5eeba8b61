<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EntryListAddForm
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
        Me.lineNo = New System.Windows.Forms.NumericUpDown
        Me.IpAdOct4 = New System.Windows.Forms.NumericUpDown
        Me.IpAdOct3 = New System.Windows.Forms.NumericUpDown
        Me.IpAdOct2 = New System.Windows.Forms.NumericUpDown
        Me.IpAdOct1 = New System.Windows.Forms.NumericUpDown
        Me.btnAlloff = New System.Windows.Forms.Button
        Me.btnAllOn = New System.Windows.Forms.Button
        Me.DgvRealList = New System.Windows.Forms.DataGridView
        Me.RBtnManual = New System.Windows.Forms.RadioButton
        Me.RBtnNetwork = New System.Windows.Forms.RadioButton
        Me.Button1 = New System.Windows.Forms.Button
        Me.BtnUpdate = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelEx2 = New System.Windows.Forms.Label
        Me.LabelEx1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.BtnOk = New System.Windows.Forms.Button
        Me.BtnCansel = New System.Windows.Forms.Button
        CType(Me.lineNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IpAdOct4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IpAdOct3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IpAdOct2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IpAdOct1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvRealList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lineNo
        '
        Me.lineNo.Location = New System.Drawing.Point(127, 55)
        Me.lineNo.Name = "lineNo"
        Me.lineNo.Size = New System.Drawing.Size(53, 19)
        Me.lineNo.TabIndex = 16
        '
        'IpAdOct4
        '
        Me.IpAdOct4.Location = New System.Drawing.Point(362, 15)
        Me.IpAdOct4.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.IpAdOct4.Name = "IpAdOct4"
        Me.IpAdOct4.Size = New System.Drawing.Size(58, 19)
        Me.IpAdOct4.TabIndex = 15
        '
        'IpAdOct3
        '
        Me.IpAdOct3.Location = New System.Drawing.Point(283, 15)
        Me.IpAdOct3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.IpAdOct3.Name = "IpAdOct3"
        Me.IpAdOct3.Size = New System.Drawing.Size(51, 19)
        Me.IpAdOct3.TabIndex = 14
        '
        'IpAdOct2
        '
        Me.IpAdOct2.Location = New System.Drawing.Point(203, 15)
        Me.IpAdOct2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.IpAdOct2.Name = "IpAdOct2"
        Me.IpAdOct2.Size = New System.Drawing.Size(56, 19)
        Me.IpAdOct2.TabIndex = 13
        '
        'IpAdOct1
        '
        Me.IpAdOct1.Location = New System.Drawing.Point(127, 15)
        Me.IpAdOct1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.IpAdOct1.Name = "IpAdOct1"
        Me.IpAdOct1.Size = New System.Drawing.Size(53, 19)
        Me.IpAdOct1.TabIndex = 12
        Me.IpAdOct1.Value = New Decimal(New Integer() {196, 0, 0, 0})
        '
        'btnAlloff
        '
        Me.btnAlloff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAlloff.Location = New System.Drawing.Point(85, 302)
        Me.btnAlloff.Name = "btnAlloff"
        Me.btnAlloff.Size = New System.Drawing.Size(65, 27)
        Me.btnAlloff.TabIndex = 17
        Me.btnAlloff.Text = "Cancel all"
        Me.btnAlloff.UseVisualStyleBackColor = True
        '
        'btnAllOn
        '
        Me.btnAllOn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAllOn.Location = New System.Drawing.Point(20, 302)
        Me.btnAllOn.Name = "btnAllOn"
        Me.btnAllOn.Size = New System.Drawing.Size(65, 27)
        Me.btnAllOn.TabIndex = 16
        Me.btnAllOn.Text = "Select all"
        Me.btnAllOn.UseVisualStyleBackColor = True
        '
        'DgvRealList
        '
        Me.DgvRealList.AllowUserToAddRows = False
        Me.DgvRealList.AllowUserToResizeColumns = False
        Me.DgvRealList.AllowUserToResizeRows = False
        Me.DgvRealList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvRealList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvRealList.Location = New System.Drawing.Point(18, 13)
        Me.DgvRealList.Name = "DgvRealList"
        Me.DgvRealList.RowHeadersVisible = False
        Me.DgvRealList.RowTemplate.Height = 21
        Me.DgvRealList.Size = New System.Drawing.Size(424, 283)
        Me.DgvRealList.TabIndex = 6
        Me.DgvRealList.TabStop = False
        '
        'RBtnManual
        '
        Me.RBtnManual.AutoSize = True
        Me.RBtnManual.Location = New System.Drawing.Point(14, 14)
        Me.RBtnManual.Name = "RBtnManual"
        Me.RBtnManual.Size = New System.Drawing.Size(137, 16)
        Me.RBtnManual.TabIndex = 10
        Me.RBtnManual.TabStop = True
        Me.RBtnManual.Text = "Individual registration "
        Me.RBtnManual.UseVisualStyleBackColor = True
        '
        'RBtnNetwork
        '
        Me.RBtnNetwork.AutoSize = True
        Me.RBtnNetwork.Location = New System.Drawing.Point(14, 140)
        Me.RBtnNetwork.Name = "RBtnNetwork"
        Me.RBtnNetwork.Size = New System.Drawing.Size(127, 16)
        Me.RBtnNetwork.TabIndex = 11
        Me.RBtnNetwork.TabStop = True
        Me.RBtnNetwork.Text = "Network registration"
        Me.RBtnNetwork.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(452, 60)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(94, 40)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "Set Network"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'BtnUpdate
        '
        Me.BtnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnUpdate.Location = New System.Drawing.Point(452, 14)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(94, 40)
        Me.BtnUpdate.TabIndex = 19
        Me.BtnUpdate.Text = "Refresh"
        Me.BtnUpdate.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.LabelEx2)
        Me.Panel1.Controls.Add(Me.LabelEx1)
        Me.Panel1.Controls.Add(Me.lineNo)
        Me.Panel1.Controls.Add(Me.IpAdOct2)
        Me.Panel1.Controls.Add(Me.IpAdOct4)
        Me.Panel1.Controls.Add(Me.IpAdOct3)
        Me.Panel1.Controls.Add(Me.IpAdOct1)
        Me.Panel1.Location = New System.Drawing.Point(14, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(558, 89)
        Me.Panel1.TabIndex = 12
        '
        'LabelEx2
        '
        Me.LabelEx2.AutoSize = True
        Me.LabelEx2.Location = New System.Drawing.Point(23, 60)
        Me.LabelEx2.Name = "LabelEx2"
        Me.LabelEx2.Size = New System.Drawing.Size(60, 12)
        Me.LabelEx2.TabIndex = 18
        Me.LabelEx2.Text = "Line No.   :"
        '
        'LabelEx1
        '
        Me.LabelEx1.AutoSize = True
        Me.LabelEx1.Location = New System.Drawing.Point(21, 16)
        Me.LabelEx1.Name = "LabelEx1"
        Me.LabelEx1.Size = New System.Drawing.Size(67, 12)
        Me.LabelEx1.TabIndex = 17
        Me.LabelEx1.Text = "IPAddress  :"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.BtnUpdate)
        Me.Panel2.Controls.Add(Me.DgvRealList)
        Me.Panel2.Controls.Add(Me.btnAllOn)
        Me.Panel2.Controls.Add(Me.btnAlloff)
        Me.Panel2.Location = New System.Drawing.Point(14, 164)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(558, 335)
        Me.Panel2.TabIndex = 13
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BtnOk.Location = New System.Drawing.Point(184, 505)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(93, 46)
        Me.BtnOk.TabIndex = 14
        Me.BtnOk.Text = "OK"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'BtnCansel
        '
        Me.BtnCansel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BtnCansel.Location = New System.Drawing.Point(298, 505)
        Me.BtnCansel.Name = "BtnCansel"
        Me.BtnCansel.Size = New System.Drawing.Size(93, 46)
        Me.BtnCansel.TabIndex = 15
        Me.BtnCansel.Text = "Cancel"
        Me.BtnCansel.UseVisualStyleBackColor = True
        '
        'EntryListAddForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(584, 561)
        Me.Controls.Add(Me.BtnCansel)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.RBtnNetwork)
        Me.Controls.Add(Me.RBtnManual)
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "EntryListAddForm"
        Me.Text = "Network connection actual machine addition"
        CType(Me.lineNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IpAdOct4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IpAdOct3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IpAdOct2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IpAdOct1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvRealList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DgvRealList As System.Windows.Forms.DataGridView
    Friend WithEvents RBtnManual As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnNetwork As System.Windows.Forms.RadioButton
    Friend WithEvents IpAdOct1 As System.Windows.Forms.NumericUpDown
    Public WithEvents lineNo As System.Windows.Forms.NumericUpDown
    Friend WithEvents IpAdOct4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents IpAdOct3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents IpAdOct2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnAlloff As System.Windows.Forms.Button
    Friend WithEvents btnAllOn As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelEx2 As System.Windows.Forms.Label
    Friend WithEvents LabelEx1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnCansel As System.Windows.Forms.Button
End Class
