''' <summary>
''' Looks up localized program texts by identifier in the text table named after this assembly,
''' opening and closing a handle per call. ProgramName returns the result as is. ProgramDescription
''' turns null or empty into an empty string and expands each {crlf} into a line break, e.g.
''' "A{crlf}B" gives two lines.
''' </summary>
Public Module MultiLang
    Public Function ProgramName(ident As String) As String
        Dim myAssy = Reflection.Assembly.GetExecutingAssembly()
        Dim myName = myAssy.GetName()
        Dim myRootns = myName.Name

        Dim handle = FZ_FormBase.FZ_FormBase.OpenTextData(myRootns, 0)
        Dim s = FZ_FormBase.FZ_FormBase.GetText(handle, "ProgramTitle_" & ident)
        FZ_FormBase.FZ_FormBase.CloseTextData(handle)
        Return s
    End Function

    Public Function ProgramDescription(ident As String) As String
        Dim myAssy = Reflection.Assembly.GetExecutingAssembly()
        Dim myName = myAssy.GetName()
        Dim myRootns = myName.Name

        Dim handle = FZ_FormBase.FZ_FormBase.OpenTextData(myRootns, 0)
        Dim s = FZ_FormBase.FZ_FormBase.GetText(handle, "ProgramDescription_" & ident)
        FZ_FormBase.FZ_FormBase.CloseTextData(handle)

        If String.IsNullOrEmpty(s) Then
            Return ""
        End If

        Return s.Replace("{crlf}", vbCrLf)
    End Function
End Module
