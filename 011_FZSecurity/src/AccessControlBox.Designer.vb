<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccessControlBox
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
        Me.chkUg0 = New FZ_CustomControl.CheckBoxEx
        Me.chkUg1 = New FZ_CustomControl.CheckBoxEx
        Me.chkUg2 = New FZ_CustomControl.CheckBoxEx
        Me.chkUg3 = New FZ_CustomControl.CheckBoxEx
        Me.chkUg4 = New FZ_CustomControl.CheckBoxEx
        Me.chkUg5 = New FZ_CustomControl.CheckBoxEx
        Me.chkUg6 = New FZ_CustomControl.CheckBoxEx
        Me.chkUg7 = New FZ_CustomControl.CheckBoxEx
        Me.chkTarget = New FZ_CustomControl.CheckBoxEx
        Me.SuspendLayout()
        '
        'chkUg0
        '
        Me.chkUg0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUg0.Checked = True
        Me.chkUg0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUg0.DataIdent = ""
        Me.chkUg0.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkUg0.Enabled = False
        Me.chkUg0.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkUg0.Location = New System.Drawing.Point(317, 3)
        Me.chkUg0.Name = "chkUg0"
        Me.chkUg0.RefreshWindow = Nothing
        Me.chkUg0.Size = New System.Drawing.Size(20, 20)
        Me.chkUg0.TabIndex = 1
        Me.chkUg0.Tag = "1"
        Me.chkUg0.TextIdent = ""
        Me.chkUg0.UnitNo = -1
        Me.chkUg0.ValueOff = 0
        Me.chkUg0.ValueOn = 1
        '
        'chkUg1
        '
        Me.chkUg1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUg1.DataIdent = ""
        Me.chkUg1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkUg1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkUg1.Location = New System.Drawing.Point(372, 3)
        Me.chkUg1.Name = "chkUg1"
        Me.chkUg1.RefreshWindow = Nothing
        Me.chkUg1.Size = New System.Drawing.Size(20, 20)
        Me.chkUg1.TabIndex = 3
        Me.chkUg1.Tag = "2"
        Me.chkUg1.TextIdent = ""
        Me.chkUg1.UnitNo = -1
        Me.chkUg1.ValueOff = 0
        Me.chkUg1.ValueOn = 1
        '
        'chkUg2
        '
        Me.chkUg2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUg2.DataIdent = ""
        Me.chkUg2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkUg2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkUg2.Location = New System.Drawing.Point(427, 3)
        Me.chkUg2.Name = "chkUg2"
        Me.chkUg2.RefreshWindow = Nothing
        Me.chkUg2.Size = New System.Drawing.Size(20, 20)
        Me.chkUg2.TabIndex = 4
        Me.chkUg2.Tag = "4"
        Me.chkUg2.TextIdent = ""
        Me.chkUg2.UnitNo = -1
        Me.chkUg2.ValueOff = 0
        Me.chkUg2.ValueOn = 1
        '
        'chkUg3
        '
        Me.chkUg3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUg3.DataIdent = ""
        Me.chkUg3.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkUg3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkUg3.Location = New System.Drawing.Point(482, 3)
        Me.chkUg3.Name = "chkUg3"
        Me.chkUg3.RefreshWindow = Nothing
        Me.chkUg3.Size = New System.Drawing.Size(20, 20)
        Me.chkUg3.TabIndex = 5
        Me.chkUg3.Tag = "8"
        Me.chkUg3.TextIdent = ""
        Me.chkUg3.UnitNo = -1
        Me.chkUg3.ValueOff = 0
        Me.chkUg3.ValueOn = 1
        '
        'chkUg4
        '
        Me.chkUg4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUg4.DataIdent = ""
        Me.chkUg4.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkUg4.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkUg4.Location = New System.Drawing.Point(537, 3)
        Me.chkUg4.Name = "chkUg4"
        Me.chkUg4.RefreshWindow = Nothing
        Me.chkUg4.Size = New System.Drawing.Size(20, 20)
        Me.chkUg4.TabIndex = 6
        Me.chkUg4.Tag = "16"
        Me.chkUg4.TextIdent = ""
        Me.chkUg4.UnitNo = -1
        Me.chkUg4.ValueOff = 0
        Me.chkUg4.ValueOn = 1
        '
        'chkUg5
        '
        Me.chkUg5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUg5.DataIdent = ""
        Me.chkUg5.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkUg5.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkUg5.Location = New System.Drawing.Point(592, 3)
        Me.chkUg5.Name = "chkUg5"
        Me.chkUg5.RefreshWindow = Nothing
        Me.chkUg5.Size = New System.Drawing.Size(20, 20)
        Me.chkUg5.TabIndex = 7
        Me.chkUg5.Tag = "32"
        Me.chkUg5.TextIdent = ""
        Me.chkUg5.UnitNo = -1
        Me.chkUg5.ValueOff = 0
        Me.chkUg5.ValueOn = 1
        '
        'chkUg6
        '
        Me.chkUg6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUg6.DataIdent = ""
        Me.chkUg6.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkUg6.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkUg6.Location = New System.Drawing.Point(647, 3)
        Me.chkUg6.Name = "chkUg6"
        Me.chkUg6.RefreshWindow = Nothing
        Me.chkUg6.Size = New System.Drawing.Size(20, 20)
        Me.chkUg6.TabIndex = 8
        Me.chkUg6.Tag = "64"
        Me.chkUg6.TextIdent = ""
        Me.chkUg6.UnitNo = -1
        Me.chkUg6.ValueOff = 0
        Me.chkUg6.ValueOn = 1
        '
        'chkUg7
        '
        Me.chkUg7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUg7.DataIdent = ""
        Me.chkUg7.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkUg7.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkUg7.Location = New System.Drawing.Point(702, 3)
        Me.chkUg7.Name = "chkUg7"
        Me.chkUg7.RefreshWindow = Nothing
        Me.chkUg7.Size = New System.Drawing.Size(20, 20)
        Me.chkUg7.TabIndex = 9
        Me.chkUg7.Tag = "128"
        Me.chkUg7.TextIdent = ""
        Me.chkUg7.UnitNo = -1
        Me.chkUg7.ValueOff = 0
        Me.chkUg7.ValueOn = 1
        '
        'chkTarget
        '
        Me.chkTarget.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTarget.DataIdent = ""
        Me.chkTarget.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkTarget.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkTarget.Location = New System.Drawing.Point(3, 3)
        Me.chkTarget.Name = "chkTarget"
        Me.chkTarget.RefreshWindow = Nothing
        Me.chkTarget.Size = New System.Drawing.Size(312, 20)
        Me.chkTarget.TabIndex = 10
        Me.chkTarget.Tag = "1"
        Me.chkTarget.TextIdent = ""
        Me.chkTarget.UnitNo = -1
        Me.chkTarget.ValueOff = 0
        Me.chkTarget.ValueOn = 1
        '
        'AccessControlBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.chkTarget)
        Me.Controls.Add(Me.chkUg7)
        Me.Controls.Add(Me.chkUg6)
        Me.Controls.Add(Me.chkUg5)
        Me.Controls.Add(Me.chkUg4)
        Me.Controls.Add(Me.chkUg3)
        Me.Controls.Add(Me.chkUg2)
        Me.Controls.Add(Me.chkUg1)
        Me.Controls.Add(Me.chkUg0)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.Name = "AccessControlBox"
        Me.Size = New System.Drawing.Size(753, 26)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkUg0 As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chkUg1 As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chkUg2 As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chkUg3 As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chkUg4 As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chkUg5 As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chkUg6 As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chkUg7 As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chkTarget As FZ_CustomControl.CheckBoxEx

End Class
