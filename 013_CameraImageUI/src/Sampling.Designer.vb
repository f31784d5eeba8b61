<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sampling
    Inherits FZ_FormBase.FZ_FormBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sampling))
        Me.pnlReal = New FZ_CustomControl.GroupPanel
        Me.psReal = New FZ_CustomControl.PointSetControl
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.pnlReal.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlReal
        '
        Me.pnlReal.Controls.Add(Me.psReal)
        Me.pnlReal.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlReal.FrameWidth = 2
        Me.pnlReal.Location = New System.Drawing.Point(3, 3)
        Me.pnlReal.Name = "pnlReal"
        Me.pnlReal.Size = New System.Drawing.Size(332, 127)
        Me.pnlReal.TextIdent = ""
        Me.pnlReal.TitleColor = System.Drawing.Color.Black
        Me.pnlReal.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlReal.TitleText = "実座標"
        Me.pnlReal.TransparentBackground = False
        '
        'psReal
        '
        Me.psReal.DataIdent = ""
        Me.psReal.DataIdentPosX = ""
        Me.psReal.DataIdentPosY = ""
        Me.psReal.DataType = FZ_CustomControl.DATATYPE.DATA_NONE
        Me.psReal.DecimalDigits = 4
        Me.psReal.Interval = 100
        Me.psReal.Location = New System.Drawing.Point(3, 23)
        Me.psReal.MaxX = 999999.9999
        Me.psReal.MaxY = 999999.9999
        Me.psReal.MinX = -999999.9999
        Me.psReal.MinY = -999999.9999
        Me.psReal.Name = "psReal"
        Me.psReal.Position = New System.Drawing.Point(0, 0)
        Me.psReal.PositionX = 0
        Me.psReal.PositionY = 0
        Me.psReal.PushChange = 1.0!
        Me.psReal.PushMargin = 500
        Me.psReal.RefreshWindow = Nothing
        Me.psReal.Size = New System.Drawing.Size(320, 90)
        Me.psReal.StopChangeEvent = True
        Me.psReal.TabIndex = 0
        Me.psReal.Text = "PointSetControl1"
        Me.psReal.TextIdent = ""
        Me.psReal.TransparentBackground = True
        Me.psReal.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.BUTTON_NORMAL
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.DATA_NONE
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(255, 136)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 45
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.BUTTON_NORMAL
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.DATA_NONE
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = Nothing
        Me.btnOK.ImageEnabledOFF = Nothing
        Me.btnOK.ImageEnabledON = Nothing
        Me.btnOK.Location = New System.Drawing.Point(169, 136)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 44
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'Sampling
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(341, 183)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.pnlReal)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.Name = "Sampling"
        Me.Text = "サンプリング座標入力"
        Me.pnlReal.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlReal As FZ_CustomControl.GroupPanel
    Friend WithEvents psReal As FZ_CustomControl.PointSetControl
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
End Class
