' Paints the analyzer graph panel for a series of re-measurement records (rmData) and reacts to
' the unit, data and tab selections that decide what is painted. DrawUnitJudgeList and
' DrawDataJudgeList draw one coloured cell per visible record, with rows for units or for the
' selected unit's data items. DrawDataTrendgraph plots one data item's values against a computed
' scale, with limit lines and a side histogram. Shared layout state (rectInner, rectFrame,
' itemWidth, magnificationX, scrollValue, topIndex from vScrGraph) maps record index to x and row
' to y. JColor and JFrameColor turn a judgement into fill and outline colours.
Imports CustOption

Partial Public Class FZ_AnalyzerForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Draws the unit-by-record judgement grid: row labels on the left, then one column per visible
    ''' record, starting at rmData(scrollValue), with one row per unit starting at vScrGraph.Value.
    ''' When EnableEvents is False only the labels are drawn.
    ''' </summary>
    Private Sub DrawUnitJudgeList(ByVal g As Graphics)
        Dim index As Int32
        Dim subIndex As Int32
        Dim topIndex As Int32

        Dim dWidth As Int32, rm As ReMeasureData
        Dim backPen As New Pen(Color.Black)
        backPen.DashStyle = Drawing2D.DashStyle.Solid

        ' 上端基準
        topIndex = vScrGraph.Value

        Using str_f As New StringFormat(StringFormatFlags.NoWrap)
            Using solidBr As New SolidBrush(Color.Black)
                ' At most unitMax rows are labelled, and row i shows unit i + topIndex.
                For index = 0 To flowInfo.UnitCount - 1
                    If unitMax <= index Then
                        Exit For
                    End If

                    ' A nonzero result from GetDisableUnit makes the label start with "*", for
                    ' example "*3.Title" instead of "3.Title".
                    If DisableUnit2.GetDisableUnit(index + topIndex) = 0 Then
                        g.DrawString(String.Concat((index + topIndex).ToString, ".", flowInfo.UnitTitle(index + topIndex)), Me.Font, solidBr, _
                                     New System.Drawing.RectangleF(10, rectInner.Top + (index * itemCharHeight) + 3 + 1, rectInner.Left - 10, itemCharHeight), str_f)
                    Else
                        ' 使用不可能なユニットは頭に * をつける
                        g.DrawString("*" & (index + topIndex).ToString & "." & flowInfo.UnitTitle(index + topIndex), Me.Font, solidBr, _
                                     New System.Drawing.RectangleF(10, rectInner.Top + (index * itemCharHeight) + 3 + 1, rectInner.Left - 10, itemCharHeight), str_f)
                    End If
                Next
            End Using
        End Using

        ' With events off the grid is skipped, but backPen must still be disposed on this early
        ' exit.
        If EnableEvents = False Then
            backPen.Dispose()
            Exit Sub
        End If

        ' 描画
        For index = 0 To rectInner.Width \ magnificationX - 1
            ' Columns run out when the records do, so a short series leaves the right part of the
            ' grid empty.
            If index + scrollValue >= rmData.Count Then
                Exit For
            End If
            rm = rmData(index + scrollValue)

            For subIndex = 0 To (flowInfo.UnitCount - 1)
                If unitMax <= subIndex Then
                    Exit For
                End If

                ' Wide cells are drawn one pixel narrower than itemWidth, and the last pixel
                ' column gets a frame line. For itemWidth = 8, rectInner.Left = 100 and index = 3,
                ' the fill spans x 124 to 130 and the right edge line is at x = 131.
                If (itemWidth > 1) Then
                    '!!workaround
                    If (rectInner.Right <= rectInner.Left + (index * itemWidth)) Then
                        dWidth = rectInner.Right - (rectInner.Left + (index * itemWidth))
                    Else
                        dWidth = itemWidth - 1
                    End If
                    Using cellBrush As New SolidBrush(JColor(rm(subIndex + topIndex)))
                        g.FillRectangle(cellBrush, _
                                        rectInner.Left + (index * itemWidth), _
                                        rectInner.Top + (subIndex * itemCharHeight) + 1, _
                                        dWidth, _
                                        itemCharHeight)
                    End Using
                    Using framePen As New Pen(JFrameColor(rm(subIndex + topIndex)))
                        ' The right edge line is skipped when it would land on or past
                        ' rectInner.Right.
                        If (rectInner.Left + ((index + 1) * itemWidth) - 1) < rectInner.Right Then
                            g.DrawLine(framePen, _
                                       rectInner.Left + ((index + 1) * itemWidth) - 1, _
                                       rectInner.Top + (subIndex * itemCharHeight), _
                                       rectInner.Left + ((index + 1) * itemWidth) - 1, _
                                       rectInner.Top + ((subIndex + 1) * itemCharHeight))
                        End If
                        g.DrawLine(framePen, _
                                   rectInner.Left + (index * itemWidth), _
                                   rectInner.Top + ((subIndex + 1) * itemCharHeight), _
                                   rectInner.Left + (index * itemWidth) - 1 + dWidth, _
                                   rectInner.Top + ((subIndex + 1) * itemCharHeight))
                    End Using
                Else
                    ' Narrow cells are placed by magnificationX, not itemWidth, and have no frame
                    ' lines.
                    g.FillRectangle(New SolidBrush(JColor(rm(subIndex + topIndex))), _
                                    rectInner.Left + (index * magnificationX), _
                                    rectInner.Top + (subIndex * itemCharHeight) + 1, _
                                    itemWidth, _
                                    itemCharHeight)
                End If
            Next
        Next

        ' Draws one more partial column for the record just past the last whole column. It fills
        ' the strip between rectInner.Right and rectFrame.Right, but only when that record exists
        ' and at least one whole column fits.
        If (itemWidth > 1) Then
            index = rectInner.Width \ magnificationX
            If (index + scrollValue < rmData.Count) And (index > 0) Then
                rm = rmData(index + scrollValue)
                For subIndex = 0 To (flowInfo.UnitCount - 1)
                    If unitMax <= subIndex Then
                        Exit For
                    End If

                    '!!workaround
                    dWidth = rectFrame.Right - rectInner.Right
                    g.FillRectangle(New SolidBrush(JColor(rm(subIndex + topIndex))), _
                                    rectInner.Left + (index * itemWidth), _
                                    rectInner.Top + (subIndex * itemCharHeight) + 1, _
                                    dWidth, _
                                    itemCharHeight)
                    g.DrawLine(New Pen(JFrameColor(rm(subIndex + topIndex))), _
                               rectInner.Left + (index * itemWidth), _
                               rectInner.Top + ((subIndex + 1) * itemCharHeight), _
                               rectInner.Left + (index * itemWidth) - 1 + dWidth, _
                               rectInner.Top + ((subIndex + 1) * itemCharHeight))
                Next
            End If
        End If

        ' The selected unit is marked with a line above and below its row, but only while that row
        ' is scrolled into view. The +1 and -1 cancel out, so the lines sit at rectInner.Top + row
        ' * itemCharHeight and one itemCharHeight lower.
        If (-1 < cmbUnit.SelectedIndex - topIndex) And (cmbUnit.SelectedIndex - topIndex < unitMax) Then
            g.DrawLine(backPen, _
                       0, _
                       rectInner.Top + 1 + ((cmbUnit.SelectedIndex - topIndex) * itemCharHeight) - 1, _
                       rectFrame.Right, _
                       rectInner.Top + 1 + ((cmbUnit.SelectedIndex - topIndex) * itemCharHeight) - 1)
            g.DrawLine(backPen, _
                       0, _
                       rectInner.Top + 1 + ((cmbUnit.SelectedIndex - topIndex) * itemCharHeight) + itemCharHeight - 1, _
                       rectFrame.Right, _
                       rectInner.Top + 1 + ((cmbUnit.SelectedIndex - topIndex) * itemCharHeight) + itemCharHeight - 1)
        End If
        backPen.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the data-item-by-record judgement grid for the unit chosen in cmbUnit, using
    ''' rm.DataJudge(unit, item) for colours. Cell geometry matches DrawUnitJudgeList, but rows are
    ''' not offset by topIndex or capped by unitMax.
    ''' </summary>
    Private Sub DrawDataJudgeList(ByVal g As Graphics)
        Dim index As Int32

        Dim diWidth As Int32, diIt As Int32, dWidth As Int32, rm As ReMeasureData
        Dim unitCaption As String
        ' The item layout is looked up by the upper-cased item ident of the selected unit.
        ' RefreshDataList uses the same key, so cmbData rows line up with these rows.
        Dim piinfo As ProcItemInfo = pdInfo.ProcItemData(flowInfo.UnitItemIdent(cmbUnit.SelectedIndex).ToUpper)

        If DisableUnit2.GetDisableUnit(cmbUnit.SelectedIndex) = 0 Then
            unitCaption = cmbUnit.SelectedIndex.ToString & "." & flowInfo.UnitTitle(cmbUnit.SelectedIndex)
        Else
            unitCaption = "*" & cmbUnit.SelectedIndex.ToString & "." & flowInfo.UnitTitle(cmbUnit.SelectedIndex)
        End If
        g.DrawString(unitCaption, Me.Font, New SolidBrush(Color.Black), 10, 10)

        Dim backPen As New Pen(Color.Black)
        backPen.DashStyle = Drawing2D.DashStyle.Solid

        ' データリスト表示
        For index = 0 To piinfo.DataCount - 1
            g.DrawString(piinfo.datainfo(index).Title, Me.Font, New SolidBrush(Color.Black), 10, rectInner.Top + (index * itemCharHeight) + 3 + 1)
        Next

        If EnableEvents = False Then
            backPen.Dispose()
            Exit Sub
        End If
        ' An empty cmbData means the unit has no data items, so only the caption and labels are
        ' drawn.
        If cmbData.Items.Count = 0 Then
            backPen.Dispose()
            Exit Sub
        End If

        ' 描画
        For index = 0 To rectInner.Width \ magnificationX - 1
            If index + scrollValue >= rmData.Count Then
                Exit For
            End If
            rm = rmData(index + scrollValue)

            For diIt = 0 To piinfo.DataCount - 1
                If (itemWidth > 1) Then
                    '!!workaround
                    If (rectInner.Right <= rectInner.Left + (index * itemWidth)) Then
                        dWidth = rectInner.Right - (rectInner.Left + (index * itemWidth))
                    Else
                        dWidth = itemWidth - 1
                    End If
                    g.FillRectangle(New SolidBrush(JColor(rm.DataJudge(cmbUnit.SelectedIndex, diIt))), _
                                    rectInner.Left + (index * itemWidth), _
                                    rectInner.Top + (diIt * itemCharHeight) + 1, _
                                    dWidth, _
                                    itemCharHeight)
                    If (rectInner.Left + ((index + 1) * itemWidth) - 1) < rectInner.Right Then
                        g.DrawLine(New Pen(JFrameColor(rm.DataJudge(cmbUnit.SelectedIndex, diIt))), _
                                   rectInner.Left + ((index + 1) * itemWidth) - 1, _
                                   rectInner.Top + (diIt * itemCharHeight), _
                                   rectInner.Left + ((index + 1) * itemWidth) - 1, _
                                   rectInner.Top + ((diIt + 1) * itemCharHeight))
                    End If
                    g.DrawLine(New Pen(JFrameColor(rm.DataJudge(cmbUnit.SelectedIndex, diIt))), _
                               rectInner.Left + (index * itemWidth), _
                               rectInner.Top + ((diIt + 1) * itemCharHeight), _
                               rectInner.Left + (index * itemWidth) - 1 + dWidth, _
                               rectInner.Top + ((diIt + 1) * itemCharHeight))
                Else
                    g.FillRectangle(New SolidBrush(JColor(rm.DataJudge(cmbUnit.SelectedIndex, diIt))), _
                                    rectInner.Left + (index * magnificationX), _
                                    rectInner.Top + (diIt * itemCharHeight) + 1, _
                                    itemWidth, _
                                    itemCharHeight)
                End If
            Next
        Next

        If (itemWidth > 1) Then
            index = rectInner.Width \ magnificationX
            ' Same partial trailing column as in the unit grid, but this one also draws the right
            ' edge line when it falls inside rectInner.
            If (index + scrollValue < rmData.Count) And (index > 0) Then
                rm = rmData(index + scrollValue)
                For diIt = 0 To piinfo.DataCount - 1
                    '!!workaround
                    diWidth = rectFrame.Right - rectInner.Right
                    g.FillRectangle(New SolidBrush(JColor(rm.DataJudge(cmbUnit.SelectedIndex, diIt))), _
                                    rectInner.Left + (index * itemWidth), _
                                    rectInner.Top + (diIt * itemCharHeight) + 1, _
                                    diWidth, _
                                    itemCharHeight)
                    If (rectInner.Left + ((index + 1) * itemWidth) - 1) < rectInner.Right Then
                        g.DrawLine(New Pen(JFrameColor(rm.DataJudge(cmbUnit.SelectedIndex, diIt))), _
                                   rectInner.Left + ((index + 1) * itemWidth) - 1, _
                                   rectInner.Top + (diIt * itemCharHeight), _
                                   rectInner.Left + ((index + 1) * itemWidth) - 1, _
                                   rectInner.Top + ((diIt + 1) * itemCharHeight))
                    End If
                    g.DrawLine(New Pen(JFrameColor(rm.DataJudge(cmbUnit.SelectedIndex, diIt))), _
                               rectInner.Left + (index * itemWidth), _
                               rectInner.Top + ((diIt + 1) * itemCharHeight), _
                               rectInner.Left + (index * itemWidth) - 1 + diWidth, _
                               rectInner.Top + ((diIt + 1) * itemCharHeight))
                Next
            End If
        End If

        ' The selection lines follow cmbData.SelectedIndex directly, because every data row of the
        ' unit is drawn without scrolling.
        g.DrawLine(backPen, _
                   0, _
                   rectInner.Top + 1 + (cmbData.SelectedIndex * itemCharHeight) - 1, _
                   rectFrame.Right, _
                   rectInner.Top + 1 + (cmbData.SelectedIndex * itemCharHeight) - 1)
        g.DrawLine(backPen, _
                   0, _
                   rectInner.Top + 1 + (cmbData.SelectedIndex * itemCharHeight) + itemCharHeight - 1, _
                   rectFrame.Right, _
                   rectInner.Top + 1 + (cmbData.SelectedIndex * itemCharHeight) + itemCharHeight - 1)
        backPen.Dispose()
    End Sub

    ''' <summary>
    ''' Plots the selected unit/data value of each visible record as a point on a vertical scale,
    ''' and adds a histogram of all records to the right of the frame. The scale runs from
    ''' rangeMeasureHigh at the top to rangeMeasureLow at the bottom of rectInner.
    ''' </summary>
    Private Sub DrawDataTrendgraph(ByVal g As Graphics)
        ' ** 　・グラフ上、測定値などの罫線
        If (rmData.Count = 0) Or (cmbData.Items.Count = 0) Then
            Exit Sub
        End If

        Dim i As Int32

        Dim piinfo As ProcItemInfo = pdInfo.ProcItemData(flowInfo.UnitItemIdent(cmbUnit.SelectedIndex).ToUpper()) ' ProcItemNameのuppercase処理
        Dim sf As StringFormat
        Dim tWidth, tHeight As Single
        Dim rangeWidth As Single
        Dim centerMeasure As Double
        Dim judgeUL As Double
        Dim judgeLL As Double
        Dim rangeMeasureLow As Double
        Dim rangeMeasureHigh As Double
        Dim plotMeasure As Double
        Dim histMeasure As Double
        Dim rangeMeasureHalf As Int32
        Dim gridCount As Int32
        Dim rangeMeasure As Double
        Dim fontTrendgraph As Font
        Dim rectSelection As Rectangle
        Dim rectHistogram As Rectangle
        Dim basePen As Pen
        Dim gridPen As Pen
        Dim str As String
        Dim index As Int32
        Dim rm As ReMeasureData
        Dim histList() As histData

        Dim gridValue As Double
        Dim gridIndex As Int32
        Dim gridLast As Int32
        Dim histIndex As Int32
        Dim histWidth As Int32
        Dim histHeight As Int32
        Dim histRate As Int32, histMaxCount As Int32, histMax As Double, histMin As Double, histStep As Double
        Dim histSummaryX As Single
        Dim histSummaryY As Single

        If EnableEvents = False Then
            Exit Sub
        End If

        ' The maximum comes from flowInfo's default indexed property and the minimum from DataMin,
        ' both for the current unit and data selection.
        histMax = flowInfo(cmbUnit.SelectedIndex, cmbData.SelectedIndex)
        histMin = flowInfo.DataMin(cmbUnit.SelectedIndex, cmbData.SelectedIndex)
        ' A span over 5 is padded by a tenth of the span (at least 1) at both ends. Each end is
        ' then snapped to a multiple of a power of ten and stepped outward until it covers the
        ' data.
        If (histMax - histMin) > 5 Then
            gridCount = 5
            rangeMeasureHalf = Math.Max(1, (histMax - histMin) / 10)
            rangeMeasureHigh = ToRoundUp(histMax + rangeMeasureHalf, 0)
            rangeMeasureLow = ToRoundUp(histMin - rangeMeasureHalf, 0)
            ' The power of ten comes from the value's own digit count. A high of 131 gives
            ' 10^CInt(log10(130)) = 100, and 131 - (131 Mod 100) = 100. For a negative value, Mod
            ' keeps the dividend's sign, so this moves it toward zero.
            rangeMeasureHigh -= rangeMeasureHigh Mod (Math.Pow(10, CInt(Math.Log10(Math.Max(1, Math.Abs(rangeMeasureHigh) - 1)))))
            rangeMeasureLow -= rangeMeasureLow Mod (Math.Pow(10, CInt(Math.Log10(Math.Max(1, Math.Abs(rangeMeasureLow) - 1)))))
            ' Continuing the example with a maximum of 120, 100 is below it, so 10^CInt(log10(99))
            ' = 100 is added once and the top becomes 200.
            Do While (rangeMeasureHigh < histMax)
                rangeMeasureHigh += Math.Pow(10, CInt(Math.Log10(Math.Max(1, Math.Abs(rangeMeasureHigh) - 1))))
            Loop
            Do While (rangeMeasureLow > histMin)
                rangeMeasureLow -= Math.Pow(10, CInt(Math.Log10(Math.Max(1, Math.Abs(rangeMeasureLow) - 1))))
            Loop
        Else
            ' Small spans get fixed margins of 3 above and 2 below instead of proportional
            ' padding.
            gridCount = 5
            rangeMeasureHigh = ToRoundUp(histMax + 3, 0)
            rangeMeasureLow = ToRoundUp(histMin - 2, 0)
        End If
        rangeMeasure = rangeMeasureHigh - rangeMeasureLow
        fontTrendgraph = New Font(Me.Font.Name, 8, FontStyle.Regular)
        sf = New StringFormat()
        sf.Alignment = StringAlignment.Far

        tHeight = g.MeasureString("A", fontTrendgraph).Height     '// データの高さ
        rangeWidth = 95             '// データの幅

        str = piinfo.datainfo(cmbData.SelectedIndex).Title
        g.DrawString(str, Me.Font, New SolidBrush(Color.Black), 10, 10)

        rectHistogram = New Rectangle(rectFrame.Left + rectFrame.Width + 10, rectFrame.Top + 1, 135, rectInner.Height)
        rectSelection = New Rectangle(rectHistogram.Left - 1, rectFrame.Top, rectHistogram.Width + 2, rectFrame.Height)

        ' gridValue is measurement units per pixel. With a range of 200 over 400 pixels it is 0.5,
        ' so a value 50 below the top lands 100 pixels down.
        gridValue = rangeMeasure / rectInner.Height

        basePen = New Pen(Color.Black)
        basePen.DashStyle = Drawing2D.DashStyle.Solid
        gridPen = New Pen(Color.Black)
        gridPen.DashStyle = Drawing2D.DashStyle.Dash

        ' 外枠の描画
        g.DrawRectangle(basePen, rectSelection.Left, rectSelection.Top, rectSelection.Width, rectSelection.Height)

        ' 目盛りの中実線
        For i = 0 To gridCount
            ' Five intervals give six labels from high to low, right-aligned in a column 180
            ' pixels wide (rangeWidth * 2 - 10). Each label is raised by a third of the text
            ' height so it centres on its tick.
            g.DrawString(ToHalfAdjust(rangeMeasureHigh - (rangeMeasure / gridCount * i), 4), _
                         fontTrendgraph, New SolidBrush(Color.Black), New RectangleF(0, rectFrame.Top - tHeight / 3 + ((rectInner.Height / gridCount) * i), rangeWidth * 2 - 10, tHeight), sf)
            g.DrawLine(basePen, _
                       rectFrame.Left - 5, _
                       CInt(rectFrame.Top + ((rectInner.Height / gridCount) * i)), _
                       rectFrame.Left, _
                       CInt(rectFrame.Top + ((rectInner.Height / gridCount) * i)))
        Next

        ' 目盛りの破線
        gridPen.Color = Color.LightGray
        ' Dashed guide lines start at i = 1 because the top edge is already covered by the frame.
        For i = 1 To gridCount
            g.DrawLine(gridPen, _
                       rectFrame.Left + 1, _
                       CInt(rectFrame.Top + ((rectInner.Height / gridCount) * i)), _
                       rectFrame.Right, _
                       CInt(rectFrame.Top + ((rectInner.Height / gridCount) * i)))
        Next

        gridPen.Color = Color.Gray
        g.DrawRectangle(basePen, rectFrame.Left, rectFrame.Top, rectFrame.Width, itemCharHeight * unitMax)

        ' データ
        rm = rmData(CInt(numDataIndex.Value))
        centerMeasure = rm.Data(cmbUnit.SelectedIndex, cmbData.SelectedIndex)
        tWidth = g.MeasureString(ToHalfAdjust(centerMeasure, 4), fontTrendgraph).Width

        ' The y formula also scales by unitDataHeight and adds half of it rounded up. It matches
        ' the one used for the plotted points, so the label lines up with that record's point.
        index = CInt(rectFrame.Top + ((rangeMeasureHigh - centerMeasure) / gridValue) * unitDataHeight + (unitDataHeight + 1) \ 2)
        g.FillRectangle(New SolidBrush(JColor(rm.PreJudge)), CInt(rangeWidth * 2 - 10 - tWidth), CInt(index - tHeight / 2), CInt(tWidth), CInt(tHeight))
        g.DrawRectangle(New Pen(JFrameColor(rm.PreJudge)), CInt(rangeWidth * 2 - 10 - tWidth), CInt(index - tHeight / 2), CInt(tWidth), CInt(tHeight))

        g.DrawString(ToHalfAdjust(centerMeasure, 4), fontTrendgraph, New SolidBrush(Color.Black), New RectangleF(0, index - tHeight / 3, rangeWidth * 2 - 10, tHeight), sf)
        g.DrawLine(basePen, rectFrame.Left - 5, index, rectFrame.Left, index)

        ' データ中央
        gridPen.Color = Color.Gray
        ' A gray line runs from the left edge to the centre of the selected column, clamped to the
        ' range 0 to rectFrame.Width.
        g.DrawLine(gridPen, rectInner.Left, index, rectInner.Left + Math.Min(Math.Max(DispRemeasDataPosisionX * magnificationX + itemWidth \ 2, 0), rectFrame.Width), index)
        '   最大値です
        judgeUL = flowInfo.JudgeUpper(cmbUnit.SelectedIndex, cmbData.SelectedIndex)
        judgeLL = flowInfo.JudgeLower(cmbUnit.SelectedIndex, cmbData.SelectedIndex)
        ' A limit line's y is clamped to between -10 and Bottom + 10 before the CInt conversion.
        ' Lines outside rectInner are not drawn at all.
        index = CInt(Math.Min(rectInner.Bottom + 10, Math.Max(-10, rectInner.Top + ((rangeMeasureHigh - judgeUL) / gridValue))))
        If (index >= rectInner.Top) And (index <= rectInner.Bottom) Then
            ' For the upper limit, orange goes above and green on the row below. The lower limit
            ' reverses this, so green is always on the in-range side.
            g.DrawLine(New Pen(Color.Orange), rectInner.Left, index - 1, rectInner.Right, index - 1)
            g.DrawLine(New Pen(Color.LightGreen), rectInner.Left, index, rectInner.Right, index)
        End If
        ' 最小値
        index = CInt(Math.Min(rectInner.Bottom + 10, Math.Max(-10, rectInner.Top + ((rangeMeasureHigh - judgeLL) / gridValue))))
        If (index >= rectInner.Top) And (index <= rectInner.Bottom) Then
            g.DrawLine(New Pen(Color.Orange), rectInner.Left, index, rectInner.Right, index)
            g.DrawLine(New Pen(Color.LightGreen), rectInner.Left, index - 1, rectInner.Right, index - 1)
        End If

        ' ヒストグラムです
        histRate = 100
        ReDim histList(histRate)
        histMaxCount = 0
        histStep = rangeMeasure / (histRate + 1)

        ' Only the visible records are plotted. Each point is offset by half a cell, so it sits in
        ' the middle of its column in the judgement grids.
        For index = 0 To rectInner.Width \ magnificationX - 1
            If index + scrollValue >= rmData.Count Then
                Exit For
            End If
            rm = rmData(index + scrollValue)
            plotMeasure = rm.Data(cmbUnit.SelectedIndex, cmbData.SelectedIndex)
            histIndex = CInt(rectFrame.Top + ((rangeMeasureHigh - plotMeasure) / gridValue) * unitDataHeight + (unitDataHeight + 1) \ 2)
            g.FillRectangle(New SolidBrush(JColor(rm.PreJudge)), _
                            rectInner.Left + (index * magnificationX) + (itemWidth \ 2), _
                            histIndex, _
                            unitDataWidth, _
                            unitDataHeight)
            g.DrawRectangle(New Pen(JFrameColor(rm.PreJudge)), _
                            rectInner.Left + (index * magnificationX) + (itemWidth \ 2) - 1, _
                            histIndex - 1, _
                            unitDataWidth + 1, _
                            unitDataHeight + 1)
        Next
        ' ヒストグラム情報取得
        For index = 0 To rmData.Count - 1
            rm = rmData(index)
            histMeasure = rm.Data(cmbUnit.SelectedIndex, cmbData.SelectedIndex)

            histIndex = CInt(Math.Floor((rangeMeasureHigh - histMeasure) / histStep))
            ' Values above the top, and values at or below the bottom (which reach bucket 101),
            ' are left out of the histogram.
            If (histIndex >= 0) And (histIndex <= histRate) Then
                Select Case rm.PreJudge
                    Case JUDGE_KIND.OK
                        histList(histIndex).OK += 1
                        Exit Select
                    Case JUDGE_KIND.UC
                        histList(histIndex).UC += 1
                        Exit Select
                    ' Anything other than OK or UC is counted as NG.
                    Case Else   ' JUGE_KIND.MG JUDGE_KIND.NG, Judge_kind.LG
                        histList(histIndex).NG += 1
                        Exit Select
                End Select
                histList(histIndex).Summary += 1
                ' histMaxCount is the fullest bucket, used to scale bar lengths so that bucket
                ' fills the 135-pixel width.
                If histMaxCount < histList(histIndex).Summary Then
                    histMaxCount = histList(histIndex).Summary
                End If
            End If
        Next
        ' ヒストグラム描画
        histSummaryX = CSng(rectHistogram.Width / histMaxCount)
        histSummaryY = CSng(rectHistogram.Height / histRate)
        For gridIndex = 0 To histRate
            If histList(gridIndex).Summary <> 0 Then
                gridLast = rectHistogram.Left
                ' Bucket k is drawn k * histSummaryY pixels below the histogram top, one pixel
                ' shorter than the bucket pitch, which leaves a gap between bars.
                index = CInt(rectHistogram.Top + Math.Floor(CSng(histSummaryY * (gridIndex))))

                histWidth = 0
                histHeight = CInt(Math.Floor(CSng(histSummaryY - 1)))
                gridLast += histWidth

                ' Each bar stacks OK, NG and UC segments from left to right. Widths are rounded
                ' up, so any nonzero count shows at least one pixel.
                histWidth = CInt(Math.Ceiling(CSng(histSummaryX * histList(gridIndex).OK)))
                g.FillRectangle(New SolidBrush(JColor(JUDGE_KIND.OK)), gridLast, index, histWidth, histHeight)
                gridLast += histWidth

                histWidth = CInt(Math.Ceiling(CSng(histSummaryX * histList(gridIndex).NG)))
                g.FillRectangle(New SolidBrush(JColor(JUDGE_KIND.NG)), gridLast, index, histWidth, histHeight)
                gridLast += histWidth

                histWidth = CInt(Math.Ceiling(CSng(histSummaryX * histList(gridIndex).UC)))
                g.FillRectangle(New SolidBrush(JColor(JUDGE_KIND.UC)), gridLast, index, histWidth, histHeight)
            End If
        Next
        ' The label shows the highlighted record's value to four decimals, matching the text drawn
        ' beside the axis.
        lblValue.Text = centerMeasure.ToString("0.0000")

        basePen.Dispose()
        gridPen.Dispose()
        fontTrendgraph.Dispose()
        sf.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the two vertical lines that frame the selected record column
    ''' (DispRemeasDataPosisionX). Each line is skipped when it falls outside the inner width.
    ''' </summary>
    Private Sub DrawSelection(ByVal g As Graphics)
        Dim gridPen As New Pen(Color.Black)
        Dim index As Int32
        gridPen.DashStyle = Drawing2D.DashStyle.Solid

        index = DispRemeasDataPosisionX * magnificationX

        If ((index - 1 >= 0) And (index - 1 <= rectInner.Width)) Then
            ' The line drops to a fixed y below the last unit row: itemCharHeight * (unitMax + 1)
            ' + 25.
            g.DrawLine(gridPen, rectInner.Left + index - 1, rectFrame.Top, rectInner.Left + index - 1, itemCharHeight * (unitMax + 1) + 25)
        End If
        If (index + itemWidth >= 0) And (index + itemWidth <= rectInner.Width) Then
            ' For wide cells the right line lands on the cell's frame pixel, at itemWidth - 1. For
            ' narrow cells it sits just past the cell.
            If (itemWidth > 1) Then
                g.DrawLine(gridPen, rectInner.Left + index + itemWidth - 1, rectInner.Top, rectInner.Left + index + itemWidth - 1, itemCharHeight * (unitMax + 1) + 25)
            Else
                g.DrawLine(gridPen, rectInner.Left + index + itemWidth, rectInner.Top, rectInner.Left + index + itemWidth, itemCharHeight * (unitMax + 1) + 25)
            End If
        End If
        gridPen.Dispose()
    End Sub

    ''' <summary>
    ''' Maps a judgement to its fill colour: light green for OK, gray for UC and red for every other
    ''' kind. The grids, points and histogram all use it.
    ''' </summary>
    Private Function JColor(ByVal j As JUDGE_KIND) As System.Drawing.Color
        Dim result As System.Drawing.Color
        Select Case j
            Case JUDGE_KIND.OK
                result = Color.LightGreen
            Case JUDGE_KIND.UC
                result = Color.Gray
            Case Else   'JUDGE_KIND.MG JUDGE_KIND.NG, Judge_kind.LG
                result = Color.Red
        End Select
        Return result
    End Function

    ''' <summary>
    ''' Maps a judgement to its outline colour: green for OK, black for UC and red otherwise. It
    ''' pairs with JColor, so outlines stay darker than fills.
    ''' </summary>
    Private Function JFrameColor(ByVal j As JUDGE_KIND) As System.Drawing.Color
        Dim result As System.Drawing.Color
        Select Case j
            Case JUDGE_KIND.OK
                result = Color.Green
            Case JUDGE_KIND.UC
                result = Color.Black
            Case Else   'JUDGE_KIND.MG JUDGE_KIND.NG, Judge_kind.LG
                result = Color.Red
        End Select
        Return result
    End Function

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Adding Panel1 to the new page's controls moves it there, because a control can have only
        ' one parent. The graph panel therefore follows whichever tab is shown.
        Me.TabControl1.TabPages(Me.TabControl1.SelectedIndex).Controls.Add(Me.Panel1)

        ' Summary以外は非表示
        Me.btnCSVSave.Enabled = IIf(Me.TabControl1.SelectedIndex = 2, True, False)

        Select Case Me.TabControl1.SelectedIndex
            Case 0
                Me.ListViewFlow.BringToFront()
            Case 1
                Me.ListViewUnit.BringToFront()
            Case 2
                Me.ListViewData.BringToFront()
        End Select
    End Sub

    Private Sub cmbUnit_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) _
        Handles cmbUnit.MouseDown
    End Sub

    ''' <summary>
    ''' This handler also runs on vScrGraph scrolling. The data list is refilled before repainting
    ''' because the drawing routines read cmbData.
    ''' </summary>
    Private Sub cmbUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUnit.SelectedIndexChanged, vScrGraph.ValueChanged
        If EnableEvents = False Then
            Exit Sub
        End If

        RefreshDataList()
        Me.pictGraph.Refresh()
        UpdateListViewUnit(cmbUnit.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Refills cmbData with the data item titles of the selected unit and selects the first one.
    ''' That selection fires listData_SelectedIndexChanged, which repaints and updates the data list
    ''' view.
    ''' </summary>
    Private Sub RefreshDataList()
        Dim nIndex, index As Int32
        Dim piinfo As ProcItemInfo

        ' 単位
        nIndex = cmbUnit.SelectedIndex

        ' データ
        cmbData.Items.Clear()
        piinfo = pdInfo.ProcItemData(flowInfo.UnitItemIdent(nIndex).ToUpper)
        For index = 0 To piinfo.DataCount - 1
            cmbData.Items.Add(piinfo.datainfo(index).Title)
        Next

        If cmbData.Items.Count > 0 Then
            cmbData.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Takes the image name of the record chosen by numDataIndex and hands it to TestMeasure with a
    ''' zero code and an unallocated array.
    ''' </summary>
    Private Sub btnRemeasure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim firstErrorCode() As Int32
        Dim ncode As Int32
        Dim fileName As String

        fileName = rmData(CInt(numDataIndex.Value)).MeasureImageName

        ncode = 0
        TestMeasure(fileName, ncode, firstErrorCode)
    End Sub

    ' ワークディレクトリ以降のショートカットファイル名を返す
    Private Function GetShortcutFilename(ByVal path As String) As String
        Dim ret = ""

        ' When the work path is anything but "\", every occurrence of it is removed. For example,
        ' a work path W and a path W & "\img.bmp" give "\img.bmp".
        If FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.Work) <> "\" Then
            ret = path.Replace(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.Work), "")
        Else
            ' Workディレクトリ直下の場合、先頭の「\」を削除する
            If path.Length > 1 Then
                ' Paths of length 0 or 1 fall through and give an empty string.
                ret = path.Substring(1)
            End If
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Reacts to a data item change by repainting the graph and refreshing the data list view for
    ''' that unit/item pair.
    ''' </summary>
    Private Sub listData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbData.SelectedIndexChanged
        If EnableEvents = False Then
            Exit Sub
        End If

        Me.pictGraph.Refresh()
        UpdateListViewData(cmbUnit.SelectedIndex, cmbData.SelectedIndex)
    End Sub

    ' VScrBar.ValueChangedで行う
    Private Sub scrH_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If EnableEvents = False Then
            Exit Sub
        End If

        Me.pictGraph.Refresh()
    End Sub
End Class
