' A user control for entering a dotted four-part address, one text box per part. The KeyPress
' handler admits only digits and Backspace and turns a period into a jump forward. The KeyDown and
' TextChanged handlers move focus between neighbouring boxes, so typing and caret keys flow across
' all four boxes as one field. The IPAddress property joins the four box texts with periods and
' splits such a string back into them.
Imports System.ComponentModel

Partial Public Class IpAddressControl
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        Me.InitializeComponent()

    End Sub

    ''' <summary>
    ''' A period is swallowed and moves focus to the next box; in the fourth box it is simply
    ''' dropped. Any other key that is neither a digit nor Backspace is marked handled, so it never
    ''' reaches the text.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP1.KeyPress, txtIP2.KeyPress, txtIP3.KeyPress, txtIP4.KeyPress
        If e.KeyChar = "."c Then
            e.Handled = True

            Select Case CType(sender, TextBox).Name
            Case txtIP1.Name
                txtIP2.Focus()

            Case txtIP2.Name
                txtIP3.Focus()

            Case txtIP3.Name
                txtIP4.Focus()

            End Select

        ElseIf Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyDown, txtIP2.KeyDown, txtIP3.KeyDown, txtIP4.KeyDown
        Dim senderBox As TextBox = CType(sender, TextBox)
        ' Backspace in an already empty box goes back to the previous box, caret at its end. The
        ' keystroke is suppressed, so nothing is deleted there until Backspace is pressed again.
        If e.KeyCode = Keys.Back AndAlso senderBox.Text.Length = 0 Then
            e.SuppressKeyPress = True

            Select Case senderBox.Name
            Case txtIP2.Name
                txtIP1.Focus()
                txtIP1.SelectionStart = txtIP1.Text.Length

            Case txtIP3.Name
                txtIP2.Focus()
                txtIP2.SelectionStart = txtIP2.Text.Length

            Case txtIP4.Name
                txtIP3.Focus()
                txtIP3.SelectionStart = txtIP3.Text.Length

            End Select

        End If

        ' Left with the caret at position 0 and no selection crosses to the previous box's end;
        ' the first box has no case, so the key is just suppressed.
        If e.KeyCode = Keys.Left AndAlso senderBox.SelectionLength = 0 AndAlso senderBox.SelectionStart = 0 Then
            e.SuppressKeyPress = True

            Select Case senderBox.Name
            Case txtIP2.Name
                txtIP1.Focus()
                txtIP1.SelectionStart = txtIP1.Text.Length

            Case txtIP3.Name
                txtIP2.Focus()
                txtIP2.SelectionStart = txtIP2.Text.Length

            Case txtIP4.Name
                txtIP3.Focus()
                txtIP3.SelectionStart = txtIP3.Text.Length

            End Select

        End If

        ' Mirror of the Left case: Right at the end of the text jumps to the start of the next
        ' box.
        If e.KeyCode = Keys.Right AndAlso _
           senderBox.SelectionLength = 0 AndAlso _
           senderBox.SelectionStart = senderBox.Text.Length Then

            e.SuppressKeyPress = True
            Select Case senderBox.Name
            Case txtIP1.Name
                txtIP2.Focus()
                txtIP2.SelectionStart = 0

            Case txtIP2.Name
                txtIP3.Focus()
                txtIP3.SelectionStart = 0

            Case txtIP3.Name
                txtIP4.Focus()
                txtIP4.SelectionStart = 0

            End Select
        End If

    End Sub

    Private Sub TextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP1.TextChanged, txtIP2.TextChanged, txtIP3.TextChanged, txtIP4.TextChanged
        Dim senderBox As TextBox = CType(sender, TextBox)

        ' Reaching exactly three characters auto-advances; typing "192" in the first box moves
        ' focus to the second. Text set through IPAddress triggers this too.
        If senderBox.Text.Length = 3 Then
            Select Case senderBox.Name
            Case txtIP1.Name
                txtIP2.Focus()

            Case txtIP2.Name
                txtIP3.Focus()

            Case txtIP3.Name
                txtIP4.Focus()

            End Select

        End If

    End Sub

#Region "コントロールプロパティ"

    <Browsable(True)> _
    Public Property IPAddress() As String
        Get
            Return String.Format("{0}.{1}.{2}.{3}", _
                                 txtIP1.Text, txtIP2.Text, _
                                 txtIP3.Text, txtIP4.Text)
        End Get
        Set(ByVal value As String)
            ' Nothing or an empty string clears all four boxes.
            If String.IsNullOrEmpty(value) Then
                txtIP1.Text = ""
                txtIP2.Text = ""
                txtIP3.Text = ""
                txtIP4.Text = ""

            Else
                Dim addr As String() = value.Split("."c)
                ' A value that does not split into exactly four parts, such as "10.0.0", leaves
                ' every box unchanged.
                If addr.Length = 4 Then
                    txtIP1.Text = addr(0)
                    txtIP2.Text = addr(1)
                    txtIP3.Text = addr(2)
                    txtIP4.Text = addr(3)

                End If

            End If
        End Set
    End Property

#End Region

End Class
