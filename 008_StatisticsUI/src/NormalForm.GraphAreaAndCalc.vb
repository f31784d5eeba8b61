' Handlers for a statistics form that let the user adjust two value ranges, the displayed graph
' range in limGraphArea and the judge range in limJudgeArea, and keep each range's limit box,
' paired percentage sliders and graph image in step. Step buttons, move/size buttons and sliders
' write new upper and lower values into the limit boxes. The limit boxes' change handlers then
' pull the values back inside MinValue..MaxValue with the lower value below the upper, re-sync the
' slider and repaint imgMain. Holding a button stores which one in btnUpDiv and starts
' timGlaphMax; the change handlers compare btnUpDiv to stop that timer once the held button
' reaches its limit. The lower half reads and writes per-calculation settings in UnitDataN under
' keys built from currentIndex.
Imports FZ_CustomControl
Imports FZ_FormBase.FZ_FormBase
Imports ProcItemForm
Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    ''' <summary>
    ''' Codes stored in btnUpDiv by the mouse-down handlers and checked by the range-change handlers
    ''' to decide whether the held button's timer must stop.
    ''' </summary>
    Public Enum BTNSTYLE
        btnOther = -1
        btnWarningUpL = 1
        btnWarningUpR = 2
        btnWarningLowL = 3
        btnWarningLowR = 4
        btnAreaUpL = 5
        btnAreaUpR = 6
        btnAreaLowL = 7
        btnAreaLowR = 8
        btnMoveUp = 9
        btnMoveDown = 10
        btnSizeUp = 11
        btnSizeDown = 12
    End Enum

    ''' <summary>
    ''' Reloads the graph range from UnitDataN, but only when at least two data points exist;
    ''' otherwise lblmsg is shown and nothing changes.
    ''' </summary>
    Private Sub btnGlaphAuto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGlaphAuto.Click

        Dim nDataNum As Integer

        nDataNum = UnitDataN("dataCount")

        If nDataNum < 2 Then
            Me.lblmsg.Visible = True
            Return
        Else
            Me.lblmsg.Visible = False
        End If

        ' Both auto keys are zeroed before the limits are read back through the limit box's
        ' DataIdentUpp and DataIdentLow keys.
        UnitDataN("autoDispMax") = 0
        UnitDataN("autoDispMin") = 0


        ' The write order avoids a moment where the lower value is at or above the upper one,
        ' which ValueChangedLow or ValueChangedUpp would correct. For example, with a current
        ' range of 0..10 and a new range of 20..30, Upp 10 is below 20, so Upp is set to 30 before
        ' Low is set to 20. With a new range of 2..5, Low goes to 2 first and Upp then to 5.
        If Me.limGraphArea.UppValue < UnitDataN(Me.limGraphArea.DataIdentLow) Then  'アップがロー以下か？　表示エリア
            Me.limGraphArea.UppValue = UnitDataN(Me.limGraphArea.DataIdentUpp)
            Me.limGraphArea.LowValue = UnitDataN(Me.limGraphArea.DataIdentLow)
        Else
            Me.limGraphArea.LowValue = UnitDataN(Me.limGraphArea.DataIdentLow)
            Me.limGraphArea.UppValue = UnitDataN(Me.limGraphArea.DataIdentUpp)
        End If

        imgMain.Refresh()

    End Sub

    ''' <summary>
    ''' The spin value is read only when a button acts, so a change here just repaints.
    ''' </summary>
    Private Sub numButton_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numButton.ValueChanged
        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' Shifts the whole graph range up by the step stored in UnitDataN under numButton's DataIdent,
    ''' keeping its width.
    ''' </summary>
    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click

        Dim dDiff As Double

        dDiff = UnitDataN(Me.numButton.DataIdent)

        ' Upper is raised before lower. If the step is larger than the range width, raising Low
        ' first would make it pass Upp and trigger the ValueChangedLow correction.
        Me.limGraphArea.UppValue = Me.limGraphArea.UppValue + dDiff
        Me.limGraphArea.LowValue = Me.limGraphArea.LowValue + dDiff

        ' Both sliders are re-synced because the shift moved both ends.
        Me.TrackBarValueSet(Me.sldAreaMax, Me.limGraphArea.UppValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)
        Me.TrackBarValueSet(Me.sldAreaMin, Me.limGraphArea.LowValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)

        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' Marks which button is held and starts the repeat timer at a 500 ms interval; MouseUp stops
    ''' it.
    ''' </summary>
    Private Sub btnMoveUp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMoveUp.MouseDown
        btnUpDiv = BTNSTYLE.btnMoveUp
        Me.timGlaphMax.Interval = 500
        Me.timGlaphMax.Enabled = True
    End Sub

    Private Sub btnMoveUp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMoveUp.MouseUp
        Me.timGlaphMax.Enabled = False
        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' Mirror of btnMoveUp_Click: Low is lowered before Upp so the range never inverts along the
    ''' way.
    ''' </summary>
    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click

        Dim dDiff As Double

        dDiff = UnitDataN(Me.numButton.DataIdent)

        Me.limGraphArea.LowValue = Me.limGraphArea.LowValue - dDiff
        Me.limGraphArea.UppValue = Me.limGraphArea.UppValue - dDiff

        Me.TrackBarValueSet(Me.sldAreaMax, Me.limGraphArea.UppValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)
        Me.TrackBarValueSet(Me.sldAreaMin, Me.limGraphArea.LowValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)

        imgMain.Refresh()
    End Sub

    Private Sub btnMoveDown_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMoveDown.MouseDown
        btnUpDiv = BTNSTYLE.btnMoveDown
        Me.timGlaphMax.Interval = 500
        Me.timGlaphMax.Enabled = True
    End Sub

    Private Sub btnMoveDown_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMoveDown.MouseUp
        Me.timGlaphMax.Enabled = False
        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' Narrows the range by numButton.Value from each end. Example with Upp 10 and Low 0: a value
    ''' of 3 gives 7..3, so the range becomes 3..7. A value of 5 meets at 5, so Upp is 5 and Low is
    ''' 4. A value of 6 would cross (4 &lt; 6), so nothing changes.
    ''' </summary>
    Private Sub btnSizeUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSizeUp.Click

        Dim dTempMax As Double
        Dim dTempMin As Double

        dTempMax = Me.limGraphArea.UppValue - Me.numButton.Value
        dTempMin = Me.limGraphArea.LowValue + Me.numButton.Value

        If dTempMax > dTempMin Then
            Me.limGraphArea.UppValue = dTempMax
            Me.limGraphArea.LowValue = dTempMin
        ElseIf dTempMax = dTempMin Then
            Me.limGraphArea.UppValue = dTempMax
            Me.limGraphArea.LowValue = dTempMax - 1
        End If

        Me.TrackBarValueSet(Me.sldAreaMax, Me.limGraphArea.UppValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)
        Me.TrackBarValueSet(Me.sldAreaMin, Me.limGraphArea.LowValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)

        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' Widens the range by numButton.Value on both sides, with no bound check here. The limit box's
    ''' change handlers clamp the result to MinValue..MaxValue.
    ''' </summary>
    Private Sub btnSizeDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSizeDown.Click

        Me.limGraphArea.UppValue = Me.limGraphArea.UppValue + Me.numButton.Value
        Me.limGraphArea.LowValue = Me.limGraphArea.LowValue - Me.numButton.Value

        Me.TrackBarValueSet(Me.sldAreaMax, Me.limGraphArea.UppValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)
        Me.TrackBarValueSet(Me.sldAreaMin, Me.limGraphArea.LowValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)

        imgMain.Refresh()
    End Sub

    Private Sub btnSizeUp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSizeUp.MouseDown
        btnUpDiv = BTNSTYLE.btnSizeUp
        Me.timGlaphMax.Interval = 500
        Me.timGlaphMax.Enabled = True
    End Sub

    Private Sub btnSizeUp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSizeUp.MouseUp
        Me.timGlaphMax.Enabled = False
        imgMain.Refresh()
    End Sub

    Private Sub btnSizeDown_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSizeDown.MouseDown
        btnUpDiv = BTNSTYLE.btnSizeDown
        Me.timGlaphMax.Interval = 500
        Me.timGlaphMax.Enabled = True
    End Sub

    Private Sub btnSizeDown_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSizeDown.MouseUp
        Me.timGlaphMax.Enabled = False
        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' Runs when the graph lower value changes. StopChangeEvent is held True while the value is
    ''' corrected so the corrections made here do not re-enter the handlers.
    ''' </summary>
    Private Sub limGraphArea_ValueChangedLow(ByVal sender As Object, ByVal e As System.EventArgs) Handles limGraphArea.ValueChangedLow

        Me.limGraphArea.StopChangeEvent = True

        ' A lower value at or above the upper one is pushed to 0.0001 below it. Example: Upp 10
        ' and Low set to 12 give Low 9.9999. If that would fall below MinValue (Min 10 and Upp
        ' 10), Low becomes MinValue instead.
        If Me.limGraphArea.LowValue >= Me.limGraphArea.UppValue Then
            If (Me.limGraphArea.MinValue > Me.limGraphArea.UppValue - 0.0001) Then    'JLimitBoxの制限範囲より小さくなったら自動的にずらす
                Me.limGraphArea.LowValue = Me.limGraphArea.MinValue
            Else
                Me.limGraphArea.LowValue = Me.limGraphArea.UppValue - 0.0001
            End If
        ElseIf Me.limGraphArea.LowValue < Me.limGraphArea.MinValue Then
            Me.limGraphArea.LowValue = Me.limGraphArea.MinValue
        End If

        Me.TrackBarValueSet(Me.sldAreaMin, Me.limGraphArea.LowValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)

        ' At MinValue the step-down button is disabled, and its auto-repeat is stopped if it is
        ' the held button.
        If Me.limGraphArea.LowValue = Me.limGraphArea.MinValue Then
            Me.btnAreaDwnL.Enabled = False
            If btnUpDiv = BTNSTYLE.btnAreaLowL Then
                Me.timGlaphMax.Enabled = False
            End If
        Else
            Me.btnAreaDwnL.Enabled = True
        End If

        ' When the range collapses to a single value, the buttons that would narrow it further are
        ' disabled and their repeat is stopped.
        If Me.limGraphArea.LowValue = Me.limGraphArea.UppValue Then
            Me.btnAreaDwnR.Enabled = False
            Me.btnAreaUpL.Enabled = False
            If btnUpDiv = BTNSTYLE.btnAreaLowR Or btnUpDiv = BTNSTYLE.btnAreaUpL Then
                Me.timGlaphMax.Enabled = False
            End If
        Else
            Me.btnAreaDwnR.Enabled = True
            Me.btnAreaUpL.Enabled = True
        End If

        imgMain.Refresh()

        Me.limGraphArea.StopChangeEvent = False

    End Sub

    ''' <summary>
    ''' Mirror of ValueChangedLow for the upper value: an upper value at or below the lower one
    ''' becomes Low + 0.0001, capped at MaxValue. Values above MaxValue are clamped.
    ''' </summary>
    Private Sub limGraphArea_ValueChangedUpp(ByVal sender As Object, ByVal e As System.EventArgs) Handles limGraphArea.ValueChangedUpp

        Me.limGraphArea.StopChangeEvent = True

        If Me.limGraphArea.UppValue <= Me.limGraphArea.LowValue Then
            If ((Me.limGraphArea.LowValue + 0.0001) > Me.limGraphArea.MaxValue) Then   'JLimitBoxの制限範囲より小さくなったら自動的にずらす
                Me.limGraphArea.UppValue = Me.limGraphArea.MaxValue
            Else
                Me.limGraphArea.UppValue = Me.limGraphArea.LowValue + 0.0001
            End If
        ElseIf Me.limGraphArea.UppValue > Me.limGraphArea.MaxValue Then
            Me.limGraphArea.UppValue = Me.limGraphArea.MaxValue
        End If

        Me.TrackBarValueSet(Me.sldAreaMax, Me.limGraphArea.UppValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)

        ' At MaxValue the step-up button is disabled and its auto-repeat is stopped if it is the
        ' held button.
        If Me.limGraphArea.UppValue = Me.limGraphArea.MaxValue Then
            Me.btnAreaUpR.Enabled = False
            If btnUpDiv = BTNSTYLE.btnAreaUpR Then
                Me.timGlaphMax.Enabled = False
            End If
        Else
            Me.btnAreaUpR.Enabled = True
        End If

        If Me.limGraphArea.UppValue = Me.limGraphArea.LowValue Then
            Me.btnAreaUpL.Enabled = False
            Me.btnAreaDwnR.Enabled = False
            If btnUpDiv = BTNSTYLE.btnAreaUpL Or btnUpDiv = BTNSTYLE.btnAreaLowR Then
                Me.timGlaphMax.Enabled = False
            End If
        Else
            Me.btnAreaUpL.Enabled = True
            Me.btnAreaDwnR.Enabled = True
        End If

        imgMain.Refresh()

        Me.limGraphArea.StopChangeEvent = False

    End Sub

    ''' <summary>
    ''' A slider whose Tag converts to True is ignored, and a Nothing Tag lets the handler run.
    ''' </summary>
    Private Sub sldAreaMax_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sldAreaMax.ValueChanged
        If Not IsNothing(Me.sldAreaMax.Tag) AndAlso CBool(Me.sldAreaMax.Tag) = True Then Exit Sub

        Try
            ' Sliders are compared by their Measurement percentage. A max slider dragged to or
            ' below the min slider snaps onto it, and the upper value is collapsed to the lower
            ' one.
            If Me.sldAreaMax.Measurement <= Me.sldAreaMin.Measurement Then
                Me.sldAreaMax.Measurement = Me.sldAreaMin.Measurement
                Me.limGraphArea.UppValue = Me.limGraphArea.LowValue
            Else
                Dim dChangeDat As Double

                ' Otherwise the slider percentage is mapped into the limit box's range by
                ' TrackBarValueGet.
                dChangeDat = Me.TrackBarValueGet(Me.sldAreaMax, Me.limGraphArea)

                Me.limGraphArea.UppValue = dChangeDat
            End If
            imgMain.Refresh()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of sldAreaMax_ValueChanged for the lower graph slider: crossing the max slider
    ''' collapses the lower value onto the upper one.
    ''' </summary>
    Private Sub sldAreaMin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sldAreaMin.ValueChanged
        If Not IsNothing(Me.sldAreaMin.Tag) AndAlso CBool(Me.sldAreaMin.Tag) = True Then Exit Sub
        Try
            If Me.sldAreaMax.Measurement <= Me.sldAreaMin.Measurement Then
                Me.sldAreaMin.Measurement = Me.sldAreaMax.Measurement
                Me.limGraphArea.LowValue = Me.limGraphArea.UppValue
            Else
                Dim dChangeDat As Double

                dChangeDat = Me.TrackBarValueGet(Me.sldAreaMin, Me.limGraphArea)

                Me.limGraphArea.LowValue = dChangeDat
            End If
            imgMain.Refresh()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same logic applied to the judge range. Here the repaint sits after the Try block, so it runs
    ''' even when an exception was discarded.
    ''' </summary>
    Private Sub sldWarningMax_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sldWarningMax.ValueChanged
        If Not IsNothing(Me.sldWarningMax.Tag) AndAlso CBool(Me.sldWarningMax.Tag) = True Then Exit Sub
        Try
            If Me.sldWarningMax.Measurement <= Me.sldWarningMin.Measurement Then
                Me.sldWarningMax.Measurement = Me.sldWarningMin.Measurement
                Me.limJudgeArea.UppValue = Me.limJudgeArea.LowValue
            Else
                Dim dChangeDat As Double

                dChangeDat = Me.TrackBarValueGet(Me.sldWarningMax, Me.limJudgeArea)

                Me.limJudgeArea.UppValue = dChangeDat
            End If

        Catch ex As Exception

        End Try
        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' Lower judge slider, mirroring sldWarningMax_ValueChanged, with the repaint inside the Try as
    ''' in the graph-range handlers.
    ''' </summary>
    Private Sub sldWarningMin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sldWarningMin.ValueChanged
        If Not IsNothing(Me.sldWarningMin.Tag) AndAlso CBool(Me.sldWarningMin.Tag) = True Then Exit Sub
        Try
            If Me.sldWarningMax.Measurement <= Me.sldWarningMin.Measurement Then
                Me.sldWarningMin.Measurement = Me.sldWarningMax.Measurement
                Me.limJudgeArea.LowValue = Me.limJudgeArea.UppValue
            Else
                Dim dChangeDat As Double

                dChangeDat = Me.TrackBarValueGet(Me.sldWarningMin, Me.limJudgeArea)

                Me.limJudgeArea.LowValue = dChangeDat
            End If
            imgMain.Refresh()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Maps a slider's 0..100 Measurement linearly onto the limit box's MinValue..MaxValue and
    ''' clamps the result. Example: Min 0, Max 200 and Measurement 25 give 0 + 200 × 0.25 = 50.
    ''' Measurement 120 gives 240, which is clamped to 200.
    ''' </summary>
    Private Function TrackBarValueGet(ByRef pTrkBar As FZ_CustomControl.SliderSet, ByRef pNumBox As FZ_CustomControl.LimitBox) As Double

        Dim dDiffer As Double = 0
        Dim dResult As Double = 0

        dDiffer = pNumBox.MaxValue - pNumBox.MinValue
        dResult = pNumBox.MinValue + dDiffer * (pTrkBar.Measurement / 100.0)

        If dResult < pNumBox.MinValue Then
            dResult = pNumBox.MinValue
        ElseIf dResult > pNumBox.MaxValue Then
            dResult = pNumBox.MaxValue
        End If

        Return dResult

    End Function

    ''' <summary>
    ''' Lowers the graph upper value by one unit, stopping at the lower value so the range can
    ''' shrink to zero width but not invert.
    ''' </summary>
    Private Sub btnAreaUpL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAreaUpL.Click

        If Me.limGraphArea.UppValue - 1 < Me.limGraphArea.LowValue Then
            Me.limGraphArea.UppValue = Me.limGraphArea.LowValue
        Else
            Me.limGraphArea.UppValue = Me.limGraphArea.UppValue - 1
        End If

        Me.TrackBarValueSet(Me.sldAreaMax, Me.limGraphArea.UppValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)
        imgMain.Refresh()

    End Sub

    ''' <summary>
    ''' Raises the upper value by one unit, capped at MaxValue.
    ''' </summary>
    Private Sub btnAreaUpR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAreaUpR.Click

        If Me.limGraphArea.UppValue + 1 > Me.limGraphArea.MaxValue Then
            Me.limGraphArea.UppValue = Me.limGraphArea.MaxValue
        Else
            Me.limGraphArea.UppValue = Me.limGraphArea.UppValue + 1
        End If


        Me.TrackBarValueSet(Me.sldAreaMax, Me.limGraphArea.UppValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)
        imgMain.Refresh()

    End Sub

    ''' <summary>
    ''' Lowers the lower value by one unit. A result at or below MinValue is set to MinValue.
    ''' </summary>
    Private Sub btnAreaDwnL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAreaDwnL.Click

        If Me.limGraphArea.LowValue - 1 <= Me.limGraphArea.MinValue Then
            Me.limGraphArea.LowValue = Me.limGraphArea.MinValue
        Else
            Me.limGraphArea.LowValue = Me.limGraphArea.LowValue - 1
        End If

        Me.TrackBarValueSet(Me.sldAreaMin, Me.limGraphArea.LowValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)
        imgMain.Refresh()

    End Sub

    ''' <summary>
    ''' Raises the lower value by one unit, stopping at the upper value.
    ''' </summary>
    Private Sub btnAreaDwnR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAreaDwnR.Click

        If Me.limGraphArea.LowValue + 1 > Me.limGraphArea.UppValue Then
            Me.limGraphArea.LowValue = Me.limGraphArea.UppValue
        Else
            Me.limGraphArea.LowValue = Me.limGraphArea.LowValue + 1
        End If

        Me.TrackBarValueSet(Me.sldAreaMin, Me.limGraphArea.LowValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)
        imgMain.Refresh()

    End Sub

    Private Sub btnAreaUpL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAreaUpL.MouseDown
        btnUpDiv = BTNSTYLE.btnAreaUpL
        Me.timGlaphMax.Interval = 500
        Me.timGlaphMax.Enabled = True
    End Sub

    ''' <summary>
    ''' On release the timer stops and the slider is re-synced and redrawn, so it shows the final
    ''' value after repeated steps.
    ''' </summary>
    Private Sub btnAreaUpL_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAreaUpL.MouseUp
        Me.timGlaphMax.Enabled = False
        Me.TrackBarValueSet(Me.sldAreaMax, Me.limGraphArea.UppValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)
        Me.sldAreaMax.Refresh()
        imgMain.Refresh()
    End Sub

    Private Sub btnAreaUpR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAreaUpR.MouseDown
        btnUpDiv = BTNSTYLE.btnAreaUpR
        Me.timGlaphMax.Interval = 500
        Me.timGlaphMax.Enabled = True
    End Sub

    Private Sub btnAreaUpR_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAreaUpR.MouseUp
        Me.timGlaphMax.Enabled = False
        Me.TrackBarValueSet(Me.sldAreaMax, Me.limGraphArea.UppValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)
        Me.sldAreaMax.Refresh()
        imgMain.Refresh()
    End Sub

    Private Sub btnAreaDwnL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAreaDwnL.MouseDown
        btnUpDiv = BTNSTYLE.btnAreaLowL
        Me.timGlaphMax.Interval = 500
        Me.timGlaphMax.Enabled = True
    End Sub

    Private Sub btnAreaDwnL_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAreaDwnL.MouseUp
        Me.timGlaphMax.Enabled = False
        Me.TrackBarValueSet(Me.sldAreaMin, Me.limGraphArea.LowValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)
        Me.sldAreaMin.Refresh()
        imgMain.Refresh()
    End Sub

    Private Sub btnAreaDwnR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAreaDwnR.MouseDown
        btnUpDiv = BTNSTYLE.btnAreaLowR
        Me.timGlaphMax.Interval = 500
        Me.timGlaphMax.Enabled = True
    End Sub

    Private Sub btnAreaDwnR_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAreaDwnR.MouseUp
        Me.timGlaphMax.Enabled = False
        Me.TrackBarValueSet(Me.sldAreaMin, Me.limGraphArea.LowValue, Me.limGraphArea.MinValue, Me.limGraphArea.MaxValue)
        Me.sldAreaMin.Refresh()
        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' Judge-range counterpart of btnGlaphAuto_Click, using the autoJudge keys and the same
    ''' ordering rule to avoid an inverted intermediate range.
    ''' </summary>
    Private Sub btnDataAuto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDataAuto.Click

        Dim nDataNum As Integer

        nDataNum = UnitDataN("dataCount")

        If nDataNum < 2 Then
            Me.lblmsg.Visible = True
            Return
        Else
            Me.lblmsg.Visible = False
        End If

        UnitDataN("autoJudgeMax") = 0
        UnitDataN("autoJudgeMin") = 0


        If Me.limJudgeArea.UppValue < UnitDataN(Me.limJudgeArea.DataIdentLow) Then  'アップがロー以下か？
            Me.limJudgeArea.UppValue = UnitDataN(Me.limJudgeArea.DataIdentUpp)
            Me.limJudgeArea.LowValue = UnitDataN(Me.limJudgeArea.DataIdentLow)
        Else
            Me.limJudgeArea.LowValue = UnitDataN(Me.limJudgeArea.DataIdentLow)
            Me.limJudgeArea.UppValue = UnitDataN(Me.limJudgeArea.DataIdentUpp)
        End If

        imgMain.Refresh()

    End Sub

    ''' <summary>
    ''' isIndexChanged is True while IndexChanged loads the checkbox from stored data. This stops
    ''' that load from writing the value straight back.
    ''' </summary>
    Private Sub chkViewCmt_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkViewCmt.CheckStateChanged
        If isIndexChanged = True Then
            Exit Sub
        End If
        If Me.chkViewCmt.Checked = True Then
            ' The comment-view flag is stored per calculation as 1 or 0 under "commentView"
            ' followed by the current index.
            UnitDataN("commentView" + currentIndex.ToString) = 1
        Else
            UnitDataN("commentView" + currentIndex.ToString) = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected calculation's result and comment flag into the form. The result is shown
    ''' with four decimals, so 3.14159 shows as "3.1416".
    ''' </summary>
    Private Sub IndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        isIndexChanged = True
        If lstView.SelectedIndices.Count = 0 Then
            Exit Sub
        End If
        currentIndex = Me.calclistSet.SelectedIndex
        Dim dResult As Double = UnitDataN("resultNowData" + currentIndex.ToString)
        Me.lblCulcResult.Text = dResult.ToString("F4")
        If UnitDataN("commentView" + currentIndex.ToString) = 1 Then
            Me.chkViewCmt.Checked = True
        Else
            Me.chkViewCmt.Checked = False
        End If
        ' Rebinding DataIdent points the checkbox at the newly selected calculation's key.
        chkViewCmt.DataIdent = "commentView" + currentIndex.ToString
        isIndexChanged = False
    End Sub
    ''' <summary>
    ''' Only records the source index; Paste reads the comment flag stored for it.
    ''' </summary>
    Private Sub Copy(ByVal sender As Object, ByVal e As EventArgs)
        copyNo = Me.calclistSet.SelectedIndex
    End Sub
    ''' <summary>
    ''' Acts only when "calcSetting" or "allEditable" is in the editable list. Setting Checked
    ''' raises CheckStateChanged when the state changes, which stores the copied flag under
    ''' currentIndex.
    ''' </summary>
    Private Sub Paste(ByVal sender As Object, ByVal e As EventArgs)

        If isEditableParam("calcSetting") Or isEditableParam("allEditable") Then
            pastNo = Me.calclistSet.SelectedIndex
            If UnitDataN("commentView" + copyNo.ToString) = 1 Then
                Me.chkViewCmt.Checked = True
            Else
                Me.chkViewCmt.Checked = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clearing the checkbox stores 0 for the current index through CheckStateChanged when it was
    ''' checked.
    ''' </summary>
    Private Sub Delete(ByVal sender As Object, ByVal e As EventArgs)
        Dim no As Integer = Me.calclistSet.SelectedIndex
        Me.chkViewCmt.Checked = False
    End Sub
    ''' <summary>
    ''' Reads the result for currentIndex, the index last stored by IndexChanged, rather than the
    ''' list's current selection.
    ''' </summary>
    Private Sub calclistSet_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles calclistSet.ValueChanged
        Dim dResult As Double = UnitDataN("resultNowData" + currentIndex.ToString)
        Me.lblCulcResult.Text = dResult.ToString("F4")
    End Sub

    ''' <summary>
    ''' Reads the unit's "editableData" string, splits it on semicolons and checks for an exact,
    ''' case-sensitive match. For example, "calcSetting;allEditable" makes both of those names
    ''' editable but not "calc".
    ''' </summary>
    Private Function isEditableParam(ByVal Ident As String) As Boolean

        Dim str As String = ""
        GetUnitData(unitNo, "editableData", str)
        Dim editableParams() As String = str.Split(";"c)
        If editableParams.Contains(Ident) Then
            Return True
        End If
        Return False
    End Function

End Class
