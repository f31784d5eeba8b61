<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArgumentsInputForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    #Region " Windows フォーム デザイナで生成されたコード "

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArgumentsInputForm))
        Me.cmbDataType = New FZ_CustomControl.ComboBoxEx()
        Me.lblDataType = New FZ_CustomControl.LabelEx()
        Me.lblDataValue = New FZ_CustomControl.LabelEx()
        Me.btnSelectVariableName = New FZ_CustomControl.ImageButton()
        Me.skbDataValue = New FZ_CustomControl.SoftKeyboard2()
        Me.btnSelectPartName = New FZ_CustomControl.ImageButton()
        Me.btnCancel = New FZ_CustomControl.ImageButton()
        Me.btnOK = New FZ_CustomControl.ImageButton()
        Me.SuspendLayout()
        '
        'cmbDataType
        '
        Me.cmbDataType.DataIdent = ""
        Me.cmbDataType.DataType = FZ_CustomControl.DATATYPE.IntegerType
        Me.cmbDataType.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbDataType.Items.Add("直接入力")
        Me.cmbDataType.Items.Add("変数")
        Me.cmbDataType.Items.Add("部品データ")
        Me.cmbDataType.Location = New System.Drawing.Point(16, 76)
        Me.cmbDataType.Name = "cmbDataType"
        Me.cmbDataType.RefreshWindow = Nothing
        Me.cmbDataType.Size = New System.Drawing.Size(183, 20)
        Me.cmbDataType.TabIndex = 118
        Me.cmbDataType.UnitNo = -1
        '
        'lblDataType
        '
        Me.lblDataType.DataIdent = ""
        Me.lblDataType.DataType = FZ_CustomControl.DATATYPE.DefaultType
        Me.lblDataType.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDataType.Location = New System.Drawing.Point(16, 33)
        Me.lblDataType.Name = "lblDataType"
        Me.lblDataType.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDataType.RefreshWindow = Nothing
        Me.lblDataType.Size = New System.Drawing.Size(183, 20)
        Me.lblDataType.StopChangeEvent = True
        Me.lblDataType.TabIndex = 119
        Me.lblDataType.Text = "データタイプ"
        Me.lblDataType.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDataType.TextIdent = ""
        Me.lblDataType.TransparentBackground = True
        Me.lblDataType.UnitNo = -1
        '
        'lblDataValue
        '
        Me.lblDataValue.DataIdent = ""
        Me.lblDataValue.DataType = FZ_CustomControl.DATATYPE.DefaultType
        Me.lblDataValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDataValue.Location = New System.Drawing.Point(244, 33)
        Me.lblDataValue.Name = "lblDataValue"
        Me.lblDataValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDataValue.RefreshWindow = Nothing
        Me.lblDataValue.Size = New System.Drawing.Size(183, 20)
        Me.lblDataValue.StopChangeEvent = True
        Me.lblDataValue.TabIndex = 120
        Me.lblDataValue.Text = "値"
        Me.lblDataValue.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDataValue.TextIdent = ""
        Me.lblDataValue.TransparentBackground = True
        Me.lblDataValue.UnitNo = -1
        '
        'btnSelectVariableName
        '
        Me.btnSelectVariableName.BorderColor = System.Drawing.Color.Empty
        Me.btnSelectVariableName.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnSelectVariableName.DataIdent = ""
        Me.btnSelectVariableName.DataType = FZ_CustomControl.DATATYPE.DefaultType
        Me.btnSelectVariableName.DropDownMenu = Nothing
        Me.btnSelectVariableName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSelectVariableName.Icon = Nothing
        Me.btnSelectVariableName.IconDisabled = Nothing
        Me.btnSelectVariableName.ImageDisabled = CType(resources.GetObject("btnSelectVariableName.ImageDisabled"), System.Drawing.Image)
        Me.btnSelectVariableName.ImageEnabledOFF = CType(resources.GetObject("btnSelectVariableName.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnSelectVariableName.ImageEnabledON = CType(resources.GetObject("btnSelectVariableName.ImageEnabledON"), System.Drawing.Image)
        Me.btnSelectVariableName.Location = New System.Drawing.Point(625, 76)
        Me.btnSelectVariableName.Name = "btnSelectVariableName"
        Me.btnSelectVariableName.RefreshWindow = Nothing
        Me.btnSelectVariableName.Size = New System.Drawing.Size(20, 20)
        Me.btnSelectVariableName.StopChangeEvent = True
        Me.btnSelectVariableName.TabIndex = 121
        Me.btnSelectVariableName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSelectVariableName.TextIdent = ""
        Me.btnSelectVariableName.TransparentBackground = False
        Me.btnSelectVariableName.UnitNo = -1
        '
        'skbDataValue
        '
        Me.skbDataValue.Caption = " "
        Me.skbDataValue.DataIdent = ""
        Me.skbDataValue.DataType = FZ_CustomControl.DATATYPE.DefaultType
        Me.skbDataValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skbDataValue.ForFileName = False
        Me.skbDataValue.JapaneseEnabled = True
        Me.skbDataValue.Location = New System.Drawing.Point(244, 76)
        Me.skbDataValue.MaxLength = 4095
        Me.skbDataValue.MinLength = 0
        Me.skbDataValue.MultiLine = False
        Me.skbDataValue.Name = "skbDataValue"
        Me.skbDataValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbDataValue.ReadOnly = False
        Me.skbDataValue.RefreshWindow = Nothing
        Me.skbDataValue.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.skbDataValue.Size = New System.Drawing.Size(375, 20)
        Me.skbDataValue.StopChangeEvent = True
        Me.skbDataValue.TabIndex = 122
        Me.skbDataValue.TabStop = False
        Me.skbDataValue.Text = "SoftKeyboard21"
        Me.skbDataValue.TextIdent = ""
        Me.skbDataValue.TextIdentCaption = ""
        Me.skbDataValue.TextString = ""
        Me.skbDataValue.TransparentBackground = True
        Me.skbDataValue.UnitNo = -1
        Me.skbDataValue.WordWrap = True
        '
        'btnSelectPartName
        '
        Me.btnSelectPartName.BorderColor = System.Drawing.Color.Empty
        Me.btnSelectPartName.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnSelectPartName.DataIdent = ""
        Me.btnSelectPartName.DataType = FZ_CustomControl.DATATYPE.DefaultType
        Me.btnSelectPartName.DropDownMenu = Nothing
        Me.btnSelectPartName.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!, System.Drawing.FontStyle.Regular)
        Me.btnSelectPartName.Icon = Nothing
        Me.btnSelectPartName.IconDisabled = Nothing
        Me.btnSelectPartName.ImageDisabled = Nothing
        Me.btnSelectPartName.ImageEnabledOFF = Nothing
        Me.btnSelectPartName.ImageEnabledON = Nothing
        Me.btnSelectPartName.Location = New System.Drawing.Point(651, 76)
        Me.btnSelectPartName.Name = "btnSelectPartName"
        Me.btnSelectPartName.RefreshWindow = Nothing
        Me.btnSelectPartName.Size = New System.Drawing.Size(20, 20)
        Me.btnSelectPartName.StopChangeEvent = True
        Me.btnSelectPartName.TabIndex = 123
        Me.btnSelectPartName.Text = "..."
        Me.btnSelectPartName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSelectPartName.TextIdent = ""
        Me.btnSelectPartName.TransparentBackground = True
        Me.btnSelectPartName.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.DefaultType
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(591, 146)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 125
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.DefaultType
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = Nothing
        Me.btnOK.ImageEnabledOFF = Nothing
        Me.btnOK.ImageEnabledON = Nothing
        Me.btnOK.Location = New System.Drawing.Point(505, 146)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 124
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'ArgumentsInputForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(698, 200)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnSelectPartName)
        Me.Controls.Add(Me.skbDataValue)
        Me.Controls.Add(Me.btnSelectVariableName)
        Me.Controls.Add(Me.lblDataValue)
        Me.Controls.Add(Me.lblDataType)
        Me.Controls.Add(Me.cmbDataType)
        Me.Name = "ArgumentsInputForm"
        Me.Text = "ArgumentsInputForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbDataType As FZ_CustomControl.ComboBoxEx
    Friend WithEvents lblDataType As FZ_CustomControl.LabelEx
    Friend WithEvents lblDataValue As FZ_CustomControl.LabelEx
    Friend WithEvents btnSelectVariableName As FZ_CustomControl.ImageButton
    Friend WithEvents skbDataValue As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents btnSelectPartName As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton

#End Region

End Class
