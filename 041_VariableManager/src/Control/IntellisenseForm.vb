Namespace Control

    ''' <summary>A word offered for completion.</summary>
    Public Class CandidateWord
        ''' <summary>
        ''' The text is what the list shows and what CandidateDecided returns; the description is
        ''' shown under the list while the word is selected.
        ''' </summary>
        Private m_text As String
        Private m_description As String

        Public Sub New(ByVal text As String, ByVal description As String)
            m_text = text
            m_description = description
        End Sub

        Public ReadOnly Property Text() As String
            Get
                Return m_text
            End Get
        End Property

        Public ReadOnly Property Description() As String
            Get
                Return m_description
            End Get
        End Property

        ''' <summary>
        ''' The ListBox shows each item through ToString, so the list shows the bare word text.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return m_text
        End Function
    End Class

    ''' <summary>The word typed (InputValue) and the candidate chosen for it (ReturnValue).</summary>
    Public Class CandidateEventArgs
        Inherits EventArgs
        Private m_inputValue As String
        Private m_returnValue As String

        ''' <summary>
        ''' InputValue holds the typed prefix the list was filtered by, and ReturnValue holds the
        ''' full text of the chosen word.
        ''' </summary>
        Public Sub New(ByVal inputValue As String, ByVal returnValue As String)
            m_inputValue = inputValue
            m_returnValue = returnValue
        End Sub

        Public ReadOnly Property InputValue() As String
            Get
                Return m_inputValue
            End Get
        End Property

        Public ReadOnly Property ReturnValue() As String
            Get
                Return m_returnValue
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The completion popup: lists the candidates that start with the word typed; Enter or a
    ''' double click chooses one (CandidateDecided, DialogResult OK), Escape closes it.
    ''' </summary>
    Public Class IntellisenseForm
        Inherits Form

        Private WithEvents lstWords As ListBox
        Private lblDescription As Label
        ''' <summary>
        ''' Candidates stay here across calls to ShowForm until ClearWord, and each show filters
        ''' them again.
        ''' </summary>
        Private m_words As New List(Of CandidateWord)
        ''' <summary>
        ''' This is the word passed to the last ShowForm, returned as InputValue when a candidate is
        ''' chosen.
        ''' </summary>
        Private m_input As String = ""

        Public Event CandidateDecided(ByVal sender As Object, ByVal e As CandidateEventArgs)

        Public Sub New()
            lstWords = New ListBox()
            lblDescription = New Label()
            Me.SuspendLayout()
            lstWords.Dock = DockStyle.Fill
            ' Without this, the list would snap to whole rows and could leave a gap above the
            ' description.
            lstWords.IntegralHeight = False
            lblDescription.Dock = DockStyle.Bottom
            lblDescription.Height = 36
            lblDescription.BorderStyle = BorderStyle.FixedSingle
            ' An ampersand in a description then shows as itself instead of marking an access key.
            lblDescription.UseMnemonic = False
            ' The list is added before the label, so the label is docked to the bottom first and
            ' the list fills only what is left.
            Me.Controls.Add(lstWords)
            Me.Controls.Add(lblDescription)
            Me.FormBorderStyle = FormBorderStyle.None
            ' Manual placement makes the form appear at the location ShowForm sets.
            Me.StartPosition = FormStartPosition.Manual
            Me.ShowInTaskbar = False
            ' Enter and Escape reach OnKeyDown even while the ListBox has focus.
            Me.KeyPreview = True
            Me.ClientSize = New Size(260, 180)
            Me.ResumeLayout(False)
        End Sub

        Public Sub AddWord(ByVal word As CandidateWord)
            m_words.Add(word)
        End Sub

        Public Sub ClearWord()
            m_words.Clear()
        End Sub

        ''' <summary>Shows the candidates for the word typed at the location, modally.</summary>
        Public Sub ShowForm(ByVal owner As IWin32Window, ByVal location As Point, ByVal inputValue As String)
            ' A null word becomes "", which every candidate starts with, so all of them are
            ' listed.
            m_input = If(inputValue, "")
            lstWords.Items.Clear()
            lblDescription.Text = ""
            For Each w As CandidateWord In m_words
                ' Matching ignores case, so typing "ab" lists a word "ABS".
                If w.Text.StartsWith(m_input, StringComparison.OrdinalIgnoreCase) Then lstWords.Items.Add(w)
            Next
            ' The first match is preselected so Enter takes it at once; with no match nothing is
            ' selected and Enter does nothing.
            If lstWords.Items.Count > 0 Then lstWords.SelectedIndex = 0
            ' This resets the result from an earlier show, because OnDeactivate cancels only while
            ' the result is still None.
            Me.DialogResult = DialogResult.None
            Me.Location = location
            Me.ShowDialog(owner)
        End Sub

        Private Sub Decide()
            Dim w As CandidateWord = TryCast(lstWords.SelectedItem, CandidateWord)
            If w Is Nothing Then Return
            ' Handlers run before the result is set and the modal form closes.
            RaiseEvent CandidateDecided(Me, New CandidateEventArgs(m_input, w.Text))
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End Sub

        Private Sub lstWords_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstWords.SelectedIndexChanged
            Dim w As CandidateWord = TryCast(lstWords.SelectedItem, CandidateWord)
            lblDescription.Text = If(w Is Nothing, "", w.Description)
        End Sub

        Private Sub lstWords_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstWords.DoubleClick
            Decide()
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                Decide()
                e.Handled = True
            ElseIf e.KeyCode = Keys.Escape Then
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
                e.Handled = True
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnDeactivate(ByVal e As EventArgs)
            MyBase.OnDeactivate(e)
            ' When the popup loses focus with no choice made, it closes as Cancel; an Enter or
            ' Escape has already set a result, so this is skipped.
            If Me.Visible AndAlso Me.DialogResult = DialogResult.None Then
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
            End If
        End Sub

    End Class

End Namespace
