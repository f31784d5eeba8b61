' Fills the NG and OK image list views from pipe-delimited strings in the shared unit-data store,
' re-measures single images and writes the results back into their rows, and maps comboboxes to
' and from augmentation and training settings. Methods talk to the store through UnitDataN and
' UnitDataS: they write imageFileLabel (0 for the NG list, 1 for the OK list) and imageFileN, then
' read or write keys for that image, so that pair is set before any per-image key is touched.
' Selection and edit positions live in lastSelectedLabel/lastSelectedImageN and
' lastEdittedLabel/lastEdittedImageN, with -1 meaning none. CheckNGImages measures every NG image
' and then clears and rebuilds both lists through UpdateImageLists.
#If Parallel_Jg = 1 Then
Imports System.Diagnostics.Process
#End If
Imports Microsoft.Win32
Imports System.Drawing


Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm


#Region "イメージリスト操作"

    ''' <summary>
    ''' Appends rows and never clears the lists itself, so callers such as CheckNGImages clear them
    ''' first. The first column is the empty item text, so subitem 1 is the mode. An NG row then
    ''' holds 2 name, 3 max score, 4 NG score, 5 non-NG score, 6 area kind, 7 predicted kind, 8
    ''' check kind and 9 contour distance. An OK row holds 2 name, 3 max score, 4 area kind and 5
    ''' predicted kind. dispDefect writes to these same indices.
    ''' </summary>
    Public Sub UpdateImageLists(ByVal NGs As Boolean, ByVal OKs As Boolean)
        Dim sw As New Stopwatch
        sw.Start()

        If NGs Then
            ListViewNGImages.BeginUpdate()

            ' Each split array is indexed from 0 to cnt-1, so every string must have at least
            ' NGDataCnt fields. The all* strings are read right after imageFileLabel is set to 0,
            ' and the OK branch reads the same keys after setting it to 1.
            Dim cnt As Integer = UnitDataN("NGDataCnt")
            UnitDataN("imageFileLabel") = 0
            Dim allImageFileName As String() = UnitDataS("allImageFileName").Split("|")
            Dim allImageFileMode As String() = UnitDataS("allImageFileMode").Split("|")
            Dim allImageFileMaxScore As String() = UnitDataS("allImageFileMaxScore").Split("|")
            Dim allImageFilePredictedlael As String() = UnitDataS("allImageFilePredictedlael").Split("|")
            Dim allImageFileDefAreaKind As String() = UnitDataS("allImageFileDefAreaKind").Split("|")
            Dim allImageFilePredictedDefKind As String() = UnitDataS("allImageFilePredictedDefKind").Split("|")
            Dim allImageFileChkDefectKind As String() = UnitDataS("allImageFileChkDefectKind").Split("|")
            Dim allImageFileDefectlessNg As String() = UnitDataS("allImageFileDefectlessNg").Split("|")
            Dim allImageFileNGScore As String() = UnitDataS("allImageFileNGScore").Split("|")
            Dim allImageFileNonNGScore As String() = UnitDataS("allImageFileNonNGScore").Split("|")
            Dim allImageFileContourDist As String() = UnitDataS("allImageFileContourDist").Split("|")
            For i As Integer = 0 To cnt - 1
                Dim item As New ListViewItem()
                item.SubItems.Add(allImageFileMode(i))
                item.SubItems.Add(allImageFileName(i))
                item.SubItems.Add(allImageFileMaxScore(i))
                item.SubItems.Add(allImageFileNGScore(i))
                item.SubItems.Add(allImageFileNonNGScore(i))
                item.SubItems.Add(allImageFileDefAreaKind(i))
                item.SubItems.Add(allImageFilePredictedDefKind(i))
                item.SubItems.Add(allImageFileChkDefectKind(i))
                item.SubItems.Add(allImageFileContourDist(i))

                ' The predicted label picks the text colour: "0" gives red, "1" gives black, and
                ' any other text gives gray.
                If allImageFilePredictedlael(i) = "0" Then
                    item.ForeColor = Color.Red
                ElseIf allImageFilePredictedlael(i) = "1" Then
                    item.ForeColor = Color.Black
                Else
                    item.ForeColor = Color.Gray
                End If
                ' Only the field "1" marks a defectless NG row. changeSelectedListColor keeps this
                ' background when it recolours the list.
                If allImageFileDefectlessNg(i) = "1" Then
                    item.BackColor = IMAGELIST_DEFECTLESS_NG_COLOR
                End If
                ListViewNGImages.Items.Add(item)
            Next

            ListViewNGImages.EndUpdate()
            Dim defectlessNgCount As Double
            If GetUnitData("cntDefectlessNgImage", defectlessNgCount) = 0 And defectlessNgCount > 0 Then
                ' The same text goes into the label and the group box title, for example
                ' "<lblNGimages text> : 12".
                lblNGCnt.Text = GetText("lblNGimages") & " : " & UnitDataN("NGDataCnt").ToString()
                grpNGImages.TitleText = lblNGCnt.Text
            Else
                lblNGCnt.Text = GetText("lblNGimages") & " : " & UnitDataN("NGDataCnt").ToString()
                grpNGImages.TitleText = lblNGCnt.Text
            End If
        End If

        If OKs Then
            Dim cnt As Integer = UnitDataN("OKDataCnt")
            ListViewOKImages.BeginUpdate()
            UnitDataN("imageFileLabel") = 1
            Dim allImageFileName As String() = UnitDataS("allImageFileName").Split("|")
            Dim allImageFileMode As String() = UnitDataS("allImageFileMode").Split("|")
            Dim allImageFileMaxScore As String() = UnitDataS("allImageFileMaxScore").Split("|")
            Dim allImageFilePredictedlael As String() = UnitDataS("allImageFilePredictedlael").Split("|")
            Dim allImageFileDefAreaKind As String() = UnitDataS("allImageFileDefAreaKind").Split("|")
            Dim allImageFilePredictedDefKind As String() = UnitDataS("allImageFilePredictedDefKind").Split("|")

            For i As Integer = 0 To cnt - 1
                Dim item As New ListViewItem()
                item.SubItems.Add(allImageFileMode(i))
                item.SubItems.Add(allImageFileName(i))
                item.SubItems.Add(allImageFileMaxScore(i))
                item.SubItems.Add(allImageFileDefAreaKind(i))
                item.SubItems.Add(allImageFilePredictedDefKind(i))
                If allImageFilePredictedlael(i) = "0" Then
                    item.ForeColor = Color.Red
                ElseIf allImageFilePredictedlael(i) = "1" Then
                    item.ForeColor = Color.Black
                Else
                    item.ForeColor = Color.Gray
                End If
                ListViewOKImages.Items.Add(item)
            Next
            ListViewOKImages.EndUpdate()
            lblOKCnt.Text = GetText("lblOKimages") & " : " & UnitDataN("OKDataCnt").ToString()
            grpOKImages.TitleText = lblOKCnt.Text
        End If

        sw.Stop()
        ' The rows were just rebuilt, so the old selection is dropped. checkLastSelectedImage
        ' returns False until a new row is selected.
        lastSelectedLabel = -1
        lastSelectedImageN = -1
    End Sub


    ''' <summary>
    ''' 修正した画像を保存
    ''' </summary>
    ''' <returns>保存確認した後の2値化モード(学習画像を修正しないと保存しない設定の場合、1以外(=0)になる)</returns>
    ''' <remarks></remarks>
    Private Function SaveEdittedAnootImg(Optional ByVal force As Boolean = False) As Integer
        Dim maxScore As Double
        Dim predDefKind As Integer
        ' Without force, the method returns 0 when either edit marker is -1. With force, it goes
        ' on with the current markers even if they are -1.
        If Not force AndAlso (lastEdittedLabel = -1 Or lastEdittedImageN = -1) Then
            Return 0
        End If
        UnitDataN("imageFileLabel") = lastEdittedLabel
        UnitDataN("imageFileN") = lastEdittedImageN

        ' A nonzero annotImage2DefArea is returned as it is, and the save is skipped.
        Dim ret As Integer = UnitDataN("annotImage2DefArea")
        If ret = 0 Then
            ret = UnitDataN("saveOrgAnnotImage")
            ' Only a zero result from saveOrgAnnotImage redraws the main image, refreshes the
            ' edited row and reports the changed learning condition.
            If ret = 0 Then
                imgMain.Refresh()
                dispDefect(lastEdittedLabel, lastEdittedImageN, UnitDataN("DefectN"))
                learndConditionChanged(False)
            End If
            ' The write-error flag is checked whatever saveOrgAnnotImage returned. On error the
            ' image is re-measured and annotImage2DefArea is read again, and that value becomes
            ' the return value.
            If UnitDataN("checkFileWriteError") <> 0 Then
                MsgBox(GetText("FileWriteError"))
                remeasure(lastEdittedLabel, lastEdittedImageN, maxScore, predDefKind)
                ret = UnitDataN("annotImage2DefArea")
            End If
        End If

        ' The markers are cleared on every path past the early return, so a second call with no
        ' new edit returns 0 unless forced.
        lastEdittedLabel = -1
        lastEdittedImageN = -1
        Return ret
    End Function

    ''' <summary>
    ''' No return type is declared, so the result is an Object. It is False for a negative label or
    ''' index, 0 when TestMeasure fails, and otherwise -1, 1 or 0 from the predicted label. Optional
    ''' ByRef outputs that the caller leaves out are simply dropped.
    ''' </summary>
    Public Function remeasure(ByVal label As Integer, ByVal n As Integer, ByRef maxScore As Double, ByRef predDefKind As Integer, _
                              Optional ByRef vrdyDefKind As Integer = 1, Optional ByRef ngScore As Double = 0, _
                              Optional ByRef nonNgScore As Double = 0, Optional ByRef contourDist As Double = 0)
        If label < 0 Or n < 0 Then
            Return False
        End If

        UnitDataN("imageFileLabel") = label
        UnitDataN("imageFileN") = n

        Dim pathname As String = UnitDataS("imageFilePathName")

        ' Single re-measures use mode 2, while CheckNGImages uses mode 3 for its whole-list check.
        UnitDataN("measureFromUI") = 2        'デフォルトの赤線固定スコア
        ' The array has 101 elements (indices 0 to 100) and is passed to TestMeasure.
        Dim rectN(100) As Integer
        Dim err As Integer = FZ_PanDAForm.FZ_PanDAForm.TestMeasure(pathname, 1, rectN)
        If err <> 0 Then
            ' A JG value of -12 gets the out-of-memory message. Any other failure shows a generic
            ' error.
            If UnitDataN("JG") = -12 Then
                MsgBox(GetText("RunOutOfMemory"))
            Else
                MsgBox("error: TestMeasure")
            End If
            Return 0
        End If

        maxScore = UnitDataN("maxScore")
        predDefKind = UnitDataN("def0Class")
        vrdyDefKind = UnitDataN("chkDefectKind")
        ngScore = UnitDataN("ngScore")
        nonNgScore = UnitDataN("nonNgScore")
        contourDist = UnitDataN("contourDist")

        ' The result maps predicted label 0 to -1 and 1 to 1, and anything else stays 0. For
        ' example, a stored predicted label of 0 makes remeasure return -1.
        Dim pl As Integer = 0
        If UnitDataN("imageFilePredictedlael") = 0 Then
            pl = -1
        ElseIf UnitDataN("imageFilePredictedlael") = 1 Then
            pl = 1
        End If
        DispMeasureResult()

        If tcNormal.SelectedIndex = TAB_ANNOTATION Or tcNormal.SelectedIndex = TAB_LEARNING Then
            UnitDataN("imageFileLabel") = label
            UnitDataN("imageFileN") = n
            Dim mode As Integer = CInt(UnitDataN("overlayAnnotImage"))
        End If
        Return pl
    End Function
    ''' <summary>
    ''' Selects the image and returns its mode. setMode selects the same way and then writes the
    ''' mode.
    ''' </summary>
    Private Function getMode(ByVal label As Integer, ByVal n As Integer) As Integer
        UnitDataN("imageFileLabel") = label
        UnitDataN("imageFileN") = n
        Return UnitDataN("imageFileMode")
    End Function

    Private Sub setMode(ByVal label As Integer, ByVal n As Integer, ByVal mode As Integer)
        UnitDataN("imageFileLabel") = label
        UnitDataN("imageFileN") = n
        UnitDataN("imageFileMode") = mode
    End Sub

    ''' <summary>
    ''' Refreshes one existing row after a measurement or edit, using the column layout built by
    ''' UpdateImageLists. n must be a valid row index. Any exception is caught and ignored, and
    ''' DisableSetDefect is still reset afterwards.
    ''' </summary>
    Private Sub dispDefect(ByVal label As Integer, ByVal n As Integer, ByVal defectN As Integer)
        DisableSetDefect = True
        Try
            UnitDataN("imageFileLabel") = label
            UnitDataN("imageFileN") = n
            UnitDataN("defectN") = defectN
            If label = 0 Then
                ListViewNGImages.Items(n).SubItems(4).Text = UnitDataN("imageFileNgScore").ToString("0.000")
                ' A non-NG score above scoreThresh shows as a marker with the score, for example
                ' 0.7341 becomes "x (0.734)". Otherwise the cell is blanked.
                If UnitDataN("imageFileNonNgScore") > UnitDataN("scoreThresh") Then
                    ListViewNGImages.Items(n).SubItems.Item(5).Text = "x (" & UnitDataN("imageFileNonNgScore").ToString("0.000") & ")"
                Else
                    ListViewNGImages.Items(n).SubItems.Item(5).Text = "  "
                End If
                ListViewNGImages.Items(n).SubItems(6).Text = UnitDataS("DefectAreaKindStr")
                ' When defect-kind classification is off, columns 7 and 8 are blanked. When it is
                ' on, column 8 shows "x" only when chkDefectKind is 0.
                If UnitDataN("classifyDefKind") <> 0 Then
                    ListViewNGImages.Items(n).SubItems(7).Text = UnitDataS("imageFilePredictedDefKind")
                    If UnitDataN("chkDefectKind") <> 0 Then
                        ListViewNGImages.Items(n).SubItems(8).Text = " "
                    Else
                        ListViewNGImages.Items(n).SubItems(8).Text = "x"
                    End If
                    ' This only sets the defectless background and never clears it, so a row that
                    ' stops being defectless keeps its colour here.
                    If 1 = UnitDataN("imageFileDefectlessNg") Then
                        ListViewNGImages.Items(n).BackColor = IMAGELIST_DEFECTLESS_NG_COLOR
                    End If
                Else
                    ListViewNGImages.Items(n).SubItems(7).Text = " "
                    ListViewNGImages.Items(n).SubItems(8).Text = " "
                End If
                ListViewNGImages.Items(n).SubItems(9).Text = UnitDataN("imageFileContourDist").ToString("0.000")
            Else
                ListViewOKImages.Items(n).SubItems(4).Text = UnitDataS("DefectAreaKindStr")
                If UnitDataN("classifyDefKind") <> 0 Then
                    ListViewOKImages.Items(n).SubItems(5).Text = UnitDataS("imageFilePredictedDefKind")
                Else
                    ListViewOKImages.Items(n).SubItems(5).Text = " "
                End If
            End If
        Catch ex As Exception

        End Try
        DisableSetDefect = False

    End Sub

    ''' <summary>
    ''' 測定結果(スコア、欠陥位置)を表示
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DispMeasureResult()
        ' Shows the stored score with three decimals, for example 0.12345 becomes "0.123".
        lblScore.Text = UnitDataN("score").ToString("0.000")
    End Sub

    ''' <summary>
    ''' Returns True only when the label is 0 or 1 and the index lies inside that list's current
    ''' item count.
    ''' </summary>
    Private Function checkLastSelectedImage() As Boolean
        If lastSelectedLabel = 0 Then
            If lastSelectedImageN < 0 Or ListViewNGImages.Items.Count <= lastSelectedImageN Then
                Return False
            End If
        ElseIf lastSelectedLabel = 1 Then
            If lastSelectedImageN < 0 Or ListViewOKImages.Items.Count <= lastSelectedImageN Then
                Return False
            End If
        Else
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Resets every row to the normal colour except defectless-NG and edge-NG rows, then highlights
    ''' the focused row unless it has one of those colours. The list must have a focused item.
    ''' </summary>
    Private Sub changeSelectedListColor(ByRef listview As ListView)
        For Each itm As ListViewItem In listview.Items
            If itm.BackColor <> IMAGELIST_DEFECTLESS_NG_COLOR And itm.BackColor <> IMAGELIST_EDGE_NG_COLOR Then
                itm.BackColor = IMAGELIST_NORMAL_COLOR
            End If
        Next
        If listview.FocusedItem.BackColor <> IMAGELIST_DEFECTLESS_NG_COLOR And listview.FocusedItem.BackColor <> IMAGELIST_EDGE_NG_COLOR Then
            listview.FocusedItem.BackColor = IMAGELIST_SELECTED_COLOR
        End If
    End Sub

