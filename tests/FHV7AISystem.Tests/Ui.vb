Imports System.Reflection

''' <summary>Opens the system settings window in a data root of its own and works it as a user does.</summary>
Friend Module Ui
    ''' <summary>Runs body with FZ_DATA_ROOT pointing to a new empty folder.</summary>
    Sub InNewDataRoot(ByVal body As Action(Of String))
        Dim oldRoot As String = Environment.GetEnvironmentVariable("FZ_DATA_ROOT")
        Dim root As String = Path.Combine(Path.GetTempPath(), "sys" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(root)
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", root)
        Try
            body(root)
        Finally
            Environment.SetEnvironmentVariable("FZ_DATA_ROOT", oldRoot)
            Directory.Delete(root, True)
        End Try
    End Sub

    ''' <summary>
    ''' Runs body with the controller's FTP server (stubs/ftpserver.py) serving root on a loopback
    ''' address of the tests' own, which the setting FZ_CONTROLLER_ADDRESS names to the program.
    ''' </summary>
    Sub WithControllerFtp(ByVal root As String, ByVal body As Action)
        Dim launcher As String = Path.Combine(Path.GetDirectoryName(GetType(Ui).Assembly.Location), "..", "stubs", "ftpserver.py")
        Dim psi As New Diagnostics.ProcessStartInfo("/usr/bin/python3", """" & launcher & """")
        psi.UseShellExecute = False
        psi.RedirectStandardError = True
        psi.EnvironmentVariables("FZ_DATA_ROOT") = root
        psi.EnvironmentVariables("FZ_CONTROLLER_ADDRESS") = "127.0.0.26"
        Using server As Diagnostics.Process = Diagnostics.Process.Start(psi)
            server.BeginErrorReadLine()
            Environment.SetEnvironmentVariable("FZ_CONTROLLER_ADDRESS", "127.0.0.26")
            Try
                For i As Integer = 1 To 100
                    Try
                        Using client As New Net.Sockets.TcpClient("127.0.0.26", 21)
                        End Using
                        Exit For
                    Catch ex As Net.Sockets.SocketException
                        Threading.Thread.Sleep(100)
                    End Try
                Next
                body()
            Finally
                Environment.SetEnvironmentVariable("FZ_CONTROLLER_ADDRESS", Nothing)
                server.Kill()
                server.WaitForExit()
            End Try
        End Using
    End Sub

    Sub Click(ByVal ctrl As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, New Object() {EventArgs.Empty})
    End Sub

    Function FindAll(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each child As Control In parent.Controls
            If TypeOf child Is T Then found.Add(CType(child, T))
            found.AddRange(FindAll(Of T)(child))
        Next
        Return found
    End Function

End Module
