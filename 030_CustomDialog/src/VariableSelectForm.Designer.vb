<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VariableSelectForm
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
        Me.lstVariable = New System.Windows.Forms.ListView()
        Me.colVariable = New System.Windows.Forms.ColumnHeader()
        Me.colType = New System.Windows.Forms.ColumnHeader()
        Me.colComment = New System.Windows.Forms.ColumnHeader()
        Me.skbArrayElement = New FZ_CustomControl.SoftKeyboard()
        Me.lblArrayElement = New System.Windows.Forms.Label()
        Me.btnOk = New FZ_CustomControl.ImageButton()
        Me.btnCancel = New FZ_CustomControl.ImageButton()
        Me.lblAssignText = New System.Windows.Forms.TextBox()
        Me.colScope = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        '
        'lstVariable
        '
        Me.lstVariable.Columns.Add(Me.colVariable)
        Me.lstVariable.Columns.Add(Me.colScope)
        Me.lstVariable.Columns.Add(Me.colType)
        Me.lstVariable.Columns.Add(Me.colComment)
        Me.lstVariable.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lstVariable.FullRowSelect = True
        Me.lstVariable.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstVariable.Location = New System.Drawing.Point(8, 37)
        Me.lstVariable.Name = "lstVariable"
        Me.lstVariable.Size = New System.Drawing.Size(608, 307)
        Me.lstVariable.TabIndex = 0
        Me.lstVariable.View = System.Windows.Forms.View.Details
        '
        'colVariable
        '
        Me.colVariable.Text = "Variable"
        Me.colVariable.Width = 125
        '
        'colType
        '
        Me.colType.Text = "Type"
        Me.colType.Width = 100
        '
        'colComment
        '
        Me.colComment.Text = "Comment"
        Me.colComment.Width = 280
        '
        'skbArrayElement
        '
        Me.skbArrayElement.Caption = " "
        Me.skbArrayElement.DataIdent = ""
        Me.skbArrayElement.DataType = FZ_CustomControl.DATATYPE.Normal
        Me.skbArrayElement.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skbArrayElement.ForFileName = False
        Me.skbArrayElement.JapaneseEnabled = True
        Me.skbArrayElement.Location = New System.Drawing.Point(128, 352)
        Me.skbArrayElement.MaxLength = 255
        Me.skbArrayElement.MinLength = 0
        Me.skbArrayElement.MultiLine = False
        Me.skbArrayElement.Name = "skbArrayElement"
        Me.skbArrayElement.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbArrayElement.ReadOnly = False
        Me.skbArrayElement.RefreshWindow = Nothing
        Me.skbArrayElement.Size = New System.Drawing.Size(200, 20)
        Me.skbArrayElement.StopChangeEvent = True
        Me.skbArrayElement.TabIndex = 2
        Me.skbArrayElement.TabStop = False
        Me.skbArrayElement.Text = "SoftKeyboard21"
        Me.skbArrayElement.TextIdent = ""
        Me.skbArrayElement.TextIdentCaption = ""
        Me.skbArrayElement.TextString = ""
        Me.skbArrayElement.TransparentBackground = True
        Me.skbArrayElement.UnitNo = -1
        '
        'lblArrayElement
        '
        Me.lblArrayElement.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblArrayElement.Location = New System.Drawing.Point(8, 352)
        Me.lblArrayElement.Name = "lblArrayElement"
        Me.lblArrayElement.Size = New System.Drawing.Size(100, 20)
        Me.lblArrayElement.Text = "Label1"
        '
        'btnOk
        '
        Me.btnOk.BorderColor = System.Drawing.Color.Empty
        Me.btnOk.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnOk.DataIdent = ""
        Me.btnOk.DataType = FZ_CustomControl.DATATYPE.Normal
        Me.btnOk.DropDownMenu = Nothing
        Me.btnOk.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOk.Icon = Nothing
        Me.btnOk.IconDisabled = Nothing
        Me.btnOk.ImageDisabled = Nothing
        Me.btnOk.ImageEnabledOFF = Nothing
        Me.btnOk.ImageEnabledON = Nothing
        Me.btnOk.Location = New System.Drawing.Point(448, 376)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.RefreshWindow = Nothing
        Me.btnOk.Size = New System.Drawing.Size(80, 40)
        Me.btnOk.StopChangeEvent = True
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "OK"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOk.TextIdent = ""
        Me.btnOk.TransparentBackground = True
        Me.btnOk.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.Normal
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(536, 376)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = True
        Me.btnCancel.UnitNo = -1
        '
        'lblAssignText
        '
        Me.lblAssignText.BackColor = System.Drawing.SystemColors.Control
        Me.lblAssignText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblAssignText.ForeColor = System.Drawing.Color.Black
        Me.lblAssignText.Location = New System.Drawing.Point(8, 8)
        Me.lblAssignText.Name = "lblAssignText"
        Me.lblAssignText.ReadOnly = True
        Me.lblAssignText.Size = New System.Drawing.Size(224, 23)
        Me.lblAssignText.TabIndex = 7
        '
        'colScope
        '
        Me.colScope.Text = "Kind"
        Me.colScope.Width = 80
        '
        'VariableSelectForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(628, 427)
        Me.Controls.Add(Me.lblAssignText)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.skbArrayElement)
        Me.Controls.Add(Me.lblArrayElement)
        Me.Controls.Add(Me.lstVariable)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.Name = "VariableSelectForm"
        Me.Text = "VariableSelectForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstVariable As System.Windows.Forms.ListView
    Friend WithEvents skbArrayElement As FZ_CustomControl.SoftKeyboard
    Friend WithEvents lblArrayElement As System.Windows.Forms.Label
    Friend WithEvents btnOk As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents colVariable As System.Windows.Forms.ColumnHeader
    Friend WithEvents colType As System.Windows.Forms.ColumnHeader
    Friend WithEvents colComment As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblAssignText As System.Windows.Forms.TextBox
    Friend WithEvents colScope As System.Windows.Forms.ColumnHeader
End Class
