' Event handlers for the camera image settings form. They map controls to unit parameters through
' UnitDataN, UnitDataS and SetUnitData, and most keys end in the camera number iCameraNo. The
' image-transfer checkboxes are packed into the cameraMask bits, and per-camera zoom state is
' saved and restored through arrays indexed 0 to 3. While an area is edited, the figure-editing
' control is moved into the active tab's panel. Auto-set buttons write a request key and read the
' result back into sliders, a timer polls the white balance state, and calibration points clicked
' on the image are joined into one comma-separated string.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports FZ_FormBase
Imports FZ_CustomControl
Imports ProcItemForm

Imports CameraImageSupport
Imports VB = Microsoft.VisualBasic
Imports System.Drawing


Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm


    ''---------------------------------------------------
    ''
    ''システム共通処理部
    ''
    ''---------------------------------------------------

#Region "タブ切換え処理グループ"

    ''' <summary>
    ''' Loads the checkboxes from the stored cameraMask, where a clear bit means checked. Bit j of
    ''' the mask drives box j, and bits above 3 are ignored. For example, mask 5 gives binary "101",
    ''' so box 0 is unchecked, box 1 is checked and box 2 is unchecked. Box 3 has no digit, so the
    ''' second loop checks it.
    ''' </summary>
    Private Sub GetChkTrasfarImage()
        iCameraMask = UnitDataN("cameraMask")
        Dim bin As String = Convert.ToString(iCameraMask, 2)
        Dim maskBits(bin.Length) As String
        ' The binary string puts the most significant bit first, so i walks it backwards and
        ' bin.Length-1-i is the bit position counting from bit 0.
        For i As Integer = bin.Length - 1 To 0 Step -1
            maskBits(bin.Length - 1 - i) = bin(i)
            Select Case bin.Length - 1 - i
                Case 0
                    If maskBits(0) = "0" Then
                        chkTransferImg0.Checked = True
                    Else
                        chkTransferImg0.Checked = False
                    End If
                Case 1
                    If maskBits(1) = "0" Then
                        chkTransferImg1.Checked = True
                    Else
                        chkTransferImg1.Checked = False
                    End If
                Case 2
                    If maskBits(2) = "0" Then
                        chkTransferImg2.Checked = True
                    Else
                        chkTransferImg2.Checked = False
                    End If
                Case 3
                    If maskBits(3) = "0" Then
                        chkTransferImg3.Checked = True
                    Else
                        chkTransferImg3.Checked = False
                    End If
            End Select
        Next
        ' Checks the boxes whose bits are above the highest digit of the binary string, since
        ' those bits are zero. For mask 1, bin.Length-1 is 0, so boxes 1, 2 and 3 all become
        ' checked.
        For i As Integer = bin.Length - 1 To 3
            Select Case i
                Case 0
                    chkTransferImg1.Checked = True
                Case 1
                    chkTransferImg2.Checked = True
                Case 2
                    chkTransferImg3.Checked = True
            End Select
        Next
        ' A zero mask means every camera is checked.
        If iCameraMask = &H0 Then
            chkTransferImg0.Checked = True
            chkTransferImg1.Checked = True
            chkTransferImg2.Checked = True
            chkTransferImg3.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Inverse of GetChkTrasfarImage: each unchecked box sets its bit. With boxes 1 and 3 unchecked
    ''' the mask is 2 Or 8 = 10, and with all four checked it is 0.
    ''' </summary>
    Private Sub SetChkTrasfarImage()
        Dim mask As Integer = &H0
        If chkTransferImg0.Checked = False Then
            mask = mask Or 1
        End If
        If chkTransferImg1.Checked = False Then
            mask = mask Or 2
        End If
        If chkTransferImg2.Checked = False Then
            mask = mask Or 4
        End If
        If chkTransferImg3.Checked = False Then
            mask = mask Or 8
        End If
        iCameraMask = mask
        UnitDataN("cameraMask") = iCameraMask
    End Sub

    ''' <summary>
    ''' Any of the four boxes rebuilds the whole mask from all of them, not only the sender. While
    ''' _updateFlag is 1, box changes are not written back.
    ''' </summary>
    Private Sub chkTransferImg_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTransferImg0.CheckStateChanged, chkTransferImg3.CheckStateChanged, chkTransferImg2.CheckStateChanged, chkTransferImg1.CheckStateChanged
        If _updateFlag = 1 Then Exit Sub
        SetChkTrasfarImage()
    End Sub

    ''' <summary>
    ''' Stores the model per camera under a key built from the sender's CameraNo, such as
    ''' "cameraModel2". A cleared selection (Nothing) stores an empty string.
    ''' </summary>
    Private Sub ctlCameraModelSelect_CameraModelChanged(ByVal sender As CameraImageSupport.CameraModelSelectBox, ByVal beforeCameraModel As CameraImageSupport.CameraModel, ByVal afterCameraModel As CameraImageSupport.CameraModel) Handles ctlCameraModelSelect3.CameraModelChanged, ctlCameraModelSelect2.CameraModelChanged, ctlCameraModelSelect1.CameraModelChanged, ctlCameraModelSelect0.CameraModelChanged
        Dim model As String = ""
        If afterCameraModel IsNot Nothing Then
            model = afterCameraModel.Model
        End If
        SetUnitData(String.Format("cameraModel{0}", sender.CameraNo), model)
    End Sub

    ''' <summary>
    ''' Restores the zoom for the camera being shown. On its first visit the image is fitted to the
    ''' window; later visits restore the magnification and origin saved for it. Numbers outside 0 to
    ''' 3 are ignored because the per-camera arrays have four slots.
    ''' </summary>
    Private Sub SelectedCameraChanged(ByVal afterCameraNo As Integer)

        Select Case afterCameraNo
            Case Is < 0, Is >= 4
                Return
        End Select
        '倍率を記憶していない場合は
        If bSetMagnification(afterCameraNo) = False Then
            'fitさせる
            imgMain.SetZoomFit()
            'ズーム倍率を示す数値を設定する
            zoomMain.ImageWindow = imgMain
            '倍率を示す値を記憶する
            bSetMagnification(afterCameraNo) = True
        Else
            '倍率を再設定する
            imgMain.magnification = magnification(afterCameraNo)
            '原点座標を再設定する
            imgMain.origin = pointOrigin(afterCameraNo)
            'ズーム倍率を示す数値を設定する
            zoomMain.ImageWindow = imgMain
        End If
        ' SaveCurrentZoomParam stores into the prevCameraNo slot. It must therefore run before
        ' this method when switching, or the outgoing camera's zoom would be saved into the new
        ' camera's slot.
        prevCameraNo = afterCameraNo

    End Sub

    ''' <summary>
    ''' Saves the displayed zoom and origin for the camera last passed to SelectedCameraChanged. It
    ''' marks that camera as having stored values so the next visit restores them instead of
    ''' fitting.
    ''' </summary>
    Private Sub SaveCurrentZoomParam()

        Select Case prevCameraNo
            Case Is < 0, Is >= 4
                Return
        End Select
        magnification(prevCameraNo) = imgMain.magnification
        pointOrigin(prevCameraNo) = imgMain.origin
        bSetMagnification(prevCameraNo) = True

    End Sub

