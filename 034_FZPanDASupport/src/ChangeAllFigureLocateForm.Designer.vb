<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChangeAllFigureLocateForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.lblSelectPicture = New FZ_CustomControl.LabelEx()
        Me.lblFigureGroupList = New FZ_CustomControl.LabelEx()
        Me.lstViewFigureGroupList = New System.Windows.Forms.ListView()
        Me.UpdateFlg = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Unit = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Figure = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnMove = New FZ_CustomControl.ImageButton()
        Me.btnOK = New FZ_CustomControl.ImageButton()
        Me.btnCancel = New FZ_CustomControl.ImageButton()
        Me.btnClose = New FZ_CustomControl.ImageButton()
        Me.cboSelectPicture = New FZ_CustomControl.UnitComboBox()
        Me.imgMain = New FZ_CustomControl.SetupImageWindow()
        Me.GroupPanel1 = New FZ_CustomControl.GroupPanel()
        Me.PointSetControl = New FZ_CustomControl.PointSetControl()
        Me.btnHelp = New FZ_CustomControl.ImageButton()
        Me.ZoomBrowser1 = New FZ_CustomControl.ZoomBrowser()
        Me.GroupPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSelectPicture
        '
        Me.lblSelectPicture.DataIdent = ""
        Me.lblSelectPicture.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblSelectPicture.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSelectPicture.Location = New System.Drawing.Point(11, 17)
        Me.lblSelectPicture.Name = "lblSelectPicture"
        Me.lblSelectPicture.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSelectPicture.RefreshWindow = Nothing
        Me.lblSelectPicture.Size = New System.Drawing.Size(150, 20)
        Me.lblSelectPicture.StopChangeEvent = True
        Me.lblSelectPicture.TabIndex = 0
        Me.lblSelectPicture.Text = "画像選択"
        Me.lblSelectPicture.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSelectPicture.TextIdent = ""
        Me.lblSelectPicture.TransparentBackground = True
        Me.lblSelectPicture.UnitNo = -1
        '
        'lblFigureGroupList
        '
        Me.lblFigureGroupList.DataIdent = ""
        Me.lblFigureGroupList.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblFigureGroupList.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblFigureGroupList.Location = New System.Drawing.Point(11, 79)
        Me.lblFigureGroupList.Name = "lblFigureGroupList"
        Me.lblFigureGroupList.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblFigureGroupList.RefreshWindow = Nothing
        Me.lblFigureGroupList.Size = New System.Drawing.Size(150, 20)
        Me.lblFigureGroupList.StopChangeEvent = True
        Me.lblFigureGroupList.TabIndex = 2
        Me.lblFigureGroupList.Text = "含まれる図形一覧"
        Me.lblFigureGroupList.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblFigureGroupList.TextIdent = ""
        Me.lblFigureGroupList.TransparentBackground = True
        Me.lblFigureGroupList.UnitNo = -1
        '
        'lstViewFigureGroupList
        '
        Me.lstViewFigureGroupList.CheckBoxes = True
        Me.lstViewFigureGroupList.Columns.Add(Me.UpdateFlg)
        Me.lstViewFigureGroupList.Columns.Add(Me.Unit)
        Me.lstViewFigureGroupList.Columns.Add(Me.Figure)
        Me.lstViewFigureGroupList.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lstViewFigureGroupList.FullRowSelect = True
        Me.lstViewFigureGroupList.Location = New System.Drawing.Point(11, 105)
        Me.lstViewFigureGroupList.Name = "lstViewFigureGroupList"
        Me.lstViewFigureGroupList.Size = New System.Drawing.Size(357, 418)
        Me.lstViewFigureGroupList.TabIndex = 3
        Me.lstViewFigureGroupList.View = System.Windows.Forms.View.Details
        '
        'UpdateFlg
        '
        Me.UpdateFlg.Text = ""
        Me.UpdateFlg.Width = 20
        '
        'Unit
        '
        Me.Unit.Text = "ユニット"
        Me.Unit.Width = 150
        '
        'Figure
        '
        Me.Figure.Text = "図形"
        Me.Figure.Width = 150
        '
        'btnMove
        '
        Me.btnMove.BorderColor = System.Drawing.Color.Empty
        Me.btnMove.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnMove.DataIdent = ""
        Me.btnMove.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnMove.DropDownMenu = Nothing
        Me.btnMove.Enabled = False
        Me.btnMove.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnMove.Icon = Nothing
        Me.btnMove.IconDisabled = Nothing
        Me.btnMove.ImageDisabled = Nothing
        Me.btnMove.ImageEnabledOFF = Nothing
        Me.btnMove.ImageEnabledON = Nothing
        Me.btnMove.Location = New System.Drawing.Point(11, 529)
        Me.btnMove.Name = "btnMove"
        Me.btnMove.RefreshWindow = Nothing
        Me.btnMove.Size = New System.Drawing.Size(80, 40)
        Me.btnMove.StopChangeEvent = True
        Me.btnMove.TabIndex = 5
        Me.btnMove.Text = "移動"
        Me.btnMove.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMove.TextIdent = ""
        Me.btnMove.TransparentBackground = False
        Me.btnMove.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = Nothing
        Me.btnOK.ImageEnabledOFF = Nothing
        Me.btnOK.ImageEnabledON = Nothing
        Me.btnOK.Location = New System.Drawing.Point(202, 529)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(288, 529)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnClose
        '
        Me.btnClose.BorderColor = System.Drawing.Color.Empty
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnClose.DropDownMenu = Nothing
        Me.btnClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnClose.Icon = Nothing
        Me.btnClose.IconDisabled = Nothing
        Me.btnClose.ImageDisabled = Nothing
        Me.btnClose.ImageEnabledOFF = Nothing
        Me.btnClose.ImageEnabledON = Nothing
        Me.btnClose.Location = New System.Drawing.Point(202, 694)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RefreshWindow = Nothing
        Me.btnClose.Size = New System.Drawing.Size(80, 40)
        Me.btnClose.StopChangeEvent = True
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextIdent = ""
        Me.btnClose.TransparentBackground = False
        Me.btnClose.UnitNo = -1
        '
        'cboSelectPicture
        '
        Me.cboSelectPicture.DataIdent = ""
        Me.cboSelectPicture.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.cboSelectPicture.FilterCategories = New Integer() {1, 2}
        Me.cboSelectPicture.FilterCategory = 0
        Me.cboSelectPicture.FilterItemName = ""
        Me.cboSelectPicture.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cboSelectPicture.ItemNo = -1
        Me.cboSelectPicture.Location = New System.Drawing.Point(11, 43)
        Me.cboSelectPicture.MaxUnitNo = -1
        Me.cboSelectPicture.MinUnitNo = -1
        Me.cboSelectPicture.Name = "cboSelectPicture"
        Me.cboSelectPicture.NothingString = ""
        Me.cboSelectPicture.RefreshEnabled = True
        Me.cboSelectPicture.RefreshWindow = Nothing
        Me.cboSelectPicture.Size = New System.Drawing.Size(219, 22)
        Me.cboSelectPicture.StopChangeEvent = True
        Me.cboSelectPicture.SupportNothing = False
        Me.cboSelectPicture.TabIndex = 10
        Me.cboSelectPicture.Text = "UnitComboBox1"
        Me.cboSelectPicture.TextIdent = ""
        Me.cboSelectPicture.TransparentBackground = False
        Me.cboSelectPicture.UnitNo = -1
        '
        'imgMain
        '
        Me.imgMain.BackColor = System.Drawing.Color.Black
        Me.imgMain.DrawColor = System.Drawing.Color.Green
        Me.imgMain.DrawWidth = 2
        Me.imgMain.FrameColor = System.Drawing.Color.LightBlue
        Me.imgMain.FrameVisible = False
        Me.imgMain.FrameWidth = CType(2, UInteger)
        Me.imgMain.Image = Nothing
        Me.imgMain.ImageGraphic = Nothing
        Me.imgMain.Location = New System.Drawing.Point(374, 43)
        Me.imgMain.magnification = -1.0R
        Me.imgMain.Name = "imgMain"
        Me.imgMain.origin = New System.Drawing.Point(0, 0)
        Me.imgMain.Size = New System.Drawing.Size(640, 480)
        Me.imgMain.subNo = 0
        Me.imgMain.TabIndex = 11
        Me.imgMain.throughDisp = False
        Me.imgMain.TransparentBackground = True
        Me.imgMain.unitNo = -1
        Me.imgMain.ZoomPosX = 0
        Me.imgMain.ZoomPosY = 0
        Me.imgMain.ZoomRate = 100.0R
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Controls.Add(Me.PointSetControl)
        Me.GroupPanel1.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel1.FrameWidth = 2
        Me.GroupPanel1.Location = New System.Drawing.Point(374, 529)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(347, 130)
        Me.GroupPanel1.TextIdent = ""
        Me.GroupPanel1.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel1.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel1.TitleText = ""
        Me.GroupPanel1.TransparentBackground = False
        '
        'PointSetControl
        '
        Me.PointSetControl.DataIdent = ""
        Me.PointSetControl.DataIdentPosX = ""
        Me.PointSetControl.DataIdentPosY = ""
        Me.PointSetControl.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.PointSetControl.DecimalDigits = 0
        Me.PointSetControl.Interval = 100
        Me.PointSetControl.Location = New System.Drawing.Point(11, 16)
        Me.PointSetControl.MaxX = 99999.0R
        Me.PointSetControl.MaxY = 99999.0R
        Me.PointSetControl.MinX = -99999.0R
        Me.PointSetControl.MinY = -99999.0R
        Me.PointSetControl.Name = "PointSetControl"
        Me.PointSetControl.Position = New System.Drawing.Point(0, 0)
        Me.PointSetControl.PositionX = 0.0R
        Me.PointSetControl.PositionY = 0.0R
        Me.PointSetControl.PushChange = 1.0R
        Me.PointSetControl.PushMargin = 500
        Me.PointSetControl.RefreshWindow = Nothing
        Me.PointSetControl.Size = New System.Drawing.Size(309, 90)
        Me.PointSetControl.StopChangeEvent = True
        Me.PointSetControl.TabIndex = 22
        Me.PointSetControl.Text = "PointSetControl1"
        Me.PointSetControl.TextIdent = ""
        Me.PointSetControl.TransparentBackground = True
        Me.PointSetControl.UnitNo = -1
        '
        'btnHelp
        '
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = Nothing
        Me.btnHelp.ImageEnabledOFF = Nothing
        Me.btnHelp.ImageEnabledON = Nothing
        Me.btnHelp.Location = New System.Drawing.Point(11, 694)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RefreshWindow = Nothing
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 12
        Me.btnHelp.Text = "ヘルプ"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = "MenuHelp"
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'ZoomBrowser1
        '
        Me.ZoomBrowser1.DataIdent = ""
        Me.ZoomBrowser1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.ZoomBrowser1.ImageWindow = Me.imgMain
        Me.ZoomBrowser1.Location = New System.Drawing.Point(739, 529)
        Me.ZoomBrowser1.Name = "ZoomBrowser1"
        Me.ZoomBrowser1.RefreshWindow = Nothing
        Me.ZoomBrowser1.Size = New System.Drawing.Size(274, 130)
        Me.ZoomBrowser1.StopChangeEvent = True
        Me.ZoomBrowser1.TabIndex = 14
        Me.ZoomBrowser1.TextIdent = ""
        Me.ZoomBrowser1.TransparentBackground = True
        Me.ZoomBrowser1.UnitNo = -1
        Me.ZoomBrowser1.Visible = False
        '
        'ChangeAllFigureLocateForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1022, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me.ZoomBrowser1)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.imgMain)
        Me.Controls.Add(Me.cboSelectPicture)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnMove)
        Me.Controls.Add(Me.lstViewFigureGroupList)
        Me.Controls.Add(Me.lblFigureGroupList)
        Me.Controls.Add(Me.lblSelectPicture)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChangeAllFigureLocateForm"
        Me.Text = "領域一括変更"
        Me.GroupPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblSelectPicture As FZ_CustomControl.LabelEx
    Friend WithEvents lblFigureGroupList As FZ_CustomControl.LabelEx
    Friend WithEvents lstViewFigureGroupList As System.Windows.Forms.ListView
    Friend WithEvents Unit As System.Windows.Forms.ColumnHeader
    Friend WithEvents Figure As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnMove As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnClose As FZ_CustomControl.ImageButton
    Friend WithEvents cboSelectPicture As FZ_CustomControl.UnitComboBox
    Friend WithEvents imgMain As FZ_CustomControl.SetupImageWindow
    Friend WithEvents UpdateFlg As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupPanel1 As FZ_CustomControl.GroupPanel
    Friend WithEvents PointSetControl As FZ_CustomControl.PointSetControl
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents ZoomBrowser1 As FZ_CustomControl.ZoomBrowser
End Class
