''' <summary>
''' Runs a test-measurement screen that measures from the camera or from a chosen image file or
''' logging image, either once or repeatedly, and shows the overall and per-unit judges. Open loads
''' all localized texts through one text-data handle, resolves unit numbers by label and reads the
''' POSCOMP scene value; Close freezes the image window and stops the continuous logging that Open
''' started. Repeated runs go through a ContinueMeasureForm that calls RunningMeas_camera or
''' RunningMeas_Image back. The file-dialog handler, the Prev/Next buttons and the repeat callback
''' share the navigation state: _fKind, strLabelFileName, files, CurrentLoggingIndex, reMeasCnt and
''' logImgCnt. After each measurement MeasureDispProc refreshes the judge labels, and
''' GetUnitAndSubNo chooses which unit and sub number the image window shows from POSCOMP, the
''' position-compensation display toggle and live mode.
''' </summary>
Public Class TestExecute
    Inherits FHV7AI_Common.UserControlCommon

    'UnitNo
    Private unPosMeas As Integer : Private unInspection As Integer : Private unDispScroll As Integer : Private isPosComp As Integer = 0

    ''' <summary>
    ''' Raised in Open to hand the localized guidance text to whatever hosts this control.
    ''' </summary>
    Public Event CustomEvent(sender As Object, e As FHV7AI_Common.CustomEventArgs)

    ''' <summary>
    ''' Every text lookup in Open shares this handle, and it is reset to Nothing after CloseTextData
    ''' so a closed handle is not kept.
    ''' </summary>
    Private hText As IntPtr

#Region "Measure Start / Stop"

    ''' <summary>
    ''' Order matters: the unit numbers and isPosComp must be set before DisplayInitialize and
    ''' GetUnitAndSubNo use them, and every text lookup must fall between OpenTextData and
    ''' CloseTextData.
    ''' </summary>
    Public Overrides Sub Open()
        Dim PosComp As String = ""
        Dim GuideTextIdent As String


        ' Continuous logging start
        FHV7AI_Common.LoggingSettingManager.LoggingStart("")

        unPosMeas = CommonFunctions.GetUnitNoFromLabel("POSMEAS")
        unInspection = CommonFunctions.GetUnitNoFromLabel("INSPECTION")
        unDispScroll = CommonFunctions.GetUnitNoFromLabel("DISPSCROLL")

        ImageViewControl1.DispPosComp = False

        ' Any nonzero POSCOMP value shows the position-scroll row below and changes the unit
        ' choice in GetUnitAndSubNo.
        FZ_FormBase.FZ_FormBase.GetSceneData("POSCOMP&&", PosComp) : isPosComp = Convert.ToInt32(PosComp)


        MeasureImageWindow1.ImageVisible = MeasureImageWindowBase.IMAGE_VISIBLE.BlueChecked


        ' hText is valid only until CloseTextData below.
        hText = FZ_FormBase.FZ_FormBase.OpenTextData(Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)  'To reduce memory usage, the dictionary file to be read is that of each form in respective modules.

        ' The key is built from the runtime type name, giving Guidance_TestExecute for this class,
        ' and GetTextEx turns {crlf} markers into line breaks.
        GuideTextIdent = GetTextEx(hText, String.Format("Guidance_{0}", MyBase.GetType().Name))
        RaiseEvent CustomEvent(Me, New FHV7AI_Common.CustomEventArgs(FHV7AI_Common.CustomEventType.GuidanceMessageText, GuideTextIdent))

        btnMeasureLive.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "btnMeasureLive")
        btnMeasureFile.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "btnMeasureFile")
        NLabel6.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "lblTestExecute6")
        NLabel2.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "lblTestExecute2")

        ' Kept in a field because btnAdvancedSetting_Click reuses it as the dialog title.
        AdvancedSettingText = FZ_FormBase.FZ_FormBase.GetText(hText, "btnAdvancedSetting")
        btnAdvancedSetting.Text = AdvancedSettingText

        TestExecuteAdvanced = GetTextEx(hText, "lblTestExecuteAdvanced")

        ' Used as the description half of the file dialog filter in btnMeasureFile_Click.
        ConsMessage_Filter = FZ_FormBase.FZ_FormBase.GetText(hText, "loggingImage")

        UnmeasuredText = FZ_FormBase.FZ_FormBase.GetText(hText, "lblUnmeasured")
        PositionText = FZ_FormBase.FZ_FormBase.GetText(hText, "lblPos")
        DefectDetectionText = FZ_FormBase.FZ_FormBase.GetText(hText, "lblDefectDetection")

        Dialog_ErrorTitle = FZ_FormBase.FZ_FormBase.GetText(hText, "Dialog_ErrorTitle")
        Dialog_UnavailableForSimulation = FZ_FormBase.FZ_FormBase.GetText(hText, "Dialog_UnavailableForSimulation")

        ' strLogging1 to strLogging3 are the pieces LoggingImageText joins into logging-image
        ' labels.
        strLogging1 = FZ_FormBase.FZ_FormBase.GetText(hText, "strLogging1")
        strLogging2 = FZ_FormBase.FZ_FormBase.GetText(hText, "strLogging2")
        strLogging3 = FZ_FormBase.FZ_FormBase.GetText(hText, "strLogging3")
        ' These labels are paired with the PathResolver folders offered in the file dialog.
        LoggingPathName = FZ_FormBase.FZ_FormBase.GetText(hText, "loggingImage")
        TrainPathName = FZ_FormBase.FZ_FormBase.GetText(hText, "TrainPathName")
        SortedOkImage_Label = FZ_FormBase.FZ_FormBase.GetText(hText, "SortedOkImage_Label")
        SortedNgImage_Label = FZ_FormBase.FZ_FormBase.GetText(hText, "SortedNgImage_Label")

        nvpPosScroll.NameText = PositionText & "："

        ' The inspection row label comes from the scene group title, split on ';' with the second
        ' field passed to MultiLang.ProgramName; a negative group index or a title without ';'
        ' leaves just the colon.
        Dim group_idx As Integer = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo()
        Dim groupname As String = ""
        If group_idx >= 0 Then
            Dim arr As String() = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupTitle(group_idx).Split(";"c)
            If arr.Length > 1 Then
                groupname = FHV7AI_Common.MultiLang.ProgramName(arr(1))
            End If
        End If
        nvpInspection.NameText = groupname & "："


        FZ_FormBase.FZ_FormBase.CloseTextData(hText)
        hText = Nothing


        lblFileName.Text = ""
        pnlSpacer.BackColor = Theme.Theme.BackColor

        ' DisplayInitialize needs UnmeasuredText, so it can only run after the texts are loaded.
        DisplayInitialize()

        ' A return of 0 means simulation, where live display is refused, so live display starts
        ' off there and on otherwise.
        If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 0 Then
            ImageViewControl1.LiveDisp = False
        Else
            ImageViewControl1.LiveDisp = True
        End If
        ' The repeat toggle is cleared so each opening starts in single-shot mode.
        tglRunningMeas.Checked = False
        nvpPosScroll.Visible = isPosComp <> 0

        ' Must come after LiveDisp and isPosComp are set, because it reads both to pick the
        ' displayed unit.
        GetUnitAndSubNo()

    End Sub

    ''' <summary>
    ''' Turns off the overlay and the repeat toggle, freezes and hides the image window, then stops
    ''' the logging started in Open.
    ''' </summary>
    Public Overrides Sub Close()

        ImageViewControl1.DispPosComp = False
        tglRunningMeas.Checked = False
        MeasureImageWindow1.UpdateImage = MeasureImageWindowBase.UPDATE_IMAGE.FREEZE
        MeasureImageWindow1.ImageVisible = MeasureImageWindowBase.IMAGE_VISIBLE.None
        MeasureImageWindow1.SetImageWindow()


        ' Continuous logging stop
        FHV7AI_Common.LoggingSettingManager.LoggingStop()

    End Sub

    ''' <summary>
    ''' Same as GetText, but each literal {crlf} marker becomes a CR LF pair so multi-line texts can
    ''' be stored on one line.
    ''' </summary>
    Private Function GetTextEx(p As IntPtr, textIdent As String) As String
        Return FZ_FormBase.FZ_FormBase.GetText(p, textIdent).Replace("{crlf}", vbCrLf)
    End Function