#End Region

#Region "フォーカス処理グループ"

    ''' <summary>
    ''' Undoes the panel swap made by btnAreaSet_Click for the current inner tab and re-enables the
    ''' toolbar and grpLenSet3. It has no Handles clause; figSetArea_ModeChanged calls it when
    ''' editing leaves the Selecting mode.
    ''' </summary>
    Private Sub figSetArea_EditFinished(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bInit Then
            Select Case tcNormal2.SelectedIndex
                Case ADJUST_SET_INDEX
                    grppnlFigureSetC.Visible = False
                    grppnlImageSetC.Visible = True
                Case WHITEBALANCE_INDEX
                    grppnlFigureSetI.Visible = False
                    grppnlImageSetI.Visible = True
                Case CALIBRATION_INDEX
                    GroupPanel6.Visible = True
                    grpCalib.Visible = True
                    grpPointSet.Visible = True
                    ' In sampling mode the point list regains focus and the sampling state is
                    ' re-checked. Then operateSamplingNo is reset to 0.
                    If rdoSampling.Checked Then
                        lstPointSet.Focus()
                        CheckSamplingFase()
                    End If
                    UnitDataN("operateSamplingNo") = 0
            End Select
            tsbNormal2.Enabled = True
            grpLenSet3.Enabled = True
        End If
    End Sub

    Private Sub figSetArea_FigureCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles figSetArea.FigureCanceled
    End Sub

    Private Sub figSetArea_FigureChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles figSetArea.FigureChanged
        ' Only figure number 10 is checked against its registered data. Areas opened by
        ' btnAreaSet_Click use number 0 and skip this check.
        If figSetArea.DataIdentNum_Figure = 10 Then
            CheckFigureRegister(10, figSetArea, GetText("FailedRegisterModel"))
        End If
    End Sub

    Private Sub figSetArea_ModeChanged(ByVal sender As Object, ByVal e As FZ_CustomControl.FigEditModeEventArgs) Handles figSetArea.ModeChanged
        ' Entering Selecting attaches the image window to the figure control and turns off through
        ' display so the figure can be drawn over the image. The toolbar stays disabled until
        ' editing ends.
        If e.Mode = FZ_CustomControl.FigEditMode.Selecting Then
            imgMain.throughDisp = False
            figSetArea.ImageWindow = imgMain
            imgMain.Refresh()
            tsbNormal2.Enabled = False
        Else
            figSetArea_EditFinished(sender, e)
            ' Reads cameraNo and writes the same value back through the UnitDataN setter.
            UnitDataN("cameraNo") = UnitDataN("cameraNo")
            imgMain.throughDisp = True
            figSetArea.ImageWindow = Nothing
            tsbNormal2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Compares the figure now in the control with stored figure figureNo. If they differ, it puts
    ''' the stored kind and data back into the control and shows message. The low 16 bits of element
    ''' 0 are compared first. When they match, the first Ceiling(n/4) elements are compared: a low
    ''' word of 10 gives 3 elements, indices 0 to 2. A low word of 0 compares nothing and counts as
    ''' equal.
    ''' </summary>
    Private Sub CheckFigureRegister(ByVal figureNo As Integer, ByRef figsetTarget As FZ_CustomControl.FigureSetControl, ByVal message As String)

        Dim figdata(0) As Integer, figdata2(0) As Integer
        Dim figKind As Integer, figorder As Integer, figPoint As Integer
        figsetTarget.GetFigureData(figdata)
        GetUnitFigure(figureNo, figKind, figdata2)
        Dim compare As Boolean = True
        figorder = figdata(0) And &HFFFF
        figPoint = figdata2(0) And &HFFFF
        If figorder = figPoint Then
            Dim rest As Integer = CType(System.Math.Ceiling(figPoint / 4), Integer)
            For i As Integer = 0 To rest - 1
                If Not figdata(i) = figdata2(i) Then
                    compare = False
                    Exit For
                End If
            Next
        Else
            compare = False
        End If
        If compare = False Then
            figsetTarget.FigureKind = figKind  '図形の種類設定
            figsetTarget.SetFigureData(figdata2)    '図形データの設定
            FZ_CustomControl.MessageDialog.Show(message, GetText("MsgboxTitle"), MessageBoxButtons.OK)
        End If

    End Sub


    ''' <summary>
    ''' Starts area editing on the adjust or white balance tab. It moves figSetArea into that tab's
    ''' figure panel, which shows it in place of the image panel, and locks the toolbar and
    ''' grpLenSet3 until figSetArea_EditFinished restores them. On other tabs no panels change, but
    ''' edit mode is still switched.
    ''' </summary>
    Private Sub btnAreaSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAreaSet.Click

        If bInit Then
            Select Case tcNormal2.SelectedIndex
                Case ADJUST_SET_INDEX
                    grppnlFigureSetC.Controls.Add(figSetArea)
                    grppnlFigureSetC.Visible = True
                    grppnlImageSetC.Visible = False
                    tsbNormal2.Enabled = False
                    grpLenSet3.Enabled = False
                Case WHITEBALANCE_INDEX
                    grppnlFigureSetI.Controls.Add(figSetArea)
                    grppnlFigureSetI.Visible = True
                    grppnlImageSetI.Visible = False
                    tsbNormal2.Enabled = False
                    grpLenSet3.Enabled = False
            End Select

            ' Figure number 0 keeps figSetArea_FigureChanged from running its figure-10 check for
            ' this area.
            figSetArea.DataIdentNum_Figure = 0
            figSetArea.SwitchEditMode()
        End If

    End Sub


