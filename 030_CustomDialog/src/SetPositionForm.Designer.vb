<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetPositionForm
    Inherits ProcItemForm.ProcItemForm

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
        Me.imgMain = New FZ_CustomControl.SetupImageWindow()
        Me.stdSetPos = New FZ_CustomControl.StandardSet()
        Me.zoomMain = New FZ_CustomControl.ZoomBrowser()
        Me.btnClose = New FZ_CustomControl.ImageButton()
        Me.lblDialogKindName = New FZ_CustomControl.LabelEx()
        Me.lblSceneNo = New FZ_CustomControl.LabelEx()
        Me.lblUnitNo = New FZ_CustomControl.LabelEx()
        Me.grpSetPosition = New FZ_CustomControl.GroupPanel()
        Me.grpSetPosition.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgMain
        '
        Me.imgMain.BackColor = System.Drawing.Color.Black
        Me.imgMain.DrawColor = System.Drawing.Color.Green
        Me.imgMain.DrawWidth = 2
        Me.imgMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.imgMain.FrameColor = System.Drawing.Color.LightBlue
        Me.imgMain.FrameVisible = False
        Me.imgMain.FrameWidth = CType(2, UInteger)
        Me.imgMain.Image = Nothing
        Me.imgMain.ImageGraphic = Nothing
        Me.imgMain.Location = New System.Drawing.Point(373, 47)
        Me.imgMain.magnification = 1.0R
        Me.imgMain.Name = "imgMain"
        Me.imgMain.origin = New System.Drawing.Point(0, 0)
        Me.imgMain.Size = New System.Drawing.Size(640, 480)
        Me.imgMain.subNo = 1
        Me.imgMain.TabIndex = 1
        Me.imgMain.throughDisp = False
        Me.imgMain.TransparentBackground = True
        Me.imgMain.unitNo = CType(-1, Short)
        Me.imgMain.ZoomPosX = 0
        Me.imgMain.ZoomPosY = 0
        Me.imgMain.ZoomRate = 100.0R
        '
        'stdSetPos
        '
        Me.stdSetPos.DataIdent = ""
        Me.stdSetPos.DataIdentPosX = ""
        Me.stdSetPos.DataIdentPosY = ""
        Me.stdSetPos.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.stdSetPos.DecimalDigits = 4
        Me.stdSetPos.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.stdSetPos.ImageWindow = Me.imgMain
        Me.stdSetPos.Interval = 100
        Me.stdSetPos.Location = New System.Drawing.Point(17, 23)
        Me.stdSetPos.MaxX = 99999.0R
        Me.stdSetPos.MaxY = 99999.0R
        Me.stdSetPos.MinX = 0.0R
        Me.stdSetPos.MinY = 0.0R
        Me.stdSetPos.Name = "stdSetPos"
        Me.stdSetPos.Position = New System.Drawing.Point(0, 0)
        Me.stdSetPos.PositionX = 0.0R
        Me.stdSetPos.PositionY = 0.0R
        Me.stdSetPos.PushChange = 1.0R
        Me.stdSetPos.PushMargin = 500
        Me.stdSetPos.RefreshWindow = Me.imgMain
        Me.stdSetPos.Size = New System.Drawing.Size(319, 90)
        Me.stdSetPos.StopChangeEvent = False
        Me.stdSetPos.TabIndex = 2
        Me.stdSetPos.TextIdent = ""
        Me.stdSetPos.TransparentBackground = True
        Me.stdSetPos.UnitNo = CType(-1, Short)
        '
        'zoomMain
        '
        Me.zoomMain.DataIdent = ""
        Me.zoomMain.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.zoomMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.zoomMain.ImageWindow = Me.imgMain
        Me.zoomMain.Location = New System.Drawing.Point(373, 548)
        Me.zoomMain.Name = "zoomMain"
        Me.zoomMain.RefreshWindow = Nothing
        Me.zoomMain.Size = New System.Drawing.Size(290, 130)
        Me.zoomMain.StopChangeEvent = True
        Me.zoomMain.TabIndex = 3
        Me.zoomMain.TextIdent = ""
        Me.zoomMain.TransparentBackground = True
        Me.zoomMain.UnitNo = CType(-1, Short)
        '
        'btnClose
        '
        Me.btnClose.BorderColor = System.Drawing.Color.Empty
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnClose.DropDownMenu = Nothing
        Me.btnClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnClose.Icon = Nothing
        Me.btnClose.IconDisabled = Nothing
        Me.btnClose.ImageDisabled = Nothing
        Me.btnClose.ImageEnabledOFF = Nothing
        Me.btnClose.ImageEnabledON = Nothing
        Me.btnClose.Location = New System.Drawing.Point(287, 691)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RefreshWindow = Nothing
        Me.btnClose.Size = New System.Drawing.Size(80, 40)
        Me.btnClose.StopChangeEvent = True
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextIdent = ""
        Me.btnClose.TransparentBackground = False
        Me.btnClose.UnitNo = CType(-1, Short)
        '
        'lblDialogKindName
        '
        Me.lblDialogKindName.DataIdent = ""
        Me.lblDialogKindName.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDialogKindName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDialogKindName.Location = New System.Drawing.Point(212, 12)
        Me.lblDialogKindName.Name = "lblDialogKindName"
        Me.lblDialogKindName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDialogKindName.RefreshWindow = Nothing
        Me.lblDialogKindName.Size = New System.Drawing.Size(250, 16)
        Me.lblDialogKindName.StopChangeEvent = True
        Me.lblDialogKindName.TabIndex = 87
        Me.lblDialogKindName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDialogKindName.TextIdent = ""
        Me.lblDialogKindName.TransparentBackground = True
        Me.lblDialogKindName.UnitNo = CType(-1, Short)
        '
        'lblSceneNo
        '
        Me.lblSceneNo.DataIdent = ""
        Me.lblSceneNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblSceneNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSceneNo.Location = New System.Drawing.Point(512, 12)
        Me.lblSceneNo.Name = "lblSceneNo"
        Me.lblSceneNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSceneNo.RefreshWindow = Nothing
        Me.lblSceneNo.Size = New System.Drawing.Size(172, 16)
        Me.lblSceneNo.StopChangeEvent = True
        Me.lblSceneNo.TabIndex = 90
        Me.lblSceneNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSceneNo.TextIdent = ""
        Me.lblSceneNo.TransparentBackground = True
        Me.lblSceneNo.UnitNo = CType(-1, Short)
        '
        'lblUnitNo
        '
        Me.lblUnitNo.DataIdent = ""
        Me.lblUnitNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblUnitNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblUnitNo.Location = New System.Drawing.Point(12, 12)
        Me.lblUnitNo.Name = "lblUnitNo"
        Me.lblUnitNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUnitNo.RefreshWindow = Nothing
        Me.lblUnitNo.Size = New System.Drawing.Size(200, 16)
        Me.lblUnitNo.StopChangeEvent = True
        Me.lblUnitNo.TabIndex = 91
        Me.lblUnitNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUnitNo.TextIdent = ""
        Me.lblUnitNo.TransparentBackground = True
        Me.lblUnitNo.UnitNo = CType(-1, Short)
        '
        'grpSetPosition
        '
        Me.grpSetPosition.Controls.Add(Me.stdSetPos)
        Me.grpSetPosition.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpSetPosition.FrameWidth = 2
        Me.grpSetPosition.Location = New System.Drawing.Point(12, 47)
        Me.grpSetPosition.Name = "grpSetPosition"
        Me.grpSetPosition.Size = New System.Drawing.Size(355, 137)
        Me.grpSetPosition.TextIdent = ""
        Me.grpSetPosition.TitleColor = System.Drawing.Color.Black
        Me.grpSetPosition.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpSetPosition.TitleText = "位置設定"
        Me.grpSetPosition.TransparentBackground = False
        '
        'SetPositionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1022, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblUnitNo)
        Me.Controls.Add(Me.lblSceneNo)
        Me.Controls.Add(Me.grpSetPosition)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblDialogKindName)
        Me.Controls.Add(Me.zoomMain)
        Me.Controls.Add(Me.imgMain)
        Me.Name = "SetPositionForm"
        Me.grpSetPosition.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgMain As FZ_CustomControl.SetupImageWindow
    Friend WithEvents stdSetPos As FZ_CustomControl.StandardSet
    Friend WithEvents zoomMain As FZ_CustomControl.ZoomBrowser
    Friend WithEvents btnClose As FZ_CustomControl.ImageButton
    Friend WithEvents lblDialogKindName As FZ_CustomControl.LabelEx
    Friend WithEvents lblSceneNo As FZ_CustomControl.LabelEx
    Friend WithEvents lblUnitNo As FZ_CustomControl.LabelEx
    Friend WithEvents grpSetPosition As FZ_CustomControl.GroupPanel
End Class
