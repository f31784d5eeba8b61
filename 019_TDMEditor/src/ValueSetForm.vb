''' <summary>
''' Asks for one value as text: the parameter's name, its present value to edit, OK and Cancel.
''' </summary>
Public Class ValueSetForm
    Inherits Form
    Implements IInitialValueSetForm

    Private m_lblName As Label
    Private m_txtValue As TextBox
    Private m_btnOk As Button
    Private m_btnCancel As Button

    ''' <summary>
    ''' The name is both the window caption and the label, and the value starts in the text box for
    ''' editing.
    ''' </summary>
    Public Sub New(ByVal name As String, ByVal value As String)
        Me.Text = name
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(320, 96)

        m_lblName = New Label()
        m_lblName.Location = New Point(12, 12)
        m_lblName.Size = New Size(296, 18)
        m_lblName.Text = name

        m_txtValue = New TextBox()
        m_txtValue.Location = New Point(12, 32)
        m_txtValue.Size = New Size(296, 22)
        m_txtValue.Text = value

        ' The buttons sit side by side with a 6-pixel gap: OK covers 146 to 224 and Cancel 230 to
        ' 308, which lines up with the text box's right edge at 12 + 296.
        m_btnOk = New Button()
        m_btnOk.Text = MessageMgr.GetText("MenuOK")
        m_btnOk.DialogResult = DialogResult.OK
        m_btnOk.Location = New Point(146, 62)
        m_btnOk.Size = New Size(78, 26)

        m_btnCancel = New Button()
        m_btnCancel.Text = MessageMgr.GetText("MenuCancel")
        m_btnCancel.DialogResult = DialogResult.Cancel
        m_btnCancel.Location = New Point(230, 62)
        m_btnCancel.Size = New Size(78, 26)

        ' Enter presses OK and Esc presses Cancel, and each button's DialogResult ends the modal
        ' show with that result.
        Me.AcceptButton = m_btnOk
        Me.CancelButton = m_btnCancel
        Me.Controls.AddRange(New Control() {m_lblName, m_txtValue, m_btnOk, m_btnCancel})
    End Sub

    Public Shadows Function ShowDialog() As DialogResult Implements IInitialValueSetForm.ShowDialog
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Returns the text box as it stands, whichever button closed the form, so callers check
    ''' ShowDialog's result before using it.
    ''' </summary>
    Public ReadOnly Property InitialValue() As String Implements IInitialValueSetForm.InitialValue
        Get
            Return m_txtValue.Text
        End Get
    End Property

End Class