#End Region

#Region "Measure Functions"

    ''' <summary>
    ''' In simulation an error dialog is shown and nothing is measured. Otherwise, with the repeat
    ''' toggle on, a ContinueMeasureForm calls RunningMeas_camera back until the dialog closes; with
    ''' it off, one measurement is triggered.
    ''' </summary>
    Private Sub btnMeasureLive_Click(sender As Object, e As System.EventArgs) Handles btnMeasureLive.Click
        If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 0 Then      'In simulation mode
            ' Display message.
            FHV7AI_MessageDialog.Show(False, False, False, True, False, Dialog_ErrorTitle, Dialog_UnavailableForSimulation, Theme, TopLevelControl, Nothing)
            Return
        End If

        Try
            If tglRunningMeas.Checked Then
                lblFileName.Text = btnMeasureLive.Text
                Using dlgMeas As New ContinueMeasureForm

                    Dim loc As Point = btnMeasureLive.PointToScreen(Point.Empty)
                    dlgMeas.StartPosition = FormStartPosition.Manual
                    ' Puts the dialog's bottom edge on the button's top edge, for example a button
                    ' at screen (100, 700) with a 150-pixel dialog gives (100, 550).
                    dlgMeas.Location = New Point(loc.X, loc.Y - dlgMeas.Height)

                    dlgMeas._contmeas = New ContinueMeasureForm.ContinueMeasure(AddressOf RunningMeas_camera)
                    dlgMeas._owner = Me
                    ' Cleared before the run so a camera error that ErrorProc flagged in an
                    ' earlier run does not stop this one at once.
                    _isCameraError = False


                    FZ_PanDAForm.FZ_PanDAForm.LockMeasureStop(0) ' Do not allow Config menu for parameter setting and measurement stop button during measurement.
                    dlgMeas.ShowDialog(Me)
                    ' Released once the modal dialog returns, pairing with the lock taken just
                    ' before it.
                    FZ_PanDAForm.FZ_PanDAForm.UnlockMeasureStop()
                End Using
            Else
                lblFileName.Text = btnMeasureLive.Text
                FZ_PanDAForm.FZ_PanDAForm.Measure(FZ_PanDAForm.FZ_PanDAForm.MeasureWait.MEASURE_START)
            End If
        Catch ex As OutOfMemoryException
            ' The lock taken before ShowDialog is released here as well, because an exception
            ' skips the unlock line inside the Using block.
            FZ_PanDAForm.FZ_PanDAForm.UnlockMeasureStop()
            FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Stops measurement, lets the user pick an image, rebuilds the navigation state for it,
    ''' restarts measurement and then measures the chosen image.
    ''' </summary>
    Private Sub btnMeasureFile_Click(sender As Object, e As System.EventArgs) Handles btnMeasureFile.Click
        Dim iRet As Integer
        Dim bImageFile As Boolean = False

        ' The dialog is shown only when MeasureStop returns 0, and the MeasureStart at the end of
        ' this block pairs with that stop.
        iRet = FZ_PanDAForm.FZ_PanDAForm.MeasureStop(0)
        If iRet = 0 Then

            Using dlgFileExplorer As New FZ_CustomControl.FileExplorer

                ' The filter joins the localized description and the file patterns with '|'.
                dlgFileExplorer.Filter = ConsMessage_Filter & "|" & "*.ifz;*.[bfz]"
                dlgFileExplorer.FilterIndex = 0
                dlgFileExplorer.PreviewEnabled = True

                ' With a value of 1, only logging images and the RUN, UNCAT, OK and NG folders
                ' from PathResolver are offered, each written as path|label; otherwise local PC,
                ' RAM disk and USB sources are shown.
                Dim LogEnable As Boolean = (FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 1)
                If LogEnable Then
                    dlgFileExplorer.ShowLoggingImage = True
                    dlgFileExplorer.IsImage = False
                    dlgFileExplorer.IsLocalPC = False
                    dlgFileExplorer.IsLocalPC = False
                    dlgFileExplorer.IsMem = False
                    dlgFileExplorer.IsUSBMemory = False
                    dlgFileExplorer.ShowRegisteredImage = False
                    dlgFileExplorer.ShowQuickAccess = False
                    dlgFileExplorer.ExSupportFolder = {String.Format("{0}|{1}", PathResolver.GetPath("RUN"), LoggingPathName), String.Format("{0}|{1}", PathResolver.GetPath("UNCAT"), TrainPathName), String.Format("{0}|{1}", PathResolver.GetPath("OK"), SortedOkImage_Label), String.Format("{0}|{1}", PathResolver.GetPath("NG"), SortedNgImage_Label)}
                    dlgFileExplorer.MinimumDriveLetter = "["c
                Else
                    dlgFileExplorer.ShowLoggingImage = False
                    dlgFileExplorer.IsImage = False
                    dlgFileExplorer.IsLocalPC = True
                    dlgFileExplorer.IsLocalPC = True
                    dlgFileExplorer.IsMem = True
                    dlgFileExplorer.IsUSBMemory = True
                    dlgFileExplorer.ShowRegisteredImage = False
                    dlgFileExplorer.ShowQuickAccess = False
                    dlgFileExplorer.ExSupportFolder = {"RAMDisk", "USBDisk"}
                    dlgFileExplorer.MinimumDriveLetter = Nothing
                End If

                dlgFileExplorer.ModeOpen = True
                dlgFileExplorer.RootFolder = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.FZ_PATH)
                ' The previous selection is handed back so the dialog reopens where the user left
                ' off.
                dlgFileExplorer.SelectedFolder = _folder
                dlgFileExplorer.SelectedFile = _fName
                dlgFileExplorer.SelectedFileKind = _fKind
                dlgFileExplorer.SelectedFileIndex = _fIndex
                dlgFileExplorer.SelectedImageNo = _fImgNo

                dlgFileExplorer.ShowInTaskbar = False
                dlgFileExplorer.MinimizeBox = False
                dlgFileExplorer.MaximizeBox = False
                dlgFileExplorer.ControlBox = False

                ' On OK the selection is saved to the fields so the next opening and Prev/Next can
                ' use it; Cancel leaves the old selection and bImageFile stays False.
                If dlgFileExplorer.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    _fKind = dlgFileExplorer.SelectedFileKind
                    _fIndex = dlgFileExplorer.SelectedFileIndex
                    _fImgNo = dlgFileExplorer.SelectedImageNo
                    _fName = dlgFileExplorer.SelectedFile
                    _folder = dlgFileExplorer.SelectedFolder

                    'Create List
                    Try
                        ' Kind 0 takes the file from the chosen folder and kind 4 from the
                        ' registered-image folder, and both build the folder list that
                        ' GetFileIndex walks; kind 1 picks a logging image by index and moves by
                        ' CurrentLoggingIndex instead. No other kind has a case, yet it still
                        ' marks an image as chosen.
                        Select Case _fKind
                            Case 0
                                Dim strFile As String = IO.Path.Combine(dlgFileExplorer.SelectedFolder, dlgFileExplorer.SelectedFile)
                                strLabelFileName = strFile
                                files = CreateImageFileList(strFile)

                                btnMeasurePrev.Enabled = True
                                btnMeasureNext.Enabled = True
                            Case 1
                                Dim Index As Integer = dlgFileExplorer.SelectedFileIndex
                                CurrentLoggingIndex = Index
                                strLabelFileName = LoggingImageText(CurrentLoggingIndex)
                                btnMeasurePrev.Enabled = True
                                btnMeasureNext.Enabled = True
                            Case 4
                                Dim strFile As String = IO.Path.Combine(FZ_CustomControl.SharedClass.GetRegisteredImagePath, dlgFileExplorer.SelectedFile)
                                strLabelFileName = strFile
                                files = CreateImageFileList(strFile)

                                btnMeasurePrev.Enabled = True
                                btnMeasureNext.Enabled = True
                        End Select
                        ' Exit Try skips the Catch block, so bImageFile is set only when building
                        ' the list did not throw.
                        bImageFile = True : Exit Try
                    Catch
                        ' On failure the list is emptied and Prev/Next are disabled; bImageFile
                        ' stays False, so no measurement follows.
                        If files IsNot Nothing Then files.Clear()
                        strLabelFileName = "None"
                        btnMeasurePrev.Enabled = False
                        btnMeasureNext.Enabled = False
                        Exit Try
                    End Try

                End If
            End Using

            ' Measurement is restarted whether or not the dialog was confirmed.
            FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
        End If
        ' DoEvents lets the window handle pending messages, such as the switch out of live
        ' display, before the measurement begins.
        If bImageFile = True Then
            ImageViewControl1.LiveDisp = False
            System.Windows.Forms.Application.DoEvents()
            MeasureImageFile()
        End If

    End Sub

    ''' <summary>
    ''' Logging images move back by index; files move to the previous entry in the folder list and
    ''' are measured at once.
    ''' </summary>
    Private Sub btnMeasurePrev_Click(sender As Object, e As System.EventArgs) Handles btnMeasurePrev.Click

        ImageViewControl1.LiveDisp = False

        Select Case _fKind
            Case 1
                Dim imgLogCnt As Integer = FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.EXECUTE_MEASURE_IMAGE)
                If imgLogCnt = 0 Then Return
                ' Steps back with wrap-around, and adding imgLogCnt before Mod keeps the result
                ' non-negative: index 0 with 5 images gives (0 + 5 - 1) Mod 5 = 4.
                CurrentLoggingIndex = (CurrentLoggingIndex + imgLogCnt - 1) Mod imgLogCnt

                strLabelFileName = LoggingImageText(CurrentLoggingIndex)
                lblFileName.Text = strLabelFileName
                FZ_PanDAForm.FZ_PanDAForm.Measure(CurrentLoggingIndex, FZ_PanDAForm.FZ_PanDAForm.MeasureWait.MEASURE_START)

                ' _fName keeps the label text before its first '-', trimmed.
                _fName = strLabelFileName.Split("-"c)(0).Trim
            Case Else
                Do
                    ' GetFileIndex(-1) has already dropped missing files; an empty result means
                    ' the list is exhausted, and the handler returns without measuring.
                    Dim strFile As String = GetFileIndex(-1)
                    If strFile = "" Then Return
                    If FZ_FormBase.FZ_FormBase.IsExistFile(strFile) = 0 And FZ_FormBase.FZ_FormBase.IsExistDirectory(strFile) = 0 Then Continue Do

                    strLabelFileName = strFile
                    _fName = IO.Path.GetFileName(strLabelFileName)
                    lblFileName.Text = _fName
                    FZ_PanDAForm.FZ_PanDAForm.Measure(strLabelFileName, FZ_PanDAForm.FZ_PanDAForm.MeasureWait.MEASURE_START)
                    Return
                Loop
        End Select

    End Sub


    ''' <summary>
    ''' logImgCnt is refreshed first because SelectNextImage uses it as the wrap modulus; passing
    ''' True measures the new image at once.
    ''' </summary>
    Private Sub btnMeasureNext_Click(sender As Object, e As EventArgs) Handles btnMeasureNext.Click

        ImageViewControl1.LiveDisp = False

        logImgCnt = FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.EXECUTE_MEASURE_IMAGE)

        SelectNextImage(True)
    End Sub

    ''' <summary>
    ''' Returns the *.ifz files in the given file's folder as full paths, sorted case-insensitively,
    ''' keeping only the part of each entry before its first backslash. Kind 1 gets an empty list
    ''' because logging images are walked by index.
    ''' </summary>
    Private Function CreateImageFileList(filename As String) As List(Of String)
        Dim lst As New List(Of String)
        If _fKind = 1 Then Return lst

        Dim folder As String = IO.Path.GetDirectoryName(filename)
        Dim arr As String() = Nothing, arrpath As String
        Dim comparer As StringComparer = StringComparer.OrdinalIgnoreCase
        Dim files As String() = {"*.ifz"}
        Dim reduceTypes As Integer() = {FZ_FormBase.FZ_FormBase.ReduceFileListKind.REGISTERED_IMAGE}
        ' files and reduceTypes are parallel arrays, with pattern i listed using reduce kind i, so
        ' they must stay the same length.
        For i = 0 To files.Length - 1
            FZ_FormBase.FZ_FormBase.GetFileList(IO.Path.Combine(folder, files(i)), reduceTypes(i), arr)
            Array.Sort(arr, comparer)
            For ii = 0 To arr.Length - 1
                arrpath = arr(ii)
                lst.Add(IO.Path.Combine(folder, arrpath.Split("\"c)(0)))
            Next
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Fills a ListBox with the images in the file's folder, one extension group after another,
    ''' each group sorted case-insensitively; kind 1 leaves the ListBox untouched. For kind 4 the
    ''' ListBox re-sorts the whole list, otherwise the per-extension order is kept.
    ''' </summary>
    Private Sub FileListUpdate(lb As ListBox, filename As String)

        Select Case _fKind
            Case 1
                Return
            Case 4
                lb.Items.Clear()
                lb.Sorted = True
            Case Else
                lb.Items.Clear()
                lb.Sorted = False
        End Select

        Dim folder As String = IO.Path.GetDirectoryName(filename)
        Dim arr As String() = Nothing, arrpath As String
        Dim comparer As StringComparer = StringComparer.OrdinalIgnoreCase

        ' The .bfz and .jfz groups use the BACKGROUND_IMAGE reduce kind and the rest use
        ' REGISTERED_IMAGE.
        FZ_FormBase.FZ_FormBase.GetFileList(IO.Path.Combine(folder, "*.ifz"), FZ_FormBase.FZ_FormBase.ReduceFileListKind.REGISTERED_IMAGE, arr)
        Array.Sort(arr, comparer)
        For Each arrpath In arr
            lb.Items.Add(IO.Path.Combine(folder, arrpath.Split("\"c)(0)))
        Next

        FZ_FormBase.FZ_FormBase.GetFileList(IO.Path.Combine(folder, "*.byr"), FZ_FormBase.FZ_FormBase.ReduceFileListKind.REGISTERED_IMAGE, arr)
        Array.Sort(arr, comparer)
        For Each arrpath In arr
            lb.Items.Add(IO.Path.Combine(folder, arrpath.Split("\"c)(0)))
        Next

        FZ_FormBase.FZ_FormBase.GetFileList(IO.Path.Combine(folder, "*.bmp"), FZ_FormBase.FZ_FormBase.ReduceFileListKind.REGISTERED_IMAGE, arr)
        Array.Sort(arr, comparer)
        For Each arrpath In arr
            lb.Items.Add(IO.Path.Combine(folder, arrpath.Split("\"c)(0)))
        Next

        FZ_FormBase.FZ_FormBase.GetFileList(IO.Path.Combine(folder, "*.bfz"), FZ_FormBase.FZ_FormBase.ReduceFileListKind.BACKGROUND_IMAGE, arr)
        Array.Sort(arr, comparer)
        For Each arrpath In arr
            lb.Items.Add(IO.Path.Combine(folder, arrpath.Split("\"c)(0)))
        Next

        FZ_FormBase.FZ_FormBase.GetFileList(IO.Path.Combine(folder, "*.jpg"), FZ_FormBase.FZ_FormBase.ReduceFileListKind.REGISTERED_IMAGE, arr)
        Array.Sort(arr, comparer)
        For Each arrpath In arr
            lb.Items.Add(IO.Path.Combine(folder, arrpath.Split("\"c)(0)))
        Next

        FZ_FormBase.FZ_FormBase.GetFileList(IO.Path.Combine(folder, "*.jfz"), FZ_FormBase.FZ_FormBase.ReduceFileListKind.BACKGROUND_IMAGE, arr)
        Array.Sort(arr, comparer)
        For Each arrpath In arr
            lb.Items.Add(IO.Path.Combine(folder, arrpath.Split("\"c)(0)))
        Next
    End Sub

    ''' <summary>
    ''' With the repeat toggle on, a ContinueMeasureForm calls RunningMeas_Image back; reMeasCnt is
    ''' reset so the first callback measures the chosen image itself, and logImgCnt is read fresh.
    ''' Otherwise one measurement runs, by logging index or by file path.
    ''' </summary>
    Private Sub MeasureImageFile()

        If tglRunningMeas.Checked Then
            Using dlgMeas As New ContinueMeasureForm
                Dim loc As Point = btnMeasureFile.PointToScreen(Point.Empty)
                dlgMeas.StartPosition = FormStartPosition.Manual
                dlgMeas.Location = New Point(loc.X, loc.Y - dlgMeas.Height)
                dlgMeas._contmeas = New ContinueMeasureForm.ContinueMeasure(AddressOf RunningMeas_Image)
                reMeasCnt = 0
                logImgCnt = FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.EXECUTE_MEASURE_IMAGE)
                dlgMeas._owner = Me
                FZ_PanDAForm.FZ_PanDAForm.LockMeasureStop(0) ' Do not allow Config menu for parameter setting and measurement stop button during measurement.
                dlgMeas.ShowDialog(Me)
                FZ_PanDAForm.FZ_PanDAForm.UnlockMeasureStop()
            End Using
        Else
            Select Case _fKind
                Case 1
                    lblFileName.Text = LoggingImageText(CurrentLoggingIndex)
                    FZ_PanDAForm.FZ_PanDAForm.Measure(CurrentLoggingIndex, FZ_PanDAForm.FZ_PanDAForm.MeasureWait.MEASURE_START)


                Case Else
                    lblFileName.Text = IO.Path.GetFileName(strLabelFileName)
                    FZ_PanDAForm.FZ_PanDAForm.Measure(strLabelFileName, FZ_PanDAForm.FZ_PanDAForm.MeasureWait.MEASURE_START)
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Repeat-run callback for live measurement: it returns -1 once ErrorProc has flagged a camera
    ''' error or Measure throws, and otherwise returns Measure's result.
    ''' </summary>
    Public Function RunningMeas_camera() As Integer
        Try
            If IsCameraError Then Return -1
            Return FZ_PanDAForm.FZ_PanDAForm.Measure(FZ_PanDAForm.FZ_PanDAForm.MeasureWait.MEASURE_START)
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Set by ErrorProc on a camera error and cleared before each live repeat run.
    ''' </summary>
    Private _isCameraError As Boolean
    Public ReadOnly Property IsCameraError As Boolean
        Get
            Return _isCameraError
        End Get
    End Property

    ''' <summary>
    ''' CurrentLoggingIndex is the selected logging image, reMeasCnt counts the measurements in the
    ''' current repeat run, and logImgCnt is the logging-image count used as the wrap modulus.
    ''' </summary>
    Private CurrentLoggingIndex As Integer = 0
    Private reMeasCnt As Integer
    Private logImgCnt As Integer
    ''' <summary>
    ''' The first call, with reMeasCnt at 0, measures the selected image; later calls advance
    ''' through SelectNextImage. For example, with 3 logging images starting at index 1, the calls
    ''' measure 1, then 2, then 0, and the third call returns -1.
    ''' </summary>
    Public Function RunningMeas_Image() As Integer
        Dim iRet As Integer = 0
        If reMeasCnt = 0 Then
            Select Case _fKind
                Case 1
                    lblFileName.Text = LoggingImageText(CurrentLoggingIndex)
                    iRet = FZ_PanDAForm.FZ_PanDAForm.Measure(CurrentLoggingIndex, FZ_PanDAForm.FZ_PanDAForm.MeasureWait.MEASURE_START)
                    reMeasCnt += 1
                Case Else
                    lblFileName.Text = IO.Path.GetFileName(strLabelFileName)
                    iRet = FZ_PanDAForm.FZ_PanDAForm.Measure(strLabelFileName, FZ_PanDAForm.FZ_PanDAForm.MeasureWait.MEASURE_START)
                    reMeasCnt += 1
            End Select
        Else
            iRet = SelectNextImage(True)
        End If

        Return iRet
    End Function


    ''' <summary>
    ''' strLabelFileName holds the current file path, or the logging label when _fKind is 1, and
    ''' empty means nothing is selected; isAdjustingSize guards pnlImageWindow_SizeChanged against
    ''' re-entry.
    ''' </summary>
    Private strLabelFileName As String = ""
    Private isAdjustingSize As Boolean = False
    ''' <summary>
    ''' Returns -1 when nothing is selected, when no next image is found, or when reMeasCnt has
    ''' reached the image count; otherwise it returns 0. With remeasure set, it also measures the
    ''' image and counts it.
    ''' </summary>
    Private Function SelectNextImage(remeasure As Boolean) As Integer
        If strLabelFileName = "" Then Return -1

        Select Case _fKind
            Case 1
                If logImgCnt = 0 Then Return -1
                ' Wraps forward: with 4 images, index 3 becomes (3 + 1) Mod 4 = 0.
                CurrentLoggingIndex = (CurrentLoggingIndex + 1) Mod logImgCnt
                strLabelFileName = LoggingImageText(CurrentLoggingIndex)
                If remeasure Then
                    lblFileName.Text = LoggingImageText(CurrentLoggingIndex)
                    FZ_PanDAForm.FZ_PanDAForm.Measure(CurrentLoggingIndex, FZ_PanDAForm.FZ_PanDAForm.MeasureWait.MEASURE_START)
                    reMeasCnt += 1
                End If

                _fName = strLabelFileName.Split("-"c)(0).Trim

                If reMeasCnt >= logImgCnt Then Return -1
                Return 0
            Case Else
                Dim strFile As String
                ' Asks GetFileIndex for the next path until one exists on disk or the list runs
                ' out.
                Do
                    strFile = GetFileIndex(1)

                    If strFile = "" Then Exit Do
                Loop While (FZ_FormBase.FZ_FormBase.IsExistFile(strFile) = 0 And FZ_FormBase.FZ_FormBase.IsExistDirectory(strFile) = 0)

                If strFile = "" Then Return -1
                strLabelFileName = strFile

                If remeasure Then
                    lblFileName.Text = IO.Path.GetFileName(strLabelFileName)
                    FZ_PanDAForm.FZ_PanDAForm.Measure(strLabelFileName, FZ_PanDAForm.FZ_PanDAForm.MeasureWait.MEASURE_START)
                    reMeasCnt += 1
                End If
                _fName = IO.Path.GetFileName(strLabelFileName)
                ' Ends the repeat run once the measurement count reaches the number of files in
                ' the list.
                If reMeasCnt >= files.Count Then Return -1
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' The last selection from the file dialog, handed back to it on the next opening; _fKind also
    ''' chooses the navigation mode everywhere else.
    ''' </summary>
    Private _fKind As Integer = 0
    Private _fName As String = ""
    Private _fIndex As Integer = 0
    Private _fImgNo As Integer = 0
    Private _folder As String = ""

    ''' <summary>
    ''' Ordered image paths from CreateImageFileList; GetFileIndex removes entries that no longer
    ''' exist as a file or a directory.
    ''' </summary>
    Private files As List(Of String)
    ''' <summary>
    ''' Finds strLabelFileName in files, ignoring case, and returns the nearest existing entry inc
    ''' steps away, wrapping at both ends; inc 0 returns the current entry. Returns "" for an empty
    ''' list or when the current path is not in it.
    ''' </summary>
    Public Function GetFileIndex(inc As Integer) As String
        If files Is Nothing OrElse files.Count = 0 Then Return ""

        Dim strFile As String = strLabelFileName

        Dim Index As Integer = -1
        For i = 0 To files.Count - 1
            If strFile.ToUpper = files(i).ToString.ToUpper Then
                Index = i
                Exit For
            End If
        Next
        If Index = -1 Then Return ""

        ' If the current file itself has gone, it is removed, the label moves to the entry now at
        ' the same position (or to the last one), and the search restarts with inc 0 so that entry
        ' is returned if it exists.
        If FZ_FormBase.FZ_FormBase.IsExistFile(strFile) = 0 AndAlso FZ_FormBase.FZ_FormBase.IsExistDirectory(strFile) = 0 Then
            files.RemoveAt(Index)
            If files.Count > 0 Then
                strLabelFileName = files(Math.Min(Index, files.Count - 1)).ToString
                Return GetFileIndex(0)
            Else
                strLabelFileName = ""
                Return ""
            End If
        End If

        Dim sign As Integer = Math.Sign(inc)
        Dim Cnt As Integer = files.Count
        For i = 0 To Cnt - 1
            ' Adding Cnt before Mod keeps the index non-negative when inc is -1: with 5 files,
            ' Index 0 and i 0 give (0 - 1 + 0 + 5) Mod 5 = 4, and each further i moves one more
            ' step the same way.
            Dim slc As Integer = (Index + inc + sign * i + Cnt) Mod Cnt
            Dim filename As String = files(slc).ToString

            If FZ_FormBase.FZ_FormBase.IsExistFile(filename) <> 0 OrElse FZ_FormBase.FZ_FormBase.IsExistDirectory(filename) <> 0 Then
                Return filename
            End If

            ' A missing entry is dropped and Index is shifted so it still points at the same
            ' current file.
            files.RemoveAt(slc)

            If files.Count = 0 Then
                strLabelFileName = ""
                Return ""
            End If

            If slc < Index Then
                Index -= 1
            ElseIf slc = Index Then
                Index = Math.Min(Index, files.Count - 1)
            End If

            Cnt = files.Count
            ' Cnt is refreshed for the Mod, and setting i to -1 makes Next resume at 0, so the
            ' scan restarts from the neighbour of Index in the shortened list.
            i = -1
        Next
        Return ""
    End Function
#End Region

#Region "Target Change"

    ''' <summary>
    ''' Switching to live in simulation is undone with an error dialog. A remote-operation value of
    ''' 1 lets the window image update through, and switching to still freezes it. The unit is then
    ''' chosen again because SubNo depends on LiveDisp.
    ''' </summary>
    Private Sub ImageViewControl1_LiveStillChanged() Handles ImageViewControl1.LiveStillChanged
        If ImageViewControl1.LiveDisp Then

            If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 0 Then      'In simulation mode
                'Display message.
                FHV7AI_MessageDialog.Show(False, False, False, True, False, Dialog_ErrorTitle, Dialog_UnavailableForSimulation, Theme, TopLevelControl, Nothing)

                ImageViewControl1.LiveDisp = False
                Return
            ElseIf FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 1 Then
                MeasureImageWindow1.UpdateImage = MeasureImageWindowBase.UPDATE_IMAGE.THROUGH
            End If

        Else
            MeasureImageWindow1.UpdateImage = MeasureImageWindowBase.UPDATE_IMAGE.FREEZE

        End If

        GetUnitAndSubNo()

    End Sub
#End Region

#Region "Display Data"
    Private PositionText As String
    Private DefectDetectionText As String
    Private UnmeasuredText As String
    Private AdvancedSettingText As String
    Private TestExecuteAdvanced As String
    Private ConsMessage_Filter As String
    Private Dialog_ErrorTitle As String
    Private Dialog_UnavailableForSimulation As String

    Private LoggingPathName As String
    Private TrainPathName As String
    Private strLogging1 As String
    Private strLogging2 As String
    Private strLogging3 As String
    Private SortedOkImage_Label As String
    Private SortedNgImage_Label As String

    ''' <summary>
    ''' Index 0 gets its own text; any other index becomes strLogging2, then the number, then
    ''' strLogging3, so index 3 gives strLogging2 &amp; "3" &amp; strLogging3.
    ''' </summary>
    Private Function LoggingImageText(index As Integer) As Object
        If index = 0 Then
            Return strLogging1
        Else
            Return strLogging2 & CStr(index) & strLogging3
        End If
    End Function

    ''' <summary>
    ''' Resets the total judge, the time and both unit rows to the unmeasured look; Refresh repaints
    ''' the two labels at once instead of waiting for the next paint.
    ''' </summary>
    Private Sub DisplayInitialize()
        lblTotalJudge.Text = "--"
        lblTotalJudge.ForeColor = Color.White
        lblMeasureTime.Text = "0 ms"

        nvpPosScroll.ValueText = UnmeasuredText
        nvpPosScroll.ValueTextColor = Color.White
        nvpInspection.ValueText = UnmeasuredText
        nvpInspection.ValueTextColor = Color.White


        lblTotalJudge.Refresh()
        lblMeasureTime.Refresh()
    End Sub


    ''' <summary>
    ''' A total judge of 0 shows --, 1 shows OK and any other value shows NG. Each unit judge maps 1
    ''' to OK, -1 to NG, 0 to the unmeasured text and any other value to Error.
    ''' </summary>
    Private Sub DisplayUpdated()
        Select Case FZ_FormBase.FZ_FormBase.GetTotalJudge
            Case 0
                lblTotalJudge.Text = "--"
                lblTotalJudge.ForeColor = Color.White
            Case 1
                lblTotalJudge.Text = "OK"
                lblTotalJudge.ForeColor = Color.Lime
            Case Else
                lblTotalJudge.Text = "NG"
                lblTotalJudge.ForeColor = Color.Red
        End Select

        lblMeasureTime.Text = FZ_FormBase.FZ_FormBase.GetMeasureTime.ToString & " ms"

        Dim strJudge As String = ""
        Dim colJudge As Color = Color.White
        ' The position row shows the judge of unPosMeas, and the inspection row below shows
        ' unInspection.
        Dim jdg As Integer = FZ_FormBase.FZ_FormBase.GetUnitJudge(unPosMeas)
        If jdg = 1 Then
            strJudge = "OK" : colJudge = Color.Lime
        ElseIf jdg = -1 Then
            strJudge = "NG" : colJudge = Color.Red
        ElseIf jdg = 0 Then
            strJudge = UnmeasuredText : colJudge = Color.White
        Else
            strJudge = "Error" : colJudge = Color.Red
        End If
        nvpPosScroll.ValueText = strJudge
        nvpPosScroll.ValueTextColor = colJudge

        jdg = FZ_FormBase.FZ_FormBase.GetUnitJudge(unInspection)
        If jdg = 1 Then
            strJudge = "OK" : colJudge = Color.Lime
        ElseIf jdg = -1 Then
            strJudge = "NG" : colJudge = Color.Red
        ElseIf jdg = 0 Then
            strJudge = UnmeasuredText : colJudge = Color.White
        Else
            strJudge = "Error" : colJudge = Color.Red
        End If
        nvpInspection.ValueText = strJudge
        nvpInspection.ValueTextColor = colJudge

        lblTotalJudge.Refresh()
        lblMeasureTime.Refresh()
    End Sub

#End Region

#Region "Measure Advanced Configuration"

    ''' <summary>
    ''' Freezes the image window while the dialog is open, loads OUTPUTDATA into the
    ''' TestExecute_Advanced panel and writes it back only on OK. Finally restores the earlier
    ''' update mode and repaints the window, even when Cancel returns early.
    ''' </summary>
    Private Sub btnAdvancedSetting_Click(sender As Object, e As System.EventArgs) Handles btnAdvancedSetting.Click
        Dim previousUpdateImage As MeasureImageWindowBase.UPDATE_IMAGE = MeasureImageWindow1.UpdateImage
        If previousUpdateImage <> MeasureImageWindowBase.UPDATE_IMAGE.FREEZE Then
            MeasureImageWindow1.UpdateImage = MeasureImageWindowBase.UPDATE_IMAGE.FREEZE
        End If

        Try
            Using dlg As New FHV7AI_Common.NDialog
                dlg.btnOKVisible = True
                dlg.btnAbortVisible = False
                dlg.btnApplyVisible = False
                dlg.btnCancelVisible = True
                dlg.btnCloseVisible = False
                dlg.Text = AdvancedSettingText
                dlg.Size = New System.Drawing.Size(640, 270)

                Dim ctrl As New TestExecute_Advanced
                dlg.pnlMain.Controls.Add(ctrl)
                ctrl.Dock = DockStyle.Fill

                ctrl.Theme = Theme
                ctrl.NLabel5.Text = TestExecuteAdvanced
                dlg.Theme = Theme
                Dim OutputData As Integer = 0 : FZ_FormBase.FZ_FormBase.GetSceneData("OUTPUTDATA&&", OutputData) : ctrl.OutputData = OutputData
                ' Returning on Cancel skips the write-back, but the Finally block still runs.
                If dlg.ShowDialog(TopLevelControl) = Windows.Forms.DialogResult.Cancel Then
                    Return
                End If

                OutputData = ctrl.OutputData : FZ_FormBase.FZ_FormBase.SetSceneData("OUTPUTDATA&&", OutputData)
            End Using
        Finally
            If previousUpdateImage <> MeasureImageWindowBase.UPDATE_IMAGE.FREEZE Then
                MeasureImageWindow1.UpdateImage = previousUpdateImage
            End If
            MeasureImageWindow1.Invalidate()
        End Try
    End Sub

#End Region

#Region "Layout"

    Private Sub ImageViewControl1_DispPosCompChanged() Handles ImageViewControl1.DispPosCompChanged
        GetUnitAndSubNo()
    End Sub

    ''' <summary>
    ''' In the module named FHV7AI_Adjust_AiDnnInspectLite, without position compensation, or with
    ''' it and its display on, the window shows unInspection with SubNo -1 in live and 0 in still.
    ''' With compensation present but its display off, it shows unDispScroll with SubNo -1. Other
    ''' assemblies make the same unit choice but always use SubNo 0 for unInspection.
    ''' </summary>
    Public Sub GetUnitAndSubNo()
        Dim Unit As Integer = -1
        Dim SubNo As Integer = 0

        Dim moduleName As String = Reflection.Assembly.GetExecutingAssembly.GetName().Name

        If moduleName = "FHV7AI_Adjust_AiDnnInspectLite" Then
            If isPosComp <> 0 Then
                If ImageViewControl1.DispPosComp Then
                    Unit = unInspection
                    SubNo = If(ImageViewControl1.LiveDisp, -1, 0)
                Else
                    Unit = unDispScroll
                    SubNo = -1
                End If
            Else
                Unit = unInspection
                SubNo = If(ImageViewControl1.LiveDisp, -1, 0)
            End If

        Else
            If isPosComp <> 0 AndAlso Not ImageViewControl1.DispPosComp Then
                Unit = unDispScroll
                SubNo = -1
            Else
                Unit = unInspection
                SubNo = 0
            End If
        End If

        MeasureImageWindow1.UnitNo = Unit
        MeasureImageWindow1.SubNo = SubNo
        MeasureImageWindow1.SetImageWindow()
    End Sub


    'ImageWindow size fit
    Private Sub TestExecute_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Recomputes the image window's drawing area each time the control is resized.
        MeasureImageWindow1.SetImageWindow()
    End Sub

#End Region

#Region "Overrides functions"

    ''' <summary>
    ''' The base class runs first, and then the judge and time labels are filled from the latest
    ''' measurement.
    ''' </summary>
    Public Overrides Sub MeasureDispProc()
        MyBase.MeasureDispProc()
        DisplayUpdated()
    End Sub

    ''' <summary>
    ''' Only the camera error kind sets the flag that makes RunningMeas_camera return -1; every kind
    ''' is still passed to the base class first.
    ''' </summary>
    Public Overrides Sub ErrorProc(errorKind As FZ_PanDAForm.ErrorProc.ErrorKind)
        MyBase.ErrorProc(errorKind)

        If errorKind = FZ_PanDAForm.ErrorProc.ErrorKind.EK_CAM_V_CAM_ERROR Then
            _isCameraError = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the pixel size of one cell after forcing a layout pass so the widths are current;
    ''' out-of-range indices or a 0 by 0 result give Size.Empty, which the caller treats as not yet
    ''' sized.
    ''' </summary>
    Public Function GetCellSize(tlp As TableLayoutPanel, column As Integer, row As Integer) As Size
        If column < 0 OrElse column >= tlp.ColumnCount OrElse row < 0 OrElse row >= tlp.RowCount Then
            Return Size.Empty
        End If

        tlp.PerformLayout()
        Dim w As Integer = 0, h As Integer = 0
        If tlp.GetColumnWidths.Length > 0 Then w = tlp.GetColumnWidths()(column)
        If tlp.GetRowHeights.Length > 0 Then h = tlp.GetRowHeights()(row)

        If w = 0 And h = 0 Then Return Size.Empty
        Return New Size(w, h)
    End Function

#End Region


    ''' <summary>
    ''' Fits the image window into cell (0, 0) at a 4:3 ratio, leaving 20 pixels on each side and 20
    ''' in total vertically; isAdjustingSize blocks re-entry while the window is being resized.
    ''' </summary>
    Private Sub pnlImageWindow_SizeChanged(sender As Object, e As EventArgs) Handles pnlImageWindow.SizeChanged
        If isAdjustingSize Then Return
        If MeasureImageWindow1.Parent IsNot Nothing Then
            isAdjustingSize = True
            pnlImageWindow.SuspendLayout()
            Try
                Dim cellSize As Size = GetCellSize(pnlImageWindow, 0, 0)

                ' Returning inside Try still runs Finally, so the flag is cleared and layout is
                ' resumed.
                If cellSize = Size.Empty Then Return

                Dim margin As Integer = 20 ' マージン

                Dim availableWidth As Integer = cellSize.Width - (margin * 2)
                Dim availableHeight As Integer = cellSize.Height - (margin * 1)

                Dim newWidth As Integer = availableWidth
                ' Fits the width first: a 680 by 500 cell gives 640 by 480, which fits the 480
                ' available height. A 680 by 400 cell has only 380 available, so the height
                ' becomes 380 and the width (380 * 4) \ 3 = 506.
                Dim newHeight As Integer = (availableWidth * 3) \ 4

                If newHeight > availableHeight Then
                    newHeight = availableHeight
                    newWidth = (availableHeight * 4) \ 3
                End If

                MeasureImageWindow1.Size = New Size(newWidth, newHeight)
                MeasureImageWindow1.SetImageWindow()
            Catch ex As Exception
            Finally
                isAdjustingSize = False
                pnlImageWindow.ResumeLayout()
                pnlImageWindow.PerformLayout()
            End Try
        End If
    End Sub
End Class
