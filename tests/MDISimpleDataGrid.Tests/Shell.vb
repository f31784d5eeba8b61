Imports System.Reflection
Imports FZ_PanDA

''' <summary>
''' Puts a layout window on a form as the main window's AddForm does (its dll loaded from the
''' application folder by name, "GetDefault" replaced by the type's DefaultSetting), and works its
''' controls and dialogs as a user does, in a data root of its own.
''' </summary>
Friend Module Shell
    Function AddWindow(ByVal dll As String, ByVal typeName As String, ByVal setting As String) As FZ_PanDA_MDIBase
        Dim asm As Assembly = Assembly.LoadFrom(Path.Combine(FZ_FormBase.FZ_FormBase.GetCoreRAPath(), dll))
        Dim window As FZ_PanDA_MDIBase = CType(asm.CreateInstance(typeName, True), FZ_PanDA_MDIBase)
        If setting = "GetDefault" Then setting = CStr(window.GetType().GetProperty("DefaultSetting").GetValue(window, Nothing))
        Dim host As New Form()
        host.Size = New Drawing.Size(1300, 820)
        host.Show()
        window.TopLevel = False
        host.Controls.Add(window)
        window.Size = New Drawing.Size(1280, 780)
        window.SettingData = setting
        window.LayoutChangeProc()
        window.Show()
        Application.DoEvents()
        Return window
    End Function

    Sub Close(ByVal window As Form)
        Dim host As Form = window.Parent.FindForm()
        host.Close()
        host.Dispose()
    End Sub

    ''' <summary>Runs body with FZ_DATA_ROOT pointing to a new empty folder.</summary>
    Sub InNewDataRoot(ByVal body As Action)
        Dim oldRoot As String = Environment.GetEnvironmentVariable("FZ_DATA_ROOT")
        Dim root As String = Path.Combine(Path.GetTempPath(), "mdi" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(root)
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", root)
        Try
            body()
        Finally
            FZ_FormBase.FZ_FormBase.UserLogout()
            Environment.SetEnvironmentVariable("FZ_DATA_ROOT", oldRoot)
            Directory.Delete(root, True)
        End Try
    End Sub

    Sub Click(ByVal ctrl As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, New Object() {EventArgs.Empty})
    End Sub

    Sub PressEnter(ByVal ctrl As Control)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, New Object() {New KeyEventArgs(Keys.Enter)})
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
