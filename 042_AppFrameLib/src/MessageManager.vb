''' <summary>
''' Texts from the host's text data. GetText(textIdent, key) reads the named text data;
''' GetText(key) reads the text data chosen by SetLanguage.
''' </summary>
Public Class MessageManager

    Private Shared s_textIdent As String = ""

    ''' <summary>Chooses the text data that GetText(key) reads (the program's own, such as "CentralizedManager").</summary>
    Public Shared Sub SetLanguage(ByVal textIdent As String)
        s_textIdent = textIdent
    End Sub

    Public Shared Function GetText(ByVal key As String) As String
        Return GetText(s_textIdent, key)
    End Function

    ''' <summary>The text of the key in the named text data; "" when the host has none.</summary>
    Public Shared Function GetText(ByVal textIdent As String, ByVal key As String) As String
        Dim handle As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(textIdent, 0)
        Try
            Dim text As String = FZ_FormBase.FZ_FormBase.GetText(handle, key)
            If text Is Nothing Then Return ""
            Return text
        Finally
            FZ_FormBase.FZ_FormBase.CloseTextData(handle)
        End Try
    End Function

    ''' <summary>A universal text in the host's current language; the text itself when the host has no other.</summary>
    Public Shared Function ConvertToLocalizedText(ByVal universalText As String) As String
        If String.IsNullOrEmpty(universalText) Then Return ""
        Dim text As String = FZ_FormBase.FZ_FormBase.GetLanguageString(universalText)
        If text = "" Then Return universalText
        Return text
    End Function

End Class
