' Backs the model dictionary dialog, where the user registers figure models grouped by index and
' tunes their search settings. Every control event writes its value into the unit data of m_unitNo
' through SetUnitData, and the lists and buttons are rebuilt from GetUnitData. Index and model
' selections are combined into one slot number, indexNo * NumModel + modelNo, which addresses
' figures and the per-slot flags in bRegistCheck. When models already exist (bRegist), changing a
' search setting raises a red re-registration warning and flags every slot. RegistCheck clears
' that warning only once no flagged slot still holds a registered model.
Imports FZ_CustomControl
Imports FZ_FormBase
Imports ProcItemForm


Partial Public Class ModelDictionaryForm : Inherits ProcItemForm.ProcItemForm : Implements ICustomForm
  ''' <summary>
  ''' Applies one named property from the caller. Unrecognised identifiers return RetCode.ERR. Any
  ''' exception from assigning the Object value to the typed member is caught and also reported as
  ''' ERR, so the caller never sees a throw.
  ''' </summary>
  Private Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode
    SetProperty = RetCode.NORMAL

    Try
      Select Case ident
        Case "Title"
          Me.Text = value
        Case "X"
          Me.LocationX = value
        Case "Y"
          Me.LocationY = value
        Case "TargetSceneNo"
          m_sceneNo = value
        Case "TargetUnitNo"
          m_unitNo = value
        Case "TargetUnitIdent"
          m_unitIdent = value
        Case "TargetUnitLabel"
          m_unitLabel = value
        Case "DialogResult"
          CustomDialogResult = value
        Case Else
          SetProperty = RetCode.ERR
      End Select
    Catch ex As Exception
      SetProperty = RetCode.ERR
    End Try

  End Function

  '
  '
  ' 角度設定
  '
  '
  ''' <summary>
  ''' チェックボックスチェックイベント
  ''' </summary>
  ''' <param name="sender">発生源のオブジェクト</param>
  ''' <param name="e">イベントパラメータ</param>
  ''' <remarks></remarks>
  Private Sub chkTurn_CheckStateChanged(ByVal sender As Object, _
                                        ByVal e As System.EventArgs) _
    Handles chkTurn.CheckStateChanged

    ' The angle group is usable only while rotation is on. The flag is still saved below even when
    ' the group is disabled.
    If chkTurn.Checked = True Then
      grpTurn.Enabled = True
    Else
      grpTurn.Enabled = False
    End If

    '情報に保存
    SetUnitData(m_unitNo, "rotation", chkTurn.Value)

    '再登録チェック
    If bRegist = True Then
      ' Unlike the other setting handlers, this warning is not gated by bInit, so it can also fire
      ' during form initialisation. It turns the message red and bold, hides the secondary label
      ' and flags all NumIndex * NumModel slots. RegistCheck then keeps the warning until no
      ' flagged slot is registered.
      Me.lblMessage.ForeColor = Color.Red
      Me.lblMessage.Text = GetText("Message5")
      Me.lblMessage.Font = fontBold
      Me.lblMessage2.Visible = False
      For k = 0 To (NumIndex * NumModel) - 1
        bRegistCheck(k) = True
      Next k
    End If
  End Sub

  '
  '
  ' 精度設定
  '
  '
  ''' <summary>
  ''' '精度スクロールバーイベント
  ''' </summary>
  ''' <param name="sender">発生源のオブジェクト</param>
  ''' <param name="e">イベントパラメータ</param>
  ''' <remarks></remarks>
  Private Sub trkSeido_ValueChanged(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
    Handles trkSeido.ValueChanged

    '情報に保存
    SetUnitData(m_unitNo, "stability", trkSeido.Measurement)

    '値の表示
    If bInit = True Then
      '安定度の値を表示する
      Me.lblStabValue.Text = trkSeido.Measurement.ToString

      '再登録チェック
      If bRegist = True Then
        ' Same warning block as the other setting handlers: red bold Message5, secondary label
        ' hidden and every slot flagged for re-registration.
        Me.lblMessage.ForeColor = Color.Red
        Me.lblMessage.Text = GetText("Message5")
        Me.lblMessage.Font = fontBold
        Me.lblMessage2.Visible = False
        For k = 0 To (NumIndex * NumModel) - 1
          bRegistCheck(k) = True
        Next k
      End If
    End If

  End Sub

  '
  '
  ' 安定度設定
  '
  '
  ''' <summary>
  ''' 安定度スクロールバーイベント
  ''' </summary>
  ''' <param name="sender">発生源のオブジェクト</param>
  ''' <param name="e">イベントパラメータ</param>
  ''' <remarks></remarks>
  Private Sub trkStab_ValueChanged(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) _
    Handles trkStab.ValueChanged

    '情報に保存
    SetUnitData(m_unitNo, "accuracy", trkStab.Measurement)

    '値の表示
    If bInit = True Then
      '精度の値を表示する
      Me.lblSeidoValue.Text = trkStab.Measurement.ToString

      '再登録チェック
      If bRegist = True Then
        ' The value written to the "accuracy" key is the one displayed in lblSeidoValue above. The
        ' warning and slot flagging below match the other setting handlers.
        Me.lblMessage.ForeColor = Color.Red
        Me.lblMessage.Text = GetText("Message5")
        Me.lblMessage.Font = fontBold
        Me.lblMessage2.Visible = False
        For k = 0 To (NumIndex * NumModel) - 1
          bRegistCheck(k) = True
        Next k
      End If
    End If

  End Sub

  '
  '
  ' 角度範囲設定
  '
  '
  ''' <summary>
  ''' 角度範囲レンジバーイベント
  ''' </summary>
  ''' <param name="sender">発生源のオブジェクト</param>
  ''' <param name="e">イベントパラメータ</param>
  ''' <remarks></remarks>
  Private Sub limTurnRange_ValueChanged(ByVal sender As Object, _
                                        ByVal e As System.EventArgs) _
    Handles limTurnRange.ValueChanged

    '情報に保存
    SetUnitData(m_unitNo, "startAngle", limTurnRange.LowValue)
    ' The lower and upper ends of the range bar are stored as two separate keys. Both writes
    ' happen even before bInit, and only the warning is gated.
    SetUnitData(m_unitNo, "endAngle", limTurnRange.UppValue)

    '再登録チェック
    If bInit = True Then '角度範囲
      '再登録チェック
      If bRegist = True Then
        Me.lblMessage.ForeColor = Color.Red
        Me.lblMessage.Text = GetText("Message5")
        Me.lblMessage.Font = fontBold
        Me.lblMessage2.Visible = False
        For k = 0 To (NumIndex * NumModel) - 1
          bRegistCheck(k) = True
        Next k
      End If
    End If
  End Sub

  '
  '
  ' サーチ設定
  '
  '
  ''' <summary>
  ''' チェックボックスチェックイベント
  ''' </summary>
  ''' <param name="sender">発生源のオブジェクト</param>
  ''' <param name="e">イベントパラメータ</param>
  ''' <remarks></remarks>
  Private Sub chkSerch_CheckStateChanged(ByVal sender As Object, _
                                         ByVal e As System.EventArgs) _
    Handles chkSerch.CheckStateChanged

    '情報に保存
    SetUnitData(m_unitNo, "smartMode", chkSerch.Value)

    '再登録チェック
    If bInit = True Then
      ' The search-mode flag is always stored. The warning appears only after initialisation and
      ' only when models are already registered.
      If bRegist = True Then
        Me.lblMessage.ForeColor = Color.Red
        Me.lblMessage.Text = GetText("Message5")
        Me.lblMessage.Font = fontBold
        Me.lblMessage2.Visible = False
        For k = 0 To (NumIndex * NumModel) - 1
          bRegistCheck(k) = True
        Next k
      End If
    End If
  End Sub

  '
  '
  ' 文字列設定
  '
  '
  ''' <summary>
  ''' 文字列設定テキストイベント
  ''' </summary>
  ''' <param name="sender">発生源のオブジェクト</param>
  ''' <param name="e">イベントパラメータ</param>
  ''' <remarks></remarks>
  Private Sub string_ValueChanged(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) _
    Handles string1.ValueChanged, string2.ValueChanged, string3.ValueChanged

    ' Records whether any "*" had to be replaced, so the user is warned once after all three
    ' fields are processed.
    Dim check As Boolean = False

    ' 使用できない文字を「-」に置換する
    Dim strValue As String = string1.TextString.Replace("*", "-")
    ' Comparing before and after the Replace detects a "*" without a separate search. The control
    ' is reassigned only when the text actually changed.
    If string1.TextString <> strValue Then

      ' 値が変更された場合は、置換後の文字値を設定する
      check = True
      string1.TextString = strValue

    End If

    ' 使用できない文字を「-」に置換する
    strValue = string2.TextString.Replace("*", "-")
    ' Same replacement for the second field.
    If string2.TextString <> strValue Then

      ' 値が変更された場合は、置換後の文字値を設定する
      check = True
      string2.TextString = strValue

    End If

    ' 使用できない文字を「-」に置換する
    strValue = string3.TextString.Replace("*", "-")
    ' Same replacement for the third field.
    If string3.TextString <> strValue Then

      ' 値が変更された場合は、置換後の文字値を設定する
      check = True
      string3.TextString = strValue

    End If

    '情報に保存
    SetUnitData(m_unitNo, "string", string1.TextString _
                                  & string2.TextString _
                                  & string3.TextString)


    ' The concatenated text has already been saved with "-" in place of "*", so the dialog only
    ' informs the user and does not block the change.
    If check = True Then
      ' 置換が行われた場合は、警告メッセージを表示する
      FZ_CustomControl.MessageDialog.Show(Me, _
                         GetText("err_string0"), _
                         GetText("pnlString"), _
                         IsTopMost(Me.Handle))
    End If

    '文字の再設定
    RefreshList()
    ' RefreshList rewrites the index rows, so the current model and index rows are focused and
    ' selected again to keep the user's place.
    listModel.Items(modelNo).Focused = True
    listModel.Items(modelNo).Selected = True
    listIndex.Items(indexNo).Focused = True
    listIndex.Items(indexNo).Selected = True
  End Sub

  '
  '
  ' 図形設定
  '
  '
  ''' <summary>
  ''' 登録ボタンクリックイベント
  ''' </summary>
  ''' <param name="sender">発生源のオブジェクト</param>
  ''' <param name="e">イベントパラメータ</param>
  ''' <remarks></remarks>
  Private Sub btnInsert_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
    Handles btnEntry.Click, btnEdit.Click

    '編集モードに切り替える
    figsetSetting.SwitchEditMode()

    '図形の登録
    Dim figure(0) As Integer
    ' The slot number picks one figure out of all index/model pairs. For example, with NumModel of
    ' 5, indexNo 2 and modelNo 3 give slot 13. The stored figure for that slot is loaded so Entry
    ' and Edit both start from the existing data, which may be empty.
    Dim kind As Integer
    GetUnitFigure(m_unitNo, indexNo * NumModel + modelNo, kind, figure)

    '登録
    figsetSetting.SetFigureData(figure)

    '座標選択を設定する
    figsetSetting.FigureMax = 8
    ' These three values configure the figure control for the coming edit. The kind is set after
    ' the figure data has been loaded.
    figsetSetting.DataIdentNum_Figure = -1
    figsetSetting.FigureKind = 600

    '登録用パネルに切り替える
    grppnlRegister.Visible = True
    ' Swaps to the registration layout: the register panel, main image and zoom are shown, and the
    ' index panel and model thumbnail are hidden. The Canceled and ModeChanged handlers reverse
    ' this swap.
    grppnlIndex.Visible = False

    imgMain.Visible = True
    zoomMain.Visible = True
    imgModel.Visible = False
  End Sub

  '
  '
  '図形削除
  '
  Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
    ' Five zero-filled integers. Writing them into the slot clears the stored figure.
    Dim delFig(4) As Integer

    ' 図形を削除する
    SetUnitFigure(m_unitNo, indexNo * 5 + modelNo, delFig)

    '再登録チェック
    bRegistCheck(indexNo * 5 + modelNo) = False
    ' The deleted slot no longer holds a model, so its flag is dropped first. RegistCheck can then
    ' clear the warning if no other flagged slot is registered.
    RegistCheck()

    '再描画
    RefreshModelList(indexNo)
    imgModel.Refresh()

    ' After a deletion only Entry makes sense, so Edit and Delete are disabled until a figure is
    ' registered again.
    btnEntry.Enabled = True
    btnEdit.Enabled = False
    btnDelete.Enabled = False

  End Sub

  '
  '
  ' 図形設定キャンセルイベント
  '
  '
  ''' <summary>
  ''' 図形設定変更イベント
  ''' </summary>
  ''' <param name="sender">発生源のオブジェクト</param>
  ''' <param name="e">イベントパラメータ</param>
  ''' <remarks></remarks>
  Private Sub figsetSetting_FigureCanceled(ByVal sender As Object, _
                                           ByVal e As System.EventArgs) _
    Handles figsetSetting.FigureCanceled

    ' Cancelling returns to the index/model layout, the reverse of the swap in btnInsert_Click.
    grppnlRegister.Visible = False
    grppnlIndex.Visible = True

    imgMain.Visible = False
    zoomMain.Visible = False
    imgModel.Visible = True

    RefreshModelList(indexNo)
    imgModel.Refresh()

    ' An empty second column means RefreshModelList found no registered model in this slot. Entry
    ' is offered for empty slots, and Edit/Delete for filled ones.
    If listModel.Items(modelNo).SubItems(1).Text = "" Then
      btnEntry.Enabled = True
      btnEdit.Enabled = False
      btnDelete.Enabled = False
    Else
      btnEntry.Enabled = False
      btnEdit.Enabled = True
      btnDelete.Enabled = True
    End If

  End Sub

  '
  '
  ' 図形設定変更イベント
  '
  '
  ''' <summary>
  ''' 図形設定変更イベント
  ''' </summary>
  ''' <param name="sender">発生源のオブジェクト</param>
  ''' <param name="e">イベントパラメータ</param>
  ''' <remarks></remarks>
  Private Sub figsetSetting_FigureChanged(ByVal sender As Object, _
                                          ByVal e As System.EventArgs) _
    Handles figsetSetting.FigureChanged

    '図形設定コントロールから図形データを取得する
    Dim figure(0) As Integer
    ' The edited figure is read back from the control and stored for the current slot before it is
    ' verified.
    figsetSetting.GetFigureData(figure)

    '図形の設定
    SetUnitFigure(m_unitNo, indexNo * NumModel + modelNo, figure)

    '図形の復帰を確認
    CheckFigureRegister(indexNo * NumModel + modelNo, figsetSetting, GetText("Message2"))
    '図形が未登録であれば編集状態を継続する
    If figsetSetting.FigCount = 0 Then
      '編集モードにする
      figsetSetting.SwitchEditMode()
    Else
      '再登録チェック
      bRegistCheck(indexNo * NumModel + modelNo) = False
      ' A figure now exists, so this slot's re-registration flag is cleared and the warning is
      ' re-evaluated before the list is redrawn.
      RegistCheck()

      '再描画
      RefreshModelList(indexNo)
      imgModel.Refresh()
    End If

    ' Buttons are recomputed from the refreshed list, using the same empty-column rule as the
    ' other handlers.
    If listModel.Items(modelNo).SubItems(1).Text = "" Then
      btnEntry.Enabled = True
      btnEdit.Enabled = False
      btnDelete.Enabled = False
    Else
      btnEntry.Enabled = False
      btnEdit.Enabled = True
      btnDelete.Enabled = True
    End If

  End Sub

  '
  '
  ' 編集切り替えイベント
  '
  '
  ''' <summary>
  ''' 編集切り替えイベント
  ''' </summary>
  ''' <param name="sender">発生源のオブジェクト</param>
  ''' <param name="e">イベントパラメータ</param>
  ''' <remarks></remarks>
  Private Sub figsetSetting_ModeChanged(ByVal sender As System.Object, _
                                        ByVal e As FZ_CustomControl.FigEditModeEventArgs) _
    Handles figsetSetting.ModeChanged

    '再表示
    If e.Mode = FigEditMode.Non Then
      ' Leaving edit mode by any route restores the index/model layout, matching the cancel
      ' handler.
      grppnlRegister.Visible = False
      grppnlIndex.Visible = True

      imgMain.Visible = False
      zoomMain.Visible = False
      imgModel.Visible = True
    End If
  End Sub

  '
  '
  '図形の再設定を確認する
  '
  Private Sub CheckFigureRegister(ByVal figureNo As Integer, _
                                  ByRef figsetTarget As FZ_CustomControl.FigureSetControl, _
                                  ByVal message As String)
    ' Compares the figure in the control with the one stored for figureNo. If they differ, the
    ' control is reset to the stored figure and message is shown.
    Dim figure(0) As Integer
    Dim checkfig() As Integer

    figsetTarget.GetFigureData(figure)

    Dim kind As Integer
    ReDim checkfig(0)
    GetUnitFigure(m_unitNo, figureNo, kind, checkfig)

    Dim isSame As Boolean = True
    ' The low 16 bits of element 0 hold a value that must match before element-wise comparison. It
    ' also sets how many elements are compared.
    Dim wType As Integer = figure(0) And &HFFFF
    Dim wCheck As Integer = checkfig(0) And &HFFFF

    If wType = wCheck Then
      ' The loop covers Ceiling(wCheck / 4) elements, using floating-point division. For example,
      ' wCheck 10 gives 2.5, which rounds up to 3, so elements 0 through 2 are compared. A value
      ' of 0 compares nothing and counts as the same.
      For cnt As Integer = 0 To CInt(Math.Ceiling(wCheck / 4)) - 1
        If figure(cnt) <> checkfig(cnt) Then
          isSame = False
          Exit For
        End If
      Next
    Else
      isSame = False
    End If

    If isSame = False Then
      ' The stored kind is set before the data so the control interprets the restored figure
      ' correctly.
      figsetTarget.FigureKind = kind
      figsetTarget.SetFigureData(checkfig)
      FZ_CustomControl.MessageDialog.Show(Me, _
                         message, _
                         GetText("ErrorTitle"), _
                         IsTopMost(Me.Handle))
    End If
  End Sub

  '
  '
  ' 再登録チェック
  '
  '
  ''' <summary>
  ''' 再登録チェックを行う
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub RegistCheck()
    ' Clears the re-registration warning only when no flagged slot holds a registered model.
    Dim value(0) As Integer
    Dim newstr As String = ""

    '文字列の取得
    GetUnitData(m_unitNo, 10001, newstr)

    '初期値のチェック
    For i = 0 To (NumIndex * NumModel) - 1
      If bRegistCheck(i) = True Then
        ' The string from key 10001 holds one character per slot, and "1" marks a registered
        ' model, as RefreshModelList also reads it. Any flagged slot that is still registered
        ' leaves the warning and all flags unchanged.
        If newstr(i) = "1" Then
          Exit Sub
        End If
      End If
    Next i

    ' Reaching this point means every flagged slot is empty, so all flags are reset together and
    ' the normal black Message3 is restored.
    For i = 0 To (NumIndex * NumModel) - 1
      bRegistCheck(i) = False
    Next i

    Me.lblMessage.ForeColor = Color.Black
    Me.lblMessage.Text = GetText("Message3")
    Me.lblMessage.Font = fontRegular
    Me.lblMessage2.Visible = True

  End Sub

  '
  '
  ' インデックスリスト再表示
  '
  '
  ''' <summary>
  ''' インデックスリストの再描画
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub RefreshList()
    ' Rebuilds the index list from unit data. The first call creates NumIndex two-column rows, and
    ' later calls only overwrite their texts.
    Dim str As String = ""
    Dim index As Integer
    Dim item As ListViewItem
    Dim listStr As String

    '前回情報が無い場合は作成する
    If listIndex.Items.Count = 0 Then
      For index = 0 To NumIndex - 1
        item = New ListViewItem("")
        item.SubItems.Add("")
        listIndex.Items.Add(item)
      Next
    End If

    '文字列の取得
    bRegist = False
    ' bRegist is reset and then set again from the per-index model counts below. The stored
    ' operate index is set to -1 before reading.
    GetUnitData(m_unitNo, "string", str)
    SetUnitData(m_unitNo, "operateIndexNo", -1)

    'インデックス数の取得
    listStr = ""
    GetUnitData(m_unitNo, "modelNum", listStr)
    For index = 0 To NumIndex - 1

      '登録確認
      If bRegist = False Then
        ' modelNum holds one count character per index, and any character other than "0" means
        ' some model is registered. Both it and the "string" value must be at least NumIndex
        ' characters long, or the indexing throws.
        If listStr(index).ToString <> "0" Then
          bRegist = True
        End If
      End If

      '登録数の再表示
      listIndex.Items(index).SubItems(0).Text = str.Substring(index, 1)
      ' Column 0 shows the index's character from the concatenated string, and column 1 shows its
      ' model count.
      listIndex.Items(index).SubItems(1).Text = listStr(index).ToString
    Next index
  End Sub

  '
  '
  ' インデックスリスト選択変更
  '
  '
  ''' <summary>
  ''' インデックスリスト選択変更
  ''' </summary>
  ''' <param name="sender">発生源のオブジェクト</param>
  ''' <param name="e">イベントパラメータ</param>
  ''' <remarks></remarks>
  Private Sub listIndex_SelectedIndexChanged(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) _
    Handles listIndex.SelectedIndexChanged

    ' Exceptions from out-of-range rows are swallowed, so a failed reselection still falls through
    ' to the button update below.
    Try
      'インデックス選択されたときの処理
      If listIndex.Focused = True Then
        'インデックス再選択
        If listIndex.SelectedIndices.Count <> 0 Then
          ' Acts only while the list has focus, so selection changes made by code while the list
          ' is unfocused do not move indexNo.
          indexNo = listIndex.FocusedItem.Index
        End If

        'モデルはインデックスに連動させる
        listModel.Items(modelNo).Selected = False
        ' Switching index always returns to model 0. The old model row is deselected first so only
        ' one model row stays highlighted.
        modelNo = 0

        ' The selected slot is published before the thumbnail repaint and before RefreshModelList,
        ' which rewrites the model rows for the new index.
        SetUnitData(m_unitNo, "selectIndexNo", indexNo * NumModel + modelNo)
        imgModel.Refresh()

        RefreshModelList(indexNo)
      End If

      '選択状態に更新
      listModel.Items(modelNo).Focused = True
      listModel.Items(modelNo).Selected = True

    Catch ex As Exception

    End Try

    ' Button state follows the same empty-column rule, in a separate Try so a selection failure
    ' above does not skip it.
    Try

      'ボタン再設定
      If listModel.Items(modelNo).SubItems(1).Text = "" Then
        btnEntry.Enabled = True
        btnEdit.Enabled = False
        btnDelete.Enabled = False
      Else
        btnEntry.Enabled = False
        btnEdit.Enabled = True
        btnDelete.Enabled = True
      End If

    Catch ex As Exception

    End Try

  End Sub

  '
  '
  ' モデルリスト選択変更
  '
  '
  ''' <summary>
  ''' モデルリスト選択変更
  ''' </summary>
  ''' <param name="sender">発生源のオブジェクト</param>
  ''' <param name="e">イベントパラメータ</param>
  ''' <remarks></remarks>
  Private Sub listModel_SelectedIndexChanged(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) _
    Handles listModel.SelectedIndexChanged

    'モデル選択されたときの処理
    If listModel.Focused = True Then
      Try
        'インデックス再選択
        If listModel.SelectedIndices.Count <> 0 Then
          ' As with the index list, selection changes are handled only while this list has focus.
          ' The slot is recomputed from the unchanged indexNo.
          modelNo = listModel.FocusedItem.Index
        End If

        SetUnitData(m_unitNo, "selectIndexNo", indexNo * NumModel + modelNo)
        imgModel.Refresh()
      Catch ex As Exception

      End Try

      Try
        'ボタン再設定
        If listModel.Items.Count <> 0 Then

          ' The Items.Count guard avoids indexing an empty list. Otherwise, Entry is offered for
          ' empty slots and Edit/Delete for filled ones.
          If listModel.Items(modelNo).SubItems(1).Text = "" Then
            btnEntry.Enabled = True
            btnEdit.Enabled = False
            btnDelete.Enabled = False
          Else
            btnEntry.Enabled = False
            btnEdit.Enabled = True
            btnDelete.Enabled = True
          End If

        End If

      Catch ex As Exception

      End Try
    End If

  End Sub

  '
  '
  ' モデル再表示
  '
  '
  Private Sub RefreshModelList(ByVal index As Integer)
    ' Fills the model column for one index from the registration string under key 10001, and
    ' counts the registered models.
    Dim countModel As Integer = 0
    Dim str As String = ""
    Dim x As Double
    Dim y As Double
    Dim figure(0) As Integer


    GetUnitData(m_unitNo, 10001, str)

    For i = 0 To NumModel - 1

      ' Each registered slot is made the operate target first, so the following
      ' standardX/standardY reads return that model's reference point.
      If str(index * NumModel + i) = "1" Then
        '操作対象モデルの設定
        SetUnitData(m_unitNo, "operateModelNo", indexNo * NumModel + i)

        GetUnitData(m_unitNo, "standardX", x)
        GetUnitData(m_unitNo, "standardY", y)

        ' CInt rounds half to even. For example, x 12.5 shows as 12 and y 13.5 as 14, giving
        ' "(12,14)".
        listModel.Items(i).SubItems(1).Text = "(" & (CInt(x)).ToString & "," & (CInt(y)).ToString & ")" 	'無条件登録

        countModel = countModel + 1
        ' Finding any registered model marks the dialog as having registrations, which enables the
        ' re-registration warnings.
        bRegist = True
      Else
        listModel.Items(i).SubItems(1).Text = ""
      End If
    Next i

    'モデル登録数 
    listIndex.Items(index).SubItems(1).Text = countModel.ToString 	'無条件登録

    'モデル初期表示
    SetUnitData(m_unitNo, "selectIndexNo", indexNo * NumModel + modelNo)

  End Sub

  '
  '
  ' インデックス文字列メニューのポップアップイベント
  '
  '
  Private Sub menuIndex_Popup(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
    Handles menuIndex.Popup

    Dim i As Integer
    Dim str As String = ""

    ' Labels each menu entry with the character assigned to that index. A leading space is added
    ' to each label.
    GetUnitData(m_unitNo, "string", str)

    For i = 0 To NumIndex - 1
      ' In menu text a single "&" marks a mnemonic, so a literal "&" must be doubled to be
      ' displayed.
      If str.Substring(i, 1) = "&" Then
        menuIndex.MenuItems(i).Text = " " & "&" & str.Substring(i, 1)
      Else
        menuIndex.MenuItems(i).Text = " " & str.Substring(i, 1)
      End If

    Next

  End Sub

  '自動割振
  Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
    ' Each MenuItemN stores N - 1 as "autoIndex", so MenuItem1 gives 0 and MenuItem36 gives 35.
    ' The main image is repainted right away to show the result.
    SetUnitData(m_unitNo, "autoIndex", 0)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
    SetUnitData(m_unitNo, "autoIndex", 1)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
    SetUnitData(m_unitNo, "autoIndex", 2)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
    SetUnitData(m_unitNo, "autoIndex", 3)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
    SetUnitData(m_unitNo, "autoIndex", 4)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
    SetUnitData(m_unitNo, "autoIndex", 5)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
    SetUnitData(m_unitNo, "autoIndex", 6)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
    SetUnitData(m_unitNo, "autoIndex", 7)
    imgMain.Refresh()
  End Sub

  ''' <summary>
  ''' Same pattern: MenuItem9 stores 8 and repaints the main image.
  ''' </summary>
  Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
    SetUnitData(m_unitNo, "autoIndex", 8)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
    SetUnitData(m_unitNo, "autoIndex", 9)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
    SetUnitData(m_unitNo, "autoIndex", 10)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
    SetUnitData(m_unitNo, "autoIndex", 11)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
    SetUnitData(m_unitNo, "autoIndex", 12)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
    SetUnitData(m_unitNo, "autoIndex", 13)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
    SetUnitData(m_unitNo, "autoIndex", 14)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
    SetUnitData(m_unitNo, "autoIndex", 15)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
    SetUnitData(m_unitNo, "autoIndex", 16)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
    SetUnitData(m_unitNo, "autoIndex", 17)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
    SetUnitData(m_unitNo, "autoIndex", 18)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
    SetUnitData(m_unitNo, "autoIndex", 19)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
    SetUnitData(m_unitNo, "autoIndex", 20)
    imgMain.Refresh()
  End Sub

  ''' <summary>
  ''' Same pattern: MenuItem22 stores 21 and repaints the main image.
  ''' </summary>
  Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
    SetUnitData(m_unitNo, "autoIndex", 21)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
    SetUnitData(m_unitNo, "autoIndex", 22)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
    SetUnitData(m_unitNo, "autoIndex", 23)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
    SetUnitData(m_unitNo, "autoIndex", 24)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
    SetUnitData(m_unitNo, "autoIndex", 25)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
    SetUnitData(m_unitNo, "autoIndex", 26)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
    SetUnitData(m_unitNo, "autoIndex", 27)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
    SetUnitData(m_unitNo, "autoIndex", 28)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
    SetUnitData(m_unitNo, "autoIndex", 29)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
    SetUnitData(m_unitNo, "autoIndex", 30)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click
    SetUnitData(m_unitNo, "autoIndex", 31)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem33.Click
    SetUnitData(m_unitNo, "autoIndex", 32)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click
    SetUnitData(m_unitNo, "autoIndex", 33)
    imgMain.Refresh()
  End Sub

  Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click
    SetUnitData(m_unitNo, "autoIndex", 34)
    imgMain.Refresh()
  End Sub

  ''' <summary>
  ''' The last entry, MenuItem36, stores 35, the highest auto-index value set here.
  ''' </summary>
  Private Sub MenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem36.Click
    SetUnitData(m_unitNo, "autoIndex", 35)
    imgMain.Refresh()
  End Sub
End Class
