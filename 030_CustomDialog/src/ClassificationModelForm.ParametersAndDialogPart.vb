' Lets the user edit model parameters and page through a grid of index and model cells, and keeps
' this form's settings in step with the dialog data store. Parameter handlers mirror values
' between two alternative panels and, once bRegist is set, mark every bRegistCheck slot as changed
' and show a red warning. RegistCheck reads stored per-slot results and clears those marks only
' when no changed slot has a stored "1". Paging buttons, numPageNo and image clicks all move
' indexNo and modelNo and then refresh both lists and the edit buttons. A custom window message
' starts loading from the dialog data, saving to it, or closing.
Imports FZ_CustomControl
Imports UnitDataControlXP
Imports VariableManagerXP
Imports System.Runtime.InteropServices
Imports FZCustomControlMgdXP

Partial Public Class ClassificationModelForm
    Inherits ProcItemForm.ProcItemForm
    Implements ICustomForm

#Region " 初期化 "
    '成功判別登録の照合チェック
    Private Sub CheckFigureRegister(ByVal figureNo As Integer, ByRef figsetTarget As FigureSetControl, ByVal message As String)
        Dim flag As Boolean
        Dim dataTarget(0) As Integer
        ' The low 16 bits of element 0 hold a length for both arrays. Element 0 is also in the
        ' compared range, so the upper bits of that element must match too.
        figsetTarget.GetFigureData(dataTarget)

        Dim kind As Integer
        Dim buf(0) As Integer
        FZ_FormBase.FZ_FormBase.GetUnitFigure(m_unitNo, figureNo, kind, buf)

        flag = True
        ' Only the low 16 bits count as the length: &H0003000A gives 10.
        Dim targetLength As Integer = dataTarget(0) And &HFFFF
        Dim storedLength As Integer = buf(0) And &HFFFF
        If targetLength = storedLength Then
            ' Compares Ceiling(storedLength / 4) elements from element 0. For storedLength = 10 that is elements 0
            ' to 2.
            For i As Integer = 0 To Math.Ceiling(storedLength / 4) - 1
                If dataTarget(i) <> buf(i) Then
                    flag = False
                    Exit For
                End If
            Next
        Else
            flag = False
        End If

        ' On a mismatch the control is reset to the stored kind and data before the error is
        ' shown, so it reverts to the registered figure.
        If Not flag Then
            figsetTarget.FigureKind = kind
            figsetTarget.SetFigureData(buf)
            FZ_CustomControl.MessageDialog.Show(Me, message, GetText("ErrorTitle"), IsTopMost(Me.Handle))
        End If
    End Sub
    '追加、削除、位置移動を行うとチェックを掛ける
    '全てのCTRモデルが成功していないかをチェックする
    Private Sub RegistCheck()
        Dim stringBuffer(0) As String
        stringBuffer(0) = ""
        ' Reads data item 10001 as one string per slot. The loops index it up to NumIndex *
        ' NumModel - 1, so it must hold at least that many entries.
        FZ_FormBase.FZ_FormBase.GetUnitData(m_unitNo, 10001, stringBuffer)
        ' Leaves every mark and the red warning in place if any slot was changed after
        ' registration and still reads "1" in the stored data.
        For i As Integer = 0 To NumIndex * NumModel - 1
            If bRegistCheck(i) And stringBuffer(i) = "1" Then
                Exit Sub
            End If
        Next
        ' No changed slot reads "1", so all marks are cleared and the normal black Message3 text
        ' returns.
        For i As Integer = 0 To NumIndex * NumModel - 1
            bRegistCheck(i) = False
        Next
        lblMessage.ForeColor = Color.Black
        lblMessage.Text = GetText("Message3")
        lblMessage.Font = fontRegular
        lblMessage2.Visible = True
    End Sub


    '条件報告・モデル特徴を外しても検出有りの時のイベント
    Private Sub rdoSou1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoSou1.CheckedChanged
        ' Each handler ignores events while bInit is False. The branch below clears bInit so its
        ' own programmatic changes do not re-enter these handlers.
        If Not bInit Then Exit Sub
        ' Leaving rdoSou1 copies the page-1 rotation range into page 2, selects rdoKei2 and shows
        ' the second panel in place of the first.
        If Not rdoSou1.Checked Then '条件報告外しても検出有りの時
            bInit = False
            limTurnRange2.LowValue = limTurnRange1.LowValue
            limTurnRange2.UppValue = limTurnRange1.UppValue
            rdoKei2.Checked = True '視差報告
            grpPanelPage1.Visible = False
            grpPanelPage2.Visible = True
            '回転登録されて角度設定だけされていたとき 07.12.18
            chkTurn1.Checked = True
            chkTurn2.Checked = True
            chkTurn2.Enabled = False '視差報告の場合無効 11.06.23
            bInit = True
        End If

        ' This block is shared by the parameter handlers. After registration, any change shows
        ' bold red Message5, hides lblMessage2 and marks every slot as changed until RegistCheck
        ' clears the marks.
        If Not bRegist Then Exit Sub
        lblMessage.ForeColor = Color.Red
        lblMessage.Text = GetText("Message5")
        lblMessage.Font = fontBold
        lblMessage2.Visible = False

        '変更時はCheckを外させる↑ 07.06.08 
        For i As Integer = 0 To NumIndex * NumModel - 1
            bRegistCheck(i) = True
        Next

    End Sub

    '検索モデル
    Private Sub chkSerch1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSerch1.CheckStateChanged
        ' Both guards are needed: no warning appears during initialisation or before anything has
        ' been registered.
        If Not bInit Then Exit Sub
        If Not bRegist Then Exit Sub

        lblMessage.ForeColor = Color.Red
        lblMessage.Text = GetText("Message5")
        lblMessage.Font = fontBold
        lblMessage2.Visible = False

        '変更時はCheckを外させる↑ 08.03.19 
        For i As Integer = 0 To NumIndex * NumModel - 1
            bRegistCheck(i) = True
        Next

    End Sub

    '計測方法
    Private Sub rdoKei2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoKei2.CheckedChanged
        If Not bInit Then Exit Sub
        ' Choosing rdoKei2 while rdoSou2 is selected returns to rdoSou1 and the first panel.
        ' rdoSou1's handler then sees Checked True, skips its panel switch, and still marks the
        ' slots changed if bRegist is set.
        If rdoSou2.Checked Then
            rdoSou1.Checked = True '条件報告
            grpTurn1.Enabled = True
            grpPanelPage1.Visible = True
            grpPanelPage2.Visible = False
        End If
    End Sub

    '回転条件
    Private Sub chkTurn1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTurn1.CheckStateChanged
        ' Unlike most handlers there is no bInit guard, so grpTurn1's enabled state follows the
        ' check box even during initialisation.
        If chkTurn1.Checked Then
            grpTurn1.Enabled = True
        Else
            grpTurn1.Enabled = False
        End If

        If Not bRegist Then Exit Sub
        lblMessage.ForeColor = Color.Red
        lblMessage.Text = GetText("Message5")
        lblMessage.Font = fontBold
        lblMessage2.Visible = False

        '変更時はCheckを外させる↑ 02.6.8 
        For i As Integer = 0 To NumIndex * NumModel - 1
            bRegistCheck(i) = True
        Next
    End Sub
    '回転角度範囲１
    Private Sub limTurnRange2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles limTurnRange2.ValueChanged
        If Not bInit Then Exit Sub
        ' Copies the page-2 range back to page 1, so limTurnRange1 holds the current range
        ' whichever panel is visible.
        limTurnRange1.LowValue = limTurnRange2.LowValue
        limTurnRange1.UppValue = limTurnRange2.UppValue
    End Sub
    '精度値変更 02.10.24
    Private Sub trkSeido2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles trkSeido2.ValueChanged

        If Not bInit Then Exit Sub
        'Label表示
        lblStabValue2.Text = trkSeido2.Measurement

        If Not bRegist Then Exit Sub
        lblMessage.ForeColor = Color.Red
        lblMessage.Text = GetText("Message5")
        lblMessage.Font = fontBold
        lblMessage2.Visible = False

        '変更時はCheckを外させる↑ 02.04.03
        For i As Integer = 0 To NumIndex * NumModel - 1
            bRegistCheck(i) = True
        Next

    End Sub

    '回転条件
    Private Sub chkTurn2_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTurn2.CheckStateChanged
        If Not bInit Then Exit Sub
        ' Setting chkTurn1 runs its handler, which enables or disables grpTurn1 and marks the
        ' change.
        chkTurn1.Checked = chkTurn2.Checked
    End Sub

    '精度値変更 02.11.1
    Private Sub trkSeido1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles trkSeido1.ValueChanged

        If Not bInit Then Exit Sub
        'Label表示 11.04.04
        lblStabValue.Text = trkSeido1.Measurement.ToString

        If Not bRegist Then Exit Sub
        lblMessage.ForeColor = Color.Red
        lblMessage.Text = GetText("Message5")
        lblMessage.Font = fontBold
        lblMessage2.Visible = False

        '変更時はCheckを外させる↑ 02.04.03
        For i As Integer = 0 To NumIndex * NumModel - 1
            bRegistCheck(i) = True
        Next

    End Sub

    '精度値変更 02.11.1
    Private Sub trkStab_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles trkStab.ValueChanged

        If Not bInit Then Exit Sub
        'Label表示 11.04.04
        lblSeidoValue.Text = trkStab.Measurement.ToString

        If Not bRegist Then Exit Sub
        lblMessage.ForeColor = Color.Red
        lblMessage.Text = GetText("Message5")
        lblMessage.Font = fontBold
        lblMessage2.Visible = False

        '変更時はCheckを外させる↑ 02.04.03
        For i As Integer = 0 To NumIndex * NumModel - 1
            bRegistCheck(i) = True
        Next

    End Sub

    '回転角度範囲１
    Private Sub limTurnRange1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles limTurnRange1.ValueChanged
        ' Runs both for direct edits on page 1 and when limTurnRange2's handler copies its values
        ' here.
        If Not bInit Then Exit Sub
        If Not bRegist Then Exit Sub
        lblMessage.ForeColor = Color.Red
        lblMessage.Text = GetText("Message5")
        lblMessage.Font = fontBold
        lblMessage2.Visible = False

        '変更時はCheckを外させる↑ 02.04.03
        For i As Integer = 0 To NumIndex * NumModel - 1
            bRegistCheck(i) = True
        Next
    End Sub

    '斜め許容
    Private Sub valRotdeg_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles valRotdeg.ValueChanged
        ' Same change marking as the other parameters: the warning only appears after
        ' registration.
        If Not bInit Then Exit Sub

        If Not bRegist Then Exit Sub
        lblMessage.ForeColor = Color.Red
        lblMessage.Text = GetText("Message5")
        lblMessage.Font = fontBold
        lblMessage2.Visible = False

        '変更時はCheckを外させる↑ 02.04.03
        For i As Integer = 0 To NumIndex * NumModel - 1
            bRegistCheck(i) = True
        Next
    End Sub


    '最 初
    Private Sub btnLL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLL.Click
        'スクロールバーでページ変更
        pageChangeFlg = True
        ' Jumps to the first page. pageChangeFlg stays set while RefreshDisp runs, then drops.
        numPageNo.Value = 1
        RefreshDisp()
        pageChangeFlg = False
    End Sub

    '１つ前 
    Private Sub btnL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnL.Click
        'スクロールバーでページ変更
        pageChangeFlg = True
        ' There is no bounds check here. numPageNo_ValueChanged disables btnL at MinValue, so the
        ' button cannot step below it.
        numPageNo.Value = numPageNo.Value - 1
        RefreshDisp()
        pageChangeFlg = False
    End Sub

    '１つ後 
    Private Sub btnR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnR.Click
        'スクロールバーでページ変更
        pageChangeFlg = True
        ' Likewise relies on btnR being disabled at MaxValue.
        numPageNo.Value = numPageNo.Value + 1
        RefreshDisp()
        pageChangeFlg = False
    End Sub

    '最 後
    Private Sub btnRR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRR.Click
        'スクロールバーでページ変更
        pageChangeFlg = True
        ' Jumps to the last page that numPageNo allows.
        numPageNo.Value = numPageNo.MaxValue
        RefreshDisp()
        pageChangeFlg = False
    End Sub

    '設定ページ
    Private Sub numPageNo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numPageNo.ValueChanged
        ' The end buttons are disabled at the matching limit, so the click handlers never step
        ' outside the range.
        btnLL.Enabled = (Not (numPageNo.Value = numPageNo.MinValue))
        btnL.Enabled = (Not (numPageNo.Value = numPageNo.MinValue))
        btnR.Enabled = (Not (numPageNo.Value = numPageNo.MaxValue))
        btnRR.Enabled = (Not (numPageNo.Value = numPageNo.MaxValue))
        ' Each page gets its own offset of 10000 from 100000: page 1 gives 100000, page 3 gives
        ' 120000.
        imgModel.subNo = (numPageNo.Value - 1) * 10000 + 100000
        RefreshDisp()
    End Sub


    'メッセージテキスト設定
    Private Sub SetMessageText()

        ' Loads the text resource set that every GetText call below reads from.
        OpenTextData("CustomDialog")

        'ボタン
        btnEntry.Text = GetText("Regist")
        btnEdit.Text = GetText("Edit")
        btnDelete.Text = GetText("Delete")

        'グループボックス
        pnlModel.TitleText = GetText("SetModel")
        figsetSetting.CautionMessage = GetText("Message1")

        'ラベル
        lblNo.Text = GetText("No") & " ： "
        lblSearchMode1.Text = GetText("CullNum")
        lblSearchMode2.Text = GetText("CullNum")

        rdoSou1.Text = GetText("CR")
        rdoSou2.Text = GetText("CR")

        rdoKei1.Text = GetText("PT")
        rdoKei2.Text = GetText("PT")

        ' Two ideographic spaces are placed before the localized title text.
        grpTurn1.TitleText = "　　" & GetText("Rotation")
        grpTurn2.TitleText = "　　" & GetText("Rotation")
        lblTurnRange1.Text = GetText("RotationAngle")
        lblTurnRange2.Text = GetText("RotationAngle")

        chkSerch1.Text = GetText("Robust")

        lblSeido1.Text = GetText("Precision")
        lblSeido2.Text = GetText("Stability")
        lblHighSpeed1.Text = GetText("HighSp")
        lblHighSpeed1A.Text = GetText("HighSp")
        lblHighSpeed2.Text = GetText("HighSp")
        lblHighSeido1.Text = GetText("HighPrecision")
        lblHighSeido2.Text = GetText("Stab")
        lblAntei1.Text = GetText("Stability")
        lblStab.Text = GetText("Stab")
        lblChopAngle.Text = GetText("ChoppingAngle")

        grpPanelPage1.TitleText = GetText("ModelParam")
        grpPanelPage2.TitleText = GetText("ModelParam")

        ' Both parameter panels share one position. The handlers show only one at a time.
        grpPanelPage1.Location = New Point(13, 5)
        grpPanelPage2.Location = New Point(13, 5)

        grpPage.Location = New Point(373, 548)

        lblMessage.Text = GetText("Message3")
        lblMessage2.Text = GetText("Message4")

        'モデルラベル
        For i As Integer = 0 To NumModel - 1
            ' Labels read "Model0", "Model1" and so on. listModel must already hold at least
            ' NumModel items.
            listModel.Items(i).SubItems(0).Text = GetText("Model") & i
        Next
        'モデルリストヘッダ
        clmModel.Text = GetText("Model")
        clmCenter.Text = GetText("Center")

        '一覧リストの設定
        With listIndex
            ' Clear removes both columns and items before the two columns are rebuilt.
            .Clear()
            .View = View.Details
            .Columns.Add(GetText("No") & ".", 115, HorizontalAlignment.Center)
            .Columns.Add(GetText("Count"), 48, HorizontalAlignment.Center)
            .FullRowSelect = True
        End With

        'メニュー
        btnClose.Text = GetText("MenuClose")

    End Sub
