' Drives a training UI for a DNN image classifier. It picks the measurement region, lists logged
' images or image files from a folder, lets images be labeled, and then starts learning or opens
' evaluation. Most state lives in the keyed stores UnitDataN and UnitDataS. Writing "imageFileN"
' selects an image, and later reads such as "imageFilePathName" or "loadImageFileLabel" then refer
' to that image. DisableSetDefect blocks the change handlers while code itself sets controls. Load
' sets defaults and picks the starting tab, and ActiveLearn runs its checks in a fixed order
' before opening the learning dialog.
Imports FZ_FormBase
Imports FZ_PanDAForm
Imports ProcItemForm
Imports System.threading
Imports System.IO
Imports System.Management

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    ''' <summary>
    ''' Turns the stored scaling settings into a combo index, the reverse of
    ''' cmbReduction_SelectedValueChanged. A positive scaledImageSize means automatic scaling: equal
    ''' to AUTO_SCALED_IMAGE_SIZE gives index 0, double gives 2, and any other positive value (such
    ''' as the half size that index 1 stores) gives 1. Zero or below falls back to the fixed
    ''' reduction: 8 gives index 3 and any other value gives 4.
    ''' </summary>
    Private Sub setReductionCombobox()
        If (UnitDataN("scaledImageSize") > 0) Then
            If (UnitDataN("scaledImageSize") = AUTO_SCALED_IMAGE_SIZE) Then
                cmbReduction.SelectedIndex = 0
            ElseIf (UnitDataN("scaledImageSize") = AUTO_SCALED_IMAGE_SIZE * 2) Then
                cmbReduction.SelectedIndex = 2
            Else
                cmbReduction.SelectedIndex = 1
            End If
        Else
            If (UnitDataN("reduction") = 8) Then
                cmbReduction.SelectedIndex = 3
            Else
                cmbReduction.SelectedIndex = 4
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs a test measurement on the current image, then selects each of the NGDataCnt images in
    ''' turn and reads its label (0 OK, 1 NG, 2 OTH). Any other label stops the scan with a message
    ''' and returns False. The result is True only when at least two of the three classes occur. For
    ''' example, labels 0,0,2 give OK and OTH and return True, while 1,1 give only NG and fail.
    ''' </summary>
    Public Function CheckImageLabels() As Boolean
        Dim OKExistFlg As Boolean
        Dim NGExistFlg As Boolean
        Dim OTHExistFlg As Boolean
        Dim regionNo As Integer
        Dim labelresult As Integer
        Dim i As Integer

        ' These keys are reset before the test measurement, and the later reads depend on them.
        UnitDataN("imageFileLabel") = 0
        UnitDataN("imageFileN") = 0
        UnitDataN("measureFromUI") = 2
        regionNo = 0

        ' Result buffer for TestMeasure, with 101 slots (indices 0 to 100); its contents are not
        ' read here.
        Dim areaNo(100) As Integer
        FZ_PanDAForm.FZ_PanDAForm.TestMeasure(UnitDataS("imageFilePathName"), 1, areaNo)
        OKExistFlg = False
        NGExistFlg = False
        OTHExistFlg = False
        ' With NGDataCnt at zero the loop does not run, no flag is set, and the method ends with
        ' the "no OK/NG" message.
        For i = 0 To UnitDataN("NGDataCnt") - 1
            UnitDataN("imageFileLabel") = 0
            ' Moves the image cursor so that the next read of "loadImageFileLabel" returns the
            ' label of image i.
            UnitDataN("imageFileN") = i
            labelresult = CInt(UnitDataN("loadImageFileLabel"))
            If labelresult = 0 Then
                OKExistFlg = True
            ElseIf labelresult = 1 Then
                NGExistFlg = True
            ElseIf labelresult = 2 Then
                OTHExistFlg = True
            Else
                'Label OK or NG or OTH
                MsgBox(GetText("NoAnnotatedDefectMessage"))
                Return False
            End If
        Next
        ' In VB, And binds tighter than Or, so each pair is tested on its own: any two classes
        ' present pass.
        If OKExistFlg And NGExistFlg = True Or OKExistFlg And OTHExistFlg = True Or OTHExistFlg And NGExistFlg = True Then
            'Exist OK and NG
            Return True
        Else
            MsgBox(GetText("NoOKNGImageMessage"))
            Return False
        End If

    End Function

    ''' <summary>
    ''' Fills listLoggingImages from one of two sources chosen by useLogFiles, and caps the list at
    ''' DATA_CNT_MAX entries.
    ''' </summary>
    Private Sub ShowLoggingImages()
        Dim dirPath As String
        Dim findtxtfile() As String = Nothing
        Dim filename As String
        Dim loggingInfoNum As Integer

        listLoggingImages.Items.Clear()
        listLoggingImages.BeginUpdate()
        Try
            ' Log mode shows one text entry per stored log image rather than file names. A count
            ' of 3 gives "Latest measured", "1 times ago" and "2 times ago". The folder browser is
            ' disabled because it has no role here.
            If UnitDataN("useLogFiles") = 0 Then
                loggingInfoNum = FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.LGNUM_LATEST_IMAGE_DATA)
                If loggingInfoNum > 0 Then
                    If loggingInfoNum > DATA_CNT_MAX Then
                        loggingInfoNum = DATA_CNT_MAX
                    End If
                    For i As Integer = 0 To loggingInfoNum - 1
                        If i = 0 Then
                            listLoggingImages.Items.Add("Latest measured")
                        Else
                            listLoggingImages.Items.Add(i.ToString() & " times ago")
                        End If
                    Next
                End If
                ImageFolderBrowser.Enabled = False
            Else
                ' Folder mode lists .ifz files, then .bmp, then .bfz, and stops adding once the
                ' list reaches DATA_CNT_MAX. Earlier extensions therefore take priority when the
                ' folder holds more files than the cap.
                dirPath = UnitDataS("imageDirPath")
                FZ_FormBase.FZ_FormBase.GetFileList(Path.Combine(dirPath, "*.ifz"), 1, findtxtfile)
                For Each filename In findtxtfile
                    If listLoggingImages.Items.Count < DATA_CNT_MAX Then
                        ' Only the text before the first backslash of each returned entry is
                        ' shown.
                        listLoggingImages.Items.Add(filename.Split("\"c)(0))
                    End If
                Next
                FZ_FormBase.FZ_FormBase.GetFileList(Path.Combine(dirPath, "*.bmp"), 1, findtxtfile)
                For Each filename In findtxtfile
                    If listLoggingImages.Items.Count < DATA_CNT_MAX Then
                        listLoggingImages.Items.Add(filename.Split("\"c)(0))
                    End If
                Next
                FZ_FormBase.FZ_FormBase.GetFileList(Path.Combine(dirPath, "*.bfz"), 2, findtxtfile)
                For Each filename In findtxtfile
                    If listLoggingImages.Items.Count < DATA_CNT_MAX Then
                        listLoggingImages.Items.Add(filename.Split("\"c)(0))
                    End If
                Next
                ImageFolderBrowser.Enabled = True
            End If
            ' The delete button and the log-image buttons are enabled only when the list has at
            ' least one entry.
            If listLoggingImages.Items.Count > 0 Then
                enableBtnsLogImg(True)
                btnDeleteLogImages.Enabled = True
            Else
                enableBtnsLogImg(False)
                btnDeleteLogImages.Enabled = False
            End If
        Catch ex As Exception
        End Try
        ' EndUpdate sits outside the Try, so it runs after BeginUpdate even when an exception was
        ' swallowed.
        listLoggingImages.EndUpdate()
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex raises tcNormal_SelectedIndexChanged, which moves the shared controls
    ''' onto the new page and sets the guidance. The toolbar is then rebound to the tab control.
    ''' </summary>
    Private Sub ChangeTab(ByVal index As Integer)
        tcNormal.SelectedIndex = index
        tsbNormal.TabControl = tcNormal
        'Refresh
        tcNormal.Update()
    End Sub

    ''' <summary>
    ''' Selects and focuses the first row whose third column (SubItems(2)) equals the given file
    ''' name, and records its index in lastSelectedImageN. If no row matches, the current selection
    ''' stays as it was.
    ''' </summary>
    Private Sub SelectLabeledImageList(ByVal imgFileName As String)
        Try
            For i = 0 To ListViewNGImages.Items.Count - 1
                If ListViewNGImages.Items(i).SubItems(2).Text = imgFileName Then
                    ListViewNGImages.Items(i).Focused = True
                    ListViewNGImages.Items(i).Selected = True
                    lastSelectedImageN = i
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The folder chosen in the browser becomes imageDirPath here, before the list is rebuilt. The
    ''' list is cleared because UpdateImageLists adds to it. The OK button shows the suspend text
    ''' because the labeled set has changed.
    ''' </summary>
    Private Sub ReloadLabeledImageList()
        UnitDataS("imageDirPath") = ImageFolderBrowser.FolderName
        lastSelectedImageN = -1
        ListViewNGImages.Items.Clear()
        UpdateImageLists()
        btnOK.Text = GetText("btnSuspend")
    End Sub

    ''' <summary>
    ''' Removes the "labeled" subfolder of imageDirPath. It returns False without reloading when
    ''' RemoveFile reports a nonzero result or anything throws. On success it rebuilds the list from
    ''' the browser folder.
    ''' </summary>
    Private Function deleteAllLabeledImages() As Boolean
        Dim imgFiles As String
        Try
            imgFiles = UnitDataS("imageDirPath") & "\labeled"
            If FZ_FormBase.FZ_FormBase.RemoveFile(imgFiles) <> 0 Then
                Return False
            End If
            ReloadLabeledImageList()
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Each image path must exist as either a file or a directory. The first missing one is shown
    ''' with its path and stops the check. imageFileN is not restored, so it is left at the last
    ''' index checked.
    ''' </summary>
    Private Function CheckAllImageExist() As Boolean
        For i As Integer = 0 To UnitDataN("NGDataCnt") - 1
            UnitDataN("imageFileN") = i
            Dim tmpImgPath As String = UnitDataS("imageFilePathName")
            If FZ_FormBase.FZ_FormBase.IsExistFile(tmpImgPath) = 0 And FZ_FormBase.FZ_FormBase.IsExistDirectory(tmpImgPath) = 0 Then
                MsgBox(tmpImgPath & GetText("fileNotExistMessage"))
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Returns True as soon as any image has a mode above zero, which means it has a trained result
    ''' to show. imageFileN is restored to its entry value on both exits, so the current image does
    ''' not change for the caller.
    ''' </summary>
    Private Function CheckTrainedImageExist() As Boolean
        Dim currID As Integer = CInt(UnitDataN("imageFileN"))
        Dim mode As Integer

        For i As Integer = 0 To UnitDataN("NGDataCnt") - 1
            mode = getMode(i)
            If mode > 0 Then
                UnitDataN("imageFileN") = currID
                Return True
            End If
        Next
        UnitDataN("imageFileN") = currID
        Return False
    End Function

    ''' <summary>
    ''' Queries WMI for the processor name and returns the first row's Name. The Using blocks
    ''' dispose the searcher, the collection and the object even on the early return. If the query
    ''' yields no rows, the result is "Unknown".
    ''' </summary>
    Public Function GetCpuName() As String
        Using ms As ManagementObjectSearcher = New ManagementObjectSearcher("SELECT Name FROM Win32_Processor")

            Using results As ManagementObjectCollection = ms.Get()
                For Each item As ManagementObject In results
                    Using item
                        Return item("Name").ToString()
                    End Using
                Next
            End Using
        End Using

        Return "Unknown"
    End Function

    ''' <summary>
    ''' True only when the processor name contains both literal substrings; Contains is
    ''' case-sensitive.
    ''' </summary>
    Private Function CPUCheck()
        Dim CpuName = GetCpuName()
        Return CpuName.Contains("Intel") AndAlso CpuName.Contains("Core")
    End Function

    ''' <summary>
    ''' Each guard shows a message and returns False on failure, in this order: license, operating
    ''' mode must be IDMode, a measurement region must exist, region size, temporary folder, every
    ''' image present, and at least two label classes. Only after all of them pass is the learning
    ''' dialog opened modally. An OK result from that dialog rebuilds the list and re-measures image
    ''' 0, and the method returns True.
    ''' </summary>
    Private Function ActiveLearn() As Boolean
        Dim regionNo As Integer
        Dim idx() As Integer
        Dim useParallel As Boolean
        Dim result As Boolean
        Dim chekResult As Integer = 0
        Dim button As DialogResult
        Dim learnform As LearnProcForm
        Dim measurez As Integer
        Dim stpWat As New Stopwatch
        Dim tmpMeasureValue As Integer
        Dim tmpMeaserMode As Integer
        Dim tmpImageSize As Integer
        Dim tmpScaledImagesize As Integer
        Dim tmpReduction As Double
        Dim tmpCenterX As Double
        Dim tmpCenterY As Double
        Dim tmpWinW As Integer
        Dim tmpWinH As Integer
        Dim remeasureMode As Integer


        ' Clears the three timing slots. This method fills only slot 0, with the time taken by the
        ' label check.
        timer(0) = 0
        timer(1) = 0
        timer(2) = 0

        chekResult = CInt(UnitDataN("checkLicense"))
        If chekResult = 0 Then
            MsgBox("LICENSE ERROR")
            Return False
        End If
        ' On local operation, training from the UI is switched off and its checkbox disabled. On
        ' remote operation the flag is forced off only while the checkbox is disabled; otherwise
        ' the checkbox's own setting stays.
        If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 0 Then
            chkTrainFrmUI.Enabled = False
            UnitDataN("startLearnProcFrmmUI") = 0
        ElseIf chkTrainFrmUI.Enabled = False Then
            UnitDataN("startLearnProcFrmmUI") = 0
        End If
        If FZ_FormBase.FZ_FormBase.GetOperatingMode() <> FZ_FormBase.FZ_FormBase.OperatingMode.IDMode Then
            'operating mode error.
            MsgBox(GetText("OperatingModeError"))
            Return False
        End If

        ' idx starts with one element; GetUnitFigure refills it, and a length of 1 or less means
        ' no region has been drawn.
        ReDim idx(0)
        GetUnitFigure(regionNo, measurez, idx)
        If idx.Length <= 1 Then
            'No measurement region
            MsgBox(GetText("NoMeasurmentRegionError"))
            Return False
        End If

        ' The region check returns 1 for too small and 2 for too large, the same codes
        ' figureset_FigureChanged uses.
        chekResult = CInt(UnitDataN("checkMeasureRgn"))
        If chekResult = 1 Then
            MsgBox(GetText("smallMeasureRgn"))
            Return False
        ElseIf chekResult = 2 Then
            MsgBox(GetText("largeMeasureRgn"))
            Return False
        End If

        chekResult = CInt(UnitDataN("checkTempDirPath"))
        If chekResult <> 0 Then
            MsgBox(GetText("BadTempDirPathMessage"))
            Return False
        End If
        ' A missing image also refreshes the labeled list, so the list matches what is on disk.
        If Not CheckAllImageExist() Then
            ReloadLabeledImageList()
            Return False
        End If

        ' The stopwatch covers only the label check, not the checks before it.
        stpWat.Start()

        If Not CheckImageLabels() Then
            Return False
        End If
        stpWat.Stop()
        timer(0) = stpWat.ElapsedMilliseconds

        ' Set while the dialog runs and the list refreshes, so handlers guarded by
        ' DisableSetDefect do not write settings back. It is cleared again whatever the dialog
        ' returned.
        DisableSetDefect = True
        result = False

        learnform = New LearnProcForm(Me)
        button = learnform.ShowDialog()
        learnform.Dispose()
        If button = Windows.Forms.DialogResult.OK Then
            ListViewNGImages.Items.Clear()
            UpdateImageLists()
            chekResult = CInt(UnitDataN("activeLearnSaveResult"))
            ' Re-measures list index 0 with the same call the list selection handler uses.
            remeasureMode = CInt(remeasure(0, tmpMeasureValue, tmpMeaserMode, tmpReduction, tmpScaledImagesize))
            result = True
        End If

        DisableSetDefect = False
        'Refresh
        setGuidance(GUIDANCE_LEARNING)
        Return result
    End Function

    ''' <summary>
    ''' Records whether learning has finished and switches the OK button between its OK and suspend
    ''' captions. It also re-evaluates whether the result button can be used.
    ''' </summary>
    Private Sub learndConditionChanged(Optional ByVal finished As Boolean = False)
        If finished Then
            learningFinishedFLg = True
            btnOK.Text = GetText("btnOK")
        Else
            learningFinishedFLg = False
            btnOK.Text = GetText("btnSuspend")
        End If
        btnDispResult.Enabled = CheckTrainedImageExist()
    End Sub

    Private Sub NormalForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Local training is forced off, and no image is selected (imageFileN = -1) until the user
        ' picks one.
        chkTrainFrmUI.Enabled = False
        UnitDataN("startLearnProcFrmmUI") = 0
        setMessage()
        UnitDataN("imageFileN") = -1
        imgMain.magnification = -1
        imgMain.unitNo = unitNo
        tsbNormal.TabControl = tcNormal
        'Refresh
        tcNormal.Update()

        tmpFolderBrowser.RootFolder = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.DefaultWorkDir)
        ImageFolderBrowser.FolderName = UnitDataS("imageDirPath")
        ImageFolderBrowser.RootFolder = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.DefaultWorkDir)
        ' Local runs keep training temporary files in a fixed subfolder of the user's documents
        ' folder. Remote runs use the controller's temporary path.
        If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 0 Then
            chkTrainFrmUI.Enabled = False
            UnitDataN("startLearnProcFrmmUI") = 0
            UnitDataS("tmpDirPath") = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal) & "\OMRON FZ\TrainTmp"
        Else
            UnitDataS("tmpDirPath") = RemoteLoader.GetControllerTmpDirPath()
        End If
        ' defKindNameID must be written before "defKindName" is read, because the name is looked
        ' up for that class ID.
        UnitDataN("defKindNameID") = valAnnotClass.Value
        GetUnitData("defKindName", skAnnotDefKindName.TextString)
        setReductionCombobox()
        UpdateImageLists()

        If (UnitDataN("showHiddenParam")) Then
            panelWindParam.Visible = True
            panelDetailParam.Visible = True
            panelWin.Visible = True
            PanelBasicSetting.Visible = True
        End If
        ShowLoggingImages()


        ' A unit that is already trained opens in additional-learning mode, with the result button
        ' enabled if a trained image exists.
        If UnitDataN("IsTrained") Then
            additionalLearningMode = True
            btnDispResult.Enabled = CheckTrainedImageExist()
        End If


        Dim idx(0) As Integer
        Dim regionNo As Integer
        Dim measurez As Integer
        ' The starting tab depends on the region: without one the figure editor opens, with one
        ' the logging-images tab opens.
        GetUnitFigure(regionNo, measurez, idx)
        If idx.Length <= 1 Then
            figureset.SwitchEditMode()
            setGuidance(GUIDANCE_FIGURESET)
        Else
            ChangeTab(TAB_LGGING_IMAGES)
            setGuidance(GUIDANCE_LGGING_IMAGES)
        End If
        ' One-shot setup on first open. It adopts the browser folder and, if OK or NG data already
        ' exist, offers to delete the labeled images. The flag is then cleared so the question is
        ' asked only once.
        If UnitDataN("initSettingFlg") Then
            UnitDataS("imageDirPath") = ImageFolderBrowser.FolderName
            If UnitDataN("NGDataCnt") + UnitDataN("OKDataCnt") > 0 Then
                If MessageBox.Show(GetText("initOKNGConfirm"), "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    deleteAllLabeledImages()
                End If
                UpdateImageLists()
            End If
            UnitDataN("initSettingFlg") = 0
        End If

    End Sub

    ''' <summary>
    ''' Sets the dialog result, clears the image cursor to -1 and closes.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK

        If CInt(UnitDataN("freeOverlaidImage")) <> 0 Then
        End If
        UnitDataN("imageFileN") = -1

        Me.Close()
    End Sub

    ''' <summary>
    ''' Same as OK, but the caller sees Cancel.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel

        If CInt(UnitDataN("freeOverlaidImage")) <> 0 Then
        End If
        UnitDataN("imageFileN") = -1

        Me.Close()
    End Sub

    ''' <summary>
    ''' A control has one parent, so Controls.Add moves the shared OK, Cancel, image, zoom and
    ''' guidance controls onto whichever page is now shown. A negative index (no selection) is
    ''' ignored. The figure and annotation tabs hide OK, and the annotation tab also disables the
    ''' toolbar.
    ''' </summary>
    Private Sub tcNormal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcNormal.SelectedIndexChanged
        Dim tabIndex As Integer

        tabIndex = tcNormal.SelectedIndex
        If tabIndex >= 0 Then
            'Move controls
            tcNormal.TabPages(tabIndex).Controls.Add(btnOK)
            tcNormal.TabPages(tabIndex).Controls.Add(btnCancel)
            tcNormal.TabPages(tabIndex).Controls.Add(imgMain)
            tcNormal.TabPages(tabIndex).Controls.Add(ZoomMain)
            tcNormal.TabPages(tabIndex).Controls.Add(txtGuidance)

            btnOK.Visible = True
            tsbNormal.Enabled = True
            Me.Cursor = Cursors.Default

            If tabIndex = TAB_FIGURESET Then
                figureset.SwitchEditMode()
                setGuidance(GUIDANCE_FIGURESET)
                btnOK.Visible = False
            ElseIf tabIndex = TAB_LGGING_IMAGES Then
                tcNormal.TabPages(tabIndex).Controls.Add(chkDispScoreImage)
                tcNormal.TabPages(tabIndex).Controls.Add(grpLoggingImage)
                setGuidance(GUIDANCE_LGGING_IMAGES)
            ElseIf tabIndex = TAB_ANNOTATION Then
                tcNormal.TabPages(tabIndex).Controls.Add(grpNGImages)
                tsbNormal.Enabled = False
                setGuidance(GUIDANCE_ANNOTATION)
                btnOK.Visible = False
            ElseIf tabIndex = TAB_LEARNING Then
                tcNormal.TabPages(tabIndex).Controls.Add(grpNGImages)
                tcNormal.TabPages(tabIndex).Controls.Add(chkDispScoreImage)
                setGuidance(GUIDANCE_LEARNING)
            End If
            setDispMainImageSubNo(False)
        End If
    End Sub

    ''' <summary>
    ''' Nothing changes unless the user confirms. If they decline, imageDirPath keeps the old
    ''' folder, because only ReloadLabeledImageList copies the browser's folder into it.
    ''' </summary>
    Private Sub ImageFolderBrowser_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImageFolderBrowser.ValueChanged
        Dim btn As DialogResult

        btn = MessageBox.Show(GetText("LoggingImageStoreMessage"), "", MessageBoxButtons.YesNo)
        If btn = Windows.Forms.DialogResult.Yes Then
            ReloadLabeledImageList()
            ShowLoggingImages()
            learndConditionChanged()
        End If
    End Sub

    ''' <summary>
    ''' The temporary folder is created before learning and removed afterwards, whatever the result.
    ''' Errors from either step are ignored.
    ''' </summary>
    Private Sub BtnActiveLearn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnActiveLearn.Click
        Dim tmpDir As String
        Dim tmpDirPath As String
        Try
            tmpDirPath = UnitDataS("tmpDirPath")
            FZ_FormBase.FZ_FormBase.CreateDirectory(tmpDirPath)
        Catch ex As Exception
        End Try

        Dim stpWat As New Stopwatch
        stpWat.Start()
        ' Refresh paints the "learning" guidance right away, before ActiveLearn blocks the UI
        ' thread.
        txtGuidance.Text = GetText("guidnace_Learning_now")
        txtGuidance.Refresh()

        If ActiveLearn() Then
            learndConditionChanged(True)
        End If
        Try
            tmpDir = UnitDataS("tmpDirPath")
            FZ_FormBase.FZ_FormBase.RemoveFile(tmpDir)
        Catch ex As Exception
        End Try

        setGuidance(GUIDANCE_LEARNING)
        stpWat.Stop()
    End Sub

    ''' <summary>
    ''' When training-window mode is checked, the manual window and sampling fields are disabled.
    ''' </summary>
    Private Sub chkTrainWnd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTrainWnd.CheckedChanged
        Dim isEnable As Boolean
        isEnable = Not chkTrainWnd.Checked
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
    ''' prevOrder is Static, so it persists across clicks. It starts at 1 and flips sign after each
    ''' successful refresh, and all columns share it. For example, clicking column 2 and then column
    ''' 3 stores sortByFilename = 1 and then sortByDefAreaKind = -1. Column 0 or a column above 7
    ''' only refreshes the list.
    ''' </summary>
    Private Sub ListViewNGImages_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListViewNGImages.ColumnClick

        Static prevOrder As Integer = 1

        Try
            If e.Column = 1 Then
                UnitDataN("sortByMode") = prevOrder
            ElseIf e.Column = 2 Then
                UnitDataN("sortByFilename") = prevOrder
            ElseIf e.Column = 3 Then
                UnitDataN("sortByDefAreaKind") = prevOrder
            ElseIf e.Column = 4 Then
                UnitDataN("sortByPredictedDefKind") = prevOrder
            ElseIf e.Column = 5 Then
                UnitDataN("sortByPredictedDefKindChecker") = prevOrder
            ElseIf e.Column = 6 Then
                UnitDataN("sortByGTDefKindSoore") = prevOrder
            ElseIf e.Column = 7 Then
                UnitDataN("sortByPredDefKindSoore") = prevOrder
            End If
            ListViewNGImages.Items.Clear()
            UpdateImageLists()
            prevOrder = prevOrder * -1
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deselect events (no selected items) are ignored. The focused row is re-measured and shown,
    ''' and its stored class is copied into valAnnotClass. DisableSetDefect keeps
    ''' valAnnotClass_ValueChanged from saving that value back as a new label.
    ''' </summary>
    Private Sub ListViewNGImages_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListViewNGImages.SelectedIndexChanged
        Dim tmpMeasureValue As Integer
        Dim tmpMeaserMode As Integer
        Dim tmpScaledImagesize As Integer
        Dim tmpReduction As Double
        Dim remeasureMode As Integer

        Try
            If ListViewNGImages.SelectedItems.Count > 0 Then
                lastSelectedImageN = ListViewNGImages.FocusedItem.Index
                remeasureMode = CInt(remeasure(ListViewNGImages.FocusedItem.Index, tmpMeasureValue, tmpMeaserMode, tmpReduction, tmpScaledImagesize))
                dispRemeasureResult2List(tmpMeasureValue, tmpMeaserMode, tmpReduction, tmpScaledImagesize)
                changeSelectedListColor(ListViewNGImages)
                DisableSetDefect = True
                valAnnotClass.Value = UnitDataN("imageFileGTDefKind")
                DisableSetDefect = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub chkDispScoreImage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDispScoreImage.CheckedChanged
        setDispMainImageSubNo(False)
    End Sub

    ''' <summary>
    ''' SelectedIndices(0) throws when no row is selected; the exception is caught and nothing
    ''' happens. On success the view switches to the logging source and tab, and selects the entry
    ''' whose text equals filename as it stands after Move2LogDir.
    ''' </summary>
    Private Sub btmDelNGimg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btmDelNGimg.Click
        Dim fullpath As String
        Dim filename As String = ""
        Dim fileN As Integer
        Dim delResult As Boolean

        Try
            fileN = CInt(ListViewNGImages.SelectedIndices(0))
            If fileN >= 0 Then
                delResult = Move2LogDir(filename)
                If delResult = True Then
                    rdoLoggingFiles.Checked = True
                    ChangeTab(TAB_LGGING_IMAGES)
                    For i As Integer = 0 To listLoggingImages.Items.Count - 1
                        If listLoggingImages.Items(i).ToString = filename Then
                            listLoggingImages.SelectedIndex = i
                            Exit For
                        End If
                    Next

                    learndConditionChanged()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Index 3 gives reduction 8 with no auto scaling. The other indices use reduction 4: index 4
    ''' with no scaling, index 1 with half, index 2 with double and index 0 with the plain
    ''' AUTO_SCALED_IMAGE_SIZE. setReductionCombobox maps these back to the same indices. Changes
    ''' made while DisableSetDefect is set are ignored.
    ''' </summary>
    Private Sub cmbReduction_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbReduction.SelectedValueChanged
        If Not DisableSetDefect Then
            If cmbReduction.SelectedIndex = 3 Then
                UnitDataN("reduction") = 8
                UnitDataN("scaledImageSize") = 0
            ElseIf cmbReduction.SelectedIndex = 4 Then
                UnitDataN("reduction") = 4
                UnitDataN("scaledImageSize") = 0
            ElseIf cmbReduction.SelectedIndex = 1 Then
                UnitDataN("reduction") = 4
                UnitDataN("scaledImageSize") = AUTO_SCALED_IMAGE_SIZE / 2
            ElseIf cmbReduction.SelectedIndex = 2 Then
                UnitDataN("reduction") = 4
                UnitDataN("scaledImageSize") = AUTO_SCALED_IMAGE_SIZE * 2
            Else
                UnitDataN("reduction") = 4
                UnitDataN("scaledImageSize") = AUTO_SCALED_IMAGE_SIZE
            End If
            learndConditionChanged()
        End If
    End Sub

    ''' <summary>
    ''' Opens the evaluation dialog; only an OK result rebuilds the labeled list.
    ''' </summary>
    Private Sub btnTestAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDispResult.Click
        Dim btn As DialogResult
        Dim evalresultform As EvalResultForm
        evalresultform = New EvalResultForm(Me)
        btn = evalresultform.ShowDialog()
        If btn = Windows.Forms.DialogResult.OK Then
            ListViewNGImages.Items.Clear()
            UpdateImageLists()
        End If
    End Sub

    ''' <summary>
    ''' Redraws only on the annotation tab, the one place the annotated image is shown.
    ''' </summary>
    Private Sub chkShowAnnotImg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowAnnotImg.CheckedChanged
        If tcNormal.SelectedIndex = TAB_ANNOTATION Then
            setDispMainImageSubNo(False)
            imgMain.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Stores the chosen class as the ground truth of the current image and saves the labels at
    ''' once. It then shows the name stored for that class ID.
    ''' </summary>
    Private Sub valAnnotClass_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles valAnnotClass.ValueChanged
        Dim button As DialogResult

        If Not DisableSetDefect Then
            UnitDataN("imageFileGTDefKind") = valAnnotClass.Value
            SaveLabelData(False)
            UnitDataN("defKindNameID") = valAnnotClass.Value
            skAnnotDefKindName.TextString = UnitDataS("defKindName")
        End If
    End Sub

    ''' <summary>
    ''' Stores the edited name under the class ID currently selected in valAnnotClass, then redraws
    ''' the image.
    ''' </summary>
    Private Sub skAnnotDefKindName_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles skAnnotDefKindName.ValueChanged
        If Not DisableSetDefect Then
            UnitDataN("defKindNameID") = valAnnotClass.Value
            SetUnitData("defKindName", skAnnotDefKindName.TextString)

            'Refresh
            imgMain.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' A figure that is too small or too large is cleared, and the user stays in the editor. Once
    ''' the editor mode is FigureNon (editing finished), the view moves on to the logging-images
    ''' tab.
    ''' </summary>
    Private Sub figureset_FigureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles figureset.FigureChanged
        Dim chekResult As Integer

        chekResult = CInt(UnitDataN("checkMeasureRgn"))
        If chekResult = 1 Then
            MsgBox(GetText("smallMeasureRgn"))
            figureset.ClearFigure()
            Return
        ElseIf chekResult = 2 Then
            MsgBox(GetText("largeMeasureRgn"))
            figureset.ClearFigure()
            Return
        End If

        If figsetMode = FZ_CustomControl.FigEditMode.FigureNon Then
            ChangeTab(TAB_LGGING_IMAGES)
        End If
    End Sub

    Private Sub figureset_FigureCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles figureset.FigureCanceled
        ChangeTab(TAB_LGGING_IMAGES)
    End Sub

    ''' <summary>
    ''' Keeps figsetMode current for the check in figureset_FigureChanged.
    ''' </summary>
    Private Sub figureset_ModeChanged(ByVal sender As Object, ByVal e As FZ_CustomControl.FigEditModeEventArgs) Handles figureset.ModeChanged
        figsetMode = e.Mode
    End Sub

    ''' <summary>
    ''' Checked: training runs from the UI with the controller's temporary path, and the local
    ''' folder picker is hidden. Unchecked: the picker is shown again, but tmpDirPath keeps its last
    ''' value.
    ''' </summary>
    Private Sub chkTrainFrmUI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTrainFrmUI.CheckedChanged
        If chkTrainFrmUI.Checked Then
            UnitDataN("startLearnProcFrmmUI") = 1
            UnitDataS("tmpDirPath") = RemoteLoader.GetControllerTmpDirPath()
            tmpFolderBrowser.Visible = False
            lblTmpDir.Visible = False
        Else
            UnitDataN("startLearnProcFrmmUI") = 0
            tmpFolderBrowser.Visible = True
            lblTmpDir.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the directory exists or was just created. It returns False only when
    ''' CreateDirectory reports a nonzero result.
    ''' </summary>
    Private Function IsExistDirectory(dirpath As String) As Boolean
        If FZ_FormBase.FZ_FormBase.IsExistDirectory(dirpath) = 0 Then
            If FZ_FormBase.FZ_FormBase.CreateDirectory(dirpath) <> 0 Then
                Return False
            End If
        End If
        Return True
    End Function

End Class
