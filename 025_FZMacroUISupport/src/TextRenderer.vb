''' <summary>
''' Draws and measures text through GDI calls on a raw device context. A caller selects a font with
''' SetFont, sets the colour with SetColor, draws with DrawText, and passes the handle from SetFont
''' to ReleaseFont when done. MeasureText does the same font selection and cleanup itself on a
''' temporary control's device context. Both drawing and measuring size the text with DT_CALCRECT.
''' </summary>
Public Class TextRenderer

    Public Shared Function SetFont(ByVal hdc As IntPtr, ByVal font As Font) As Integer
        Dim hFontObj As Integer = font.ToHfont()
        Win32.SelectObject(hdc, hFontObj)
        Return hFontObj
    End Function

    Public Shared Sub ReleaseFont(ByVal fontObj As Integer)
        Win32.DeleteObject(fontObj)
    End Sub

    Public Shared Sub SetColor(ByVal hdc As IntPtr, ByVal foreColor As Color)
        Win32.SetTextColor(hdc, ColorTranslatorToWin32(foreColor))
    End Sub

    Public Shared Sub DrawText(ByVal hdc As IntPtr, ByVal text As String, ByVal location As Point, ByVal backColor As Color)
        ' Calculate bounding box
        Dim bounds As Win32.Rect
        ' The box is exactly as large as the text, so a background fill covers only the text area.
        Dim size As Size = MeasureTextRect(hdc, text)
        bounds.Left = location.X
        bounds.Top = location.Y
        bounds.Width = size.Width
        bounds.Height = size.Height

        ' Output text
        Win32.SetBkMode(hdc, 1)     ' TRANSPARENT
        If backColor <> Drawing.Color.Transparent Then
            Dim brush As Integer = Win32.CreateSolidBrush(ColorTranslatorToWin32(backColor))
            Win32.FillRect(hdc, bounds, brush)
            Win32.DeleteObject(brush)
        End If
        Win32.DrawText(hdc, text, -1, bounds, Win32.TextFormatFlags.DT_TOP Or Win32.TextFormatFlags.DT_NOPREFIX)
    End Sub

    Public Shared Sub DrawText(ByVal hdc As IntPtr, ByVal text As String, ByVal location As Point)
        DrawText(hdc, text, location, Color.Transparent)
    End Sub

    Private Shared Function MeasureTextRect(ByVal hdc As IntPtr, ByVal text As String) As Size
        Dim bounds As Win32.Rect
        ' bounds starts all zero, so Right and Bottom come back equal to the text's width and
        ' height.
        Win32.DrawText(hdc, text, -1, bounds, Win32.TextFormatFlags.DT_CALCRECT Or Win32.TextFormatFlags.DT_NOPREFIX)
        Dim size As New Size(bounds.Width, bounds.Height)
        Return size
    End Function

    Public Shared Function MeasureText(ByVal text As String, ByVal font As Font) As Size
        Dim size As Size
        Using temp As New System.Windows.Forms.Control
            Using g As Graphics = temp.CreateGraphics()
                Dim hdc As IntPtr = g.GetHdc()
                Try
                    ' The font handle is deleted in Finally, and the HDC released after it, so
                    ' both are freed even if measuring throws.
                    Dim hFont As Integer = font.ToHfont()
                    Try
                        Win32.SelectObject(hdc, hFont)
                        size = MeasureTextRect(hdc, text)
                    Finally
                        Win32.DeleteObject(hFont)
                    End Try
                Finally
                    g.ReleaseHdc(hdc)
                End Try
            End Using
        End Using

        Return size
    End Function

    Private Shared Function ColorTranslatorToWin32(ByVal color As Color) As Integer
        Dim winColor As Integer = 0
        ' Packs blue into the high byte, then green, then red, ignoring alpha: R=255, G=128, B=0
        ' gives 32768 + 255 = 33023.
        winColor += color.B * 65536
        winColor += color.G * 256
        winColor += color.R * 1

        Return winColor
    End Function

End Class
