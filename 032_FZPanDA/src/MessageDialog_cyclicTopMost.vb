''' <summary>
''' The message dialog that the error and memory warning threads show: it runs on the calling
''' thread, has no owner and stays on top of the main window.
''' </summary>
Public Class MessageDialog_cyclicTopMost

    Public Shared Function Show(ByVal message As String, ByVal title As String, ByVal topMost As Boolean) As DialogResult
        Return FZ_CustomControl.MessageDialog.Show(CType(Nothing, Form), message, title, MessageBoxButtons.OK, topMost)
    End Function

End Class
