' Event handlers and helpers for a form that re-measures stored inspection images and compares
' each record's earlier verdict with its new one. The records in rmData, reached through the
' form's default indexer, feed the graph, the OK/NG tally tables and the numeric statistics table.
' Mouse clicks and scroll or zoom changes set scrollValue, magnificationX and DispRemeasreDataNo,
' which then pick the shown record and decide whether the send buttons are enabled. The send
' buttons move the current record's image into the OK or NG subfolder of remeasureFolder. After a
' move, the label, the graph and the button state are refreshed.
Option Strict Off
Imports FZ_CustomControl
Imports UnitDataControl

Partial Public Class FZ_AnalyzerForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

#Region "Report Rest Event"
    Private Sub numDataIndex_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numDataIndex.ValueChanged
        Try
            ' When EnableEvents is False this handler does nothing. This lets other code change
            ' numDataIndex without reloading the preview.
            If EnableEvents = False Then Return
            pictGraph.Refresh()
            ' A name starting with "LOG_" refers to a logged image by number rather than to a
            ' file. The rest of the name is parsed as an integer, saved to the temporary file
            ' tmp.ifz, and the page count and thumbnail are then read from that file.
            If Me(CInt(numDataIndex.Value)).MeasureImageName.IndexOf("LOG_") = 0 Then
                SaveImage(CInt(Me(CInt(numDataIndex.Value)).MeasureImageName.Replace("LOG_", "")), "tmp.ifz")
                ImagePageMax = ImageProc.GetImageCount("tmp.ifz")
                PictureBox1.Image = ImageProc.ThumbNailImage("tmp.ifz", DispImagePage, PictureBox1.Width, PictureBox1.Height)
            Else
                ImagePageMax = ImageProc.GetImageCount(Me(CInt(numDataIndex.Value)).MeasureImageName)
                PictureBox1.Image = ImageProc.ThumbNailImage(Me(CInt(numDataIndex.Value)).MeasureImageName, DispImagePage, PictureBox1.Width, PictureBox1.Height)
            End If
            SetLabelMeasureing()
            ' The page label is shown 1-based, while DispImagePage is 0-based, so page 0 of 3
            ' reads "1 / 3".
            lblImagePageNo.Text = (DispImagePage + 1).ToString & " / " & ImagePageMax.ToString
            ' Any exception from this body is caught and dropped, so a failing image load leaves
            ' the earlier thumbnail and labels in place.
            ControlSendButton()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub pictGraph_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictGraph.MouseUp
        ' Clicks to the right of the plot area, or above or below it, are ignored. Clicks to its
        ' left still pick a row but leave the selected record unchanged.
        If e.X > rectInner.Right Then Return
        If e.Y < rectInner.Y Or e.Y > rectInner.Bottom Then Return
        ' Each record takes magnificationX pixels of width. For example, with rectInner.Left = 100
        ' and magnificationX = 5, a click at X = 123 gives floor(23 / 5) = 4, so the record is 4 +
        ' scrollValue.
        Dim x As Integer = CInt(Math.Floor((e.X - rectInner.Left) / magnificationX))
        ' Rows are itemCharHeight pixels tall, and only rows 0 to unitMax - 1 are accepted.
        Dim y As Integer = CInt(Math.Floor((e.Y - rectInner.Top) / itemCharHeight))
        If y < 0 Or y >= unitMax Then Return

        If e.X >= rectInner.X Then
            DispRemeasreDataNo = x + scrollValue
        End If

        Select Case TabControl1.SelectedIndex
            Case 0 '画面判定
                ' On the flow tab the visible rows are offset by the vertical scrollbar, so y
                ' becomes an absolute unit number before the unit combo is set.
                y += vScrGraph.Value
                If DisableUnit2.GetDisableUnit(y) = 0 Then
                    If y < flowInfo.UnitCount And y >= 0 Then
                        cmbUnit.Text = y.ToString & "." & flowInfo.UnitTitle(y)
                    End If
                Else
                    If y < flowInfo.UnitCount And y >= 0 Then
                        ' A unit for which DisableUnit2.GetDisableUnit returns nonzero is written
                        ' with a leading "*" in the combo text.
                        cmbUnit.Text = "*" & y.ToString & "." & flowInfo.UnitTitle(y)
                    End If
                End If

            Case 1 '部品判定
                ' On the unit tab the row picks the data item directly, with no scroll offset.
                If y < cmbData.Items.Count And y >= 0 Then cmbData.SelectedIndex = y
        End Select

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' For a left button, the release point and the scroll offset at that moment are stored
            ' in StartRect and StartValue.
            StartRect = New Point
            StartRect.X = e.X
            StartRect.Y = e.Y
            StartValue = scrollValue
        End If

    End Sub
