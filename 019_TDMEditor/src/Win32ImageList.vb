' Exposes the comctl32 image-list drag functions and GetDesktopWindow as shared members. In the
' usual sequence, ImageList_BeginDrag creates a drag image from one image and a hotspot,
' ImageList_DragEnter shows it locked to a window, ImageList_DragMove follows the pointer,
' ImageList_DragLeave hides and unlocks it, and ImageList_EndDrag ends the operation.
Imports System.Runtime.InteropServices
Public Class Win32ImageList

    ' フォーカスのあるウィンドウにドラッグ イメージを隠す
    <DllImport("comctl32.dll")> _
    Public Shared Function ImageList_BeginDrag(ByVal himlTrack As IntPtr, ByVal iTrack As Integer, ByVal dxHotspot As Integer, ByVal dyHotspot As Integer) As Boolean
    End Function

    ' ドラッグ イメージを指定のウィンドウにロックする
    <DllImport("comctl32.dll")> _
    Public Shared Function ImageList_DragEnter(ByVal hwndLock As IntPtr, ByVal x As Integer, ByVal y As Integer) As Boolean
    End Function

    ' ドラッグ イメージのロックを解除する
    <DllImport("comctl32.dll")> _
    Public Shared Function ImageList_DragLeave(ByVal hwndLock As IntPtr) As Boolean
    End Function

    ' ドラッグ中にドラッグ イメージ インデックスを移動する
    <DllImport("comctl32.dll")> _
    Public Shared Function ImageList_DragMove(ByVal x As Integer, ByVal y As Integer) As Boolean
    End Function

    ' ドラッグを終了する
    <DllImport("comctl32.dll")> _
    Public Shared Sub ImageList_EndDrag()

    End Sub

    ' デスクトップ ウィンドウへのハンドルを返す
    <DllImport("user32.dll")> _
    Public Shared Function GetDesktopWindow() As IntPtr
    End Function
End Class
