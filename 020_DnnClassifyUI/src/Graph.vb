' Draws quality graphs into a new bitmap the size of a PictureBox and then swaps that bitmap in.
' DrawHistory plots one per-iteration ratio series as dots joined by lines. DrawScoreHistgram
' plots overlapping OK and NG score histograms with a threshold line. Data comes either from an
' ActiveLearnProc or, when none is given, from NormalForm unit-data keys, and every caption comes
' from NormalForm.GetText. Both routines use the same frame: a 30-pixel left margin, a 10-pixel
' top margin, and a plot area 40 pixels narrower and 30 pixels shorter than the box.
Imports System.Drawing.Bitmap
Imports System.Drawing.Graphics
Imports System.Drawing.Color
Imports System.Drawing.Brushes
Imports System.Drawing.Pen
Imports System.Drawing.Drawing2D

Imports DnnClassify_UI.NormalForm

Public Module Graph
    ''' <summary>
    ''' dispHistoryType 0 plots the false-positive ratio, 1 plots classification accuracy, and any
    ''' other value plots segmentation success. With ALProc, the count comes from its progress
    ''' structure and the values come from getHistory with the same type index. Without it, both
    ''' come from NormalForm keys.
    ''' </summary>
    Public Sub DrawHistory(ByRef pictBox As PictureBox, ByRef form As NormalForm, ByVal dispHistoryType As Integer, _
                           Optional ByRef ALProc As ActiveLearnProc = Nothing)
        Dim bmp As New Bitmap(pictBox.Width, pictBox.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim myPenBlack As New Pen(Color.Black, 1)
        Dim myPenMagenta As New Pen(Color.DarkMagenta, 1)
        Dim fnt As New Font("MS UI Gothic", 9, FontStyle.Regular, GraphicsUnit.Point, 128)
        Dim pictMargin As Integer = 30
        Dim vertMargin As Integer = 10
        ' The remaining 10 pixels on the right and 20 below the frame hold the iteration-count
        ' label.
        Dim graphWid As Integer = pictBox.Width - 40
        Dim graphHgt As Integer = pictBox.Height - 30

        g.DrawRectangle(myPenBlack, pictMargin, vertMargin, graphWid, graphHgt)
        If dispHistoryType = 0 Then
            Dim falsePositiveRatioHistoryCnt As Integer
            If ALProc IsNot Nothing Then
                Dim ALProgress As New ActiveLearnProc.ACTIVE_LEARN_PROGRESS
                ' If the progress cannot be read, the count stays 0, so only the frame and labels
                ' are drawn.
                If ALProc.getActiveLearnProgress(ALProgress) Then
                    falsePositiveRatioHistoryCnt = ALProgress.intermOutput.falsePositiveRatioHistoryCnt
                End If
            Else
                falsePositiveRatioHistoryCnt = form.UnitDataN("activeLearnFPRHistoryCnt")
            End If
            If falsePositiveRatioHistoryCnt > 0 Then
                ' getHistory fills this buffer directly, and the plotting loop reads only its
                ' first count entries.
                Dim falsePositiveRatioHistory(1000) As Single
                If ALProc IsNot Nothing Then
                    ALProc.getHistory(falsePositiveRatioHistory, 0)
                Else
                    For i As Integer = 0 To falsePositiveRatioHistoryCnt - 1
                        ' The index is written to activeLearnHistoryID before each read of the
                        ' value key, pairing that read with entry i. The other two series use the
                        ' same order.
                        form.UnitDataN("activeLearnHistoryID") = i
                        falsePositiveRatioHistory(i) = form.UnitDataN("activeLearnFPRHistory")
                    Next i
                End If
                For i As Integer = 0 To falsePositiveRatioHistoryCnt - 1
                    ' The width is divided into count + 1 slots, leaving one empty slot on the
                    ' right. VB "/" divides in floating point and the assignment rounds. Example:
                    ' graphWid 400 and 3 points give steps of 100, so x = 30, 130, 230.
                    Dim xpos As Integer = i * graphWid / (falsePositiveRatioHistoryCnt + 1) + pictMargin
                    ' A value of 1 maps to the frame top and 0 maps to its bottom. With graphHgt
                    ' 200, 0.75 gives y = 200 - 150 + 10 = 60.
                    Dim ypos As Integer = graphHgt - falsePositiveRatioHistory(i) * graphHgt + vertMargin
                    ' The 5-pixel dot starts 2 pixels up and left of the point, so it is centred
                    ' on it.
                    g.FillEllipse(Brushes.Black, xpos - 2, ypos - 2, 5, 5)
                    ' Each point after the first is joined to its predecessor, whose coordinates
                    ' are recomputed with the same formula.
                    If 0 < i Then
                        Dim xpos0 As Integer = (i - 1) * graphWid / (falsePositiveRatioHistoryCnt + 1) + pictMargin
                        Dim ypos0 As Integer = graphHgt - falsePositiveRatioHistory(i - 1) * graphHgt + vertMargin
                        g.DrawLine(myPenBlack, xpos, ypos, xpos0, ypos0)
                    End If
                Next i
            End If
            Dim sf As New StringFormat(StringFormatFlags.DirectionVertical)
            ' The vertical caption sits in the left margin, starting 20 pixels below the frame
            ' top.
            g.DrawString(form.GetText("graphFaslsePositiveRatio"), fnt, Brushes.Black, pictMargin - 20, vertMargin + 20, sf)
            sf.Dispose()
            g.DrawString(form.GetText("graphIterationCount"), fnt, Brushes.Black, pictMargin + 150, vertMargin + graphHgt + 3)

        ElseIf dispHistoryType = 1 Then
            Dim defkindAccuracyHistoryCnt As Integer
            If ALProc IsNot Nothing Then
                Dim ALProgress As New ActiveLearnProc.ACTIVE_LEARN_PROGRESS
                If ALProc.getActiveLearnProgress(ALProgress) Then
                    defkindAccuracyHistoryCnt = ALProgress.intermOutput.defKindTestResult.defkindAccuracyHistoryCnt
                End If
            Else
                defkindAccuracyHistoryCnt = form.UnitDataN("activeLearnACCHistoryCnt")
            End If
            If defkindAccuracyHistoryCnt > 0 Then
                Dim defkindAccuracyHistory(1000) As Single
                If ALProc IsNot Nothing Then
                    ALProc.getHistory(defkindAccuracyHistory, 1)
                Else
                    For i As Integer = 0 To defkindAccuracyHistoryCnt - 1
                        form.UnitDataN("activeLearnHistoryID") = i
                        defkindAccuracyHistory(i) = form.UnitDataN("activeLearnACCHistory")
                    Next i
                End If
                For i As Integer = 0 To defkindAccuracyHistoryCnt - 1
                    Dim xpos As Integer = i * graphWid / (defkindAccuracyHistoryCnt + 1) + pictMargin
                    Dim ypos As Integer = graphHgt - defkindAccuracyHistory(i) * graphHgt + vertMargin
                    ' The accuracy series uses magenta dots and lines. The segmentation series
                    ' below uses black dots with magenta lines.
                    g.FillEllipse(Brushes.DarkMagenta, xpos - 2, ypos - 2, 5, 5)
                    If 0 < i Then
                        Dim xpos0 As Integer = (i - 1) * graphWid / (defkindAccuracyHistoryCnt + 1) + pictMargin
                        Dim ypos0 As Integer = graphHgt - defkindAccuracyHistory(i - 1) * graphHgt + vertMargin
                        g.DrawLine(myPenMagenta, xpos, ypos, xpos0, ypos0)
                    End If
                Next i
            End If
            Dim sf As New StringFormat(StringFormatFlags.DirectionVertical)
            g.DrawString(form.GetText("graphDefectClassificationAccuracy"), fnt, Brushes.Black, pictMargin - 20, vertMargin + 20, sf)
            sf.Dispose()
            g.DrawString(form.GetText("graphIterationCount"), fnt, Brushes.Black, pictMargin + 150, vertMargin + graphHgt + 3)
        Else
            Dim segSuccessRatioHistoryCnt As Integer
            If ALProc IsNot Nothing Then
                Dim ALProgress As New ActiveLearnProc.ACTIVE_LEARN_PROGRESS
                If ALProc.getActiveLearnProgress(ALProgress) Then
                    segSuccessRatioHistoryCnt = ALProgress.intermOutput.segmentSuccessRatioHistoryCnt
                End If
            Else
                segSuccessRatioHistoryCnt = form.UnitDataN("activeLearnSegHistoryCnt")
            End If
            If segSuccessRatioHistoryCnt > 0 Then
                Dim segSuccessRatioHistory(1000) As Single
                If ALProc IsNot Nothing Then
                    ALProc.getHistory(segSuccessRatioHistory, 2)
                Else
                    For i As Integer = 0 To segSuccessRatioHistoryCnt - 1
                        form.UnitDataN("activeLearnHistoryID") = i
                        segSuccessRatioHistory(i) = form.UnitDataN("activeLearnSegHistory")
                    Next i
                End If
                For i As Integer = 0 To segSuccessRatioHistoryCnt - 1
                    Dim xpos As Integer = i * graphWid / (segSuccessRatioHistoryCnt + 1) + pictMargin
                    Dim ypos As Integer = graphHgt - segSuccessRatioHistory(i) * graphHgt + vertMargin
                    g.FillEllipse(Brushes.Black, xpos - 2, ypos - 2, 5, 5)
                    If 0 < i Then
                        Dim xpos0 As Integer = (i - 1) * graphWid / (segSuccessRatioHistoryCnt + 1) + pictMargin
                        Dim ypos0 As Integer = graphHgt - segSuccessRatioHistory(i - 1) * graphHgt + vertMargin
                        g.DrawLine(myPenMagenta, xpos, ypos, xpos0, ypos0)
                    End If
                Next i
            End If
            Dim sf As New StringFormat(StringFormatFlags.DirectionVertical)
            g.DrawString(form.GetText("graphDefectSegmentationSuccess"), fnt, Brushes.Black, pictMargin - 20, vertMargin + 20, sf)
            sf.Dispose()
            g.DrawString(form.GetText("graphIterationCount"), fnt, Brushes.Black, pictMargin + 150, vertMargin + graphHgt + 3)
        End If
        ' The axis end labels are shared by all three series and match the 1-to-0 value mapping.
        g.DrawString("100", fnt, Brushes.Black, 0, vertMargin)
        g.DrawString("0", fnt, Brushes.Black, 0, vertMargin + graphHgt - 10)
        myPenBlack.Dispose()
        myPenMagenta.Dispose()
        fnt.Dispose()
        g.Dispose()
        ' The old image is disposed only after the new bitmap is assigned, so the PictureBox never
        ' holds a disposed image.
        Dim oldImage As System.Drawing.Image = pictBox.Image
        pictBox.Image = bmp
        If oldImage IsNot Nothing Then
            oldImage.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' NGscoreNG and nonNGScoreNG are read for indices below NGDataCnt, and nonNGScoreOK for
    ''' indices below OKDataCnt. When imageWise is False, nonNGScoreNG values are added to the OK
    ''' bars. imageWise also chooses the legend texts.
    ''' </summary>
    Public Sub DrawScoreHistgram(ByRef pictBox As PictureBox, ByRef form As NormalForm, _
                               ByRef NGscoreNG() As Double, ByRef nonNGScoreNG() As Double, ByRef nonNGScoreOK() As Double, _
                               ByVal scoreMax As Double, ByVal scoreMin As Double, _
                               ByVal MinNGscore As Double, ByVal MaxOKscore As Double, _
                               ByVal imageWise As Boolean)
        Dim NGdataCnt As Integer = form.UnitDataN("NGDataCnt")
        Dim OKdataCnt As Integer = form.UnitDataN("OKDataCnt")
        ' If either count is below 1, the routine returns before drawing and the current image
        ' stays.
        If NGdataCnt < 1 Or OKdataCnt < 1 Then
            Exit Sub
        End If
        Dim bmp As New Bitmap(pictBox.Width, pictBox.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim myPenBlack As New Pen(Color.Black, 1)
        Dim fnt As New Font("MS UI Gothic", 9, FontStyle.Regular, GraphicsUnit.Point, 128)
        Dim pictMargin As Integer = 30
        Dim vertMargin As Integer = 10
        Dim graphWid As Integer = pictBox.Width - 40
        Dim graphHgt As Integer = pictBox.Height - 30

        ' The frame sits one pixel outside the plot area so that bars touching the edges do not
        ' paint over it.
        g.DrawRectangle(myPenBlack, pictMargin - 1, vertMargin - 1, graphWid + 1, graphHgt + 1)

        Dim defCnt As Integer = NGdataCnt + OKdataCnt
        Dim histCnt As Integer = defCnt
        ' The bin count equals the total sample count, capped at the plot width in pixels.
        ' Example: 30 NG plus 50 OK samples with graphWid 400 give 80 bins, while 300 plus 200
        ' give 400 bins.
        If graphWid < defCnt Then
            histCnt = graphWid
        End If
        Dim histgramMax As Integer = 0
        Dim NGhistgram(histCnt) As Integer
        Dim OKhistgram(histCnt) As Integer
        For i As Integer = 0 To histCnt - 1
            Dim scoreStart As Double = (scoreMax - scoreMin) / histCnt * i + scoreMin
            ' The 0.0001 pad on the last bin puts a score equal to scoreMax into it. Inner edges
            ' do not overlap: with range 0 to 1 and 4 bins, bin 1 is [0.25, 0.5), so 0.5 counts
            ' in bin 2 only. Scores outside the range are not counted.
            Dim scoreEnd As Double = (scoreMax - scoreMin) / histCnt * (i + 1) + scoreMin + If(i = histCnt - 1, 0.0001, 0.0)
            NGhistgram(i) = 0
            For ngInd As Integer = 0 To NGdataCnt - 1
                If NGscoreNG(ngInd) >= scoreStart And NGscoreNG(ngInd) < scoreEnd Then
                    NGhistgram(i) = NGhistgram(i) + 1
                End If
            Next ngInd
            ' histgramMax tracks the tallest bin across both classes, so OK and NG bars share one
            ' vertical scale.
            If histgramMax < NGhistgram(i) Then
                histgramMax = NGhistgram(i)
            End If
            OKhistgram(i) = 0
            For ngInd As Integer = 0 To OKdataCnt - 1
                If nonNGScoreOK(ngInd) >= scoreStart And nonNGScoreOK(ngInd) < scoreEnd Then
                    OKhistgram(i) = OKhistgram(i) + 1
                End If
            Next ngInd
            If imageWise = False Then
                For ngInd As Integer = 0 To NGdataCnt - 1
                    If nonNGScoreNG(ngInd) >= scoreStart And nonNGScoreNG(ngInd) < scoreEnd Then
                        OKhistgram(i) = OKhistgram(i) + 1
                    End If
                Next ngInd
            End If
            If histgramMax < OKhistgram(i) Then
                histgramMax = OKhistgram(i)
            End If
        Next i

        ' When the score range is empty, the bars, dashed line and threshold are skipped, but the
        ' axis and legend labels are still drawn.
        If scoreMax > scoreMin Then
            ' The dashed line marks the highest OK score only when it lies above the lowest NG
            ' score, where the two classes overlap. Example: range 0 to 1, graphWid 400 and
            ' MaxOKscore 0.6 give x = 240 + 30 = 270.
            If (MinNGscore < MaxOKscore) Then
                Dim okMaxPosX As Integer = graphWid * (MaxOKscore - scoreMin) / (scoreMax - scoreMin) + pictMargin
                Dim penLine As New Pen(Color.LightGreen, 1)
                penLine.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                g.DrawLine(penLine, okMaxPosX, vertMargin, okMaxPosX, vertMargin + graphHgt)
                penLine.Dispose()
            End If
            Dim OKpoints(histCnt + 2) As Point
            Dim NGpoints(histCnt + 2) As Point

            For i As Integer = 0 To histCnt - 1
                ' The bar width is rounded, so 400 pixels over 80 bins gives bars 5 pixels wide.
                Dim barWidth As Integer = graphWid / histCnt
                Dim OKpointHeight As Integer = (OKhistgram(i) * graphHgt) / histgramMax
                Dim NGpointHeight As Integer = (NGhistgram(i) * graphHgt) / histgramMax
                OKpoints(i).X = i * graphWid / histCnt + pictMargin
                ' The bar top is the frame bottom minus the scaled count, and the height uses the
                ' same count, so every bar ends on the frame bottom.
                OKpoints(i).Y = graphHgt - (OKhistgram(i) * graphHgt) / histgramMax + vertMargin
                NGpoints(i).X = i * graphWid / histCnt + pictMargin
                NGpoints(i).Y = graphHgt - (NGhistgram(i) * graphHgt) / histgramMax + vertMargin
                g.FillRectangle(Brushes.LightGreen, OKpoints(i).X, OKpoints(i).Y, barWidth, OKpointHeight)
                ' NG bars are filled after OK bars, so where both are present the coral bar covers
                ' the green one.
                g.FillRectangle(Brushes.LightCoral, NGpoints(i).X, NGpoints(i).Y, barWidth, NGpointHeight)
            Next i
            ' The threshold from unit data is mapped with the same scale as the bins and labelled
            ' with three decimals beside its line.
            Dim thresh As Integer = graphWid * (form.UnitDataN("scoreThresh") - scoreMin) / (scoreMax - scoreMin) + pictMargin
            g.DrawLine(Pens.Red, thresh, vertMargin, thresh, vertMargin + graphHgt)
            g.DrawString(form.UnitDataN("scoreThresh").ToString("0.000"), fnt, Brushes.Red, thresh, vertMargin + 3)
        End If
        ' The vertical axis shows raw bin counts, from 0 at the bottom to histgramMax at the top.
        g.DrawString(histgramMax.ToString(), fnt, Brushes.Black, 0, vertMargin)
        g.DrawString("0", fnt, Brushes.Black, 0, vertMargin + graphHgt - 10)
        g.DrawString(scoreMin.ToString("0.000"), fnt, Brushes.Black, pictMargin, vertMargin + graphHgt + 3)
        ' The maximum score label is shifted 35 pixels left so it stays inside the box.
        g.DrawString(scoreMax.ToString("0.000"), fnt, Brushes.Black, pictMargin + graphWid - 35, vertMargin + graphHgt + 3)

        Dim textOK As String
        Dim textNG As String
        If imageWise = True Then
            textOK = form.GetText("histgramScoreOK0")
            textNG = form.GetText("histgramScoreNG0")
        Else
            textOK = form.GetText("histgramScoreOK1")
            textNG = form.GetText("histgramScoreNG1")
        End If
        ' The two legend texts sit just left and right of the plot centre, coloured like their
        ' bars.
        g.DrawString(textOK, fnt, Brushes.LightGreen, pictMargin + graphWid / 2 - 100, vertMargin + graphHgt + 3)
        g.DrawString(textNG, fnt, Brushes.LightCoral, pictMargin + graphWid / 2 + 0, vertMargin + graphHgt + 3)
        myPenBlack.Dispose()
        fnt.Dispose()
        g.Dispose()
        ' The new bitmap is swapped in before the old image is disposed, as in DrawHistory.
        Dim oldImage As System.Drawing.Image = pictBox.Image
        pictBox.Image = bmp
        If oldImage IsNot Nothing Then
            oldImage.Dispose()
        End If
    End Sub
End Module
