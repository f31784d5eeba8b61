<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShortCutSettingForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShortCutSettingForm))
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.lstFuncSrc = New System.Windows.Forms.ListBox
        Me.lstFuncAdded = New System.Windows.Forms.ListBox
        Me.btnAdd = New FZ_CustomControl.ImageButton
        Me.btnDelete = New FZ_CustomControl.ImageButton
        Me.lblFncList = New FZ_CustomControl.LabelEx
        Me.lblAddedList = New FZ_CustomControl.LabelEx
        Me.btnUp = New FZ_CustomControl.ImageButton
        Me.btnDown = New FZ_CustomControl.ImageButton
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.ButtonStandard
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.Bit
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(616, 334)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.ButtonStandard
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.Bit
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(530, 334)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'lstFuncSrc
        '
        Me.lstFuncSrc.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lstFuncSrc.Location = New System.Drawing.Point(18, 49)
        Me.lstFuncSrc.Name = "lstFuncSrc"
        Me.lstFuncSrc.Size = New System.Drawing.Size(250, 249)
        Me.lstFuncSrc.TabIndex = 17
        '
        'lstFuncAdded
        '
        Me.lstFuncAdded.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lstFuncAdded.Location = New System.Drawing.Point(360, 49)
        Me.lstFuncAdded.Name = "lstFuncAdded"
        Me.lstFuncAdded.Size = New System.Drawing.Size(250, 249)
        Me.lstFuncAdded.TabIndex = 18
        '
        'btnAdd
        '
        Me.btnAdd.BorderColor = System.Drawing.Color.Empty
        Me.btnAdd.ButtonStyle = FZ_CustomControl.ButtonStyle.ButtonStandard
        Me.btnAdd.DataIdent = ""
        Me.btnAdd.DataType = FZ_CustomControl.DATATYPE.Bit
        Me.btnAdd.DropDownMenu = Nothing
        Me.btnAdd.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAdd.Icon = Nothing
        Me.btnAdd.IconDisabled = Nothing
        Me.btnAdd.ImageDisabled = CType(resources.GetObject("btnAdd.ImageDisabled"), System.Drawing.Image)
        Me.btnAdd.ImageEnabledOFF = CType(resources.GetObject("btnAdd.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnAdd.ImageEnabledON = CType(resources.GetObject("btnAdd.ImageEnabledON"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(274, 49)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.RefreshWindow = Nothing
        Me.btnAdd.Size = New System.Drawing.Size(80, 40)
        Me.btnAdd.StopChangeEvent = True
        Me.btnAdd.TabIndex = 21
        Me.btnAdd.Text = ">>"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAdd.TextIdent = ""
        Me.btnAdd.TransparentBackground = False
        Me.btnAdd.UnitNo = -1
        '
        'btnDelete
        '
        Me.btnDelete.BorderColor = System.Drawing.Color.Empty
        Me.btnDelete.ButtonStyle = FZ_CustomControl.ButtonStyle.ButtonStandard
        Me.btnDelete.DataIdent = ""
        Me.btnDelete.DataType = FZ_CustomControl.DATATYPE.Bit
        Me.btnDelete.DropDownMenu = Nothing
        Me.btnDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDelete.Icon = Nothing
        Me.btnDelete.IconDisabled = Nothing
        Me.btnDelete.ImageDisabled = CType(resources.GetObject("btnDelete.ImageDisabled"), System.Drawing.Image)
        Me.btnDelete.ImageEnabledOFF = CType(resources.GetObject("btnDelete.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDelete.ImageEnabledON = CType(resources.GetObject("btnDelete.ImageEnabledON"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(274, 95)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RefreshWindow = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(80, 40)
        Me.btnDelete.StopChangeEvent = True
        Me.btnDelete.TabIndex = 22
        Me.btnDelete.Text = "<<"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDelete.TextIdent = ""
        Me.btnDelete.TransparentBackground = False
        Me.btnDelete.UnitNo = -1
        '
        'lblFncList
        '
        Me.lblFncList.DataIdent = ""
        Me.lblFncList.DataType = FZ_CustomControl.DATATYPE.Bit
        Me.lblFncList.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblFncList.Location = New System.Drawing.Point(18, 21)
        Me.lblFncList.Name = "lblFncList"
        Me.lblFncList.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblFncList.RefreshWindow = Nothing
        Me.lblFncList.Size = New System.Drawing.Size(153, 28)
        Me.lblFncList.StopChangeEvent = True
        Me.lblFncList.TabIndex = 23
        Me.lblFncList.Text = "Function list"
        Me.lblFncList.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblFncList.TextIdent = ""
        Me.lblFncList.TransparentBackground = True
        Me.lblFncList.UnitNo = -1
        '
        'lblAddedList
        '
        Me.lblAddedList.DataIdent = ""
        Me.lblAddedList.DataType = FZ_CustomControl.DATATYPE.Bit
        Me.lblAddedList.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAddedList.Location = New System.Drawing.Point(360, 21)
        Me.lblAddedList.Name = "lblAddedList"
        Me.lblAddedList.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAddedList.RefreshWindow = Nothing
        Me.lblAddedList.Size = New System.Drawing.Size(153, 28)
        Me.lblAddedList.StopChangeEvent = True
        Me.lblAddedList.TabIndex = 24
        Me.lblAddedList.Text = "Added function list"
        Me.lblAddedList.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAddedList.TextIdent = ""
        Me.lblAddedList.TransparentBackground = True
        Me.lblAddedList.UnitNo = -1
        '
        'btnUp
        '
        Me.btnUp.BorderColor = System.Drawing.Color.Empty
        Me.btnUp.ButtonStyle = FZ_CustomControl.ButtonStyle.ButtonStandard
        Me.btnUp.DataIdent = ""
        Me.btnUp.DataType = FZ_CustomControl.DATATYPE.Bit
        Me.btnUp.DropDownMenu = Nothing
        Me.btnUp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnUp.Icon = CType(resources.GetObject("btnUp.Icon"), System.Drawing.Image)
        Me.btnUp.IconDisabled = Nothing
        Me.btnUp.ImageDisabled = CType(resources.GetObject("btnUp.ImageDisabled"), System.Drawing.Image)
        Me.btnUp.ImageEnabledOFF = CType(resources.GetObject("btnUp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnUp.ImageEnabledON = CType(resources.GetObject("btnUp.ImageEnabledON"), System.Drawing.Image)
        Me.btnUp.Location = New System.Drawing.Point(616, 49)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.RefreshWindow = Nothing
        Me.btnUp.Size = New System.Drawing.Size(80, 40)
        Me.btnUp.StopChangeEvent = True
        Me.btnUp.TabIndex = 25
        Me.btnUp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUp.TextIdent = ""
        Me.btnUp.TransparentBackground = False
        Me.btnUp.UnitNo = -1
        '
        'btnDown
        '
        Me.btnDown.BorderColor = System.Drawing.Color.Empty
        Me.btnDown.ButtonStyle = FZ_CustomControl.ButtonStyle.ButtonStandard
        Me.btnDown.DataIdent = ""
        Me.btnDown.DataType = FZ_CustomControl.DATATYPE.Bit
        Me.btnDown.DropDownMenu = Nothing
        Me.btnDown.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDown.Icon = CType(resources.GetObject("btnDown.Icon"), System.Drawing.Image)
        Me.btnDown.IconDisabled = Nothing
        Me.btnDown.ImageDisabled = CType(resources.GetObject("btnDown.ImageDisabled"), System.Drawing.Image)
        Me.btnDown.ImageEnabledOFF = CType(resources.GetObject("btnDown.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDown.ImageEnabledON = CType(resources.GetObject("btnDown.ImageEnabledON"), System.Drawing.Image)
        Me.btnDown.Location = New System.Drawing.Point(616, 95)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.RefreshWindow = Nothing
        Me.btnDown.Size = New System.Drawing.Size(80, 40)
        Me.btnDown.StopChangeEvent = True
        Me.btnDown.TabIndex = 26
        Me.btnDown.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDown.TextIdent = ""
        Me.btnDown.TransparentBackground = False
        Me.btnDown.UnitNo = -1
        '
        'btnHelp
        '
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.ButtonStandard
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.Bit
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(18, 334)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RefreshWindow = Nothing
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 27
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = ""
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'ShortCutSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(704, 390)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.lblAddedList)
        Me.Controls.Add(Me.lblFncList)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lstFuncAdded)
        Me.Controls.Add(Me.lstFuncSrc)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ShortCutSettingForm"
        Me.Text = "ShortCutSettingForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents lstFuncSrc As System.Windows.Forms.ListBox
    Friend WithEvents lstFuncAdded As System.Windows.Forms.ListBox
    Friend WithEvents btnAdd As FZ_CustomControl.ImageButton
    Friend WithEvents btnDelete As FZ_CustomControl.ImageButton
    Friend WithEvents lblFncList As FZ_CustomControl.LabelEx
    Friend WithEvents lblAddedList As FZ_CustomControl.LabelEx
    Friend WithEvents btnUp As FZ_CustomControl.ImageButton
    Friend WithEvents btnDown As FZ_CustomControl.ImageButton
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
End Class
