''' <summary>
''' Draws a score histogram into a bitmap and shows it as the PictureBox image, comparing scores of
''' NG samples against scores of OK samples. The caller fills the public score arrays, counts, range
''' and label texts, and the Paint handler turns them into bins, bars, a threshold line and axis
''' labels. Once both counts are at least 1, each repaint rebuilds the whole bitmap from these
''' fields. The imageSet flag ties the Paint handler to its own image assignment so that the repaint
''' this assignment causes does not draw again.
''' </summary>
Public Class ChartHistogram

    ''' <summary>
    ''' Number of entries read from both NGscoreNG and nonNGScoreNG, so both arrays need at least
    ''' this many elements.
    ''' </summary>
    Public ngDataCnt As Integer
    ''' <summary>
    ''' Number of entries read from nonNGScoreOK.
    ''' </summary>
    Public okDataCnt As Integer
    Public NGscoreNG() As Double
    Public nonNGScoreNG() As Double
    Public nonNGScoreOK() As Double
    ''' <summary>
    ''' scoreMin and scoreMax span the horizontal axis; bins, the threshold line and the dashed line
    ''' are all placed within this range.
    ''' </summary>
    Public scoreMax As Double
    Public scoreMin As Double
    Public MinNGscore As Double
    Public MaxOKscore As Double
    ''' <summary>
    ''' When False, nonNGScoreNG values are also counted into the green OK bars.
    ''' </summary>
    Public imageWise As Boolean
    Public scoreThresh As Double
    Public txtThresh As String
    Public txtCount As String
    Public txtScore As String
    ''' <summary>
    ''' Set just before the new bitmap is assigned, so the Paint event that the assignment raises is
    ''' skipped instead of endlessly redrawing.
    ''' </summary>
    Private imageSet As Boolean

    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
        If imageSet Then
            imageSet = False
            Exit Sub
        End If
        ' Nothing is drawn unless there is at least one NG and one OK sample.
        If ngDataCnt < 1 Or okDataCnt < 1 Then Exit Sub

        Dim gScoreGraph As Bitmap = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim graphics2 As Graphics = System.Drawing.Graphics.FromImage(gScoreGraph)
        Dim pen_gLine As New System.Drawing.Pen(System.Drawing.Color.White, 1)
        Dim font_Graph As System.Drawing.Font = New System.Drawing.Font("Meiry UI", 12, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))

        ' Left margin for the count labels; x_min is actually the top margin, used as a vertical
        ' offset.
        Dim x_start As Integer = 36
        Dim x_min As Integer = 10
        Dim x_len As Integer = PictureBox1.Width - 46
        Dim y_len As Integer = PictureBox1.Height - 40

        graphics2.DrawRectangle(pen_gLine, x_start - 1, x_min - 1, x_len + 1, y_len + 1)

        ' One bin per sample, capped at one bin per pixel: 30 NG plus 70 OK samples in a 446-pixel
        ' box (x_len 400) give 100 bins, while 1000 samples give 400.
        Dim dataNum As Integer = Math.Min(ngDataCnt + okDataCnt, x_len) 'Chart Width より大きい場合は、ヒストグラムの姿が大きく変るため
        Dim okCounter(dataNum) As Integer
        Dim ngCounter(dataNum) As Integer

        Dim maxCntEx As Integer = 0

        For i = 0 To dataNum - 1

            ' Bins split scoreMin to scoreMax into equal widths. The upper edge is widened by
            ' 0.0001 so a score equal to scoreMax still lands in the last bin.
            Dim minScore As Double = (scoreMax - scoreMin) / dataNum * i + scoreMin
            Dim maxScore As Double = (scoreMax - scoreMin) / dataNum * (i + 1) + scoreMin + 0.0001

            ngCounter(i) = 0
            For j = 0 To ngDataCnt - 1
                If NGscoreNG(j) >= minScore And NGscoreNG(j) < maxScore Then
                    ngCounter(i) += 1
                End If
            Next
            ' maxCntEx is the tallest bar over both classes and scales every bar height.
            If maxCntEx < ngCounter(i) Then
                maxCntEx = ngCounter(i)
            End If

            okCounter(i) = 0
            For j = 0 To okDataCnt - 1
                If nonNGScoreOK(j) >= minScore And nonNGScoreOK(j) < maxScore Then
                    okCounter(i) += 1
                End If
            Next
            If imageWise = False Then
                For j = 0 To ngDataCnt - 1
                    If nonNGScoreNG(j) >= minScore And nonNGScoreNG(j) < maxScore Then
                        okCounter(i) += 1
                    End If
                Next
            End If
            If maxCntEx < okCounter(i) Then
                maxCntEx = okCounter(i)
            End If
        Next

        ' Positions divide by scoreMax minus scoreMin, so with a zero or inverted range no bars or
        ' threshold line are drawn, only the axis labels.
        If scoreMax > scoreMin Then

            '''' 追加↓
            If MinNGscore < MaxOKscore Then
                Dim maxOKscoreEx As Integer = x_len * (MaxOKscore - scoreMin) / (scoreMax - scoreMin) + x_start
                Dim pen_OKscoreEx As New System.Drawing.Pen(Color.LightGreen, 1)
                pen_OKscoreEx.DashStyle = Drawing2D.DashStyle.Dash
                graphics2.DrawLine(pen_OKscoreEx, maxOKscoreEx, x_min, maxOKscoreEx, x_min + y_len)
                pen_OKscoreEx.Dispose()
            End If
            '''' 追加↑

            Dim rectPoint(dataNum + 2) As System.Drawing.Point
            Dim rectPoint2(dataNum + 2) As System.Drawing.Point
            For i = 0 To dataNum - 1
                Dim barWidth As Integer = CType(x_len / dataNum, Integer)

                ' Height is the bin count scaled to y_len. For example, 5 counts with maxCntEx 20
                ' and y_len 200 give 50 pixels, and the top sits at 200 - 50 + 10 = 160.
                Dim cnt As Integer = CInt(okCounter(i) * y_len / maxCntEx)
                Dim cnt2g As Integer = CInt(ngCounter(i) * y_len / maxCntEx)

                rectPoint(i).X = CType(i * x_len / dataNum + x_start, Integer)
                rectPoint(i).Y = CType(y_len - okCounter(i) * y_len / maxCntEx + x_min, Integer)

                rectPoint2(i).X = CType(i * x_len / dataNum + x_start, Integer)
                rectPoint2(i).Y = CType(y_len - ngCounter(i) * y_len / maxCntEx + x_min, Integer)

                ' Green OK bars are filled first, so coral NG bars cover them wherever both occupy
                ' a bin.
                graphics2.FillRectangle(Brushes.LightGreen, rectPoint(i).X, rectPoint(i).Y, barWidth, cnt)
                graphics2.FillRectangle(Brushes.LightCoral, rectPoint2(i).X, rectPoint2(i).Y, barWidth, cnt2g)
            Next
            'NG判定しきい値線を描画
            Dim thErdPosi As Integer = CType(x_len * (scoreThresh - scoreMin) / (scoreMax - scoreMin) + x_start, Integer)
            Dim pen_ErdLine As New System.Drawing.Pen(Color.Red, 2)
            graphics2.DrawLine(pen_ErdLine, thErdPosi, x_min, thErdPosi, x_min + y_len)
            graphics2.DrawString(txtThresh, font_Graph, Brushes.Red, thErdPosi, x_min + 3)
            graphics2.DrawString(scoreThresh.ToString("0.000"), font_Graph, Brushes.Red, thErdPosi, x_min + 23)
            pen_ErdLine.Dispose()
        End If
        ' Moves the origin to mid-height and rotates -90 degrees so the count caption reads bottom
        ' to top along the left edge.
        graphics2.TranslateTransform(0, x_min + y_len / 2 + 30)
        graphics2.RotateTransform(-90)
        graphics2.DrawString(txtCount, font_Graph, Brushes.White, 0, 6)
        graphics2.ResetTransform()

        graphics2.DrawString(txtScore, font_Graph, Brushes.White, x_start + x_len / 2 - 20, x_min + y_len + 3)


        Dim strFormat As StringFormat = New StringFormat()
        strFormat.Alignment = StringAlignment.Far
        ' Right-aligned so the maximum count and zero end just left of the plot frame.
        graphics2.DrawString(maxCntEx.ToString(), font_Graph, Brushes.White, x_start - 3, x_min, strFormat)
        graphics2.DrawString("0", font_Graph, Brushes.White, x_start - 3, x_min + y_len - 10, strFormat)

        graphics2.DrawString(scoreMin.ToString("0.000"), font_Graph, Brushes.White, x_start, x_min + y_len + 3)
        graphics2.DrawString(scoreMax.ToString("0.000"), font_Graph, Brushes.White, x_start + x_len - 35, x_min + y_len + 3)

        pen_gLine.Dispose()
        font_Graph.Dispose()
        strFormat.Dispose()
        graphics2.Dispose()
        ' The old image is kept and disposed only after the new one is assigned, so the PictureBox
        ' never holds a disposed bitmap.
        Dim oldImage As System.Drawing.Image = PictureBox1.Image
        imageSet = True
        PictureBox1.Image = gScoreGraph
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
End Class
