Namespace WndProcHooker
    ''' <summary>
    ''' Lets a form see one window message before its own WndProc: HookWndProc attaches a
    ''' NativeWindow to the control's handle and calls the callback for that message; when the
    ''' callback sets handled, the message goes no further (under Mono the control has had it already).
    ''' </summary>
    Public Class WndProcHooker
        Inherits NativeWindow

        Public Delegate Function WndProcCallback(ByVal hWnd As IntPtr, ByVal msg As UInteger, ByVal wParam As UInteger, ByVal lParam As Integer, ByRef handled As Boolean) As Integer

        Private ReadOnly callbacks As New Dictionary(Of Integer, WndProcCallback)
        Private Shared ReadOnly hooks As New Dictionary(Of Control, WndProcHooker)
        Private Shared ReadOnly OnMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing

        Public Shared Sub HookWndProc(ByVal ctl As Control, ByVal callback As WndProcCallback, ByVal msg As Integer)
            Dim hooker As WndProcHooker = Nothing
            If Not hooks.TryGetValue(ctl, hooker) Then
                hooker = New WndProcHooker()
                hooker.AssignHandle(ctl.Handle)
                hooks(ctl) = hooker
                AddHandler ctl.HandleDestroyed, Sub(sender, e)
                                                    hooks.Remove(ctl)
                                                    hooker.ReleaseHandle()
                                                End Sub
            End If
            hooker.callbacks(msg) = callback
        End Sub

        Protected Overrides Sub WndProc(ByRef m As Message)
            Dim callback As WndProcCallback = Nothing
            If callbacks.TryGetValue(m.Msg, callback) Then
                Dim handled As Boolean = False
                Dim ret As Integer = callback(m.HWnd, CUInt(m.Msg), CUInt(m.WParam.ToInt64() And &HFFFFFFFFL), CInt(m.LParam.ToInt64() And &H7FFFFFFFL), handled)
                If handled Then
                    m.Result = New IntPtr(ret)
                    Return
                End If
            End If
            ' Mono hands a message to every NativeWindow of the handle in turn, the control's own
            ' first: here the default handling would run twice, and WM_NCCALCSIZE would take the
            ' border off the client area again.
            If Not OnMono Then MyBase.WndProc(m)
        End Sub
    End Class
End Namespace
