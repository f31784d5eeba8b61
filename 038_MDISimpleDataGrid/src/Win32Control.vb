' Pauses and resumes a control's painting by sending WM_SETREDRAW through user32. Calls must be
' paired: BeginControlUpdate turns redraw off, and EndControlUpdate turns it back on, then
' invalidates the control and its children so the skipped painting happens.
Imports System.Runtime.InteropServices


Public Class Win32Control

    Const WM_SETREDRAW As Integer = 11
    <DllImport("user32.dll")> _
    Private Shared Function SendMessage(ByVal hWnd As HandleRef, ByVal msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function

    Public Shared Sub BeginControlUpdate(ByVal control As Control)
        REM w8 C'est un statique
        Dim handleref As New System.Runtime.InteropServices.HandleRef(control, control.Handle)
        SendMessage(handleref, WM_SETREDRAW, IntPtr.Zero, IntPtr.Zero)
    End Sub

    Public Shared Sub EndControlUpdate(ByVal control As Control)
        REM w8 C'est un statique
        Dim handleref As New System.Runtime.InteropServices.HandleRef(control, control.Handle)
        ' A wParam of 1 turns redraw back on, while the zero sent in BeginControlUpdate turns it
        ' off.
        SendMessage(handleref, WM_SETREDRAW, New IntPtr(1), IntPtr.Zero)
        REM on invalide
        control.Invalidate(True)
    End Sub

End Class