#End Region

#Region "PartsControlメソッド"
    Private Sub InitPartAccess(ByVal filePath As String, ByVal dialogID As String)
        ' Load, Save and the serializer routines return at once while m_partsCtrl is Nothing, so
        ' this must run first for any of them to act.
        Me.m_partsCtrl = New PartAccessAPI(filePath, dialogID, Me.Serializer)
    End Sub

    Private Sub LoadPartValue()
        If m_partsCtrl Is Nothing Then
            Return
        End If

        ' For each PAGELOADING name, the stored dialog value is applied to the form only when the
        ' read returns 0 and a value came back. Other names are skipped silently.
        Dim propertyNames As String() = m_partsCtrl.GetFormPartsListString(CType(GroupKind.PAGELOADING, String))
        If (propertyNames Is Nothing) = False AndAlso (propertyNames.Length > 0) Then
            Dim iRet As Integer
            For Each propertyName As String In propertyNames
                Dim rVal As Object = Nothing
                iRet = FZ_FormBase.FZ_FormBase.GetDialogData(m_dialogID, propertyName, rVal)
                If iRet = 0 AndAlso rVal IsNot Nothing Then
                    SetProperty(propertyName, rVal)
                End If
            Next
        End If
    End Sub

    Private Sub SavePartValue()
        If m_partsCtrl Is Nothing Then
            Return
        End If

        ' Mirror of LoadPartValue: form values are written out, and names GetProperty rejects are
        ' skipped.
        Dim propertyNames As String() = m_partsCtrl.GetFormPartsListString(CType(GroupKind.PAGELOADING, String))
        If (propertyNames Is Nothing) = False AndAlso (propertyNames.Length > 0) Then
            Dim iRet As Integer
            For Each propertyName As String In propertyNames
                Dim rVal As Object = Nothing
                iRet = GetProperty(propertyName, rVal)
                If iRet = 0 AndAlso rVal IsNot Nothing Then
                    iRet = FZ_FormBase.FZ_FormBase.SetDialogData(m_dialogID, propertyName, rVal)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills in only the dialog data entries that cannot yet be read.
    ''' </summary>
    Private Sub SerializerToDialogData_NotEnough()
        SerializerToDialogData(True)
    End Sub

    Private Sub SerializerToDialogData(Optional ByVal notEnough As Boolean = False)
        If m_partsCtrl Is Nothing Then
            Return
        End If

        Dim propertyNames As String() = m_partsCtrl.GetFormPartsListString(CType(GroupKind.PAGELOADING, String))
        If (propertyNames Is Nothing) = False AndAlso (propertyNames.Length > 0) Then
            Dim iRet As Integer
            For Each propertyName As String In propertyNames
                Dim rVal As Object = Nothing
                iRet = FZ_FormBase.FZ_FormBase.GetDialogData(m_dialogID, propertyName, rVal)
                ' Only in notEnough mode, and only for names whose read failed, is the value taken
                ' from the serializer section "Dialog_" plus the dialog ID. With notEnough False
                ' the loop reads but writes nothing.
                If notEnough AndAlso iRet <> 0 Then
                    '不足しているもの
                    iRet = GetSerializerByPropertyName(propertyName, rVal)
                    If iRet = 0 AndAlso rVal IsNot Nothing Then
                        iRet = FZ_FormBase.FZ_FormBase.SetDialogData(m_dialogID, propertyName, rVal)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Maps a property name to its serializer key. An unknown name returns ERR and leaves value
    ''' untouched.
    ''' </summary>
    Private Function GetSerializerByPropertyName(ByVal ident As String, ByRef value As Object) As RetCode
        Dim rVal As RetCode = RetCode.NORMAL

        Select Case ident
            Case "Title"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "DialogTitle", GetType(System.String), value)
                ' The stored title text is passed through GetLocalizedText before use.
                value = GetLocalizedText(CType(value, String))
            Case "X"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "LocationX", GetType(System.Int32), value)
            Case "Y"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "LocationY", GetType(System.Int32), value)
            Case "TargetSceneNo"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetSceneNo", GetType(System.Int32), value)
            Case "TargetUnitNo"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetUnitNo", GetType(System.Int32), value)
            Case "TargetUnitIdent"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetUnitIdent", GetType(System.String), value)
            Case "TargetUnitLabel"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetUnitLabel", GetType(System.String), value)
                ' A missing label becomes an empty string, so the caller's non-null check still
                ' lets it be written.
                If value Is Nothing Then
                    value = ""
                End If
            Case Else
                rVal = RetCode.ERR
        End Select
        Return rVal
    End Function

    ''' <summary>
    ''' Reads the form's current value for a property name. For X and Y on a hidden form it still
    ''' fills value but returns ERR, so callers that write only on success skip the position.
    ''' </summary>
    Private Function GetProperty(ByVal ident As String, ByRef value As Object) As RetCode
        Dim rVal As RetCode = RetCode.NORMAL

        Select Case ident
            Case "Title"
                value = Me.Text
            Case "X"
                If Me.Visible = False Then
                    rVal = RetCode.ERR
                End If
                value = Me.Location.X
            Case "Y"
                If Me.Visible = False Then
                    rVal = RetCode.ERR
                End If
                value = Me.Location.Y
            Case "TargetSceneNo"
                value = m_sceneNo
            Case "TargetUnitNo"
                value = m_unitNo
            Case "TargetUnitIdent"
                value = m_unitIdent
            Case "TargetUnitLabel"
                value = m_unitLabel
            Case "DialogResult"
                value = Me.CustomDialogResult
            Case Else
                rVal = RetCode.ERR
        End Select
        Return rVal
    End Function

    ''' <summary>
    ''' A failed conversion is caught and reported as ERR rather than thrown. X and Y set LocationX
    ''' and LocationY, not the form's Location.
    ''' </summary>
    Private Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode
        Dim rVal As RetCode = RetCode.NORMAL
        Try
            Select Case ident
                Case "Title"
                    Me.Text = CType(value, String)
                Case "X"
                    Me.LocationX = CType(value, Integer)
                Case "Y"
                    Me.LocationY = CType(value, Integer)
                Case "TargetSceneNo"
                    m_sceneNo = CType(value, Integer)
                Case "TargetUnitNo"
                    m_unitNo = CType(value, Integer)
                Case "TargetUnitIdent"
                    m_unitIdent = CType(value, String)
                Case "TargetUnitLabel"
                    m_unitLabel = CType(value, String)
                Case "DialogResult"
                    Me.CustomDialogResult = CType(value, Integer)
                Case Else
                    rVal = RetCode.ERR
            End Select
        Catch ex As Exception
            rVal = RetCode.ERR
        End Try
        Return rVal
    End Function
#End Region

#Region "画面の設定フィギュアのパック設定"
    '画面の設定フィギュアのパック設定
    Private Sub imgModel_DisplayUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgModel.DisplayUpdate
    End Sub
#End Region

#Region "一覧パラメータ"
    '一覧上でクリックされた時
    Private Sub imgModel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgModel.MouseUp
        Dim DisplayImageX1, DisplayImageY1, IndexNo_, ModelNo_ As Integer
        Dim lastRow As Integer = 35
        ' Page 6 tests only rows 0 to 19. Every other page tests 36 rows.
        If numPageNo.Value = 6 Then
            lastRow = 19
        End If

        '一覧画面上の設定の検索
        For ip As Integer = 0 To lastRow
            For im As Integer = 0 To 4
                ' The grid has 12 rows per column and columns 210 px apart, with model cells 35 px
                ' apart and 32 px square. Row 13, model 2 gives X = 1*210+30+70 = 310 and Y =
                ' 1*38+15 = 53, so clicks in 310..342 by 53..85 hit that cell.
                DisplayImageX1 = Math.Floor(ip / 12) * 210 + 30 + im * 35
                DisplayImageY1 = (ip Mod 12) * 38 + 15
                If e.X >= DisplayImageX1 And e.X <= DisplayImageX1 + 32 And e.Y >= DisplayImageY1 And e.Y <= DisplayImageY1 + 32 Then

                    ' Converts the page row to a global index: page 2, row 13 gives 13 + 36 = 49.
                    IndexNo_ = ip + (numPageNo.Value - 1) * 36
                    ModelNo_ = im

                    '古い点滅とリストフォーカスを解除
                    listIndex.Items(indexNo).Focused = False
                    listIndex.Items(indexNo).Selected = False
                    listModel.Items(modelNo).Focused = False
                    listModel.Items(modelNo).Selected = False

                    '新しい点滅とリストフォーカスを設定
                    modelNo = ModelNo_
                    indexNo = IndexNo_

                    '新しいモデル一覧の表示
                    '一覧リストの更新
                    RefreshModelList(indexNo)

                    listModel.Items(modelNo).Focused = True
                    listModel.Items(modelNo).Selected = True
                    listModel.Focus()

                    listIndex.Items(indexNo).Focused = True
                    listIndex.Items(indexNo).Selected = True

                    ' A non-empty second column means a model is registered there: Edit and Delete
                    ' are enabled and Regist is not. An empty column gives the opposite.
                    If listModel.Items(modelNo).SubItems(1).Text <> "" Then
                        btnEntry.Enabled = False
                        btnEdit.Enabled = True
                        btnDelete.Enabled = True
                    Else
                        btnEntry.Enabled = True
                        btnEdit.Enabled = False
                        btnDelete.Enabled = False
                    End If
                    '全てのディスプレイ更新
                    imgModel.Refresh()
                    ' Stops at the first hit, since the cells do not overlap.
                    Exit Sub
                End If
            Next
        Next

    End Sub

    'ページ画面を最新のデータでアップデートする
    Private Sub RefreshDisp()

        '古いリストフォーカスを解除
        listIndex.Items(indexNo).Focused = False
        listIndex.Items(indexNo).Selected = False
        listModel.Items(modelNo).Focused = False
        listModel.Items(modelNo).Selected = False

        '一覧のインデックスをスクロールバーの状態にあわせる
        indexNo = indexNo Mod 36 + (numPageNo.Value - 1) * 36
        ' Past the last index, both the index and the model are clamped: indexNo goes to NumIndex
        ' - 1 and modelNo to 4.
        If indexNo > NumIndex - 1 Then
            indexNo = NumIndex - 1
            modelNo = 4
        End If

        '一覧リストの更新
        RefreshModelList(indexNo)

        '新しいInde情報をリストフォーカスにセット
        listModel.Items(modelNo).Focused = True
        listModel.Items(modelNo).Selected = True
        listModel.Focus()

        listIndex.Items(indexNo).Focused = True
        listIndex.Items(indexNo).Selected = True

        ' The same rule as in imgModel_MouseUp decides which of Regist, Edit and Delete are
        ' available.
        If listModel.Items(modelNo).SubItems(1).Text <> "" Then
            btnEntry.Enabled = False
            btnEdit.Enabled = True
            btnDelete.Enabled = True
        Else
            btnEntry.Enabled = True
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        End If

        '一覧の更新
        If indexNoPageChangeFlg = False Then
            imgModel.Refresh()
        End If

    End Sub
#End Region

#Region "ICustomForm"
    Public ReadOnly Property [Error]() As Boolean Implements ICustomForm.[Error]
        Get
            ' Exposes err_Flag unchanged.
            Return err_Flag
        End Get
    End Property

    Public Property DialogType() As DialogType Implements ICustomForm.DialogType
        Get
            Return m_dialogType
        End Get
        Set(ByVal value As DialogType)
            m_dialogType = value
        End Set
    End Property

    Public Property DataSetMode() As DataSetMode Implements ICustomForm.DataSetMode
        Get
            ' Always reports NoMeasureStop. The setter discards what it is given.
            Return CustomDialog.DataSetMode.NoMeasureStop
        End Get
        Set(ByVal value As DataSetMode)
        End Set
    End Property

    ''' <summary>
    ''' Writes one property to the dialog data, but only when GetProperty succeeds with a value. A
    ''' hidden form's X and Y are therefore not written.
    ''' </summary>
    Private Sub SetDialogDataFromProperty(ByVal dataIdent As String)
        Dim rVal As Object = Nothing
        Dim iRet As RetCode = GetProperty(dataIdent, rVal)
        If iRet = RetCode.NORMAL AndAlso rVal IsNot Nothing Then
            iRet = FZ_FormBase.FZ_FormBase.SetDialogData(m_dialogID, dataIdent, rVal)
        End If
    End Sub

    Public Property DialogTitle() As String Implements ICustomForm.DialogTitle
        Get
            Return Me.Text
        End Get
        Set(ByVal value As String)
            ' The raw title is kept in m_dialogTitle and the localized text is shown. The getter
            ' returns the shown text.
            m_dialogTitle = value
            Me.Text = GetLocalizedText(m_dialogTitle)
        End Set
    End Property

    Public Property LocationX() As Integer Implements ICustomForm.LocationX
        Get
            Return m_locationX
        End Get
        Set(ByVal value As Integer)
            ' Only stores the value. Nothing in this code moves the form.
            m_locationX = value
        End Set
    End Property

    Public Property LocationY() As Integer Implements ICustomForm.LocationY
        Get
            Return m_locationY
        End Get
        Set(ByVal value As Integer)
            m_locationY = value
        End Set
    End Property

    Public Property CustomDialogResult() As Integer Implements ICustomForm.CustomDialogResult
        Get
            Return m_dialogResult
        End Get
        Set(ByVal value As Integer)
            m_dialogResult = value
        End Set
    End Property

    Private Sub DialogData_To_EntityData()
        ' m_SuspendEvent is True while stored values are applied and the dialog is resized, then
        ' cleared.
        m_SuspendEvent = True
        LoadPartValue()
        ResizeDialog()
        m_SuspendEvent = False
    End Sub

    Private Sub EntityData_To_DialogData()
        If m_partsCtrl Is Nothing Then
            Return
        End If

        ' Uses the ALL group, while loading uses only the PAGELOADING group, so more names may be
        ' written than are read back.
        Dim propertyNames As String() = m_partsCtrl.GetFormPartsListString(CType(GroupKind.ALL, String))
        If (propertyNames Is Nothing) = False AndAlso (propertyNames.Length > 0) Then
            For Each propertyName As String In propertyNames
                SetDialogDataFromProperty(propertyName)
            Next
        End If
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)
        ' Runs after normal processing. For message &H8100, WParam -1 loads dialog data into the
        ' form, -2 writes the form to dialog data, and 0 closes the form. Other values are
        ' ignored.
        If m.Msg = &H8100 Then
            Select Case m.WParam
                Case New IntPtr(-1)
                    DialogData_To_EntityData()
                Case New IntPtr(-2)
                    EntityData_To_DialogData()
                Case IntPtr.Zero
                    Me.Close()
            End Select
        End If
    End Sub
#End Region

End Class
