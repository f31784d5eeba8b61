' Handles a form's white-balance, measurement-area and calibration controls, reading and writing
' every setting through the string-keyed UnitDataN and UnitDataS values. The tab selected in
' tcNormal2 decides which panels DispCommonParam and btnAreaSet_Click rearrange. Calibration
' points live only as text in lstPointSet: column 1 holds the image point and column 2 the real
' point, each formatted "(x,y)" with ci. The mouse, edit, draw and send methods all parse that
' text back, so its format must stay the same everywhere. The field selectDlg is set only while a
' point dialog is open, and DrawCalibCursor reads it to draw the point being edited.
Imports CameraImageSupport
Imports CameraImageFHV_Support
Imports FZ_CustomControl


Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm


    ''' <summary>
    ''' 領域設定ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnAreaSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAreaSet.Click
        'イベント処理中は、スキップ
        If bInit = False Then
            Exit Sub
        End If
        ' The shared figSetArea control is moved into the figure panel of whichever tab is
        ' selected, because adding it to a new Controls collection takes it from its old parent.
        ' The image panel is hidden, and the toolbar and grpLenSet3 stay disabled while the area
        ' is edited.
        Dim k As Integer = tcNormal2.SelectedIndex

        If k = ADJUST_SET_INDEX Then
            grppnlFigureSetC.Controls.Add(figSetArea)
            grppnlFigureSetC.Visible = True
            grppnlImageSetC.Visible = False
            tsbNormal2.Enabled = False
            grpLenSet3.Enabled = False
        ElseIf k = WHITEBALANCE_INDEX Then
            grppnlFigureSetI.Controls.Add(figSetArea)
            grppnlFigureSetI.Visible = True
            grppnlImageSetI.Visible = False
            tsbNormal2.Enabled = False
            grpLenSet3.Enabled = False
        ElseIf k = FOCUSADJ_INDEX Then
            grppnlFigureSetF.Controls.Add(figSetArea)
            grppnlFigureSetF.Visible = True
            grppnlImageSetF.Visible = False
            tsbNormal2.Enabled = False
            grpLenSet3.Enabled = False
        End If

        ' These steps run for any tab index, including one that matches none of the three branches
        ' above, in which case figSetArea is not moved.
        figSetArea.DeleteDisable = False
        figSetArea.Visible = True
        figSetArea.DataIdentNum_Figure = 3
        figSetArea.SwitchEditMode()
    End Sub

    Private Sub DispCommonParam()
        Dim bZoomLensMacro As Boolean

        ' Lays out the shared grpLenSet3 group and the comment labels for the selected tab,
        ' re-parenting the group into the current tab page so one instance serves several tabs.
        Dim k As Integer = tcNormal2.SelectedIndex
        If k = WHITEBALANCE_INDEX Then
            UpdateWhiteBalanceState()

            sldDensity.Visible = False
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

            tcNormal2.TabPages.Item(k).Controls.Add(grpLenSet3)
            grpLenSet3.Visible = True

        ElseIf k = FOCUSADJ_INDEX Then

            lblDensityComment1.Visible = False
            lblAreaComment1.Text = GetText("AreaComment1")
            lblAreaComment2.Text = GetText("AreaComment2")
            grpLenSet3.Height = 88

            tcNormal2.TabPages.Item(k).Controls.Add(grpLenSet3)
            grpLenSet3.Visible = True
        ElseIf k = ADJUST_SET_INDEX Then
            ' The light mode is stored per camera under "lightMode" followed by the camera number,
            ' so it is read back here rather than kept only in the field.
            lightMode = CInt(Me.UnitDataN("lightMode" & iCameraNo.ToString))

            If lightMode = OUTSIDE_LIGHT Then    '外部光源
                grpLenSet3.Visible = False
                lbcLineBright.Location = New System.Drawing.Point(13, 314)
            End If
            If lightMode = INTERNAL_LIGHT Then    '内部光源
                ' Every light-type case hides grpLenSet3. The only difference is where
                ' lbcLineBright sits: the first listed name moves it lower, to y = 390, and all
                ' the others use y = 312.
                Select Case lightTypeName(iCameraNo)
                    Case "FHV-LTM-MC"
                        grpLenSet3.Visible = False
                        lbcLineBright.Location = New System.Drawing.Point(13, 390)
                    Case "FHV-LTM-R", "FHV-LTM-W", "FHV-LTM-IR"
                        grpLenSet3.Visible = False
                        lbcLineBright.Location = New System.Drawing.Point(13, 312)
                    Case Else
                        grpLenSet3.Visible = False
                        lbcLineBright.Location = New System.Drawing.Point(13, 312)
                End Select
            End If

            bZoomLensMacro = False
            Dim sLensSet As String
            Dim sLens_LenSet As String()

            ' The lens setting is parsed as groups separated by "/", each with comma-separated
            ' fields, and only the first group is examined. For example, "a,b,c,1/..." gives the
            ' fourth field "1", which is not "0", so bZoomLensMacro becomes True. The string must
            ' hold at least four fields in its first group.
            sLensSet = UnitDataS("_lens")
            If (sLensSet <> "") Then
                sLens_LenSet = sLensSet.Split("/".ToCharArray())(0).Split(",".ToCharArray())
                If sLens_LenSet(3) <> "0" Then
                    bZoomLensMacro = True
                End If
            End If

            ' Both branches leave grpLenSet2 and grpLenSet3 hidden on this tab. The first branch
            ' also resets the density and area labels and moves grpLenSet3 onto this page.
            If existCameraImage = False And bZoomLensMacro = True Then
                sldDensity.Visible = False
                lblDensityComment1.Visible = False
                lblIrisDensity.Visible = False

                lblAreaComment1.Text = GetText("AreaComment1")
                lblAreaComment2.Text = GetText("AreaComment2")
                grpLenSet3.Height = 92

                tcNormal2.TabPages.Item(k).Controls.Add(grpLenSet3)

                grpLenSet2.Visible = False
                grpLenSet3.Visible = False

            Else

                grpLenSet2.Visible = False
                grpLenSet3.Visible = False

                If lightMode = OUTSIDE_LIGHT Then    '外部光源
                    lbcLineBright.Location = New System.Drawing.Point(13, 314)
                End If

            End If


        End If

    End Sub

    ''' <summary>
    ''' 光量モード変更
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbBoxLightMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbBoxLightMode.SelectedIndexChanged
        Dim ipoint As Integer

        ' Index 0 stores the outside-light mode and index 1 the internal one. Any other index
        ' stores nothing but still reloads and re-lays out the form.
        Select Case cmbBoxLightMode.SelectedIndex
            Case 0
                Me.UnitDataN("lightMode" & iCameraNo) = OUTSIDE_LIGHT
                ' The loop runs once, for index 0 only, and refreshes the cached light-type name
                ' from the getter for the mode just chosen.
                For ipoint = 0 To 0
                    Me.lightTypeName(ipoint) = Me.GetOutsideLightTypeName(ipoint)
                Next ipoint
            Case 1
                Me.UnitDataN("lightMode" & iCameraNo) = INTERNAL_LIGHT
                For ipoint = 0 To 0
                    Me.lightTypeName(ipoint) = Me.GetInternalLightTypeName(ipoint)
                Next ipoint
        End Select
        ' DispCommonParam re-reads the lightMode value stored above, so the layout follows the new
        ' mode straight away.
        DataLoad()

        DispCommonParam()
    End Sub

    ''' <summary>
    ''' ホワイトバランス自動設定ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnWhiteAutoSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWhiteAutoSet.Click
        'イベント処理中は、スキップ
        If bInit = False Then
            Exit Sub
        End If

        Dim iResult As Integer
        Dim ratio As Double

        ' A CheckWhiteBalance status of 0 is the state that the status label reports as auto-set
        ' possible. Only then is AutoWhiteBalance read, after which the three sliders are loaded
        ' from the stored R, G and B gains.
        iResult = CInt(Me.UnitDataN("CheckWhiteBalance"))
        If iResult = 0 Then
            ratio = Me.UnitDataN("AutoWhiteBalance")
            Me.sldRed.Measurement = Me.UnitDataN("whiteBalanceR")
            Me.sldGreen.Measurement = Me.UnitDataN("whiteBalanceG")
            Me.sldBlue.Measurement = Me.UnitDataN("whiteBalanceB")
        End If


    End Sub

    ''' <summary>
    ''' ホワイトバランス変更
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub sldWhiteBalance_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sldRed.ValueChanged, sldGreen.ValueChanged, sldBlue.ValueChanged
        'イベント処理中は、スキップ
        If bInit = False Then
            Exit Sub
        End If
        Dim sMessage As String

        ' Any of the three sliders rebuilds the full "R,G,B" string, e.g. "1.2,1,0.9", formatted
        ' with ci so that the decimal separator stays fixed. The image and histogram are then
        ' repainted.
        sMessage = sldRed.Measurement.ToString(ci) & "," & sldGreen.Measurement.ToString(ci) & "," & sldBlue.Measurement.ToString(ci)
        Me.UnitDataS("whiteBalance") = sMessage

        imgMain.Refresh()
        imgHistgram.Refresh()


    End Sub
    ''' <summary>
    ''' カメラのホワイトバランス状態変更
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>

    Private Sub tmrWhiteBalance_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrWhiteBalance.Tick
        ' The static status starts at 1, which matches none of the codes 0, -1, -2 or -3, so the
        ' first tick that reads any of those codes always sets the label. After that the label
        ' changes only when the status changes. An unknown code is remembered but leaves the label
        ' as it was.
        Static iStatus As Integer = 1
        Dim newState As Integer

        newState = CInt(Me.UnitDataN("CheckWhiteBalance"))
        If iStatus <> newState Then
            If newState = 0 Then
                Me.lblAutoSetting.Text = GetText("AutoSetPossible")

            ElseIf newState = -1 Then
                Me.lblAutoSetting.Text = GetText("AutoSetBright")
            ElseIf newState = -2 Then
                Me.lblAutoSetting.Text = GetText("AutoSetDark")
            ElseIf newState = -3 Then
                Me.lblAutoSetting.Text = GetText("AutoSetError")
            End If
            iStatus = newState
        End If

    End Sub

    ''' <summary>
    ''' ホワイトバランス設定ステータス表示
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateWhiteBalanceState()
        ' Uses the same code-to-text mapping as tmrWhiteBalance_Tick but applies it
        ' unconditionally. DispCommonParam calls it so the label is right as soon as the
        ' white-balance tab is shown, before the timer fires.
        Dim newState As Integer

        newState = CInt(Me.UnitDataN("CheckWhiteBalance"))
        If newState = 0 Then
            Me.lblAutoSetting.Text = GetText("AutoSetPossible")
        ElseIf newState = -1 Then
            Me.lblAutoSetting.Text = GetText("AutoSetBright")
        ElseIf newState = -2 Then
            Me.lblAutoSetting.Text = GetText("AutoSetDark")
        ElseIf newState = -3 Then
            Me.lblAutoSetting.Text = GetText("AutoSetError")
        End If
    End Sub

    ''' <summary>
    ''' キャリブレーションパラメータ設定方式が切り替わったとき
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rdoPoint_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoPoint.CheckedChanged, rdoVal.CheckedChanged, rdoSampling.CheckedChanged
        'イベント処理中は、スキップ
        If bInit = False Then
            Exit Sub
        End If

        'ポイントクリア
        Me.lstPointSet.Items.Clear()
        'チェックイベントより順番に
        'サンプリングNo初期化
        Me.UnitDataN("samplingPointNum") = 0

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

            ' The list has just been cleared, so on entering point mode the make, edit and delete
            ' buttons all end up disabled until points are clicked in.
            If Me.lstPointSet.Items.Count < 2 Then
                btnMakeCalib.Enabled = False
            Else
                btnMakeCalib.Enabled = True
            End If
            If Me.lstPointSet.Items.Count > 0 Then
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If
            ' In point mode the 100 ms timer keeps refreshing the image so the point crosses stay
            ' drawn. The other two modes stop it.
            tmrCalibCursor.Interval = 100
            tmrCalibCursor.Enabled = True

            ' operateSamplingNo is -1 in point and value modes and 0 in sampling mode.
            Me.UnitDataN("operateSamplingNo") = -1

        ElseIf rdoVal.Checked = True Then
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


            Me.UnitDataN("operateSamplingNo") = -1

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

            Call CheckSamplingFase()

            tmrCalibCursor.Enabled = False

            Me.UnitDataN("operateSamplingNo") = 0

        End If
    End Sub


    ''' <summary>
    ''' ポイント設定リストの削除ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim index As Integer
        Dim i As Integer
        Dim dResult As Double

        Try
            If Me.lstPointSet.Items.Count = 0 Or Me.bInit = False Or lstPointSet.FocusedItem Is Nothing Then
                Exit Sub
            End If
            ' The focused item's position is also its sample number. In sampling mode, that number
            ' is stored in operateSamplingNo before DeleteSampling is read, so the stored sample
            ' and the list row are removed together.
            index = lstPointSet.FocusedItem.Index

            'サンプリング選択中は、サンプリング点削除
            If rdoSampling.Checked = True Then
                Me.UnitDataN("operateSamplingNo") = index
                dResult = Me.UnitDataN("DeleteSampling")
            End If

            'リストより指定したインデックスを削除
            Me.lstPointSet.Items.RemoveAt(index)

            'インデックスより後にインデックスを繰り上げ（リナンバ）
            For i = index To Me.lstPointSet.Items.Count - 1
                Me.lstPointSet.Items.Item(i).Text = CStr(i)
            Next i

            If Me.lstPointSet.Items.Count > 0 Then
                ' If the last row was removed, focus moves to the new last row. For example,
                ' deleting index 3 from four rows leaves three rows, and focus goes to index 2.
                ' Otherwise the row that slid into the deleted position gets focus.
                If index >= Me.lstPointSet.Items.Count Then
                    'フォーカス設定
                    Me.lstPointSet.Items(Me.lstPointSet.Items.Count - 1).Selected = True
                    Me.lstPointSet.Items(Me.lstPointSet.Items.Count - 1).Focused = True
                Else
                    'フォーカス設定
                    Me.lstPointSet.Items(index).Selected = True
                    Me.lstPointSet.Items(index).Focused = True
                End If
            End If
        Catch ex As Exception
            FZ_CustomControl.MessageDialog.Show(ex.Message, GetText("MsgboxTitle"), MessageBoxButtons.OK)
        End Try

        If rdoSampling.Checked = True Then
            'キャプチャボタンの色を元に戻す
            Call CheckSamplingFase()
        End If

        ' At least two points are needed before a calibration can be made. Edit and delete are
        ' disabled once the list is empty.
        If Me.lstPointSet.Items.Count < 2 Then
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
    ''' キャリブレーションボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnMakeCalib_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeCalib.Click
        'イベント処理中は、スキップ
        If bInit = False Then
            Exit Sub
        End If

        Dim index As Integer
        Dim sendData As String
        If rdoPoint.Checked = True Or rdoSampling.Checked = True Then
            ' Builds the count followed by each pair of image and real coordinates, with Mid
            ' stripping the parentheses. For example, one row with "(10,20)" and "(1.5,2)" gives
            ' "1,10,20,1.5,2".
            sendData = Me.lstPointSet.Items.Count
            For index = 0 To Me.lstPointSet.Items.Count - 1
                Dim sPoint As String
                sPoint = lstPointSet.Items.Item(index).SubItems(1).Text
                sendData += "," & Mid(sPoint, 2, sPoint.Length - 2)
                sPoint = lstPointSet.Items.Item(index).SubItems(2).Text
                sendData += "," & Mid(sPoint, 2, sPoint.Length - 2)
            Next
            Dim res As Integer
            ' A non-zero result from SetUnitData is reported as a failed calibration.
            res = Me.SetUnitData("calibSpecifyingPoint", sendData)
            If res <> 0 Then

                FZ_CustomControl.MessageDialog.Show(Me.GetText("FailedCalib"), GetText("MsgboxTitle"), MessageBoxButtons.OK)
            End If
        ElseIf rdoVal.Checked = True Then
            Dim sendDataList(4) As String

            ' The value mode sends the two combo-box indexes and the numBai value. For example,
            ' indexes 1 and 0 with a value of 2.5 give "1,0,2.5".
            sendDataList(0) = cmbPoint.SelectedIndex
            sendDataList(1) = ","
            sendDataList(2) = cmbOriginPoint.SelectedIndex
            sendDataList(3) = ","
            sendDataList(4) = (numBai.Value).ToString(ci)
            sendData = String.Concat(sendDataList)
            Dim res As Integer
            res = Me.SetUnitData("calibParameterInput", sendData)
            If res <> 0 Then

                FZ_CustomControl.MessageDialog.Show(Me.GetText("FailedCalib"), GetText("MsgboxTitle"), MessageBoxButtons.OK)
            End If
        End If
        'キャリブレーションパラメータ、キャリブレーション視野更新
        Me.UpdateCalibPara()
    End Sub

    ''' <summary>
    ''' クリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub imgMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgMain.MouseDown
        'ポインタクリック以外は無効
        'イベント処理中は、スキップ
        If bInit = False Then
            Exit Sub
        End If
        'ポインタクリック以外は無効 Or イベント処理中は無効 Or 4点キャリブ以外は無効 Or ポイント設定以外は無効
        If Not (isEditableParam("calibParameter") Or isEditableParam("allEditable")) Then
            Exit Sub
        End If

        Dim point As System.Drawing.Point
        Dim Item As ListViewItem
        Dim dResult As DialogResult


        With lstPointSet
            ' Points are added by clicking only on the calibration tab, in point mode, while fewer
            ' than MAX_POINT points exist.
            If .Items.Count >= MAX_POINT Or tcNormal2.SelectedIndex <> CALIBRATION_INDEX Or rdoPoint.Checked <> True Then
                Exit Sub
            End If
            ' The handler is detached while the modal dialog is open and reattached at the end, so
            ' clicks on the image cannot re-enter it in the meantime.
            RemoveHandler Me.imgMain.MouseDown, AddressOf imgMain_MouseDown
            point = imgMain.GetLawPoint(e.X, e.Y)
            ' Stored in selectDlg rather than a local so DrawCalibCursor can draw the dialog's
            ' current point while it is open. It is disposed and set to Nothing afterwards, which
            ' switches drawing back to the listed points.
            selectDlg = New PointSetting(Me, point.X, point.Y, 0, 0, 9999.9999, 9999.9999)
            dResult = selectDlg.ShowDialog
            If dResult = DialogResult.OK Then
                Item = New ListViewItem
                ' The new row takes its image and real coordinates from the form fields gpointX,
                ' gpointY, gActualX and gActualY, which are read after OK. Its first column is
                ' then set to its position in the list.
                Item.SubItems.Add("(" & Me.gpointX.ToString(ci) & "," & Me.gpointY.ToString(ci) & ")")
                Item.SubItems.Add("(" & Me.gActualX.ToString(ci) & "," & Me.gActualY.ToString(ci) & ")")
                Me.btnEdit.Enabled = True
                Me.btnDelete.Enabled = True
                .Items.Add(Item)
                .Items.Item(.Items.Count - 1).Text = CStr(.Items.Count - 1)
                If Me.lstPointSet.Items.Count < 2 Then
                    Me.btnMakeCalib.Enabled = False
                Else
                    Me.btnMakeCalib.Enabled = True
                End If

                'フォーカス設定
                .Items.Item(.Items.Count - 1).Selected = True
                .Items.Item(.Items.Count - 1).Focused = True

            Else
                If IsNothing(.FocusedItem) = False Then
                    'フォーカス設定
                    .Items.Item(.FocusedItem.Index).Selected = True
                    .Items.Item(.FocusedItem.Index).Focused = True
                End If
            End If
            Me.selectDlg.Dispose()
            selectDlg = Nothing
            AddHandler Me.imgMain.MouseDown, AddressOf imgMain_MouseDown
        End With
    End Sub

    ''' <summary>
    ''' ポイント設定リストの編集ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        'イベント処理中は、スキップ
        If bInit = False Then
            Exit Sub
        End If

        Dim index As Integer
        Dim posx, posy As Double
        Dim preRealPositionX As Double
        Dim preRealPositionY As Double
        Dim buf, tmp As String
        With lstPointSet
            If .Items.Count <= 0 Or tcNormal2.SelectedIndex <> CALIBRATION_INDEX Or _
                (rdoPoint.Checked <> True And rdoSampling.Checked <> True) Then

                Exit Sub
            End If

            Try
                Dim dResult As DialogResult
                index = lstPointSet.FocusedItem.Index
                posx = 0
                posy = 0
                preRealPositionX = 0
                preRealPositionY = 0
                ' Recovers the numbers from "(x,y)" text. For "(12.5,30)", removing the
                ' parentheses gives "12.5,30" and InStr finds the comma at 5, so Substring(0,4)
                ' gives "12.5" and Substring(5,2) gives "30".
                buf = lstPointSet.Items.Item(index).SubItems(1).Text.Replace("(", "")
                tmp = buf.Replace(")", "")
                posx = Val(tmp.Substring(0, InStr(tmp, ",") - 1))
                posy = Val(tmp.Substring(InStr(tmp, ","), tmp.Length - InStr(tmp, ",")))

                buf = lstPointSet.Items.Item(index).SubItems(2).Text.Replace("(", "")
                tmp = buf.Replace(")", "")
                preRealPositionX = Val(tmp.Substring(0, InStr(tmp, ",") - 1))
                preRealPositionY = Val(tmp.Substring(InStr(tmp, ","), tmp.Length - InStr(tmp, ",")))

                If rdoPoint.Checked = True Then
                    ' The point dialog is opened on the existing image and real coordinates so
                    ' they can be adjusted, and the row is rewritten from the form fields after
                    ' OK.
                    Me.selectDlg = New PointSetting(Me, posx, posy, preRealPositionX, preRealPositionY, 9999.9999, 9999.9999)
                    dResult = Me.selectDlg.ShowDialog
                    If dResult = DialogResult.OK Then
                        Try

                            Me.lstPointSet.Items.Item(index).SubItems(1).Text = _
                                "(" & Me.gpointX.ToString(ci) & "," & Me.gpointY.ToString(ci) & ")"

                            Me.lstPointSet.Items.Item(index).SubItems(2).Text = _
                                "(" & Me.gActualX.ToString(ci) & "," & Me.gActualY.ToString(ci) & ")"

                            If Me.lstPointSet.Items.Count < 2 Then
                                btnMakeCalib.Enabled = False
                            Else
                                btnMakeCalib.Enabled = True
                            End If
                        Catch ex As Exception
                        End Try
                    End If
                    Me.selectDlg.Dispose()
                    Me.selectDlg = Nothing
                Else '=サンプリング選択時
                    'サンプリングダイアログ表示後
                    Dim SampDialog As Sampling
                    SampDialog = New Sampling
                    SampDialog.Owner = Me             'NormalFormからのモーダルとする
                    ' The sampling dialog starts from the row's previous real coordinates. After
                    ' OK, the sample number and the new real position are stored, and both columns
                    ' of the row are rebuilt from the sampling and real positions read back.
                    SampDialog.positionX = preRealPositionX      '前回のサンプリング点座標
                    SampDialog.positionY = preRealPositionY
                    dResult = SampDialog.ShowDialog
                    If dResult = DialogResult.OK Then
                        'サンプリングNo更新
                        Me.UnitDataN("operateSamplingNo") = Me.lstPointSet.FocusedItem.Index
                        '実サンプリング点座標を設定領域戻り値より設定
                        Me.UnitDataN("realPositionX") = SampDialog.positionX
                        Me.UnitDataN("realPositionY") = SampDialog.positionY

                        Me.lstPointSet.Items.Item(index).SubItems(1).Text = "(" & Me.UnitDataN("samplingPositionX").ToString(ci) & "," & Me.UnitDataN("samplingPositionY").ToString(ci) & ")"

                        Me.lstPointSet.Items.Item(index).SubItems(2).Text = "(" & Me.UnitDataN("realPositionX").ToString(ci) & "," & Me.UnitDataN("realPositionY").ToString(ci) & ")"

                    End If
                    SampDialog.Dispose()
                    'キャプチャボタンの色を元に戻す
                    Call CheckSamplingFase()

                End If
                'フォーカス設定
                .Items.Item(index).Selected = True
                .Items.Item(index).Focused = True

            Catch ex As Exception
            End Try
        End With
    End Sub

    ''' <summary>
    ''' キャリブレーションタイマー
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tmrCalibCursor_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCalibCursor.Tick
        ' Repaints the image and histogram on each tick; the timer runs only in point mode, at the
        ' 100 ms set when that mode is chosen.
        Me.imgMain.Refresh()
        Me.imgHistgram.Refresh()
    End Sub

    Private Sub imgMain_DisplayUpdate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgMain.DisplayUpdate
        ' Point crosses are drawn only on the calibration tab in point mode. The combine count and
        ' time labels are updated on every display update.
        If tcNormal2.SelectedIndex = CALIBRATION_INDEX And rdoPoint.Checked = True Then
            DrawCalibCursor()
        End If

        Dim combineNum As Double
        Dim exposuretime As Double

        combineNum = Me.UnitDataN("combineNum")
        exposuretime = Me.UnitDataN("combineTime")

        lblCombineNum.Text = combineNum.ToString()
        lblCombineTime.Text = exposuretime.ToString() & GetText("CaptureMS")

    End Sub

    ''' <summary>
    ''' キャリブレーションカーソル描画
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DrawCalibCursor()
        ' Each point is drawn as a cross with 10-pixel arms. For example, (100,50) gives lines
        ' from (90,50) to (110,50) and from (100,40) to (100,60). While a dialog is open only its
        ' current point is drawn. Otherwise every listed image point is parsed back with ci, and a
        ' row that does not split into exactly two parts is skipped.
        If rdoPoint.Checked = True Then
            Dim posx, posy As Double
            Dim index As Integer
            If IsNothing(Me.selectDlg) = False Then
                posx = Me.selectDlg.stdPoint.PositionX
                posy = Me.selectDlg.stdPoint.PositionY
                Me.imgMain.DrawLine(posx - 10, posy, posx + 10, posy)
                Me.imgMain.DrawLine(posx, posy - 10, posx, posy + 10)
            Else
                For index = 0 To Me.lstPointSet.Items.Count - 1
                    Dim buf As String
                    Dim temp As String()
                    buf = lstPointSet.Items.Item(index).SubItems(1).Text
                    temp = Split(Mid(buf, 2, buf.Length - 2), ",")
                    If temp.Length = 2 Then
                        posx = Double.Parse(temp(0), ci)
                        posy = Double.Parse(temp(1), ci)
                        Me.imgMain.DrawLine(posx - 10, posy, posx + 10, posy)
                        Me.imgMain.DrawLine(posx, posy - 10, posx, posy + 10)
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub UpdateCalibPara()
        Dim sText As String
        Dim sText2 As String()
        sText = Me.UnitDataS("calibParameter")
        sText2 = Split(sText, ",")
        ' The parameters are shown only when exactly six comma-separated values come back, one for
        ' each label A to F. Any other count leaves the labels as they were.
        If sText2.Length = 6 Then
            'A-Fのパラメータを表示
            Me.lblCalibAVal.Text = sText2(0)
            Me.lblCalibBVal.Text = sText2(1)
            Me.lblCalibCVal.Text = sText2(2)
            Me.lblCalibDVal.Text = sText2(3)
            Me.lblCalibEVal.Text = sText2(4)
            Me.lblCalibFVal.Text = sText2(5)
        End If

        sText = Me.UnitDataS("calibView")
        sText2 = Split(sText, ",")
        ' The view value must split into exactly two parts, and only the first is shown.
        If sText2.Length = 2 Then
            Me.lblSiya.Text = sText2(0)
        End If

    End Sub

End Class
