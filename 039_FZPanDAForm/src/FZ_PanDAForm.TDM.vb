Partial Public Class FZ_PanDAForm

    ''' <summary>1 while measurements give their output (SetMeasureOut), else 0.</summary>
    Public Shared Function GetMeasureOut() As Integer
        Return If(measureOut, 1, 0)
    End Function

End Class
