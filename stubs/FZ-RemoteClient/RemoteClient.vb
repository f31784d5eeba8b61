' Stand-in for FZ-RemoteClient.exe, the host program that shows and operates a controller's screen
' over the network; the remote operator (035) starts it as "<address> <line> [<width>x1]". The
' client isn't rebuilt: this one checks its arguments, answers only for this machine's loopback
' addresses, and opens a plain window that says which controller it would show, until it is closed.
' Exit code 0 when the arguments name a controller here, 1 otherwise.
Public Class RemoteClient
    Inherits Form

    Public Sub New(message As String)
        Text = "Remote client"
        Size = New Size(420, 120)
        Dim close As New Button With {.Text = "Close", .Dock = DockStyle.Bottom}
        AddHandler close.Click, Sub(sender, e) Me.Close()
        Controls.Add(New Label With {.Name = "lblController", .Text = message, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
        Controls.Add(close)
    End Sub

    Public Shared Function Main(args() As String) As Integer
        Dim address As IPAddress = Nothing
        Dim line As Integer
        Dim message As String
        If args.Length < 2 OrElse Not IPAddress.TryParse(args(0), address) OrElse Not Integer.TryParse(args(1), line) Then
            message = "FZ-RemoteClient <address> <line> [<width>x1]"
        ElseIf Not IPAddress.IsLoopback(address) Then
            message = "No controller answers at " & args(0)
        Else
            message = "Remote client: " & args(0) & " line " & line.ToString() & _
                      If(args.Length > 2, " transfer size " & args(2), "")
        End If
        Application.Run(New RemoteClient(message))
        Return If(message.StartsWith("Remote client: "), 0, 1)
    End Function

End Class
