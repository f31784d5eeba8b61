' Manages the item list and property panel of a dialog designer: items are added or pasted onto
' the selected tab page, each list view row is kept in step with its control, and only the
' property panels that fit the selected item's kind are shown. Selection lives in two places at
' once, the rows' highlight/Checked/Focused state and each part's EditMode (Custom, Selected or
' Focused), and the add and click handlers update both before SetButtonControl recomputes which
' buttons are enabled. Dragging a selected part shows DragFrame outlines for the other selected
' parts on the same page and then moves them by the same distance. DragStart creates those frames
' in m_dragList, Draging moves them, and Moved clears them. slctFlg is cleared while the code
' writes values into its own property controls and set back afterwards. The file also writes every
' part into the serializer, checks the size of the saved data, and tracks the Ctrl/Shift modifier.
Imports System.ComponentModel
Imports System.IO
Imports UnitDataControl
Imports VariableManager


Partial Public Class CustomDesignForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

#Region "Function"

#Region " SetButtonControl - UI表示の更新 "
    ''' <summary>
    ''' [機能]UI表示の更新
    ''' </summary>
    ''' <param name="selectedList">選択されたItemのIndexリスト</param>
    ''' <remarks>なし</remarks>
    Private Sub SetButtonControl(Optional ByVal selectedList() As Integer = Nothing)

        ' 画面の他の要素の値が変わったときに値を反映させない為の対策
        ' 一度画面の値を全て読み込んだ後にこのメソッドを呼ぶ
        ' 下記処理でこの画面の更新する（押せるボタンの判定）時に初めて値を反映させる
        If IsNothing(selectedList) Then
            ' When no list is passed, the current selection comes from GetSelectedItemIndexs, so
            ' callers may update the rows first and then call this with no argument.
            selectedList = GetSelectedItemIndexs()
        End If
        ' Paste needs both a copied item and room for one more. With MAX_ITEM_NUM items already
        ' listed, paste stays disabled even when copyItem is set. The multi-item branch below can
        ' turn it off again.
        If Not (IsNothing(copyItem)) AndAlso (listItem.Items.Count < MAX_ITEM_NUM) Then
            btnPaste.Enabled = True
        Else
            btnPaste.Enabled = False
        End If
        ' An empty list, no focused row or no selected rows all hide the property group and
        ' disable every editing button. btnAdd and btnPaste keep the values set elsewhere.
        If listItem.Items.Count = 0 OrElse IsNothing(listItem.FocusedItem) OrElse selectedList.Length = 0 Then
            ' Controlを非表示状態にする
            grpProperty.Visible = False
            btnCopy.Enabled = False
            btnDelete.Enabled = False
            btnUp.Enabled = False
            btnDown.Enabled = False
            btnLeft.Enabled = False
            btnRight.Enabled = False
            btnTop.Enabled = False
            btnBottom.Enabled = False
            btnOffsetV.Enabled = False
            btnOffsetH.Enabled = False

        Else
            ' With a single item in the list, moving and aligning are all disabled. The property
            ' group and copy/delete are turned on only when exactly one row is selected.
            If listItem.Items.Count = 1 Then
                '1個選択すると、Controlを表示状態にする
                If selectedList.Length = 1 Then
                    grpProperty.Visible = True
                    btnCopy.Enabled = True
                    btnDelete.Enabled = True
                End If
                btnUp.Enabled = False
                btnDown.Enabled = False
                btnLeft.Enabled = False
                btnRight.Enabled = False
                btnTop.Enabled = False
                btnBottom.Enabled = False
                btnOffsetV.Enabled = False
                btnOffsetH.Enabled = False
            ElseIf listItem.Items.Count > 1 Then
                ' From two items up, Add is enabled only below MAX_ITEM_NUM, and reaching the
                ' limit also overrides the paste decision made above.
                If listItem.Items.Count >= MAX_ITEM_NUM Then
                    btnAdd.Enabled = False
                    btnPaste.Enabled = False
                Else
                    btnAdd.Enabled = True
                End If
                If selectedList.Length = 1 Then
                    '1個選択すると、Controlを表示状態にする
                    grpProperty.Visible = True
                    btnCopy.Enabled = True
                    btnDelete.Enabled = True
                    ' Up is off for the first row, and Down is off for the last row or when the
                    ' focused index is 127. For example, focused index 0 of 5 rows gives Up off
                    ' and Down on, and index 4 of 5 gives Up on and Down off.
                    If listItem.FocusedItem.Index = 0 Then
                        btnUp.Enabled = False
                    Else
                        btnUp.Enabled = True
                    End If
                    If listItem.FocusedItem.Index = 127 Or listItem.FocusedItem.Index = listItem.Items.Count - 1 Then
                        btnDown.Enabled = False
                    Else
                        btnDown.Enabled = True
                    End If
                    btnLeft.Enabled = False
                    btnRight.Enabled = False
                    btnTop.Enabled = False
                    btnBottom.Enabled = False
                    btnOffsetV.Enabled = False
                    btnOffsetH.Enabled = False
                Else
                    'Controlを非表示状態にする
                    grpProperty.Visible = False
                    ' With several rows selected, the property group, copy, up and down are off,
                    ' while delete and the left/right/top/bottom/offset buttons are enabled. Those
                    ' six buttons are enabled only in this case.
                    btnCopy.Enabled = False
                    btnDelete.Enabled = True
                    btnUp.Enabled = False
                    btnDown.Enabled = False
                    btnLeft.Enabled = True
                    btnRight.Enabled = True
                    btnTop.Enabled = True
                    btnBottom.Enabled = True
                    btnOffsetV.Enabled = True
                    btnOffsetH.Enabled = True
                End If
            End If
        End If

    End Sub
#End Region

#Region " ItemAdditionProc - Item追加または貼り付け "
    ''' <summary>
    ''' [機能]Item追加または貼り付け
    ''' </summary>
    ''' <remarks>なし</remarks>
    Private Sub ItemAdditionProc(ByVal itemKind As Integer)

        ' The new control is placed on the selected tab page, and both unit slots start at
        ' m_defaultUnitNo with the identifier looked up for m_sceneNo.
        Dim part As FormParts_Base = AddItemControl(itemKind)
        part.UnitNo1 = CStr(m_defaultUnitNo)
        part.UnitIdent1 = Common.GetUnitItemIdent(m_sceneNo, m_defaultUnitNo)

        part.UnitNo2 = CStr(m_defaultUnitNo)
        part.UnitIdent2 = Common.GetUnitItemIdent(m_sceneNo, m_defaultUnitNo)

        ' Passing True makes the new item the only selected and focused one.
        ItemAdditionProc(part, True)

    End Sub
    Private Sub ItemAdditionProc(ByVal part As FormParts_Base, Optional ByVal focus As Boolean = True)
        Dim itemKind As Integer
        Dim lvi As New ListViewItem
        Dim listIndex As Integer

        itemKind = GetItemKind(part)
        ' A blank row is appended first because UpdateListData finds its row through
        ' GetItemListIndex(part), so the row must exist before it fills the columns.
        listItem.Items.Add(lvi)
        UpdateListData(part)

        If focus Then
            listIndex = GetItemListIndex(part)
            ' The new row is focused, then every row is cleared and only the new row is
            ' highlighted and Checked again, so exactly one row ends up selected.
            listItem.Items(listIndex).Focused = True
            ' 全てのアイテムを選択解除
            For i As Integer = 0 To listItem.Items.Count - 1
                listItem.Items(i).BackColor = SystemColors.Window
                listItem.Items(i).ForeColor = SystemColors.WindowText
                listItem.Items(i).Checked = False
            Next
            ' 追加された項目を再度選択状態に戻す
            listItem.Items(listIndex).BackColor = System.Drawing.SystemColors.Highlight
            listItem.Items(listIndex).ForeColor = System.Drawing.SystemColors.Window
            listItem.Items(listIndex).Checked = True

            ' firstSelectedIndex records the new row as the anchor of the selection.
            firstSelectedIndex = listItem.FocusedItem.Index

            ' Fills the property panel from the new part while slctFlg is off.
            SetControlVisible(part)

            '画面追加後に全てのItemのモードを"Custom"にしてから追加された項目のモードを"Focused"にする
            For i As Integer = 0 To TabControl.TabPages(TabControl.SelectedIndex).Controls.Count - 1
                Dim temppart As FormParts_Base = TabControl.TabPages(TabControl.SelectedIndex).Controls.Item(i)
                temppart.EditMode = MODE.Custom
            Next
            part.EditMode = MODE.Focused
        End If

        ' RemoveEventHandler is called whether or not focus was requested.
        part.RemoveEventHandler()
        ' The next new item goes 8 pixels below this one, and the position wraps back to 10 once
        ' it passes the page height. For example, with page height 300, start 260 and part height
        ' 40, the start becomes 308, which is over 300, so it resets to 10.
        startPositionH += part.Size.Height + 8

        If TabControl.TabPages(TabControl.SelectedIndex).Size.Height < startPositionH Then
            startPositionH = 10
        End If

    End Sub
#End Region

#Region " Item追加時に呼ばれるイベント、初期設定を行う "
    ''' <summary>
    ''' [機能]Controls追加時の処理
    ''' </summary>
    ''' <param name="itemKind">追加するItemのItem_Kind値</param>
    Private Function AddItemControl(ByVal itemKind As Integer) As FormParts_Base

        'Controlの初期設定
        Dim newPart As FormParts_Base = Nothing
        ' Every kind is placed at x = 10 and y = startPositionH on the selected page in Custom
        ' mode. The Select only maps the ITEM_TYPE value to the control type to create.
        Dim selectedTabIndex As Integer = TabControl.SelectedIndex

        Select Case itemKind
            Case ITEM_TYPE.NUMERICBOX
                newPart = m_formSetting.AddItem(Serializer, TabControl.TabPages(selectedTabIndex), GetType(NumericBox), _
                                                New Point(10, startPositionH), MODE.Custom, TabControl)
            Case ITEM_TYPE.LIMITBOX
                newPart = m_formSetting.AddItem(Serializer, TabControl.TabPages(selectedTabIndex), GetType(LimitBox), _
                                                New Point(10, startPositionH), MODE.Custom, TabControl)
            Case ITEM_TYPE.SOFTKEYBOARD
                newPart = m_formSetting.AddItem(Serializer, TabControl.TabPages(selectedTabIndex), GetType(SoftKeybord), _
                                                New Point(10, startPositionH), MODE.Custom, TabControl)
            Case ITEM_TYPE.RADIOBUTTON
                newPart = m_formSetting.AddItem(Serializer, TabControl.TabPages(selectedTabIndex), GetType(RadioButton), _
                                                New Point(10, startPositionH), MODE.Custom, TabControl)
            Case ITEM_TYPE.CHECKBOX
                newPart = m_formSetting.AddItem(Serializer, TabControl.TabPages(selectedTabIndex), GetType(CheckBox), _
                                                New Point(10, startPositionH), MODE.Custom, TabControl)
            Case ITEM_TYPE.COMBOBOX
                newPart = m_formSetting.AddItem(Serializer, TabControl.TabPages(selectedTabIndex), GetType(ComboBox), _
                                                New Point(10, startPositionH), MODE.Custom, TabControl)
            Case ITEM_TYPE.IMAGEBUTTON
                newPart = m_formSetting.AddItem(Serializer, TabControl.TabPages(selectedTabIndex), GetType(ImageButton), _
                                                New Point(10, startPositionH), MODE.Custom, TabControl)
            Case ITEM_TYPE.LABEL
                newPart = m_formSetting.AddItem(Serializer, TabControl.TabPages(selectedTabIndex), GetType(Label), _
                                                New Point(10, startPositionH), MODE.Custom, TabControl)
            Case ITEM_TYPE.PICTUREBOX
                newPart = m_formSetting.AddItem(Serializer, TabControl.TabPages(selectedTabIndex), GetType(PictureBox), _
                                                New Point(10, startPositionH), MODE.Custom, TabControl)
        End Select

        ' A kind not listed above leaves newPart as Nothing, and the function returns before any
        ' setup or handler wiring.
        If newPart Is Nothing Then
            Return Nothing
        End If

        'Itemを生成時に初期値を指定するとき
        newPart.SetText(newPart.Name)
        newPart.GridSize = m_gridSize
        'イベントの追加
        SetEventHandle(newPart)

        Return newPart
    End Function
#End Region

#Region " Item追加（貼り付け）時に呼ばれるイベントを追加する "
    ''' <summary>
    ''' [機能]Item追加（貼り付け）時に呼ばれるイベントを追加する
    ''' </summary>
    ''' <param name="tempPart">追加したItem</param>
    ''' <remarks>なし</remarks>
    Private Sub SetEventHandle(ByVal tempPart As FormParts_Base)
        ' Item サイズ変更イベントに Sub Item_Enterメソッドを追加
        AddHandler tempPart.pnlResizeLeftTop.Click, AddressOf item_selected
        AddHandler tempPart.pnlResizeTop.Click, AddressOf item_selected
        AddHandler tempPart.pnlResizeRightTop.Click, AddressOf item_selected
        AddHandler tempPart.pnlResizeRight.Click, AddressOf item_selected
        AddHandler tempPart.pnlResizeRightBottom.Click, AddressOf item_selected
        AddHandler tempPart.pnlResizeBottom.Click, AddressOf item_selected
        AddHandler tempPart.pnlResizeLeftBottom.Click, AddressOf item_selected
        AddHandler tempPart.pnlResizeLeft.Click, AddressOf item_selected

        AddHandler tempPart.pnlResizeRightBase.Click, AddressOf panel_selected
        AddHandler tempPart.pnlResizeLeftBase.Click, AddressOf panel_selected
        AddHandler tempPart.pnlResizeBottomBase.Click, AddressOf panel_selected
        AddHandler tempPart.pnlResizeTopBase.Click, AddressOf panel_selected
        AddHandler tempPart.Moved, AddressOf Module_Moved
        AddHandler tempPart.DragStart, AddressOf Module_DragStart
        AddHandler tempPart.Draging, AddressOf Module_Draging

    End Sub
