' Runs a calibration settings dialog with three tabs. The user either samples single points or
' extracts grid points from a plate, then builds a calibration from them. Calibration data lives
' in the unit data store reached through UnitDataN and SetUnitData: the form writes keys, then
' rebuilds its list views and button states from what the store holds. CheckSetMethod, CheckFase,
' CheckSamplingFase and CheckPlateFase recompute which buttons can be used, and StatusChanged
' turns the updateFlag key into a status message. Figure editing hides the setting groups and
' lends imgMain to figSetArea, and figSetArea_ModeChanged with figureEditFinished restores them;
' handlers that test bInit do nothing until NormalForm_Load has finished.
Option Strict Off

Imports FZ_CustomControl.FigureSetControl
Imports FZ_CustomControl
Imports FZ_FormBase.ImageWindowS
Imports FZ_FormBase
Imports ProcItemForm.ProcItemForm

Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    ' サンプリング点数
    Private Const MAX_POINT As Integer = 9
    ''' <summary>
    ''' MAX_POINT caps the sampled point list, since CheckSamplingFase disables sampling once 9
    ''' items are listed. MIN_POINT is the fewest points that keep calibration enabled after a
    ''' delete, and the grid count below which CheckPlateFase keeps grid extraction open in through
    ''' view.
    ''' </summary>
    Private Const MIN_POINT As Integer = 5

    ' スルー/フリーズ表示状態
    Public TFChange As Double = 1.0
    ''' <summary>
    ''' Stays False until the end of NormalForm_Load, so the radio, tab and button handlers that
    ''' test it ignore events raised while controls are set up and loaded.
    ''' </summary>
    Dim bInit As Boolean = False

    ''図形指定
    Private Const FIGURE_NO_MODEL As Integer = 0        ' モデル登録図形
    ''' <summary>
    ''' Figure slot numbers written to figSetArea.DataIdentNum_Figure to pick which figure is
    ''' edited. Slot 0 is also the slot that figSetArea_FigureChanged verifies and whose header
    ''' CheckSamplingFase reads.
    ''' </summary>
    Private Const FIGURE_NO_REGION As Integer = 1       ' サーチ領域図形
    Private Const FIGURE_NO_AREA As Integer = 2         ' プレート検出領域図形

    ' 分解能設定値
    Private Const RESOLUTION_MIN As Integer = 0
    Private Const RESOLUTION_MAX As Integer = 9999

    '標準画面のタブページ順指定用定数
    Private Const TAB_CALIB_SETTING As Integer = 0
    ''' <summary>
    ''' Tab page indexes. tcNormal_SelectedIndexChanged matches TAB_DEPTH_SETTING, while
    ''' CorrectCheckedChanged uses the literal indexes 0 to 2, which equal these values.
    ''' </summary>
    Private Const TAB_DEPTH_SETTING As Integer = 1
    Private Const TAB_CORRECT_SETTING As Integer = 2

    '画像描画サブ指定用定数(タブでの使い分け)
    Private Const SUBNO_COMMON As Integer = 10000

    'キャリブ設定&奥行高さ調整画面でのカーソル描画(オフセット用)
    Private Const SUBNO_CURSOR As Integer = 14608

    '最終出力画像
    Private Const SUBNO_OUTPUTIMAGE As Integer = 40000

    ' ロード
    Private Sub NormalForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '' 初期化
        InitControl()

        ' InitControl runs first, so columns, texts and button states exist before stored values
        ' are loaded into the value controls. Assigning valSplCol.Value here also raises
        ' valCol_ValueChanged, which does not test bInit.
        valSplCol.Value = UnitDataN(valSplCol.DataIdent)
        valSplInterval.Value = UnitDataN(valSplInterval.DataIdent)
        valSplLoop.Value = UnitDataN(valSplLoop.DataIdent)
        valFocus.Value = UnitDataN(valFocus.DataIdent)
        valCCDPixSize.Value = UnitDataN(valCCDPixSize.DataIdent)
        valPlaneHeight.Value = UnitDataN(valPlaneHeight.DataIdent)
        ' btnOK_Click writes the same initFigure reset before the dialog closes.
        UnitDataN("initFigure") = 0
        RefreshSetListView()
        ' Set last, so only events raised after this point get past the bInit guards.
        bInit = True
    End Sub

    ' OKボタン押下処理
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        UnitDataN("initFigure") = 0
        '' ダイアログボックス閉じる
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ' キャンセルボタン押下処理
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        '' ダイアログボックス閉じる
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ' 表示変更ボタン押下処理
    Private Sub btnDispChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDispChange.Click

        ' 画像表示反転
        imgMain.throughDisp = Not imgMain.throughDisp
        ' The work area is cleared and both lists are rebuilt before dispChange. dispChange must
        ' run before CheckFase, because CheckPlateFase reads TFChange to decide which buttons to
        ' enable.
        UnitDataN("clearWork") = 0
        RefreshSetListView()
        ' 処理
        dispChange()
        ' 計測ボタン処理
        CheckFase()
        imgMain.Refresh()
    End Sub

    ' 表示処理
    Private Sub dispChange()
        ' Keeps three copies of the display state in step: the label text; TFChange, which is 0
        ' for through and 1 for freeze (the inverse of throughDisp); and the store's throughDisp
        ' key, which is 1 for through and 0 for freeze.
        If imgMain.throughDisp = True Then
            ' スルー表示状態
            ' 文字を表示
            lblthrFreese.Text = GetText("Through")
            TFChange = 0
            SetUnitData("throughDisp", 1)
        Else
            ' フリーズ表示状態
            ' 文字を表示
            lblthrFreese.Text = GetText("Freeze")
            TFChange = 1
            SetUnitData("throughDisp", 0)
        End If
    End Sub

    ' モデル図形登録ボタン押下処理
    Private Sub btnModel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModel.Click
        ' Hides the setting groups so figSetArea takes their place while editing;
        ' figureEditFinished shows them again. The model figure is the only slot whose editor
        ' allows deletion (DeleteDisable False).
        grpCalibMode.Visible = False
        grpDispImage.Visible = False
        grpSetting.Visible = False
        grpStatus.Visible = False

        Me.figSetArea.Visible = True
        Me.figSetArea.DeleteDisable = False
        Me.figSetArea.DataIdentNum_Figure = FIGURE_NO_MODEL
        ' 編集モード開始
        Me.figSetArea.SwitchEditMode()
    End Sub

    ' サーチ領域図形登録ボタン押下処理
    Private Sub btnRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegion.Click
        ' Same sequence as btnModel_Click, but for the search region slot, with deletion disabled.
        grpCalibMode.Visible = False
        grpDispImage.Visible = False
        grpSetting.Visible = False
        grpStatus.Visible = False

        ' 管理図形設定
        Me.figSetArea.Visible = True
        Me.figSetArea.DeleteDisable = True
        Me.figSetArea.DataIdentNum_Figure = FIGURE_NO_REGION
        ' 編集モード開始
        Me.figSetArea.SwitchEditMode()
    End Sub

    ' サンプリングボタン押下処理
    Private Sub btnSampling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSampling.Click
        Dim SamplingDlg As Sampling
        Dim progressForm As Progress
        ' inputPointNum is read before sampling, so insertIndex is the zero-based index the new
        ' point takes. For example, with 3 points listed, the new point is written as
        ' realPointX3/realPointY3 and item 3 is selected.
        Dim insertIndex As Integer = UnitDataN("inputPointNum")

        '' 処理中ダイアログ表示
        progressForm = New Progress()
        progressForm.Text = GetText("ProgressTitle")
        progressForm.Label1.Text = GetText("ExecuteSampling")
        progressForm.Owner = Me
        ' Show followed by Refresh paints the progress window before the executeSampling write
        ' below runs; the window is disposed as soon as that write returns.
        progressForm.Show()
        progressForm.Refresh()

        UnitDataN("executeSampling") = 0
        progressForm.Dispose()

        ' サンプリングダイアログ表示
        SamplingDlg = New Sampling
        SamplingDlg.Owner = Me
        ' OK stores the real-world coordinates entered in the dialog for the new point. Any other
        ' result removes the point at insertIndex again through deletePoint.
        If SamplingDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            UnitDataN("realPointX" & insertIndex) = SamplingDlg.positionX
            UnitDataN("realPointY" & insertIndex) = SamplingDlg.positionY
            RefreshPointSetListView()

            ' リストボックスフォーカス処理
            lstPointSet.Focus()
            ' Selection is set only when nothing is selected, so an existing user selection is
            ' kept.
            If lstPointSet.SelectedIndices.Count = 0 Then
                lstPointSet.Items(insertIndex).Selected = True
                lstPointSet.Items(insertIndex).Focused = True
            End If
        Else
            ' サンプリングした点を削除
            UnitDataN("deletePoint") = insertIndex

            ' リストボックスフォーカス処理
            lstPointSet.Focus()
            ' After a cancel the previous point is selected if there is one; with insertIndex 0
            ' nothing is selected.
            If lstPointSet.SelectedIndices.Count = 0 And insertIndex > 0 Then
                lstPointSet.Items(insertIndex - 1).Selected = True
                lstPointSet.Items(insertIndex - 1).Focused = True
            End If
        End If
        ' ダイアログを廃棄
        SamplingDlg.Dispose()

        ' サンプリングボタン制御
        CheckSamplingFase()

        ' Puts the default arrow cursor back after sampling.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' ステータスメッセージ表示
        StatusChanged()
    End Sub

    ' 編集ボタン押下処理
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Needs a non-empty list, a finished load and a selection. The index then comes from the
        ' focused item; the handlers here always set Selected and Focused together.
        If lstPointSet.Items.Count <= 0 Or Not bInit Then
            Exit Sub
        End If
        If lstPointSet.SelectedIndices.Count = 0 Then
            Exit Sub
        End If

        Dim selectedIndex As Integer = lstPointSet.FocusedItem.Index
        Dim imagePointX As Double = 0
        Dim imagePointY As Double = 0
        Dim realPointX As Double = 0
        Dim realPointY As Double = 0
        imagePointX = UnitDataN("imagePointX" & selectedIndex)
        imagePointY = UnitDataN("imagePointY" & selectedIndex)
        realPointX = UnitDataN("realPointX" & selectedIndex)
        realPointY = UnitDataN("realPointY" & selectedIndex)

        ' サンプリングダイアログ表示
        Dim SamplingDlg As Sampling = New Sampling
        SamplingDlg.Owner = Me
        ' The dialog is seeded with the stored real coordinates. On OK only the real coordinates
        ' are written back, and the image coordinates stay as sampled.
        SamplingDlg.positionX = realPointX
        SamplingDlg.positionY = realPointY
        If SamplingDlg.ShowDialog() = DialogResult.OK Then
            UnitDataN("realPointX" & selectedIndex) = SamplingDlg.positionX
            UnitDataN("realPointY" & selectedIndex) = SamplingDlg.positionY
            RefreshPointSetListView()

            ' リストボックスフォーカス処理
            lstPointSet.Items(selectedIndex).Selected = True
            lstPointSet.Items(selectedIndex).Focused = True
        End If
        SamplingDlg.Dispose()

        ' サンプリングボタン制御
        CheckSamplingFase()

        ' ステータスメッセージ表示
        StatusChanged()
    End Sub

    ' 削除ボタン押下処理
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Not bInit Then
            Exit Sub
        End If
        Dim selectedIndex As Integer
        ' Each calibration mode deletes from its own list: point mode through deletePoint, plate
        ' mode through deletePlate. The item is removed locally and the list is then rebuilt from
        ' the store, so the store's count decides what remains.
        If rdoCalibSamp.Checked Then
            If lstPointSet.Items.Count = 0 Then
                Exit Sub
            End If
            If lstPointSet.SelectedIndices.Count = 0 Then
                Exit Sub
            End If

            ' リストビューから選択された図形を削除
            selectedIndex = lstPointSet.SelectedIndices(0)
            lstPointSet.Items.RemoveAt(selectedIndex)
            UnitDataN("deletePoint") = selectedIndex

            RefreshPointSetListView()
            ' Selection moves to the item now at the deleted index, or else to the new last item.
            ' For example, deleting index 3 of 4 items leaves 3 items; 3 >= 3, so item 2 is
            ' selected.
            If lstPointSet.Items.Count > 0 Then
                ' リストボックスフォーカス処理
                If selectedIndex >= lstPointSet.Items.Count Then
                    lstPointSet.Items(lstPointSet.Items.Count - 1).Selected = True
                    lstPointSet.Items(lstPointSet.Items.Count - 1).Focused = True
                Else
                    lstPointSet.Items(selectedIndex).Selected = True
                    lstPointSet.Items(selectedIndex).Focused = True
                End If
            End If

            ' サンプリングボタン制御
            CheckSamplingFase()

            ' キャリブレーションボタン制御
            If lstPointSet.Items.Count < MIN_POINT Then
                ' Reapplies the MIN_POINT rule to the list count after CheckSamplingFase has
                ' already set this button from the store's inputPointNum.
                btnMakeCalib.Enabled = False
            End If

            ' 編集、削除ボタン制御
            If lstPointSet.Items.Count = 0 Then
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If

            ' ステータスメッセージ表示
            StatusChanged()
        End If

        If rdoCalibPlate.Checked Then
            If lstPlateSet.Items.Count = 0 Then
                Exit Sub
            End If
            If lstPlateSet.SelectedIndices.Count = 0 Then
                Exit Sub
            End If

            ' リストビューから選択された図形を削除
            selectedIndex = lstPlateSet.SelectedIndices(0)
            lstPlateSet.Items.RemoveAt(selectedIndex)
            UnitDataN("deletePlate") = selectedIndex

            RefreshPlateSetListView()
            If lstPlateSet.Items.Count > 0 Then
                ' リストボックスフォーカス処理
                If selectedIndex >= lstPlateSet.Items.Count Then
                    lstPlateSet.Items(lstPlateSet.Items.Count - 1).Selected = True
                    lstPlateSet.Items(lstPlateSet.Items.Count - 1).Focused = True
                Else
                    lstPlateSet.Items(selectedIndex).Selected = True
                    lstPlateSet.Items(selectedIndex).Focused = True
                End If
            End If

            ' サンプリングボタン制御
            CheckPlateFase()

            ' ステータスメッセージ表示
            StatusChanged()
        End If
        imgMain.Refresh()
    End Sub

    ' キャリブレーションボタン押下処理
    Private Sub btnMakeCalib_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeCalib.Click
        Dim width, height As Integer

        ' The camera size is written before the bInit check. When GetImageSize returns nonzero,
        ' 640 by 480 is written instead.
        If GetImageSize(0, width, height) = 0 Then
            UnitDataN("cameraWidth") = width
            UnitDataN("cameraHeight") = height
        Else
            width = 640
            height = 480
            UnitDataN("cameraWidth") = width
            UnitDataN("cameraHeight") = height
        End If
        If Not bInit Then
            Exit Sub
        End If

        ' A nonzero result from EstimationParam (plate mode) or createParam (point mode) is
        ' reported as failure, and updateFlag is forced to 0 so StatusChanged shows the
        ' no-parameter message. Otherwise StatusChanged reports whatever updateFlag the store now
        ' holds.
        If rdoCalibPlate.Checked Then
            If UnitDataN("EstimationParam") <> 0 Then
                MessageDialog.Show(GetText("EstimationNG"), grpSetting.TitleText, MessageBoxButtons.OK)

                UnitDataN("updateFlag") = 0
                ' ステータスメッセージ表示
                StatusChanged()
                Exit Sub
            End If
        Else
            If UnitDataN("createParam") <> 0 Then

                MessageDialog.Show(GetText("EstimationNG"), grpSetting.TitleText, MessageBoxButtons.OK)

                UnitDataN("updateFlag") = 0
                ' ステータスメッセージ表示
                StatusChanged()
                Exit Sub
            End If
        End If

        ' ステータスメッセージ表示
        StatusChanged()

        imgMain.Refresh()
    End Sub

    '格子点抽出ボタン押下処理
    Private Sub btnGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrid.Click
        If Not bInit Then
            Exit Sub
        End If

        ' A nonzero gridMeasure is reported as a failed extraction. On success the plate list is
        ' rebuilt from inputGridCount, and CheckPlateFase sets the buttons for the new grid count.
        If UnitDataN("gridMeasure") <> 0 Then
            MessageDialog.Show(GetText("GridNG"), grpSetting.TitleText, MessageBoxButtons.OK)

            UnitDataN("updateFlag") = 0
            ' ステータスメッセージ表示
            StatusChanged()
            Exit Sub
        End If
        RefreshPlateSetListView()


        ' サンプリングボタン制御
        CheckPlateFase()

        ' ステータスメッセージ表示
        StatusChanged()

        imgMain.Refresh()
    End Sub

    ' プレート検出領域図形登録ボタン押下処理
    Private Sub btnArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArea.Click
        ' Same sequence as btnRegion_Click, but for the plate detection area slot.
        grpCalibMode.Visible = False
        grpDispImage.Visible = False
        grpSetting.Visible = False
        grpStatus.Visible = False

        ' 管理図形設定
        Me.figSetArea.Visible = True
        Me.figSetArea.DeleteDisable = True
        Me.figSetArea.DataIdentNum_Figure = FIGURE_NO_AREA
        ' 編集モード開始
        Me.figSetArea.SwitchEditMode()
    End Sub

    ' 個図形キャンセル直後に発生するイベント ※デフォルトだとコントロールデータ更新
    Private Sub figSetArea_FigureCanceled(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles figSetArea.FigureCanceled
    End Sub

    ' 個図形編集後に発生するイベント ※デフォルトだとコントロールデータ更新
    Private Sub figSetArea_FigureChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles figSetArea.FigureChanged
        ' Only the model figure (slot 0) is checked against the stored figure after an edit.
        If Me.figSetArea.DataIdentNum_Figure = 0 Then

            CheckFigureRegister(0, Me.figSetArea, GetText("FailedRegisterModel"))

        End If
    End Sub

    ' 編集モード変更時（図形編集開始or終了時）に発生するイベント
    Private Sub figSetArea_ModeChanged(ByVal sender As System.Object, ByVal e As FZ_CustomControl.FigEditModeEventArgs) Handles figSetArea.ModeChanged
        ' Entering Regist forces the freeze view and lends imgMain to the editor. Leaving it
        ' restores the groups, returns to through view if TFChange shows that through was active
        ' before, and detaches the image window. TFChange is read rather than throughDisp because
        ' throughDisp was just set False.
        If e.Mode = FZ_CustomControl.FigEditMode.Regist Then
            ' 図形追加直前の処理
            imgMain.throughDisp = False
            Me.figSetArea.ImageWindow = imgMain
            imgMain.Refresh()
        Else
            ' 図形編集終了
            figureEditFinished(sender, e)

            ' スルー設定であった場合、前の状態に戻す
            If TFChange = 0 Then
                imgMain.throughDisp = True

            End If


            Me.figSetArea.ImageWindow = Nothing
        End If
    End Sub

    ' 図形編集後に発生するイベント共通処理
    Private Sub figureEditFinished(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' 各グループを再表示させる
        If Not bInit Then
            Exit Sub
        End If
        grpCalibMode.Visible = True
        grpSetting.Visible = True
        grpStatus.Visible = True
        grpDispImage.Visible = True
        ' btnDispChange follows the same mode rule as CheckSetMethod: it is enabled only for plate
        ' calibration.
        If rdoCalibPlate.Checked Then
            btnDispChange.Enabled = True
        Else
            btnDispChange.Enabled = False
        End If
        Me.figSetArea.Visible = False
        ' サンプリングボタン制御
        If rdoCalibSamp.Checked Then
            lstPointSet.Focus()
            CheckSamplingFase()
        End If
        tcNormal.Enabled = True
        imgMain.Refresh()
    End Sub

    ' 図形編集後再表示、図形修正処理
    Private Sub CheckFigureRegister(ByVal figureNo As Integer, ByRef figsetTarget As FigureSetControl, ByVal message As String)
        Dim figureType As Integer
        Dim coordinate() As Integer = New Integer(0) {}
        Dim figCoordinate() As Integer
        Dim sameFlg As Boolean
        Dim figCount As Integer
        Dim checkCount As Integer
        Dim cnt As Integer

        figsetTarget.GetFigureData(coordinate)

        ReDim figCoordinate(0)
        GetUnitFigure(figureNo, figureType, figCoordinate)

        sameFlg = True
        ' Element 0 holds a count in its low 16 bits. The two figures count as equal only if these
        ' counts match and the first Ceiling(count / 4) elements match; for example, a count of 8
        ' compares elements 0 and 1.
        figCount = coordinate(0) And &HFFFF
        checkCount = figCoordinate(0) And &HFFFF

        If figCount = checkCount Then
            Dim loopCount As Integer
            loopCount = CInt(Math.Ceiling(checkCount / 4)) - 1
            For cnt = 0 To loopCount
                If coordinate(cnt) <> figCoordinate(cnt) Then
                    sameFlg = False
                    Exit For
                End If
            Next
        Else
            sameFlg = False
        End If

        ' On a mismatch the editor is reset to the stored figure kind and data and the caller's
        ' message is shown, so the editor ends up showing what the store holds.
        If Not sameFlg Then
            figsetTarget.FigureKind = figureType
            figsetTarget.SetFigureData(figCoordinate)

            MessageDialog.Show(message, GetText("MsgboxTitle"), MessageBoxButtons.OK)
        End If
    End Sub

    ' 選択結果確定時に発生するイベント
    Private Sub MethodCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoCalibSamp.CheckedChanged, _
                                                                                                     rdoCalibPlate.CheckedChanged
        ' Both radio buttons raise CheckedChanged on a switch, so CheckSetMethod runs twice. It
        ' reads settingMethod from the store, not the radio state.
        If Not bInit Then
            Exit Sub
        End If

        'タブリスト再設定
        CheckSetMethod()

    End Sub

    ' 高さ調整画面選択結果確定時に発生するイベント
    Private Sub HeightCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTuneOn.CheckedChanged,
                                                                                                          rdoTuneOff.CheckedChanged
        If Not bInit Then
            Exit Sub
        End If

        'タブリスト再設定
        CheckHeightFase()

    End Sub

    ' コントロール初期化
    Private Sub InitControl()

        ' ボタンのテキスト設定
        btnOK.Text = GetText("OK")
        btnCancel.Text = GetText("Cancel")

        '' タブテキストの初期化
        TabCalib.Text = GetText("SampleSetting")
        TabTune.Text = GetText("TuneSetting")
        TabImageCorrect.Text = GetText("ImageCorrect")

        ' 画像エリアのテキスト設定
        lblthrFreese.Text = GetText("Freeze")

        ' ステータスエリアのテキスト設定
        lblPrecision.Text = GetText("Precision")

        ' 画像設定
        imgMain.magnification = -1
        imgMain.unitNo = Me.unitNo
        imgMain.subNo = SUBNO_CURSOR

        ' Point list columns are No, image point and real point, matching what
        ' RefreshPointSetListView adds to each row. The plate list has No and the grid point
        ' count.
        With lstPointSet
            .View = View.Details
            .Columns.Add(GetText("No"), 37, HorizontalAlignment.Center)
            .Columns.Add(GetText("Point"), 125, HorizontalAlignment.Center)
            .Columns.Add(GetText("Actual"), 125, HorizontalAlignment.Center)
            .FullRowSelect = True
        End With

        With lstPlateSet
            .View = View.Details
            .Columns.Add(GetText("No"), 50, HorizontalAlignment.Center)
            .Columns.Add(GetText("SamplingPoint"), 150, HorizontalAlignment.Center)
            .FullRowSelect = True
        End With

        ' Runs while lstPointSet is still empty; NormalForm_Load fills the lists after InitControl
        ' returns.
        CheckSetMethod()

        ' 個図形編集コントロールに関わる処理
        figSetArea.Location = New System.Drawing.Point(13, 15)
        figSetArea.Visible = False

        '' スタータスコントロールの初期化
        StatusChanged()

        UnitDataN("cameraColor") = GetImageFormat(0)

        ' This write comes after CheckSetMethod, so the store's throughDisp ends as 0 even when
        ' point mode switched to through view through dispChange.
        UnitDataN("throughDisp") = 0

        tsbNormal.TabControl = tcNormal

    End Sub

    ' 画面終了時の処理
    Public Overrides Function UpdateTargetData() As Integer
        ' Only invalidates imgMain. No return value is assigned, so the Integer default 0 is
        ' returned.
        imgMain.Invalidate()

    End Function

    ' セットコントロールリフレッシュ
    Private Sub RefreshSetListView()
        RefreshPlateSetListView()
        RefreshPointSetListView()
    End Sub

    ' スクリーンキャリブレーションリストビューリフレッシュ
    Private Sub RefreshPointSetListView()
        ' Rebuilds the list from the store with one row per index from 0 to inputPointNum - 1.
        ' Image coordinates are rounded by CInt (123.6 shows as 124), and real coordinates are
        ' shown as stored. With inputPointNum 0 the loop does not run and the list stays empty.
        Dim inputPointNum As Integer = UnitDataN("inputPointNum")

        lstPointSet.Items.Clear()
        For cnt As Integer = 0 To inputPointNum - 1
            Dim item As ListViewItem = New ListViewItem(cnt.ToString())
            item.SubItems.Add("(" & CInt(UnitDataN("imagePointX" & cnt)) & "," & CInt(UnitDataN("imagePointY" & cnt)) & ")")
            item.SubItems.Add("(" & UnitDataN("realPointX" & cnt) & "," & UnitDataN("realPointY" & cnt) & ")")
            lstPointSet.Items.Add(item)
        Next
    End Sub

    ' プレートキャリブレーションリストビューリフレッシュ
    Private Sub RefreshPlateSetListView()
        ' One row per detected grid, with its gridPointNum count in parentheses.
        Dim inputPlateNum As Integer = UnitDataN("inputGridCount")

        lstPlateSet.Items.Clear()
        For cnt As Integer = 0 To inputPlateNum - 1
            Dim item As ListViewItem = New ListViewItem(cnt.ToString())
            item.SubItems.Add("(" & UnitDataN("gridPointNum" & cnt) & ")")
            lstPlateSet.Items.Add(item)
        Next
    End Sub

    'セット方法により画面表示を変える
    Private Sub CheckSetMethod()
        ' settingMethod 0 means point sampling: the plate group is hidden, the display switch is
        ' disabled and the view is forced to through. Any other value shows the plate group and
        ' leaves the current view alone.
        If UnitDataN("settingMethod") = 0 Then
            grpSetting.TitleText = GetText("DoCalibSamp")
            btnDispChange.Enabled = False
            grpSampling.Visible = True
            grpPlate.Visible = False
            imgMain.throughDisp = True
            dispChange()
        Else
            grpSetting.TitleText = GetText("DoCalibPlate")
            btnDispChange.Enabled = True
            grpSampling.Visible = False
            grpPlate.Visible = True
        End If
        CheckFase()
    End Sub

    ' 図形登録フェーズ更新
    Private Sub CheckFase()
        ' Picks the button rules from the stored settingMethod, the same key CheckSetMethod uses.
        If UnitDataN("settingMethod") = 0 Then
            CheckSamplingFase()
        Else
            CheckPlateFase()
        End If
    End Sub

    '点サンプリング時の図形登録フェーズ更新
    Private Sub CheckSamplingFase()
        Dim codinate(6) As Integer
        Dim fCount As Integer, figno As Integer
        ' モデル図形確認
        GetUnitFigure(0, figno, codinate)
        fCount = codinate(0)
        ' Sampling is allowed only when the model figure's header value is above &H10000 and fewer
        ' than MAX_POINT points are listed. With 9 listed points it is disabled whatever the
        ' figure.
        If fCount > &H10000 Then
            If (lstPointSet.Items.Count >= MAX_POINT) Then
                ' サンプリングボタン制御
                btnSampling.Enabled = False
            Else
                ' サンプリングボタン制御
                btnSampling.Enabled = True
            End If
        Else
            ' サンプリングボタン制御
            btnSampling.Enabled = False
        End If

        '必要点数セットの場合にキャリブボタン有効
        Dim point As Integer = UnitDataN("inputPointNum")
        ' Calibration needs at least five stored points, and edit or delete needs at least one.
        ' Both rules read the store's inputPointNum, not the list.
        If point >= 5 Then
            btnMakeCalib.Enabled = True
        Else
            btnMakeCalib.Enabled = False
        End If

        ' 点が設定されている場合にその編集、削除ボタンを使用可能に
        If point > 0 Then
            btnEdit.Enabled = True
            btnDelete.Enabled = True
        Else
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        End If
    End Sub

    '格子抽出サンプリング時の図形登録フェーズ更新
    Private Sub CheckPlateFase()

        ' Calibration and delete need at least one grid. In freeze view, grid extraction and area
        ' setting are open only while no grid is held, and the repeat-count control is locked. In
        ' through view they stay open while fewer than MIN_POINT grids exist; for example, with 3
        ' grids they are enabled in through view and disabled in freeze view.
        Dim point As Integer = UnitDataN("inputGridCount")

        'プレートが１つ以上検出
        If point > 0 Then
            ' サンプリングボタン制御
            btnMakeCalib.Enabled = True
            btnDelete.Enabled = True
        Else
            btnMakeCalib.Enabled = False
            btnDelete.Enabled = False
        End If

        ' フリーズ表示の場合の設定
        If TFChange = 1 Then
            '格子数が０の時のみグリッド点抽出ボタン等を表示
            If point = 0 Then
                '特徴点抽出ボタン制御
                btnGrid.Enabled = True
                btnArea.Enabled = True
            Else
                '特徴点抽出ボタン制御
                btnGrid.Enabled = False
                btnArea.Enabled = False
            End If
            ' 下段（繰り返し点数）を選択不可設定
            valSplLoop.Enabled = False

        Else
            '格子数が５未満の時のみグリッド点抽出ボタン等を表示
            If point < MIN_POINT Then
                '特徴点抽出ボタン制御
                btnGrid.Enabled = True
                btnArea.Enabled = True
            Else
                '特徴点抽出ボタン制御
                btnGrid.Enabled = False
                btnArea.Enabled = False
            End If
            ' 下段（繰り返し点数）を選択可能設定
            valSplLoop.Enabled = True
        End If

    End Sub

    '高さ調整フェーズ更新
    Private Sub CheckHeightFase()

        ' Both tuning groups are disabled when tuning is off and enabled otherwise, including when
        ' neither radio is checked.
        If rdoTuneOff.Checked = True Then
            grpLensTune.Enabled = False
            grpCalibTune.Enabled = False
        Else
            grpLensTune.Enabled = True
            grpCalibTune.Enabled = True
        End If

    End Sub

    ' ステータス色、メッセージ設定
    Private Sub StatusChanged()
        ' The max X and Y labels are reset to 0.0000 on every call and are filled from the store
        ' only for a newly created calibration (updateFlag 2). Values other than 0, 1, 2 and -1
        ' leave the message text unchanged.
        Dim updateFlag As Integer = UnitDataN("updateFlag")

        lblMaxX.Text = Format(0, "0.0000")
        lblMaxY.Text = Format(0, "0.0000")

        Select Case updateFlag
            Case 0
                ' 記録物存在しない場合
                lbStatusMessage.Text = GetText("CalibMsgNotParam")
            Case 1
                ' 更新された場合
                lbStatusMessage.Text = GetText("CalibMsgRenew")
            Case 2
                ' 新規作成された場合
                lbStatusMessage.Text = GetText("CalibMsgNew")
                '作成された場合にエリアの情報をクリアする

                UnitDataN("clearWork") = 0
                ' The lists and buttons are rebuilt after clearWork, so they show the store's
                ' state after clearing.
                RefreshSetListView()
                CheckFase()

                lblMaxX.Text = Format(UnitDataN(lblMaxX.DataIdent), "0.0000")
                lblMaxY.Text = Format(UnitDataN(lblMaxY.DataIdent), "0.0000")

                imgMain.Refresh()
            Case -1
                ' 計算失敗した場合
                If bInit Then
                    ' The failure dialog is suppressed during load. updateFlag is then reset to 0
                    ' so later calls show the no-parameter message instead of repeating the
                    ' failure.
                    MessageDialog.Show(GetText("CalibMsgFailure"), GetText("MsgboxTitle"), MessageBoxButtons.OK)
                End If
                lbStatusMessage.Text = GetText("CalibMsgNotParam")
                UnitDataN("updateFlag") = 0
        End Select
    End Sub

    ' タブ切り替え直後の処理
    Private Sub tcNormal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcNormal.SelectedIndexChanged
        Dim index As Integer
        If Not bInit Then
            Exit Sub
        End If
        index = tcNormal.SelectedIndex
        If index >= 0 Then
            ' A control has a single parent, so adding the shared buttons, image window and zoom
            ' control to the newly selected page moves them there from the previous page. A
            ' SelectedIndex of -1 skips the move.
            tcNormal.TabPages.Item(index).Controls().Add(btnOK)
            tcNormal.TabPages.Item(index).Controls().Add(btnCancel)
            tcNormal.TabPages.Item(index).Controls().Add(imgMain)
            tcNormal.TabPages.Item(index).Controls().Add(zoomMain)
        End If

        '選択されたタブによる処理切り換え
        Select Case index
            Case TAB_DEPTH_SETTING
                'タブリスト再設定
                CheckHeightFase()
            Case Else
        End Select

        'チェックボックスによる表示切り換え
        CorrectCheckedChanged()

        imgMain.Refresh()

    End Sub

    ' データ存在チェック
    Private Function CheckExistModelData() As Boolean
        Dim state As Double
        ' Any nonzero ModelExistState counts as existing model data.
        state = UnitDataN("ModelExistState")
        If state = 0 Then
            CheckExistModelData = False
        Else
            CheckExistModelData = True
        End If

    End Function


    ' 値変更時に発生するイベント
    Private Sub valCol_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles valSplCol.ValueChanged

        ' row and col always receive the same value. Reading row back makes the control show
        ' whatever the store holds for row after the write.
        UnitDataN("row") = valSplCol.Value
        UnitDataN("col") = valSplCol.Value
        valSplCol.Value = UnitDataN("row")

        ' ステータスメッセージ表示
        StatusChanged()

    End Sub

    ' 選択結果確定時に発生するイベント
    Private Sub rdoCorrect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoCorrectOff.CheckedChanged, _
                                                                                                              rdoCorrectOn.CheckedChanged
        If Not bInit Then
            Exit Sub
        End If

        'チェックボックスによる表示切り換え
        CorrectCheckedChanged()

        ' The sub number is switched first, then ImageRefresh is written and imgMain is repainted.
        UnitDataN("ImageRefresh") = 0

        ' 画像更新

        imgMain.Refresh()


    End Sub

    'チェックボックスによる表示切り換え
    Private Sub CorrectCheckedChanged()
        'チェックボックスによる表示切り換え
        Dim index As Integer
        index = tcNormal.SelectedIndex

        ' Tabs 0 and 1 draw with the cursor sub number. Tab 2 shows the common image when
        ' correctSetting is 0 and the output image otherwise. A SelectedIndex of -1 leaves subNo
        ' unchanged.
        Select Case index
            'キャリブ設定&奥行高さ調整
            Case 0
                imgMain.subNo = SUBNO_CURSOR

            Case 1
                imgMain.subNo = SUBNO_CURSOR

            Case 2
                If UnitDataN("correctSetting") = 0 Then
                    imgMain.subNo = SUBNO_COMMON
                Else
                    imgMain.subNo = SUBNO_OUTPUTIMAGE
                End If
        End Select

    End Sub


    ''' <summary>
    ''' Changing the repeat count only refreshes the status display.
    ''' </summary>
    Private Sub valSplLoop_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valSplLoop.ValueChanged
        ' ステータスメッセージ表示
        StatusChanged()
    End Sub

    ''' <summary>
    ''' Same status refresh as for the repeat count.
    ''' </summary>
    Private Sub valSplInterval_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valSplInterval.ValueChanged
        ' ステータスメッセージ表示
        StatusChanged()
    End Sub
End Class
