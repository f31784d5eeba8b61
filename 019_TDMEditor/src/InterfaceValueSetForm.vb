''' <summary>
''' Two dialog contracts built on ShowDialog; the second also exposes a read-only InitialValue
''' string.
''' </summary>
Public Interface IValueSetForm

	Function ShowDialog() As System.Windows.Forms.DialogResult

End Interface

Public Interface IInitialValueSetForm

	Function ShowDialog() As System.Windows.Forms.DialogResult

	ReadOnly Property InitialValue() As String

End Interface
