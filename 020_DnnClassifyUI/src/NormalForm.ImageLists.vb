' Fills the form's NG image list from pipe-separated strings held in unit data, and re-measures
' one selected image to refresh its row. UpdateImageLists rebuilds every row. SaveLabelData
' records the selected index, saves the labels, then passes the results of remeasure to
' dispRemeasureResult2List to update the focused row. Several methods write
' UnitDataN("imageFileN") before reading per-image keys, so that index acts as a shared selector
' and must be set first. setDispMainImageSubNo picks the main image's subNo from the active tab
' and check boxes.
Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    Public Sub UpdateImageLists()
        Dim sw As New Stopwatch
        sw.Start()

        ListViewNGImages.BeginUpdate()
        ListViewNGImages.Items.Clear()
        ' Each split array is indexed from 0 to n-1, so each must hold at least NGDataCnt fields;
        ' a shorter string throws IndexOutOfRangeException inside the loop.
        Dim n = CInt(UnitDataN("NGDataCnt"))
        Dim fileNames = UnitDataS("allImageFileName").Split("|"c)
        Dim modes = UnitDataS("allImageFileMode").Split("|"c)
        Dim defAreaKinds = UnitDataS("allImageFileDefAreaKind").Split("|"c)
        Dim predDefKinds = UnitDataS("allImageFilePredictedDefKind").Split("|"c)
        Dim chkDefectKinds = UnitDataS("allImageFileChkDefectKind").Split("|"c)
        Dim defectlessNgs = UnitDataS("allImageFileDefectlessNg").Split("|"c)
        Dim gtDefKindScores = UnitDataS("allImageFileGTDefKindScore").Split("|"c)
        Dim defKindScores = UnitDataS("allImageFileDefKindScore").Split("|"c)

        Dim defectlessNgPtrnImgN As Double
        For i = 0 To n - 1
            ' The item text stays empty, so the sub-item indexes are 1 mode, 2 file name, 3 area
            ' kind, 4 predicted kind, 5 check mark, 6 GT score and 7 score;
            ' dispRemeasureResult2List relies on indexes 3 to 5.
            Dim item = New ListViewItem
            item.SubItems.Add(modes(i))
            item.SubItems.Add(fileNames(i))
            item.SubItems.Add(defAreaKinds(i))
            item.SubItems.Add(predDefKinds(i))
            item.SubItems.Add(chkDefectKinds(i))
            item.SubItems.Add(gtDefKindScores(i))
            item.SubItems.Add(defKindScores(i))
            ' This is an exact string compare, and gray takes precedence: a row with score "0.000"
            ' and check "x" is gray, not red.
            If defKindScores(i) = "0.000" Then
                item.ForeColor = Color.Gray
            Else
                If chkDefectKinds(i) = "x" Then
                    item.ForeColor = Color.Red
                Else
                    item.ForeColor = Color.Black
                End If
            End If
            ' The back colour is set apart from the fore colour, so a defectless NG row can also
            ' be gray, red or black text.
            If defectlessNgs(i) = "1" Then
                item.BackColor = IMAGELIST_DEFECTLESS_NG_COLOR
            End If
            ListViewNGImages.Items.Add(item)

        Next
        ListViewNGImages.EndUpdate()

        ' Both branches build the same text, for example "<lblNGimages text> : 25", and copy it to
        ' the group title.
        If GetUnitData("cntDefectlessNgImage", defectlessNgPtrnImgN) = 0 And defectlessNgPtrnImgN > 0 Then
            lblNGCnt.Text = GetText("lblNGimages") + " : " + UnitDataN("NGDataCnt").ToString
            grpNGImages.TitleText = lblNGCnt.Text
        Else
            lblNGCnt.Text = GetText("lblNGimages") + " : " + UnitDataN("NGDataCnt").ToString
            grpNGImages.TitleText = lblNGCnt.Text
        End If

        sw.Stop()

        ' The rows were just rebuilt, so any earlier selection index no longer matches a focused
        ' row.
        Me.lastSelectedImageN = -1
    End Sub
    Private Function SaveLabelData(Optional force As Boolean = False) As Integer
        ' Selects the image whose labels are saved; the value read from saveLabelData becomes this
        ' function's return code, not the result of remeasure.
        UnitDataN("imageFileN") = lastSelectedImageN

        SaveLabelData = CInt(UnitDataN("saveLabelData"))
        If SaveLabelData = 0 Then
            '// 画像読み込み画面を抜ける／閉じる際に、SaveUnitDatasRangeメソッドが実行されるため、
            '// その場で定義変更の確認をする
            learndConditionChanged(False)
        End If


        Dim predictedDefKind As Integer
        Dim vrfyDefKind As Integer
        Dim gtDefKind As Integer
        Dim predDefKindScore As Double
        ' The measured values come back through ByRef arguments and only update the currently
        ' focused row.
        remeasure(lastSelectedImageN, predictedDefKind, vrfyDefKind, predDefKindScore, gtDefKind)
        dispRemeasureResult2List(predictedDefKind, vrfyDefKind, predDefKindScore, gtDefKind)

    End Function
    ''' <summary>
    ''' On a nonzero TestMeasure result it shows a message and returns 0, leaving the ByRef outputs
    ''' unchanged; on success it returns JG.
    ''' </summary>
    Function remeasure(ByVal n As Integer, ByRef predDefKind As Integer, ByRef vrdyDefKind As Integer, ByRef predDefKindScore As Double, ByRef gtDefKind As Integer)
        UnitDataN("imageFileN") = n


        Dim fileName = UnitDataS("imageFilePathName")
        UnitDataN("measureFromUI") = 2 ' update
        ' VB bounds are inclusive, so this buffer holds 101 entries.
        Dim ResultClass(100) As Integer
        If FZ_PanDAForm.FZ_PanDAForm.TestMeasure(fileName, 1, ResultClass) <> 0 Then
            If (UnitDataN("JG") = -12) Then
                MsgBox(GetText("RunOutOfMemory"))
            Else
                MsgBox("error: TestMeasure")
            End If
            remeasure = 0
        Else
            predDefKind = CInt(UnitDataN("def0Class"))
            vrdyDefKind = CInt(UnitDataN("chkDefectKind"))
            predDefKindScore = UnitDataN("imageFilePredDefKindSoore")
            gtDefKind = CInt(UnitDataN("imageFileGTDefKind"))

            If tcNormal.SelectedIndex = TAB_ANNOTATION Or tcNormal.SelectedIndex = TAB_LEARNING Then
                UnitDataN("imageFileN") = n
                Dim overlayAnnotImage = CInt(UnitDataN("overlayAnnotImage"))
            End If
            remeasure = UnitDataN("JG")
        End If
    End Function

    Private Function getMode(ByVal n As Integer) As Integer
        UnitDataN("imageFileN") = n
        getMode = CInt(UnitDataN("imageFileMode"))
    End Function

    Private Sub dispRemeasureResult2List(ByVal predictedDefKind As Integer, ByVal vrfyDefKind As Integer, ByVal predDefKindScore As Double, ByVal gtDefKind As Integer)
        ' Every step uses FocusedItem, and the empty Catch swallows any failure, such as no
        ' focused row, which can leave the row partly updated.
        Try
            ListViewNGImages.FocusedItem.SubItems.Item(4).Text = UnitDataS("imageFilePredictedDefKind") 'defKind

            ' Order matters: a zero score shows gray with a blank check column even when
            ' verification failed; otherwise vrfyDefKind 1 is black and any other value is red
            ' with "x".
            If predDefKindScore = 0 Then
                ListViewNGImages.FocusedItem.ForeColor = Color.Gray
                ListViewNGImages.FocusedItem.SubItems.Item(5).Text = " "
            ElseIf vrfyDefKind = 1 Then
                ListViewNGImages.FocusedItem.ForeColor = Color.Black
                ListViewNGImages.FocusedItem.SubItems.Item(5).Text = " "
            Else
                ListViewNGImages.FocusedItem.ForeColor = Color.Red
                ListViewNGImages.FocusedItem.SubItems.Item(5).Text = "x"
            End If

            ' Only rows that are not defectless NG get gtDefKind written into column 3; defectless
            ' rows get only the back colour.
            If (1 = UnitDataN("imageFileDefectlessNg")) Then
                ListViewNGImages.FocusedItem.BackColor = IMAGELIST_DEFECTLESS_NG_COLOR
            Else
                ListViewNGImages.FocusedItem.SubItems(3).Text = gtDefKind.ToString
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Rows marked with the defectless or edge NG colour keep it, both when resetting and when
    ''' highlighting the focused row.
    ''' </summary>
    Private Sub changeSelectedListColor(ByRef listview As ListView)
        For Each item As ListViewItem In listview.Items
            If item.BackColor <> IMAGELIST_DEFECTLESS_NG_COLOR And item.BackColor <> IMAGELIST_EDGE_NG_COLOR Then
                item.BackColor = IMAGELIST_NORMAL_COLOR
            End If
        Next
        If listview.FocusedItem.BackColor <> IMAGELIST_DEFECTLESS_NG_COLOR And listview.FocusedItem.BackColor <> IMAGELIST_EDGE_NG_COLOR Then
            listview.FocusedItem.BackColor = IMAGELIST_SELECTED_COLOR
        End If
    End Sub
    ''' <summary>
    ''' noDrawBoxAnnot forces subNo 0. Otherwise the annotation tab gives 42 or 0, the learning tab
    ''' 11 or 1, the logging tab 10 or 1, and any other tab 0.
    ''' </summary>
    Sub setDispMainImageSubNo(Optional ByVal noDrawBoxAnnot As Boolean = False)
        If noDrawBoxAnnot Then
            imgMain.subNo = 0
        Else
            Dim tabIndex = tcNormal.SelectedIndex
            If tabIndex = TAB_ANNOTATION Then
                If chkShowAnnotImg.Checked Then
                    imgMain.subNo = 42
                Else
                    imgMain.subNo = 0
                End If
            ElseIf tabIndex = TAB_LEARNING Then
                If chkDispScoreImage.Checked Then
                    imgMain.subNo = 11
                Else
                    imgMain.subNo = 1
                End If
            ElseIf tabIndex = TAB_LGGING_IMAGES Then
                If chkDispScoreImage.Checked Then
                    imgMain.subNo = 10
                Else
                    imgMain.subNo = 1
                End If
            Else
                imgMain.subNo = 0
            End If
        End If

        imgMain.Refresh()

    End Sub

End Class
