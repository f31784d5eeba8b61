<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LimitSetDialog
  Inherits ProcItemForm.ProcItemForm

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
    Me.btnCancel = New System.Windows.Forms.Button()
    Me.btnOk = New System.Windows.Forms.Button()
    Me.limValue = New FZ_CustomControl.LimitBox()
    Me.limSlider = New FZ_CustomControl.LimitSlider()
    Me.SuspendLayout()
    '
    'btnCancel
    '
    Me.btnCancel.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
    Me.btnCancel.Location = New System.Drawing.Point(235, 95)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(80, 40)
    Me.btnCancel.TabIndex = 9
    Me.btnCancel.Text = "Cancel"
    Me.btnCancel.UseVisualStyleBackColor = True
    '
    'btnOk
    '
    Me.btnOk.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
    Me.btnOk.Location = New System.Drawing.Point(147, 95)
    Me.btnOk.Name = "btnOk"
    Me.btnOk.Size = New System.Drawing.Size(80, 40)
    Me.btnOk.TabIndex = 8
    Me.btnOk.Text = "OK"
    Me.btnOk.UseVisualStyleBackColor = True
    '
    'limValue
    '
    Me.limValue.ArrayMode = FZ_CustomControl.ARRAYSTYLE.NONE
    Me.limValue.BackColor = System.Drawing.Color.White
    Me.limValue.DataIdent = ""
    Me.limValue.DataIdentLow = ""
    Me.limValue.DataIdentUpp = ""
    Me.limValue.DataType = FZ_CustomControl.DATATYPE.DOUBLEVALUE
    Me.limValue.DecimalDigits = 0
    Me.limValue.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
    Me.limValue.Location = New System.Drawing.Point(8, 8)
    Me.limValue.LowValue = -9999999.9990000002R
    Me.limValue.MaxValue = 999999999.0R
    Me.limValue.MinValue = -999999999.0R
    Me.limValue.Name = "limValue"
    Me.limValue.RefreshWindow = Nothing
    Me.limValue.Size = New System.Drawing.Size(307, 20)
    Me.limValue.StopChangeEvent = True
    Me.limValue.TabIndex = 10
    Me.limValue.Text = "LimitBox1"
    Me.limValue.TextIdent = ""
    Me.limValue.TransparentBackground = True
    Me.limValue.UnitNo = -1
    Me.limValue.UppValue = 9999999.999000001R
    '
    'limSlider
    '
    Me.limSlider.ArrayMode = FZ_CustomControl.ARRAYSTYLE.NONE
    Me.limSlider.BackColor = System.Drawing.SystemColors.Control
    Me.limSlider.DataIdent = ""
    Me.limSlider.DataIdentLow = ""
    Me.limSlider.DataIdentUpp = ""
    Me.limSlider.DataType = FZ_CustomControl.DATATYPE.DOUBLEVALUE
    Me.limSlider.DecimalDigits = 0
    Me.limSlider.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
    Me.limSlider.Interval = 100
    Me.limSlider.LargeChange = 10.0R
    Me.limSlider.Location = New System.Drawing.Point(8, 8)
    Me.limSlider.LowValue = 0R
    Me.limSlider.MaxValue = 999999999.0R
    Me.limSlider.MinValue = -999999999.0R
    Me.limSlider.Name = "limSlider"
    Me.limSlider.PushMargin = 500
    Me.limSlider.RefreshWindow = Nothing
    Me.limSlider.Size = New System.Drawing.Size(307, 80)
    Me.limSlider.SliderPosReverse = False
    Me.limSlider.SliderStyle = FZ_CustomControl.ARRAYSTYLE.NONE
    Me.limSlider.SmallChange = 1.0R
    Me.limSlider.StopChangeEvent = True
    Me.limSlider.TabIndex = 11
    Me.limSlider.TextIdent = ""
    Me.limSlider.TickFrequency = 25.0R
    Me.limSlider.TickStyle = System.Windows.Forms.TickStyle.BottomRight
    Me.limSlider.TransparentBackground = True
    Me.limSlider.UnitNo = -1
    Me.limSlider.UppValue = 255.0R
    '
    'LimitSetDialog
    '
    Me.AcceptButton = Me.btnOk
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(324, 145)
    Me.ControlBox = False
    Me.Controls.Add(Me.limSlider)
    Me.Controls.Add(Me.limValue)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnOk)
    Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Name = "LimitSetDialog"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "LimitSetDialog"
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents btnOk As System.Windows.Forms.Button
  Friend WithEvents limValue As FZ_CustomControl.LimitBox
  Friend WithEvents limSlider As FZ_CustomControl.LimitSlider
End Class
