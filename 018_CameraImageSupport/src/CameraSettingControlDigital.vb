' Edits the capture settings of one camera for a processing item: shutter speed picked from a
' fixed list or typed directly, gain, frame or field mode, a partial vertical capture range, and
' strobe output timing. InitControl stores the owning form and sets the captions. DataLoad then
' selects the camera, lays out the groups, reads the camera's ranges from comma- or
' slash-separated strings in the form's unit data, and loads the stored values into the controls.
' Until DataLoad finishes, bInit is False and every change handler returns at once, so loading
' never writes back. After that, each handler snaps or clamps the new value and writes it to the
' form under a key ending in the camera number.
Imports FZ_CustomControl.ControlBase
Imports System.Globalization
Public Class CameraSettingControlDigital
    ''' <summary>
    ''' Set to True only at the end of DataLoad. Every handler checks it first, so control changes
    ''' made while loading are not written to the form.
    ''' </summary>
    Private bInit As Boolean = False
    Private iCameraNo As Integer = 0
    Private parentForm As ProcItemForm.ProcItemForm = Nothing
    Private tmpGrpCameraSetHeight As Integer
    Private tmpLblCameraGainTop As Integer
    Private tmpGrpFrameFieldTop As Integer
    Private tmpGrpPartialTop As Integer
    Private tmpGrpStrobeSetTop As Integer
    ''' <summary>
    ''' Holds 0 while the shutter controls are shown and 1 once either hide method has run. The hide
    ''' and show methods use it so that layout positions are saved and restored only once per hide.
    ''' </summary>
    Private hideShutterSpeedFlag As Integer = 0
    ''' <summary>
    ''' Culture used when parsing the numbers in the camera info strings.
    ''' </summary>
    Private ci As CultureInfo = New CultureInfo("ja-JP")
    ''' <summary>
    ''' Allowed ranges for the two partial-capture handles and the smallest row span between them.
    ''' LoadPartial fills them from the "_partial" info; if that info is missing or disabled, they
    ''' keep their earlier values.
    ''' </summary>
    Private startYMin As Integer
    Private startYMax As Integer
    Private endYMin As Integer
    Private endYMax As Integer
    Private minPartialWidth As Integer
    ''' <summary>
    ''' Step used to snap the direct shutter value. It stays 1 until InitByCameraInfo reads a
    ''' nonzero step from the exposure info.
    ''' </summary>
    Private shtSpdSmallChg As Integer = 1

    Private Sub rdoNormal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNormal.CheckedChanged
        If bInit = False Then Return
        If rdoNormal.Checked = True Then
            cmbShutterSpeedNormal.Enabled = True
            numShutterSpeedDirect.Enabled = False
            ' The list entries have the form "1/N". Substring(2) drops the "1/" and Val reads N,
            ' so "1/500" stores 500. DataLoad's matching loop depends on this same encoding.
            parentForm.UnitDataN("shutterSpeed" & iCameraNo) = Val(cmbShutterSpeedNormal.Text.Substring(2))
        Else
            cmbShutterSpeedNormal.Enabled = False
            numShutterSpeedDirect.Enabled = True
            ' Switching to direct mode stores the numeric box's current measurement, so the saved
            ' value always follows whichever control is active.
            parentForm.UnitDataN("shutterSpeed" & iCameraNo) = numShutterSpeedDirect.Measurement
        End If
    End Sub

    Private Sub cmbShutterSpeedNormal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbShutterSpeedNormal.SelectedIndexChanged
        If bInit = False Then Return
        ' While direct mode is active the list is disabled, so its selection changes are ignored
        ' here.
        If cmbShutterSpeedNormal.Enabled = False Then Return
        parentForm.UnitDataN("shutterSpeed" & iCameraNo) = Val(cmbShutterSpeedNormal.Text.Substring(2))
    End Sub

    Private Sub numShutterSpeedDirect_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numShutterSpeedDirect.ValueChanged
        If bInit = False Then Return
        If numShutterSpeedDirect.Enabled = False Then Return

        ' The handler detaches itself before assigning Value, so the assignments below do not
        ' re-enter this method; it reattaches at the end.
        RemoveHandler numShutterSpeedDirect.ValueChanged, AddressOf numShutterSpeedDirect_ValueChanged
        ' Snaps the value to the nearest step counted from MinValue. For example, with MinValue
        ' 10, step 5 and value 23: (23 - 10 + 2.5) / 5 = 3.1, the floor is 3, and the result is 10
        ' + 15 = 25.
        numShutterSpeedDirect.Value = numShutterSpeedDirect.MinValue + shtSpdSmallChg * Math.Floor((numShutterSpeedDirect.Value - numShutterSpeedDirect.MinValue + shtSpdSmallChg / 2) / shtSpdSmallChg)
        ' Rounding up to a step can pass MaxValue, so the range is checked after snapping.
        If (numShutterSpeedDirect.Value > numShutterSpeedDirect.MaxValue) Then numShutterSpeedDirect.Value = numShutterSpeedDirect.MaxValue
        If (numShutterSpeedDirect.Value < numShutterSpeedDirect.MinValue) Then numShutterSpeedDirect.Value = numShutterSpeedDirect.MinValue
        parentForm.UnitDataN("shutterSpeed" & iCameraNo) = numShutterSpeedDirect.Value
        AddHandler numShutterSpeedDirect.ValueChanged, AddressOf numShutterSpeedDirect_ValueChanged
    End Sub

    Private Sub sldCameraGain_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sldCameraGain.ValueChanged
        If bInit = False Then Return
        If sldCameraGain.Enabled = False Then Return

        RemoveHandler sldCameraGain.ValueChanged, AddressOf sldCameraGain_ValueChanged
        ' Gain is only clamped to the slider range, with no step snapping, before it is stored
        ' under "gain" plus the camera number.
        If (sldCameraGain.Measurement > sldCameraGain.MaxValue) Then sldCameraGain.Measurement = sldCameraGain.MaxValue
        If (sldCameraGain.Measurement < sldCameraGain.MinValue) Then sldCameraGain.Measurement = sldCameraGain.MinValue
        parentForm.UnitDataN("gain" & iCameraNo) = sldCameraGain.Measurement
        AddHandler sldCameraGain.ValueChanged, AddressOf sldCameraGain_ValueChanged
    End Sub

    Private Sub limsldPartial_ValueChangedLow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles limsldPartial.ValueChangedLow
        If bInit = False Then Return

        ' A camera Y size of 0 makes the handler return without snapping or storing the lower
        ' handle.
        Dim camYSize As Integer = Common.GetCameraYSize(parentForm, iCameraNo)
        If camYSize = 0 Then Return

        RemoveHandler limsldPartial.ValueChangedLow, AddressOf limsldPartial_ValueChangedLow

        Dim valLow As Integer, valUpp As Integer
        With limsldPartial
            valLow = .LowValue
            valUpp = .UppValue
            ' Rounds the lower handle's offset from MinValue to a whole number of SmallChange
            ' steps and multiplies back by the step. With MinValue 0, step 8 and handle 37: 37 / 8
            ' + 0.5 = 5.125, Fix gives 5, and the result is 40.
            valLow = Fix((valLow - limsldPartial.MinValue) / limsldPartial.SmallChange + 0.5) * limsldPartial.SmallChange
            ' Keeps at least minPartialWidth rows, counting both ends, by pushing the lower handle
            ' down. With an upper value of 45 and a width of 16, the span 45 - 40 + 1 = 6 is too
            ' small, so the lower value becomes 30.
            If valUpp - valLow + 1 < minPartialWidth Then valLow = valUpp - minPartialWidth + 1
            ' The start-range clamp comes after the width rule, so if the two conflict, the start
            ' range wins.
            If (valLow < startYMin) Then
                valLow = startYMin
            ElseIf (valLow > startYMax) Then
                valLow = startYMax
            End If
            .LowValue = valLow
            parentForm.UnitDataN("startY" & iCameraNo) = .LowValue
        End With

        AddHandler limsldPartial.ValueChangedLow, AddressOf limsldPartial_ValueChangedLow
    End Sub

    Private Sub limsldPartial_ValueChangedUpp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles limsldPartial.ValueChangedUpp
        If bInit = False Then Return

        Dim camYSize As Integer = Common.GetCameraYSize(parentForm, iCameraNo)
        If camYSize = 0 Then Return

        RemoveHandler limsldPartial.ValueChangedUpp, AddressOf limsldPartial_ValueChangedUpp

        Dim valLow As Integer, valUpp As Integer
        With limsldPartial
            valLow = .LowValue
            valUpp = .UppValue
            ' The upper handle is snapped the same way as the lower one. With step 8 and value
            ' 100: 100 / 8 + 0.5 = 13, giving 104.
            valUpp = Fix((valUpp - limsldPartial.MinValue) / limsldPartial.SmallChange + 0.5) * limsldPartial.SmallChange
            ' With a step above 1, the end lands one row before the step boundary, so 104 becomes
            ' 103. The span from a step-aligned start then covers whole steps.
            If (limsldPartial.SmallChange > 1) Then valUpp = valUpp - 1
            ' Here the width rule pushes the upper handle up instead. The end-range clamp after it
            ' takes priority.
            If valUpp - valLow + 1 < minPartialWidth Then valUpp = valLow + minPartialWidth - 1
            If (valUpp < endYMin) Then
                valUpp = endYMin
            ElseIf (valUpp > endYMax) Then
                valUpp = endYMax
            End If
            .UppValue = valUpp
            parentForm.UnitDataN("endY" & iCameraNo) = .UppValue
        End With

        AddHandler limsldPartial.ValueChangedUpp, AddressOf limsldPartial_ValueChangedUpp
    End Sub

    Private Sub numStepDelay_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numStepDelay.ValueChanged
        If bInit = False Then Return
        ' The label shows the measurement times 30, truncated to an integer. numPulseWidth's label
        ' below is derived the same way.
        lblStepDelayValue.Text = CInt(numStepDelay.Measurement * 30).ToString()
    End Sub

    Private Sub numPulseWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numPulseWidth.ValueChanged
        If bInit = False Then Return
        lblPulseWidthValue.Text = CInt(numPulseWidth.Measurement * 30).ToString()
    End Sub

    ''' <summary>
    ''' This must run before DataLoad, because every other member reads parentForm. InitByCameraInfo
    ''' runs here with the camera number still at its previous value, and DataLoad calls it again
    ''' for the chosen camera.
    ''' </summary>
    Public Sub InitControl(ByRef parentForm As ProcItemForm.ProcItemForm)
        Me.parentForm = parentForm
        Me.BackColor = Color.FromArgb(230, 230, 225)
        grpCameraSetting.TitleText = parentForm.GetText("CameraCondSetting")
        lblShutterSpeedTitle.Text = parentForm.GetText("Shutterspeed")
        rdoNormal.Text = parentForm.GetText("Standard")
        rdoDirect.Text = parentForm.GetText("Direct")
        lblCameraGainTitle.Text = parentForm.GetText("CameraGain")
        grpFrameField.TitleText = parentForm.GetText("FrameField")
        rdoFrame.Text = parentForm.GetText("Frame")
        rdoField.Text = parentForm.GetText("Field")
        grpPartial.TitleText = parentForm.GetText("PartialSet")
        lblPartialEnd.Text = parentForm.GetText("Up")
        lblPartialStart.Text = parentForm.GetText("Down")
        grpStrobeSetting.TitleText = parentForm.GetText("ElectronicflashSet")
        lblStepDelay.Text = parentForm.GetText("STGOUTdelay")
        lblPulseWidth.Text = parentForm.GetText("STGOUTwidth")
        lblPulsePolarity.Text = parentForm.GetText("STGOUTpolarity")
        rdoPulsePlus.Text = parentForm.GetText("Positive")
        rdoPulseMinus.Text = parentForm.GetText("Negative")
        InitByCameraInfo()
        cmbShutterSpeedNormal.DropDownStyle = ComboBoxStyle.DropDownList
    End Sub

    Private Sub InitByCameraInfo()
        'シャッタスピード設定
        If Common.isSqCamera(iCameraNo) Then
            With cmbShutterSpeedNormal
                .Items.Clear()
                .BeginUpdate()
                .Items.Add("1/250")
                .Items.Add("1/500")
                .Items.Add("1/1000")
                .Items.Add("1/2000")
                .Items.Add("1/4000")
                .Items.Add("1/8000")
                .Items.Add("1/16000")
                .Items.Add("1/30000")
                .EndUpdate()
            End With
        Else
            With cmbShutterSpeedNormal
                .Items.Clear()
                .BeginUpdate()
                .Items.Add("1/120")
                .Items.Add("1/200")
                .Items.Add("1/500")
                .Items.Add("1/1000")
                .Items.Add("1/2000")
                .Items.Add("1/4000")
                .Items.Add("1/8000")
                .Items.Add("1/20000")
                .EndUpdate()
            End With
        End If

        ' The exposure info is a comma list: field 0 is the current value, fields 1 and 2 are the
        ' bounds, and field 3 is the step. A step of 0 or an empty step disables the whole shutter
        ' group.
        Dim camInfoExposureTime As String = parentForm.UnitDataS("_exposureTime" & iCameraNo)
        If camInfoExposureTime <> "" Then
            Dim v() As String
            v = camInfoExposureTime.Split(",".ToCharArray)
            If (v(3) <> "0") And (v(3) <> "") Then
                RemoveHandler numShutterSpeedDirect.ValueChanged, AddressOf numShutterSpeedDirect_ValueChanged
                ' The bounds are 1000000 divided by the fields, so field 2 sets the minimum and
                ' field 1 the maximum. Fields 1 and 2 of 10 and 1000 give a range of 1000 to
                ' 100000.
                numShutterSpeedDirect.MinValue = 1000000 / Double.Parse(v(2), ci)
                numShutterSpeedDirect.MaxValue = 1000000 / Double.Parse(v(1), ci)
                Dim expVal As Double
                Try
                    expVal = Double.Parse(v(0), ci)
                Catch ex As Exception
                    expVal = 10000
                End Try
                numShutterSpeedDirect.Value = expVal
                AddHandler numShutterSpeedDirect.ValueChanged, AddressOf numShutterSpeedDirect_ValueChanged
                shtSpdSmallChg = Integer.Parse(v(3), ci)
                grpShutterSpeed.Enabled = True
            Else
                grpShutterSpeed.Enabled = False
            End If
        Else
            grpShutterSpeed.Enabled = False
        End If

        ' The gain info uses the same comma layout, but its bounds are used as they are. For the
        ' camera type picked by isSqCamera, the slider stays disabled even when the info enables
        ' it.
        Dim camInfoGain As String = parentForm.UnitDataS("_gain" & iCameraNo)
        If camInfoGain <> "" Then
            Dim v() As String
            v = camInfoGain.Split(",".ToCharArray)
            If (v(3) <> "0") And (v(3) <> "") Then
                RemoveHandler sldCameraGain.ValueChanged, AddressOf sldCameraGain_ValueChanged
                sldCameraGain.MinValue = Double.Parse(v(1), ci)
                sldCameraGain.MaxValue = Double.Parse(v(2), ci)
                sldCameraGain.Measurement = Double.Parse(v(0), ci)
                AddHandler sldCameraGain.ValueChanged, AddressOf sldCameraGain_ValueChanged
                If Common.isSqCamera(iCameraNo) Then
                    sldCameraGain.Enabled = False
                Else
                    sldCameraGain.Enabled = True
                End If
            Else
                sldCameraGain.Enabled = False
            End If
        Else
            sldCameraGain.Enabled = False
        End If

    End Sub

    Public Sub DataLoad(ByVal cameraNo As Integer)
        iCameraNo = cameraNo
        ' With binning, the frame/field group is shown and the groups below it are stacked 3
        ' pixels apart. Without it, the partial group moves up into its place.
        If (Common.GetCameraBinningEnabled(parentForm, iCameraNo)) Then
            grpFrameField.Visible = True
            grpFrameField.Location = New System.Drawing.Point(0, grpCameraSetting.Bottom + 3)
            grpPartial.Location = New System.Drawing.Point(0, grpFrameField.Bottom + 3)
            grpStrobeSetting.Location = New System.Drawing.Point(0, grpPartial.Bottom + 3)
        Else
            grpFrameField.Visible = False
            grpPartial.Location = New System.Drawing.Point(0, grpCameraSetting.Bottom + 3)
            grpStrobeSetting.Location = New System.Drawing.Point(0, grpPartial.Bottom + 3)
        End If
        InitByCameraInfo()

        numShutterSpeedDirect.DataIdent = "shutterSpeed" & iCameraNo      '直接指定
        cmbShutterSpeedNormal.DataIdent = "shutterSpeed" & iCameraNo      'データの数字とシャッタスピードを合致させる必要あり
        Dim v As Double = parentForm.UnitDataN("shutterSpeed" & iCameraNo)
        Dim index As Integer = 0
        Dim bNormal As Boolean = False
        ' Looks for a list entry whose denominator equals the stored value. If one is found,
        ' standard mode is chosen; otherwise direct mode is used and the list falls back to index
        ' 0.
        For i As Integer = 0 To cmbShutterSpeedNormal.Items.Count - 1
            If Val(cmbShutterSpeedNormal.Items(i).ToString().Substring(2)) = v Then
                index = i
                bNormal = True
                Exit For
            End If
        Next
        RemoveHandler numShutterSpeedDirect.ValueChanged, AddressOf numShutterSpeedDirect_ValueChanged
        numShutterSpeedDirect.Measurement = v
        AddHandler numShutterSpeedDirect.ValueChanged, AddressOf numShutterSpeedDirect_ValueChanged
        cmbShutterSpeedNormal.SelectedIndex = index
        ' These checks and Enabled flags are set while bInit is still False, so the handlers they
        ' trigger store nothing.
        If bNormal Then
            rdoNormal.Checked = True
            rdoDirect.Checked = False
            cmbShutterSpeedNormal.Enabled = True
            numShutterSpeedDirect.Enabled = False
        Else
            rdoNormal.Checked = False
            rdoDirect.Checked = True
            cmbShutterSpeedNormal.Enabled = False
            numShutterSpeedDirect.Enabled = True
        End If

        'カメラゲイン
        sldCameraGain.DataIdent = "gain" & iCameraNo
        Dim vg As Double = parentForm.UnitDataN("gain" & iCameraNo)
        RemoveHandler sldCameraGain.ValueChanged, AddressOf sldCameraGain_ValueChanged
        sldCameraGain.Measurement = vg
        AddHandler sldCameraGain.ValueChanged, AddressOf sldCameraGain_ValueChanged

        'フレーム・フィールド
        rdoFrame.DataIdent = "frameMode" & iCameraNo
        rdoField.DataIdent = "frameMode" & iCameraNo

        '部分取り込み設定
        limsldPartial.DataIdentLow = "startY" & iCameraNo
        limsldPartial.DataIdentUpp = "endY" & iCameraNo
        ' LoadPartial needs the camera number set above, because it reads "_partial", "startY" and
        ' "endY" for that camera.
        LoadPartial()

        'ストロボ設定
        Dim vPw As Integer = parentForm.UnitDataN("pulseWidth" & iCameraNo)

        ' A stored pulse width of 0 hides the strobe group. Nothing in this class makes it visible
        ' again.
        If (vPw = 0) Then
            grpStrobeSetting.Visible = False
        End If

        numStepDelay.DataIdent = "strobeDelay" & iCameraNo
        lblStepDelayValue.Text = CInt(numStepDelay.Value * 30).ToString()
        numPulseWidth.DataIdent = "pulseWidth" & iCameraNo
        lblPulseWidthValue.Text = CInt(numPulseWidth.Measurement * 30).ToString()
        rdoPulsePlus.DataIdent = "pulsePolarity" & iCameraNo
        rdoPulseMinus.DataIdent = "pulsePolarity" & iCameraNo

        'Initコントロール終了
        bInit = True
    End Sub

    Public Sub EnableGainSetting(ByVal sw As Boolean)
        sldCameraGain.Enabled = sw
    End Sub

    Public Sub HideShutterSpeed()
        ' The current height and tops are saved only on the first hide, so calling hide twice does
        ' not overwrite the saved layout with the shrunken one.
        If hideShutterSpeedFlag = 0 Then
            lblShutterSpeedTitle.Visible = False
            rdoNormal.Visible = False
            cmbShutterSpeedNormal.Visible = False
            rdoDirect.Visible = False
            numShutterSpeedDirect.Visible = False
            lblNormalUnit2.Visible = False
            lblDirectSub.Visible = False
            lblDirectUnit2.Visible = False
            tmpGrpCameraSetHeight = grpCameraSetting.Height
            tmpLblCameraGainTop = lblCameraGainTitle.Top
            tmpGrpFrameFieldTop = grpFrameField.Top
            tmpGrpPartialTop = grpPartial.Top
            tmpGrpStrobeSetTop = grpStrobeSetting.Top
            ' The group shrinks by the gap between the shutter title and the gain title, and the
            ' gain row moves up to where the shutter title was.
            grpCameraSetting.Height = grpCameraSetting.Height - (lblCameraGainTitle.Bottom - lblShutterSpeedTitle.Bottom)
            lblCameraGainTitle.Top = lblShutterSpeedTitle.Top
            sldCameraGain.Top = lblCameraGainTitle.Top
            If (Common.GetCameraBinningEnabled(parentForm, iCameraNo)) Then
                grpFrameField.Top = grpCameraSetting.Bottom + 3
                grpPartial.Top = grpFrameField.Bottom + 3
                grpStrobeSetting.Top = grpPartial.Bottom + 3
            Else
                grpPartial.Top = grpCameraSetting.Bottom + 3
                grpStrobeSetting.Top = grpPartial.Bottom + 3
            End If
        End If
        hideShutterSpeedFlag = 1
    End Sub

    Public Sub HideShutterSpeedLite()
        ' Hides the whole camera group and gives it zero height, so the partial and strobe groups
        ' move up under its top edge. The frame/field group is not moved here.
        If hideShutterSpeedFlag = 0 Then
            grpCameraSetting.Visible = False
            tmpGrpCameraSetHeight = grpCameraSetting.Height
            tmpLblCameraGainTop = lblCameraGainTitle.Top
            tmpGrpFrameFieldTop = grpFrameField.Top
            tmpGrpPartialTop = grpPartial.Top
            tmpGrpStrobeSetTop = grpStrobeSetting.Top
            grpCameraSetting.Height = 0
            grpPartial.Top = grpCameraSetting.Bottom + 3
            grpStrobeSetting.Top = grpPartial.Bottom + 3
        End If
        hideShutterSpeedFlag = 1
    End Sub

    Public Sub ShowShutterSpeed()
        ' Restores the layout saved by whichever hide method ran. The flag check keeps the fields
        ' from being applied when nothing was saved.
        If hideShutterSpeedFlag = 1 Then
            grpCameraSetting.Visible = True
            lblShutterSpeedTitle.Visible = True
            rdoNormal.Visible = True
            cmbShutterSpeedNormal.Visible = True
            rdoDirect.Visible = True
            numShutterSpeedDirect.Visible = True
            lblNormalUnit2.Visible = True
            lblDirectSub.Visible = True
            lblDirectUnit2.Visible = True
            grpCameraSetting.Height = tmpGrpCameraSetHeight
            lblCameraGainTitle.Top = tmpLblCameraGainTop
            sldCameraGain.Top = tmpLblCameraGainTop
            grpFrameField.Top = tmpGrpFrameFieldTop
            grpPartial.Top = tmpGrpPartialTop
            grpStrobeSetting.Top = tmpGrpStrobeSetTop
        End If
        hideShutterSpeedFlag = 0
    End Sub

    Private Sub LoadPartial()
        Dim valUpp As Double = parentForm.UnitDataN("endY" & iCameraNo)
        Dim valLow As Double = parentForm.UnitDataN("startY" & iCameraNo)
        ' The partial info is split on "/": field 3 holds the start range and step, field 4 the
        ' end range, and field 5 the minimum width. A step of 0 or an empty step disables the
        ' slider.
        Dim camInfoPartial As String = parentForm.UnitDataS("_partial" & iCameraNo)
        If camInfoPartial <> "" Then
            Dim v() As String
            v = camInfoPartial.Split("/".ToCharArray)
            Dim vUpp() As String = v(3).Split(",".ToCharArray)
            Dim vLow() As String = v(4).Split(",".ToCharArray)
            If (vUpp(3) <> "0") And (vUpp(3) <> "") Then
                ' The string fields are converted implicitly to integers when they are assigned to
                ' these fields.
                startYMin = vUpp(1)
                startYMax = vUpp(2)
                endYMin = vLow(1)
                endYMax = vLow(2)
                minPartialWidth = v(5)
                limsldPartial.SmallChange = vUpp(3)
                limsldPartial.Enabled = True
            Else
                limsldPartial.Enabled = False
            End If
        Else
            limsldPartial.Enabled = False
        End If
        With limsldPartial
            Dim bakStopChangeEvent As Boolean = .StopChangeEvent
            ' Change events are suppressed while the range and handles are rewritten, and the
            ' earlier setting is restored at the end.
            .StopChangeEvent = True
            .MinValue = startYMin
            ' If no end maximum is known, the range collapses to the single value MinValue.
            If (endYMax > 0) Then
                .MaxValue = endYMax
            Else
                .MaxValue = .MinValue
            End If
            ' Stored values are clamped into range, and the width rule is applied downward. With
            ' MaxValue 480, endY 500, startY 470 and width 16, the upper value becomes 480 and the
            ' lower one becomes 465.
            If (valUpp > .MaxValue) Then valUpp = .MaxValue
            If (valUpp < .MinValue) Then valUpp = .MinValue
            If (valLow > valUpp - minPartialWidth + 1) Then valLow = valUpp - minPartialWidth + 1
            If (valLow < .MinValue) Then valLow = .MinValue
            ' Both handles are first moved to the ends of the range, and only then are the loaded
            ' values applied.
            .UppValue = .MaxValue
            .LowValue = .MinValue
            .UppValue = valUpp
            .LowValue = valLow
            .StopChangeEvent = bakStopChangeEvent
        End With
    End Sub
End Class
