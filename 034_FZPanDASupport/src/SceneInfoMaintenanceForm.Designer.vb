<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SceneInfoMaintenanceForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SceneInfoMaintenanceForm))
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.lblSceneName = New FZ_CustomControl.LabelEx
        Me.skbScene = New FZ_CustomControl.SoftKeyboard2
        Me.skbNote = New FZ_CustomControl.SoftKeyboard2
        Me.skbCreator = New FZ_CustomControl.SoftKeyboard2
        Me.lblCreator = New FZ_CustomControl.LabelEx
        Me.lblNote = New FZ_CustomControl.LabelEx
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Standard
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.ANALOG
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(300, 288)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Standard
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.ANALOG
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(200, 288)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 6
        Me.btnOK.TabStop = False
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'lblSceneName
        '
        Me.lblSceneName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSceneName.BackColor = System.Drawing.SystemColors.Control
        Me.lblSceneName.DataIdent = ""
        Me.lblSceneName.DataType = FZ_CustomControl.DATATYPE.ANALOG
        Me.lblSceneName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSceneName.Location = New System.Drawing.Point(26, 14)
        Me.lblSceneName.Name = "lblSceneName"
        Me.lblSceneName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSceneName.RefreshWindow = Nothing
        Me.lblSceneName.Size = New System.Drawing.Size(88, 22)
        Me.lblSceneName.StopChangeEvent = True
        Me.lblSceneName.TabIndex = 0
        Me.lblSceneName.TabStop = False
        Me.lblSceneName.Text = "Scene name:"
        Me.lblSceneName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSceneName.TextIdent = ""
        Me.lblSceneName.TransparentBackground = True
        Me.lblSceneName.UnitNo = -1
        '
        'skbScene
        '
        Me.skbScene.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.skbScene.Caption = " "
        Me.skbScene.DataIdent = ""
        Me.skbScene.DataType = FZ_CustomControl.DATATYPE.ANALOG
        Me.skbScene.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skbScene.ForFileName = False
        Me.skbScene.JapaneseEnabled = True
        Me.skbScene.Location = New System.Drawing.Point(121, 14)
        Me.skbScene.MaxLength = 15
        Me.skbScene.MinLength = 0
        Me.skbScene.MultiLine = False
        Me.skbScene.Name = "skbScene"
        Me.skbScene.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbScene.ReadOnly = False
        Me.skbScene.RefreshWindow = Nothing
        Me.skbScene.Size = New System.Drawing.Size(245, 20)
        Me.skbScene.StopChangeEvent = True
        Me.skbScene.TabIndex = 3
        Me.skbScene.TextIdent = ""
        Me.skbScene.TextIdentCaption = ""
        Me.skbScene.TextString = ""
        Me.skbScene.TransparentBackground = False
        Me.skbScene.UnitNo = -1
        '
        'skbNote
        '
        Me.skbNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.skbNote.Caption = " "
        Me.skbNote.DataIdent = ""
        Me.skbNote.DataType = FZ_CustomControl.DATATYPE.ANALOG
        Me.skbNote.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skbNote.ForFileName = False
        Me.skbNote.JapaneseEnabled = True
        Me.skbNote.Location = New System.Drawing.Point(121, 82)
        Me.skbNote.MaxLength = 255
        Me.skbNote.MinLength = 0
        Me.skbNote.MultiLine = True
        Me.skbNote.Name = "skbNote"
        Me.skbNote.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbNote.ReadOnly = False
        Me.skbNote.RefreshWindow = Nothing
        Me.skbNote.Size = New System.Drawing.Size(245, 187)
        Me.skbNote.StopChangeEvent = True
        Me.skbNote.TabIndex = 5
        Me.skbNote.TextIdent = ""
        Me.skbNote.TextIdentCaption = ""
        Me.skbNote.TextString = ""
        Me.skbNote.TransparentBackground = False
        Me.skbNote.UnitNo = -1
        '
        'skbCreator
        '
        Me.skbCreator.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.skbCreator.Caption = " "
        Me.skbCreator.DataIdent = ""
        Me.skbCreator.DataType = FZ_CustomControl.DATATYPE.ANALOG
        Me.skbCreator.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skbCreator.ForFileName = False
        Me.skbCreator.JapaneseEnabled = True
        Me.skbCreator.Location = New System.Drawing.Point(121, 48)
        Me.skbCreator.MaxLength = 15
        Me.skbCreator.MinLength = 0
        Me.skbCreator.MultiLine = False
        Me.skbCreator.Name = "skbCreator"
        Me.skbCreator.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbCreator.ReadOnly = False
        Me.skbCreator.RefreshWindow = Nothing
        Me.skbCreator.Size = New System.Drawing.Size(245, 20)
        Me.skbCreator.StopChangeEvent = True
        Me.skbCreator.TabIndex = 4
        Me.skbCreator.TextIdent = ""
        Me.skbCreator.TextIdentCaption = ""
        Me.skbCreator.TextString = ""
        Me.skbCreator.TransparentBackground = False
        Me.skbCreator.UnitNo = -1
        '
        'lblCreator
        '
        Me.lblCreator.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCreator.BackColor = System.Drawing.SystemColors.Control
        Me.lblCreator.DataIdent = ""
        Me.lblCreator.DataType = FZ_CustomControl.DATATYPE.ANALOG
        Me.lblCreator.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCreator.Location = New System.Drawing.Point(26, 48)
        Me.lblCreator.Name = "lblCreator"
        Me.lblCreator.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCreator.RefreshWindow = Nothing
        Me.lblCreator.Size = New System.Drawing.Size(84, 22)
        Me.lblCreator.StopChangeEvent = True
        Me.lblCreator.TabIndex = 1
        Me.lblCreator.TabStop = False
        Me.lblCreator.Text = "Creator:"
        Me.lblCreator.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCreator.TextIdent = ""
        Me.lblCreator.TransparentBackground = True
        Me.lblCreator.UnitNo = -1
        '
        'lblNote
        '
        Me.lblNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNote.BackColor = System.Drawing.SystemColors.Control
        Me.lblNote.DataIdent = ""
        Me.lblNote.DataType = FZ_CustomControl.DATATYPE.ANALOG
        Me.lblNote.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblNote.Location = New System.Drawing.Point(26, 82)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblNote.RefreshWindow = Nothing
        Me.lblNote.Size = New System.Drawing.Size(84, 22)
        Me.lblNote.StopChangeEvent = True
        Me.lblNote.TabIndex = 2
        Me.lblNote.TabStop = False
        Me.lblNote.Text = "Note:"
        Me.lblNote.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNote.TextIdent = ""
        Me.lblNote.TransparentBackground = True
        Me.lblNote.UnitNo = -1
        '
        'SceneInfoMaintenanceForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(392, 340)
        Me.ControlBox = False
        Me.Controls.Add(Me.skbNote)
        Me.Controls.Add(Me.skbCreator)
        Me.Controls.Add(Me.lblCreator)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.lblSceneName)
        Me.Controls.Add(Me.skbScene)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SceneInfoMaintenanceForm"
        Me.Text = "Scene Info Maintenance"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents lblSceneName As FZ_CustomControl.LabelEx
    Friend WithEvents skbScene As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents skbNote As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents skbCreator As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents lblCreator As FZ_CustomControl.LabelEx
    Friend WithEvents lblNote As FZ_CustomControl.LabelEx
End Class
