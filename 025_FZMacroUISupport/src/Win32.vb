''' <summary>
''' Each native call is declared twice, against user32/gdi32 and against coredll. The public
''' wrappers pick one per call from Flag_CE, so Initialize must run first. Until then the
''' desktop libraries are used.
''' </summary>
Public Class Win32

    ''' <summary>
    ''' Field order and Int32 size match the native RECT, which the ByRef marshalling relies on.
    ''' </summary>
    Public Structure Rect
        ''' <summary>
        ''' Left and Top hold the upper-left corner and Right and Bottom the lower-right. Width and
        ''' Height below store nothing of their own and are always computed from these four fields.
        ''' </summary>
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer

        ''' <summary>
        ''' Width and Height are derived from Left and Top. Setting Width with Left=10 and
        ''' Value=50 gives Right=60, so Left must be set before Width. A later change to Left 20
        ''' leaves Width 40.
        ''' </summary>
        Public Property Width() As Integer
            Get
                ' No check keeps Right at or beyond Left, so Left=30 and Right=10 give a Width of
                ' -20.
                Return Me.Right - Me.Left
            End Get
            Set(ByVal Value As Integer)
                ' Setting Width keeps Left fixed and moves only Right.
                Me.Right = Me.Left + Value
            End Set
        End Property

        ''' <summary>
        ''' Height works the same way on the vertical axis: with Top=5, setting Height to 20 gives
        ''' Bottom=25, and Top has to be set before Height.
        ''' </summary>
        Public Property Height() As Integer
            Get
                Return Me.Bottom - Me.Top
            End Get
            Set(ByVal Value As Integer)
                Me.Bottom = Me.Top + Value
            End Set
        End Property
    End Structure

    ''' <summary>
    ''' cbSize is meant to hold the byte size of the structure, 20 for these five Int32 fields,
    ''' because the native call reads it to check the layout.
    ''' </summary>
    Public Structure DRAWTEXTPARAMS
        Public cbSize As Integer
        Public iTabLength As Integer
        Public iLeftMargin As Integer
        Public iRightMargin As Integer
        ''' <summary>
        ''' uiLengthDrawn is an output that the native call fills with the number of characters it
        ''' processed.
        ''' </summary>
        Public uiLengthDrawn As Integer
    End Structure

    ''' <summary>
    ''' BeginPaint fills this structure, and the same instance must go back to EndPaint for that
    ''' window. hdc is the device context to draw into between the two calls.
    ''' </summary>
    Public Structure PAINTSTRUCT
        Public hdc As Integer
        Public fErase As Integer
        ''' <summary>
        ''' rcPaint is laid out inline, not as a pointer, and holds the area that needs repainting.
        ''' </summary>
        Public rcPaint As Rect
        Public fRestore As Integer
        Public fIncUpdate As Integer
        ''' <summary>
        ''' The fixed 32-byte array keeps the marshalled size equal to the native PAINTSTRUCT.
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=32)> _
        Public rgbReserved() As Byte
    End Structure

    ''' <summary>
    ''' GetCaretPos fills this with the caret position in client coordinates.
    ''' </summary>
    Public Structure POINTAPI
        Public x As Integer
        Public y As Integer
    End Structure

    ''' <summary>
    ''' Native callers expect cbSize = 28 (seven Int32 fields), and fMask picks which fields are
    ''' read or filled.
    ''' </summary>
    Public Structure SCROLLINFO
        Public cbSize As Integer
        Public fMask As Integer
        Public nMin As Integer
        Public nMax As Integer
        ''' <summary>
        ''' nPage is the page size the scroll bar uses for its thumb. nTrackPos is read only when
        ''' fMask asks for it, and it changes only while the thumb is being dragged.
        ''' </summary>
        Public nPage As Integer
        Public nPos As Integer
        Public nTrackPos As Integer
    End Structure

    ''' <summary>
    ''' Flags lets values combine with Or; for example DT_CENTER Or DT_VCENTER Or DT_SINGLELINE =
    ''' &amp;H1 + &amp;H4 + &amp;H20 = &amp;H25.
    ''' </summary>
    <Flags()> _
    Public Enum TextFormatFlags As Integer
        ''' <summary>
        ''' DT_BOTTOM, like DT_VCENTER, affects only single-line text drawn with DT_SINGLELINE.
        ''' </summary>
        DT_BOTTOM = &H8
        DT_CALCRECT = &H400
        DT_CENTER = &H1
        DT_EXPANDTABS = &H40
        DT_EXTERNALLEADING = &H200
        DT_NOCLIP = &H100
        ''' <summary>
        ''' Without DT_NOPREFIX, an ampersand in the text is read as a mnemonic prefix and the next
        ''' character is underlined instead of drawn as "&amp;".
        ''' </summary>
        DT_NOPREFIX = &H800
        DT_RIGHT = &H2
        DT_SINGLELINE = &H20
        DT_TABSTOP = &H80
        ''' <summary>
        ''' DT_TOP is zero, so OR-ing it in changes nothing; top alignment is the default.
        ''' </summary>
        DT_TOP = &H0
        DT_VCENTER = &H4
        ''' <summary>
        ''' DT_WORDBREAK wraps lines at word boundaries to fit the rectangle width and is ignored
        ''' together with DT_SINGLELINE.
        ''' </summary>
        DT_WORDBREAK = &H10
    End Enum

    ''' <summary>
    ''' PlatformID.WinCE is checked once here; the result stays fixed until Initialize is called
    ''' again.
    ''' </summary>
    Public Shared Sub Initialize()
        ' Flag_CE is shared across the process and this write is not synchronized, so Initialize
        ' belongs before any wrapper call, not alongside one.
        Dim o As System.OperatingSystem
        o = System.Environment.OSVersion()
        ' Every platform other than WinCE, including Win32NT, counts as desktop and leaves Flag_CE
        ' False.
        If o.Platform = System.PlatformID.WinCE Then
            Flag_CE = True
        Else
            Flag_CE = False
        End If
    End Sub

    ''' <summary>
    ''' These edit-control message IDs go through SendMessage. EM_SETRECT pairs with
    ''' SendMessageRect, and EM_SETTABSTOPS pairs with the Integer-array overload.
    ''' </summary>
    Public Const EM_SETRECT As Integer = &HB3
    Public Const EM_GETFIRSTVISIBLELINE As Integer = &HCE
    Public Const EM_SETTABSTOPS As Integer = &HCB
    Public Const EM_LINEINDEX As Integer = &HBB
    Public Const EM_LINEFROMCHAR As Integer = &HC9
    ''' <summary>
    ''' EM_POSFROMCHAR and EM_CHARFROMPOS convert in opposite directions between a character index
    ''' and a client-area point.
    ''' </summary>
    Public Const EM_POSFROMCHAR As Integer = &HD6
    Public Const EM_CHARFROMPOS As Integer = &HD7

    ''' <summary>
    ''' These window-message IDs are values for the msg argument of SendMessage, PostMessage or
    ''' CallWindowProc.
    ''' </summary>
    Public Const WM_PAINT As Integer = &HF
    Public Const WM_VSCROLL As Integer = &H115
    Public Const WM_HSCROLL As Integer = &H114
    Public Const WM_MOUSEWHEEL As Integer = &H20A
    Public Const WM_SETFONT As Integer = &H30

    ''' <summary>
    ''' The mouse-message IDs form one block, &amp;H200 through &amp;H206.
    ''' </summary>
    Public Const WM_LBUTTONDOWN As Integer = &H201
    Public Const WM_LBUTTONUP As Integer = &H202
    Public Const WM_LBUTTONDBLCLK As Integer = &H203
    Public Const WM_RBUTTONDOWN As Integer = &H204
    Public Const WM_RBUTTONUP As Integer = &H205
    Public Const WM_RBUTTONDBLCLK As Integer = &H206
    Public Const WM_MOUSEMOVE As Integer = &H200
    Public Const WM_ERASEBKGND As Integer = &H14
    Public Const WM_PASTE As Integer = &H302
    Public Const WM_CONTEXTMENU As Integer = &H7B
    Public Const WM_MENUSELECT As Integer = &H11F
    ''' <summary>
    ''' For WM_KEYDOWN, wParam holds the virtual-key code, so a down-arrow press arrives with wParam
    ''' = VK_DOWN (&amp;H28).
    ''' </summary>
    Public Const WM_KEYDOWN As Integer = &H100

    Public Const VK_DOWN As Integer = &H28

    ''' <summary>
    ''' With MF_BYPOSITION, uIDEnableItem is read as a zero-based position instead of a command
    ''' ID. Flags combine, e.g. MF_BYPOSITION Or MF_GRAYED = &amp;H401.
    ''' </summary>
    Public Const MF_BYPOSITION As Integer = &H400
    ''' <summary>
    ''' MF_GRAYED both disables and dims an item, while MF_DISABLED blocks selection but leaves the
    ''' item looking normal.
    ''' </summary>
    Public Const MF_DISABLED As Integer = &H2
    Public Const MF_GRAYED As Integer = &H1

    ''' <summary>
    ''' LF_FACESIZE is the maximum length of a font face name in characters, counting the
    ''' terminating null.
    ''' </summary>
    Public Const LF_FACESIZE As Integer = 32

    ''' <summary>
    ''' LOGPIXELSY is the GetDeviceCaps index for vertical pixels per inch.
    ''' </summary>
    Public Const LOGPIXELSY As Integer = 90
    ''' <summary>
    ''' SRCCOPY is the raster-operation code that copies source pixels straight to the destination.
    ''' </summary>
    Public Const SRCCOPY As Integer = &HCC0020

    ''' <summary>
    ''' These bind to win32api.dll on every platform and are not routed through Flag_CE.
    ''' </summary>
    Public Declare Function SendMessage Lib "win32api.dll" Alias "SendMessage" (ByVal hwnd As IntPtr, ByVal wMsg As UInteger, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' SetWindowLong returns the previous value at nIndex. When a window procedure is replaced,
    ''' that previous value is what CallWindowProc needs to forward messages.
    ''' </summary>
    Public Declare Function SetWindowLong Lib "win32api.dll" Alias "SetWindowLong" (ByVal hwnd As IntPtr, ByVal nIndex As Integer, ByVal dwNewLong As IntPtr) As IntPtr
    ''' <summary>
    ''' CallWindowProc hands a message to the procedure at lpPrevWndFunc and returns its result, so
    ''' unhandled messages keep their default behaviour.
    ''' </summary>
    Public Declare Function CallWindowProc Lib "win32api.dll" Alias "CallWindowProc" (ByVal lpPrevWndFunc As IntPtr, ByVal hwnd As IntPtr, ByVal msg As UInteger, ByVal wParam As UInteger, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' An Integer array passes a pointer to its first element, as EM_SETTABSTOPS expects, with
    ''' wParam holding the count.
    ''' </summary>
    Public Declare Function SendMessage Lib "win32api.dll" Alias "SendMessage" (ByVal hwnd As IntPtr, ByVal wMsg As UInteger, ByVal wParam As Integer, ByVal lParam() As Integer) As Integer
    ''' <summary>
    ''' The Rect goes by reference as lParam, the form EM_SETRECT takes.
    ''' </summary>
    Public Declare Function SendMessageRect Lib "win32api.dll" Alias "SendMessage" (ByVal hwnd As IntPtr, ByVal wMsg As UInteger, ByVal wParam As Integer, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.Struct)> ByRef lParam As Rect) As Integer

    ''' <summary>
    ''' Declare Unicode marshals strings as UTF-16 and lets the runtime bind the W entry point
    ''' for each alias.
    ''' </summary>
    Public Declare Unicode Function GetScrollInfo_XP Lib "user32" Alias "GetScrollInfo" (ByVal hWnd As IntPtr, ByVal nBar As Integer, ByRef si As SCROLLINFO) As Integer
    ''' <summary>
    ''' When blnRedraw is True the scroll bar is redrawn to show the new values. The return value is
    ''' the current scroll position.
    ''' </summary>
    Public Declare Unicode Function SetScrollInfo_XP Lib "user32" Alias "SetScrollInfo" (ByVal hWnd As IntPtr, ByVal nBar As Integer, ByRef si As SCROLLINFO, ByVal blnRedraw As Boolean) As Integer
    ''' <summary>
    ''' Each BeginPaint must be matched by EndPaint with the same PAINTSTRUCT, or the update region
    ''' stays pending.
    ''' </summary>
    Private Declare Unicode Function BeginPaint_XP Lib "user32" Alias "BeginPaint" (ByVal hwnd As Integer, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.Struct)> ByRef lpPaint As PAINTSTRUCT) As Integer
    Private Declare Unicode Function EndPaint_XP Lib "user32" Alias "EndPaint" (ByVal hwnd As Integer, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.Struct)> ByRef lpPaint As PAINTSTRUCT) As Integer
    ''' <summary>
    ''' Passing -1 for nCount makes the native call measure lpStr up to its null terminator. The
    ''' return value is the height of the drawn text.
    ''' </summary>
    Private Declare Unicode Function DrawText_XP Lib "user32" Alias "DrawText" (ByVal hdc As Integer, ByVal lpStr As String, ByVal nCount As Integer, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.Struct)> ByRef lpRect As Rect, ByVal wFormat As TextFormatFlags) As Integer
    ''' <summary>
    ''' FillRect paints the left and top edges of lpRect but leaves out the right and bottom edges.
    ''' </summary>
    Private Declare Unicode Function FillRect_XP Lib "user32" Alias "FillRect" (ByVal hdc As Integer, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.Struct)> ByRef lpRect As Rect, ByVal hBrush As Integer) As Integer
    Private Declare Unicode Function GetCaretPos_XP Lib "user32" Alias "GetCaretPos" (<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.Struct)> ByRef lpPoint As POINTAPI) As Integer

    ''' <summary>
    ''' crColor is a COLORREF laid out as &amp;H00BBGGRR, so pure red is &amp;HFF. The call returns
    ''' the previous text colour.
    ''' </summary>
    Private Declare Unicode Function SetTextColor_XP Lib "gdi32" Alias "SetTextColor" (ByVal hdc As Integer, ByVal crColor As Integer) As Integer
    ''' <summary>
    ''' SelectObject returns the object it replaced, which should be selected back before the new
    ''' one is deleted.
    ''' </summary>
    Private Declare Unicode Function SelectObject_XP Lib "gdi32" Alias "SelectObject" (ByVal hdc As Integer, ByVal hObject As Integer) As Integer
    Private Declare Unicode Function DeleteObject_XP Lib "gdi32" Alias "DeleteObject" (ByVal hObject As Integer) As Integer
    ''' <summary>
    ''' SetBkMode returns the previous background mode so it can be restored after drawing.
    ''' </summary>
    Private Declare Unicode Function SetBkMode_XP Lib "gdi32" Alias "SetBkMode" (ByVal hdc As Integer, ByVal nBkMode As Integer) As Integer
    ''' <summary>
    ''' The returned brush handle stays allocated until DeleteObject frees it.
    ''' </summary>
    Private Declare Unicode Function CreateSolidBrush_XP Lib "gdi32" Alias "CreateSolidBrush" (ByVal crColor As Integer) As Integer

    ''' <summary>
    ''' This overload takes the Rect by reference and limits invalidation to that area.
    ''' </summary>
    Private Declare Unicode Function InvalidateRect_XP Lib "user32" Alias "InvalidateRect" (ByVal hwnd As Integer, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.Struct)> ByRef lpRect As Rect, ByVal bErase As Integer) As Integer
    ''' <summary>
    ''' This overload passes a pointer so IntPtr.Zero can stand for "no rectangle".
    ''' </summary>
    Private Declare Unicode Function InvalidateRect_XP Lib "user32" Alias "InvalidateRect" (ByVal hwnd As Integer, ByVal lpRect As IntPtr, ByVal bErase As Integer) As Integer

    ''' <summary>
    ''' EnableMenuItem returns the item's previous state, or -1 if the item does not exist.
    ''' </summary>
    Private Declare Unicode Function EnableMenuItem_XP Lib "user32" Alias "EnableMenuItem" (ByVal hMenu As IntPtr, ByVal uIDEnableItem As Integer, ByVal uEnable As Integer) As Integer
    ''' <summary>
    ''' GetMenuItemCount returns -1 when the call fails.
    ''' </summary>
    Private Declare Unicode Function GetMenuItemCount_XP Lib "user32" Alias "GetMenuItemCount" (ByVal hMenu As IntPtr) As Integer
    Private Declare Unicode Function GetMenuItemID_XP Lib "user32" Alias "GetMenuItemID" (ByVal hMenu As IntPtr, ByVal nPos As Integer) As Integer

    ''' <summary>
    ''' PostMessage queues the message and returns at once, unlike SendMessage, which waits for the
    ''' message to be handled.
    ''' </summary>
    Public Declare Function PostMessage_XP Lib "user32" Alias "PostMessageA" (ByVal hwnd As IntPtr, ByVal msg As UInteger, ByVal wParam As UInteger, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' The default False keeps calls on the desktop libraries when Initialize is never called.
    ''' </summary>
    Private Shared Flag_CE As Boolean = False
    ''' <summary>
    ''' Each _CE declaration matches an _XP declaration in name, signature and alias but binds to
    ''' coredll. The wrappers below choose between the two pairs.
    ''' </summary>
    Public Declare Unicode Function GetScrollInfo_CE Lib "coredll" Alias "GetScrollInfo" (ByVal hWnd As IntPtr, ByVal nBar As Integer, ByRef si As SCROLLINFO) As Integer
    Public Declare Unicode Function SetScrollInfo_CE Lib "coredll" Alias "SetScrollInfo" (ByVal hWnd As IntPtr, ByVal nBar As Integer, ByRef si As SCROLLINFO, ByVal blnRedraw As Boolean) As Integer
    Private Declare Unicode Function BeginPaint_CE Lib "coredll" Alias "BeginPaint" (ByVal hwnd As Integer, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.Struct)> ByRef lpPaint As PAINTSTRUCT) As Integer
    Private Declare Unicode Function EndPaint_CE Lib "coredll" Alias "EndPaint" (ByVal hwnd As Integer, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.Struct)> ByRef lpPaint As PAINTSTRUCT) As Integer
    Private Declare Unicode Function DrawText_CE Lib "coredll" Alias "DrawText" (ByVal hdc As Integer, ByVal lpStr As String, ByVal nCount As Integer, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.Struct)> ByRef lpRect As Rect, ByVal wFormat As TextFormatFlags) As Integer
    Private Declare Unicode Function FillRect_CE Lib "coredll" Alias "FillRect" (ByVal hdc As Integer, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.Struct)> ByRef lpRect As Rect, ByVal hBrush As Integer) As Integer
    Private Declare Unicode Function GetCaretPos_CE Lib "coredll" Alias "GetCaretPos" (<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.Struct)> ByRef lpPoint As POINTAPI) As Integer

    Private Declare Unicode Function SetTextColor_CE Lib "coredll" Alias "SetTextColor" (ByVal hdc As Integer, ByVal crColor As Integer) As Integer
    Private Declare Unicode Function SelectObject_CE Lib "coredll" Alias "SelectObject" (ByVal hdc As Integer, ByVal hObject As Integer) As Integer
    Private Declare Unicode Function DeleteObject_CE Lib "coredll" Alias "DeleteObject" (ByVal hObject As Integer) As Integer
    Private Declare Unicode Function SetBkMode_CE Lib "coredll" Alias "SetBkMode" (ByVal hdc As Integer, ByVal nBkMode As Integer) As Integer
    Private Declare Unicode Function CreateSolidBrush_CE Lib "coredll" Alias "CreateSolidBrush" (ByVal crColor As Integer) As Integer

    Private Declare Unicode Function InvalidateRect_CE Lib "coredll" Alias "InvalidateRect" (ByVal hwnd As Integer, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.Struct)> ByRef lpRect As Rect, ByVal bErase As Integer) As Integer
    Private Declare Unicode Function InvalidateRect_CE Lib "coredll" Alias "InvalidateRect" (ByVal hwnd As Integer, ByVal lpRect As IntPtr, ByVal bErase As Integer) As Integer

    Private Declare Unicode Function EnableMenuItem_CE Lib "coredll" Alias "EnableMenuItem" (ByVal hMenu As IntPtr, ByVal uIDEnableItem As Integer, ByVal uEnable As Integer) As Integer
    Private Declare Unicode Function GetMenuItemCount_CE Lib "coredll" Alias "GetMenuItemCount" (ByVal hMenu As IntPtr) As Integer
    Private Declare Unicode Function GetMenuItemID_CE Lib "coredll" Alias "GetMenuItemID" (ByVal hMenu As IntPtr, ByVal nPos As Integer) As Integer

    ''' <summary>
    ''' Like PostMessage_XP, this is Public, so a caller can use it directly and bypass Flag_CE.
    ''' </summary>
    Public Declare Function PostMessage_CE Lib "coredll" Alias "PostMessageW" (ByVal hwnd As IntPtr, ByVal msg As UInteger, ByVal wParam As UInteger, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' hWnd and nBar arrive as Long and are narrowed. In a 32-bit process, New IntPtr throws
    ''' OverflowException for values outside Int32, and CInt does the same for nBar. The Integer
    ''' result is widened back to Long.
    ''' </summary>
    Public Shared Function GetScrollInfo(ByVal hWnd As Long, ByVal nBar As Long, ByRef si As SCROLLINFO) As Long
        If Flag_CE Then
            Return GetScrollInfo_CE(New IntPtr(hWnd), CInt(nBar), si)
        Else
            Return GetScrollInfo_XP(New IntPtr(hWnd), CInt(nBar), si)
        End If
    End Function

    ''' <summary>
    ''' si is passed by reference, so the native call reads the fields that fMask selects straight
    ''' from the caller's structure.
    ''' </summary>
    Public Shared Function SetScrollInfo(ByVal hWnd As Long, ByVal nBar As Long, ByRef si As SCROLLINFO, ByVal blnRedraw As Boolean) As Long
        If Flag_CE Then
            Return SetScrollInfo_CE(New IntPtr(hWnd), CInt(nBar), si, blnRedraw)
        Else
            Return SetScrollInfo_XP(New IntPtr(hWnd), CInt(nBar), si, blnRedraw)
        End If
    End Function
    Public Shared Function SetScrollInfo(ByVal hwnd As Integer, ByRef lpPaint As PAINTSTRUCT) As Integer
        If Flag_CE Then
            Return BeginPaint_CE(hwnd, lpPaint)
        Else
            Return BeginPaint_XP(hwnd, lpPaint)
        End If
    End Function

    ''' <summary>
    ''' Flag_CE is read on every call, so calling Initialize again changes the library used by the
    ''' very next call. All the wrappers below follow this pattern.
    ''' </summary>
    Public Shared Function BeginPaint(ByVal hwnd As Integer, ByRef lpPaint As PAINTSTRUCT) As Integer
        If Flag_CE Then
            Return BeginPaint_CE(hwnd, lpPaint)
        Else
            Return BeginPaint_XP(hwnd, lpPaint)
        End If
    End Function
    ''' <summary>
    ''' lpPaint should be the structure BeginPaint filled, since EndPaint uses it to finish that
    ''' paint cycle.
    ''' </summary>
    Public Shared Function EndPaint(ByVal hwnd As Integer, ByRef lpPaint As PAINTSTRUCT) As Integer
        If Flag_CE Then
            Return EndPaint_CE(hwnd, lpPaint)
        Else
            Return EndPaint_XP(hwnd, lpPaint)
        End If
    End Function
    ''' <summary>
    ''' With DT_CALCRECT nothing is drawn and lpRect is widened and heightened to fit the text.
    ''' </summary>
    Public Shared Function DrawText(ByVal hdc As Integer, ByVal lpStr As String, ByVal nCount As Integer, ByRef lpRect As Rect, ByVal wFormat As TextFormatFlags) As Integer
        If Flag_CE Then
            Return DrawText_CE(hdc, lpStr, nCount, lpRect, wFormat)
        Else
            Return DrawText_XP(hdc, lpStr, nCount, lpRect, wFormat)
        End If
    End Function
    ''' <summary>
    ''' lpRect goes by reference only to match the native pointer parameter, and the native call
    ''' does not change it.
    ''' </summary>
    Public Shared Function FillRect(ByVal hdc As Integer, ByRef lpRect As Rect, ByVal hBrush As Integer) As Integer
        If Flag_CE Then
            Return FillRect_CE(hdc, lpRect, hBrush)
        Else
            Return FillRect_XP(hdc, lpRect, hBrush)
        End If
    End Function
    ''' <summary>
    ''' On success the native call fills lpPoint and returns nonzero; on failure it returns zero.
    ''' </summary>
    Public Shared Function GetCaretPos(ByRef lpPoint As POINTAPI) As Integer
        If Flag_CE Then
            Return GetCaretPos_CE(lpPoint)
        Else
            Return GetCaretPos_XP(lpPoint)
        End If
    End Function

    ''' <summary>
    ''' Keep the returned previous colour so it can be restored on the same hdc after drawing.
    ''' </summary>
    Public Shared Function SetTextColor(ByVal hdc As Integer, ByVal crColor As Integer) As Integer
        If Flag_CE Then
            Return SetTextColor_CE(hdc, crColor)
        Else
            Return SetTextColor_XP(hdc, crColor)
        End If
    End Function
    ''' <summary>
    ''' The handle returned here is the object to reselect before the device context is released or
    ''' the new object is deleted.
    ''' </summary>
    Public Shared Function SelectObject(ByVal hdc As Integer, ByVal hObject As Integer) As Integer
        If Flag_CE Then
            Return SelectObject_CE(hdc, hObject)
        Else
            Return SelectObject_XP(hdc, hObject)
        End If
    End Function
    ''' <summary>
    ''' An object still selected into a device context should not be deleted, so reselect the
    ''' original object first.
    ''' </summary>
    Public Shared Function DeleteObject(ByVal hObject As Integer) As Integer
        If Flag_CE Then
            Return DeleteObject_CE(hObject)
        Else
            Return DeleteObject_XP(hObject)
        End If
    End Function
    ''' <summary>
    ''' The return value is the previous mode, kept so the caller can restore it.
    ''' </summary>
    Public Shared Function SetBkMode(ByVal hdc As Integer, ByVal nBkMode As Integer) As Integer
        If Flag_CE Then
            Return SetBkMode_CE(hdc, nBkMode)
        Else
            Return SetBkMode_XP(hdc, nBkMode)
        End If
    End Function
    ''' <summary>
    ''' Every handle created here needs a matching DeleteObject, or GDI resources build up.
    ''' </summary>
    Public Shared Function CreateSolidBrush(ByVal crColor As Integer) As Integer
        If Flag_CE Then
            Return CreateSolidBrush_CE(crColor)
        Else
            Return CreateSolidBrush_XP(crColor)
        End If
    End Function

    ''' <summary>
    ''' CInt(True) is -1 in VB; any nonzero BOOL counts as TRUE to the native call.
    ''' </summary>
    Public Shared Function InvalidateRect(ByVal hwnd As IntPtr, ByRef rect As Rect, ByVal fErase As Boolean) As Integer
        ' CInt(False) is 0 and CInt(True) is -1.
        If Flag_CE Then
            Return InvalidateRect_CE(hwnd, rect, CInt(fErase))
        Else
            Return InvalidateRect_XP(hwnd, rect, CInt(fErase))
        End If
    End Function

    ''' <summary>
    ''' A null rectangle invalidates the whole client area.
    ''' </summary>
    Public Shared Function InvalidateRect(ByVal hwnd As IntPtr, ByVal fErase As Boolean) As Integer
        ' IntPtr.Zero goes to the pointer overload as the null rectangle.
        If Flag_CE Then
            Return InvalidateRect_CE(hwnd, IntPtr.Zero, CInt(fErase))
        Else
            Return InvalidateRect_XP(hwnd, IntPtr.Zero, CInt(fErase))
        End If
    End Function

    ''' <summary>
    ''' uEnable combines a lookup flag with a state flag, and without MF_BYPOSITION, uIDEnableItem
    ''' is read as a command ID. The call returns the item's previous state, or -1 if the item is
    ''' not found.
    ''' </summary>
    Public Shared Function EnableMenuItem(ByVal hMenu As IntPtr, ByVal uIDEnableItem As Integer, ByVal uEnable As Integer) As Integer
        If Flag_CE Then
            Return EnableMenuItem_CE(hMenu, uIDEnableItem, uEnable)
        Else
            Return EnableMenuItem_XP(hMenu, uIDEnableItem, uEnable)
        End If
    End Function
    ''' <summary>
    ''' The count covers both command items and submenu items, so positions run from 0 to the count
    ''' minus 1.
    ''' </summary>
    Public Shared Function GetMenuItemCount(ByVal hMenu As IntPtr) As Integer
        If Flag_CE Then
            Return GetMenuItemCount_CE(hMenu)
        Else
            Return GetMenuItemCount_XP(hMenu)
        End If
    End Function
    ''' <summary>
    ''' The native call returns -1 for an item that opens a submenu.
    ''' </summary>
    Public Shared Function GetMenuItemID(ByVal hMenu As IntPtr, ByVal nPos As Integer) As Integer
        ' nPos is a zero-based position and can be paired with GetMenuItemCount to walk a menu.
        If Flag_CE Then
            Return GetMenuItemID_CE(hMenu, nPos)
        Else
            Return GetMenuItemID_XP(hMenu, nPos)
        End If
    End Function

    ''' <summary>
    ''' A nonzero return means the message was queued, not that it has been handled yet.
    ''' </summary>
    Public Shared Function PostMessage(ByVal hwnd As IntPtr, ByVal msg As UInteger, ByVal wParam As UInteger, ByVal lParam As Integer) As Integer
        If Flag_CE Then
            Return PostMessage_CE(hwnd, msg, wParam, lParam)
        Else
            Return PostMessage_XP(hwnd, msg, wParam, lParam)
        End If
    End Function
End Class
