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

    Function FindAll(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each child As Control In parent.Controls
            If TypeOf child Is T Then found.Add(CType(child, T))
            found.AddRange(FindAll(Of T)(child))
        Next
        Return found
    End Function

End Module
