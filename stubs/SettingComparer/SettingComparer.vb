' Stand-in for SettingComparer.exe, the controller's settings comparison tool that the centralized
' manager (031) runs on the unit it collates with:
'   SettingComparer <kind> <mode> <scene> <sameName> "<file>"
' kind 0 = system settings, 1 = system variables (CSV), 2 = the scene <scene>. The unit's current
' settings of that kind are written to a work file through the controller (FZ-VBSupport, variables
' through VariableManager) and compared line by line with <file>; mode and sameName are taken and
' not used. Prints each line found on one side only ("- " the unit's, "+ " the file's) and exits
' with 0 when both hold the same lines, 1 when they differ, 2 when a file can't be had.
Module Program

    Function Main(args() As String) As Integer
        Dim kind As Integer
        If args.Length < 5 OrElse Not Integer.TryParse(args(0), kind) OrElse kind < 0 OrElse kind > 2 Then
            Console.Error.WriteLine("SettingComparer <kind 0|1|2> <mode> <scene> <sameName> <file>")
            Return 2
        End If
        Dim file As String = args(4)
        If Not IO.File.Exists(file) Then
            Console.Error.WriteLine("No file " & file)
            Return 2
        End If

        Dim work As String = Path.GetTempFileName()
        Try
            Dim saved As Boolean
            Select Case kind
                Case 0
                    saved = FZ_PanDAForm.FZ_PanDAForm.SaveSystemData(work) = 0
                Case 1
                    saved = New VariableManager.VariableManager(New VariableManager.SystemVariableAPI).ExportToCsv(work, False)
                Case Else
                    saved = FZ_PanDAForm.FZ_PanDAForm.SaveScene(CInt(Val(args(2))), work) = 0
            End Select
            If Not saved Then
                Console.Error.WriteLine("The unit's settings could not be saved")
                Return 2
            End If

            Dim unitLines As List(Of String) = SettingLines(work)
            Dim fileLines As List(Of String) = SettingLines(file)
            Dim differences As Integer = 0
            For Each line As String In unitLines.Except(fileLines)
                Console.WriteLine("- " & line)
                differences += 1
            Next
            For Each line As String In fileLines.Except(unitLines)
                Console.WriteLine("+ " & line)
                differences += 1
            Next
            Console.WriteLine(If(differences = 0, "Same", differences.ToString() & " difference(s)"))
            Return If(differences = 0, 0, 1)
        Finally
            IO.File.Delete(work)
        End Try
    End Function

    ' The file's lines without blank lines and trailing blanks.
    Private Function SettingLines(ByVal file As String) As List(Of String)
        Return IO.File.ReadAllLines(file).Select(Function(s) s.TrimEnd()).Where(Function(s) s.Length > 0).ToList()
    End Function

End Module
