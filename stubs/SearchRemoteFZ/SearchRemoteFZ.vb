' Stand-in for SearchRemoteFZ.exe, the controller's network search tool that the remote operator
' (035) and the centralized manager (031) start. The real tool searches the network; this one
' answers from the "Controllers" setting of its SearchRemoteFZ.exe.config, and only for this
' machine's loopback addresses.
'   (no arguments)                      prints one controller a line: "address (LineN)"
'   SetIP <target> <ip> <mask> <gw>     moves the target's entries to the new address
'   Reset <target> / ClrData <target>   restart / initialize: the target must be answered
' Exit code 0 on success, 1 when the target isn't answered or an argument is wrong.
Module Program

    Function Main(args() As String) As Integer
        Dim controllers As List(Of String) = ReadControllers()
        If args.Length = 0 Then
            For Each entry As String In controllers
                If IsLoopback(AddressPart(entry)) Then Console.WriteLine(entry)
            Next
            Return 0
        End If

        If args.Length < 2 OrElse Not IsLoopback(args(1)) OrElse Not controllers.Any(Function(c) AddressPart(c) = args(1)) Then
            Console.Error.WriteLine("No controller answers at " & If(args.Length > 1, args(1), "(none)"))
            Return 1
        End If

        Select Case args(0)
            Case "Reset", "ClrData"
                Console.WriteLine(args(0) & " " & args(1))
                Return 0
            Case "SetIP"
                Dim newAddress As IPAddress = Nothing
                Dim mask As IPAddress = Nothing
                Dim gateway As IPAddress = Nothing
                If args.Length < 5 OrElse Not IPAddress.TryParse(args(2), newAddress) OrElse _
                    Not IPAddress.TryParse(args(3), mask) OrElse Not IPAddress.TryParse(args(4), gateway) Then
                    Console.Error.WriteLine("SetIP <target> <ip> <mask> <gateway>")
                    Return 1
                End If
                For i As Integer = 0 To controllers.Count - 1
                    If AddressPart(controllers(i)) = args(1) Then
                        controllers(i) = args(2) & controllers(i).Substring(args(1).Length)
                    End If
                Next
                WriteControllers(controllers)
                Console.WriteLine("SetIP " & args(1) & " -> " & args(2) & " " & args(3) & " " & args(4))
                Return 0
        End Select
        Console.Error.WriteLine("Unknown command " & args(0))
        Return 1
    End Function

    ' "127.0.0.1 (Line0)" -> "127.0.0.1"
    Private Function AddressPart(entry As String) As String
        Dim i As Integer = entry.IndexOf(" ")
        Return If(i < 0, entry, entry.Substring(0, i))
    End Function

    Private Function IsLoopback(text As String) As Boolean
        Dim address As IPAddress = Nothing
        Return IPAddress.TryParse(text, address) AndAlso IPAddress.IsLoopback(address)
    End Function

    Private Function ReadControllers() As List(Of String)
        Dim value As String = ConfigurationManager.AppSettings("Controllers")
        If value Is Nothing Then Return New List(Of String)
        Return value.Split(";"c).Select(Function(s) s.Trim()).Where(Function(s) s.Length > 0).ToList()
    End Function

    Private Sub WriteControllers(controllers As List(Of String))
        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        config.AppSettings.Settings("Controllers").Value = String.Join(";", controllers)
        config.Save(ConfigurationSaveMode.Modified)
    End Sub

End Module