#End Region

#Region "測定27"

    ''' <summary>
    ''' Chooses the overlay number for the main image from the active tab and its checkbox:
    ''' annotation gives 42 or 0, learning gives 11 or 1, logging gives 10 or 1, and output
    ''' parameters gives &amp;H32 (50). noDrawBoxAnnot forces 0. The image is redrawn in every case.
    ''' </summary>
    Public Sub setDispMainImageSubNo(Optional ByVal noDrawBoxAnnot As Boolean = False)
        If noDrawBoxAnnot Then
            imgMain.subNo = 0
        Else
            Select Case tcNormal.SelectedIndex
                Case TAB_ANNOTATION
                    If chkShowAnnotImg.Checked Then
                        imgMain.subNo = 42
                    Else
                        imgMain.subNo = 0
                    End If
                Case TAB_LEARNING
                    If chkDispScoreImage.Checked Then
                        imgMain.subNo = 11
                    Else
                        imgMain.subNo = 1
                    End If
                Case TAB_LGGING_IMAGES
                    If chkDispScoreImage.Checked Then
                        imgMain.subNo = 10
                    Else
                        imgMain.subNo = 1
                    End If
                Case TAB_OUTPARAMS
                    imgMain.subNo = &H32
                Case Else
                    imgMain.subNo = 0
            End Select
        End If
        imgMain.Refresh()
    End Sub

    Public Sub setWindowSize()
        ' This value starts at 0, so the controls change only when GetUnitData puts exactly 1 into
        ' it. A nonzero result from reading InitParams stops before any control is touched.
        Dim setwinsizeAuto As Double
        GetUnitData("setWinsizeAuto", setwinsizeAuto)
        If setwinsizeAuto = 1 Then
            Dim d As Double
            If GetUnitData("InitParams", d) <> 0 Then
                Exit Sub
            End If
            valWinW.Value = UnitDataN("WinW")
            valwinH.Value = UnitDataN("WinH")
            valSplNGX.Value = UnitDataN("trainNGResolutionX")
            valSplNGY.Value = UnitDataN("trainNGResolutionY")
            valSplOKX.Value = UnitDataN("trainOKResolutionX")
            valSplOKY.Value = UnitDataN("trainOKResolutionY")
            valSplX.Value = UnitDataN("inspectResolutionX")
            valSplY.Value = UnitDataN("inspectResolutionY")
        End If
    End Sub

    ''' <summary>
    ''' InitClassifyModel is zeroed unless the caller opts out. DisableSetDefect stays True for as
    ''' long as the modal LoadForm is open.
    ''' </summary>
    Private Sub loadAllImages(Optional ByVal initModel As Boolean = True)
        If initModel Then
            UnitDataN("InitClassifyModel") = 0
        End If
        DisableSetDefect = True
        Dim dlg As New LoadForm(Me)
        dlg.ShowDialog()
        DisableSetDefect = False
    End Sub

#End Region

    ''' <summary>
    ''' Any range and increment both at 15 or less map to index 0, 90/45 maps to 1, and 90/90 maps
    ''' to 2. Everything else, for example 45/30, maps to the custom index 3.
    ''' </summary>
    Private Sub setRotCombobox()
        If UnitDataN("aug_param_def_rotRgn") <= 15 And UnitDataN("aug_param_def_rotInc") <= 15 Then
            comboRotate.SelectedIndex = 0
        ElseIf UnitDataN("aug_param_def_rotRgn") = 90 And UnitDataN("aug_param_def_rotInc") = 45 Then
            comboRotate.SelectedIndex = 1
        ElseIf UnitDataN("aug_param_def_rotRgn") = 90 And UnitDataN("aug_param_def_rotInc") = 90 Then
            comboRotate.SelectedIndex = 2
        Else
            comboRotate.SelectedIndex = 3
        End If
    End Sub
    ''' <summary>
    ''' This is the inverse of setRotCombobox for indices 0 to 2 only, and index 3 leaves the stored
    ''' values and controls unchanged. Index 0 always writes 15/15, so a stored 10/5 shown as index
    ''' 0 becomes 15/15 once this runs.
    ''' </summary>
    Private Sub setRotValue()
        If comboRotate.SelectedIndex = 0 Then
            UnitDataN("aug_param_def_rotRgn") = 15
            UnitDataN("aug_param_def_rotInc") = 15
            valDefRotRgn.Value = 15
            valDefRotInc.Value = 15
        ElseIf comboRotate.SelectedIndex = 1 Then
            UnitDataN("aug_param_def_rotRgn") = 90
            UnitDataN("aug_param_def_rotInc") = 45
            valDefRotRgn.Value = 90
            valDefRotInc.Value = 45
        ElseIf comboRotate.SelectedIndex = 2 Then
            UnitDataN("aug_param_def_rotRgn") = 90
            UnitDataN("aug_param_def_rotInc") = 90
            valDefRotRgn.Value = 90
            valDefRotInc.Value = 90
        End If
    End Sub

    Private Sub setReductionCombobox()
        ' Only a reduction of exactly 4 selects index 1. Every other value shows index 0.
        If UnitDataN("reduction") = 4 Then
            cmbReduction.SelectedIndex = 1
        Else
            cmbReduction.SelectedIndex = 0
        End If
    End Sub

    Private Sub setNgTrainModeCombobox()
        ' A negative FPR threshold is tested first, so it gives index 2 whatever the train rate
        ' is. Otherwise a rate of exactly 1 gives index 1.
        If UnitDataN("activeLearnFPRThresh") < 0 Then
            comboNgTrainMode.SelectedIndex = 2
        ElseIf 1 = UnitDataN("activeLearnMaxTrainRate") Then
            comboNgTrainMode.SelectedIndex = 1  '全て
        Else
            comboNgTrainMode.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' The pairs written here (-1/0.5, 0/1, 0/0.5) read back through setNgTrainModeCombobox as the
    ''' same index.
    ''' </summary>
    Private Sub setNgTrainModeValue()
        If comboNgTrainMode.SelectedIndex = 2 Then
            UnitDataN("activeLearnFPRThresh") = -1
            UnitDataN("activeLearnMaxTrainRate") = 0.5
        ElseIf comboNgTrainMode.SelectedIndex = 1 Then
            UnitDataN("activeLearnFPRThresh") = 0
            UnitDataN("activeLearnMaxTrainRate") = 1
        Else
            UnitDataN("activeLearnFPRThresh") = 0
            UnitDataN("activeLearnMaxTrainRate") = 0.5
        End If
    End Sub

    ''' <summary>
    ''' Measures every NG image in order. TestMeasure's return code is ignored here, and only JG is
    ''' checked. JG 0 or -12 shows a message, resets DisableSetDefect and returns False at once,
    ''' leaving the lists as they were.
    ''' </summary>
    Public Function CheckNGImages() As Boolean

        'NG画像のチェックをする
        DisableSetDefect = True
        For i As Integer = 0 To UnitDataN("NGDataCnt") - 1
            UnitDataN("imageFileLabel") = 0
            UnitDataN("imageFileN") = i
            UnitDataN("measureFromUI") = 3        'デフォルトの赤線固定スコア(チェック時は全測定対象)
            Dim rectN(100) As Integer
            Dim pathname As String = UnitDataS("imageFilePathName")
            Dim err As Integer = FZ_PanDAForm.FZ_PanDAForm.TestMeasure(pathname, 1, rectN)
            If UnitDataN("JG") = 0 Then
                MsgBox(GetText("MeasureProcSkipped"))
                DisableSetDefect = False
                CheckNGImages = False
                Exit Function
            End If
            If UnitDataN("JG") = -12 Then
                MsgBox(GetText("RunOutOfMemory"))
                DisableSetDefect = False
                CheckNGImages = False
                Exit Function
            End If
        Next
        DisableSetDefect = False
        Dim dbDefectlessNgImage As Double
        ' When defectless NG images exist, the user sees their count truncated to a whole number.
        ' "No" rebuilds both lists and returns False. With "Yes", at least two other NG images
        ' must remain, so 5 NG images with 4 defectless gives 1, which shows a message, rebuilds
        ' and returns False. "Yes" with enough images returns True without rebuilding.
        If GetUnitData("cntDefectlessNgImage", dbDefectlessNgImage) = 0 And dbDefectlessNgImage > 0 Then
            Dim iRes As Integer = MessageBox.Show(Int(dbDefectlessNgImage).ToString & GetText("InvaridDefectMessage"), "", MessageBoxButtons.YesNo)
            If iRes = DialogResult.No Then
                ListViewNGImages.Items.Clear()
                ListViewOKImages.Items.Clear()
                UpdateImageLists(True, True)
                CheckNGImages = False
                Exit Function
            ElseIf UnitDataN("NGDataCnt") - dbDefectlessNgImage < 2 Then
                MsgBox(GetText("NoOKNGImageMessage"))
                ListViewNGImages.Items.Clear()
                ListViewOKImages.Items.Clear()
                UpdateImageLists(True, True)
                CheckNGImages = False
                Exit Function
            End If
        Else
            ' With no defectless images, or when the count cannot be read, both lists are cleared
            ' and rebuilt before returning True.
            ListViewNGImages.Items.Clear()
            ListViewOKImages.Items.Clear()
            UpdateImageLists(True, True)
        End If
        CheckNGImages = True
    End Function

    ''' <summary>
    ''' The list is cleared before BeginUpdate. Any exception inside the Try is ignored, which skips
    ''' the rest of the filling and the button updates, but EndUpdate still runs.
    ''' </summary>
    Private Sub ShowLoggingImages()
        listLoggingImages.Items.Clear()

        listLoggingImages.BeginUpdate()
        Try
            If 0 = UnitDataN("useLogFiles") Then
                ' When log files are not used, the entries are labels only, capped at
                ' DATA_CNT_MAX. For example, a count of 3 gives "Latest measured", "1 times ago"
                ' and "2 times ago". The folder browser is disabled in this mode.
                Dim logImageCount As Integer = FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.LogImages)
                If logImageCount > 0 Then
                    Dim number As Integer = logImageCount
                    If number > DATA_CNT_MAX Then
                        number = DATA_CNT_MAX
                    End If

                    For nn As Integer = 0 To number - 1
                        If (nn = 0) Then
                            listLoggingImages.Items.Add("Latest measured")
                        Else
                            listLoggingImages.Items.Add(nn.ToString & " times ago")
                        End If
                    Next
                End If
                ImageFolderBrowser.Enabled = False
            Else
                Dim imageDirPath As String = UnitDataS("imageDirPath")
                Dim files As String() = Nothing
                ' .ifz, .bmp and .bfz files are listed in that order, with the .bfz call passing 2
                ' instead of 1. The cap on DATA_CNT_MAX counts all three types together, so later
                ' types may add nothing.
                Dim nn = FZ_FormBase.FZ_FormBase.GetFileList(System.IO.Path.Combine(imageDirPath, "*.ifz"), 1, files)
                For Each lfile As String In files
                    If listLoggingImages.Items.Count < DATA_CNT_MAX Then
                        ' Each entry keeps only the text before the first backslash of the
                        ' returned name.
                        listLoggingImages.Items.Add(lfile.Split("\")(0))
                    End If
                Next
                nn = FZ_FormBase.FZ_FormBase.GetFileList(System.IO.Path.Combine(imageDirPath, "*.bmp"), 1, files)
                For Each lfile As String In files
                    If listLoggingImages.Items.Count < DATA_CNT_MAX Then
                        listLoggingImages.Items.Add(lfile.Split("\")(0))
                    End If
                Next
                nn = FZ_FormBase.FZ_FormBase.GetFileList(System.IO.Path.Combine(imageDirPath, "*.bfz"), 2, files)
                For Each lfile As String In files
                    If listLoggingImages.Items.Count < DATA_CNT_MAX Then
                        listLoggingImages.Items.Add(lfile.Split("\")(0))
                    End If
                Next

                ImageFolderBrowser.Enabled = True
            End If

            ' The transfer and delete buttons are enabled only when at least one entry was listed.
            If listLoggingImages.Items.Count > 0 Then
                btnLogImg2NG.Enabled = True
                btnLogImg2OK.Enabled = True
                btnDeleteLogImages.Enabled = True
            Else
                btnLogImg2NG.Enabled = False
                btnLogImg2OK.Enabled = False
                btnDeleteLogImages.Enabled = False
            End If
        Catch ex As Exception

        End Try

        listLoggingImages.EndUpdate()
    End Sub

End Class
