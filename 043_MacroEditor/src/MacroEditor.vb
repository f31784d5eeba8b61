''' <summary>
''' MacroEditor.exe: the macro editor that the main program's layout manager and the custom dialog
''' designer start as `MacroEditor.exe /o open [/e "r"] /l "&lt;file&gt;"`. It opens the macro
''' editor dialog (FZ_MacroUISupport.FunctionInputForm) on the /l file; OK writes the file back,
''' Cancel leaves it. Exit code 0 after OK, 1 otherwise.
''' </summary>
Public Module MacroEditor

    ''' <summary>The byte limit of a macro text (the editor box's own MaxLength).</summary>
    Const MaxMacroBytes As Integer = 4100000

    Function Main(ByVal args As String()) As Integer
        Dim options As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For i As Integer = 0 To args.Length - 2 Step 2
            options(args(i)) = args(i + 1)      ' /o open, /e r, /l file
        Next
        Dim file As String = ""
        If Not options.TryGetValue("/l", file) Then Return 1

        Using form As New FZ_MacroUISupport.FunctionInputForm("MacroEditor")
            form.MacroTempFile = file
            form.MaxCharNum = MaxMacroBytes
            Return If(form.ShowDialog() = DialogResult.OK, 0, 1)
        End Using
    End Function

End Module
