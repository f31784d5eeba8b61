<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CameraSettingForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Form は dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CameraSettingForm))
        Me.lblDelayZero = New FZ_CustomControl.LabelEx
        Me.lblDelayOne = New FZ_CustomControl.LabelEx
        Me.lblDelayTwo = New FZ_CustomControl.LabelEx
        Me.lblDelayThre = New FZ_CustomControl.LabelEx
        Me.lblCount = New FZ_CustomControl.LabelEx
        Me.lblTime = New FZ_CustomControl.LabelEx
        Me.lblTimeZero = New FZ_CustomControl.LabelEx
        Me.lblTimeOne = New FZ_CustomControl.LabelEx
        Me.lblTimeTwo = New FZ_CustomControl.LabelEx
        Me.lblTimeThree = New FZ_CustomControl.LabelEx
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.numZero = New FZ_CustomControl.NumericBox
        Me.numOne = New FZ_CustomControl.NumericBox
        Me.numTwo = New FZ_CustomControl.NumericBox
        Me.numThree = New FZ_CustomControl.NumericBox
        Me.SuspendLayout()
        '
        'lblDelayZero
        '
        Me.lblDelayZero.DataIdent = ""
        Me.lblDelayZero.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDelayZero.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDelayZero.Location = New System.Drawing.Point(15, 43)
        Me.lblDelayZero.Name = "lblDelayZero"
        Me.lblDelayZero.RefreshWindow = Nothing
        Me.lblDelayZero.Size = New System.Drawing.Size(173, 23)
        Me.lblDelayZero.StopChangeEvent = True
        Me.lblDelayZero.TabIndex = 0
        Me.lblDelayZero.Text = "STEP-CameraZero:"
        Me.lblDelayZero.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDelayZero.TextIdent = ""
        Me.lblDelayZero.TransparentBackground = True
        Me.lblDelayZero.UnitNo = -1
        '
        'lblDelayOne
        '
        Me.lblDelayOne.DataIdent = ""
        Me.lblDelayOne.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDelayOne.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDelayOne.Location = New System.Drawing.Point(15, 80)
        Me.lblDelayOne.Name = "lblDelayOne"
        Me.lblDelayOne.RefreshWindow = Nothing
        Me.lblDelayOne.Size = New System.Drawing.Size(173, 23)
        Me.lblDelayOne.StopChangeEvent = True
        Me.lblDelayOne.TabIndex = 1
        Me.lblDelayOne.Text = "STEP-CameraOne:"
        Me.lblDelayOne.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDelayOne.TextIdent = ""
        Me.lblDelayOne.TransparentBackground = True
        Me.lblDelayOne.UnitNo = -1
        '
        'lblDelayTwo
        '
        Me.lblDelayTwo.DataIdent = ""
        Me.lblDelayTwo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDelayTwo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDelayTwo.Location = New System.Drawing.Point(15, 118)
        Me.lblDelayTwo.Name = "lblDelayTwo"
        Me.lblDelayTwo.RefreshWindow = Nothing
        Me.lblDelayTwo.Size = New System.Drawing.Size(173, 23)
        Me.lblDelayTwo.StopChangeEvent = True
        Me.lblDelayTwo.TabIndex = 2
        Me.lblDelayTwo.Text = "STEP-CameraTwo:"
        Me.lblDelayTwo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDelayTwo.TextIdent = ""
        Me.lblDelayTwo.TransparentBackground = True
        Me.lblDelayTwo.UnitNo = -1
        '
        'lblDelayThre
        '
        Me.lblDelayThre.DataIdent = ""
        Me.lblDelayThre.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDelayThre.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDelayThre.Location = New System.Drawing.Point(15, 156)
        Me.lblDelayThre.Name = "lblDelayThre"
        Me.lblDelayThre.RefreshWindow = Nothing
        Me.lblDelayThre.Size = New System.Drawing.Size(173, 23)
        Me.lblDelayThre.StopChangeEvent = True
        Me.lblDelayThre.TabIndex = 3
        Me.lblDelayThre.Text = "STEP-CameraThree:"
        Me.lblDelayThre.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDelayThre.TextIdent = ""
        Me.lblDelayThre.TransparentBackground = True
        Me.lblDelayThre.UnitNo = -1
        '
        'lblCount
        '
        Me.lblCount.DataIdent = ""
        Me.lblCount.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCount.Location = New System.Drawing.Point(202, 14)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.RefreshWindow = Nothing
        Me.lblCount.Size = New System.Drawing.Size(101, 22)
        Me.lblCount.StopChangeEvent = True
        Me.lblCount.TabIndex = 4
        Me.lblCount.Text = "Count"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblCount.TextIdent = ""
        Me.lblCount.TransparentBackground = True
        Me.lblCount.UnitNo = -1
        '
        'lblTime
        '
        Me.lblTime.DataIdent = ""
        Me.lblTime.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTime.Location = New System.Drawing.Point(350, 14)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.RefreshWindow = Nothing
        Me.lblTime.Size = New System.Drawing.Size(108, 22)
        Me.lblTime.StopChangeEvent = True
        Me.lblTime.TabIndex = 5
        Me.lblTime.Text = "Time"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTime.TextIdent = ""
        Me.lblTime.TransparentBackground = True
        Me.lblTime.UnitNo = -1
        '
        'lblTimeZero
        '
        Me.lblTimeZero.DataIdent = ""
        Me.lblTimeZero.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblTimeZero.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTimeZero.Location = New System.Drawing.Point(350, 43)
        Me.lblTimeZero.Name = "lblTimeZero"
        Me.lblTimeZero.RefreshWindow = Nothing
        Me.lblTimeZero.Size = New System.Drawing.Size(108, 23)
        Me.lblTimeZero.StopChangeEvent = True
        Me.lblTimeZero.TabIndex = 6
        Me.lblTimeZero.Text = "TimeZero"
        Me.lblTimeZero.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTimeZero.TextIdent = ""
        Me.lblTimeZero.TransparentBackground = True
        Me.lblTimeZero.UnitNo = -1
        '
        'lblTimeOne
        '
        Me.lblTimeOne.DataIdent = ""
        Me.lblTimeOne.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblTimeOne.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTimeOne.Location = New System.Drawing.Point(350, 80)
        Me.lblTimeOne.Name = "lblTimeOne"
        Me.lblTimeOne.RefreshWindow = Nothing
        Me.lblTimeOne.Size = New System.Drawing.Size(108, 23)
        Me.lblTimeOne.StopChangeEvent = True
        Me.lblTimeOne.TabIndex = 7
        Me.lblTimeOne.Text = "TimeOne"
        Me.lblTimeOne.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTimeOne.TextIdent = ""
        Me.lblTimeOne.TransparentBackground = True
        Me.lblTimeOne.UnitNo = -1
        '
        'lblTimeTwo
        '
        Me.lblTimeTwo.DataIdent = ""
        Me.lblTimeTwo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblTimeTwo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTimeTwo.Location = New System.Drawing.Point(350, 118)
        Me.lblTimeTwo.Name = "lblTimeTwo"
        Me.lblTimeTwo.RefreshWindow = Nothing
        Me.lblTimeTwo.Size = New System.Drawing.Size(108, 23)
        Me.lblTimeTwo.StopChangeEvent = True
        Me.lblTimeTwo.TabIndex = 8
        Me.lblTimeTwo.Text = "TimeTwo"
        Me.lblTimeTwo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTimeTwo.TextIdent = ""
        Me.lblTimeTwo.TransparentBackground = True
        Me.lblTimeTwo.UnitNo = -1
        '
        'lblTimeThree
        '
        Me.lblTimeThree.DataIdent = ""
        Me.lblTimeThree.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblTimeThree.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTimeThree.Location = New System.Drawing.Point(350, 156)
        Me.lblTimeThree.Name = "lblTimeThree"
        Me.lblTimeThree.RefreshWindow = Nothing
        Me.lblTimeThree.Size = New System.Drawing.Size(108, 23)
        Me.lblTimeThree.StopChangeEvent = True
        Me.lblTimeThree.TabIndex = 9
        Me.lblTimeThree.Text = "TimeThree"
        Me.lblTimeThree.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTimeThree.TextIdent = ""
        Me.lblTimeThree.TransparentBackground = True
        Me.lblTimeThree.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.StateButton
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(280, 202)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.StateButton
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(378, 202)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.StateButton
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(15, 202)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RefreshWindow = Nothing
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 13
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = ""
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'numZero
        '
        Me.numZero.DataIdent = ""
        Me.numZero.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numZero.DecimalDigits = 0
        Me.numZero.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numZero.Location = New System.Drawing.Point(200, 40)
        Me.numZero.MaxValue = 511
        Me.numZero.Measurement = 0
        Me.numZero.MinValue = 0
        Me.numZero.Name = "numZero"
        Me.numZero.RefreshWindow = Nothing
        Me.numZero.Size = New System.Drawing.Size(120, 20)
        Me.numZero.StopChangeEvent = True
        Me.numZero.TabIndex = 14
        Me.numZero.TextIdent = ""
        Me.numZero.TransparentBackground = False
        Me.numZero.UnitNo = -1
        Me.numZero.Value = 0
        '
        'numOne
        '
        Me.numOne.DataIdent = ""
        Me.numOne.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numOne.DecimalDigits = 0
        Me.numOne.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numOne.Location = New System.Drawing.Point(200, 77)
        Me.numOne.MaxValue = 511
        Me.numOne.Measurement = 0
        Me.numOne.MinValue = 0
        Me.numOne.Name = "numOne"
        Me.numOne.RefreshWindow = Nothing
        Me.numOne.Size = New System.Drawing.Size(120, 20)
        Me.numOne.StopChangeEvent = True
        Me.numOne.TabIndex = 15
        Me.numOne.TextIdent = ""
        Me.numOne.TransparentBackground = False
        Me.numOne.UnitNo = -1
        Me.numOne.Value = 0
        '
        'numTwo
        '
        Me.numTwo.DataIdent = ""
        Me.numTwo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numTwo.DecimalDigits = 0
        Me.numTwo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numTwo.Location = New System.Drawing.Point(200, 115)
        Me.numTwo.MaxValue = 511
        Me.numTwo.Measurement = 0
        Me.numTwo.MinValue = 0
        Me.numTwo.Name = "numTwo"
        Me.numTwo.RefreshWindow = Nothing
        Me.numTwo.Size = New System.Drawing.Size(120, 20)
        Me.numTwo.StopChangeEvent = True
        Me.numTwo.TabIndex = 16
        Me.numTwo.TextIdent = ""
        Me.numTwo.TransparentBackground = False
        Me.numTwo.UnitNo = -1
        Me.numTwo.Value = 0
        '
        'numThree
        '
        Me.numThree.DataIdent = ""
        Me.numThree.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numThree.DecimalDigits = 0
        Me.numThree.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numThree.Location = New System.Drawing.Point(200, 153)
        Me.numThree.MaxValue = 511
        Me.numThree.Measurement = 0
        Me.numThree.MinValue = 0
        Me.numThree.Name = "numThree"
        Me.numThree.RefreshWindow = Nothing
        Me.numThree.Size = New System.Drawing.Size(120, 20)
        Me.numThree.StopChangeEvent = True
        Me.numThree.TabIndex = 17
        Me.numThree.TextIdent = ""
        Me.numThree.TransparentBackground = False
        Me.numThree.UnitNo = -1
        Me.numThree.Value = 0
        '
        'CameraSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(475, 255)
        Me.ControlBox = False
        Me.Controls.Add(Me.numThree)
        Me.Controls.Add(Me.numTwo)
        Me.Controls.Add(Me.numOne)
        Me.Controls.Add(Me.numZero)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblTimeThree)
        Me.Controls.Add(Me.lblTimeTwo)
        Me.Controls.Add(Me.lblTimeOne)
        Me.Controls.Add(Me.lblTimeZero)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.lblDelayThre)
        Me.Controls.Add(Me.lblDelayTwo)
        Me.Controls.Add(Me.lblDelayOne)
        Me.Controls.Add(Me.lblDelayZero)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CameraSettingForm"
        Me.Text = "CameraSettingForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDelayZero As FZ_CustomControl.LabelEx
    Friend WithEvents lblDelayOne As FZ_CustomControl.LabelEx
    Friend WithEvents lblDelayTwo As FZ_CustomControl.LabelEx
    Friend WithEvents lblDelayThre As FZ_CustomControl.LabelEx
    Friend WithEvents lblCount As FZ_CustomControl.LabelEx
    Friend WithEvents lblTime As FZ_CustomControl.LabelEx
    Friend WithEvents lblTimeZero As FZ_CustomControl.LabelEx
    Friend WithEvents lblTimeOne As FZ_CustomControl.LabelEx
    Friend WithEvents lblTimeTwo As FZ_CustomControl.LabelEx
    Friend WithEvents lblTimeThree As FZ_CustomControl.LabelEx
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents numZero As FZ_CustomControl.NumericBox
    Friend WithEvents numOne As FZ_CustomControl.NumericBox
    Friend WithEvents numTwo As FZ_CustomControl.NumericBox
    Friend WithEvents numThree As FZ_CustomControl.NumericBox
End Class
