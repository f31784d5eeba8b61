<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LineBrightControl
    Inherits System.Windows.Forms.UserControl

    'UserControlがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.grpLineBright = New FZ_CustomControl.GroupPanel()
        Me.chkLineBright = New FZ_CustomControl.CheckBoxEx()
        Me.stdPosition = New FZ_CustomControl.StandardSet()
        Me.grpLineBright.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpLineBright
        '
        Me.grpLineBright.Controls.Add(Me.chkLineBright)
        Me.grpLineBright.Controls.Add(Me.stdPosition)
        Me.grpLineBright.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpLineBright.FrameWidth = 2
        Me.grpLineBright.Location = New System.Drawing.Point(0, 0)
        Me.grpLineBright.Name = "grpLineBright"
        Me.grpLineBright.Size = New System.Drawing.Size(341, 110)
        Me.grpLineBright.TextIdent = ""
        Me.grpLineBright.TitleColor = System.Drawing.Color.Black
        Me.grpLineBright.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpLineBright.TitleText = "ラインブライト"
        Me.grpLineBright.TransparentBackground = True
        '
        'chkLineBright
        '
        Me.chkLineBright.DataIdent = ""
        Me.chkLineBright.DataType = FZ_CustomControl.DATATYPE.NUMERIC
        Me.chkLineBright.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkLineBright.Location = New System.Drawing.Point(10, 24)
        Me.chkLineBright.Name = "chkLineBright"
        Me.chkLineBright.RefreshWindow = Nothing
        Me.chkLineBright.Size = New System.Drawing.Size(165, 22)
        Me.chkLineBright.TabIndex = 0
        Me.chkLineBright.Text = "ラインブライト表示"
        Me.chkLineBright.TextIdent = ""
        Me.chkLineBright.UnitNo = -1
        Me.chkLineBright.ValueOff = 0
        Me.chkLineBright.ValueOn = 1
        '
        'stdPosition
        '
        Me.stdPosition.DataIdent = ""
        Me.stdPosition.DataIdentPosX = ""
        Me.stdPosition.DataIdentPosY = ""
        Me.stdPosition.DataType = FZ_CustomControl.DATATYPE.NUMERIC
        Me.stdPosition.DecimalDigits = 0
        Me.stdPosition.Enabled = False
        Me.stdPosition.ImageWindow = Nothing
        Me.stdPosition.Interval = 100
        Me.stdPosition.Location = New System.Drawing.Point(120, 13)
        Me.stdPosition.MaxX = 9999.0R
        Me.stdPosition.MaxY = 9999.0R
        Me.stdPosition.MinX = 0.0R
        Me.stdPosition.MinY = 0.0R
        Me.stdPosition.Name = "stdPosition"
        Me.stdPosition.Position = New System.Drawing.Point(0, 0)
        Me.stdPosition.PositionX = 0.0R
        Me.stdPosition.PositionY = 0.0R
        Me.stdPosition.PushChange = 1.0R
        Me.stdPosition.PushMargin = 500
        Me.stdPosition.RefreshWindow = Nothing
        Me.stdPosition.Size = New System.Drawing.Size(215, 90)
        Me.stdPosition.StopChangeEvent = True
        Me.stdPosition.TabIndex = 1
        Me.stdPosition.Text = "StandardSet1"
        Me.stdPosition.TextIdent = ""
        Me.stdPosition.TransparentBackground = True
        Me.stdPosition.UnitNo = -1
        '
        'LineBrightControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.grpLineBright)
        Me.Name = "LineBrightControl"
        Me.Size = New System.Drawing.Size(341, 110)
        Me.grpLineBright.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpLineBright As FZ_CustomControl.GroupPanel
    Friend WithEvents chkLineBright As FZ_CustomControl.CheckBoxEx
    Friend WithEvents stdPosition As FZ_CustomControl.StandardSet

End Class
