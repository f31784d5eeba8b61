Partial Public Class FZ_FormBase

    ''' <summary>
    ''' A unit's text datum read one character to an element: flag strings such as the model
    ''' registration slots of a classification unit ("1" = registered).
    ''' </summary>
    Public Shared Function GetUnitData(ByVal unitNo As Integer, ByVal dataNo As Integer, ByRef data As String()) As Integer
        Dim text As String = ""
        Dim ret As Integer = GetUnitData(unitNo, dataNo, text)
        data = text.Select(Function(c) c.ToString()).ToArray()
        Return ret
    End Function

End Class
