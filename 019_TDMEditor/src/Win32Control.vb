' Suspends and resumes painting of a control by sending it WM_SETREDRAW with wParam 0, then 1;
' calls should come in pairs, and EndControlUpdate invalidates so that changes made meanwhile get
' painted.
Imports System.Runtime.InteropServices
Public Class Win32Control
    Private Const WM_SETREDRAW As Integer = &HB

    Public Shared Sub BeginControlUpdate(ByVal control As Control)
        Dim hWnd As New HandleRef(control, control.Handle)
        SendMessage(hWnd, WM_SETREDRAW, IntPtr.Zero, IntPtr.Zero)
    End Sub

    Public Shared Sub EndControlUpdate(ByVal control As Control)
        Dim hWnd As New HandleRef(control, control.Handle)
        SendMessage(hWnd, WM_SETREDRAW, New IntPtr(1), IntPtr.Zero)
        control.Invalidate()
    End Sub

    <DllImport("user32.dll")> _
    Private Shared Function SendMessage(ByVal hWnd As HandleRef, ByVal msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function
End Class