#End Region

#Region "Draw Paint"
    Private Sub FormMain_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ValueChanged()
    End Sub

    Private Sub cmbMagnification_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMagnification.SelectedIndexChanged
        Select Case cmbMagnification.SelectedIndex
            ' Maps the zoom choice to the pixels drawn per record. An index outside 0 to 6 keeps
            ' the previous magnificationX.
            Case 0 : magnificationX = 1
            Case 1 : magnificationX = 2
            Case 2 : magnificationX = 3
            Case 3 : magnificationX = 5
            Case 4 : magnificationX = 10
            Case 5 : magnificationX = 15
            Case 6 : magnificationX = 20
        End Select

        ValueChanged()
        pictGraph.Refresh()
    End Sub

    Private Sub ValueChanged()
        ' The graph area is the picture box width less 340 pixels. The inner width is then rounded
        ' down to a whole number of records.
        rectFrame.Width = pictGraph.Width - 340
        ' For example, a width of 1005 gives a frame of 665, and with magnificationX = 10 the
        ' inner width is 66 * 10 = 660, so 66 records are visible.
        rectInner.Width = (rectFrame.Width \ magnificationX) * magnificationX

        Try
            ' If all records fit on screen, the view scrolls back to the start.
            If rmData.Count < rectInner.Width \ magnificationX Then
                scrollValue = 0
                Return
            End If

            ' Otherwise the offset is clamped so the last visible record is the last one in
            ' rmData. With 100 records, 66 visible and scrollValue = 50, 116 > 100 gives
            ' scrollValue = 34.
            If rectInner.Width \ magnificationX + scrollValue > rmData.Count Then
                scrollValue = Math.Max(rmData.Count - rectInner.Width \ magnificationX, 0)
            End If
        Catch
        End Try
    End Sub

    Private Sub hScrGraph_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hScrGraph.ValueChanged
        ' The scrollbar value is used directly as the index of the first record drawn.
        scrollValue = hScrGraph.Value
        pictGraph.Refresh()
    End Sub
#End Region