#End Region

#Region " Itemの標示内容を更新"
    ''' <summary>
    ''' [機能]Itemの標示内容を更新
    ''' </summary>
    ''' <param name="part">対象のItemオブジェクト</param>
    ''' <remarks>なし</remarks>
    Private Sub UpdateListData(ByVal part As FormParts_Base)

        ' The row is found by the part's list index. A row is padded to two subitems, because a
        ' new ListViewItem has only one. Both columns are reset to "-" and then filled. For
        ' example, a part at index 3 named Label1 gets "3" and "<kind name>（Label1）".
        Dim lvi As ListViewItem = listItem.Items(GetItemListIndex(part))
        Dim itemKind As Integer = GetItemKind(part)

        While lvi.SubItems.Count < 2
            lvi.SubItems.Add("-")
        End While

        For colIndex As Integer = 0 To 1
            lvi.SubItems(colIndex).Text = "-"
        Next colIndex

        lvi.SubItems(0).Text = GetItemListIndex(part)
        lvi.SubItems(1).Text = String.Format("{0}（{1}）", GetItemKindName(itemKind), part.Name)

    End Sub

#End Region

#Region " アイテムの情報をフォームコントロールに設定 "
    ''' <summary>
    ''' [機能]アイテムの情報をフォームコントロールに設定
    ''' </summary>
    ''' <param name="parts">対象のFormParts_Baseオブジェクト</param>
    ''' <remarks></remarks>
    Private Sub SetControlVisible(ByVal parts As FormParts_Base)

        ' Nothing is ignored, so callers may pass an unresolved part.
        If parts Is Nothing Then
            Return
        End If

        ' slctFlg is off while the setters write into the property controls. Every setter runs for
        ' every part and shows or hides its own panel by the part's type, so panels left from a
        ' previously shown kind are hidden.
        slctFlg = False
        'イベントを起こさないように、常に非表示状態にする
        SetItemKind(parts)
        SetItemTitle(parts)
        SetItemPosition(parts)
        SetUnitNoValue(parts)
        SetLimitBoxValue(parts)
        SetRadioButtonValue(parts)
        SetComboBoxValue(parts)
        SetImageButtonValue(parts)
        SetPictureBoxValue(parts)
        slctFlg = True

    End Sub

    ''' <summary>
    ''' [機能]Itemの種類を表示
    ''' </summary>
    ''' <param name="parts">対象のFormParts_Baseオブジェクト</param>
    ''' <remarks>なし</remarks>
    Private Sub SetItemKind(ByVal parts As FormParts_Base)
        ' The header reads index, a dot, the kind name and the name in full-width parentheses, for
        ' example "2.<kind name>（Label1）".
        lblItemID.Text = String.Format("{0}.{1}（{2}）", GetItemListIndex(parts), GetItemKindName(GetItemKind(parts)), parts.Name)
    End Sub

    ''' <summary>
    ''' [機能]Itemのタイトルを表示
    ''' </summary>
    ''' <param name="parts">対象のFormParts_Baseオブジェクト</param>
    ''' <remarks>なし</remarks>
    Private Sub SetItemTitle(ByVal parts As FormParts_Base)
        ' The title box shows the part's current text, which for a new item is its Name.
        skbItemTitle.TextString = parts.GetText()
    End Sub

    ''' <summary>
    ''' [機能]Itemの位置を表示
    ''' </summary>
    ''' <param name="parts">対象のFormParts_Baseオブジェクト</param>
    ''' <remarks>なし</remarks>
    Private Sub SetItemPosition(ByVal parts As FormParts_Base)
        ' The position boxes show the part's Left and Top in the coordinates of its tab page.
        numPositionX.Value = parts.Left
        numPositionY.Value = parts.Top
    End Sub

    ''' <summary>
    ''' [機能]対象データの選択欄を設定
    ''' </summary>
    ''' <param name="parts">対象のFormParts_Baseオブジェクト</param>
    ''' <remarks>なし</remarks>
    Private Sub SetUnitNoValue(ByVal parts As FormParts_Base)
        Dim itemType As ITEM_TYPE

        ' Image buttons show the first selector only when ActionMode is 7, but they are still
        ' bound to it. Picture boxes show neither selector, limit boxes use only the second one,
        ' and every other kind uses the first.
        itemType = CType(GetItemKind(parts), ITEM_TYPE)
        If itemType = ITEM_TYPE.IMAGEBUTTON Then
            If DirectCast(parts, ImageButton).ActionMode = 7 Then
                dtsTargetData.Visible = True
                dtsTargetData2.Visible = False
            Else
                dtsTargetData.Visible = False
                dtsTargetData2.Visible = False
            End If
            dtsTargetData.SelectedItem = parts
        ElseIf itemType = ITEM_TYPE.PICTUREBOX Then
            dtsTargetData.Visible = False
            dtsTargetData2.Visible = False
        ElseIf itemType = ITEM_TYPE.LIMITBOX Then
            dtsTargetData.Visible = False
            dtsTargetData2.Visible = True
            dtsTargetData2.SelectedItem = parts
        Else
            dtsTargetData.Visible = True
            dtsTargetData2.Visible = False
            dtsTargetData.SelectedItem = parts
        End If
    End Sub

    ''' <summary>
    ''' [機能]最大値・最小値・小数桁数を表示
    ''' </summary>
    ''' <param name="parts">対象のFormParts_Baseオブジェクト</param>
    ''' <remarks>なし</remarks>
    Private Sub SetLimitBoxValue(ByVal parts As FormParts_Base)
        Dim itemKind As Integer = GetItemKind(parts)

        ' The min/max/digits panel depends on the IMinMaxDigit interface, not on the item kind, so
        ' any part that implements it gets the panel.
        If TypeOf parts Is IMinMaxDigit Then
            pnlMaxMin.Visible = True
            Dim minMax As IMinMaxDigit = DirectCast(parts, IMinMaxDigit)
            numDigitNum.Value = minMax.DecimalDigits
            numMaxValue.Value = minMax.MaxValue
            numMinValue.Value = minMax.MinValue
        Else
            pnlMaxMin.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' [機能]ラジオボタンの値を表示
    ''' </summary>
    ''' <param name="parts">対象のFormParts_Baseオブジェクト</param>
    ''' <remarks>なし</remarks>
    Private Sub SetRadioButtonValue(ByVal parts As FormParts_Base)
        If TypeOf parts Is RadioButton Then
            pnlRdoValue.Visible = True
            ' The radio value comes from the inner radioButtonEx control, not from the part
            ' itself.
            numRdoValue.Value = DirectCast(parts, RadioButton).radioButtonEx.Value
        Else
            pnlRdoValue.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' [機能]コンボボックスの項目設定欄を表示
    ''' </summary>
    ''' <param name="parts">対象のFormParts_Baseオブジェクト</param>
    ''' <remarks>なし</remarks>
    Private Sub SetComboBoxValue(ByVal parts As FormParts_Base)
        ' The combo box item-setting panel is only shown or hidden here; no values are loaded into
        ' it.
        If TypeOf parts Is ComboBox Then
            pnlItemSet.Visible = True
        Else
            pnlItemSet.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' [機能]ピクチャーボックスの設定を表示
    ''' </summary>
    ''' <param name="parts">対象のFormParts_Baseオブジェクト</param>
    ''' <remarks>なし</remarks>
    Private Sub SetPictureBoxValue(ByVal parts As FormParts_Base)
        If TypeOf parts Is PictureBox Then
            Dim picBox As PictureBox = DirectCast(parts, PictureBox)
            pnlPicBox.Visible = True
            skbPicBoxFilePath.TextString = picBox.FilePath
            ' The combo index is the position of the part's SizeMode within SizeModeList.
            ' Array.IndexOf returns -1 when the mode is not listed, and setting SelectedIndex to
            ' -1 leaves the combo with no selection.
            cmbPicBoxSizeMode.SelectedIndex = Array.IndexOf(SizeModeList, CType(picBox.SizeMode, PictureBoxSizeMode))
        Else
            pnlPicBox.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' [機能]イメージボタンの設定を表示
    ''' </summary>
    ''' <param name="parts">対象のFormParts_Baseオブジェクト</param>
    ''' <remarks>なし</remarks>
    Private Sub SetImageButtonValue(ByVal parts As FormParts_Base)
        If TypeOf parts Is ImageButton Then
            Dim imgButton As ImageButton = DirectCast(parts, ImageButton)
            pnlEvent.Visible = True
            pnlMacroCommand.Visible = True
            ' The event list is built for the current ActionMode before SelectedValue is set from
            ' that same mode.
            CreateEventList(imgButton.ActionMode)
            cmbEvent.SelectedValue = imgButton.ActionMode
            txtDialogIdVar.Text = DirectCast(parts, ImageButton).DialogIDVariable
            skbBtnMacroCommand.TextString = imgButton.McrCommand
            ' Each ActionMode shows at most one detail panel. pnlMacroCommand was just made
            ' visible but stays on only for mode 8. Modes 2, 3 and 4 refill the dialog list, with
            ' all dialogs for 2 and custom ones for 3 and 4. The stored DialogID is selected only
            ' when that list contains it.
            Select Case imgButton.ActionMode
                Case 2, 3, 4
                    pnlVariable.Visible = True
                    pnlBtnData.Visible = False
                    pnlDialogResult.Visible = False
                    pnlMacroCommand.Visible = False
                    If imgButton.ActionMode = 2 Then
                        RefreshDialogComboBox(DialogType.All)
                    Else
                        RefreshDialogComboBox(DialogType.Custom)
                    End If
                    If cmbTargetDialogID.Items.Contains(DirectCast(parts, ImageButton).DialogID) Then
                        cmbTargetDialogID.SelectedIndex = Common.FindString(cmbTargetDialogID, DirectCast(parts, ImageButton).DialogID)
                    End If
                Case 7
                    pnlVariable.Visible = False
                    pnlBtnData.Visible = True
                    pnlDialogResult.Visible = False
                    skbBtnData.TextString = imgButton.Value
                    pnlMacroCommand.Visible = False
                Case 0, 1
                    pnlVariable.Visible = False
                    pnlBtnData.Visible = False
                    pnlDialogResult.Visible = True
                    numDialogResultValue.Value = imgButton.DialogResultValue
                    pnlMacroCommand.Visible = False
                Case 8
                    pnlVariable.Visible = False
                    pnlBtnData.Visible = False
                    pnlDialogResult.Visible = False
                    pnlMacroCommand.Visible = True
                Case Else
                    pnlVariable.Visible = False
                    pnlBtnData.Visible = False
                    pnlDialogResult.Visible = False
                    pnlMacroCommand.Visible = False
            End Select
        Else
            ' Any part that is not an image button hides all of the image-button panels.
            pnlEvent.Visible = False
            pnlVariable.Visible = False
            pnlBtnData.Visible = False
            pnlDialogResult.Visible = False
            pnlMacroCommand.Visible = False
        End If
    End Sub

#Region "ダイアログの同じページに沿ったコントロールのドラッグ＆ドロップ移動が行えるよう対応（複数のコントロールを一度に移動）"
    ''' <summary>
    ''' [機能]コントロールを移動する(最初のアイテムの起点を比較)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Module_Moved(ByVal sender As Object, ByVal e As MovedEventArgs)
        ' The moved part is clamped first. Then, when event data is present, all drag frames are
        ' removed. If the part is selected and was moved rather than resized, every other selected
        ' part on the page is shifted by e.Distance and clamped. For example, after a drag of (15,
        ' -5), a selected part at (20, 3) goes to (35, -2) and is clamped to (35, 0).
        Dim tempPart As FormParts_Base = DirectCast(sender, FormParts_Base)

        ''移動されたら場所を制限する
        part_moved(tempPart)

        ''移動されたコントロールが複数選択だった場合には複数移動モードにする
        If (e Is Nothing) Then
            ' Without event data only the clamp and the list row refresh happen, and m_dragList is
            ' left as it is.
            Exit Sub
        End If

        ''すべての枠を消去済みにする
        For Each df As DragFrame In m_dragList.Values
            df.HideFrame()
        Next
        ''リストを全て削除
        Me.m_dragList.Clear()

        ''選択されていない場合、移動の前後の変移が無い場合には中断
        If tempPart.EditMode <> MODE.Selected AndAlso tempPart.EditMode <> MODE.Focused Then
            Exit Sub
        End If
        Dim tabPage As TabPage = Me.TabControl.TabPages(Me.TabControl.SelectedIndex)
        ' A nonzero Resize means the part changed size, so the other selected parts stay where
        ' they are.
        If e.Resize.Width <> 0 OrElse e.Resize.Height <> 0 Then
            Exit Sub
        End If

        ''選択されたコントロールを移動
        For Each obj As FormParts_Base In tabPage.Controls
            If obj Is tempPart Then
                Continue For
            End If
            '選択されていない場合には中断
            If obj.EditMode <> MODE.Selected AndAlso obj.EditMode <> MODE.Focused Then
                Continue For
            End If
            '最初のコントロールの変移分だけ移動させる(より下の階層にある構造でもOK)
            obj.Location = New Point(obj.Left + e.Distance.Width, obj.Top + e.Distance.Height)
            part_moved(obj)
        Next

    End Sub
    ''' <summary>
    ''' A drag start of a selected part creates one DragFrame on Panel1 for each other selected
    ''' part, keyed by that part in m_dragList. Module_Draging later looks the frames up by the same
    ''' key. Entries are removed only in Module_Moved, and only when it receives event data.
    ''' </summary>
    Private Sub Module_DragStart(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tempPart As FormParts_Base = DirectCast(sender, FormParts_Base)

        ''移動されたら場所を制限する
        part_moved(tempPart)

        ''選択されていない場合には中断
        If tempPart.EditMode <> MODE.Selected AndAlso tempPart.EditMode <> MODE.Focused Then
            Exit Sub
        End If

        ''全てのコントロールにフレームを設定
        Dim tabPage As TabPage = Me.TabControl.TabPages(Me.TabControl.SelectedIndex)
        For Each obj As FormParts_Base In tabPage.Controls
            If obj Is tempPart Then
                Continue For
            End If
            '選択されていない場合にはDragFrameを作成しない
            If obj.EditMode <> MODE.Selected AndAlso obj.EditMode <> MODE.Focused Then
                Continue For
            End If
            Dim df As New DragFrame(Me.Panel1)
            Me.m_dragList.Add(obj, df)
        Next

    End Sub
    ''' <summary>
    ''' During a drag, only the outline frames move; the controls themselves move once Module_Moved
    ''' runs.
    ''' </summary>
    Private Sub Module_Draging(ByVal sender As Object, ByVal e As MovedEventArgs)
        Dim tempPart As FormParts_Base = DirectCast(sender, FormParts_Base)

        ''移動されたら場所を制限する
        part_moved(tempPart)

        If (e Is Nothing) Then
            Exit Sub
        End If

        ''選択されていない場合には中断
        If tempPart.EditMode <> MODE.Selected AndAlso tempPart.EditMode <> MODE.Focused Then
            Exit Sub
        End If

        ''選択されたコントロールのフレームを移動
        Dim tabPage As TabPage = Me.TabControl.TabPages(Me.TabControl.SelectedIndex)
        For Each obj As FormParts_Base In tabPage.Controls
            If obj Is tempPart Then
                Continue For
            End If
            '選択されていない場合にはDragFrame移動を行わない
            If obj.EditMode <> MODE.Selected AndAlso obj.EditMode <> MODE.Focused Then
                Continue For
            End If
            ' The lookup expects a frame created by Module_DragStart, so the set of selected parts
            ' must not change between drag start and dragging. Each outline covers the part's
            ' current bounds shifted by e.Distance.
            Dim df As DragFrame = m_dragList(obj)
            '最初のコントロールの変移分だけフレームを移動
            df.ShowFrame(New Point(obj.Left + e.Distance.Width, obj.Top + e.Distance.Height), _
                         New Point(obj.Right + e.Distance.Width, obj.Bottom + e.Distance.Height), obj.Parent)
        Next

    End Sub
#End Region

    ''' <summary>
    ''' Negative Left or Top is clamped to 0, and there is no upper bound. The position boxes are
    ''' updated only for the Focused part, with slctFlg off during the write. Every call refreshes
    ''' the part's list row, including parts moved as part of a group.
    ''' </summary>
    Private Sub part_moved(ByVal part As FormParts_Base)


        If part.Left < 0 Then
            part.Left = 0
        End If
        If part.Top < 0 Then
            part.Top = 0
        End If

        If part.EditMode = MODE.Focused Then
            slctFlg = False
            numPositionX.Value = (CType(part.Location.X, Double))
            numPositionY.Value = (CType(part.Location.Y, Double))

            slctFlg = True
        End If
        'Itemの表示内容を更新
        UpdateListData(part)
    End Sub

    ''' <summary>
    ''' [機能]Itemの選択
    ''' </summary>
    ''' <param name="sender">イベントオブジェクト</param>
    ''' <param name="e">イベントパラメータ</param>
    ''' <remarks>なし</remarks>
    Private Sub item_selected(ByVal sender As Object, ByVal e As EventArgs)
        ' A resize handle sits inside a panel that sits directly in the part, so two Parent steps
        ' reach the part.
        Dim cirPanel As CirclePanel = DirectCast(sender, CirclePanel)
        Dim pnl As Panel = cirPanel.Parent
        Dim tempPart As FormParts_Base = pnl.Parent
        part_selected(tempPart)
    End Sub
    Private Sub panel_selected(ByVal sender As Object, ByVal e As EventArgs)
        Dim pnl As Panel = CType(sender, Panel)
        Dim tempPart As FormParts_Base = pnl.Parent
        part_selected(tempPart)

    End Sub
    ''' <summary>
    ''' With Ctrl or Shift held, one part is toggled; otherwise the clicked part becomes the only
    ''' selection. slctFlg stays off for the whole update, and the buttons and property panel are
    ''' refreshed at the end.
    ''' </summary>
    Private Sub part_selected(ByVal tempPart As FormParts_Base)
        slctFlg = False

        Dim lvIndex As Integer = 0
        Dim selectedTabIndex As Integer = TabControl.SelectedIndex
        ' The selection is captured before any change, so a Length of 0 below means this click
        ' starts a new selection.
        Dim selectedListArray() As Integer = GetSelectedItemIndexs()

        If keyControlShift Then
            If tempPart.EditMode = MODE.Custom Then
                Dim tempListIndex As Integer = GetItemListIndex(tempPart)

                '選択状態に変更
                listItem.Items(tempListIndex).BackColor = System.Drawing.SystemColors.Highlight
                listItem.Items(tempListIndex).ForeColor = System.Drawing.SystemColors.Window
                listItem.Items(tempListIndex).Checked = True

                ' The first part picked with a modifier becomes Focused and the anchor of the
                ' selection; later picks only become Selected.
                If selectedListArray.Length = 0 Then
                    'ｵﾌﾞｼﾞｪｸﾄのモードを"Focused"にする
                    listItem.Items(tempListIndex).Focused = True
                    tempPart.EditMode = MODE.Focused
                    firstSelectedIndex = tempListIndex

                Else
                    'ｵﾌﾞｼﾞｪｸﾄのモードを"Selected"にする
                    tempPart.EditMode = MODE.Selected

                End If

            ElseIf tempPart.EditMode = MODE.Selected Then
                Dim tempListIndex As Integer = GetItemListIndex(tempPart)
                '非選択状態に変更
                listItem.Items(tempListIndex).BackColor = SystemColors.Window
                listItem.Items(tempListIndex).ForeColor = SystemColors.WindowText
                listItem.Items(tempListIndex).Checked = False
                'ｵﾌﾞｼﾞｪｸﾄのモードを"Custom"にする
                tempPart.EditMode = MODE.Custom

            ElseIf tempPart.EditMode = MODE.Focused Then
                ' Deselecting the Focused part moves the focus to the first remaining selected
                ' row. That row's control is taken from the page by the same index, which relies
                ' on list order matching the page's control order.
                Dim tempListIndex As Integer = GetItemListIndex(tempPart)

                '非選択状態に変更
                listItem.Items(tempListIndex).BackColor = SystemColors.Window
                listItem.Items(tempListIndex).ForeColor = SystemColors.WindowText
                listItem.Items(tempListIndex).Checked = False
                listItem.Items(tempListIndex).Focused = False
                'ｵﾌﾞｼﾞｪｸﾄのモードを"Custom"にする
                tempPart.EditMode = MODE.Custom

                Dim selectedListArray2() As Integer = GetSelectedItemIndexs()
                If selectedListArray2.Length >= 1 Then
                    listItem.Items(selectedListArray2(0)).Focused = True
                    Dim tempPartFocus As FormParts_Base = TabControl.TabPages(selectedTabIndex).Controls(selectedListArray2(0))
                    'ｵﾌﾞｼﾞｪｸﾄのモードを"Focused"にする
                    tempPartFocus.EditMode = MODE.Focused
                    firstSelectedIndex = selectedListArray2(0)
                End If
            End If


        Else
            ' Without a modifier, the page's controls are walked in order, and lvIndex counts
            ' every control so that it stays aligned with the list rows. Only controls whose
            ' direct base type is FormParts_Base are updated, matched by Name. For example,
            ' clicking the third control highlights row 2, sets it Focused and makes
            ' firstSelectedIndex 2.
            For Each cntrl As System.Windows.Forms.Control In TabControl.TabPages(selectedTabIndex).Controls
                If (cntrl.GetType().BaseType Is GetType(FormParts_Base)) Then
                    Dim part As FormParts_Base = DirectCast(cntrl, FormParts_Base)

                    If part.Name = tempPart.Name Then
                        listItem.Items(lvIndex).BackColor = System.Drawing.SystemColors.Highlight
                        listItem.Items(lvIndex).ForeColor = System.Drawing.SystemColors.Window
                        listItem.Items(lvIndex).Checked = True
                        listItem.Items(lvIndex).Focused = True
                        'ｵﾌﾞｼﾞｪｸﾄのモードを"Focused"にする
                        part.EditMode = MODE.Focused
                        firstSelectedIndex = lvIndex

                    Else
                        listItem.Items(lvIndex).BackColor = SystemColors.Window
                        listItem.Items(lvIndex).ForeColor = SystemColors.WindowText
                        listItem.Items(lvIndex).Checked = False
                        listItem.Items(lvIndex).Focused = False
                        'ｵﾌﾞｼﾞｪｸﾄのモードを"Custom"にする
                        part.EditMode = MODE.Custom
                    End If
                End If
                lvIndex += 1
            Next
        End If


        ' The property panel is refilled only when exactly one row ends up selected. The list then
        ' takes keyboard focus and the buttons are recomputed from the new selection.
        Dim selectedListArray1() As Integer = GetSelectedItemIndexs()

        '1個選択すると、Controlを表示状態にする
        If selectedListArray1.Length = 1 Then
            SetControlVisible(tempPart)
        End If
        listItem.Focus()
        SetButtonControl()

        slctFlg = True

    End Sub
#End Region

    ''' <summary>
    ''' For each tab page, the page's Name and Size are written under "&lt;tab control
    ''' path&gt;.&lt;page name&gt;". For each part on the page, the part gets this serializer and a
    ''' fixed 10-point regular font, saves its own settings, and then has Font, full TypeName,
    ''' Location, Size and ChildIndex written under "&lt;tab control path&gt;.&lt;page
    ''' name&gt;.&lt;control name&gt;". ChildIndex keeps the stacking order of the controls.
    ''' </summary>
    Private Sub SaveToSerializer()
        'ディフォルトのフォント情報
        Dim prop_font As System.Drawing.Font = New Font("ＭＳ ゴシック", 10F, FontStyle.Regular)
        'TabPageの下のControlのフォント情報がないので、TabPageのパスのControlのフォント情報を設定
        Dim fullCate As String = Serializer.GetControlPath(TabControl) & "."
        ' The controls of a TabControl are its tab pages, so this visits every page, not just the
        ' selected one.
        For Each tabPage As TabPage In TabControl.Controls
            ' TabPage情報
            Serializer.SetValue(fullCate & tabPage.Name, "Name", GetType(String), tabPage.Name)
            Serializer.SetValue(fullCate & tabPage.Name, "Size", GetType(Size), tabPage.Size)
            For Each Control As System.Windows.Forms.Control In tabPage.Controls
                ' Controls on a page that are not parts are skipped and not saved.
                If Not TypeOf Control Is FormParts_Base Then
                    Continue For
                End If
                Dim part As FormParts_Base = DirectCast(Control, FormParts_Base)

                part.Serializer = Me.Serializer
                part.Font = prop_font
                part.SaveAllSettings()

                ' Item情報
                Serializer.SetValue(fullCate & tabPage.Name & "." & Control.Name, "Font", GetType(Font), prop_font)
                Serializer.SetValue(fullCate & tabPage.Name & "." & Control.Name, "TypeName", GetType(String), Control.GetType.FullName)
                Serializer.SetValue(fullCate & tabPage.Name & "." & Control.Name, "Location", GetType(Point), Control.Location)
                Serializer.SetValue(fullCate & tabPage.Name & "." & Control.Name, "Size", GetType(Size), Control.Size)
                Serializer.SetValue(fullCate & tabPage.Name & "." & Control.Name, "ChildIndex", GetType(Integer), tabPage.Controls.GetChildIndex(Control))

            Next
        Next

    End Sub

    ''' <summary>
    ''' The size check writes the whole design into the serializer, saves it to m_fileName and runs
    ''' GetFile into a temporary file. Both files are then deleted whatever the outcome. A nonzero
    ''' status shows an error, with ";" in the message text turned into line breaks, and returns
    ''' False.
    ''' </summary>
    Private Function IsValidDataSize() As Boolean
        Dim status As Integer

        Dim dataName As String = Me.m_fileName
        Dim tempFilename As String = System.IO.Path.GetTempFileName()

        '保存中のデータを一時ファイルに落として、そのサイズでチェックする
        Me.SaveToSerializer()
        ' SaveToSerializer must run first so the saved file reflects the current controls.
        Me.Serializer.Save(dataName, True)

        '圧縮
        status = FZ_FormBase.FZ_FormBase.GetFile(dataName, tempFilename)

        Call Common.DeleteFiles(dataName)
        If File.Exists(tempFilename) Then
            File.Delete(tempFilename)
        End If

        If status <> 0 Then
            'サイズオーバーエラー
            Dim caption As String = Me.GetText("ErrorTitle")
            Dim msg As String

            msg = Me.GetText("ErrorFileSize").Replace(";", vbCrLf)
            FZ_CustomControl.MessageDialog.Show(msg, caption)

            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' A single flag covers both keys: it turns on when either Ctrl or Shift goes down, and
    ''' part_selected reads it to choose toggle selection.
    ''' </summary>
    Private Sub CustomDesignForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'CTRLとSHiFTキーを押下するボタン選択が出来るようにするフラグを制御する
        If e.KeyCode = System.Windows.Forms.Keys.ControlKey Or e.KeyCode = System.Windows.Forms.Keys.ShiftKey Then
            keyControlShift = True
        End If
    End Sub

    ''' <summary>
    ''' The flag turns off when either key is released, even if the other one is still held.
    ''' </summary>
    Private Sub CustomDesignForm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        'CTRLとSHiFTキーを離すとボタン選択が出来るようにするフラグを制御する
        If e.KeyCode = System.Windows.Forms.Keys.ControlKey Or e.KeyCode = System.Windows.Forms.Keys.ShiftKey Then
            keyControlShift = False
        End If
    End Sub

    ''' <summary>
    ''' On closing, the tab control holding the designed items is handed to the form setting's
    ''' FinalizeEvent.
    ''' </summary>
    Private Sub CustomDesignForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        m_formSetting.FinalizeEvent(Me.TabControl)
    End Sub

#End Region

End Class
