' Handles NormalForm's mouse drawing on the annotation image and its undo. It also handles
' measurement and training settings, and moves image files between a logging folder and its NG and
' OK subfolders. Settings are read and written through the UnitDataN and UnitDataS keys and
' SetUnitData; many steps first write imageFileLabel and imageFileN to pick an image, then read or
' write a key for that image. Mouse down, move and up on imgMain form one stroke: down arms
' MouseEventDrug, move sends positions while the flag is set, and up or leave clears it, with up
' also saving the edited annotation. StoreLoggingImage2OKorNGfolder moves files from the logging
' folder to NG or OK, and Move2LogDir moves them back; both are followed by list reloads, tab
' changes and learndConditionChanged. Nonzero results from CreateDirectory, CopyFile, RemoveFile
' and SaveImage are read as failures.
Imports System.IO

Imports ProcItemForm

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    ''' <summary>
    ''' The left button sets MouseEventType to 0 and the right button sets it to 1. Any other button
    ''' keeps the previous value but still arms MouseEventDrug.
    ''' </summary>
    Private Sub imgMain_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgMain.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseEventType = 0
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            MouseEventType = 1
        End If

        MouseEventDrug = True

        ' Only the annotation tab reacts. In fill mode a click sends one fill seed; in edit mode
        ' it starts a brush stroke that MouseMove continues.
        If tcNormal.SelectedIndex = TAB_ANNOTATION Then
            If rdoAnnotFill.Checked Then
                ' imageFileLabel and imageFileN are written before backupAnnotImage is read, so
                ' they select the image the later keys act on. Every annotation mouse-down
                ' re-enables btnUndo.
                UnitDataN("imageFileLabel") = lastSelectedLabel
                UnitDataN("imageFileN") = lastSelectedImageN
                Dim backupImage As Integer = UnitDataN("backupAnnotImage") ' Enable to Undo
                btnUndo.Enabled = True

                Dim mousePos As Point
                Dim pos As String
                mousePos = imgMain.GetLawPoint(e.X, e.Y)
                pos = ""
                ' The fill seed is x,y,class. A left click at (120,45) with valAnnotClass 2 sends
                ' "120,45,3", and a right click there sends "120,45,0", so classes start at 1 and
                ' 0 comes only from the right button.
                If MouseEventType = 0 Then
                    pos = mousePos.X.ToString() + "," + mousePos.Y.ToString() + "," + (valAnnotClass.Value + 1).ToString()

                Else
                    pos = mousePos.X.ToString() + "," + mousePos.Y.ToString() + "," + (0).ToString()
                End If
                SetUnitData("fillAnnotImagePos", pos)
                ' Copies the current selection into lastEdittedLabel and lastEdittedImageN, so the
                ' edited image is recorded apart from any later selection.
                lastEdittedLabel = lastSelectedLabel
                lastEdittedImageN = lastSelectedImageN
                ' Forcing chkShowAnnotImg on runs its CheckedChanged handler if it was off, which
                ' updates the displayed sub-image before the refresh.
                chkShowAnnotImg.Checked = True
                imgMain.Refresh()
            ElseIf rdoAnnotEdit.Checked Then
                UnitDataN("imageFileLabel") = lastSelectedLabel
                UnitDataN("imageFileN") = lastSelectedImageN
                Dim backupImage As Integer = UnitDataN("backupAnnotImage") ' Enable to Undo
                btnUndo.Enabled = True

                Dim mousePos As Point
                Dim pos As String
                mousePos = imgMain.GetLawPoint(e.X, e.Y)
                ' The edit stroke starts with x,y,size,-1. The fourth field is -1 whichever button
                ' was pressed; MouseMove later puts class+1 or 0 in that field.
                pos = mousePos.X.ToString() + "," + mousePos.Y.ToString() + "," + valAnnotEditSize.Value.ToString() + "," + (-1).ToString()
                SetUnitData("editAnnotImagePos", pos)
                chkShowAnnotImg.Checked = True
                imgMain.Refresh()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only between an annotation-tab mouse-down and the next up or leave. In fill mode it
    ''' sends nothing and only updates the lastEditted fields and redraws.
    ''' </summary>
    Private Sub imgMain_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgMain.MouseMove
        If MouseEventDrug = True AndAlso tcNormal.SelectedIndex = TAB_ANNOTATION Then
            If rdoAnnotEdit.Checked Then
                UnitDataN("imageFileLabel") = lastSelectedLabel
                UnitDataN("imageFileN") = lastSelectedImageN

                Dim mousePos As Point
                Dim pos As String
                mousePos = imgMain.GetLawPoint(e.X, e.Y)
                pos = ""
                ' Example with size 5 and valAnnotClass 0: a left drag at (30,40) sends
                ' "30,40,5,1", and a right drag sends "30,40,5,0".
                If MouseEventType = 0 Then
                    pos = mousePos.X.ToString() + "," + mousePos.Y.ToString() + "," + valAnnotEditSize.Value.ToString() + "," + (valAnnotClass.Value + 1).ToString()
                ElseIf MouseEventType = 1 Then
                    pos = mousePos.X.ToString() + "," + mousePos.Y.ToString() + "," + valAnnotEditSize.Value.ToString() + "," + (0).ToString()
                End If
                SetUnitData("editAnnotImagePos", pos)
            End If
            lastEdittedLabel = lastSelectedLabel
            lastEdittedImageN = lastSelectedImageN
            imgMain.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Ends a stroke. In edit mode "-1,-1,-1,-1" is sent after the last position, then
    ''' SaveEdittedAnootImg(False) runs in both fill and edit modes. The flag is cleared even when
    ''' the tab check fails.
    ''' </summary>
    Private Sub imgMain_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgMain.MouseUp
        If MouseEventDrug = True AndAlso tcNormal.SelectedIndex = TAB_ANNOTATION Then
            If rdoAnnotEdit.Checked Then
                SetUnitData("editAnnotImagePos", "-1,-1,-1,-1")
            End If
            SaveEdittedAnootImg(False)
        End If
        MouseEventDrug = False
    End Sub
    ''' <summary>
    ''' Leaving the image disarms the stroke, so a MouseUp after that skips the final position and
    ''' the save.
    ''' </summary>
    Private Sub imgMain_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgMain.MouseLeave
        MouseEventDrug = False
    End Sub

    ''' <summary>
    ''' Selects the current image, reads restoreAnnotImage for it, then shows and saves the result.
    ''' btnUndo then stays disabled until the next annotation mouse-down, so one step can be undone.
    ''' </summary>
    Private Sub btnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUndo.Click
        UnitDataN("imageFileLabel") = lastSelectedLabel
        UnitDataN("imageFileN") = lastSelectedImageN
        Dim backupImage As Integer = UnitDataN("restoreAnnotImage") ' Disable to Undo
        lastEdittedLabel = lastSelectedLabel
        lastEdittedImageN = lastSelectedImageN
        chkShowAnnotImg.Checked = True
        imgMain.Refresh()
        SaveEdittedAnootImg(False)
        btnUndo.Enabled = False
    End Sub

    ''' <summary>
    ''' Toggling the score image only re-picks which sub-image the main view shows.
    ''' </summary>
    Private Sub chkDispScoreImage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDispScoreImage.CheckedChanged
        setDispMainImageSubNo(False)
    End Sub

    ''' <summary>
    ''' With no NG row selected, SelectedIndices(0) throws and the empty Catch ends the click with
    ''' nothing changed.
    ''' </summary>
    Private Sub btmDelNGimg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btmDelNGimg.Click
        Dim fname As String

        Try
            Dim num As Integer = ListViewNGImages.SelectedIndices(0)
            If num >= 0 Then
                fname = ""
                ' After a successful move back to the logging folder, the view switches to the
                ' file list and selects the moved file by exact name. If no item matches, the
                ' selection is left as it was.
                If Move2LogDir(True, fname) Then
                    rdoLoggingFiles.Checked = True
                    ChangeTab(TAB_LGGING_IMAGES)
                    For i As Integer = 0 To listLoggingImages.Items.Count - 1 Step 1
                        If listLoggingImages.Items(i).ToString() = fname Then
                            listLoggingImages.SelectedIndex = i
                            Exit For
                        End If
                    Next
                    learndConditionChanged(False)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the NG delete button, but passes False so Move2LogDir takes the file from the
    ''' OK subfolder.
    ''' </summary>
    Private Sub btnDelOKImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelOKImg.Click
        Dim fname As String

        Try
            Dim num As Integer = ListViewOKImages.SelectedIndices(0)
            If num >= 0 Then
                fname = ""
                If Move2LogDir(False, fname) Then
                    rdoLoggingFiles.Checked = True
                    ChangeTab(TAB_LGGING_IMAGES)
                    For i As Integer = 0 To listLoggingImages.Items.Count - 1 Step 1
                        If listLoggingImages.Items(i).ToString() = fname Then
                            listLoggingImages.SelectedIndex = i
                            Exit For
                        End If
                    Next
                    learndConditionChanged(False)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' While DisableSetDefect is True, changes to the rotation controls are not written back.
    ''' Otherwise both region and increment rebuild the rotation combo box through setRotCombobox.
    ''' </summary>
    Private Sub valDefRotRgn_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valDefRotRgn.ValueChanged
        If DisableSetDefect = True Then
            Return
        End If

        setRotCombobox()

    End Sub

    '--------------------------------------------------------------------------------
    Private Sub valDefRotInc_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valDefRotInc.ValueChanged
        If DisableSetDefect = True Then
            Return
        End If

        setRotCombobox()

    End Sub

    '--------------------------------------------------------------------------------
    Private Sub comboRotate_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboRotate.SelectedValueChanged
        If DisableSetDefect = True Then
            Return
        End If

        ' A combo box choice flows the other way, through setRotValue.
        setRotValue()

    End Sub

    Private Sub cmbReduction_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReduction.SelectedValueChanged
        If DisableSetDefect = True Then
            Return
        End If

        ' Index 1 maps to reduction 4; every other index, including -1 when nothing is selected,
        ' maps to 8.
        If cmbReduction.SelectedIndex = 1 Then
            UnitDataN("reduction") = 4
        Else
            UnitDataN("reduction") = 8
        End If

        learndConditionChanged(False)
    End Sub

    ''' <summary>
    ''' Bound to btnDispResult. When the result dialog closes with OK, both image lists are emptied
    ''' and rebuilt through UpdateImageLists(True, True).
    ''' </summary>
    Private Sub btnTestAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDispResult.Click
        Dim form1 As New EvalResultForm(Me)

        If form1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ListViewNGImages.Items.Clear()
            ListViewOKImages.Items.Clear()
            UpdateImageLists(True, True)
        End If

    End Sub

    ''' <summary>
    ''' Sets autoMeasure to 1 before the refresh and DispMeasureResult, the same order the
    ''' score-threshold and fine-mode handlers use.
    ''' </summary>
    Private Sub valDefKindScoreThresh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UnitDataN("autoMeasure") = 1
        imgMain.Refresh()
        DispMeasureResult()
    End Sub
    ''' <summary>
    ''' fineMode is 1 when checked and 0 otherwise. autoMeasure is set before setDispMainImageSubNo
    ''' redraws and the results are shown.
    ''' </summary>
    Private Sub chkFneMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFneMode.CheckedChanged
        If chkFneMode.Checked Then
            UnitDataN("fineMode") = 1
        Else
            UnitDataN("fineMode") = 0
        End If
        UnitDataN("autoMeasure") = 1
        setDispMainImageSubNo(False)
        DispMeasureResult()
    End Sub

    Private Sub valScoreThresh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valScoreThresh.ValueChanged
        UnitDataN("autoMeasure") = 1
        imgMain.Refresh()
        DispMeasureResult()
    End Sub


    ''' <summary>
    ''' Redraws only on the annotation tab; on other tabs the change stays in the checkbox alone.
    ''' </summary>
    Private Sub chkShowAnnotImg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAnnotImg.CheckedChanged
        If tcNormal.SelectedIndex = TAB_ANNOTATION Then
            setDispMainImageSubNo(False)
            imgMain.Refresh()
        End If
    End Sub

    Private Sub valAnnotClass_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valAnnotClass.ValueChanged
        If DisableSetDefect = True Then
            Return
        End If
        ' defKindNameID must be set first, since it selects whose defKindName is read into the
        ' text box. skAnnotDefKindName's handler uses the same ID to write the name back.
        UnitDataN("defKindNameID") = valAnnotClass.Value
        skAnnotDefKindName.TextString = UnitDataS("defKindName")
    End Sub
    Private Sub skAnnotDefKindName_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skAnnotDefKindName.ValueChanged
        If DisableSetDefect = True Then
            Return
        End If
        UnitDataN("defKindNameID") = valAnnotClass.Value
        SetUnitData("defKindName", skAnnotDefKindName.TextString)
        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' A checkMeasureRgn of 1 or 2 rejects the new region as too small or too large: the drawn
    ''' figure is cleared, and figure 0 is written as five zeros (pfigure(4) spans indices 0 to 4).
    ''' Any other value accepts the region and, in image mode, returns to the logging-images tab.
    ''' </summary>
    Private Sub figureset_FigureChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles figureset.FigureChanged
        Dim cehckMeasureRgn As Integer = UnitDataN("checkMeasureRgn")
        If cehckMeasureRgn = 1 Then
            MsgBox(GetText("smallMeasureRgn"))
            figureset.ClearFigure()
            Dim pfigure(4) As Integer
            SetUnitFigure(0, pfigure)

        ElseIf cehckMeasureRgn = 2 Then
            MsgBox(GetText("largeMeasureRgn"))
            figureset.ClearFigure()
            Dim pfigure(4) As Integer
            SetUnitFigure(0, pfigure)

        Else
            If figsetMode = FZ_CustomControl.FigEditMode.modeImage Then
                ChangeTab(TAB_LGGING_IMAGES)
            End If
        End If


    End Sub

    Private Sub figureset_FigureCanceled(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles figureset.FigureCanceled

        ' Canceling a figure returns to the logging-images tab whatever the edit mode.
        ChangeTab(TAB_LGGING_IMAGES)

    End Sub

    Private Sub figureset_ModeChanged(ByVal sender As System.Object, ByVal e As FZ_CustomControl.FigEditModeEventArgs) Handles figureset.ModeChanged
        ' Keeps the latest edit mode so FigureChanged can decide whether to switch tabs.
        figsetMode = e.Mode
    End Sub

    ''' <summary>
    ''' Applies the edit-mode look: default cursor, the edit button highlighted, and brush size
    ''' enabled, since only edit positions carry valAnnotEditSize.
    ''' </summary>
    Private Sub rdoAnnotEdit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAnnotEdit.CheckedChanged
        Me.Cursor = Cursors.Default
        rdoAnnotEdit.BackColor = Color.SteelBlue
        rdoAnnotFill.BackColor = Color.Transparent
        valAnnotEditSize.Enabled = True

        labelAnnotExpress.Text = GetText("labelAnnotExpressL") + vbCrLf + GetText("labelAnnotExpressR")
    End Sub

    ''' <summary>
    ''' Fill mode uses a cross cursor and disables brush size, which fill seeds do not include.
    ''' </summary>
    Private Sub rdoAnnotFill_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAnnotFill.CheckedChanged
        Me.Cursor = Cursors.Cross
        rdoAnnotEdit.BackColor = Color.Transparent
        rdoAnnotFill.BackColor = Color.SteelBlue
        valAnnotEditSize.Enabled = False

        labelAnnotExpress.Text = GetText("labelAnnotExpressL2") + vbCrLf + GetText("labelAnnotExpressR2")
    End Sub

    Private Sub btnCheckFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckFiles.Click
        Dim form1 As New FileCheckForm(Me)

        If form1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' imageDirPath_ReplaceAll is set to 1 before the new imageDirPath is written, and the
            ' main folder browser is moved to the same folder.
            UnitDataN("imageDirPath_ReplaceAll") = 1
            UnitDataS("imageDirPath") = form1.FolderBrowser1.FolderName
            ImageFolderBrowser.FolderName = form1.FolderBrowser1.FolderName
        End If
    End Sub

    ''' <summary>
    ''' Changes go through setNgTrainModeValue unless DisableSetDefect is set.
    ''' </summary>
    Private Sub comboNgTrainMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboNgTrainMode.SelectedIndexChanged
        If DisableSetDefect = True Then
            Return
        End If

        setNgTrainModeValue()
    End Sub

    ''' <summary>
    ''' When checked, startLearnProcFrmmUI is 1, tmpDirPath comes from
    ''' RemoteLoader.GetControllerTmpDirPath, and the temp-folder picker and its label are hidden.
    ''' When unchecked, the picker is shown and tmpDirPath keeps its last value.
    ''' </summary>
    Private Sub chkTrainFrmUI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTrainFrmUI.CheckedChanged
        If chkTrainFrmUI.Checked = True Then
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

#Region "Logging images"
    ''' <summary>
    ''' Returns True when the directory exists or CreateDirectory returns 0. It returns False only
    ''' when the directory is missing and CreateDirectory returns nonzero; for example, a missing
    ''' folder that is created gives True.
    ''' </summary>
    Private Function IsExistDirectory(ByVal dirpath As String) As Boolean
        If FZ_FormBase.FZ_FormBase.IsExistDirectory(dirpath) = 0 Then
            If FZ_FormBase.FZ_FormBase.CreateDirectory(dirpath) Then
                Return False
            End If

        End If
        Return True
    End Function

    ''' <summary>
    ''' Copies each *.bmp in the source folder to the destination folder, then removes the source
    ''' folder. Each GetFileList mode 1 entry is cut at its first backslash to get the file name.
    ''' The first nonzero CopyFile result returns False at once, leaving already-copied files and
    ''' the source folder in place.
    ''' </summary>
    Private Function moveBFZ(ByVal srcBfzPath As String, ByVal dstBfzPath As String) As Boolean
        Dim copyOk As Integer
        Dim lst As String() = Nothing
        Dim dvExpanFiles() As String
        Dim movefilename As String
        FZ_FormBase.FZ_FormBase.CreateDirectory(dstBfzPath)

        ' bmp, bfzファイルコピー
        FZ_FormBase.FZ_FormBase.GetFileList(Path.Combine(srcBfzPath, "*.bmp"), 1, lst)
        For Each filepath As String In lst
            dvExpanFiles = filepath.Split("\"c)
            movefilename = dvExpanFiles(0)
            copyOk = FZ_FormBase.FZ_FormBase.CopyFile(srcBfzPath + "\\" + movefilename, dstBfzPath + "\\" + movefilename)
            If copyOk Then
                Return False
            End If
        Next

        ' BFZ文件夹废弃
        If FZ_FormBase.FZ_FormBase.RemoveFile(srcBfzPath) Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Copies or moves the selected logging image into imageDirPath\NG or \OK and returns its name
    ''' through imgFileName. It returns False when nothing is selected or when NGDataCnt or
    ''' OKDataCnt has reached DATA_CNT_MAX; exceptions also return False, with no message.
    ''' </summary>
    Private Function StoreLoggingImage2OKorNGfolder(ByVal isNG As Boolean, ByRef imgFileName As String) As Boolean
        Dim copyOk As Integer
        If listLoggingImages.SelectedIndex < 0 Then
            Return False
        End If

        If isNG Then
            If UnitDataN("NGDataCnt") >= DATA_CNT_MAX Then
                MsgBox("NG image list is full")
                Return False
            End If
        Else
            If UnitDataN("OKDataCnt") >= DATA_CNT_MAX Then
                MsgBox("OK image list is full")
                Return False
            End If

        End If

        Try
            Dim dirpath As String = UnitDataS("imageDirPath")
            If isNG Then dirpath += "\NG" Else dirpath += "\OK"
            ' Both the NG and OK subfolders must exist or be creatable, even though only one of
            ' them receives the file.
            If Not IsExistDirectory(UnitDataS("imageDirPath") + "\NG") Or Not IsExistDirectory(UnitDataS("imageDirPath") + "\OK") Then
                MsgBox(dirpath + " is not exist")
                Return False
            End If

            ' 存储图片
            If UnitDataN("useLogFiles") = 0 Then
                ' In live-log mode (useLogFiles 0), the image is written from the image log by
                ' index under a new name of the form yyyy-MM-dd_HH-mm-ss-fff.ifz. If the selected
                ' index is not below LogImageNum, nothing is saved and the code goes on to the
                ' reload and message with imgFileName as passed in.
                Dim nimg As Integer = FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.LogImageNum)
                If listLoggingImages.SelectedIndex < nimg Then
                    Dim fileName As DateTime = DateTime.Now
                    imgFileName = fileName.ToString("yyyy-MM-dd_HH-mm-ss-fff") + ".ifz"
                    Dim savePath As String = dirpath + "\" + imgFileName
                    Dim saveOk As Integer = FZ_PanDAForm.FZ_PanDAForm.SaveImage(listLoggingImages.SelectedIndex, savePath)
                    If saveOk Then
                        MsgBox(savePath + " copy failed")
                        Return False
                    End If
                End If
            Else
                ' In file mode the list item is the file name: a .bfz name is a folder moved by
                ' moveBFZ, and any other name is copied and then deleted. A name shorter than four
                ' characters makes Substring throw, which ends in False.
                Dim srcBfzPath As String = UnitDataS("imageDirPath")
                imgFileName = listLoggingImages.SelectedItem.ToString
                If imgFileName.Substring(imgFileName.Length - 4, 4) = ".bfz" Then   '.bfz表示BFZ文件
                    Dim moveOK As Boolean = moveBFZ(srcBfzPath + "\" + imgFileName, dirpath + "\" + imgFileName)
                    If moveOK = False Then
                        MsgBox(dirpath + "\" + imgFileName + " copy failed")
                        Return False
                    End If
                Else                                                                 'ifz文件
                    copyOk = FZ_FormBase.FZ_FormBase.CopyFile(srcBfzPath + "\\" + imgFileName, dirpath + "\" + imgFileName)
                    If copyOk Then
                        MsgBox(dirpath + "\" + imgFileName + " copy failed")
                        Return False
                    End If

                    Dim deleteOk As Integer = FZ_FormBase.FZ_FormBase.RemoveFile(srcBfzPath + "\\" + imgFileName)
                    If deleteOk Then
                        Return False
                    End If
                End If

                ' Only file mode reloads the logging list, because only there does the source file
                ' leave the folder.
                ShowLoggingImages()
            End If

            ReloadOKNGImageList()

            If isNG Then
                MsgBox("NG" + GetText("LoggingImageStoreMessage1") + imgFileName + vbCrLf + GetText("LoggingImageStoreMessage2"))
            Else
                MsgBox("OK" + GetText("LoggingImageStoreMessage1") + imgFileName)
            End If
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Moves the selected NG or OK image back into imageDirPath. imageFileLabel (0 for NG, 1 for
    ''' OK) and imageFileN are written before imageFileName is read, since they pick whose name
    ''' comes back. With no selection, SelectedIndices(0) throws and the Catch returns False.
    ''' </summary>
    Private Function Move2LogDir(ByVal isNG As Boolean, ByRef imgFileName As String) As Boolean
        Dim dirpath As String
        Try
            Dim imgPath As String = UnitDataS("imageDirPath")
            If isNG Then
                If ListViewNGImages.SelectedIndices(0) < 0 Then
                    Return False
                End If
                dirpath = imgPath + "\NG"

                UnitDataN("imageFileLabel") = 0
                UnitDataN("imageFileN") = ListViewNGImages.SelectedIndices(0)

            Else
                If ListViewOKImages.SelectedIndices(0) < 0 Then
                    Return False
                End If
                dirpath = imgPath + "\OK"

                UnitDataN("imageFileLabel") = 1
                UnitDataN("imageFileN") = ListViewOKImages.SelectedIndices(0)

            End If
            imgFileName = UnitDataS("imageFileName")
            ' Only the logging folder itself is checked or created here.
            If Not IsExistDirectory(imgPath) Then
                MsgBox(imgPath + " is not exist")
                Return False
            End If

            ' 存储图片
            If imgFileName.Substring(imgFileName.Length - 4, 4) = ".bfz" Then   '.bfz表示BFZ文件
                Dim moveOK As Boolean = moveBFZ(dirpath + "\" + imgFileName, imgPath + "\" + imgFileName)
                If moveOK = False Then
                    MsgBox(imgPath + "\" + imgFileName + " copy failed")
                    Return False
                End If
            Else                                                                 'ifz文件
                Dim copyOk As Integer = FZ_FormBase.FZ_FormBase.CopyFile(dirpath + "\\" + imgFileName, imgPath + "\\" + imgFileName)
                If copyOk Then
                    MsgBox(imgFileName + " copy failed")
                    Return False
                End If

                Dim deleteOk As Integer = FZ_FormBase.FZ_FormBase.RemoveFile(dirpath + "\\" + imgFileName)
                If deleteOk Then
                    Return False
                End If
            End If

            ' Checking rdoLoggingFiles runs its handler if it was not already checked, and
            ' ShowLoggingImages is then called again directly.
            ReloadOKNGImageList()
            rdoLoggingFiles.Checked = True
            ShowLoggingImages()
            MsgBox(imgPath + GetText("LoggingImageStoreMessage1") + imgFileName)

        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function


    ''' <summary>
    ''' Measures the chosen logging image and enables the NG and OK buttons. In live-log mode the
    ''' image is first saved by index to tmpDirPath\tmplate.ifz and TestMeasure reads that file; in
    ''' file mode TestMeasure reads the file in imageDirPath directly. measres holds 101 values
    ''' (indices 0 to 100). Any exception, such as no selected item in file mode, disables both
    ''' buttons and shows its message.
    ''' </summary>
    Private Sub listLoggingImages_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listLoggingImages.SelectedIndexChanged
        Try
            If UnitDataN("useLogFiles") = 0 Then
                Dim nimg As Integer = FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.LogImageNum)
                If listLoggingImages.SelectedIndex >= 0 And listLoggingImages.SelectedIndex < nimg Then
                    ' テンプレート準備
                    Dim templatePath As String = UnitDataS("tmpDirPath")
                    If Not IsExistDirectory(templatePath) Then
                        MsgBox(templatePath + " can't be created")
                        Return
                    End If
                    FZ_PanDAForm.FZ_PanDAForm.SaveImage(listLoggingImages.SelectedIndex, templatePath + "\tmplate.ifz")
                    Dim measres(100) As Integer
                    FZ_PanDAForm.FZ_PanDAForm.TestMeasure(templatePath + "\tmplate.ifz", 1, measres)
                    imgMain.Refresh()

                    DispMeasureResult()

                    btnLogImg2NG.Enabled = True
                    btnLogImg2OK.Enabled = True
                End If

            Else
                Dim loggingDir As String = UnitDataS("imageDirPath")
                Dim imgFileName As String = listLoggingImages.SelectedItem.ToString
                Dim measres(100) As Integer
                FZ_PanDAForm.FZ_PanDAForm.TestMeasure(loggingDir + "\\" + imgFileName, 1, measres)
                imgMain.Refresh()

                DispMeasureResult()

                btnLogImg2NG.Enabled = True
                btnLogImg2OK.Enabled = True
            End If
        Catch ex As Exception
            btnLogImg2NG.Enabled = False
            btnLogImg2OK.Enabled = False
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when the button is set and when it is cleared. Either way, the
    ''' list reloads only when useLogFiles is 0, and the delete button stays off in this mode.
    ''' </summary>
    Private Sub rdoLoggingImages_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoLoggingImages.CheckedChanged
        Try
            If UnitDataN("useLogFiles") = 0 Then
                ShowLoggingImages()
                btnDeleteLogImages.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reloads only when useLogFiles is 1, and enables the delete button only if the reloaded list
    ''' has items.
    ''' </summary>
    Private Sub rdoLoggingFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoLoggingFiles.CheckedChanged
        Try
            If UnitDataN("useLogFiles") = 1 Then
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

    ''' <summary>
    ''' After storing the image as NG, switches to annotation, selects the new file in the NG list,
    ''' and remeasures lastSelectedLabel and lastSelectedImageN. Exceptions end the click silently.
    ''' </summary>
    Private Sub btnLogImg2NG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogImg2NG.Click
        Dim fname As String
        Try
            fname = ""
            If StoreLoggingImage2OKorNGfolder(True, fname) Then
                ChangeTab(TAB_ANNOTATION)
                SelectOKNGImageList(True, fname)
                Dim deforder As Double
                Dim x As Integer
                Dim y As Integer
                Dim sx As Double
                Dim sy As Double
                Dim len As Double
                ' remeasure fills deforder, x, y, sx, sy and len; this handler then goes straight
                ' on to learndConditionChanged.
                Dim ret As Integer = remeasure(lastSelectedLabel, lastSelectedImageN, deforder, x, y, sx, sy, len)
                learndConditionChanged(False)

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' In additional learning mode the view returns to the learning tab. Otherwise index 0 of the
    ''' logging list is selected, which raises SelectedIndexChanged when the selection changes and
    ''' so measures that image.
    ''' </summary>
    Private Sub btnLogImg2OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogImg2OK.Click
        Try
            If additionalLearningMode Then
                Dim fname As String = ""
                If StoreLoggingImage2OKorNGfolder(False, fname) Then
                    ChangeTab(TAB_LEARNING)
                    learndConditionChanged(False)
                End If
            Else
                Dim fname As String = ""
                If StoreLoggingImage2OKorNGfolder(False, fname) Then
                    If listLoggingImages.Items.Count > 0 Then
                        listLoggingImages.SelectedIndex = 0
                    End If
                    learndConditionChanged(False)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Follows the same split as the OK button, but stores nothing.
    ''' </summary>
    Private Sub btnAnnotFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnotFinish.Click
        Try
            If additionalLearningMode Then
                ChangeTab(TAB_LEARNING)
            Else
                ChangeTab(TAB_LGGING_IMAGES)
                If listLoggingImages.Items.Count > 0 Then
                    listLoggingImages.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLogImgFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogImgFinish.Click
        ChangeTab(TAB_LEARNING)
    End Sub

    ''' <summary>
    ''' Acts only in file mode (useLogFiles 1) and after a Yes. It deletes the *.ifz and *.bmp
    ''' entries (GetFileList mode 1) and the *.bfz entries listed with mode 2, each cut at its first
    ''' backslash and joined to imageDirPath. RemoveFile results are ignored, and the list reloads
    ''' once at the end.
    ''' </summary>
    Private Sub btnDeleteLogImages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLogImages.Click
        Dim msg As String = GetText("DeleteLogImages")
        Dim ret As DialogResult = MessageBox.Show(msg, "", MessageBoxButtons.YesNo)
        If ret = Windows.Forms.DialogResult.Yes Then
            If UnitDataN("useLogFiles") = 1 Then
                Dim logDir As String = UnitDataS("imageDirPath")
                Dim lst() As String = Nothing
                FZ_FormBase.FZ_FormBase.GetFileList(Path.Combine(logDir, "*.ifz"), 1, lst)
                For Each filepath As String In lst
                    FZ_FormBase.FZ_FormBase.RemoveFile(logDir + "\" + filepath.Split("\"c)(0))
                Next
                FZ_FormBase.FZ_FormBase.GetFileList(Path.Combine(logDir, "*.bmp"), 1, lst)
                For Each filepath As String In lst
                    FZ_FormBase.FZ_FormBase.RemoveFile(logDir + "\" + filepath.Split("\"c)(0))
                Next

                'bfz 文件夹
                FZ_FormBase.FZ_FormBase.GetFileList(Path.Combine(logDir, "*.bfz"), 2, lst)
                For Each filepath As String In lst
                    FZ_FormBase.FZ_FormBase.RemoveFile(logDir + "\" + filepath.Split("\"c)(0))
                Next
                ShowLoggingImages()
            End If
        End If
    End Sub

    ''' <summary>
    ''' After a Yes and a successful deleteAllOKNGImages, InitClassifyModel is set to 0 and
    ''' additional learning mode is left. The view then returns to the logging files tab, with
    ''' learned conditions marked changed.
    ''' </summary>
    Private Sub btnDeleteImages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteImages.Click
        Dim msg As String = GetText("DeleteImages")
        Dim ret As DialogResult = MessageBox.Show(msg, "", MessageBoxButtons.YesNo)
        If ret = Windows.Forms.DialogResult.Yes Then
            If deleteAllOKNGImages() Then
                UnitDataN("InitClassifyModel") = 0
                additionalLearningMode = False
                rdoLoggingFiles.Checked = True
                ChangeTab(TAB_LGGING_IMAGES)
                learndConditionChanged(False)
            End If
        End If
    End Sub
#End Region

End Class