#End Region

#Region "パワー(ビュー)処理グループ"

    ''' <summary>
    ''' The slider only repaints the image, and only once the form is initialized.
    ''' </summary>
    Private Sub sldFocus_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sldFocus.ValueChanged
        If bInit Then
            imgMain.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Writes 0 to autoFocus for the current camera, then loads the slider from that camera's focus
    ''' value. With iCameraNo 1 the keys are "autoFocus1" and "focus1". The progress window is shown
    ''' and refreshed before the blocking work so it paints while the UI thread is busy. focus_tmp
    ''' and focus_set both take the new slider value.
    ''' </summary>
    Private Sub btnAutoSetFocus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoSetFocusC.Click
        If bInit = False Then Exit Sub

        Dim progressForm As New Progress()
        progressForm.Text = GetText("ProgressTitle")
        progressForm.Label1.Text = GetText("ExecuteSetting")
        progressForm.Owner = Me
        progressForm.Show()
        progressForm.Refresh()
        UnitDataN("autoFocus" & iCameraNo) = 0
        sldFocus.Measurement = UnitDataN("focus" & iCameraNo)
        progressForm.Hide()
        progressForm.Dispose()
        focus_tmp = sldFocus.Measurement
        focus_set = focus_tmp

    End Sub

    Private Sub sldAilis_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sldAilis.ValueChanged
        If bInit Then
            imgMain.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Same sequence as btnAutoSetFocus_Click, but for the iris keys "autoIris" and "iris" and the
    ''' ailis_tmp and ailis_set values.
    ''' </summary>
    Private Sub btnAutoSetAilis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoSetAilisC.Click
        If bInit = False Then Exit Sub

        Dim progressForm As New Progress()
        progressForm.Text = GetText("ProgressTitle")
        progressForm.Label1.Text = GetText("ExecuteSetting")
        progressForm.Owner = Me
        progressForm.Show()
        progressForm.Refresh()

        UnitDataN("autoIris" & iCameraNo) = 0
        sldAilis.Measurement = UnitDataN("iris" & iCameraNo)

        progressForm.Hide()
        progressForm.Dispose()
        ailis_tmp = sldAilis.Measurement
        ailis_set = ailis_tmp
    End Sub

#End Region

#Region "画像輝度値処理グループ"
    ''' <summary>
    ''' Lays out the shared controls for the selected inner tab. grpLenSet3 is moved into the
    ''' current tab page, because a control can only have one parent. On the white balance tab the
    ''' IEEE1394 machine kind only changes the two comment texts; the height is 92 either way.
    ''' </summary>
    Private Sub DispCommonParam()
        Select Case tcNormal2.SelectedIndex
            Case WHITEBALANCE_INDEX
                UpdateWhiteBalanceState()
                lblDensityComment1.Visible = False
                lblIrisDensity.Visible = False
                If iMachineKind = MachineKind.IEEE1394 Then
                    lblAreaComment1.Text = GetText("AreaComment3")
                    lblAreaComment2.Text = GetText("AreaComment4")
                    grpLenSet3.Height = 92
                Else
                    lblAreaComment1.Text = GetText("AreaComment1")
                    lblAreaComment2.Text = GetText("AreaComment2")
                    grpLenSet3.Height = 92
                End If
                tcNormal2.TabPages(tcNormal2.SelectedIndex).Controls.Add(grpLenSet3)
                grpLenSet3.Visible = True
            Case ADJUST_SET_INDEX
                Dim blnLens As Boolean = False
                Dim lenScale As String, arrScale() As String
                lenScale = UnitDataS("_lens" & iCameraNo)
                If lenScale <> "" Then
                    ' The lens string's first "/" segment is split on commas, and a fourth field
                    ' other than "0" means a lens is present. For example "a,b,c,1/..." gives
                    ' arrScale(3) = "1". That segment needs at least four fields.
                    arrScale = lenScale.Split("/".ToCharArray())(0).Split(",".ToCharArray())
                    If arrScale(3) <> "0" Then
                        blnLens = True
                    End If
                End If
                ' Lens controls are shown only when there is no camera image and a lens is
                ' configured. In that case grpLenSet3 grows to 160, so lbcLineBright moves down to
                ' y 527; otherwise it stays at 314.
                If existCameraImage = False And blnLens = True Then
                    grpLenSet2.Visible = True
                    sldDensity.Visible = True
                    lblDensityComment1.Visible = True
                    lblIrisDensity.Visible = True
                    lblAreaComment1.Text = GetText("AreaComment1")
                    lblAreaComment2.Text = GetText("AreaComment2")
                    grpLenSet3.Height = 160
                    tcNormal2.TabPages(tcNormal2.SelectedIndex).Controls.Add(grpLenSet3)
                    grpLenSet3.Visible = True
                    lbcLineBright.Location = New System.Drawing.Point(13, 527)
                Else
                    grpLenSet2.Visible = False
                    grpLenSet3.Visible = False
                    lbcLineBright.Location = New System.Drawing.Point(13, 314)
                End If
        End Select
    End Sub
