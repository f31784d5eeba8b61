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

    Sub Click(ByVal ctrl As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, New Object() {EventArgs.Empty})
    End Sub

    Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    Function FindAll(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each child As Control In parent.Controls
            If TypeOf child Is T Then found.Add(CType(child, T))
            found.AddRange(FindAll(Of T)(child))
        Next
        Return found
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
End Module
