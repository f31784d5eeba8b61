' Moves image files between a working image folder and its "labeled" subfolder, and drives the
' logging-images tab of the form. In log-image mode (useLogFiles = 0) the list indexes images held
' in the controller's image log, which are exported to .ifz files. In file mode (useLogFiles = 1)
' the list shows files in imageDirPath, which are copied and then deleted.
' StoreLoggingImage2Labeledfolder labels an image with a class and re-selects it in the NG list,
' while Move2LogDir returns a labeled file to imageDirPath. Either way the lists are then rebuilt
' with ReloadLabeledImageList and ShowLoggingImages, and the per-class buttons are switched on
' only after a list entry has been measured.
Imports ProcItemForm

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    ''' <summary>
    ''' Treats a .bfz entry as a folder of .bmp files. It creates the destination, copies every
    ''' bitmap, and only then removes the source, so the source stays whole if any copy fails,
    ''' though copies already made stay in the destination.
    ''' </summary>
    Private Function moveBFZ(ByVal srcBfzPath As String, ByVal dstBfzPath As String) As Boolean
        Dim fileList() As String = Nothing

        CreateDirectory(dstBfzPath)

        GetFileList(IO.Path.Combine(srcBfzPath, "*.bmp"), 1, fileList)

        For Each filen As String In fileList
            ' Keeps only the text before the first backslash of each entry returned by
            ' GetFileList.
            Dim filename As String = filen.Split("\")(0)
            If CopyFile(srcBfzPath + "\\" + filename, dstBfzPath + "\\" + filename) <> 0 Then
                Return False
            End If
        Next

        If (0 <> RemoveFile(srcBfzPath)) Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Copies the file of the selected NG-list row from the labeled subfolder back to imageDirPath
    ''' and deletes the labeled copy. On success imgFileName receives the name and the tab switches
    ''' to file mode. Any exception, including one raised by SelectedIndices(0) when nothing is
    ''' selected, gives False.
    ''' </summary>
    Private Function Move2LogDir(ByRef imgFileName As String) As Boolean
        Try
            Dim imageDirPath As String = UnitDataS("imageDirPath")
            Dim logDirPath As String

            If ListViewNGImages.SelectedIndices(0) < 0 Then
                Return False
            End If

            logDirPath = imageDirPath + "\labeled"
            ' The name is read only after the selected row index has been stored in imageFileN.
            UnitDataN("imageFileN") = ListViewNGImages.SelectedIndices(0)
            imgFileName = UnitDataS("imageFileName")

            If IsExistDirectory(imageDirPath) = False Then
                MsgBox(imageDirPath + " is not exist")
                Return False
            End If

            ' Names shorter than four characters make Substring throw, which is caught and gives
            ' False.
            If imgFileName.Substring(imgFileName.Length - 4, 4) = ".bfz" Then
                'bfzは念のため別途チェック
                If moveBFZ(logDirPath + "\" + imgFileName, imageDirPath + "\" + imgFileName) = False Then
                    MsgBox(imageDirPath + "\" + imgFileName + " copy failed")
                    Return False
                End If
            Else
                If CopyFile(logDirPath + "\\" + imgFileName, imageDirPath + "\\" + imgFileName) <> 0 Then
                    MsgBox(imgFileName + " copy failed")
                    Return False
                End If
                If (0 <> RemoveFile(logDirPath + "\\" + imgFileName)) Then
                    Return False
                End If
            End If
            ReloadLabeledImageList()
            ' Checking this radio button raises rdoLoggingFiles_CheckedChanged, which then
            ' refreshes the list.
            rdoLoggingFiles.Checked = True
            ShowLoggingImages()
            MsgBox(imageDirPath + GetText("LoggingImageStoreMessage1") + imgFileName)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Measuring the chosen entry is what enables the class buttons. Any failure disables them, so
    ''' a class can only be assigned to an entry that was measured successfully.
    ''' </summary>
    Private Sub listLoggingImages_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listLoggingImages.SelectedIndexChanged
        Try
            If 0.0 = UnitDataN("useLogFiles") Then
                Dim imgNum As Integer

                ' In log-image mode an index is valid only below the log's image count; other
                ' indices do nothing.
                imgNum = GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.IMGLOGINFO_IMGNUM)
                If listLoggingImages.SelectedIndex >= 0 And listLoggingImages.SelectedIndex < imgNum Then
                    Dim imageDirPath As String = UnitDataS("tmpDirPath")
                    If Not IsExistDirectory(imageDirPath) Then
                        MsgBox(imageDirPath + " can't be created")
                        Return
                    End If
                    ' The log image is first exported to tmplate.ifz in tmpDirPath, and
                    ' TestMeasure then reads that file. Each selection overwrites the same file.
                    FZ_PanDAForm.FZ_PanDAForm.SaveImage(listLoggingImages.SelectedIndex, imageDirPath + "\tmplate.ifz")
                    ' VB array bounds are inclusive, so this buffer holds 101 integers for
                    ' TestMeasure's output.
                    Dim ng(100) As Integer
                    FZ_PanDAForm.FZ_PanDAForm.TestMeasure(imageDirPath + "\tmplate.ifz", 1, ng)
                    imgMain.Refresh()
                    enableBtnsLogImg(True)
                End If
            Else
                Dim imageDirPath As String = UnitDataS("imageDirPath")
                ' With no selection SelectedItem is Nothing. The exception is reported and
                ' nothing is measured.
                Dim imgFileName As String = listLoggingImages.SelectedItem.ToString()
                Dim ng(100) As Integer
                FZ_PanDAForm.FZ_PanDAForm.TestMeasure(imageDirPath + "\\" + imgFileName, 1, ng)
                imgMain.Refresh()
                enableBtnsLogImg(True)
            End If
        Catch ex As Exception
            enableBtnsLogImg(False)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Acts only in log-image mode. The delete button stays off there because deletion works on
    ''' files only.
    ''' </summary>
    Private Sub rdoLoggingImages_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoLoggingImages.CheckedChanged
        Try
            If 0.0 = UnitDataN("useLogFiles") Then
                ShowLoggingImages()
                btnDeleteLogImages.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' In file mode the delete button is enabled only when the refreshed list has entries.
    ''' </summary>
    Private Sub rdoLoggingFiles_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoLoggingFiles.CheckedChanged
        Try
            If 1.0 = UnitDataN("useLogFiles") Then
                ShowLoggingImages()
                If listLoggingImages.Items.Count > 0 Then
                    btnDeleteLogImages.Enabled = True
                Else
                    btnDeleteLogImages.Enabled = False
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnAnnotFinish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnotFinish.Click
        Try
            If additionalLearningMode = True Then
                ChangeTab(TAB_LEARNING)
            Else
                ChangeTab(TAB_LGGING_IMAGES)
                If listLoggingImages.Items.Count > 0 Then
                    ' Setting the index raises SelectedIndexChanged, so the first logging image is
                    ' measured straight away.
                    listLoggingImages.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnLogImgFinish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogImgFinish.Click
        ChangeTab(TAB_LEARNING)
    End Sub

    ''' <summary>
    ''' Deletion asks for confirmation first, then runs only in file mode. It removes every .ifz,
    ''' .bmp and .bfz entry in imageDirPath, ignores each RemoveFile result and then refreshes the
    ''' list.
    ''' </summary>
    Private Sub btnDeleteLogImages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLogImages.Click
        Dim fileList() As String = Nothing
        Dim filename As String
        Dim imageDirPath As String

        If (MessageBox.Show(GetText("DeleteLogImages"), "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No) Then
            Return
        End If

        If 1.0 <> UnitDataN("useLogFiles") Then
            Return
        End If

        imageDirPath = UnitDataS("imageDirPath")

        GetFileList(IO.Path.Combine(imageDirPath, "*.ifz"), 1, fileList)
        For Each filename In fileList
            RemoveFile(imageDirPath + "\" + filename.Split("\")(0))
        Next
        GetFileList(IO.Path.Combine(imageDirPath, "*.bmp"), 1, fileList)
        For Each filename In fileList
            RemoveFile(imageDirPath + "\" + filename.Split("\")(0))
        Next
        GetFileList(IO.Path.Combine(imageDirPath, "*.bfz"), 2, fileList)
        For Each filename In fileList
            RemoveFile(imageDirPath + "\" + filename.Split("\")(0))
        Next
        ShowLoggingImages()
    End Sub

    Private Sub btnDeleteImages_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteImages.Click

        If (MessageBox.Show(GetText("DeleteImages"), "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes) Then
            ' Once all labeled images are deleted, the model is marked for re-initialisation,
            ' additional-learning mode ends and the user is returned to the logging tab in file
            ' mode.
            If deleteAllLabeledImages() Then
                UnitDataN("InitClassifyModel") = 0.0
                additionalLearningMode = False
                rdoLoggingFiles.Checked = True
                ChangeTab(TAB_LGGING_IMAGES)
                learndConditionChanged(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A negative mode hides the guidance box. For a non-negative mode that matches no constant,
    ''' the box keeps its old text but is still shown in pink.
    ''' </summary>
    Private Sub setGuidance(ByVal mode As Integer)

        If mode >= 0 Then
            If mode = GUIDANCE_FIGURESET Then
                txtGuidance.Text = GetText("guidnace_Figure")
            ElseIf mode = GUIDANCE_LGGING_IMAGES Then
                If additionalLearningMode = False Then
                    txtGuidance.Text = GetText("guidnace_LoggingImages1")
                Else
                    txtGuidance.Text = GetText("guidnace_LoggingImages2")
                End If
            ElseIf mode = GUIDANCE_ANNOTATION Then
                txtGuidance.Text = GetText("guidnace_Annotation")
            ElseIf mode = GUIDANCE_LEARNING Then
                If learningFinishedFLg = True Then
                    txtGuidance.Text = GetText("guidnace_Finish")
                Else
                    txtGuidance.Text = GetText("guidnace_Learning")
                End If
            End If
            txtGuidance.Visible = True
            txtGuidance.BackColor = Color.Pink
        Else
            txtGuidance.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Puts the selected logging image into the labeled folder under class cls, then selects it in
    ''' the NG list and saves the labels. It returns False when nothing is selected, when NGDataCnt
    ''' has reached DATA_CNT_MAX, when the labeled folder is missing, or when any step fails.
    ''' </summary>
    Private Function StoreLoggingImage2Labeledfolder(ByVal cls As Integer, ByRef imgFileName As String) As Boolean
        Dim logImageNum As Integer
        Dim imageDirPath As String
        Dim logDirPath As String

        If listLoggingImages.SelectedIndex < 0 Then
            Return False
        End If
        If UnitDataN("NGDataCnt") >= DATA_CNT_MAX Then
            MsgBox("NG image list is full")
            Return False
        End If
        Try
            imageDirPath = UnitDataS("imageDirPath")
            logDirPath = imageDirPath + "\labeled"

            If IsExistDirectory(imageDirPath + "\labeled") = False Then
                MsgBox(logDirPath + " is not exist")
                Return False
            End If

            If 0.0 = UnitDataN("useLogFiles") Then
                logImageNum = GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.IMGLOGINFO_IMGNUM)
                ' If the index is not below the log's image count, nothing is exported and
                ' imgFileName keeps the value passed in.
                If listLoggingImages.SelectedIndex < logImageNum Then
                    Dim dt As New DateTime
                    Dim exportFileName As String

                    Dim SelectedIndex As Integer = listLoggingImages.SelectedIndex
                    dt = DateTime.Now
                    ' The name follows the pattern yyyy-MM-dd_HH-mm-ss-fff.ifz, taken from the
                    ' current time to the millisecond, so repeated exports get distinct names.
                    imgFileName = dt.ToString("yyyy-MM-dd_HH-mm-ss-fff") + ".ifz"

                    exportFileName = logDirPath + "\" + imgFileName
                    If 0 <> FZ_PanDAForm.FZ_PanDAForm.SaveImage(SelectedIndex, exportFileName) Then
                        MsgBox(exportFileName + " copy failed")
                        Return False
                    End If
                End If
            Else
                imageDirPath = UnitDataS("imageDirPath")

                imgFileName = listLoggingImages.SelectedItem.ToString()

                ' Here the file leaves imageDirPath: a .bfz folder through moveBFZ, any other file
                ' through copy then delete.
                If imgFileName.Substring(imgFileName.Length - 4, 4) = ".bfz" Then
                    'bfzは念のため別途チェック
                    If moveBFZ(imageDirPath + "\" + imgFileName, logDirPath + "\" + imgFileName) = False Then
                        MsgBox(logDirPath + "\" + imgFileName + " copy failed")
                        Return False
                    End If
                Else
                    If CopyFile(imageDirPath + "\\" + imgFileName, logDirPath + "\" + imgFileName) <> 0 Then
                        MsgBox(logDirPath + "\" + imgFileName + " copy failed")
                        Return False
                    End If
                    If (0 <> RemoveFile(imageDirPath + "\\" + imgFileName)) Then
                        Return False
                    End If
                End If
                ShowLoggingImages()
            End If
            ReloadLabeledImageList()
            ' The labeled list is matched on its third column (SubItems(2)) against the file name,
            ' and the first match is selected and focused.
            For i As Integer = 0 To ListViewNGImages.Items.Count - 1
                If ListViewNGImages.Items(i).SubItems(2).Text = imgFileName Then
                    lastSelectedImageN = i
                    ListViewNGImages.Items(i).Focused = True
                    ListViewNGImages.Items(i).Selected = True
                    Exit For
                End If
            Next
            ' The row index is stored before the class, and SaveLabelData runs last, so the label
            ' is written for the row just found.
            UnitDataN("imageFileN") = lastSelectedImageN
            UnitDataN("imageFileGTDefKind") = cls
            SaveLabelData(False)

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Switches all eight class buttons together.
    ''' </summary>
    Private Sub enableBtnsLogImg(ByVal enableed As Boolean)

        btnCls0.Enabled = enableed
        btnCls1.Enabled = enableed
        btnCls2.Enabled = enableed
        btnCls3.Enabled = enableed
        btnCls4.Enabled = enableed
        btnCls5.Enabled = enableed
        btnCls6.Enabled = enableed
        btnCls7.Enabled = enableed

    End Sub

    ''' <summary>
    ''' X is the class number 0 to 7 from the button pressed. In additional-learning mode one
    ''' labeled image returns the user to the learning tab. Otherwise the first remaining entry is
    ''' selected so that it is measured next.
    ''' </summary>
    Private Sub btnClsX(ByVal X As Integer)
        Try
            If additionalLearningMode = True Then
                'Log上の追加情報入力用
                Dim imgFileName As String = ""
                If StoreLoggingImage2Labeledfolder(X, imgFileName) Then
                    ChangeTab(TAB_LEARNING)
                    learndConditionChanged(False)
                End If
            Else
                Dim imgFileName As String = ""
                If StoreLoggingImage2Labeledfolder(X, imgFileName) Then
                    If listLoggingImages.Items.Count > 0 Then
                        listLoggingImages.SelectedIndex = 0
                    End If
                    learndConditionChanged(False)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnCls0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCls0.Click
        btnClsX(0)
    End Sub

    Private Sub btnCls1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCls1.Click
        btnClsX(1)
    End Sub
    Private Sub btnCls2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCls2.Click
        btnClsX(2)
    End Sub
    Private Sub btnCls3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCls3.Click
        btnClsX(3)
    End Sub
    Private Sub btnCls4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCls4.Click
        btnClsX(4)
    End Sub
    Private Sub btnCls5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCls5.Click
        btnClsX(5)
    End Sub
    Private Sub btnCls6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCls6.Click
        btnClsX(6)
    End Sub
    Private Sub btnCls7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCls7.Click
        btnClsX(7)
    End Sub

    ''' <summary>
    ''' Loads the localised caption of each control. Several text keys differ from the control
    ''' names, for example tabLoggingImages uses "tabMeasureParams" and btnOK uses "btnSuspend".
    ''' </summary>
    Private Sub setMessage()

        tabFigureSet.Text = GetText("tabFigureSet")
        GroupPanelFigure.TitleText = GetText("GroupPanelFigure")
        tabAnnotation.Text = GetText("tabAnnotation")
        grpNGImages.TitleText = GetText("lblNGimages")
        ngColFilename.Text = GetText("ngColFilename")
        ngColDefs.Text = GetText("ngColDefs")
        ngColPredDefs.Text = GetText("ngColPredDefs")
        gtDefKindScore.Text = GetText("gtDefKindScore")
        predDefKindScore.Text = GetText("predDefKindScore")
        lblAnntClass.Text = GetText("lblAnntClass")
        lblAnntClassName.Text = GetText("lblAnntClassName")
        chkShowAnnotImg.Text = GetText("chkShowAnnotImg")
        chkDispScoreImage.Text = GetText("chkDispScoreImage")
        btmDelNGimg.Text = GetText("btnImg2Log")
        btnAnnotFinish.Text = GetText("btnAnnotFinish")
        btnDeleteImages.Text = GetText("btnDeleteImages")

        tabTrainTest.Text = GetText("tabTrainTest")
        TabBasic.Text = GetText("TabBasic")
        TabDetail0.Text = GetText("TabDetail0")
        lblTmpDir.Text = GetText("lblTmpDir")
        lblBGflip.Text = GetText("lblBGflip")
        chkBGXflip.Text = GetText("chkBGXflip")
        chkBGYflip.Text = GetText("chkBGYflip")
        BtnActiveLearn.Text = GetText("BtnActiveLearn")
        btnDispResult.Text = GetText("btnTestAll")
        lblDefFlip.Text = GetText("lblDefFlip")
        chkDefXflip.Text = GetText("chkDefXflip")
        chkDefYflip.Text = GetText("chkDefYflip")
        lblDefKindThresh.Text = GetText("lblDefKindThresh")

        tabLoggingImages.Text = GetText("tabMeasureParams")
        grpLoggingImage.TitleText = GetText("grpLoggingImage")
        rdoLoggingImages.Text = GetText("rdoLoggingImages")
        rdoLoggingFiles.Text = GetText("rdoLoggingFiles")
        btnLogImgFinish.Text = GetText("btnLogImgFinish")
        btnOK.Text = GetText("btnSuspend")
        btnCancel.Text = GetText("btnCancel")
        btnDeleteLogImages.Text = GetText("btnDeleteLogImages")

    End Sub

End Class
