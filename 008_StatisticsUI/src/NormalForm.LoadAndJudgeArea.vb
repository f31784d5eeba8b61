' Drives a dialog form that pairs an image display with tab pages for editing a judge range and a
' graph display range, per data number, stored in the unit's numeric data. On load and whenever
' the data number or target changes, keys such as "upperJudge" plus the number are assigned to the
' range controls, their values are read from UnitDataN, and TrackBarValueSet mirrors each value
' onto a 0 to 100 slider. Arrow buttons step a limit by one per click, and holding one starts
' timGlaphMax, which repeats the step named in the shared btnUpDiv field until the mouse is
' released or the limit reaches a bound. The ValueChangedLow and ValueChangedUpp handlers clamp
' the judge limits, keep lower no greater than upper, and enable or disable the arrow buttons to
' match.
Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    Private Sub NormalForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        imgMain.magnification = -1 '描画倍率を解除(＊描画倍率初期化)
        imgMain.unitNo = unitNo
        imgMain.subNo = 0
        imgMain.Refresh()
        InitControl()

        '呼び出し元（ProcItemForm)で必要な操作を実施
        tcNormal.TabPages(0).Controls.Add(imgMain)
        ' Controls.Add re-parents a control, so the image, OK and Cancel controls sit on one tab
        ' page at a time and are moved again in tcNormal_SelectedIndexChanged.
        tcNormal.TabPages(0).Controls.Add(btnOK)
        tcNormal.TabPages(0).Controls.Add(btnCancel)
        '先に画面のロードが走るのでタブコントロールに代入
        tsbNormal.TabControl = tcNormal
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Setting DialogResult before Close lets a caller that opened the form with ShowDialog
        ' read which button ended it.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub tcNormal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcNormal.SelectedIndexChanged
        Dim idx As Integer = tcNormal.SelectedIndex
        ' SelectedIndex is -1 when no page is selected, and then nothing is moved.
        If idx < 0 Then Exit Sub
        tcNormal.TabPages(idx).Controls.Add(btnOK)
        tcNormal.TabPages(idx).Controls.Add(btnCancel)
        '対象タブのとき、親フォームのイメージコントロールをタブページのコントロール配列に登録(Formに登録している場合はタブコントロール裏に表示されるため）
        If idx = 2 Or idx = 0 Then
            tcNormal.TabPages(idx).Controls.Add(imgMain)
            ' Tab 2 also hosts the measurement group, and its calculation and comment labels are
            ' reloaded from UnitDataS each time that tab is shown.
            If idx = 2 Then
                tcNormal.TabPages(idx).Controls.Add(grpMeasureData)
                lblCalcValue.Text = Me.UnitDataS("calcDisp")
                lblCommentValue.Text = Me.UnitDataS("commentDisp")
            End If
        End If
    End Sub

    Private Sub InitControl()
        ' Turns comments on and judging off in the calculation list, then labels the tabs through
        ' GetText.
        calclistSet.CommentEnabled = True
        calclistSet.JudgeEnabled = False
        tabMenu1.Text = GetText("Datadisplay")
        tabMenu2.Text = GetText("CalcParameter")
        tabMenu4.Text = GetText("OutputParameter")
        tabMenu3.Text = GetText("tabDataSetting")
        lblTitleCulcResult.Text = GetText("lblTitleCulcResult")
        Dim btnClear As FZ_CustomControl.ImageButton
        Dim btnPaste As FZ_CustomControl.ImageButton
        Dim btnCopy As FZ_CustomControl.ImageButton
        ' Child controls are matched by Name, so renaming listCalcucate, btnCopy, btnPaste or
        ' btnClear inside calclistSet silently drops the matching handler.
        For Each ctrl As Control In calclistSet.Controls
            Select Case ctrl.Name
                Case "listCalcucate"
                    lstView = ctrl
                    AddHandler lstView.SelectedIndexChanged, AddressOf IndexChanged
                Case "btnCopy"
                    btnCopy = CType(ctrl, FZ_CustomControl.ImageButton)
                    AddHandler btnCopy.Click, AddressOf Copy
                Case "btnPaste"
                    btnPaste = CType(ctrl, FZ_CustomControl.ImageButton)
                    AddHandler btnPaste.Click, AddressOf Paste
                Case "btnClear"
                    btnClear = CType(ctrl, FZ_CustomControl.ImageButton)
                    AddHandler btnClear.Click, AddressOf Delete
            End Select
        Next
        ' Runs the selection handler once directly with Nothing for sender and arguments, so that
        ' handler must not rely on either.
        IndexChanged(Nothing, Nothing)
    End Sub

    Public Overrides Function UpdateTargetData() As Integer
        ' Every key below takes this data number as a suffix; for dataNo 3 the judge limits are
        ' read from "upperJudge3" and "lowerJudge3".
        Dim i As Integer = CInt(Me.UnitDataN("dataNo"))
        '判定上下限エリアの設定
        limJudgeArea.DataIdentUpp = "upperJudge" & i.ToString
        limJudgeArea.DataIdentLow = "lowerJudge" & i.ToString
        '表示エリアの設定
        limGraphArea.DataIdentUpp = "maxVertical" & i.ToString
        limGraphArea.DataIdentLow = "minVertical" & i.ToString
        '1目盛りあたり(グラフエリア)
        numButton.DataIdent = "unitVertical" & i.ToString
        '部品点推移
        lblMax.Text = Format(Me.UnitDataN("saveDataMax" & i.ToString), "0.0000")
        lblMin.Text = Format(Me.UnitDataN("saveDataMin" & i.ToString), "0.0000")
        lblResultDataNum.Text = CStr(Me.UnitDataN("resultDataNum" & i.ToString))
        ' These slider updates use the limit values still held from before; the values are
        ' reloaded from UnitDataN just below and the sliders are set again afterwards.
        TrackBarValueSet(sldWarningMax, limJudgeArea.UppValue, limJudgeArea.MinValue, limJudgeArea.MaxValue)
        TrackBarValueSet(sldWarningMin, limJudgeArea.LowValue, limJudgeArea.MinValue, limJudgeArea.MaxValue)
        TrackBarValueSet(sldAreaMax, limGraphArea.UppValue, limGraphArea.MinValue, limGraphArea.MaxValue)
        TrackBarValueSet(sldAreaMin, limGraphArea.LowValue, limGraphArea.MinValue, limGraphArea.MaxValue)
        limGraphArea.LowValue = Me.UnitDataN(limGraphArea.DataIdentLow)
        limGraphArea.UppValue = Me.UnitDataN(limGraphArea.DataIdentUpp)
        limJudgeArea.LowValue = Me.UnitDataN(limJudgeArea.DataIdentLow)
        limJudgeArea.UppValue = Me.UnitDataN(limJudgeArea.DataIdentUpp)
        TrackBarValueSet(sldWarningMax, limJudgeArea.UppValue, limJudgeArea.MinValue, limJudgeArea.MaxValue)
        TrackBarValueSet(sldWarningMin, limJudgeArea.LowValue, limJudgeArea.MinValue, limJudgeArea.MaxValue)
        TrackBarValueSet(sldAreaMax, limGraphArea.UppValue, limGraphArea.MinValue, limGraphArea.MaxValue)
        TrackBarValueSet(sldAreaMin, limGraphArea.LowValue, limGraphArea.MinValue, limGraphArea.MaxValue)
        ' Each arrow button is disabled when its limit already sits at the bound it would move
        ' toward.
        btnWarningUpR.Enabled = Not (limJudgeArea.UppValue = limJudgeArea.MaxValue)
        btnWarningUpL.Enabled = Not (limJudgeArea.UppValue = limJudgeArea.MinValue)
        btnWarningLowR.Enabled = Not (limJudgeArea.LowValue = limJudgeArea.MaxValue)
        btnWarningLowL.Enabled = Not (limJudgeArea.LowValue = limJudgeArea.MinValue)
        ' These two reassign btnWarningUpL and btnWarningLowR, replacing the results above, so
        ' each ends enabled exactly when the upper and lower judge limits differ.
        btnWarningUpL.Enabled = Not (limJudgeArea.UppValue = limJudgeArea.LowValue)
        btnWarningLowR.Enabled = Not (limJudgeArea.UppValue = limJudgeArea.LowValue)
        btnAreaUpR.Enabled = Not (limGraphArea.UppValue = limGraphArea.MaxValue)
        btnAreaUpL.Enabled = Not (limGraphArea.UppValue = limGraphArea.MinValue)
        btnAreaDwnR.Enabled = Not (limGraphArea.LowValue = limGraphArea.MaxValue)
        btnAreaDwnL.Enabled = Not (limGraphArea.LowValue = limGraphArea.MinValue)
        ' Same replacement for the graph area: btnAreaUpL and btnAreaDwnR end enabled exactly when
        ' the upper and lower graph limits differ.
        btnAreaUpL.Enabled = Not (limGraphArea.UppValue = limGraphArea.LowValue)
        btnAreaDwnR.Enabled = Not (limGraphArea.UppValue = limGraphArea.LowValue)
        numButton.Value = Me.UnitDataN(numButton.DataIdent)
        ' vscMaxData keeps whatever DataIdent it already has; it is not rebuilt from the data
        ' number here.
        vscMaxData.Value = Me.UnitDataN(vscMaxData.DataIdent)
        imgMain.Refresh()
    End Function

    Private Sub valDataNo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles valDataNo.ValueChanged
        ' Same key scheme as UpdateTargetData but with the suffix taken from valDataNo; here keys
        ' and values are set first, so each slider is positioned only once, and the arrow buttons
        ' are not re-evaluated in this method.
        Dim i As String = valDataNo.Value.ToString
        '判定上下限エリアの設定
        limJudgeArea.DataIdentUpp = "upperJudge" & i
        limJudgeArea.DataIdentLow = "lowerJudge" & i
        '表示エリアの設定
        limGraphArea.DataIdentUpp = "maxVertical" & i
        limGraphArea.DataIdentLow = "minVertical" & i
        '1目盛りあたり(グラフエリア)
        numButton.DataIdent = "unitVertical" & i
        limGraphArea.LowValue = Me.UnitDataN(limGraphArea.DataIdentLow)
        limGraphArea.UppValue = Me.UnitDataN(limGraphArea.DataIdentUpp)
        limJudgeArea.LowValue = Me.UnitDataN(limJudgeArea.DataIdentLow)
        limJudgeArea.UppValue = Me.UnitDataN(limJudgeArea.DataIdentUpp)
        numButton.Value = Me.UnitDataN(numButton.DataIdent)
        '部品点推移
        lblMax.Text = Format(Me.UnitDataN("saveDataMax" & i), "0.0000")
        lblMin.Text = Format(Me.UnitDataN("saveDataMin" & i), "0.0000")
        lblResultDataNum.Text = CStr(Me.UnitDataN("resultDataNum" & i))
        TrackBarValueSet(sldWarningMax, limJudgeArea.UppValue, limJudgeArea.MinValue, limJudgeArea.MaxValue)
        TrackBarValueSet(sldWarningMin, limJudgeArea.LowValue, limJudgeArea.MinValue, limJudgeArea.MaxValue)
        TrackBarValueSet(sldAreaMax, limGraphArea.UppValue, limGraphArea.MinValue, limGraphArea.MaxValue)
        TrackBarValueSet(sldAreaMin, limGraphArea.LowValue, limGraphArea.MinValue, limGraphArea.MaxValue)
        ' The calculation and comment labels are not keyed by data number.
        lblCalcValue.Text = Me.UnitDataS("calcDisp")
        lblCommentValue.Text = Me.UnitDataS("commentDisp")
        imgMain.Refresh()
    End Sub

    '判定下限スライダー
    Private Sub limJudgeArea_ValueChangedLow(ByVal sender As Object, ByVal e As System.EventArgs) Handles limJudgeArea.ValueChangedLow
        ' StopChangeEvent stays True while this handler writes LowValue back and is cleared only
        ' at the end.
        limJudgeArea.StopChangeEvent = True
        ' Only one correction applies: with minimum 0 and upper 50, a lower of 60 becomes 50 and a
        ' lower of -5 becomes 0.
        If limJudgeArea.LowValue > limJudgeArea.UppValue Then '下限ラインが上限を超えていた場合
            limJudgeArea.LowValue = limJudgeArea.UppValue
        ElseIf limJudgeArea.LowValue < limJudgeArea.MinValue Then '下限ラインがグラフの最小値を下回っていた場合
            limJudgeArea.LowValue = limJudgeArea.MinValue
        End If
        TrackBarValueSet(sldWarningMin, limJudgeArea.LowValue, limJudgeArea.MinValue, limJudgeArea.MaxValue)
        ' At the minimum the left arrow is disabled, and auto-repeat is stopped if that is the
        ' button being held, since the limit cannot move further that way.
        If limJudgeArea.LowValue = limJudgeArea.MinValue Then
            btnWarningLowL.Enabled = False
            If btnUpDiv = BTNSTYLE.btnWarningLowL Then timGlaphMax.Enabled = False
        Else
            btnWarningLowL.Enabled = True
        End If
        ' When the two limits meet, neither may move toward the other, so lower-right and
        ' upper-left are disabled together.
        If limJudgeArea.LowValue = limJudgeArea.UppValue Then
            btnWarningLowR.Enabled = False
            btnWarningUpL.Enabled = False
            If btnUpDiv = BTNSTYLE.btnWarningLowR Or btnUpDiv = BTNSTYLE.btnWarningUpL Then timGlaphMax.Enabled = False
        Else
            btnWarningLowR.Enabled = True
            btnWarningUpL.Enabled = True
        End If
        imgMain.Refresh()
        limJudgeArea.StopChangeEvent = False
    End Sub

    '判定上限スライダー
    Private Sub limJudgeArea_ValueChangedUpp(ByVal sender As Object, ByVal e As System.EventArgs) Handles limJudgeArea.ValueChangedUpp
        ' Mirror of the lower handler: upper is capped at MaxValue and floored at LowValue, e.g.
        ' maximum 100 and lower 20 turn an upper of 15 into 20.
        limJudgeArea.StopChangeEvent = True
        If limJudgeArea.UppValue > limJudgeArea.MaxValue Then '上限ラインが最大を超えていた場合
            limJudgeArea.UppValue = limJudgeArea.MaxValue
        ElseIf limJudgeArea.UppValue < limJudgeArea.LowValue Then '上限ラインが下限を下回っていた場合
            limJudgeArea.UppValue = limJudgeArea.LowValue
        End If
        TrackBarValueSet(sldWarningMax, limJudgeArea.UppValue, limJudgeArea.MinValue, limJudgeArea.MaxValue)
        If limJudgeArea.UppValue = limJudgeArea.MaxValue Then
            btnWarningUpR.Enabled = False
            If btnUpDiv = BTNSTYLE.btnWarningUpR Then timGlaphMax.Enabled = False
        Else
            btnWarningUpR.Enabled = True
        End If
        If limJudgeArea.UppValue = limJudgeArea.LowValue Then
            btnWarningUpL.Enabled = False
            btnWarningLowR.Enabled = False
            If btnUpDiv = BTNSTYLE.btnWarningUpL Or btnUpDiv = BTNSTYLE.btnWarningLowR Then timGlaphMax.Enabled = False
        Else
            btnWarningUpL.Enabled = True
            btnWarningLowR.Enabled = True
        End If
        imgMain.Refresh()
        limJudgeArea.StopChangeEvent = False
    End Sub

    Private Sub TrackBarValueSet(ByRef pTrkBar As FZ_CustomControl.SliderSet, ByVal value As Double, ByVal minValue As Double, ByVal maxValue As Double)
        ' Maps value linearly from minValue..maxValue onto slider positions 0 to 100: for min -10,
        ' max 30 and value 10 the rate is 2.5, the offset 25 and the position 50.
        Dim rate As Double = 100 / (maxValue - minValue)
        Dim offset As Double = -minValue * rate
        ' CInt rounds half to even, and results outside the range are clamped to 0 or 100;
        ' minValue must differ from maxValue, otherwise the rate is infinite or NaN and CInt
        ' throws OverflowException.
        Dim position As Integer = CInt(rate * value + offset)
        If position > 100 Then
            position = 100
        ElseIf position < 0 Then
            position = 0
        End If
        ' Tag is True only while Measurement is written, so a slider handler that checks Tag can
        ' tell this update from a user drag.
        pTrkBar.Tag = True
        pTrkBar.Measurement = position
        pTrkBar.Tag = False
    End Sub

    Private Sub btnWarningLowR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWarningLowR.Click
        ' One click moves the lower limit up by 1 but never past the upper limit.
        If limJudgeArea.LowValue + 1 > limJudgeArea.UppValue Then
            limJudgeArea.LowValue = limJudgeArea.UppValue
        Else
            limJudgeArea.LowValue = limJudgeArea.LowValue + 1
        End If
        TrackBarValueSet(sldWarningMin, limJudgeArea.LowValue, limJudgeArea.MinValue, limJudgeArea.MaxValue)
        imgMain.Refresh()
    End Sub

    Private Sub btnWarningLowL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWarningLowL.Click
        ' Floors at MinValue; with <= a result exactly at the minimum is assigned the minimum,
        ' which is the same value.
        If limJudgeArea.LowValue - 1 <= limJudgeArea.MinValue Then
            limJudgeArea.LowValue = limJudgeArea.MinValue
        Else
            limJudgeArea.LowValue = limJudgeArea.LowValue - 1
        End If
        TrackBarValueSet(sldWarningMin, limJudgeArea.LowValue, limJudgeArea.MinValue, limJudgeArea.MaxValue)
        imgMain.Refresh()
    End Sub

    Private Sub btnWarningUpR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWarningUpR.Click
        ' One click raises the upper limit by 1, capped at MaxValue.
        If limJudgeArea.UppValue + 1 > limJudgeArea.MaxValue Then
            limJudgeArea.UppValue = limJudgeArea.MaxValue
        Else
            limJudgeArea.UppValue = limJudgeArea.UppValue + 1
        End If
        TrackBarValueSet(sldWarningMax, limJudgeArea.UppValue, limJudgeArea.MinValue, limJudgeArea.MaxValue)
        imgMain.Refresh()
    End Sub

    Private Sub btnWarningUpL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWarningUpL.Click
        ' One click lowers the upper limit by 1, floored at the lower limit.
        If limJudgeArea.UppValue - 1 < limJudgeArea.LowValue Then
            limJudgeArea.UppValue = limJudgeArea.LowValue
        Else
            limJudgeArea.UppValue = limJudgeArea.UppValue - 1
        End If
        TrackBarValueSet(sldWarningMax, limJudgeArea.UppValue, limJudgeArea.MinValue, limJudgeArea.MaxValue)
        imgMain.Refresh()
    End Sub

    'タイマーイベント
    Private Sub timGlaphMax_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGlaphMax.Tick
        ' MouseDown sets a 500 ms interval, so the first repeat comes after half a second and each
        ' later one after 100 ms.
        timGlaphMax.Interval = 100
        ' Any exception from a step is caught and ignored, and the timer keeps running.
        Try
            Select Case btnUpDiv
                Case BTNSTYLE.btnWarningUpL
                    If limJudgeArea.UppValue - 1 < limJudgeArea.LowValue Then
                        limJudgeArea.UppValue = limJudgeArea.LowValue
                    Else
                        limJudgeArea.UppValue = limJudgeArea.UppValue - 1
                    End If
                Case BTNSTYLE.btnWarningUpR
                    If limJudgeArea.UppValue + 1 > limJudgeArea.MaxValue Then
                        limJudgeArea.UppValue = limJudgeArea.MaxValue
                    Else
                        limJudgeArea.UppValue = limJudgeArea.UppValue + 1
                    End If
                Case BTNSTYLE.btnWarningLowL
                    If limJudgeArea.LowValue - 1 < limJudgeArea.MinValue Then
                        limJudgeArea.LowValue = limJudgeArea.MinValue
                    Else
                        limJudgeArea.LowValue = limJudgeArea.LowValue - 1
                    End If
                Case BTNSTYLE.btnWarningLowR
                    If limJudgeArea.LowValue + 1 > limJudgeArea.UppValue Then
                        limJudgeArea.LowValue = limJudgeArea.UppValue
                    Else
                        limJudgeArea.LowValue = limJudgeArea.LowValue + 1
                    End If
                Case BTNSTYLE.btnAreaUpL
                    If limGraphArea.UppValue - 1 < limGraphArea.LowValue Then
                        limGraphArea.UppValue = limGraphArea.LowValue
                    Else
                        limGraphArea.UppValue = limGraphArea.UppValue - 1
                    End If
                Case BTNSTYLE.btnAreaUpR
                    If limGraphArea.UppValue + 1 > limGraphArea.MaxValue Then
                        limGraphArea.UppValue = limGraphArea.MaxValue
                    Else
                        limGraphArea.UppValue = limGraphArea.UppValue + 1
                    End If
                Case BTNSTYLE.btnAreaLowL
                    If limGraphArea.LowValue - 1 < limGraphArea.MinValue Then
                        limGraphArea.LowValue = limGraphArea.MinValue
                    Else
                        limGraphArea.LowValue = limGraphArea.LowValue - 1
                    End If
                Case BTNSTYLE.btnAreaLowR
                    If limGraphArea.LowValue + 1 > limGraphArea.UppValue Then
                        limGraphArea.LowValue = limGraphArea.UppValue
                    Else
                        limGraphArea.LowValue = limGraphArea.LowValue + 1
                    End If
                ' Move cases shift both graph limits by the numButton step with no bound check;
                ' moving up raises the upper limit first and moving down lowers the lower limit
                ' first, so for a non-negative step lower stays at or below upper between the two
                ' assignments.
                Case BTNSTYLE.btnMoveUp
                    Dim moveStep As Double = numButton.Value
                    limGraphArea.UppValue = limGraphArea.UppValue + moveStep
                    limGraphArea.LowValue = limGraphArea.LowValue + moveStep
                Case BTNSTYLE.btnMoveDown
                    Dim moveStep As Double = numButton.Value
                    limGraphArea.LowValue = limGraphArea.LowValue - moveStep
                    limGraphArea.UppValue = limGraphArea.UppValue - moveStep
                ' btnSizeUp pulls both ends inward by the step (0 to 100 with step 10 becomes 10
                ' to 90), and btnSizeDown pushes them outward by the same amount.
                Case BTNSTYLE.btnSizeUp
                    Dim scaleStep As Double = numButton.Value
                    limGraphArea.UppValue = limGraphArea.UppValue - scaleStep
                    limGraphArea.LowValue = limGraphArea.LowValue + scaleStep
                Case BTNSTYLE.btnSizeDown
                    Dim scaleStep As Double = numButton.Value
                    limGraphArea.UppValue = limGraphArea.UppValue + scaleStep
                    limGraphArea.LowValue = limGraphArea.LowValue - scaleStep
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Records the held button in btnUpDiv, the field the tick handler and the limit handlers
    ''' compare against, then starts the timer.
    ''' </summary>
    Private Sub btnWarningUpL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnWarningUpL.MouseDown
        timGlaphMax.Interval = 500
        btnUpDiv = BTNSTYLE.btnWarningUpL
        timGlaphMax.Enabled = True
    End Sub

    Private Sub btnWarningUpR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnWarningUpR.MouseDown
        timGlaphMax.Interval = 500
        btnUpDiv = BTNSTYLE.btnWarningUpR
        timGlaphMax.Enabled = True
    End Sub

    Private Sub btnWarningLowL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnWarningLowL.MouseDown
        timGlaphMax.Interval = 500
        btnUpDiv = BTNSTYLE.btnWarningLowL
        timGlaphMax.Enabled = True
    End Sub

    Private Sub btnWarningLowR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnWarningLowR.MouseDown
        timGlaphMax.Interval = 500
        btnUpDiv = BTNSTYLE.btnWarningLowR
        timGlaphMax.Enabled = True
    End Sub

    Private Sub btnWarningUpL_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnWarningUpL.MouseUp
        ' Stops auto-repeat, then brings the slider up to date, because the tick handler changes
        ' only the limit values and never moves the slider.
        timGlaphMax.Enabled = False
        TrackBarValueSet(sldWarningMax, limJudgeArea.UppValue, limJudgeArea.MinValue, limJudgeArea.MaxValue)
        sldWarningMax.Refresh()
        imgMain.Refresh()
    End Sub

    Private Sub btnWarningUpR_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnWarningUpR.MouseUp
        timGlaphMax.Enabled = False
        TrackBarValueSet(sldWarningMax, limJudgeArea.UppValue, limJudgeArea.MinValue, limJudgeArea.MaxValue)
        sldWarningMax.Refresh()
        imgMain.Refresh()
    End Sub

    Private Sub btnWarningLowL_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnWarningLowL.MouseUp
        timGlaphMax.Enabled = False
        TrackBarValueSet(sldWarningMin, limJudgeArea.LowValue, limJudgeArea.MinValue, limJudgeArea.MaxValue)
        sldWarningMin.Refresh()
        imgMain.Refresh()
    End Sub

    Private Sub btnWarningLowR_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnWarningLowR.MouseUp
        timGlaphMax.Enabled = False
        TrackBarValueSet(sldWarningMin, limJudgeArea.LowValue, limJudgeArea.MinValue, limJudgeArea.MaxValue)
        sldWarningMin.Refresh()
        imgMain.Refresh()
    End Sub

End Class
