''' <summary>
''' One piece of the test measurement's result text: the text, whether a line break follows, and
''' the judge that colours it (-1 NG red, above 0 OK black, else gray).
''' </summary>
Public Class MeasureDispTLine
    Public message As String = ""
    Public newLine As Boolean = True
    Public judge As Integer = 0

    Public Sub New(ByVal message As String, ByVal newLine As Boolean, ByVal judge As Integer)
        Me.message = message
        Me.newLine = newLine
        Me.judge = judge
    End Sub
End Class
