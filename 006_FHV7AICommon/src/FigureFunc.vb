Imports FZ_CustomControl

''' <summary>
''' Builds box and circle figures with the given draw mode, line color and line width.
''' </summary>
Module FIgureFunc

    ''' <summary>
    ''' 長方形図形作成
    ''' </summary>
    ''' <param name="mode">描画モード</param>
    ''' <param name="x1">頂点1X座標</param>
    ''' <param name="y1">頂点1Y座標</param>
    ''' <param name="x2">頂点2X座標</param>
    ''' <param name="y2">頂点2Y座標</param>
    ''' <param name="lineColor">ライン色</param>
    ''' <param name="lineWidth">ライン幅</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CreateBox(ByVal mode As DRAW_MODE, _
                              ByVal x1 As Integer, _
                              ByVal y1 As Integer, _
                              ByVal x2 As Integer, _
                              ByVal y2 As Integer, _
                              ByVal lineColor As Color, _
                              ByVal lineWidth As Integer _
                              ) As Figure

        ' The corners are stored as given. x1 may exceed x2 and y1 may exceed y2; nothing reorders
        ' them.
        Dim fig As New Figure(FIG_TYPE.FIG_BOX, mode, lineColor)

        '長方形図形
        fig.Box.x1 = x1 '頂点1X座標
        fig.Box.y1 = y1 '頂点1Y座標
        fig.Box.x2 = x2 '頂点2X座標
        fig.Box.y2 = y2 '頂点2Y座標

        fig.Width = lineWidth

        Return fig
    End Function


    ''' <summary>
    ''' 円図形作成
    ''' </summary>
    ''' <param name="mode">描画モード</param>
    ''' <param name="cx">中心X座標</param>
    ''' <param name="cy">中心Y座標</param>
    ''' <param name="r">半径</param>
    ''' <param name="lineColor">ライン色</param>
    ''' <param name="lineWidth">ライン幅</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CreateCircle(ByVal mode As DRAW_MODE, _
                          ByVal cx As Integer, _
                          ByVal cy As Integer, _
                          ByVal r As Integer, _
                          ByVal lineColor As Color, _
                          ByVal lineWidth As Integer _
                          ) As Figure

        ' Centre and radius are stored as given. A zero or negative radius is passed through
        ' unchanged.
        Dim fig As New Figure(FIG_TYPE.FIG_CIRCLE, mode, lineColor)

        '円図形
        fig.Circle.cx = cx
        fig.Circle.cy = cy
        fig.Circle.r = r
        fig.Width = lineWidth

        Return fig
    End Function
End Module
