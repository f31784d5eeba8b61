' Hosts the main inspection-setup window's image labelling and learning workflow: tab switching,
' the NG and OK image lists, relabelling, folder changes and the learning run. Image access is
' stateful: code writes "imageFileLabel" and "imageFileN" into the unit data, then reads per-image
' values such as "imageFilePathName" or "imageFileName", so those two keys must be set first. Form
' load validates the CPU and prepares the temp directory and lists. ActiveLearn then checks
' preconditions in order before opening LearnProcForm. learndConditionChanged and
' ReloadOKNGImageList keep the OK button caption and the selection fields (lastSelectedLabel,
' lastSelectedImageN, lastEdittedImageN) consistent after each change.
Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    ''' <summary>
    ''' The toolbar is rebound to the tab control after the index change, and Update forces an
    ''' immediate repaint so the new page shows before any long work that follows.
    ''' </summary>
    Private Sub ChangeTab(ByVal index As Integer)
        tcNormal.SelectedIndex = index
        tsbNormal.TabControl = tcNormal
        tcNormal.Update()
    End Sub

    ''' <summary>
    ''' Finds an image by the file-name text in sub-item 2 and selects the first matching row; if
    ''' nothing matches, the selection and the last-selected fields are left unchanged.
    ''' </summary>
    Private Sub SelectOKNGImageList(ByVal isNG As Boolean, ByVal imgFileName As String)
        ' Any exception, such as a row with fewer sub-items, ends the search without selecting
        ' anything.
        Try
            If isNG = True Then
                For i As Integer = 0 To ListViewNGImages.Items.Count - 1
                    If ListViewNGImages.Items.Item(i).SubItems(2).Text = imgFileName Then
                        ListViewNGImages.Items.Item(i).Focused = True
                        ListViewNGImages.Items.Item(i).Selected = True
                        lastSelectedLabel = E_NG
                        lastSelectedImageN = i
                        Exit For
                    End If
                Next i
            Else
                For i As Integer = 0 To ListViewOKImages.Items.Count - 1
                    If ListViewOKImages.Items.Item(i).SubItems(2).Text = imgFileName Then
                        ListViewOKImages.Items.Item(i).Focused = True
                        ListViewOKImages.Items.Item(i).Selected = True
                        lastSelectedLabel = E_OK
                        lastSelectedImageN = i
                        Exit For
                    End If
                Next i
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds both lists from the folder currently shown in the browser; the index fields are
    ''' reset to -1 because earlier row indices no longer refer to the same images.
    ''' </summary>
    Private Sub ReloadOKNGImageList()
        UnitDataS("imageDirPath") = ImageFolderBrowser.FolderName
        lastEdittedImageN = -1
        lastSelectedImageN = -1
        ListViewNGImages.Items.Clear()
        ListViewOKImages.Items.Clear()
        UpdateImageLists(True, True)

        btnUndo.Enabled = False
        ' The caption reverts to the suspend text, the same state learndConditionChanged(False)
        ' sets, because the image set has changed.
        btnOK.Text = GetText("btnSuspend")
    End Sub

    ''' <summary>
    ''' Deletes the NG and then the OK subfolders under the image directory; a nonzero result from
    ''' RemoveFile counts as failure and stops at once, so the NG folder may already be gone when
    ''' the OK removal fails.
    ''' </summary>
    Private Function deleteAllOKNGImages() As Boolean
        Try

            If FZ_FormBase.FZ_FormBase.RemoveFile(UnitDataS("imageDirPath") + "\" + "NG") <> 0 Then
                Return False
            End If

            If FZ_FormBase.FZ_FormBase.RemoveFile(UnitDataS("imageDirPath") + "\" + "OK") <> 0 Then
                Return False
            End If

            ' Lists are rebuilt only when both removals succeeded; on failure or exception they
            ' still show the old entries.
            ReloadOKNGImageList()

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Walks every NG image and then every OK image by setting the selection keys and reading back
    ''' the path; a path passes if it exists as either a file or a directory. The first missing one
    ''' is reported and ends the check, and the selection keys are left pointing at the last image
    ''' checked.
    ''' </summary>
    Private Function CheckAllImageExist() As Boolean
        For imageCnt As Integer = 0 To UnitDataN("NGDataCnt") - 1
            UnitDataN("imageFileLabel") = 0
            UnitDataN("imageFileN") = imageCnt

            Dim imageFilePathName As String = UnitDataS("imageFilePathName")
            If FZ_FormBase.FZ_FormBase.IsExistFile(imageFilePathName) = 0 And FZ_FormBase.FZ_FormBase.IsExistDirectory(imageFilePathName) = 0 Then
                MsgBox(imageFilePathName & GetText("fileNotExistMessage"))
                Return False
            End If
        Next

        For imageCnt As Integer = 0 To UnitDataN("OKDataCnt") - 1
            UnitDataN("imageFileLabel") = 1
            UnitDataN("imageFileN") = imageCnt

            Dim imageFilePathName As String = UnitDataS("imageFilePathName")
            If FZ_FormBase.FZ_FormBase.IsExistFile(imageFilePathName) = 0 And FZ_FormBase.FZ_FormBase.IsExistDirectory(imageFilePathName) = 0 Then
                MsgBox(imageFilePathName & GetText("fileNotExistMessage"))
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Returns True as soon as any NG image has a mode greater than zero. The selection keys are
    ''' saved first and written back on both exit paths, so callers keep their current image
    ''' whatever getMode touches; with zero NG images the loop does not run and the result is False.
    ''' </summary>
    Private Function CheckTrainedImageExist() As Boolean
        Dim currentLabel As Integer = UnitDataN("imageFileLabel")
        Dim currentN As Integer = UnitDataN("imageFileN")

        For imageCnt As Integer = 0 To UnitDataN("NGDataCnt") - 1
            If getMode(E_NG, imageCnt) > 0 Then
                UnitDataN("imageFileLabel") = currentLabel
                UnitDataN("imageFileN") = currentN
                Return True
            End If
        Next

        UnitDataN("imageFileLabel") = currentLabel
        UnitDataN("imageFileN") = currentN

        Return False
    End Function

    ''' <summary>
    ''' Each precondition shows its own message and returns False, in this order: license, operating
    ''' mode, measurement region, region size, temp directory, image files, image counts, then the
    ''' NG image check. Only a dialog closed with OK yields True.
    ''' </summary>
    Private Function ActiveLearn() As Boolean
        Dim watch As New Stopwatch()

        ' timer(0) holds the CheckNGImages duration; the other two slots start at zero here.
        timer(0) = 0
        timer(1) = 0
        timer(2) = 0

        Dim nResult As Integer = 0
        nResult = UnitDataN("checkLicense")
        If nResult = 0 Then
            MsgBox("LICENSE ERROR")
            Return False
        End If


        ' In local operation the train-from-UI option is forced off before learning starts,
        ' matching what form load does.
        If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 0 Then
            chkTrainFrmUI.Enabled = False
            UnitDataN("startLearnProcFrmmUI") = 0
        End If

        If FZ_FormBase.FZ_FormBase.GetOperatingMode() <> FZ_FormBase.FZ_FormBase.OperatingMode.PRODUCTION Then
            MsgBox(GetText("OperatingModeError"))
            Return False
        End If

        ' figureNs is preallocated with one element, so a length of 1 or less after GetUnitFigure
        ' means no measurement region has been drawn.
        Dim labelN As Integer, figureNs(0) As Integer
        GetUnitFigure(0, labelN, figureNs)
        If figureNs.Length <= 1 Then
            MsgBox(GetText("NoMeasurmentRegionError"))
            Return False
        End If

        ' 1 means the region is too small and 2 too large; any other value passes this check.
        nResult = UnitDataN("checkMeasureRgn")
        If nResult = 1 Then
            MsgBox(GetText("smallMeasureRgn"))
            Return False
        ElseIf nResult = 2 Then
            MsgBox(GetText("largeMeasureRgn"))
            Return False
        End If

        nResult = UnitDataN("checkTempDirPath")
        If nResult <> 0 Then
            MsgBox(GetText("BadTempDirPathMessage"))
            Return False
        End If

        ' Missing files mean the stored list is stale, so the lists are rebuilt from disk before
        ' returning.
        If CheckAllImageExist() = False Then
            ReloadOKNGImageList()

            Return False
        End If

        ' Both labels need at least two images; for example 3 NG and 1 OK fails.
        If UnitDataN("NGDataCnt") < 2 Or UnitDataN("OKDataCnt") < 2 Then
            MsgBox(GetText("NoOKNGImageMessage"))
            Return False
        End If

        ' Only the NG image check is timed; if it fails, the method returns before timer(0) is
        ' written, so it keeps the zero set above.
        watch.Start()
        If CheckNGImages() = False Then
            Return False
        End If
        watch.Stop()
        timer(0) = watch.ElapsedMilliseconds

        ' The flag is raised for the whole time the learning dialog is open and cleared after it
        ' closes, whatever the dialog result.
        DisableSetDefect = True

        Dim bRet As Boolean = False
        Dim frm As New LearnProcForm(Me)
        ' After a successful run, the lists are rebuilt so modes and scores reflect the new model,
        ' and the threshold control is loaded from the value the learning stored.
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ListViewNGImages.Items.Clear()
            ListViewOKImages.Items.Clear()
            UpdateImageLists(True, True)

            valScoreThresh.Value = UnitDataN("scoreThresh")
            UnitDataN("meanFilterWithinFeatureMap") = E_TRUE
            UnitDataN("roiFineMode") = E_TRUE

            nResult = UnitDataN("activeLearnSaveResult")

            Dim scoreWholeImage As Double
            Dim resultInRegion As Integer

            ' Remeasures the first OK image with the new model.
            Dim remeasureResult As Integer = remeasure(E_OK, 0, scoreWholeImage, resultInRegion)

            bRet = True
        End If
        frm.Dispose()


        DisableSetDefect = False
        setGuidance(GUIDANCE_LEARNING)
        Return bRet
    End Function


    ''' <summary>
    ''' With no argument the form returns to the not-finished state. The result button is enabled
    ''' only while at least one NG image has a nonzero mode.
    ''' </summary>
    Private Sub learndConditionChanged(Optional ByVal finished As Boolean = False)
        If finished = True Then
            learningFinishedFLg = True
            btnOK.Text = GetText("btnOK")
        Else
            learningFinishedFLg = False
            btnOK.Text = GetText("btnSuspend")
        End If

        If CheckTrainedImageExist() Then
            btnDispResult.Enabled = True
        Else
            btnDispResult.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The CPU check runs before anything else; on failure the form closes and none of the unit
    ''' data below is touched.
    ''' </summary>
    Private Sub NormalForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If CpuChecker.CPUCheck = False Then
            MsgBox("This PC does not have Intel CPU with AVX2")
            Me.Close()
            Return
        End If

        setMessage()
        ' Starts with no image selected (index -1) and defect 0, the same values the OK and Cancel
        ' handlers write on exit.
        UnitDataN("imageFileLabel") = 0
        UnitDataN("imageFileN") = -1
        UnitDataN("defectN") = 0

        imgMain.magnification = -1
        imgMain.unitNo = unitNo

        tsbNormal.TabControl = tcNormal
        tcNormal.Update()

        tmpFolderBrowser.RootFolder = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.FZ_PATH_RECIPE)
        ImageFolderBrowser.FolderName = UnitDataS("imageDirPath")
        ImageFolderBrowser.RootFolder = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.FZ_PATH_RECIPE)

        ' Local operation picks the temp directory from the license kind; remote operation takes
        ' it from the controller and hides the temp-folder controls, since that path is not chosen
        ' here.
        If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 0 Then
            chkTrainFrmUI.Enabled = False
            UnitDataN("startLearnProcFrmmUI") = 0
            If FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.SI_LICENSEKIND) = 0 Then
                UnitDataS("tmpDirPath") = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\OMRON FZ\TrainTmp"
            Else
                UnitDataS("tmpDirPath") = "E:\\TrainTmp"
            End If

            If Not IsExistDirectory(UnitDataS("tmpDirPath")) Then
            End If
        Else
            UnitDataN("startLearnProcFrmmUI") = 1
            UnitDataS("tmpDirPath") = RemoteLoader.GetControllerTmpDirPath()
            IsExistDirectory(RemoteLoader.GetControllerTmpDirPath())

            tmpFolderBrowser.Visible = False
            lblTmpDir.Visible = False
        End If


        ' The annotation class control is pushed to the unit before its name is read back, so the
        ' displayed name matches the selected class.
        UnitDataN("defKindNameID") = valAnnotClass.Value
        GetUnitData("defKindName", skAnnotDefKindName.TextString)
        setRotCombobox()
        setReductionCombobox()
        setNgTrainModeCombobox()

        UpdateImageLists(True, True)

        DispMeasureResult()

        If UnitDataN("showHiddenParam") <> E_FALSE Then
            panelWindParam.Visible = True
            panelDetailParam.Visible = True
            panelWin.Visible = True

            PanelBasicSetting.Visible = True
        End If

        ShowLoggingImages()

        ' A trained unit enters additional-learning mode, and the result button depends on whether
        ' any NG image already carries a mode.
        If UnitDataN("IsTrained") <> E_FALSE Then
            additionalLearningMode = True
            btnDispResult.Enabled = CheckTrainedImageExist()
        End If

        ' Without a measurement region the user is sent to region editing first; otherwise the
        ' form opens on the logging-images tab.
        Dim labelN As Integer, figureNs(0) As Integer
        GetUnitFigure(0, labelN, figureNs)
        If figureNs.Length <= 1 Then
            figureset.SwitchEditMode()
            setGuidance(GUIDANCE_FIGURESET)
        Else
            ChangeTab(TAB_LGGING_IMAGES)
            setGuidance(GUIDANCE_LGGING_IMAGES)
        End If

        ' A pending initial-setting flag offers to delete the stored OK/NG images, and the flag is
        ' cleared so the prompt appears only once.
        If UnitDataN("initSettingFlg") <> 0 Then
            UnitDataS("imageDirPath") = Me.ImageFolderBrowser.FolderName
            If (UnitDataN("NGDataCnt") + UnitDataN("OKDataCnt")) > 0 Then
                If MessageBox.Show(GetText("initOKNGConfirm"), "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    deleteAllOKNGImages()
                End If

                ' The lists are rebuilt even when the user answers No.
                ListViewNGImages.Items.Clear()
                ListViewOKImages.Items.Clear()
                UpdateImageLists(True, True)
            End If
            UnitDataN("initSettingFlg") = 0
        End If
    End Sub

    ''' <summary>
    ''' Clears the image selection keys before closing so later users of the unit data do not
    ''' inherit this form's selection.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Dim freeOverlaidImage As Integer = UnitDataN("freeOverlaidImage")

        UnitDataN("imageFileLabel") = 0
        UnitDataN("imageFileN") = -1
        UnitDataN("defectN") = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same cleanup as OK, but the dialog result is Cancel.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Dim freeOverlaidImage As Integer = UnitDataN("freeOverlaidImage")

        UnitDataN("imageFileLabel") = 0
        UnitDataN("imageFileN") = -1
        UnitDataN("defectN") = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' The shared buttons, image view, zoom control and guidance box are moved into whichever page
    ''' is selected, since adding a control to another container takes it out of its previous one.
    ''' Each branch then adds its page-specific groups, sets guidance and OK visibility.
    ''' </summary>
    Private Sub tcNormal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tcNormal.SelectedIndexChanged
        Dim index As Integer = tcNormal.SelectedIndex

        ' A negative index means no page is selected, so nothing is moved.
        If index < 0 Then Return

        tcNormal.TabPages(index).Controls.Add(btnOK)
        tcNormal.TabPages(index).Controls.Add(btnCancel)
        tcNormal.TabPages(index).Controls.Add(imgMain)
        tcNormal.TabPages(index).Controls.Add(ZoomMain)
        tcNormal.TabPages(index).Controls.Add(txtGuidance)
        btnOK.Visible = True
        tsbNormal.Enabled = True
        Me.Cursor = Cursors.Default
        If index = TAB_FIGURESET Then
            figureset.SwitchEditMode()
            setGuidance(GUIDANCE_FIGURESET)
            btnOK.Visible = False
        ElseIf index = TAB_LGGING_IMAGES Then
            tcNormal.TabPages(index).Controls.Add(grpMeasure)
            tcNormal.TabPages(index).Controls.Add(chkDispScoreImage)
            tcNormal.TabPages(index).Controls.Add(grpLoggingImage)
            setGuidance(GUIDANCE_LGGING_IMAGES)
        ElseIf index = TAB_ANNOTATION Then
            tcNormal.TabPages(index).Controls.Add(grpNGImages)
            tsbNormal.Enabled = False
            ' In annotation with fill mode active the cursor becomes a cross; every other tab has
            ' already reset it to the default above.
            If rdoAnnotFill.Checked = True Then
                Me.Cursor = Cursors.Cross
            End If
            setGuidance(GUIDANCE_ANNOTATION)
            btnOK.Visible = False
        ElseIf index = TAB_LEARNING Then
            tcNormal.TabPages(index).Controls.Add(grpNGImages)
            tcNormal.TabPages(index).Controls.Add(grpOKImages)
            tcNormal.TabPages(index).Controls.Add(chkDispScoreImage)
            setGuidance(GUIDANCE_LEARNING)
        End If

        setDispMainImageSubNo(False)

        ' Undo stays available only on tab index 1 and is disabled after switching to any other
        ' tab.
        If index <> 1 Then
            btnUndo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Changing the image folder rebuilds the lists only after the user confirms, and marks
    ''' learning as not finished.
    ''' </summary>
    Private Sub ImageFolderBrowser_ValueChanged(sender As Object, e As EventArgs) Handles ImageFolderBrowser.ValueChanged

        If MessageBox.Show(GetText("LoggingImageStoreMessage"), "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            ReloadOKNGImageList()

            ShowLoggingImages()
            learndConditionChanged()
        End If
    End Sub

    Private Sub BtnActiveLearn_Click(sender As Object, e As EventArgs) Handles BtnActiveLearn.Click
        ' Refresh repaints the guidance text immediately, because the learning run blocks the UI
        ' thread.
        txtGuidance.Text = GetText("guidnace_Learning_now")
        txtGuidance.Refresh()

        Try
            ' The temp directory is created before learning and removed afterwards whether
            ' learning succeeded or not; errors from either step are ignored.
            FZ_FormBase.FZ_FormBase.CreateDirectory(UnitDataS("tmpDirPath"))
        Catch ex As Exception
        End Try

        If ActiveLearn() = True Then
            learndConditionChanged(True)
        End If

        Try
            FZ_FormBase.FZ_FormBase.RemoveFile(UnitDataS("tmpDirPath"))
        Catch ex As Exception
        End Try

        setGuidance(GUIDANCE_LEARNING)
    End Sub

    ''' <summary>
    ''' Checking the box disables the eight window and sampling inputs; unchecking re-enables them.
    ''' </summary>
    Private Sub chkTrainWnd_CheckedChanged(sender As Object, e As EventArgs) Handles chkTrainWnd.CheckedChanged

        Dim isEnable As Boolean = Not chkTrainWnd.Checked
        valWinW.Enabled = isEnable
        valwinH.Enabled = isEnable
        valSplNGX.Enabled = isEnable
        valSplNGY.Enabled = isEnable
        valSplOKX.Enabled = isEnable
        valSplOKY.Enabled = isEnable
        valSplX.Enabled = isEnable
        valSplY.Enabled = isEnable
    End Sub


    ''' <summary>
    ''' Sets automatic measurement, then repaints the image and refreshes the result display.
    ''' </summary>
    Private Sub btnMeassure_Click(sender As Object, e As EventArgs)
        UnitDataN("autoMeasure") = 1
        imgMain.Refresh()
        DispMeasureResult()
    End Sub

    ''' <summary>
    ''' The Static flag keeps its sign between clicks and flips after each one, starting at 1: the
    ''' first click sorts with 1, the next with -1, even on a different column. Column 0 writes no
    ''' sort key but still rebuilds the NG list.
    ''' </summary>
    Private Sub ListViewNGImages_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListViewNGImages.ColumnClick
        Try
            Static flg As Integer = 1
            UnitDataN("imageFileLabel") = 0

            If e.Column = 1 Then
                UnitDataN("sortByMode") = flg
            ElseIf e.Column = 2 Then
                UnitDataN("sortByFilename") = flg
            ElseIf e.Column = 3 Then
                UnitDataN("sortByScore") = flg
            ElseIf e.Column = 4 Then
                UnitDataN("sortByNGScore") = flg
            ElseIf e.Column = 5 Then
                UnitDataN("sortByNonNGScore") = flg
            ElseIf e.Column = 6 Then
                UnitDataN("sortByDefAreaKind") = flg
            ElseIf e.Column = 7 Then
                UnitDataN("sortByPredictedDefKind") = flg
            ElseIf e.Column = 8 Then
                UnitDataN("sortByPredictedDefKindChecker") = flg
            End If
            ListViewNGImages.Items.Clear()
            UpdateImageLists(True, False)
            flg = flg * -1
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' OK-list version with its own independent Static flag and only five sortable columns; column
    ''' 4 here maps to the defect-area sort key, unlike the NG list.
    ''' </summary>
    Private Sub ListViewOKImages_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListViewOKImages.ColumnClick
        Try
            Static flg As Integer = 1
            UnitDataN("imageFileLabel") = 1

            If e.Column = 1 Then
                UnitDataN("sortByMode") = flg
            ElseIf e.Column = 2 Then
                UnitDataN("sortByFilename") = flg
            ElseIf e.Column = 3 Then
                UnitDataN("sortByScore") = flg
            ElseIf e.Column = 4 Then
                UnitDataN("sortByDefAreaKind") = flg
            ElseIf e.Column = 5 Then
                UnitDataN("sortByPredictedDefKind") = flg
            End If

            ListViewOKImages.Items.Clear()
            UpdateImageLists(False, True)
            flg = flg * -1
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Remeasures the focused NG image and rewrites its score cells: sub-item 5 gets "x" when the
    ''' max value exceeds the threshold. Text color follows the result: E_OK black, -1 red, anything
    ''' else gray.
    ''' </summary>
    Private Sub ListViewNGImages_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListViewNGImages.SelectedIndexChanged
        Try
            If ListViewNGImages.SelectedItems.Count > 0 Then
                lastSelectedLabel = E_NG
                lastSelectedImageN = ListViewNGImages.FocusedItem.Index

                Dim scoreWholeImage As Double
                Dim scoreNgWithUnitRegion As Double
                Dim meanPalam As Double
                Dim maxPalam As Double
                Dim nResult As Integer
                Dim defectColorKind As Integer
                Dim resultInRegion As Integer


                nResult = remeasure(E_NG, ListViewNGImages.FocusedItem.Index, scoreWholeImage, resultInRegion, defectColorKind, scoreNgWithUnitRegion, maxPalam, meanPalam)

                ListViewNGImages.FocusedItem.SubItems(3).Text = scoreWholeImage.ToString("0.000")
                ListViewNGImages.FocusedItem.SubItems(4).Text = scoreNgWithUnitRegion.ToString("0.000")
                If maxPalam > UnitDataN("scoreThresh") Then
                    ListViewNGImages.FocusedItem.SubItems(5).Text = "x"
                Else
                    ListViewNGImages.FocusedItem.SubItems(5).Text = " "
                End If
                ListViewNGImages.FocusedItem.SubItems(9).Text = meanPalam.ToString("0.000")
                If nResult = E_OK Then
                    ListViewNGImages.FocusedItem.ForeColor = Color.Black
                ElseIf nResult = -1 Then
                    ListViewNGImages.FocusedItem.ForeColor = Color.Red
                Else
                    ListViewNGImages.FocusedItem.ForeColor = Color.Gray
                End If

                dispDefect(E_NG, ListViewNGImages.FocusedItem.Index, 0)
                changeSelectedListColor(ListViewNGImages)
                btnUndo.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the NG handler but only the whole-image score in sub-item 3 is refreshed.
    ''' </summary>
    Private Sub ListViewOKImages_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListViewOKImages.SelectedIndexChanged
        Try
            If ListViewOKImages.SelectedItems.Count > 0 Then
                lastSelectedLabel = E_OK
                lastSelectedImageN = ListViewOKImages.FocusedItem.Index

                Dim scoreWholeImage As Double
                Dim resultInRegion As Integer
                Dim nResult As Integer

                nResult = remeasure(E_OK, ListViewOKImages.FocusedItem.Index, scoreWholeImage, resultInRegion)

                ListViewOKImages.FocusedItem.SubItems(3).Text = scoreWholeImage.ToString("0.000")
                If nResult = E_OK Then
                    ListViewOKImages.FocusedItem.ForeColor = Color.Black
                ElseIf nResult = -1 Then
                    ListViewOKImages.FocusedItem.ForeColor = Color.Red
                Else
                    ListViewOKImages.FocusedItem.ForeColor = Color.Gray
                End If

                dispDefect(E_OK, ListViewOKImages.FocusedItem.Index, 0)
                changeSelectedListColor(ListViewOKImages)
                btnUndo.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The file name is read before relabelling because rebuilding the lists shifts row indices;
    ''' the image is then located again in the OK list by name.
    ''' </summary>
    Private Sub btnToOK_Click(sender As Object, e As EventArgs) Handles btnToOK.Click
        If ListViewNGImages.SelectedIndices.Count > 0 AndAlso ListViewNGImages.SelectedIndices(0) >= 0 Then
            UnitDataN("imageFileLabel") = E_NG
            UnitDataN("imageFileN") = ListViewNGImages.SelectedIndices(0)

            Dim imgFileName As String = UnitDataS("imageFileName")

            ' A result of 0 means the label change succeeded; otherwise the lists and selection
            ' are left as they were.
            If SetUnitData("ChangeLabel", E_OK) = 0 Then
                ReloadOKNGImageList()

                If tcNormal.SelectedIndex = TAB_LEARNING Then
                    setGuidance(GUIDANCE_LEARNING)
                End If

                SelectOKNGImageList(False, imgFileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of moving to OK, except that after reselecting in the NG list the form switches to
    ''' the annotation tab.
    ''' </summary>
    Private Sub btnToNG_Click(sender As Object, e As EventArgs) Handles btnToNG.Click
        If ListViewOKImages.SelectedIndices.Count > 0 AndAlso ListViewOKImages.SelectedIndices(0) >= 0 Then
            UnitDataN("imageFileLabel") = E_OK
            UnitDataN("imageFileN") = ListViewOKImages.SelectedIndices(0)

            Dim imgFileName As String = UnitDataS("imageFileName")

            If SetUnitData("ChangeLabel", E_NG) = 0 Then
                ReloadOKNGImageList()

                If tcNormal.SelectedIndex = TAB_LEARNING Then
                    setGuidance(GUIDANCE_LEARNING)
                End If

                SelectOKNGImageList(True, imgFileName)

                ChangeTab(TAB_ANNOTATION)
            End If
        End If
    End Sub
End Class
