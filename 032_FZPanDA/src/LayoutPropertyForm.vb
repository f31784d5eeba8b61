''' <summary>
''' The properties of one layout, for the layout manager: title (LayoutName), run output on
''' entering it (Run), measurement output (OutPut: 0 off, 1 on, 2 left as it is), the needed power
''' of the legacy password setting (Power: 0 none to 3 administrator) and its macro program.
''' </summary>
Public Class LayoutPropertyForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Public _mainWindow As MainWindow
    Private ReadOnly txtName As New TextBox()
    Private ReadOnly chkRun As New CheckBox()
    Private ReadOnly cmbOutput As New ComboBox()
    Private ReadOnly cmbPower As New ComboBox()
    Private ReadOnly txtMacroProgram As New TextBox()

    Public Sub New()
        MyBase.New()
        Me.OpenTextData("FZ-PanDA")
        Me.Text = GetText("LayoutProperty")
        Me.ClientSize = New Size(340, 206)
        Dim y As Integer = 12
        ' Captions and fields are paired by index, so adding or moving a row means changing both
        ' arrays together.
        Dim captions As String() = {GetText("LayoutName"), GetText("OutputRun"), GetText("OutputDefault"), GetText("NeedPower"), GetText("LayoutMacroProgram")}
        Dim fields As Control() = {txtName, chkRun, cmbOutput, cmbPower, txtMacroProgram}
        For i As Integer = 0 To fields.Length - 1
            Dim caption As New Label()
            caption.Text = captions(i)
            caption.SetBounds(12, y + 3, 110, 20)
            fields(i).SetBounds(128, y, 200, 24)
            Me.Controls.Add(caption)
            Me.Controls.Add(fields(i))
            ' The rows sit 30 pixels apart, at y 12, 42, 72, 102 and 132, which leaves room for
            ' the buttons at y 172.
            y += 30
        Next
        cmbOutput.DropDownStyle = ComboBoxStyle.DropDownList
        ' The item order defines the numbers that OutPut returns and takes, so reordering or
        ' inserting items changes what stored values mean.
        cmbOutput.Items.AddRange(New Object() {GetText("MenuOFF"), GetText("MenuON"), GetText("MenuNoControl")})
        cmbPower.DropDownStyle = ComboBoxStyle.DropDownList
        cmbPower.Items.AddRange(New Object() {GetText("NonPower"), GetText("OperatorPower"), GetText("SupervisorPower"), GetText("AdministratorPower")})
        ' When disabled, the combo still keeps its selection, so Power returns 0 unless a caller
        ' sets it.
        cmbPower.Enabled = Security.UseLegacySetting()
        ' These are the defaults until the caller sets the properties: output left as it is (2)
        ' and no needed power (0).
        cmbOutput.SelectedIndex = 2
        cmbPower.SelectedIndex = 0
        Dim btnOK As New Button()
        btnOK.Text = "OK"
        btnOK.SetBounds(172, 172, 75, 26)
        btnOK.DialogResult = DialogResult.OK
        Dim btnCancel As New Button()
        btnCancel.Text = "Cancel"
        btnCancel.SetBounds(253, 172, 75, 26)
        btnCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
    End Sub

    Public Property LayoutName() As String
        Get
            Return txtName.Text
        End Get
        Set(ByVal value As String)
            txtName.Text = value
        End Set
    End Property

    Public Property Run() As Boolean
        Get
            Return chkRun.Checked
        End Get
        Set(ByVal value As Boolean)
            chkRun.Checked = value
        End Set
    End Property

    Public Property OutPut() As Integer
        Get
            ' A DropDownList combo given a default index keeps a selection, so this returns 0 to 2
            ' unless a caller set -1.
            Return cmbOutput.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' -1 clears the selection; any other value outside 0 to 2 makes ComboBox.SelectedIndex
            ' throw ArgumentOutOfRangeException.
            cmbOutput.SelectedIndex = value
        End Set
    End Property

    Public Property Power() As Integer
        Get
            Return cmbPower.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' Same range rule as OutPut, with 0 to 3 as valid values.
            cmbPower.SelectedIndex = value
        End Set
    End Property

    Public Property MacroProgramName() As String
        Get
            Return txtMacroProgram.Text
        End Get
        Set(ByVal value As String)
            txtMacroProgram.Text = value
        End Set
    End Property

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        ' Closes the text data opened in the constructor, before the base handling runs.
        Me.CloseTextData()
        MyBase.OnFormClosed(e)
    End Sub

End Class
