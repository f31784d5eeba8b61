Imports FZ_CustomControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SceneMaintenanceForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SceneMaintenanceForm))
        Me.grpSceneGroup = New FZ_CustomControl.GroupPanel
        Me.btnSgpNameEdit = New FZ_CustomControl.ImageButton
        Me.btnEdit = New FZ_CustomControl.ImageButton
        Me.txtSceneGroup = New System.Windows.Forms.TextBox
        Me.btnSwitch = New FZ_CustomControl.ImageButton
        Me.grpScene = New FZ_CustomControl.GroupPanel
        Me.btnSceneEdit = New FZ_CustomControl.ImageButton
        Me.lblCreator = New FZ_CustomControl.LabelEx
        Me.lblNote = New FZ_CustomControl.LabelEx
        Me.lblNumberOfUnits = New FZ_CustomControl.LabelEx
        Me.lstScene = New System.Windows.Forms.ListBox
        Me.btnClear = New FZ_CustomControl.ImageButton
        Me.btnPaste = New FZ_CustomControl.ImageButton
        Me.btnCopy = New FZ_CustomControl.ImageButton
        Me.lblCreatorInfo = New System.Windows.Forms.Label
        Me.lblNoteInfo = New System.Windows.Forms.Label
        Me.btnClose = New FZ_CustomControl.ImageButton
        Me.grpSceneGroup.SuspendLayout()
        Me.grpScene.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSceneGroup
        '
        Me.grpSceneGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpSceneGroup.Controls.Add(Me.btnSgpNameEdit)
        Me.grpSceneGroup.Controls.Add(Me.btnEdit)
        Me.grpSceneGroup.Controls.Add(Me.txtSceneGroup)
        Me.grpSceneGroup.Controls.Add(Me.btnSwitch)
        Me.grpSceneGroup.Controls.Add(Me.grpScene)
        Me.grpSceneGroup.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpSceneGroup.FrameWidth = 2
        Me.grpSceneGroup.Location = New System.Drawing.Point(20, 18)
        Me.grpSceneGroup.Name = "grpSceneGroup"
        Me.grpSceneGroup.Size = New System.Drawing.Size(705, 450)
        Me.grpSceneGroup.TextIdent = ""
        Me.grpSceneGroup.TitleColor = System.Drawing.Color.Black
        Me.grpSceneGroup.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpSceneGroup.TitleText = "Scene group"
        Me.grpSceneGroup.TransparentBackground = False
        '
        'btnSgpNameEdit
        '
        Me.btnSgpNameEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSgpNameEdit.BorderColor = System.Drawing.Color.Empty
        Me.btnSgpNameEdit.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnSgpNameEdit.DataIdent = ""
        Me.btnSgpNameEdit.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnSgpNameEdit.DropDownMenu = Nothing
        Me.btnSgpNameEdit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSgpNameEdit.Icon = CType(resources.GetObject("btnSgpNameEdit.Icon"), System.Drawing.Image)
        Me.btnSgpNameEdit.IconDisabled = CType(resources.GetObject("btnSgpNameEdit.IconDisabled"), System.Drawing.Image)
        Me.btnSgpNameEdit.ImageDisabled = CType(resources.GetObject("btnSgpNameEdit.ImageDisabled"), System.Drawing.Image)
        Me.btnSgpNameEdit.ImageEnabledOFF = CType(resources.GetObject("btnSgpNameEdit.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnSgpNameEdit.ImageEnabledON = CType(resources.GetObject("btnSgpNameEdit.ImageEnabledON"), System.Drawing.Image)
        Me.btnSgpNameEdit.Location = New System.Drawing.Point(320, 30)
        Me.btnSgpNameEdit.Name = "btnSgpNameEdit"
        Me.btnSgpNameEdit.RefreshWindow = Nothing
        Me.btnSgpNameEdit.Size = New System.Drawing.Size(89, 40)
        Me.btnSgpNameEdit.StopChangeEvent = True
        Me.btnSgpNameEdit.TabIndex = 22
        Me.btnSgpNameEdit.Text = "Rename"
        Me.btnSgpNameEdit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSgpNameEdit.TextIdent = ""
        Me.btnSgpNameEdit.TransparentBackground = False
        Me.btnSgpNameEdit.UnitNo = -1
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.BorderColor = System.Drawing.Color.Empty
        Me.btnEdit.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnEdit.DataIdent = ""
        Me.btnEdit.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnEdit.DropDownMenu = Nothing
        Me.btnEdit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnEdit.Icon = CType(resources.GetObject("btnEdit.Icon"), System.Drawing.Image)
        Me.btnEdit.IconDisabled = CType(resources.GetObject("btnEdit.IconDisabled"), System.Drawing.Image)
        Me.btnEdit.ImageDisabled = CType(resources.GetObject("btnEdit.ImageDisabled"), System.Drawing.Image)
        Me.btnEdit.ImageEnabledOFF = CType(resources.GetObject("btnEdit.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnEdit.ImageEnabledON = CType(resources.GetObject("btnEdit.ImageEnabledON"), System.Drawing.Image)
        Me.btnEdit.Location = New System.Drawing.Point(585, 30)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.RefreshWindow = Nothing
        Me.btnEdit.Size = New System.Drawing.Size(80, 40)
        Me.btnEdit.StopChangeEvent = True
        Me.btnEdit.TabIndex = 7
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEdit.TextIdent = ""
        Me.btnEdit.TransparentBackground = False
        Me.btnEdit.UnitNo = -1
        '
        'txtSceneGroup
        '
        Me.txtSceneGroup.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.txtSceneGroup.Location = New System.Drawing.Point(20, 40)
        Me.txtSceneGroup.MaxLength = 255
        Me.txtSceneGroup.Name = "txtSceneGroup"
        Me.txtSceneGroup.ReadOnly = True
        Me.txtSceneGroup.Size = New System.Drawing.Size(280, 20)
        Me.txtSceneGroup.TabIndex = 5
        Me.txtSceneGroup.TabStop = False
        '
        'btnSwitch
        '
        Me.btnSwitch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSwitch.BorderColor = System.Drawing.Color.Empty
        Me.btnSwitch.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnSwitch.DataIdent = ""
        Me.btnSwitch.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnSwitch.DropDownMenu = Nothing
        Me.btnSwitch.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSwitch.Icon = CType(resources.GetObject("btnSwitch.Icon"), System.Drawing.Image)
        Me.btnSwitch.IconDisabled = CType(resources.GetObject("btnSwitch.IconDisabled"), System.Drawing.Image)
        Me.btnSwitch.ImageDisabled = CType(resources.GetObject("btnSwitch.ImageDisabled"), System.Drawing.Image)
        Me.btnSwitch.ImageEnabledOFF = CType(resources.GetObject("btnSwitch.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnSwitch.ImageEnabledON = CType(resources.GetObject("btnSwitch.ImageEnabledON"), System.Drawing.Image)
        Me.btnSwitch.Location = New System.Drawing.Point(415, 30)
        Me.btnSwitch.Name = "btnSwitch"
        Me.btnSwitch.RefreshWindow = Nothing
        Me.btnSwitch.Size = New System.Drawing.Size(80, 40)
        Me.btnSwitch.StopChangeEvent = True
        Me.btnSwitch.TabIndex = 6
        Me.btnSwitch.Text = "Switch"
        Me.btnSwitch.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSwitch.TextIdent = ""
        Me.btnSwitch.TransparentBackground = False
        Me.btnSwitch.UnitNo = -1
        '
        'grpScene
        '
        Me.grpScene.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpScene.Controls.Add(Me.btnSceneEdit)
        Me.grpScene.Controls.Add(Me.lblCreator)
        Me.grpScene.Controls.Add(Me.lblNote)
        Me.grpScene.Controls.Add(Me.lblNumberOfUnits)
        Me.grpScene.Controls.Add(Me.lstScene)
        Me.grpScene.Controls.Add(Me.btnClear)
        Me.grpScene.Controls.Add(Me.btnPaste)
        Me.grpScene.Controls.Add(Me.btnCopy)
        Me.grpScene.Controls.Add(Me.lblCreatorInfo)
        Me.grpScene.Controls.Add(Me.lblNoteInfo)
        Me.grpScene.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpScene.FrameWidth = 2
        Me.grpScene.Location = New System.Drawing.Point(20, 80)
        Me.grpScene.Name = "grpScene"
        Me.grpScene.Size = New System.Drawing.Size(665, 350)
        Me.grpScene.TextIdent = ""
        Me.grpScene.TitleColor = System.Drawing.Color.Black
        Me.grpScene.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpScene.TitleText = "Scene"
        Me.grpScene.TransparentBackground = False
        '
        'btnSceneEdit
        '
        Me.btnSceneEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSceneEdit.BorderColor = System.Drawing.Color.Empty
        Me.btnSceneEdit.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnSceneEdit.DataIdent = ""
        Me.btnSceneEdit.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnSceneEdit.DropDownMenu = Nothing
        Me.btnSceneEdit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSceneEdit.Icon = CType(resources.GetObject("btnSceneEdit.Icon"), System.Drawing.Image)
        Me.btnSceneEdit.IconDisabled = CType(resources.GetObject("btnSceneEdit.IconDisabled"), System.Drawing.Image)
        Me.btnSceneEdit.ImageDisabled = CType(resources.GetObject("btnSceneEdit.ImageDisabled"), System.Drawing.Image)
        Me.btnSceneEdit.ImageEnabledOFF = CType(resources.GetObject("btnSceneEdit.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnSceneEdit.ImageEnabledON = CType(resources.GetObject("btnSceneEdit.ImageEnabledON"), System.Drawing.Image)
        Me.btnSceneEdit.Location = New System.Drawing.Point(310, 30)
        Me.btnSceneEdit.Name = "btnSceneEdit"
        Me.btnSceneEdit.RefreshWindow = Nothing
        Me.btnSceneEdit.Size = New System.Drawing.Size(80, 40)
        Me.btnSceneEdit.StopChangeEvent = True
        Me.btnSceneEdit.TabIndex = 19
        Me.btnSceneEdit.Text = "Edit"
        Me.btnSceneEdit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSceneEdit.TextIdent = ""
        Me.btnSceneEdit.TransparentBackground = False
        Me.btnSceneEdit.UnitNo = -1
        '
        'lblCreator
        '
        Me.lblCreator.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCreator.DataIdent = ""
        Me.lblCreator.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblCreator.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCreator.Location = New System.Drawing.Point(310, 90)
        Me.lblCreator.Name = "lblCreator"
        Me.lblCreator.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCreator.RefreshWindow = Nothing
        Me.lblCreator.Size = New System.Drawing.Size(84, 22)
        Me.lblCreator.StopChangeEvent = True
        Me.lblCreator.TabIndex = 17
        Me.lblCreator.Text = "Creator:"
        Me.lblCreator.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCreator.TextIdent = ""
        Me.lblCreator.TransparentBackground = True
        Me.lblCreator.UnitNo = -1
        '
        'lblNote
        '
        Me.lblNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNote.DataIdent = ""
        Me.lblNote.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblNote.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblNote.Location = New System.Drawing.Point(310, 130)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblNote.RefreshWindow = Nothing
        Me.lblNote.Size = New System.Drawing.Size(84, 22)
        Me.lblNote.StopChangeEvent = True
        Me.lblNote.TabIndex = 18
        Me.lblNote.Text = "Note:"
        Me.lblNote.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNote.TextIdent = ""
        Me.lblNote.TransparentBackground = True
        Me.lblNote.UnitNo = -1
        '
        'lblNumberOfUnits
        '
        Me.lblNumberOfUnits.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNumberOfUnits.DataIdent = ""
        Me.lblNumberOfUnits.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblNumberOfUnits.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblNumberOfUnits.Location = New System.Drawing.Point(410, 315)
        Me.lblNumberOfUnits.Name = "lblNumberOfUnits"
        Me.lblNumberOfUnits.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblNumberOfUnits.RefreshWindow = Nothing
        Me.lblNumberOfUnits.Size = New System.Drawing.Size(160, 22)
        Me.lblNumberOfUnits.StopChangeEvent = True
        Me.lblNumberOfUnits.TabIndex = 16
        Me.lblNumberOfUnits.Text = "Number of Units"
        Me.lblNumberOfUnits.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNumberOfUnits.TextIdent = ""
        Me.lblNumberOfUnits.TransparentBackground = True
        Me.lblNumberOfUnits.UnitNo = -1
        Me.lblNumberOfUnits.Visible = False
        '
        'lstScene
        '
        Me.lstScene.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstScene.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lstScene.Location = New System.Drawing.Point(20, 30)
        Me.lstScene.Name = "lstScene"
        Me.lstScene.Size = New System.Drawing.Size(280, 301)
        Me.lstScene.TabIndex = 11
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.BorderColor = System.Drawing.Color.Empty
        Me.btnClear.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnClear.DataIdent = ""
        Me.btnClear.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnClear.DropDownMenu = Nothing
        Me.btnClear.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnClear.Icon = CType(resources.GetObject("btnClear.Icon"), System.Drawing.Image)
        Me.btnClear.IconDisabled = CType(resources.GetObject("btnClear.IconDisabled"), System.Drawing.Image)
        Me.btnClear.ImageDisabled = CType(resources.GetObject("btnClear.ImageDisabled"), System.Drawing.Image)
        Me.btnClear.ImageEnabledOFF = CType(resources.GetObject("btnClear.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnClear.ImageEnabledON = CType(resources.GetObject("btnClear.ImageEnabledON"), System.Drawing.Image)
        Me.btnClear.Location = New System.Drawing.Point(565, 30)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.RefreshWindow = Nothing
        Me.btnClear.Size = New System.Drawing.Size(80, 40)
        Me.btnClear.StopChangeEvent = True
        Me.btnClear.TabIndex = 10
        Me.btnClear.Text = "Clear"
        Me.btnClear.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClear.TextIdent = ""
        Me.btnClear.TransparentBackground = False
        Me.btnClear.UnitNo = -1
        '
        'btnPaste
        '
        Me.btnPaste.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPaste.BorderColor = System.Drawing.Color.Empty
        Me.btnPaste.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnPaste.DataIdent = ""
        Me.btnPaste.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnPaste.DropDownMenu = Nothing
        Me.btnPaste.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnPaste.Icon = CType(resources.GetObject("btnPaste.Icon"), System.Drawing.Image)
        Me.btnPaste.IconDisabled = CType(resources.GetObject("btnPaste.IconDisabled"), System.Drawing.Image)
        Me.btnPaste.ImageDisabled = CType(resources.GetObject("btnPaste.ImageDisabled"), System.Drawing.Image)
        Me.btnPaste.ImageEnabledOFF = CType(resources.GetObject("btnPaste.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnPaste.ImageEnabledON = CType(resources.GetObject("btnPaste.ImageEnabledON"), System.Drawing.Image)
        Me.btnPaste.Location = New System.Drawing.Point(480, 30)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.RefreshWindow = Nothing
        Me.btnPaste.Size = New System.Drawing.Size(80, 40)
        Me.btnPaste.StopChangeEvent = True
        Me.btnPaste.TabIndex = 9
        Me.btnPaste.Text = "Paste"
        Me.btnPaste.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPaste.TextIdent = ""
        Me.btnPaste.TransparentBackground = False
        Me.btnPaste.UnitNo = -1
        '
        'btnCopy
        '
        Me.btnCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCopy.BorderColor = System.Drawing.Color.Empty
        Me.btnCopy.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnCopy.DataIdent = ""
        Me.btnCopy.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnCopy.DropDownMenu = Nothing
        Me.btnCopy.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCopy.Icon = CType(resources.GetObject("btnCopy.Icon"), System.Drawing.Image)
        Me.btnCopy.IconDisabled = CType(resources.GetObject("btnCopy.IconDisabled"), System.Drawing.Image)
        Me.btnCopy.ImageDisabled = CType(resources.GetObject("btnCopy.ImageDisabled"), System.Drawing.Image)
        Me.btnCopy.ImageEnabledOFF = CType(resources.GetObject("btnCopy.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCopy.ImageEnabledON = CType(resources.GetObject("btnCopy.ImageEnabledON"), System.Drawing.Image)
        Me.btnCopy.Location = New System.Drawing.Point(395, 30)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.RefreshWindow = Nothing
        Me.btnCopy.Size = New System.Drawing.Size(80, 40)
        Me.btnCopy.StopChangeEvent = True
        Me.btnCopy.TabIndex = 8
        Me.btnCopy.Text = "Copy"
        Me.btnCopy.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCopy.TextIdent = ""
        Me.btnCopy.TransparentBackground = False
        Me.btnCopy.UnitNo = -1
        '
        'lblCreatorInfo
        '
        Me.lblCreatorInfo.BackColor = System.Drawing.SystemColors.Window
        Me.lblCreatorInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCreatorInfo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCreatorInfo.Location = New System.Drawing.Point(400, 87)
        Me.lblCreatorInfo.Name = "lblCreatorInfo"
        Me.lblCreatorInfo.Size = New System.Drawing.Size(245, 20)
        '
        'lblNoteInfo
        '
        Me.lblNoteInfo.BackColor = System.Drawing.SystemColors.Window
        Me.lblNoteInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblNoteInfo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblNoteInfo.Location = New System.Drawing.Point(400, 130)
        Me.lblNoteInfo.Name = "lblNoteInfo"
        Me.lblNoteInfo.Size = New System.Drawing.Size(245, 175)
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BorderColor = System.Drawing.Color.Empty
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnClose.DropDownMenu = Nothing
        Me.btnClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnClose.Icon = Nothing
        Me.btnClose.IconDisabled = Nothing
        Me.btnClose.ImageDisabled = CType(resources.GetObject("btnClose.ImageDisabled"), System.Drawing.Image)
        Me.btnClose.ImageEnabledOFF = CType(resources.GetObject("btnClose.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnClose.ImageEnabledON = CType(resources.GetObject("btnClose.ImageEnabledON"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(645, 495)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RefreshWindow = Nothing
        Me.btnClose.Size = New System.Drawing.Size(80, 40)
        Me.btnClose.StopChangeEvent = True
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextIdent = ""
        Me.btnClose.TransparentBackground = False
        Me.btnClose.UnitNo = -1
        '
        'SceneMaintenanceForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(748, 560)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpSceneGroup)
        Me.Controls.Add(Me.btnClose)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SceneMaintenanceForm"
        Me.Text = "Scene maintenance"
        Me.grpSceneGroup.ResumeLayout(False)
        Me.grpScene.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As FZ_CustomControl.ImageButton
    Friend WithEvents grpSceneGroup As FZ_CustomControl.GroupPanel
    Friend WithEvents grpScene As FZ_CustomControl.GroupPanel
    Friend WithEvents txtSceneGroup As System.Windows.Forms.TextBox
    Friend WithEvents btnSwitch As FZ_CustomControl.ImageButton
    Friend WithEvents btnEdit As FZ_CustomControl.ImageButton
    Friend WithEvents btnClear As FZ_CustomControl.ImageButton
    Friend WithEvents btnPaste As FZ_CustomControl.ImageButton
    Friend WithEvents btnCopy As FZ_CustomControl.ImageButton
    Friend WithEvents lstScene As System.Windows.Forms.ListBox
    Friend WithEvents lblNumberOfUnits As FZ_CustomControl.LabelEx
    Friend WithEvents lblCreator As FZ_CustomControl.LabelEx
    Friend WithEvents lblNote As FZ_CustomControl.LabelEx
    Friend WithEvents btnSceneEdit As FZ_CustomControl.ImageButton
    Friend WithEvents lblCreatorInfo As System.Windows.Forms.Label
    Friend WithEvents btnSgpNameEdit As FZ_CustomControl.ImageButton
    Friend WithEvents lblNoteInfo As System.Windows.Forms.Label
End Class
