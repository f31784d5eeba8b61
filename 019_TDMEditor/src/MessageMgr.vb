''' <summary>
''' Texts of the editor's screens, read from the host's text data. The editor's own texts live
''' under the text ident "TDM-Editor" (the same data 007 reads for the editor's paste errors);
''' other parts' texts are read by naming their ident.
''' </summary>
Public Class MessageMgr

    Public Const TEXT_IDENT As String = "TDM-Editor"

    Public Shared Function GetText(ByVal key As String) As String
        Return GetText(TEXT_IDENT, key)
    End Function

    Public Shared Function GetText(ByVal textIdent As String, ByVal key As String) As String
        Return AppFrameLib.MessageManager.GetText(textIdent, key)
    End Function

End Class
