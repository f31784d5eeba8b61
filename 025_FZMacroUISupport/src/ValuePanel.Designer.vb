<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ValuePanel
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupPanel1 = New FZ_CustomControl.GroupPanel
        Me.lblIndex = New FZ_CustomControl.LabelEx
        Me.cboxVariable = New System.Windows.Forms.ComboBox
        Me.valIndex = New FZ_CustomControl.ValueSetControl
        Me.txtConst = New FZ_CustomControl.SoftKeyboard2
        Me.rbtnConst = New FZ_CustomControl.RadioButtonEx
        Me.rbtnVariable = New FZ_CustomControl.RadioButtonEx
        Me.GroupPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Controls.Add(Me.lblIndex)
        Me.GroupPanel1.Controls.Add(Me.cboxVariable)
        Me.GroupPanel1.Controls.Add(Me.valIndex)
        Me.GroupPanel1.Controls.Add(Me.txtConst)
        Me.GroupPanel1.Controls.Add(Me.rbtnConst)
        Me.GroupPanel1.Controls.Add(Me.rbtnVariable)
        Me.GroupPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel1.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel1.FrameWidth = 2
        Me.GroupPanel1.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(411, 105)
        Me.GroupPanel1.TextIdent = ""
        Me.GroupPanel1.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel1.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel1.TitleText = "Title"
        Me.GroupPanel1.TransparentBackground = False
        '
        'lblIndex
        '
        Me.lblIndex.DataIdent = ""
        Me.lblIndex.DataType = FZ_CustomControl.DATATYPE.Int32
        Me.lblIndex.Location = New System.Drawing.Point(99, 71)
        Me.lblIndex.Name = "lblIndex"
        Me.lblIndex.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblIndex.RefreshWindow = Nothing
        Me.lblIndex.Size = New System.Drawing.Size(98, 20)
        Me.lblIndex.StopChangeEvent = True
        Me.lblIndex.TabIndex = 6
        Me.lblIndex.Text = "Index"
        Me.lblIndex.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblIndex.TextIdent = ""
        Me.lblIndex.TransparentBackground = True
        Me.lblIndex.UnitNo = -1
        '
        'cboxVariable
        '
        Me.cboxVariable.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cboxVariable.Location = New System.Drawing.Point(210, 41)
        Me.cboxVariable.Name = "cboxVariable"
        Me.cboxVariable.Size = New System.Drawing.Size(185, 20)
        Me.cboxVariable.TabIndex = 5
        '
        'valIndex
        '
        Me.valIndex.AdjustMode = FZ_CustomControl.ARRAYSTYLE.Coincide
        Me.valIndex.DataIdent = ""
        Me.valIndex.DataType = FZ_CustomControl.DATATYPE.Int32
        Me.valIndex.DecimalDigits = 0
        Me.valIndex.Interval = 100
        Me.valIndex.Location = New System.Drawing.Point(210, 67)
        Me.valIndex.MaxValue = 999
        Me.valIndex.MinValue = -1
        Me.valIndex.Name = "valIndex"
        Me.valIndex.PushChange = 1
        Me.valIndex.PushMargin = 500
        Me.valIndex.RefreshWindow = Nothing
        Me.valIndex.Size = New System.Drawing.Size(185, 25)
        Me.valIndex.StopChangeEvent = True
        Me.valIndex.TabIndex = 4
        Me.valIndex.Text = "ValueSetControl1"
        Me.valIndex.TextIdent = ""
        Me.valIndex.TransparentBackground = True
        Me.valIndex.UnitNo = -1
        Me.valIndex.Value = 0
        '
        'txtConst
        '
        Me.txtConst.Caption = " "
        Me.txtConst.DataIdent = ""
        Me.txtConst.DataType = FZ_CustomControl.DATATYPE.Int32
        Me.txtConst.ForFileName = False
        Me.txtConst.JapaneseEnabled = True
        Me.txtConst.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.txtConst.Location = New System.Drawing.Point(12, 41)
        Me.txtConst.MaxLength = 255
        Me.txtConst.MinLength = 0
        Me.txtConst.MultiLine = False
        Me.txtConst.Name = "txtConst"
        Me.txtConst.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtConst.ReadOnly = False
        Me.txtConst.RefreshWindow = Nothing
        Me.txtConst.Size = New System.Drawing.Size(185, 20)
        Me.txtConst.StopChangeEvent = True
        Me.txtConst.TabIndex = 3
        Me.txtConst.Text = "SoftKeyboard1"
        Me.txtConst.TextIdent = ""
        Me.txtConst.TextIdentCaption = ""
        Me.txtConst.TextString = ""
        Me.txtConst.TransparentBackground = True
        Me.txtConst.UnitNo = -1
        '
        'rbtnConst
        '
        Me.rbtnConst.Checked = True
        Me.rbtnConst.DataIdent = ""
        Me.rbtnConst.DataType = FZ_CustomControl.DATATYPE.Int32
        Me.rbtnConst.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rbtnConst.Location = New System.Drawing.Point(10, 19)
        Me.rbtnConst.Name = "rbtnConst"
        Me.rbtnConst.RefreshWindow = Nothing
        Me.rbtnConst.Size = New System.Drawing.Size(160, 21)
        Me.rbtnConst.TabIndex = 2
        Me.rbtnConst.Text = "Const"
        Me.rbtnConst.TextIdent = ""
        Me.rbtnConst.TransparentBackground = True
        Me.rbtnConst.UnitNo = -1
        Me.rbtnConst.Value = -9999
        '
        'rbtnVariable
        '
        Me.rbtnVariable.DataIdent = ""
        Me.rbtnVariable.DataType = FZ_CustomControl.DATATYPE.Int32
        Me.rbtnVariable.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rbtnVariable.Location = New System.Drawing.Point(208, 19)
        Me.rbtnVariable.Name = "rbtnVariable"
        Me.rbtnVariable.RefreshWindow = Nothing
        Me.rbtnVariable.Size = New System.Drawing.Size(160, 21)
        Me.rbtnVariable.TabIndex = 1
        Me.rbtnVariable.TabStop = False
        Me.rbtnVariable.Text = "Variable "
        Me.rbtnVariable.TextIdent = ""
        Me.rbtnVariable.TransparentBackground = True
        Me.rbtnVariable.UnitNo = -1
        Me.rbtnVariable.Value = -9999
        '
        'ValuePanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.GroupPanel1)
        Me.Name = "ValuePanel"
        Me.Size = New System.Drawing.Size(411, 105)
        Me.GroupPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupPanel1 As FZ_CustomControl.GroupPanel
    Friend WithEvents rbtnConst As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rbtnVariable As FZ_CustomControl.RadioButtonEx
    Friend WithEvents txtConst As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents valIndex As FZ_CustomControl.ValueSetControl
    Friend WithEvents cboxVariable As System.Windows.Forms.ComboBox
    Friend WithEvents lblIndex As FZ_CustomControl.LabelEx

End Class
