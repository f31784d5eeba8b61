' Re-measures stored images and charts the results on a scrollable graph. The images come either
' from the image log or from a chosen folder, which covers its OK and NG subfolders and the folder
' itself. btnReMeasureAll_Click drives a run: it resets min/max in flowInfo, calls
' RemeasureImageFile or RemeasureLoggingImage to fill rmData with one ReMeasureData per image,
' then points the index control, scroll bar and list views at the newest record. The measuring
' loops call Application.DoEvents and check continueReMeasure before each image, so a second click
' or closing the form clears the flag and stops the run. pictGraph_Paint draws into an offscreen
' bitmap, starting with DrawInitialFrame, using the layout fixed in FormMain_Load.
Imports System.IO
Imports FZ_CustomControl

Partial Public Class FZ_AnalyzerForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ' 再測定に継続中

    ' 工程データ
    ' 表示用フローデータ

    ' 再測定データ
    ' 矩形（描画内容）
    ' 矩形（描画枠）
    ' 表示用スクロール値

    ' 最大画像ページ数
    ' 現在の画像ページ番号

    ' コントロールイベントを有効にする
    ' 再測定ログを行う
    ' 描画するアイテムの縦幅
    ' 描画するアイテムの横幅
    ' 拡大率（X方向）
    ' 要素の個数（最大）
    ' 再測定に使用した画像フォルダ
    ' 測定中？

    Public Shared Function Main(ByVal CmdArgs() As String) As Integer
        Dim Inst As New FZ_AnalyzerForm
        Dim itemInfo As New ProcItemDataInfo
        Dim flow As New FlowInfo(itemInfo)

        ' The form runs only when the flow has at least one unit. Otherwise the localized error
        ' text is opened, shown and its handle closed again, and Main still returns 0.
        If flow.UnitCount > 0 Then
            Application.Run(Inst)
        Else
            Dim textData As IntPtr
            textData = FZ_FormBase.FZ_FormBase.OpenTextData("FZ-Analyzer", 0)
            MessageDialog.Show(FZ_FormBase.FZ_FormBase.GetText(textData, "ErrorFailedExec6"), FZ_FormBase.FZ_FormBase.GetText(textData, "ErrorTitle"), MessageBoxButtons.OK)
            FZ_FormBase.FZ_FormBase.CloseTextData(textData)
        End If

        Return 0
    End Function

    Private Sub FZ_AnalyzerForm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Closing during a run goes through the button handler's cancel branch, which clears
        ' continueReMeasure so the measuring loop stops before its next image.
        If continueReMeasure Then
            btnReMeasureAll_Click(Nothing, Nothing)
        End If
    End Sub

    Private Property DispImagePage() As Integer
        Get
            ' Clamps the stored page into 0..ImagePageMax-1, e.g. ImagePageMax 3 and ImagePageNo 7
            ' give 2. With ImagePageMax 0 the inner Min gives -1 or less, and Max turns that into
            ' 0.
            Return Math.Max(0, Math.Min(ImagePageMax - 1, ImagePageNo))
        End Get
        Set(ByVal value As Integer)
            ' Out-of-range values are ignored and the current page stays as it was.
            If (value >= 0 And value < ImagePageMax) Then
                ImagePageNo = value
            End If
        End Set
    End Property

    Private Sub FormMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' キーボードフォームを表示した状態によって大きさを設定する
        If Environment.OSVersion.Platform = PlatformID.WinCE Then
            ' The control box is hidden on both platforms; only the border differs.
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            Me.ControlBox = False
        Else
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.ControlBox = False
        End If

        ' 工程データ取得
        pdInfo = New ProcItemDataInfo
        flowInfo = New FlowInfo(pdInfo)
        ' 再測定データ（能動）
        rmData = New List(Of ReMeasureData)

        ' 測定表示イベント
        MeasureDisp = New FZ_PanDAForm.MeasureDisp
        MeasureDisp.userForm = Me
        ' 測定開始処理イベント
        MeasureInit = New FZ_PanDAForm.MeasureInit
        MeasureInit.userForm = Me

        ' Starts with no folder chosen, so LabelImagePath stays empty and a file re-measure is
        ' refused until a folder is picked.
        foldImagePath.RootFolder = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.FzPathData)
        foldImagePath.FolderName = ""
        cmbMagnification.SelectedIndex = 0

        ' フローデータを読み込み
        RefreshFlowItemList()

        ' 描画する矩形設定
        ' The graph's layout, which nothing else sets: unit or data titles in the 180 px on the
        ' left, the frame below a 30 px band of ticks, one row a unit, as many rows as fit, and
        ' the histogram right of the frame (ValueChanged keeps 340 px outside it).
        itemCharHeight = Me.Font.Height + 6
        ' Example: a 400 px graph and a 12 px font give itemCharHeight 18 and unitMax (400-60)\18
        ' = 18, so rectInner is 18*18 = 324 px tall.
        unitMax = (pictGraph.Height - 60) \ itemCharHeight
        unitDataHeight = 1
        rectFrame.Location = New Point(180, 30)
        rectInner.Location = rectFrame.Location
        rectInner.Height = itemCharHeight * unitMax
        rectFrame.Height = rectInner.Height

        SetLabelText()

        TabSwitchButtons1.TabControl = TabControl1
        cmbMagnification.DropDownStyle = ComboBoxStyle.DropDownList
        cmbUnit.DropDownStyle = ComboBoxStyle.DropDownList
        cmbData.DropDownStyle = ComboBoxStyle.DropDownList

        ListViewFlow.BringToFront()
        PanelInfo.BringToFront()

        InitializeListViewFlow()
        InitializeListViewUnit()
        InitializeListViewData()

        Me.Panel1.BackColor = System.Drawing.SystemColors.Control

        ControlSendButton()
    End Sub

    Private Sub measureDispProc() Handles MeasureDisp.MeasureDisp
        ' Each measuring loop sets Measureing to True just before re-measuring an image, and this
        ' display event clears it again.
        Measureing = False
    End Sub

    Private Sub measureInitProc() Handles MeasureInit.MeasureInit
        ' Reloads only when the unit list is empty, so an existing selection is not disturbed.
        If cmbUnit.Items.Count = 0 Then
            RefreshFlowItemList()
        End If
    End Sub

    Private Sub RefreshFlowItemList()
        ' フローデータを読み込み
        flowInfo.Refresh(pdInfo)
        ' ユニットコンボボックスの内容一度破棄
        Dim backupsel As Integer = cmbUnit.SelectedIndex
        cmbUnit.Items.Clear()
        For lp As Integer = 0 To flowInfo.UnitCount - 1
            ' Entries read "index.title"; units reported as disabled get a leading "*", e.g. "*3."
            ' followed by the title.
            If (DisableUnit2.GetDisableUnit(lp) = 0) Then
                cmbUnit.Items.Add(lp.ToString & "." & flowInfo.UnitTitle(lp))
            Else
                cmbUnit.Items.Add("*" & lp.ToString & "." & flowInfo.UnitTitle(lp))
            End If
        Next
        If (cmbUnit.Items.Count > 0) Then
            ' With no previous selection the saved index is -1, so the first unit is selected.
            cmbUnit.SelectedIndex = Math.Max(backupsel, 0)
        End If
        ' データコンボボックスを更新
        RefreshDataList()
    End Sub

    Private Sub rdImageFile_CheckedChanged(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles rdImageFile.CheckedChanged
        RefreshImageCount()

        ' The folder picker works only for the file source, and the label turns gray when the
        ' image log is used.
        foldImagePath.Enabled = rdImageFile.Checked
        LabelImagePath.BackColor = IIf(rdImageFile.Checked, Color.White, Color.DarkGray)

        ControlSendButton()
    End Sub

    Private Sub foldImagePath_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles foldImagePath.ValueChanged
        RefreshImageCount()

        ' This label text doubles as the "folder chosen" check in btnReMeasureAll_Click.
        Me.LabelImagePath.Text = GetShortcutFilename(foldImagePath.FolderName)
    End Sub

    Private Sub btnReMeasureAll_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) Handles btnReMeasureAll.Click
        ' This is a click during a run. It can arrive during a loop's DoEvents; this call then
        ' just clears the flag, while the outer call finishes the loop and runs the closing code
        ' below.
        If (continueReMeasure) Then
            'キャンセル
            continueReMeasure = False
            btnReMeasureAll.Text = Me.GetText("RemeasureExec")
            SetEnabled(True)
            Return
        End If

        ' File source without a chosen folder: nothing happens and the controls stay enabled.
        If ((rdImageFile.Checked = True) And (LabelImagePath.Text = "")) Then
            '画像ファイル指定の場合
            Exit Sub
        End If

        btnReMeasureAll.Text = Me.GetText("Cancel")
        SetEnabled(False)

        ' 再測定開始
        EnableEvents = False
        ' EnableEvents stays False until the results are in place and is restored further down
        ' even after an out-of-memory error.
        continueReMeasure = True

        ' 画面表示
        lblRemeasData_Scn.Text = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo
        lblRemeasData_ScnGrp.Text = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo
        ' Min/Maxリセット
        flowInfo.ResetMinMax()

        Try
            If (rdImageFile.Checked) Then
                RemeasureImageFile()
                txtBoxRemeasData_Image.Text = GetShortcutFilename(foldImagePath.FolderName)
                remeasureFolder = foldImagePath.FolderName
            Else
                '再測定ログの場合
                RemeasureLoggingImage()
                txtBoxRemeasData_Image.Text = "--"
                remeasureFolder = ""
            End If

            ' トラックバー逆順表示の場合の対応
            numDataIndex.Value = 0
            numDataIndex.MaxValue = Math.Max(rmData.Count - 1, 0)
            numDataIndex.Value = numDataIndex.MaxValue
            hScrGraph.Maximum = rmData.Count
            ' Scrolls so the last page of records is visible. Example: 500 records, rectInner 400
            ' px wide, magnification 2 → 200 columns, so Value is 300.
            hScrGraph.Value = Math.Max(rmData.Count - (rectInner.Width \ magnificationX), 0)
            EnableEvents = True
            pictGraph.Refresh()

            DispRemeasreDataNo = rmData.Count - 1

            ' Called directly so the value display follows the record just selected.
            numDataIndex_ValueChanged(Nothing, Nothing)

            UpdateListViewFlow()
            UpdateListViewUnit(cmbUnit.SelectedIndex)
            UpdateListViewData(cmbUnit.SelectedIndex, cmbData.SelectedIndex)
            ControlSendButton()
        Catch ex As OutOfMemoryException
            ' Partial results are dropped so the graph never shows an incomplete run.
            rmData.Clear()
            MessageDialog.Show(Me.GetText("ErrorOutOfMemory"), Me.GetText("ErrorTitle"))
        End Try

        ' Reached after completion, cancellation and out-of-memory alike, so the button and
        ' controls are always given back.
        btnReMeasureAll.Text = Me.GetText("RemeasureExec")
        If EnableEvents = False Then EnableEvents = True
        continueReMeasure = False
        SetEnabled(True)
    End Sub

    Private Sub SetEnabled(ByVal enabled As Boolean)
        TabControl1.Enabled = enabled
        PanelImageSetting.Enabled = enabled
        PanelImageAdjust.Enabled = enabled
        TabSwitchButtons1.Enabled = enabled
    End Sub

    Private Sub RefreshImageCount()
        If (rdImageLogging.Checked) Then
            ' The image log gives only a total, so it is shown as unclassified with OK and NG at
            ' 0.
            lblImageCountOK.Text = "0"
            lblImageCountNG.Text = "0"
            lblImageCountUC.Text = GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.InfoTotalSaveCount).ToString
        Else
            If (foldImagePath.FolderName = "") Then
                lblImageCountOK.Text = "0"
                lblImageCountNG.Text = "0"
                lblImageCountUC.Text = "0"
            Else
                ' OK and NG subfolders are counted separately; files in the chosen folder itself
                ' are the unclassified count.
                lblImageCountOK.Text = GetImageFileCount(foldImagePath.FolderName & "\OK").ToString
                lblImageCountNG.Text = GetImageFileCount(foldImagePath.FolderName & "\NG").ToString
                lblImageCountUC.Text = GetImageFileCount(foldImagePath.FolderName).ToString
            End If
        End If
    End Sub
    Private Function GetImageFileCount(ByVal path As String) As Integer
        Dim cnt As Integer = 0
        Dim files As String() = Nothing

        ' Any exception, such as GetFileList leaving files as Nothing for a missing folder, ends
        ' the tally, and the count gathered so far is returned.
        Try
            GetFileList(path & "\*.ifz", 1, files)
            cnt = files.Length
            GetFileList(path & "\*.byr", 1, files)
            cnt += files.Length
            GetFileList(path & "\*.bmp", 1, files)
            cnt += files.Length
            GetFileList(path & "\*.bfz", 2, files)
            cnt += files.Length
        Catch ex As Exception
        End Try

        Return cnt
    End Function
    '指定パスの配下にある全ての画像ファイルの名前を取得する
    Private Function GetImageFiles(ByVal path As String, ByRef files As String()) As Integer
        Dim found() As String = Nothing
        Dim foundCount As Integer = 0
        Dim cnt As Integer = 0
        Dim errmsg As String
        Dim lp As Integer

        ' Collects ifz, byr, bmp and bfz names in that order, growing files with ReDim Preserve.
        ' files stays Nothing when nothing is found. The result is 0 on success, or -1 after an
        ' error message.
        Try
            cnt = 0
            files = Nothing

            ' ifz
            GetFileList(path & "\*.ifz", 1, found)
            foundCount = found.Length

            If (foundCount > 0) Then
                ReDim Preserve files(foundCount - 1)
                For lp = 0 To foundCount - 1
                    ' Only the text before the first backslash of each entry is kept; callers
                    ' prefix the folder path with AddYenMark.
                    files(cnt + lp) = found(lp).Split("\"c)(0)
                Next
                cnt += foundCount
            End If

            ' byr
            GetFileList(path & "\*.byr", 1, found)
            foundCount = found.Length
            If (foundCount > 0) Then
                ReDim Preserve files(cnt + foundCount - 1)
                For lp = 0 To foundCount - 1
                    files(cnt + lp) = found(lp).Split("\"c)(0)
                Next
                cnt += foundCount
            End If

            ' bmp
            GetFileList(path & "\*.bmp", 1, found)
            foundCount = found.Length
            If (foundCount > 0) Then
                ReDim Preserve files(cnt + foundCount - 1)
                For lp = 0 To foundCount - 1
                    files(cnt + lp) = found(lp).Split("\"c)(0)
                Next
                cnt += foundCount
            End If

            ' bfz
            GetFileList(path & "\*.bfz", 2, found)
            foundCount = found.Length
            If (foundCount > 0) Then
                ReDim Preserve files(cnt + foundCount - 1)
                For lp = 0 To foundCount - 1
                    files(cnt + lp) = found(lp).Split("\"c)(0)
                Next
            End If
        Catch ex As Exception
            ' Every failure here, including a missing folder, shows the same message and returns
            ' -1, which makes the caller skip its remaining passes.
            errmsg = Me.GetText("ErrorFailedExec4") & vbCrLf & Me.GetText("ErrorFailedExec5")
            MessageDialog.Show(errmsg, Me.GetText("ErrorTitle"))
            Return -1
        End Try

        Return 0
    End Function
    Private Function GetTotalImageCount() As Integer
        ' 画像の個数表示を更新
        RefreshImageCount()

        Dim cnt As Integer = 0

        Try
            ' Re-reads the totals from the freshly refreshed labels; text that does not parse as a
            ' number makes the total 0.
            cnt = CInt(lblImageCountOK.Text) + _
                  CInt(lblImageCountNG.Text) + _
                  CInt(lblImageCountUC.Text)
        Catch e As Exception
            cnt = 0
        End Try

        Return cnt
    End Function
    Private Sub RemeasureLoggingImage()
        Dim lp As Integer
        Dim cnt As Integer

        rmData.Clear()

        progressMeasureProc.Visible = True
        progressMeasureProc.Value = 0
        progressMeasureProc.Maximum = GetTotalImageCount()

        ' Logged images are addressed by index 0..cnt-1 and get pre-judge UC, because a log entry
        ' has no OK or NG folder.
        cnt = GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.InfoTotalSaveCount)
        isRemeasureLogging = True

        Dim rm As ReMeasureData
        For lp = 0 To cnt - 1
            ' Checked before DoEvents, so a cancel handled during one iteration's DoEvents stops
            ' the loop at the next one.
            If (continueReMeasure = False) Then
                ' 中断
                Exit For
            End If

            Application.DoEvents()

            rm = New ReMeasureData(flowInfo, JUDGE_KIND.UC)
            Measureing = True
            ' ReMeasure must run before GetMeasureData, which copies the new results from flowInfo
            ' and pdInfo into the record.
            rm.ReMeasure(lp)
            rm.GetMeasureData(flowInfo, pdInfo)
            rmData.Add(rm)

            ' Clamped because the progress maximum comes from label counts and can be smaller than
            ' the records actually measured.
            progressMeasureProc.Value = Math.Min(Me.progressMeasureProc.Value + 1, Me.progressMeasureProc.Maximum)
        Next

        progressMeasureProc.Visible = False
    End Sub
    Private Sub RemeasureImageFile()
        Dim cnt As Integer = 0
        Dim files() As String = Nothing

        rmData.Clear()

        progressMeasureProc.Visible = True
        progressMeasureProc.Maximum = GetTotalImageCount()
        progressMeasureProc.Value = 0

        Dim file As String
        Dim errnum As Integer = 0

        ' Only the log source sets this flag to True.
        isRemeasureLogging = False
        Dim cpath As String


        ' OKフォルダの処理
        ' フォルダ取得
        cpath = Path.Combine(foldImagePath.FolderName, "OK")

        '   画像ファイル取得
        errnum = GetImageFiles(cpath, files)
        ' A failed lookup ends the whole run here; records from earlier passes stay in rmData.
        If (errnum <> 0) Then
            ' データのないフォルダの指定でエラーとなってしまう不具合を調整
            progressMeasureProc.Visible = False
            Exit Sub
        End If

        cnt = 0
        ' files is Nothing when the folder held no images of the four kinds.
        If (Not (files Is Nothing)) Then

            For Each file In files
                If (continueReMeasure = False) Then
                    ' 中断の場合
                    Exit For
                End If

                Application.DoEvents()

                Dim rm As New ReMeasureData(flowInfo, JUDGE_KIND.OK)
                Measureing = True
                rm.ReMeasure(AddYenMark(cpath) & file)
                rm.GetMeasureData(flowInfo, pdInfo)
                rmData.Add(rm)

                progressMeasureProc.Value = Math.Min(Me.progressMeasureProc.Value + 1, Me.progressMeasureProc.Maximum)
                cnt += 1
            Next
        End If

        'Ngフォルダの処理
        '   フォルダ取得
        cnt = 0
        ' Builds the same kind of path as Path.Combine above: the folder, one backslash, then
        ' "NG".
        cpath = AddYenMark(foldImagePath.FolderName) & "NG"

        '   画像ファイル取得
        errnum = GetImageFiles(cpath, files)
        If (errnum <> 0) Then
            ' データのないフォルダの指定でエラーとなってしまう不具合を調整
            progressMeasureProc.Visible = False
            Exit Sub
        End If

        If (Not (files Is Nothing)) Then
            For Each file In files
                If (continueReMeasure = False) Then
                    'キャンセル
                    Exit For
                End If

                Application.DoEvents()

                Dim rm As New ReMeasureData(flowInfo, JUDGE_KIND.NG)
                Measureing = True
                rm.ReMeasure(AddYenMark(cpath) & file)
                rm.GetMeasureData(flowInfo, pdInfo)
                rmData.Add(rm)
                progressMeasureProc.Value = Math.Min(Me.progressMeasureProc.Value + 1, Me.progressMeasureProc.Maximum)
                cnt += 1
            Next
        End If

        ' OK/NGでないフォルダ
        ' フォルダ取得
        cnt = 0

        '   画像ファイル取得
        cpath = foldImagePath.FolderName
        ' The third pass reads the chosen folder itself. After a cancel it still lists the files,
        ' but its loop exits on the first check.
        errnum = GetImageFiles(cpath, files)
        If (errnum <> 0) Then
            ' データのないフォルダの指定でエラーとなってしまう不具合を調整
            progressMeasureProc.Visible = False
            Exit Sub
        End If

        If (Not (files Is Nothing)) Then
            For Each file In files
                If (continueReMeasure = False) Then
                    'キャンセル
                    Exit For
                End If

                Application.DoEvents()

                Dim rm As New ReMeasureData(flowInfo, JUDGE_KIND.UC)
                Measureing = True
                rm.ReMeasure(AddYenMark(cpath) & file)
                rm.GetMeasureData(flowInfo, pdInfo)
                rmData.Add(rm)
                progressMeasureProc.Value = Math.Min(Me.progressMeasureProc.Value + 1, Me.progressMeasureProc.Maximum)
                cnt += 1
            Next
        End If

        progressMeasureProc.Visible = False
    End Sub
    ''' <summary>
    ''' Appends a trailing backslash when missing: "D:\img" → "D:\img\", "D:\img\" is unchanged, and
    ''' an empty path stays empty.
    ''' </summary>
    Private Shared Function AddYenMark(ByVal path As String) As String
        Dim newpath As String = path

        If (newpath.Length < 1) Then
            Return ""
        End If

        If (path.Substring(path.Length - 1) <> "\") Then
            newpath &= "\"
        End If

        Return newpath
    End Function
    Public Shared Function ToRoundUp(ByVal dValue As Double, ByVal iDigits As Int32) As Double
        ' Rounds away from zero at iDigits decimals: 1.231 with 2 → Ceiling(123.1)=124 → 1.24;
        ' -1.231 → Floor(-123.1)=-124 → -1.24. Zero falls into the Floor branch and stays 0.
        Dim dCoef As Double = System.Math.Pow(10, iDigits)
        If dValue > 0 Then
            Return System.Math.Ceiling(dValue * dCoef) / dCoef
        Else
            Return System.Math.Floor(dValue * dCoef) / dCoef
        End If
    End Function

    Public Shared Function ToHalfAdjust(ByVal dValue As Double, ByVal iDigits As Int32) As Double
        ' Rounds halves away from zero: 1.25 with 1 → Floor(12.5+0.5)=13 → 1.3; -1.25 →
        ' Ceiling(-12.5-0.5)=-13 → -1.3.
        Dim dCoef As Double = System.Math.Pow(10, iDigits)
        If dValue > 0 Then
            Return System.Math.Floor(dValue * dCoef + 0.5) / dCoef
        Else
            Return System.Math.Ceiling(dValue * dCoef - 0.5) / dCoef
        End If
    End Function
    Private Sub pictGraph_Paint(ByVal sender As System.Object, _
                                ByVal e As System.Windows.Forms.PaintEventArgs) Handles pictGraph.Paint
        Dim shownData As ReMeasureData

        ' Each record is one column magnificationX pixels wide; DrawInitialFrame uses itemWidth
        ' for column centres.
        itemWidth = magnificationX
        Try
            ' With no data or no valid selection this throws. The label is then cleared.
            shownData = rmData(DispRemeasreDataNo)
            '項目についての値
            lblValue.Text = shownData.Data(cmbUnit.SelectedIndex, cmbData.SelectedIndex).ToString("0.0000")
            SetLabelMeasureing()
        Catch
            lblValue.Text = ""
        End Try
        Try
            ' The graph is built in an offscreen bitmap and copied in one DrawImage, so the
            ' control never shows a half-drawn frame.
            Using bmp As New Bitmap(pictGraph.Width, pictGraph.Height)
                Using g As Graphics = Graphics.FromImage(bmp)
                    ' 背景塗りつぶし
                    Using wb As New SolidBrush(Color.White)
                        g.FillRectangle(wb, 0, 0, pictGraph.Width, pictGraph.Height)
                    End Using

                    ' 最大最小表示の描画
                    DrawInitialFrame(g)
                    ' 判定データの描画
                    Select Case TabControl1.SelectedIndex
                        Case 0
                            DrawUnitJudgeList(g)
                        Case 1
                            DrawDataJudgeList(g)
                        Case 2
                            DrawDataTrendgraph(g)
                    End Select

                    ' 選択位置の描画
                    DrawSelection(g)
                End Using
                e.Graphics.DrawImage(bmp, 0, 0)
            End Using

            ' 再測定時の判定変更件数をカウント
            Dim okToNgCount As Integer = 0
            Dim ngToOkCount As Integer = 0
            Dim rm As ReMeasureData
            For Each rm In rmData
                Select Case rm.PreJudge
                    Case JUDGE_KIND.NG
                        If rm.Judge = JUDGE_KIND.OK Then
                            ngToOkCount += 1
                        End If
                    Case JUDGE_KIND.OK
                        If rm.Judge = JUDGE_KIND.NG Then
                            okToNgCount += 1
                        End If
                End Select
            Next
        Catch ex As OutOfMemoryException
            ' Raised mainly by allocating the full-size bitmap; the message replaces the drawing
            ' for this paint.
            MessageDialog.Show(Me.GetText("ErrorOutOfMemory"), Me.GetText("ErrorTitle"))
        End Try
    End Sub
    Private Sub DrawInitialFrame(ByVal g As Graphics)
        Dim itemNo As Integer
        Dim x, sx, ex As Integer
        Dim sf As StringFormat
        Dim strh As Single
        Dim tickStep As Integer
        Dim labelw As Single
        Dim f As Font
        Dim p As New Pen(Color.Black)
        Dim br As New SolidBrush(Color.Black)
        p.DashStyle = Drawing2D.DashStyle.Solid
        f = New Font(Me.Font.Name, 8, FontStyle.Regular)
        strh = g.MeasureString("A", f).Height
        sf = New StringFormat
        sf.Alignment = StringAlignment.Far
        ' Ticks fall every tickStep records. Example: magnification 2 → every 25 records, i.e. 50
        ' px; magnification 8 → every 5, i.e. 40 px.
        Select Case Me.magnificationX
            Case 1
                tickStep = 50
            Case 2
                tickStep = 25
            Case 3 To 5
                tickStep = 10
            Case 6 To 12
                tickStep = 5
            Case 13 To 19
                tickStep = 2
            Case Is >= 20
                tickStep = 1
            Case Else
                tickStep = 50
        End Select

        ' sx and ex are the centres of the first and last whole visible columns. Example: Left
        ' 180, width 400, magnification 4 → sx 182, ex 180+99*4+2 = 578.
        sx = rectInner.Left + itemWidth \ 2
        ex = rectInner.Left + (rectInner.Width \ magnificationX - 1) * magnificationX + itemWidth \ 2
        ' The loop bound reaches the record count or the inner width, whichever is larger, so
        ' ticks extend to a far-scrolled position.
        For itemNo = 0 To Math.Max(rmData.Count, rectInner.Width) Step tickStep
            x = rectInner.Left + (itemNo - scrollValue) * magnificationX + itemWidth \ 2
            ' Strict comparison keeps inner ticks off the end ticks drawn after the loop.
            If (sx < x And ex > x) Then
                g.DrawLine(p, x, rectFrame.Top - 5, x, rectFrame.Top)
            End If
            ' Inner labels must be at least one step from both ends so they do not overlap the end
            ' labels.
            If (sx + (tickStep * magnificationX) <= x And (ex - (tickStep * magnificationX)) >= x) Then
                labelw = g.MeasureString(itemNo, f).Width
                ' The layout box is exactly as wide as the text, so far alignment centres the
                ' label on x, 17 px above the frame.
                g.DrawString(itemNo, f, br, New RectangleF(x - labelw / 2, rectFrame.Top - 17, labelw, strh), sf)
            End If
        Next

        ' The ends are always labelled: the first visible record number at sx and the last at ex.
        labelw = g.MeasureString(scrollValue, f).Width
        g.DrawString(scrollValue, f, br, New RectangleF(sx - labelw / 2, rectFrame.Top - 17, labelw, strh), sf)
        g.DrawLine(p, sx, rectFrame.Top - 5, sx, rectFrame.Top)

        labelw = g.MeasureString(scrollValue + rectInner.Width \ magnificationX - 1, f).Width
        g.DrawString(scrollValue + rectInner.Width \ magnificationX - 1, f, br, New RectangleF(ex - labelw / 2, rectFrame.Top - 17, labelw, strh), sf)
        g.DrawLine(p, ex, rectFrame.Top - 5, ex, rectFrame.Top)

        '項目名（0～NG材質まで）
        g.DrawRectangle(p, rectFrame.Left, rectFrame.Top, rectFrame.Width, itemCharHeight * unitMax)

        '座標スクロールバー
        If TabControl1.SelectedIndex = 0 Then
            ' The vertical bar shows only on the unit tab, once units reach or exceed the rows
            ' that fit; Maximum is the last unit index.
            If (flowInfo.UnitCount < unitMax) Then
                vScrGraph.Visible = False
            Else
                vScrGraph.Location = New Point(pictGraph.Right - vScrGraph.Width, pictGraph.Top)
                vScrGraph.Height = pictGraph.Height
                vScrGraph.Maximum = flowInfo.UnitCount - 1
                vScrGraph.Visible = True
            End If
        Else
            vScrGraph.Visible = False
        End If

        '横スクロールバー
        If rmData.Count < rectInner.Width \ magnificationX - 1 Then
            '項目数が左右スクロールバーを必要としない場合
            hScrGraph.Visible = False
        Else
            ' Shown once the records reach the visible column count minus one; LargeChange makes
            ' one page equal one screen of columns.
            hScrGraph.Location = New Point(pictGraph.Left, pictGraph.Bottom - hScrGraph.Height)
            hScrGraph.Width = pictGraph.Width
            hScrGraph.Maximum = rmData.Count
            hScrGraph.Visible = True
            hScrGraph.LargeChange = rectInner.Width \ magnificationX - 1
        End If

        hScrGraph.BringToFront()
        If TabControl1.SelectedIndex = 0 Then vScrGraph.BringToFront()

        ' The font, brush, pen and format are created on every paint, so they are disposed here.
        br.Dispose()
        sf.Dispose()
        f.Dispose()
        p.Dispose()
    End Sub

End Class
