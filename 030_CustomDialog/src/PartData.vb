''' <summary>
''' Pairs a string identifier with a Type in public, writable fields.
''' </summary>
Public Structure PartData

    Public ident As String
    Public type As Type

    Public Sub New(ByVal param1 As String, ByVal param2 As Type)
        ident = param1
        type = param2
    End Sub

End Structure
