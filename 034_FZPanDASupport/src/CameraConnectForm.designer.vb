<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CameraConnectForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CameraConnectForm))
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.btnClose = New FZ_CustomControl.ImageButton
        Me.lblCamera0 = New FZ_CustomControl.LabelEx
        Me.lblCamera1 = New FZ_CustomControl.LabelEx
        Me.lblCamera2 = New FZ_CustomControl.LabelEx
        Me.lblCamera3 = New FZ_CustomControl.LabelEx
        Me.lblConnect0 = New FZ_CustomControl.LabelEx
        Me.lblConnect1 = New FZ_CustomControl.LabelEx
        Me.lblConnect2 = New FZ_CustomControl.LabelEx
        Me.lblConnect3 = New FZ_CustomControl.LabelEx
        Me.SuspendLayout()
        '
        'btnHelp
        '
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.TypeA
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(19, 195)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RefreshWindow = Nothing
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 0
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = ""
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'btnClose
        '
        Me.btnClose.BorderColor = System.Drawing.Color.Empty
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.TypeA
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnClose.DropDownMenu = Nothing
        Me.btnClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnClose.Icon = Nothing
        Me.btnClose.IconDisabled = Nothing
        Me.btnClose.ImageDisabled = CType(resources.GetObject("btnClose.ImageDisabled"), System.Drawing.Image)
        Me.btnClose.ImageEnabledOFF = CType(resources.GetObject("btnClose.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnClose.ImageEnabledON = CType(resources.GetObject("btnClose.ImageEnabledON"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(182, 195)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RefreshWindow = Nothing
        Me.btnClose.Size = New System.Drawing.Size(80, 40)
        Me.btnClose.StopChangeEvent = True
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextIdent = ""
        Me.btnClose.TransparentBackground = False
        Me.btnClose.UnitNo = -1
        '
        'lblCamera0
        '
        Me.lblCamera0.DataIdent = ""
        Me.lblCamera0.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblCamera0.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCamera0.Location = New System.Drawing.Point(19, 28)
        Me.lblCamera0.Name = "lblCamera0"
        Me.lblCamera0.RefreshWindow = Nothing
        Me.lblCamera0.Size = New System.Drawing.Size(80, 20)
        Me.lblCamera0.StopChangeEvent = True
        Me.lblCamera0.TabIndex = 2
        Me.lblCamera0.Text = "Camera0："
        Me.lblCamera0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCamera0.TextIdent = ""
        Me.lblCamera0.TransparentBackground = True
        Me.lblCamera0.UnitNo = -1
        '
        'lblCamera1
        '
        Me.lblCamera1.DataIdent = ""
        Me.lblCamera1.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblCamera1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCamera1.Location = New System.Drawing.Point(19, 69)
        Me.lblCamera1.Name = "lblCamera1"
        Me.lblCamera1.RefreshWindow = Nothing
        Me.lblCamera1.Size = New System.Drawing.Size(80, 20)
        Me.lblCamera1.StopChangeEvent = True
        Me.lblCamera1.TabIndex = 3
        Me.lblCamera1.Text = "Camera1："
        Me.lblCamera1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCamera1.TextIdent = ""
        Me.lblCamera1.TransparentBackground = True
        Me.lblCamera1.UnitNo = -1
        '
        'lblCamera2
        '
        Me.lblCamera2.DataIdent = ""
        Me.lblCamera2.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblCamera2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCamera2.Location = New System.Drawing.Point(19, 110)
        Me.lblCamera2.Name = "lblCamera2"
        Me.lblCamera2.RefreshWindow = Nothing
        Me.lblCamera2.Size = New System.Drawing.Size(80, 20)
        Me.lblCamera2.StopChangeEvent = True
        Me.lblCamera2.TabIndex = 4
        Me.lblCamera2.Text = "Camera2："
        Me.lblCamera2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCamera2.TextIdent = ""
        Me.lblCamera2.TransparentBackground = True
        Me.lblCamera2.UnitNo = -1
        '
        'lblCamera3
        '
        Me.lblCamera3.DataIdent = ""
        Me.lblCamera3.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblCamera3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCamera3.Location = New System.Drawing.Point(19, 151)
        Me.lblCamera3.Name = "lblCamera3"
        Me.lblCamera3.RefreshWindow = Nothing
        Me.lblCamera3.Size = New System.Drawing.Size(80, 20)
        Me.lblCamera3.StopChangeEvent = True
        Me.lblCamera3.TabIndex = 5
        Me.lblCamera3.Text = "Camera3："
        Me.lblCamera3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCamera3.TextIdent = ""
        Me.lblCamera3.TransparentBackground = True
        Me.lblCamera3.UnitNo = -1
        '
        'lblConnect0
        '
        Me.lblConnect0.DataIdent = ""
        Me.lblConnect0.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblConnect0.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblConnect0.Location = New System.Drawing.Point(108, 29)
        Me.lblConnect0.Name = "lblConnect0"
        Me.lblConnect0.RefreshWindow = Nothing
        Me.lblConnect0.Size = New System.Drawing.Size(163, 20)
        Me.lblConnect0.StopChangeEvent = True
        Me.lblConnect0.TabIndex = 6
        Me.lblConnect0.Text = "no connection"
        Me.lblConnect0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblConnect0.TextIdent = ""
        Me.lblConnect0.TransparentBackground = True
        Me.lblConnect0.UnitNo = -1
        '
        'lblConnect1
        '
        Me.lblConnect1.DataIdent = ""
        Me.lblConnect1.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblConnect1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblConnect1.Location = New System.Drawing.Point(108, 69)
        Me.lblConnect1.Name = "lblConnect1"
        Me.lblConnect1.RefreshWindow = Nothing
        Me.lblConnect1.Size = New System.Drawing.Size(163, 20)
        Me.lblConnect1.StopChangeEvent = True
        Me.lblConnect1.TabIndex = 7
        Me.lblConnect1.Text = "no connection"
        Me.lblConnect1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblConnect1.TextIdent = ""
        Me.lblConnect1.TransparentBackground = True
        Me.lblConnect1.UnitNo = -1
        '
        'lblConnect2
        '
        Me.lblConnect2.DataIdent = ""
        Me.lblConnect2.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblConnect2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblConnect2.Location = New System.Drawing.Point(108, 109)
        Me.lblConnect2.Name = "lblConnect2"
        Me.lblConnect2.RefreshWindow = Nothing
        Me.lblConnect2.Size = New System.Drawing.Size(163, 20)
        Me.lblConnect2.StopChangeEvent = True
        Me.lblConnect2.TabIndex = 8
        Me.lblConnect2.Text = "no connection"
        Me.lblConnect2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblConnect2.TextIdent = ""
        Me.lblConnect2.TransparentBackground = True
        Me.lblConnect2.UnitNo = -1
        '
        'lblConnect3
        '
        Me.lblConnect3.DataIdent = ""
        Me.lblConnect3.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblConnect3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblConnect3.Location = New System.Drawing.Point(108, 149)
        Me.lblConnect3.Name = "lblConnect3"
        Me.lblConnect3.RefreshWindow = Nothing
        Me.lblConnect3.Size = New System.Drawing.Size(163, 20)
        Me.lblConnect3.StopChangeEvent = True
        Me.lblConnect3.TabIndex = 9
        Me.lblConnect3.Text = "no connection"
        Me.lblConnect3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblConnect3.TextIdent = ""
        Me.lblConnect3.TransparentBackground = True
        Me.lblConnect3.UnitNo = -1
        '
        'CameraConnectForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(282, 249)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblConnect3)
        Me.Controls.Add(Me.lblConnect2)
        Me.Controls.Add(Me.lblConnect1)
        Me.Controls.Add(Me.lblConnect0)
        Me.Controls.Add(Me.lblCamera3)
        Me.Controls.Add(Me.lblCamera2)
        Me.Controls.Add(Me.lblCamera1)
        Me.Controls.Add(Me.lblCamera0)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnHelp)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CameraConnectForm"
        Me.Text = "CameraConnectForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents btnClose As FZ_CustomControl.ImageButton
    Friend WithEvents lblCamera0 As FZ_CustomControl.LabelEx
    Friend WithEvents lblCamera1 As FZ_CustomControl.LabelEx
    Friend WithEvents lblCamera2 As FZ_CustomControl.LabelEx
    Friend WithEvents lblCamera3 As FZ_CustomControl.LabelEx
    Friend WithEvents lblConnect0 As FZ_CustomControl.LabelEx
    Friend WithEvents lblConnect1 As FZ_CustomControl.LabelEx
    Friend WithEvents lblConnect2 As FZ_CustomControl.LabelEx
    Friend WithEvents lblConnect3 As FZ_CustomControl.LabelEx

End Class
