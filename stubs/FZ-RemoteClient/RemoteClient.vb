' Stand-in for FZ-RemoteClient.exe, the host program that shows and operates a controller's screen
' over the network; the remote operator (035) starts it as "<address> <line> [<width>x1]". The
' client isn't rebuilt: this one checks its arguments, answers only for this machine's loopback
' addresses, and says which controller it would show.
' Exit code 0 when the arguments name a controller here, 1 otherwise.
Module RemoteClient

    Function Main(args() As String) As Integer
        Dim address As IPAddress = Nothing
        Dim line As Integer
        If args.Length < 2 OrElse Not IPAddress.TryParse(args(0), address) OrElse Not Integer.TryParse(args(1), line) Then
            Console.Error.WriteLine("FZ-RemoteClient <address> <line> [<width>x1]")
            Return 1
        End If
        If Not IPAddress.IsLoopback(address) Then
            Console.Error.WriteLine("No controller answers at " & args(0))
            Return 1
        End If
        Console.WriteLine("Remote client: " & args(0) & " line " & line.ToString() & _
                          If(args.Length > 2, " transfer size " & args(2), ""))
        Return 0
    End Function

End Module
