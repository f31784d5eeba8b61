<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EtherCatForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EtherCatForm))
        Me.tabEtherCat = New System.Windows.Forms.TabControl
        Me.tabSetting = New System.Windows.Forms.TabPage
        Me.numPeriod = New FZ_CustomControl.NumericBox
        Me.cmbControl = New System.Windows.Forms.ComboBox
        Me.lblPeriod = New FZ_CustomControl.LabelEx
        Me.lblControl = New FZ_CustomControl.LabelEx
        Me.numTimeout = New FZ_CustomControl.NumericBox
        Me.numOutputTime = New FZ_CustomControl.NumericBox
        Me.lblTimeout = New FZ_CustomControl.LabelEx
        Me.lblOutputTime = New FZ_CustomControl.LabelEx
        Me.btnTabSwitch = New FZ_CustomControl.TabSwitchButtons
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.tabEtherCat.SuspendLayout()
        Me.tabSetting.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabEtherCat
        '
        Me.tabEtherCat.Controls.Add(Me.tabSetting)
        Me.tabEtherCat.Location = New System.Drawing.Point(14, 34)
        Me.tabEtherCat.Name = "tabEtherCat"
        Me.tabEtherCat.SelectedIndex = 0
        Me.tabEtherCat.Size = New System.Drawing.Size(488, 500)
        Me.tabEtherCat.TabIndex = 0
        '
        'tabSetting
        '
        Me.tabSetting.Controls.Add(Me.numPeriod)
        Me.tabSetting.Controls.Add(Me.cmbControl)
        Me.tabSetting.Controls.Add(Me.lblPeriod)
        Me.tabSetting.Controls.Add(Me.lblControl)
        Me.tabSetting.Controls.Add(Me.numTimeout)
        Me.tabSetting.Controls.Add(Me.numOutputTime)
        Me.tabSetting.Controls.Add(Me.lblTimeout)
        Me.tabSetting.Controls.Add(Me.lblOutputTime)
        Me.tabSetting.Location = New System.Drawing.Point(4, 25)
        Me.tabSetting.Name = "tabSetting"
        Me.tabSetting.Size = New System.Drawing.Size(480, 471)
        Me.tabSetting.Text = "Setting"
        '
        'numPeriod
        '
        Me.numPeriod.DataIdent = ""
        Me.numPeriod.DataType = FZ_CustomControl.DATATYPE.DT_NONE
        Me.numPeriod.DecimalDigits = 1
        Me.numPeriod.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numPeriod.Location = New System.Drawing.Point(269, 58)
        Me.numPeriod.MaxValue = 5000
        Me.numPeriod.Measurement = 10
        Me.numPeriod.MinValue = 2
        Me.numPeriod.Name = "numPeriod"
        Me.numPeriod.RefreshWindow = Nothing
        Me.numPeriod.Size = New System.Drawing.Size(148, 20)
        Me.numPeriod.StopChangeEvent = True
        Me.numPeriod.TabIndex = 3
        Me.numPeriod.TextIdent = ""
        Me.numPeriod.TransparentBackground = False
        Me.numPeriod.UnitNo = -1
        Me.numPeriod.Value = 10
        '
        'cmbControl
        '
        Me.cmbControl.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbControl.Location = New System.Drawing.Point(247, 18)
        Me.cmbControl.Name = "cmbControl"
        Me.cmbControl.Size = New System.Drawing.Size(170, 20)
        Me.cmbControl.TabIndex = 2
        '
        'lblPeriod
        '
        Me.lblPeriod.DataIdent = ""
        Me.lblPeriod.DataType = FZ_CustomControl.DATATYPE.DT_NONE
        Me.lblPeriod.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblPeriod.Location = New System.Drawing.Point(66, 59)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPeriod.RefreshWindow = Nothing
        Me.lblPeriod.Size = New System.Drawing.Size(175, 21)
        Me.lblPeriod.StopChangeEvent = True
        Me.lblPeriod.TabIndex = 2
        Me.lblPeriod.TabStop = False
        Me.lblPeriod.Text = "Period"
        Me.lblPeriod.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPeriod.TextIdent = ""
        Me.lblPeriod.TransparentBackground = True
        Me.lblPeriod.UnitNo = -1
        '
        'lblControl
        '
        Me.lblControl.DataIdent = ""
        Me.lblControl.DataType = FZ_CustomControl.DATATYPE.DT_NONE
        Me.lblControl.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblControl.Location = New System.Drawing.Point(66, 19)
        Me.lblControl.Name = "lblControl"
        Me.lblControl.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblControl.RefreshWindow = Nothing
        Me.lblControl.Size = New System.Drawing.Size(175, 21)
        Me.lblControl.StopChangeEvent = True
        Me.lblControl.TabIndex = 1
        Me.lblControl.TabStop = False
        Me.lblControl.Text = "Control"
        Me.lblControl.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblControl.TextIdent = ""
        Me.lblControl.TransparentBackground = True
        Me.lblControl.UnitNo = -1
        '
        'numTimeout
        '
        Me.numTimeout.DataIdent = ""
        Me.numTimeout.DataType = FZ_CustomControl.DATATYPE.DT_NONE
        Me.numTimeout.DecimalDigits = 1
        Me.numTimeout.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numTimeout.Location = New System.Drawing.Point(269, 138)
        Me.numTimeout.MaxValue = 120
        Me.numTimeout.Measurement = 10
        Me.numTimeout.MinValue = 0.5
        Me.numTimeout.Name = "numTimeout"
        Me.numTimeout.RefreshWindow = Nothing
        Me.numTimeout.Size = New System.Drawing.Size(148, 20)
        Me.numTimeout.StopChangeEvent = True
        Me.numTimeout.TabIndex = 6
        Me.numTimeout.TextIdent = ""
        Me.numTimeout.TransparentBackground = False
        Me.numTimeout.UnitNo = -1
        Me.numTimeout.Value = 10
        '
        'numOutputTime
        '
        Me.numOutputTime.DataIdent = ""
        Me.numOutputTime.DataType = FZ_CustomControl.DATATYPE.DT_NONE
        Me.numOutputTime.DecimalDigits = 1
        Me.numOutputTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numOutputTime.Location = New System.Drawing.Point(269, 98)
        Me.numOutputTime.MaxValue = 1000
        Me.numOutputTime.Measurement = 5
        Me.numOutputTime.MinValue = 1
        Me.numOutputTime.Name = "numOutputTime"
        Me.numOutputTime.RefreshWindow = Nothing
        Me.numOutputTime.Size = New System.Drawing.Size(148, 20)
        Me.numOutputTime.StopChangeEvent = True
        Me.numOutputTime.TabIndex = 5
        Me.numOutputTime.TextIdent = ""
        Me.numOutputTime.TransparentBackground = False
        Me.numOutputTime.UnitNo = -1
        Me.numOutputTime.Value = 5
        '
        'lblTimeout
        '
        Me.lblTimeout.DataIdent = ""
        Me.lblTimeout.DataType = FZ_CustomControl.DATATYPE.DT_NONE
        Me.lblTimeout.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTimeout.Location = New System.Drawing.Point(66, 139)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTimeout.RefreshWindow = Nothing
        Me.lblTimeout.Size = New System.Drawing.Size(175, 21)
        Me.lblTimeout.StopChangeEvent = True
        Me.lblTimeout.TabIndex = 5
        Me.lblTimeout.TabStop = False
        Me.lblTimeout.Text = "Timeout"
        Me.lblTimeout.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTimeout.TextIdent = ""
        Me.lblTimeout.TransparentBackground = True
        Me.lblTimeout.UnitNo = -1
        '
        'lblOutputTime
        '
        Me.lblOutputTime.DataIdent = ""
        Me.lblOutputTime.DataType = FZ_CustomControl.DATATYPE.DT_NONE
        Me.lblOutputTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblOutputTime.Location = New System.Drawing.Point(66, 99)
        Me.lblOutputTime.Name = "lblOutputTime"
        Me.lblOutputTime.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblOutputTime.RefreshWindow = Nothing
        Me.lblOutputTime.Size = New System.Drawing.Size(175, 21)
        Me.lblOutputTime.StopChangeEvent = True
        Me.lblOutputTime.TabIndex = 4
        Me.lblOutputTime.TabStop = False
        Me.lblOutputTime.Text = "OutputTime"
        Me.lblOutputTime.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOutputTime.TextIdent = ""
        Me.lblOutputTime.TransparentBackground = True
        Me.lblOutputTime.UnitNo = -1
        '
        'btnTabSwitch
        '
        Me.btnTabSwitch.ButtonImageDisabled = CType(resources.GetObject("btnTabSwitch.ButtonImageDisabled"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonImageOFF = CType(resources.GetObject("btnTabSwitch.ButtonImageOFF"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonImageON = CType(resources.GetObject("btnTabSwitch.ButtonImageON"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonWidth = 120
        Me.btnTabSwitch.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnTabSwitch.Location = New System.Drawing.Point(14, 20)
        Me.btnTabSwitch.Name = "btnTabSwitch"
        Me.btnTabSwitch.Size = New System.Drawing.Size(488, 40)
        Me.btnTabSwitch.TabControl = Nothing
        Me.btnTabSwitch.TabIndex = 1
        '
        'btnHelp
        '
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.StandardButton
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.DT_NONE
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(18, 548)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RefreshWindow = Nothing
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 35
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = ""
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.StandardButton
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.DT_NONE
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(318, 548)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 33
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.StandardButton
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.DT_NONE
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(412, 548)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 34
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'EtherCatForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(521, 604)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnTabSwitch)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.tabEtherCat)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EtherCatForm"
        Me.Text = "EtherCAT"
        Me.tabEtherCat.ResumeLayout(False)
        Me.tabSetting.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabEtherCat As System.Windows.Forms.TabControl
    Friend WithEvents tabSetting As System.Windows.Forms.TabPage
    Friend WithEvents lblTimeout As FZ_CustomControl.LabelEx
    Friend WithEvents lblOutputTime As FZ_CustomControl.LabelEx
    Friend WithEvents lblPeriod As FZ_CustomControl.LabelEx
    Friend WithEvents lblControl As FZ_CustomControl.LabelEx
    Friend WithEvents numTimeout As FZ_CustomControl.NumericBox
    Friend WithEvents numOutputTime As FZ_CustomControl.NumericBox
    Friend WithEvents numPeriod As FZ_CustomControl.NumericBox
    Friend WithEvents cmbControl As System.Windows.Forms.ComboBox
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnTabSwitch As FZ_CustomControl.TabSwitchButtons
End Class
