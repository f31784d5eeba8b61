<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DispOptionForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.btnClose = New FZ_CustomControl.ImageButton
        Me.ckbInvisibleChar = New FZ_CustomControl.CheckBoxEx
        Me.ckbHightInfo = New FZ_CustomControl.CheckBoxEx
        Me.ckbRowHeader = New FZ_CustomControl.CheckBoxEx
        Me.ckbRuler = New FZ_CustomControl.CheckBoxEx
        Me.grpDispOption = New FZ_CustomControl.GroupPanel
        Me.grpDispOption.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.BorderColor = System.Drawing.Color.Empty
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = FZ_CustomControl.DATATYPE.Read
        Me.btnClose.DropDownMenu = Nothing
        Me.btnClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnClose.Icon = Nothing
        Me.btnClose.IconDisabled = Nothing
        Me.btnClose.ImageDisabled = Nothing
        Me.btnClose.ImageEnabledOFF = Nothing
        Me.btnClose.ImageEnabledON = Nothing
        Me.btnClose.Location = New System.Drawing.Point(282, 162)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RefreshWindow = Nothing
        Me.btnClose.Size = New System.Drawing.Size(80, 40)
        Me.btnClose.StopChangeEvent = True
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextIdent = ""
        Me.btnClose.TransparentBackground = True
        Me.btnClose.UnitNo = -1
        '
        'ckbInvisibleChar
        '
        Me.ckbInvisibleChar.DataIdent = ""
        Me.ckbInvisibleChar.DataType = FZ_CustomControl.DATATYPE.Read
        Me.ckbInvisibleChar.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ckbInvisibleChar.Location = New System.Drawing.Point(26, 54)
        Me.ckbInvisibleChar.Name = "ckbInvisibleChar"
        Me.ckbInvisibleChar.RefreshWindow = Nothing
        Me.ckbInvisibleChar.Size = New System.Drawing.Size(300, 21)
        Me.ckbInvisibleChar.TabIndex = 95
        Me.ckbInvisibleChar.Text = "不可視文字表示"
        Me.ckbInvisibleChar.TextIdent = ""
        Me.ckbInvisibleChar.UnitNo = -1
        Me.ckbInvisibleChar.ValueOff = 0
        Me.ckbInvisibleChar.ValueOn = 1
        '
        'ckbHightInfo
        '
        Me.ckbHightInfo.DataIdent = ""
        Me.ckbHightInfo.DataType = FZ_CustomControl.DATATYPE.Read
        Me.ckbHightInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ckbHightInfo.Location = New System.Drawing.Point(26, 27)
        Me.ckbHightInfo.Name = "ckbHightInfo"
        Me.ckbHightInfo.RefreshWindow = Nothing
        Me.ckbHightInfo.Size = New System.Drawing.Size(300, 21)
        Me.ckbHightInfo.TabIndex = 94
        Me.ckbHightInfo.Text = "強調色表示"
        Me.ckbHightInfo.TextIdent = ""
        Me.ckbHightInfo.UnitNo = -1
        Me.ckbHightInfo.ValueOff = 0
        Me.ckbHightInfo.ValueOn = 1
        '
        'ckbRowHeader
        '
        Me.ckbRowHeader.DataIdent = ""
        Me.ckbRowHeader.DataType = FZ_CustomControl.DATATYPE.Read
        Me.ckbRowHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ckbRowHeader.Location = New System.Drawing.Point(26, 108)
        Me.ckbRowHeader.Name = "ckbRowHeader"
        Me.ckbRowHeader.RefreshWindow = Nothing
        Me.ckbRowHeader.Size = New System.Drawing.Size(300, 21)
        Me.ckbRowHeader.TabIndex = 93
        Me.ckbRowHeader.Text = "行番号表示"
        Me.ckbRowHeader.TextIdent = ""
        Me.ckbRowHeader.UnitNo = -1
        Me.ckbRowHeader.ValueOff = 0
        Me.ckbRowHeader.ValueOn = 1
        '
        'ckbRuler
        '
        Me.ckbRuler.DataIdent = ""
        Me.ckbRuler.DataType = FZ_CustomControl.DATATYPE.Read
        Me.ckbRuler.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ckbRuler.Location = New System.Drawing.Point(26, 81)
        Me.ckbRuler.Name = "ckbRuler"
        Me.ckbRuler.RefreshWindow = Nothing
        Me.ckbRuler.Size = New System.Drawing.Size(300, 21)
        Me.ckbRuler.TabIndex = 92
        Me.ckbRuler.Text = "ルーラー表示"
        Me.ckbRuler.TextIdent = ""
        Me.ckbRuler.UnitNo = -1
        Me.ckbRuler.ValueOff = 0
        Me.ckbRuler.ValueOn = 1
        '
        'grpDispOption
        '
        Me.grpDispOption.Controls.Add(Me.ckbHightInfo)
        Me.grpDispOption.Controls.Add(Me.ckbInvisibleChar)
        Me.grpDispOption.Controls.Add(Me.ckbRuler)
        Me.grpDispOption.Controls.Add(Me.ckbRowHeader)
        Me.grpDispOption.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpDispOption.FrameWidth = 2
        Me.grpDispOption.Location = New System.Drawing.Point(8, 4)
        Me.grpDispOption.Name = "grpDispOption"
        Me.grpDispOption.Size = New System.Drawing.Size(359, 153)
        Me.grpDispOption.TextIdent = ""
        Me.grpDispOption.TitleColor = System.Drawing.Color.Black
        Me.grpDispOption.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpDispOption.TitleText = "Disp Option"
        Me.grpDispOption.TransparentBackground = False
        '
        'DispOptionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(375, 212)
        Me.Controls.Add(Me.grpDispOption)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DispOptionForm"
        Me.Text = "Disp Option"
        Me.grpDispOption.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As FZ_CustomControl.ImageButton
    Friend WithEvents ckbInvisibleChar As FZ_CustomControl.CheckBoxEx
    Friend WithEvents ckbHightInfo As FZ_CustomControl.CheckBoxEx
    Friend WithEvents ckbRowHeader As FZ_CustomControl.CheckBoxEx
    Friend WithEvents ckbRuler As FZ_CustomControl.CheckBoxEx
    Friend WithEvents grpDispOption As FZ_CustomControl.GroupPanel
End Class
