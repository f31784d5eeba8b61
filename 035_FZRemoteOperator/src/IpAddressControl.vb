' A four-box dotted-quad editor, one TextBox per octet. KeyPress lets only digits and backspace
' into a box, KeyDown handles navigation between boxes, and TextChanged moves focus on after three
' digits, so the boxes act like one field. The IPAddress property reads the octets back as a
' single string, with range checks chosen by its optional argument. Writing the property splits
' the value back into the boxes. Focus always moves by comparing the sender's Name against the
' four boxes, so each box needs a distinct Name.
Partial Public Class IpAddressControl
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles _
        txtIP1.KeyPress, txtIP2.KeyPress, txtIP3.KeyPress, txtIP4.KeyPress

        ' Holding Ctrl skips all filtering, so shortcuts such as Ctrl+C and Ctrl+V still work.
        ' Pasted text is therefore not limited to digits.
        If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
            Return
        End If

        ' A typed dot is swallowed and moves focus to the next box. In txtIP4 there is no next
        ' box, so the dot is just discarded.
        If e.KeyChar = "."c Then
            e.Handled = True
            Dim ipTextBox As TextBox = CType(sender, TextBox)

            Select Case ipTextBox.Name
                Case Me.txtIP1.Name
                    Me.txtIP2.Focus()
                Case Me.txtIP2.Name
                    Me.txtIP3.Focus()
                Case Me.txtIP3.Name
                    Me.txtIP4.Focus()
            End Select

        ElseIf Not Char.IsDigit(e.KeyChar) AndAlso Not e.KeyChar = vbBack Then
            ' Any other character is blocked, including letters and spaces. Digits and backspace
            ' are the only keys that reach the box.
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _
        txtIP1.KeyDown, txtIP2.KeyDown, txtIP3.KeyDown, txtIP4.KeyDown

        Dim ipTextBox As TextBox = CType(sender, TextBox)

        ' Ctrl combinations are left to the TextBox, so Ctrl+Left and Ctrl+Right keep their normal
        ' word movement inside one box.
        If e.Control Then
            Return
        End If

        ' Backspace in an empty box jumps to the end of the previous box. SuppressKeyPress stops
        ' the matching KeyPress, so the backspace deletes nothing in either box. In txtIP1 it is
        ' still suppressed but focus stays put.
        If e.KeyCode = Keys.Back AndAlso ipTextBox.Text.Length = 0 Then
            e.SuppressKeyPress = True
            Select Case ipTextBox.Name
                Case Me.txtIP2.Name
                    Me.txtIP1.Focus()
                    Me.txtIP1.SelectionStart = Me.txtIP1.Text.Length

                Case Me.txtIP3.Name
                    Me.txtIP2.Focus()
                    Me.txtIP2.SelectionStart = Me.txtIP2.Text.Length

                Case Me.txtIP4.Name
                    Me.txtIP3.Focus()
                    Me.txtIP3.SelectionStart = Me.txtIP3.Text.Length

            End Select
        End If

        ' Left arrow crosses into the previous box only when the caret is at position 0 and
        ' nothing is selected. Otherwise the arrow moves within the box as usual.
        If e.KeyCode = Keys.Left AndAlso ipTextBox.SelectionLength = 0 AndAlso ipTextBox.SelectionStart = 0 Then
            e.SuppressKeyPress = True
            Select Case ipTextBox.Name
                Case Me.txtIP2.Name
                    Me.txtIP1.Focus()
                    Me.txtIP1.SelectionStart = Me.txtIP1.Text.Length

                Case Me.txtIP3.Name
                    Me.txtIP2.Focus()
                    Me.txtIP2.SelectionStart = Me.txtIP2.Text.Length

                Case Me.txtIP4.Name
                    Me.txtIP3.Focus()
                    Me.txtIP3.SelectionStart = Me.txtIP3.Text.Length

            End Select
        End If

        ' Right arrow mirrors the Left case. At the end of the text with no selection, it goes to
        ' the start of the next box. For example, with "192" and the caret at 3, it goes to txtIP2
        ' at 0.
        If e.KeyCode = Keys.Right AndAlso ipTextBox.SelectionLength = 0 AndAlso ipTextBox.SelectionStart = ipTextBox.Text.Length Then
            e.SuppressKeyPress = True
            Select Case ipTextBox.Name
                Case Me.txtIP1.Name
                    Me.txtIP2.Focus()
                    Me.txtIP2.SelectionStart = 0

                Case Me.txtIP2.Name
                    Me.txtIP3.Focus()
                    Me.txtIP3.SelectionStart = 0

                Case Me.txtIP3.Name
                    Me.txtIP4.Focus()
                    Me.txtIP4.SelectionStart = 0

            End Select
        End If
    End Sub

    Private Sub TextBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
        txtIP1.TextChanged, txtIP2.TextChanged, txtIP3.TextChanged, txtIP4.TextChanged
        Dim ipTextBox As TextBox = CType(sender, TextBox)

        ' Reaching three characters moves focus on, since no octet has more than three digits.
        ' This handler also runs when the setter assigns Text, so setting a value with three-digit
        ' parts can move focus.
        If ipTextBox.Text.Length = 3 Then
            Select Case ipTextBox.Name
                Case Me.txtIP1.Name
                    Me.txtIP2.Focus()
                Case Me.txtIP2.Name
                    Me.txtIP3.Focus()
                Case Me.txtIP3.Name
                    Me.txtIP4.Focus()

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Browsable exposes the property in the designer's property grid.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Property IPAddress(Optional ByVal type As Integer = 0) As String
        Get
            ' If any box is empty or only whitespace, the getter returns an empty string without
            ' parsing anything.
            If Not String.IsNullOrEmpty(Me.txtIP1.Text.Trim()) AndAlso _
                Not String.IsNullOrEmpty(Me.txtIP2.Text.Trim()) AndAlso _
                Not String.IsNullOrEmpty(Me.txtIP3.Text.Trim()) AndAlso _
                Not String.IsNullOrEmpty(Me.txtIP4.Text.Trim()) Then

                Dim ip1 As Integer = 0
                Dim ip2 As Integer = 0
                Dim ip3 As Integer = 0
                Dim ip4 As Integer = 0

                If type = 1 Then
                    If Integer.TryParse(Me.txtIP1.Text.Trim(), ip1) AndAlso Int32.Parse(Me.txtIP1.Text.Trim()) >= 1 AndAlso Int32.Parse(Me.txtIP1.Text.Trim()) <= 223 Then
                        If Integer.TryParse(Me.txtIP2.Text.Trim(), ip2) AndAlso Int32.Parse(Me.txtIP2.Text.Trim()) >= 0 AndAlso Int32.Parse(Me.txtIP2.Text.Trim()) <= 255 Then
                            If Integer.TryParse(Me.txtIP3.Text.Trim(), ip3) AndAlso Int32.Parse(Me.txtIP3.Text.Trim()) >= 0 AndAlso Int32.Parse(Me.txtIP3.Text.Trim()) <= 255 Then
                                If Integer.TryParse(Me.txtIP4.Text.Trim(), ip4) AndAlso Int32.Parse(Me.txtIP4.Text.Trim()) >= 0 AndAlso Int32.Parse(Me.txtIP4.Text.Trim()) <= 254 Then

                                Else
                                    Return ""
                                End If
                            Else
                                Return ""
                            End If
                        Else
                            Return ""
                        End If
                    Else
                        Return ""
                    End If
                ElseIf type = 2 Then
                    If Integer.TryParse(Me.txtIP1.Text.Trim(), ip4) AndAlso Int32.Parse(Me.txtIP1.Text.Trim()) >= 1 AndAlso Int32.Parse(Me.txtIP1.Text.Trim()) <= 223 Then
                        If Integer.TryParse(Me.txtIP2.Text.Trim(), ip3) AndAlso Int32.Parse(Me.txtIP2.Text.Trim()) >= 0 AndAlso Int32.Parse(Me.txtIP2.Text.Trim()) <= 255 Then
                            If Integer.TryParse(Me.txtIP3.Text.Trim(), ip2) AndAlso Int32.Parse(Me.txtIP3.Text.Trim()) >= 0 AndAlso Int32.Parse(Me.txtIP3.Text.Trim()) <= 255 Then
                                If Integer.TryParse(Me.txtIP4.Text.Trim(), ip1) AndAlso Int32.Parse(Me.txtIP4.Text.Trim()) >= 0 AndAlso Int32.Parse(Me.txtIP4.Text.Trim()) <= 255 Then

                                Else
                                    Return ""
                                End If
                            Else
                                Return ""
                            End If
                        Else
                            Return ""
                        End If
                    Else
                        Return ""
                    End If
                Else
                    ' Any other type value, including the default 0, accepts 0 to 255 in every
                    ' box. Text that does not parse as an integer fails TryParse before
                    ' Int32.Parse is reached.
                    If Integer.TryParse(Me.txtIP1.Text.Trim(), ip4) AndAlso Int32.Parse(Me.txtIP1.Text.Trim()) >= 0 AndAlso Int32.Parse(Me.txtIP1.Text.Trim()) <= 255 Then
                        If Integer.TryParse(Me.txtIP2.Text.Trim(), ip3) AndAlso Int32.Parse(Me.txtIP2.Text.Trim()) >= 0 AndAlso Int32.Parse(Me.txtIP2.Text.Trim()) <= 255 Then
                            If Integer.TryParse(Me.txtIP3.Text.Trim(), ip2) AndAlso Int32.Parse(Me.txtIP3.Text.Trim()) >= 0 AndAlso Int32.Parse(Me.txtIP3.Text.Trim()) <= 255 Then
                                If Integer.TryParse(Me.txtIP4.Text.Trim(), ip1) AndAlso Int32.Parse(Me.txtIP4.Text.Trim()) >= 0 AndAlso Int32.Parse(Me.txtIP4.Text.Trim()) <= 255 Then

                                Else
                                    Return ""
                                End If
                            Else
                                Return ""
                            End If
                        Else
                            Return ""
                        End If
                    Else
                        Return ""
                    End If
                End If

                ' The result is rebuilt from freshly parsed box text, not from the ip1 to ip4
                ' locals, so leading zeros are dropped. For example, "010" becomes "10".
                Return String.Format("{0}.{1}.{2}.{3}", Int32.Parse(Me.txtIP1.Text.Trim()), Int32.Parse(Me.txtIP2.Text.Trim()), Int32.Parse(Me.txtIP3.Text.Trim()), Int32.Parse(Me.txtIP4.Text.Trim()))
            Else
                Return ""
            End If
        End Get

        Set(ByVal value As String)
            ' A null or empty value clears all four boxes.
            If String.IsNullOrEmpty(value) Then
                Me.txtIP1.Text = ""
                Me.txtIP2.Text = ""
                Me.txtIP3.Text = ""
                Me.txtIP4.Text = ""
            Else
                ' Only a value that splits into exactly four parts is written; any other count
                ' leaves the boxes unchanged. The parts are not checked here, so invalid text only
                ' shows up when the getter returns an empty string.
                Dim ar() As String = value.Split("."c)
                If ar.Length = 4 Then
                    Me.txtIP1.Text = ar(0)
                    Me.txtIP2.Text = ar(1)
                    Me.txtIP3.Text = ar(2)
                    Me.txtIP4.Text = ar(3)
                End If
            End If
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private Sub IPAddressTextBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The input method editor is turned off on every box, so characters arrive one key at a
        ' time through the KeyPress filter.
        Me.txtIP1.ImeMode = ImeMode.Disable
        Me.txtIP2.ImeMode = ImeMode.Disable
        Me.txtIP3.ImeMode = ImeMode.Disable
        Me.txtIP4.ImeMode = ImeMode.Disable
    End Sub

End Class
