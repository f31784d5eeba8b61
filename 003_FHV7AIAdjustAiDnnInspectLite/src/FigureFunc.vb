' Builds Figure objects for drawing on a SetupImageWindow, either from explicit coordinates or
' sized from the part of the image currently visible. The AtCenter functions share
' GetDisplayRectAngle, which turns the window size and origin into an image-coordinate rectangle,
' and GetDrawCenter, which picks either that rectangle's middle or the mouse cursor.
' ConvertFigureData decodes a packed integer array into one Figure and always gives it aqua colour
' and width 3.
Imports FZ_CustomControl
Imports FHV7AI_Common

Module FigureFunc
    ''' <summary>
    ''' Selects whether the AtCenter shapes are placed at the middle of the visible area or under
    ''' the mouse cursor.
    ''' </summary>
    Public Enum DrawPosition
        CenterWindow
        CursorPosition
    End Enum

    Public Function CreateBox(mode As DRAW_MODE, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer, lineColor As Color, lineWidth As Integer) As Figure
        Dim fig As New Figure(FIG_TYPE.BOX, mode, lineColor)
        fig.Box.x1 = x1
        fig.Box.y1 = y1
        fig.Box.x2 = x2
        fig.Box.y2 = y2
        fig.Width = lineWidth
        Return fig
    End Function

    Public Function CreateCircle(mode As DRAW_MODE, cx As Integer, cy As Integer, r As Integer, lineColor As Color, lineWidth As Integer) As Figure
        Dim fig As New Figure(FIG_TYPE.CIRCLE, mode, lineColor)
        fig.Circle.cx = cx
        fig.Circle.cy = cy
        fig.Circle.r = r
        fig.Width = lineWidth
        Return fig
    End Function

    Public Function CreateEllipse(mode As DRAW_MODE, cx As Integer, cy As Integer, rx As Integer, ry As Integer, lineColor As Color, lineWidth As Integer) As Figure
        Dim fig As New Figure(FIG_TYPE.ELLIPSE, mode, lineColor)
        fig.Ellipse.cx = cx
        fig.Ellipse.cy = cy
        fig.Ellipse.rx = rx
        fig.Ellipse.ry = ry
        fig.Width = lineWidth
        Return fig
    End Function

    ''' <summary>
    ''' Every element of p is copied as a vertex, in order.
    ''' </summary>
    Public Function CreatePolygon(mode As DRAW_MODE, p() As Point, lineColor As Color, lineWidth As Integer) As Figure
        Dim fig As New Figure(FIG_TYPE.POLYGON, mode, lineColor)
        ' An empty array gives PCount 0 and no vertices written.
        fig.Polygon.PCount = p.Length
        For j As Integer = 0 To p.Length - 1
            fig.Polygon.x(j) = p(j).X
            fig.Polygon.y(j) = p(j).Y
        Next
        fig.Width = lineWidth
        Return fig
    End Function

    Private Function GetDrawCenter(imgWindow As SetupImageWindow, drawPos As DrawPosition, rect As Rectangle) As Point
        Dim center As Point
        If drawPos = DrawPosition.CursorPosition Then
            ' The cursor is mapped to client coordinates and divided by the magnification, and the
            ' Double quotients are rounded to Integer. At magnification 2, client (200, 100) gives
            ' (100, 50).
            Dim cursourPos As Point = imgWindow.PointToClient(Control.MousePosition)
            center = New Point(cursourPos.X / imgWindow.GetMagnification, cursourPos.Y / imgWindow.GetMagnification)
        Else
            ' Integer division keeps the centre whole: rectangle (100, 50, 512, 320) gives (356,
            ' 210).
            center = New Point(rect.X + rect.Width \ 2, rect.Y + rect.Height \ 2)
        End If
        Return center
    End Function

    Public Function CreateBoxAtCenter(imgWindow As SetupImageWindow, drawPosition As DrawPosition, mode As DRAW_MODE, lineColor As Color, lineWidth As Integer) As Figure
        Dim rect As Rectangle = GetDisplayRectAngle(imgWindow)
        Dim center As Point = GetDrawCenter(imgWindow, drawPosition, rect)

        ' The box spans half the visible width and half the visible height around the center. A
        ' 512 x 320 view gives boxWidth = 256 and boxHeight = 160, so the corners sit 128 and 80 from the center.
        Dim boxWidth As Integer = rect.Width \ 2
        Dim boxHeight As Integer = rect.Height \ 2
        Dim fig As New Figure(FIG_TYPE.BOX, mode, lineColor)
        fig.Box.x1 = center.X - boxWidth \ 2
        fig.Box.y1 = center.Y - boxHeight \ 2
        fig.Box.x2 = center.X + boxWidth \ 2
        fig.Box.y2 = center.Y + boxHeight \ 2
        fig.Width = lineWidth
        Return fig
    End Function

    Public Function CreateCircleAtCenter(imgWindow As SetupImageWindow, drawPosition As DrawPosition, mode As DRAW_MODE, lineColor As Color, lineWidth As Integer) As Figure
        Dim rect As Rectangle = GetDisplayRectAngle(imgWindow)
        Dim center As Point = GetDrawCenter(imgWindow, drawPosition, rect)

        Dim fig As New Figure(FIG_TYPE.CIRCLE, mode, lineColor)
        fig.Circle.cx = center.X
        fig.Circle.cy = center.Y
        ' A quarter of the visible height makes the diameter half that height, so a 320-high view
        ' gives r = 80.
        fig.Circle.r = rect.Height \ 4
        fig.Width = lineWidth
        Return fig
    End Function

    Public Function CreateEllipseAtCenter(imgWindow As SetupImageWindow, drawPosition As DrawPosition, mode As DRAW_MODE, lineColor As Color, lineWidth As Integer) As Figure
        Dim rect As Rectangle = GetDisplayRectAngle(imgWindow)
        Dim center As Point = GetDrawCenter(imgWindow, drawPosition, rect)

        Dim fig As New Figure(FIG_TYPE.ELLIPSE, mode, lineColor)
        fig.Ellipse.cx = center.X
        fig.Ellipse.cy = center.Y
        ' Both radii come from the height, so the ellipse starts out round: a 320-high view gives
        ' rx = ry = 80.
        fig.Ellipse.rx = rect.Height \ 4
        fig.Ellipse.ry = rect.Height \ 4
        fig.Width = lineWidth
        Return fig
    End Function

    Public Function CreatePolygonAtCenter(imgWindow As SetupImageWindow, drawPosition As DrawPosition, mode As DRAW_MODE, lineColor As Color, lineWidth As Integer) As Figure
        Dim rect As Rectangle = GetDisplayRectAngle(imgWindow)
        Dim center As Point = GetDrawCenter(imgWindow, drawPosition, rect)

        ' With a 320-high view, r = 160, so the apex sits 80 above the centre and the two base
        ' corners sit 80 below it and 80 to either side.
        Dim r As Integer = rect.Height \ 2
        Dim fig As New Figure(FIG_TYPE.POLYGON, mode, lineColor)
        fig.Polygon.PCount = 3
        fig.Polygon.x(0) = center.X
        fig.Polygon.y(0) = center.Y - r \ 2
        fig.Polygon.x(1) = center.X - r \ 2
        fig.Polygon.y(1) = center.Y + r \ 2
        fig.Polygon.x(2) = center.X + r \ 2
        fig.Polygon.y(2) = center.Y + r \ 2
        fig.Width = lineWidth
        Return fig
    End Function

    Public Function GetDisplayRectAngle(imgwindow As SetupImageWindow) As Rectangle
        Dim x As Integer = 0
        Dim y As Integer = 0
        Dim w As Integer = 0
        Dim h As Integer = 0
        ' Without a window the result is an empty rectangle at (0, 0).
        If imgwindow IsNot Nothing Then
            Dim scale As Double = imgwindow.GetMagnification
            ' Dividing by the magnification converts window pixels to image pixels, and the
            ' negated origin gives the top-left image point in view. Width 1024, height 640, scale
            ' 2 and origin (-200, -100) give (100, 50, 512, 320).
            w = imgwindow.Width / scale
            h = imgwindow.Height / scale
            x = (0 - imgwindow.origin.X) / scale
            y = (0 - imgwindow.origin.Y) / scale
        End If
        Return (New Rectangle(x, y, w, h))
    End Function

    Public Function ConvertFigureData(figData() As Integer) As Figure
        Dim i As Integer = 0
        Dim fig As New Figure()
        Try
            ' 図形数
            Dim figNum As Integer = (figData(i) \ 65536) And &HFFFF
            i += 1
            ' Shape data always starts at the second element.
            i = 1
            For n As Integer = 0 To figNum - 1
                ' Each header holds the type in its low 16 bits and the draw mode in its high 16
                ' bits.
                Dim head As Integer = figData(i)
                i += 1
                fig.type = (head And &HFFFF)
                fig.mode = (head \ 65536) And &HFFFF
                ' Fields are read in a fixed order for each type. An unrecognised type reads
                ' nothing after its header.
                Select Case fig.type
                    Case FIG_TYPE.BOX
                        ' Draw Box
                        fig.Box.x1 = figData(i)
                        i += 1
                        fig.Box.y1 = figData(i)
                        i += 1
                        fig.Box.x2 = figData(i)
                        i += 1
                        fig.Box.y2 = figData(i)
                        i += 1
                    Case FIG_TYPE.ELLIPSE
                        'Draw Ellipse
                        fig.Ellipse.cx = figData(i)
                        i += 1
                        fig.Ellipse.cy = figData(i)
                        i += 1
                        fig.Ellipse.rx = figData(i)
                        i += 1
                        fig.Ellipse.ry = figData(i)
                        i += 1
                    Case FIG_TYPE.CIRCLE
                        'Draw Circle
                        fig.Circle.cx = figData(i)
                        i += 1
                        fig.Circle.cy = figData(i)
                        i += 1
                        fig.Circle.r = figData(i)
                        i += 1
                    Case FIG_TYPE.CIRCLEW
                        'Draw CircleW
                        fig.CircleW.cx = figData(i)
                        i += 1
                        fig.CircleW.cy = figData(i)
                        i += 1
                        fig.CircleW.r = figData(i)
                        i += 1
                        fig.CircleW.w = figData(i)
                        i += 1
                    Case FIG_TYPE.POLYGON
                        'Draw Polygon
                        fig.Polygon.PCount = figData(i)
                        i += 1
                        For j As Integer = 0 To fig.Polygon.PCount - 1
                            fig.Polygon.x(j) = figData(i)
                            i += 1
                            fig.Polygon.y(j) = figData(i)
                            i += 1
                        Next
                End Select
                ' Only the first shape is decoded, even when the count is larger.
                Exit For
            Next
        Catch e As Exception
        End Try
        ' Colour and width are set here whatever the input held, including after a caught
        ' exception.
        fig.Color = Color.Aqua
        fig.Width = 3
        Return fig
    End Function
End Module