#End Region

#Region "ホワイトバランス処理グループ"

    ''' <summary>
    ''' Writes 1 to autoWhiteBalance for the current camera, then reads the whiteBalance string back
    ''' as "red,green,blue". The sliders change only when it has exactly three fields, which are
    ''' parsed with the same culture ci used when the string is written.
    ''' </summary>
    Private Sub btnWhiteAutoSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWhiteAutoSet.Click
        If bInit = False Then Exit Sub

        UnitDataN("autoWhiteBalance" & iCameraNo) = 1

        Dim wb As String, sWb() As String
        wb = UnitDataS("whiteBalance" & iCameraNo)
        sWb = Split(wb, ",")
        If sWb.Length = 3 Then
            sldRed.Measurement = Double.Parse(sWb(0), ci)

            sldGleen.Measurement = Double.Parse(sWb(1), ci)
            sldBlue.Measurement = Double.Parse(sWb(2), ci)
        End If
    End Sub

    ''' <summary>
    ''' Any of the three sliders rewrites all three values as one comma string formatted with ci.
    ''' This keeps the format in step with the parsing in btnWhiteAutoSet_Click, and the image is
    ''' then repainted.
    ''' </summary>
    Private Sub sldWhiteBalance_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sldBlue.ValueChanged, sldGleen.ValueChanged, sldRed.ValueChanged
        Dim WhiteBalance As String

        If bInit = False Then Exit Sub

        WhiteBalance = sldRed.Measurement.ToString(ci) & "," & sldGleen.Measurement.ToString(ci) & "," & sldBlue.Measurement.ToString(ci)
        UnitDataS("whiteBalance" & iCameraNo) = WhiteBalance
        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' Polls the white balance check state. The Static nWbAuto keeps the last seen state between
    ''' ticks, so the label is only rewritten when the state changes. It starts at 1, so the first
    ''' tick with a state of 0, -1 or -2 updates the text. Other values are remembered but leave the
    ''' label unchanged.
    ''' </summary>
    Private Sub tmrWhiteBalance_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrWhiteBalance.Tick
        Dim newState As Integer
        Static nWbAuto As Integer = 1

        newState = CType(UnitDataN("checkWhiteBalance" & iCameraNo), Integer)

        If nWbAuto = newState Then
            Return
        Else
            If newState = 0 Then
                lblAutoSetting.Text = GetText("AutoSetPossible")
            ElseIf newState = -1 Then
                lblAutoSetting.Text = GetText("AutoSetBright")
            ElseIf newState = -2 Then
                lblAutoSetting.Text = GetText("AutoSetDark")
            End If
            nWbAuto = newState

        End If

    End Sub

    ''' <summary>
    ''' One-shot label refresh used when the white balance tab is laid out. Unlike the timer, it
    ''' also maps -3. It does not update the timer's remembered state.
    ''' </summary>
    Private Sub UpdateWhiteBalanceState()
        Dim newState As Integer
        newState = CType(UnitDataN("checkWhiteBalance" & iCameraNo), Integer)
        If newState = 0 Then
            lblAutoSetting.Text = GetText("AutoSetPossible")
        ElseIf newState = -1 Then
            lblAutoSetting.Text = GetText("AutoSetBright")
        ElseIf newState = -2 Then
            lblAutoSetting.Text = GetText("AutoSetDark")
        ElseIf newState = -3 Then
            lblAutoSetting.Text = GetText("AutoSetError")
        End If
    End Sub
