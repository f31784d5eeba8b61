''' <summary>What the tests of every part use to work a program's forms as a user does.</summary>
Friend Module Dialogs

    ''' <summary>The control named name anywhere below parent.</summary>
    Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Runs act on the next dialog of type T that is shown (from a timer in its message loop), other than except.</summary>
    Sub OnDialog(Of T As Form)(ByVal act As Action(Of T), Optional ByVal except As Form = Nothing)
        Dim timer As New Timer()
        timer.Interval = 100
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       Dim dlg As T = TryCast(f, T)
                                       If dlg IsNot Nothing AndAlso dlg.Visible AndAlso dlg IsNot except Then
                                           timer.Stop()
                                           timer.Dispose()
                                           act(dlg)
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Runs body while the program exe of the application folder runs beside the test, a second process on the same controller; ends it after.</summary>
    Sub WithOtherProgram(ByVal exe As String, ByVal args As String, ByVal body As Action)
        Dim bin As String = Path.GetDirectoryName(GetType(Dialogs).Assembly.Location)
        Using other As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", """" & Path.Combine(bin, exe) & """ " & args) With {.UseShellExecute = False, .WorkingDirectory = bin})
            Try
                body()
            Finally
                If Not other.HasExited Then other.Kill()
                other.WaitForExit()
            End Try
        End Using
    End Sub

    ''' <summary>Keeps the test's forms running until done answers True (at most a minute); answers done.</summary>
    Function WaitUntil(ByVal done As Func(Of Boolean)) As Boolean
        Dim timeout As Date = Date.Now.AddMinutes(1)
        While Not done() AndAlso Date.Now < timeout
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        End While
        Return done()
    End Function
End Module