#Region "Setup Unit"

    ''' <summary>
    ''' ユニットの設定確認／設定画面を開く
    ''' </summary>
    ''' <param name="Unitno">unitno.</param>
    ''' <remarks></remarks>
    Friend Sub OpenProcItem(ByVal Unitno As Integer)
        ' Opens the settings screen for one processing unit and then refreshes that unit's judge
        ' data.
        Try
            ' -1 is what cmbUnit.SelectedIndex returns when no unit is selected, so the callers'
            ' "nothing chosen" case ends here.
            If Unitno = -1 Then
                Exit Sub
            End If
            If Not FZ_PanDASupport.FZ_SharedClass.isOpenCameraSettings(Unitno) Then
                Return
            End If

            ' A nonzero result from SetupUnit counts as failure and shows an error box.
            ' RefreshJudgeData still runs after that.
            If SetupUnit(Unitno, 0) <> 0 Then
                Dim caption As String = GetText("ErrorTitle")
                Dim msg As String = GetText("ErrorFailedExec1") & vbCrLf & _
                                    GetText("ErrorFailedExec2")
                FZ_PanDASupport.FZ_SharedClass.ShowMsg(caption, msg, FZ_PanDASupport.ConfirmForm.BUTTON_TYPE.OK, False)
            End If

            flowInfo.RefreshJudgeData(Unitno, pdInfo)
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Button Click Evnet"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSetupOnSelectImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetupOnSelectImage.Click
        Try
            ' Measures the current record's image first, so the unit settings open against that
            ' image's results.
            Dim path As String = Me(CInt(numDataIndex.Value)).MeasureImageName

            ' As in the preview handler, a "LOG_" name is converted to its logged image number,
            ' and the integer form of TestMeasure is called.
            If path.IndexOf("LOG_") = 0 Then
                path = path.Replace("LOG_", "")
                TestMeasure(CInt(path), 0, Nothing)
            Else
                TestMeasure(path, 0, Nothing)
            End If
            OpenProcItem(cmbUnit.SelectedIndex)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSetupOnBaseImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetupOnBaseImage.Click
        Try
            ' Lets the user pick a base image from the save image folder, with RAMDISK as an extra
            ' root. The dialog opens at the last chosen BaseImagePath.
            Using dlg As New FZ_CustomControl.FileExplorer
                dlg.Filter = txtFilter
                dlg.FilterIndex = 0
                dlg.RootFolder = FZ_PanDASupport.FZ_SharedClass.GetFolderPath(FZ_PanDASupport.FZ_SharedClass.FOLDERNAME.SAVEIMAGE)
                dlg.SelectedFolder = BaseImagePath     '起動時フォルダ
                dlg.ExSupportFolder = New String() {"RAMDISK"}
                dlg.SelectedFile = IO.Path.GetFileName(BaseImagePath)        '起動時ファイル名
                dlg.PreviewEnabled = True
                dlg.ModeOpen = True         'ファイル選択画面表示
                If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' Only a confirmed choice replaces BaseImagePath, measures it and opens the
                    ' unit settings. Cancelling changes nothing.
                    BaseImagePath = IO.Path.Combine(dlg.SelectedFolder, dlg.SelectedFile)
                    TestMeasure(BaseImagePath, 0, Nothing)
                    OpenProcItem(cmbUnit.SelectedIndex)
                End If
            End Using
        Catch
        End Try
    End Sub
#End Region

#Region "Set Label"
    Private Sub SetLabelText()
        ' The text table must be loaded before any GetText call below, because every caption here
        ' comes from it.
        OpenTextData("FZ-Analyzer")
        txtFilter = GetText("ImageFileFilter")
        txtSendNG = GetText("SendNG")
        txtSendOK = GetText("SendOK")

        Me.Text = GetText("Title")

        ''判定タブ
        TabControl1.TabPages(0).Text = GetText("FlowView")
        TabControl1.TabPages(1).Text = GetText("UnitView")
        TabControl1.TabPages(2).Text = GetText("DataView")

        rdImageFile.Text = GetText("FileImage")
        rdImageLogging.Text = GetText("LoggingImage")

        'フォルダ関連
        gpRemeasImgInfo.TitleText = GetText("RemeasureImgInfo")
        grpFolderInfo.TitleText = GetText("FolderInfo")

        'データ画面

        ListViewData.Items(0).SubItems(0).Text = GetText("DataMax")
        ListViewData.Items(1).SubItems(0).Text = GetText("DataMin")
        ListViewData.Items(2).SubItems(0).Text = GetText("DataDev")
        ListViewData.Items(3).SubItems(0).Text = GetText("DataAvePlus3Sigma")
        ListViewData.Items(4).SubItems(0).Text = GetText("DataAve")
        ListViewData.Items(5).SubItems(0).Text = GetText("DataAveMinus3Sigma")
        ColumnHeader10.Text = GetText("DataValue")

        '部品画面
        ListViewUnit.Items(0).SubItems(0).Text = GetText("DataOKImage")
        ListViewUnit.Items(1).SubItems(0).Text = GetText("DataNGImage")
        ListViewUnit.Items(2).SubItems(0).Text = GetText("DataSum")
        ListViewUnit.Items(3).SubItems(0).Text = GetText("DataUCImage")
        ColumnHeader6.Text = GetText("DataOKCount")
        ColumnHeader7.Text = GetText("DataNGCount")
        ColumnHeader8.Text = GetText("AccuracyRate")

        '全体画面
        ListViewFlow.Items(0).SubItems(0).Text = GetText("DataOKImage")
        ListViewFlow.Items(1).SubItems(0).Text = GetText("DataNGImage")
        ListViewFlow.Items(2).SubItems(0).Text = GetText("DataSum")
        ListViewFlow.Items(3).SubItems(0).Text = GetText("DataUCImage")
        ColumnHeader2.Text = GetText("DataOKCount")
        ColumnHeader3.Text = GetText("DataNGCount")
        ColumnHeader4.Text = GetText("AccuracyRate")

        '共通
        lblTiltleRemeasData_ScnGrp.Text = GetText("SceneGroupe")
        lblTiltleRemeasData_Scn.Text = GetText("Scene")
    End Sub

    Private Sub SetLabelMeasureing()
        lblMeasureingFileName.Text = System.IO.Path.GetFileName(Me(CInt(numDataIndex.Value)).MeasureImageName)
        ' In logging mode no earlier verdict is shown. Otherwise OK and NG get their own text, and
        ' any other PreJudge value is shown as UC.
        If rdImageLogging.Checked = True Then
            lblPreJudge.Text = ""
        Else
            If Me(CInt(numDataIndex.Value)).PreJudge = JUDGE_KIND.OK Then
                Me.lblPreJudge.Text = GetText("OKImg")
            ElseIf Me(CInt(numDataIndex.Value)).PreJudge = JUDGE_KIND.NG Then
                Me.lblPreJudge.Text = GetText("NGImg")
            Else
                Me.lblPreJudge.Text = GetText("UCImg")
            End If
        End If
    End Sub
#End Region

#Region "GetSystemDataBool (Static)"
    Public Shared Function GetSystemDataBool(ByVal section As String, ByVal key As String, ByVal def As Boolean) As Boolean
        Dim buff As String = ""
        FZ_FormBase.FZ_FormBase.GetSystemData(section, key, buff)
        ' The comparison ignores case, so "true" and "True" both count. An empty, missing or other
        ' value returns def.
        If buff.ToUpper = "TRUE" Then Return True
        If buff.ToUpper = "FALSE" Then Return False
        Return def
    End Function
#End Region

#Region "Button : ImagePreView"

    Private Sub btnImagePageNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImagePageNext.Click
        ' Moves to the next page and re-runs the preview handler to reload the thumbnail.
        ' DispImagePage is not clamped here.
        DispImagePage += 1
        numDataIndex_ValueChanged(Nothing, Nothing)
    End Sub

    Private Sub btnImagePagePrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImagePagePrev.Click
        DispImagePage -= 1
        numDataIndex_ValueChanged(Nothing, Nothing)
    End Sub
#End Region

#Region "Button : Help"
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ShowHelp(HELPFILE)
    End Sub
#End Region

    ''' <summary>
    ''' Counts every record by its pair of earlier verdict (PreJudge) and new verdict (Judge). A
    ''' Judge equal to OK counts as OK, and any negative Judge counts as NG. A Judge that is neither
    ''' is not counted.
    ''' </summary>
    Private Sub UpdateListViewFlow()
        '全体画面
        Dim total As Integer = 0
        Dim totalOK As Integer = 0 'OK
        Dim totalNG As Integer = 0 'OK
        Dim totalNG_OK As Integer = 0 'NG
        Dim totalNG_NG As Integer = 0 'NG
        Dim totalPreNG As Integer = 0
        Dim totalMea_UC As Integer = 0
        Dim totalMea_UC_NG As Integer = 0
        Dim totalMea_UC_OK As Integer = 0

        For Each data As ReMeasureData In rmData
            If data.PreJudge = JUDGE_KIND.OK AndAlso data.Judge = JUDGE_KIND.OK Then ' OK < OK
                totalOK += 1
            End If

            If data.PreJudge = JUDGE_KIND.OK AndAlso data.Judge < 0 Then ' OK < NG
                totalNG += 1
            End If

            If data.PreJudge = JUDGE_KIND.NG AndAlso data.Judge = JUDGE_KIND.OK Then ' NG < OK
                totalNG_OK += 1
            End If

            If data.PreJudge = JUDGE_KIND.NG AndAlso data.Judge < 0 Then ' NG < NG
                totalNG_NG += 1
            End If

            If data.PreJudge = JUDGE_KIND.UC AndAlso data.Judge = JUDGE_KIND.OK Then ' UC < OK
                totalMea_UC_OK += 1
            End If

            If data.PreJudge = JUDGE_KIND.UC AndAlso data.Judge < 0 Then ' UC < NG
                totalMea_UC_NG += 1
            End If
        Next

        ' total is every record whose earlier verdict was OK, whatever its new result.
        total = totalOK + totalNG
        ' totalPreNG counts the images whose earlier verdict was NG. It is the denominator of the NG
        ' rate.
        totalPreNG = totalNG_OK + totalNG_NG
        totalMea_UC = totalMea_UC_OK + totalMea_UC_NG

        ' IIf evaluates both branches, but the Double division by zero gives NaN rather than
        ' throwing, so the guard simply picks 0. Example: totalOK = 8 and totalNG = 2 give 80.00%.
        Dim Rate_OK_OK As Double = CDbl(IIf(total > 0, totalOK * 100.0 / total, 0)) '判定OK OK精度
        Dim Rate_NG_NG As Double = CDbl(IIf(totalPreNG > 0, totalNG_NG * 100.0 / totalPreNG, 0)) 'NG精度
        ' The overall rate counts the records whose new verdict matches the earlier OK or NG. For
        ' example, totalOK = 8, totalNG_NG = 4, total = 10 and totalPreNG = 5 give 12 * 100 / 15 =
        ' 80.00%. UC records are left out.
        Dim Rate_All As Double = CDbl(IIf(total + totalPreNG > 0, (totalOK + totalNG_NG) * 100.0 / (total + totalPreNG), 0)) '総合精度

        ListViewFlow.Items(0).SubItems(1).Text = totalOK.ToString
        ListViewFlow.Items(0).SubItems(2).Text = totalNG.ToString
        ListViewFlow.Items(0).SubItems(3).Text = Rate_OK_OK.ToString("0.00") & "%"

        ListViewFlow.Items(1).SubItems(1).Text = totalNG_OK.ToString
        ListViewFlow.Items(1).SubItems(2).Text = totalNG_NG.ToString
        ListViewFlow.Items(1).SubItems(3).Text = Rate_NG_NG.ToString("0.00") & "%"

        ' The sum row adds the earlier-OK and earlier-NG rows column by column. The UC row is
        ' shown without a rate.
        ListViewFlow.Items(2).SubItems(1).Text = (totalOK + totalNG_OK).ToString
        ListViewFlow.Items(2).SubItems(2).Text = (totalNG + totalNG_NG).ToString
        ListViewFlow.Items(2).SubItems(3).Text = Rate_All.ToString("0.00") & "%"

        ListViewFlow.Items(3).SubItems(1).Text = totalMea_UC_OK.ToString
        ListViewFlow.Items(3).SubItems(2).Text = totalMea_UC_NG.ToString
        ListViewFlow.Items(3).SubItems(3).Text = "--"
    End Sub

    ''' <summary>
    ''' Uses the same tally and rates as UpdateListViewFlow, but reads each record's result for one
    ''' unit through its indexer instead of the overall Judge.
    ''' </summary>
    Private Sub UpdateListViewUnit(ByVal unitno As Integer)
        '部品画面
        Dim total As Integer = 0
        Dim totalOK As Integer = 0 'OK
        Dim totalNG As Integer = 0 'OK
        Dim totalNG_OK As Integer = 0 'NG
        Dim totalNG_NG As Integer = 0 'NG
        Dim totalPreNG As Integer = 0
        Dim totalMea_UC As Integer = 0
        Dim totalMea_UC_NG As Integer = 0
        Dim totalMea_UC_OK As Integer = 0

        For Each data As ReMeasureData In rmData
            If data.PreJudge = JUDGE_KIND.OK AndAlso data(unitno) = JUDGE_KIND.OK Then ' OK < OK
                totalOK += 1
            End If

            If data.PreJudge = JUDGE_KIND.OK AndAlso data(unitno) < 0 Then ' OK < NG
                totalNG += 1
            End If

            If data.PreJudge = JUDGE_KIND.NG AndAlso data(unitno) = JUDGE_KIND.OK Then ' NG < OK
                totalNG_OK += 1
            End If

            If data.PreJudge = JUDGE_KIND.NG AndAlso data(unitno) < 0 Then ' NG < NG
                totalNG_NG += 1
            End If

            If data.PreJudge = JUDGE_KIND.UC AndAlso data(unitno) = JUDGE_KIND.OK Then ' UC < OK
                totalMea_UC_OK += 1
            End If

            If data.PreJudge = JUDGE_KIND.UC AndAlso data(unitno) < 0 Then ' UC < NG
                totalMea_UC_NG += 1
            End If
        Next
        total = totalOK + totalNG
        totalPreNG = totalNG_OK + totalNG_NG
        totalMea_UC = totalMea_UC_OK + totalMea_UC_NG


        Dim Rate_OK_OK As Double = CDbl(IIf(total > 0, totalOK * 100.0 / total, 0)) '判定OK OK精度
        Dim Rate_NG_NG As Double = CDbl(IIf(totalPreNG > 0, totalNG_NG * 100.0 / totalPreNG, 0)) 'NG精度
        Dim Rate_All As Double = CDbl(IIf(total + totalPreNG > 0, (totalOK + totalNG_NG) * 100.0 / (total + totalPreNG), 0)) '総合精度

        ListViewUnit.Items(0).SubItems(1).Text = totalOK.ToString
        ListViewUnit.Items(0).SubItems(2).Text = totalNG.ToString
        ListViewUnit.Items(0).SubItems(3).Text = Rate_OK_OK.ToString("0.00") & "%"

        ListViewUnit.Items(1).SubItems(1).Text = totalNG_OK.ToString
        ListViewUnit.Items(1).SubItems(2).Text = totalNG_NG.ToString
        ListViewUnit.Items(1).SubItems(3).Text = Rate_NG_NG.ToString("0.00") & "%"

        ListViewUnit.Items(2).SubItems(1).Text = (totalOK + totalNG_OK).ToString
        ListViewUnit.Items(2).SubItems(2).Text = (totalNG + totalNG_NG).ToString
        ListViewUnit.Items(2).SubItems(3).Text = Rate_All.ToString("0.00") & "%"

        ListViewUnit.Items(3).SubItems(1).Text = totalMea_UC_OK.ToString
        ListViewUnit.Items(3).SubItems(2).Text = totalMea_UC_NG.ToString
        ListViewUnit.Items(3).SubItems(3).Text = "--"
    End Sub

    ''' <summary>
    ''' Population standard deviation, computed as sqrt(E[x²] − E[x]²). For data {1, 3}: sum1 = 10,
    ''' sum2 = 4 and N = 2 give 10/2 − 16/2/2 = 1, so the result is 1. An empty array gives 0.
    ''' </summary>
    Private Function StandardDeviation(ByVal data() As Double) As Double
        Dim sum1 As Double = 0
        Dim sum2 As Double = 0
        Dim N As Int32 = 0

        N = data.Length
        If N = 0 Then
            Return 0
        End If

        For Each d As Double In data
            sum1 = sum1 + d * d
            sum2 = sum2 + d
        Next
        Return Math.Sqrt((sum1 / N) - (sum2 * sum2 / N) / N)
    End Function

    Private Sub UpdateListViewData(unitno As Integer, datano As Integer)
        ' A negative unit or data index leaves the table as it is.
        If unitno < 0 Then Return
        If datano < 0 Then Return

        Dim totalData As New List(Of Double)
        Dim mean, max, min As Double
        Dim sum As Double = 0

        min = Double.MaxValue
        max = Double.MinValue
        mean = 0
        sum = 0

        Try
            Dim d As Double
            For Each data As ReMeasureData In rmData
                ' Collects one value per record for the chosen unit and data item. The values are
                ' summed for the mean and kept in a list for sorting.
                d = data.Data(unitno, datano)
                sum += d
                totalData.Add(d)
            Next

            ' With no records, the method returns before any field or row is written, so the
            ' earlier values stay shown.
            If totalData.Count = 0 Then Return
            ' After sorting, the first and last entries are the minimum and maximum.
            totalData.Sort()
            min = totalData(0)
            ' The results are also kept in MinData, MaxData, MeanData and DivData, besides being
            ' written to the rows below.
            MinData = min

            max = totalData(totalData.Count - 1)
            MaxData = max

            mean = sum / totalData.Count
            MeanData = mean

            DivData = StandardDeviation(totalData.ToArray())

            ListViewData.Items(0).SubItems(1).Text = max.ToString("0.0000")
            ListViewData.Items(1).SubItems(1).Text = min.ToString("0.0000")
            ListViewData.Items(2).SubItems(1).Text = DivData.ToString("0.0000")
            ' Rows 3 and 5 are mean ± 3 standard deviations. For example, a mean of 2 and a
            ' deviation of 0.5 give 3.5000 and 0.5000.
            ListViewData.Items(3).SubItems(1).Text = (MeanData + 3 * DivData).ToString("0.0000")
            ListViewData.Items(4).SubItems(1).Text = MeanData.ToString("0.0000")
            ListViewData.Items(5).SubItems(1).Text = (MeanData - 3 * DivData).ToString("0.0000")

        Catch ex As System.OutOfMemoryException
            MessageDialog.Show(GetText("ErrorOutOfMemory"), GetText("ErrorTitle"))
        End Try
    End Sub

    ''' <summary>
    ''' Resets the flow table to the zero text in the same formats that UpdateListViewFlow writes.
    ''' </summary>
    Private Sub InitializeListViewFlow()
        ListViewFlow.Items(0).SubItems(1).Text = "0"
        ListViewFlow.Items(0).SubItems(2).Text = "0"
        ListViewFlow.Items(0).SubItems(3).Text = "0.00%"
        ListViewFlow.Items(1).SubItems(1).Text = "0"
        ListViewFlow.Items(1).SubItems(2).Text = "0"
        ListViewFlow.Items(1).SubItems(3).Text = "0.00%"

        ListViewFlow.Items(2).SubItems(1).Text = "0"
        ListViewFlow.Items(2).SubItems(2).Text = "0"
        ListViewFlow.Items(2).SubItems(3).Text = "0.00%"
        ListViewFlow.Items(3).SubItems(1).Text = "0"
        ListViewFlow.Items(3).SubItems(2).Text = "0"
        ListViewFlow.Items(3).SubItems(3).Text = "--"
    End Sub

    ''' <summary>
    ''' Resets the unit table to the zero text in the same formats that UpdateListViewUnit writes.
    ''' </summary>
    Private Sub InitializeListViewUnit()
        '部品画面
        ListViewUnit.Items(0).SubItems(1).Text = "0"
        ListViewUnit.Items(0).SubItems(2).Text = "0"
        ListViewUnit.Items(0).SubItems(3).Text = "0.00%"
        ListViewUnit.Items(1).SubItems(1).Text = "0"
        ListViewUnit.Items(1).SubItems(2).Text = "0"
        ListViewUnit.Items(1).SubItems(3).Text = "0.00%"

        ListViewUnit.Items(2).SubItems(1).Text = "0"
        ListViewUnit.Items(2).SubItems(2).Text = "0"
        ListViewUnit.Items(2).SubItems(3).Text = "0.00%"
        ListViewUnit.Items(3).SubItems(1).Text = "0"
        ListViewUnit.Items(3).SubItems(2).Text = "0"
        ListViewUnit.Items(3).SubItems(3).Text = "--"
    End Sub

    ''' <summary>
    ''' Resets every statistic row to the four-decimal zero that UpdateListViewData uses.
    ''' </summary>
    Private Sub InitializeListViewData()
        ListViewData.Items(0).SubItems(1).Text = "0.0000"
        ListViewData.Items(1).SubItems(1).Text = "0.0000"
        ListViewData.Items(2).SubItems(1).Text = "0.0000"
        ListViewData.Items(3).SubItems(1).Text = "0.0000"
        ListViewData.Items(4).SubItems(1).Text = "0.0000"
        ListViewData.Items(5).SubItems(1).Text = "0.0000"
    End Sub

    Private Sub ControlSendButton()
        ' Both send buttons are disabled when no record sits at DispRemeasreDataNo.
        If Me(DispRemeasreDataNo) Is Nothing Then
            btnSendOK.Enabled = False
            btnSendNG.Enabled = False
            Return
        End If

        ' While a logging re-measure is active, neither button can move files.
        If isRemeasureLogging Then
            btnSendOK.Enabled = False
            btnSendNG.Enabled = False
            Return
        End If

        ' The button for the record's current class is disabled, so an image cannot be sent where
        ' it already belongs. A UC record can go either way.
        If Me(DispRemeasreDataNo).PreJudge = JUDGE_KIND.OK Then btnSendOK.Enabled = False Else btnSendOK.Enabled = True
        If Me(DispRemeasreDataNo).PreJudge = JUDGE_KIND.NG Then btnSendNG.Enabled = False Else btnSendNG.Enabled = True
    End Sub

#Region "Do remeasurement"
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendOK.Click
        ' Handles btnSendOK. If the re-measure folder does not exist, the handler returns without
        ' a message.
        If IsExistDirectory(remeasureFolder) = 0 Then Return

        '上書き確認
        Dim filename As String = System.IO.Path.GetFileName(Me(DispRemeasreDataNo).MeasureImageName)
        ' The target is remeasureFolder\OK\ plus the image's file name. An existing file or folder
        ' with that name needs a Yes before it is overwritten.
        Dim filePath As String = System.IO.Path.Combine(remeasureFolder, "OK") & "\" & filename
        If IsExistFile(filePath) <> 0 Or IsExistDirectory(filePath) <> 0 Then
            Dim msg As String = """" & filePath & """" & GetText("OverwriteMessage1") & vbCrLf & GetText("OverwriteMessage2")
            If MessageDialog.Show(msg, GetText("OverwriteTitle"), MessageBoxButtons.YesNo) = DialogResult.No Then Return
        End If

        ' MoveFolder reports failure as False. The error box is titled with the clicked button's
        ' text.
        Dim boolResult As Boolean = Me(DispRemeasreDataNo).MoveFolder(remeasureFolder, JUDGE_KIND.OK)
        If Not boolResult Then
            MessageDialog.Show(GetText("FileMoveError"), CType(sender, System.Windows.Forms.Control).Text)
        End If

        ' The label, the graph and the button state are refreshed afterwards, so they show the
        ' record's state after the move.
        SetLabelMeasureing()
        pictGraph.Refresh()
        ControlSendButton()
    End Sub

    Private Sub btnSendNG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendNG.Click
        ' Does the same as the OK handler, but targets remeasureFolder\NG\ and moves with
        ' JUDGE_KIND.NG.
        If IsExistDirectory(remeasureFolder) = 0 Then Return

        '上書き確認
        Dim filename As String = System.IO.Path.GetFileName(Me(DispRemeasreDataNo).MeasureImageName)
        Dim filePath As String = System.IO.Path.Combine(remeasureFolder, "NG") & "\" & filename
        If IsExistFile(filePath) <> 0 Or IsExistDirectory(filePath) <> 0 Then
            Dim msg As String = """" & filePath & """" & GetText("OverwriteMessage1") & vbCrLf & GetText("OverwriteMessage2")
            If MessageDialog.Show(msg, GetText("OverwriteTitle"), MessageBoxButtons.YesNo) = DialogResult.No Then Return
        End If

        Dim boolResult As Boolean = Me(DispRemeasreDataNo).MoveFolder(remeasureFolder, JUDGE_KIND.NG)
        If Not boolResult Then
            MessageDialog.Show(GetText("FileMoveError"), CType(sender, System.Windows.Forms.Control).Text)
        End If

        ' The display is refreshed as after an OK move, so the NG button is disabled if the record
        ' now counts as NG.
        SetLabelMeasureing()
        pictGraph.Refresh()
        ControlSendButton()
    End Sub
#End Region

End Class