#End Region

#Region "較正点設定処理グループ"

    ''' <summary>
    ''' Handles all three radio buttons, so one mode switch raises it for both the button losing the
    ''' check and the one gaining it. Each call clears the point list and resets samplingPointNum.
    ''' Because the list has just been cleared, the count checks in the point branch always disable
    ''' btnMakeCalib, btnEdit and btnDelete.
    ''' </summary>
    Private Sub rdoPoint_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoPoint.CheckedChanged, rdoSampling.CheckedChanged, rdoVal.CheckedChanged
        If bInit Then
            lstPointSet.Items.Clear()
            UnitDataN("samplingPointNum") = 0

            If rdoPoint.Checked = True Then
                grpPointSet.TitleText = GetText("PointAppointment")
                lblPintMemo.Visible = True
                btnDelete.Visible = True
                btnEdit.Visible = True
                lstPointSet.Visible = True
                lblPoint.Visible = False
                lblOriginPoint.Visible = False
                lblBai.Visible = False
                cmbPoint.Visible = False
                cmbOriginPoint.Visible = False
                numBai.Visible = False
                btnModel.Visible = False
                btnRegion.Visible = False
                btnSampling.Visible = False

                If lstPointSet.Items.Count < 2 Then
                    btnMakeCalib.Enabled = False
                Else
                    btnMakeCalib.Enabled = True
                End If
                If lstPointSet.Items.Count > 0 Then
                    btnEdit.Enabled = True
                    btnDelete.Enabled = True
                Else
                    btnEdit.Enabled = False
                    btnDelete.Enabled = False
                End If

                ' Only point mode runs the calibration cursor timer (100 ms). Point and value
                ' modes set operateSamplingNo to -1, and sampling mode sets it to 0.
                tmrCalibCursor.Interval = 100
                tmrCalibCursor.Enabled = True
                UnitDataN("operateSamplingNo") = -1
            ElseIf rdoVal.Checked Then
                grpPointSet.TitleText = GetText("ValueAppointment")
                lblPintMemo.Visible = False
                btnDelete.Visible = False
                btnEdit.Visible = False
                lstPointSet.Visible = False
                lblPoint.Visible = True
                lblOriginPoint.Visible = True
                lblBai.Visible = True
                cmbPoint.Visible = True
                cmbOriginPoint.Visible = True
                numBai.Visible = True
                btnModel.Visible = False
                btnRegion.Visible = False
                btnSampling.Visible = False
                btnMakeCalib.Enabled = True

                tmrCalibCursor.Enabled = False
                UnitDataN("operateSamplingNo") = -1
            Else
                grpPointSet.TitleText = GetText("Sampling")
                lblPintMemo.Visible = False
                btnDelete.Visible = True
                btnEdit.Visible = True
                lstPointSet.Visible = True
                lblPoint.Visible = False
                lblOriginPoint.Visible = False
                lblBai.Visible = False
                cmbPoint.Visible = False
                cmbOriginPoint.Visible = False
                numBai.Visible = False
                btnModel.Visible = True
                btnRegion.Visible = True
                btnSampling.Visible = True
                CheckSamplingFase()
                tmrCalibCursor.Enabled = False
                UnitDataN("operateSamplingNo") = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the focused row, renumbers the rows after it, and moves focus to the row that took
    ''' its place. For example, deleting row 1 of rows 0 to 3 relabels old rows 2 and 3 as 1 and 2,
    ''' and focus goes to the new row 1. Deleting the last row focuses the new last row.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim index As Integer, i As Integer
        Dim value As Double
        Try
            If lstPointSet.Items.Count = 0 Or bInit = False Or lstPointSet.FocusedItem Is Nothing Then
                Exit Sub
            Else
                ' With no focused row nothing is deleted. A failure below is reported, and only the
                ' button states after the Try are refreshed.
                index = lstPointSet.FocusedItem.Index
                ' In sampling mode the unit is given the row index through operateSamplingNo
                ' before deleteSampling is read, so the sampling with the same index is targeted.
                If rdoSampling.Checked Then
                    UnitDataN("operateSamplingNo") = index
                    value = UnitDataN("deleteSampling")
                End If
                lstPointSet.Items.RemoveAt(index)
                For i = index To lstPointSet.Items.Count - 1 Step 1
                    lstPointSet.Items(i).Text = i
                Next
                If lstPointSet.Items.Count > 0 Then
                    If index >= lstPointSet.Items.Count Then
                        lstPointSet.Items(lstPointSet.Items.Count - 1).Selected = True
                        lstPointSet.Items(lstPointSet.Items.Count - 1).Focused = True
                    Else
                        lstPointSet.Items(index).Selected = True
                        lstPointSet.Items(index).Focused = True
                    End If
                End If
            End If
        Catch ex As Exception
            FZ_CustomControl.MessageDialog.Show(ex.Message, GetText("MsgboxTitle"), MessageBoxButtons.OK)
        End Try
        If rdoSampling.Checked Then
            CheckSamplingFase()
        End If
        ' Calibration needs at least two points, so btnMakeCalib is enabled only from two rows up.
        If lstPointSet.Items.Count < 2 Then
            btnMakeCalib.Enabled = False
        Else
            btnMakeCalib.Enabled = True
        End If
        If lstPointSet.Items.Count = 0 Then
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sends the calibration for the current mode. Point and sampling modes send the row count
    ''' followed by each row's image point and actual point, with the parentheses stripped. For
    ''' example, rows (10,20)/(0,0) and (110,20)/(5,0) give "2,10,20,0,0,110,20,5,0". Value mode
    ''' sends the two combo indices and numBai formatted with ci. A nonzero SetUnitData result shows
    ''' FailedCalib, but UpdateCalibPara runs either way.
    ''' </summary>
    Private Sub btnMakeCalib_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeCalib.Click
        Dim strParam As String
        Dim i As Integer
        If bInit = False Then Exit Sub
        If rdoPoint.Checked Or rdoSampling.Checked Then
            strParam = lstPointSet.Items.Count
            For i = 0 To lstPointSet.Items.Count - 1 Step 1
                Dim pointText As String
                pointText = lstPointSet.Items.Item(i).SubItems(1).Text
                ' Substring(1, Length-2) removes the "(" and ")" that imgMain_MouseDown wraps
                ' around each coordinate pair.
                strParam += "," + pointText.Substring(1, pointText.Length - 2)
                pointText = lstPointSet.Items.Item(i).SubItems(2).Text
                strParam += "," + pointText.Substring(1, pointText.Length - 2)
            Next
            If SetUnitData("calibSpecifyingPoint" & iCameraNo, strParam) <> 0 Then
                FZ_CustomControl.MessageDialog.Show(GetText("FailedCalib"), GetText("MsgboxTitle"), MessageBoxButtons.OK)
            End If
        ElseIf rdoVal.Checked Then
            strParam = cmbPoint.SelectedIndex & "," & cmbOriginPoint.SelectedIndex & "," & numBai.Value.ToString(ci)
            If SetUnitData("calibParameterInput" & iCameraNo, strParam) <> 0 Then
                FZ_CustomControl.MessageDialog.Show(GetText("FailedCalib"), GetText("MsgboxTitle"), MessageBoxButtons.OK)
            End If
        End If
        UpdateCalibPara()
    End Sub
    ''' <summary>
    ''' Adds a calibration point from a click on the image. This runs only when editing is
    ''' permitted, on the calibration tab in point mode, and while the list holds fewer than
    ''' MAX_POINT rows.
    ''' </summary>
    Private Sub imgMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgMain.MouseDown
        If isEditableParam("calibParameter" & iCameraNo.ToString()) = False And isEditableParam("allEditable") = False Then
            Return
        End If

        Dim selectedTab As Integer
        Dim lawPoint As Point
        Dim item As ListViewItem
        Dim currentListView As System.Windows.Forms.ListView

        If bInit = False Then Exit Sub

        selectedTab = tcNormal.SelectedIndex
        Select Case selectedTab
            Case Is < 0, Is >= 4
                Exit Sub
        End Select

        ' 座標選択ダイアログを表示
        currentListView = lstPointSet
        If currentListView.Items.Count >= MAX_POINT _
            Or (tcNormal2.SelectedIndex <> CALIBRATION_INDEX) _
            Or tcNormal.SelectedIndex = 4 _
            Or rdoPoint.Checked = False Then
            Exit Sub
        End If

        ' The handler is detached while the modal PointSetting dialog is open and reattached
        ' afterwards, so clicks during the dialog cannot start another one.
        RemoveHandler imgMain.MouseDown, AddressOf imgMain_MouseDown

        lawPoint = imgMain.GetLawPoint(e.X, e.Y)
        selectDlg = New PointSetting(Me, lawPoint.X, lawPoint.Y, 0.0, 0.0, 9999.9999, 9999.9999)
        If selectDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' On OK the row is built from gpointX, gpointY, gActualX and gActualY as "(x,y)"
            ' texts, which btnMakeCalib_Click later strips. The row's own text is its index.
            item = New ListViewItem()
            item.SubItems.Add("(" & gpointX.ToString(ci) & "," & gpointY.ToString(ci) & ")")
            item.SubItems.Add("(" & gActualX.ToString(ci) & "," & gActualY.ToString(ci) & ")")

            btnEdit.Enabled = True
            btnDelete.Enabled = True

            currentListView.Items.Add(item)
            currentListView.Items.Item(currentListView.Items.Count - 1).Text = currentListView.Items.Count - 1
            If lstPointSet.Items.Count < 2 Then
                btnMakeCalib.Enabled = False
            Else
                btnMakeCalib.Enabled = True
            End If
            currentListView.Items(currentListView.Items.Count - 1).Selected = True
            currentListView.Items(currentListView.Items.Count - 1).Focused = True

        Else
            ' On cancel the focused row, if any, is selected and focused again.
            If Not IsNothing(currentListView.FocusedItem) Then
                currentListView.Items(currentListView.FocusedItem.Index).Selected = True
                currentListView.Items(currentListView.FocusedItem.Index).Focused = True
            End If

        End If
        selectDlg.Dispose()
        selectDlg = Nothing

        AddHandler imgMain.MouseDown, AddressOf imgMain_MouseDown

        currentListView = Nothing
    End Sub

#End Region

End Class
