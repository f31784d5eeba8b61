' Handles the designer's input for laying out a custom dialog: a handle that resizes the tab
' canvas, rubber-band selection of parts on the selected page, alignment and even spacing of
' checked parts, property editors that write into the focused part, and a modal preview. Selection
' is kept in two places, matched by position: the checked rows of listItem and the EditMode of
' each part on the selected page, with list row i taken to be the i-th part among the page's
' controls. Property handlers find their target through GetControl(listItem.FocusedItem) and end
' with UpdateListData so the row shows the change. slctFlg is cleared while the selection is being
' rebuilt, and most property handlers act only when it is set; multiFlg is True only while parts
' are being moved in code. Preview saves the serializer to a temp file that is backed up first and
' restored after the preview form closes.
Imports System.Collections.Generic
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports FZ_FormBase
Imports FZ_CustomControl

Partial Public Class CustomDesignForm
    Inherits FZ_PanDAForm.FZ_PanDAForm


#Region "イベント処理"


#Region "操作ボタン"

    '----------------------------------------------------------------
    '　コントロールの編集モード設定
    '-----------------------------------------------------------------
    ''' <summary>
    ''' アイテムの編集モード
    ''' </summary>
    Public Property EditMode() As MODE
        Get
            Return m_editMode
        End Get
        Set(ByVal Value As MODE)
            m_editMode = Value

            ' Stores the mode, then pushes it to the parts on every tab page, not just the
            ' selected one. Only controls whose immediate base type is FormParts_Base match, so a
            ' class derived one level further down is skipped.
            Dim oPage As TabPage
            Dim ctrl As Control
            For Each oPage In TabControl.Controls
                For Each ctrl In oPage.Controls
                    If ctrl.GetType.BaseType Is GetType(FormParts_Base) Then
                        Dim itm As FormParts_Base = DirectCast(ctrl, FormParts_Base)
                        itm.EditMode = Value
                    End If
                Next
            Next
        End Set
    End Property

    '----------------------------------------------------------------
    '　サイズ変更ドラッグイベント
    '-----------------------------------------------------------------
    ''' <summary>
    ''' サイズ変更用の青丸ドラッグイベントハンドラ
    ''' </summary>
    Private Sub picBoxResize_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picBoxResize.MouseDown
        ' dragFlg gates the MouseMove handler, so moving over the handle without a press does
        ' nothing. left_dist records the grab point inside the handle, and later moves are
        ' measured against it.
        dragFlg = True
        Dim myBox As Control = DirectCast(sender, Control)

        left_dist.X = e.X
        left_dist.Y = e.Y
    End Sub

    Private Sub picBoxResize_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picBoxResize.MouseMove
        Dim myBox As Control = DirectCast(sender, Control)

        ' e is relative to the handle, which the previous move already shifted, so dx and dy are
        ' the movement since the last event. Example: grabbed at (4,4) and now at (9,6) in handle
        ' coordinates gives dx 5 and dy 2.
        Dim dx As Integer = e.X - left_dist.X
        Dim dy As Integer = e.Y - left_dist.Y

        ' The move is applied only if the canvas stays at least 100 by 100 pixels. A move that
        ' breaks the limit on either axis is dropped on both axes.
        If dragFlg AndAlso (TabControl.Width + dx >= 100 AndAlso TabControl.Height + dy >= 100) Then

            picBoxResize.Left += dx
            picBoxResize.Top += dy

            ' Puts the canvas's bottom-right corner at the centre of the handle. Example: handle
            ' Left 300, Width 10 and canvas Left 10 give Width 300 + 5 - 10 = 295.
            TabControl.Width = picBoxResize.Left + picBoxResize.Width \ 2 - TabControl.Left
            TabControl.Height = picBoxResize.Top + picBoxResize.Height \ 2 - TabControl.Top

            ' Writes the new size to the serializer under the canvas's path on every move, so the
            ' stored layout follows the drag without waiting for mouse up.
            Serializer.SetValue(Serializer.GetControlPath(TabControl), "Size", GetType(Size), TabControl.Size)

        End If
    End Sub

    Private Sub picBoxResize_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picBoxResize.MouseUp
        ' Ends the drag; further moves over the handle are ignored until the next press.
        dragFlg = False
    End Sub

#End Region


#Region "キャンバス上のマウスドラッグ操作"

    '----------------------------------------------------------------
    '　コントロール選択イベント
    '-----------------------------------------------------------------
    Private Sub Page_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' drawFlg keeps the rubber-band frame in Page_MouseMove active until Page_MouseUp clears
        ' it. start_point is the anchor corner, in the coordinates of the control that raised the
        ' event.
        drawFlg = True

        start_point.X = e.X : start_point.Y = e.Y

        'まずはすべて選択を解除する
        Dim i As Integer = 0
        Dim sTab As Integer = Me.TabControl.SelectedIndex '選択されているタブインデックスを取得

        ' slctFlg is False while rows and parts are reset, so the property handlers that check it
        ' leave the parts alone during the reset.
        slctFlg = False '選択コントロール存在フラグをオフにする

        Dim ctrl As Control
        ' Each part on the selected page returns to Custom mode, and its row is unchecked and
        ' uncoloured. i counts only parts, so row i is treated as the i-th part in Controls order.
        For Each ctrl In Me.TabControl.TabPages(sTab).Controls
            If ctrl.GetType.BaseType Is GetType(FormParts_Base) Then
                Dim itm As FormParts_Base = DirectCast(ctrl, FormParts_Base)
                listItem.Items.Item(i).BackColor = System.Drawing.SystemColors.Window
                listItem.Items.Item(i).ForeColor = System.Drawing.SystemColors.WindowText
                listItem.Items.Item(i).Checked = False
                itm.EditMode = MODE.Custom
                i += 1
            End If
        Next

        slctFlg = True
        ' Called with Nothing because no part is selected after the reset.
        SetButtonControl(Nothing)
    End Sub

    '----------------------------------------------------------------
    '　コントロールをドラッグのエリア設定
    '-----------------------------------------------------------------
    Private Sub Page_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If drawFlg Then
            Dim pnl_p As Panel

            ' Common.ResizeFrame draws between start_point and the current mouse point, both
            ' relative to the sender.
            Dim ctrl As Control = DirectCast(sender, Control)
            Dim pnl As Control = ctrl.Parent

            pnl_p = DirectCast(pnl.Parent, Panel)

            Common.ResizeFrame(start_point, New Point(e.X, e.Y), ctrl)
        End If
    End Sub

    '----------------------------------------------------------------
    '　コントロールをドラッグのエリア設定解除
    '-----------------------------------------------------------------
    Private Sub Page_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        drawFlg = False
        ' The frame is removed before the hit test, so it disappears whatever ends up selected.
        Common.RemoveFrame()

        Dim sTab As Integer = Me.TabControl.SelectedIndex      '選択されているタブインデックスを取得

        ' Turns the drag into a top-left start and bottom-right last, so a drag in any direction
        ' works. Example: press at (50,80) and release at (20,100) give wid 30, hei 20, start
        ' (20,80) and last (50,100).
        Dim wid As Integer = Math.Abs(e.X - start_point.X)
        Dim hei As Integer = Math.Abs(e.Y - start_point.Y)

        Dim start, last As Point
        If e.X > start_point.X Then
            start.X = start_point.X
        Else
            start.X = e.X
        End If
        last.X = start.X + wid

        If e.Y > start_point.Y Then
            start.Y = start_point.Y
        Else
            start.Y = e.Y
        End If

        last.Y = start.Y + hei

        ' As in Page_MouseDown, slctFlg stays False while selection states are rewritten and is
        ' set again afterwards.
        slctFlg = False

        Dim j As Integer = 0
        Dim i As Integer = 0

        Dim ctrl As Control

        For Each ctrl In Me.TabControl.TabPages(sTab).Controls
            ' A part is selected only if it lies wholly inside the rectangle. Touching the edge
            ' counts; a partial overlap does not.
            If ctrl.GetType.BaseType Is GetType(FormParts_Base) Then
                Dim w As FormParts_Base = DirectCast(ctrl, FormParts_Base)
                Dim xb, yb As Integer
                xb = w.Location.X + w.Size.Width
                yb = w.Location.Y + w.Size.Height
                If w.Location.X >= start.X And w.Location.Y >= start.Y And xb <= last.X And yb <= last.Y Then
                    ' The first match in Controls order becomes Focused, gets the list focus and
                    ' is recorded in firstSelectedIndex. Later matches become Selected, and j
                    ' counts all matches.
                    If j = 0 Then
                        w.EditMode = MODE.Focused
                        firstSelectedIndex = i
                        listItem.Items.Item(i).Focused = True
                    Else
                        w.EditMode = MODE.Selected
                    End If
                    listItem.Items.Item(i).BackColor = System.Drawing.SystemColors.Highlight
                    listItem.Items.Item(i).ForeColor = System.Drawing.SystemColors.Window
                    listItem.Items.Item(i).Checked = True
                    j += 1
                Else
                    ' Parts outside the rectangle are reset as in Page_MouseDown and also lose
                    ' their row's focus.
                    listItem.Items.Item(i).BackColor = System.Drawing.SystemColors.Window
                    listItem.Items.Item(i).ForeColor = System.Drawing.SystemColors.WindowText
                    listItem.Items.Item(i).Checked = False
                    listItem.Items.Item(i).Focused = False
                    w.EditMode = MODE.Custom
                End If
                i += 1
            End If
        Next

        slctFlg = True

        ' The focused part's property panel is shown only when exactly one part was caught. With
        ' zero or several, only SetButtonControl(Nothing) runs.
        If j = 1 Then
            Dim part As FormParts_Base = GetControl(listItem.FocusedItem)
            SetControlVisible(part)
        End If

        ' Moves input focus to listItem after the canvas interaction.
        listItem.Focus()

        SetButtonControl(Nothing)

    End Sub
#End Region


#Region "プレビューボタンイベント"

    '----------------------------------------------------------------
    '　プレビュー開始イベント
    '-----------------------------------------------------------------
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim sceneNo As Integer
        Dim displayTargetSceneNo As Integer

        Dim resfile As String = m_dialogName
        ' Preview works on the dialog's temp file in the RAM-disk temp folder. The file is first
        ' copied to a "preview_" backup so the edits saved for the preview can be rolled back
        ' afterwards.
        Dim tempdir As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.RAMDISK) & "RAMDisk\temp\"

        Dim fileName As String = Common.GetTempFileName()
        FZ_FormBase.FZ_FormBase.CopyFile(tempdir & fileName, tempdir & "preview_" & fileName)

        ' SaveToSerializer pushes the editor state into the serializer before Save, so the preview
        ' reads the current layout.
        SaveToSerializer()

        Serializer.Save(tempdir & fileName, True)

        '表示先シーンの特定
        sceneNo = GetSceneNo()
        ' A negative stored target is replaced by the current scene. The scene changes only when
        ' the target is non-negative and differs from the current scene.
        Serializer.GetValue("Dialog_" & resfile, "DisplayTargetSceneNo", GetType(Int32), displayTargetSceneNo)
        If displayTargetSceneNo < 0 Then
            displayTargetSceneNo = GetSceneNo()
        End If

        If 0 <= displayTargetSceneNo Then
            If sceneNo <> displayTargetSceneNo Then
                'シーンチェンジ
                ChangeScene(displayTargetSceneNo)
            End If
        End If

        ' ShowDialog blocks until the preview closes, so the scene and file restores below run
        ' only afterwards.
        Dim frm As New CustomForm(tempdir & fileName, resfile, True)

        frm.ShowDialog()
        frm.Dispose()

        '呼び出し元シーンへ復帰
        If sceneNo <> GetSceneNo() Then
            ChangeScene(sceneNo)
        End If
        ' Copies the backup back over the temp file and deletes the backup, leaving the temp file
        ' as it was before the preview.
        FZ_FormBase.FZ_FormBase.CopyFile(tempdir & "preview_" & fileName, tempdir & fileName)
        Call Common.DeleteFiles(tempdir & "preview_" & fileName)
    End Sub
#End Region




#Region "枠、背景イベント"

    Private Sub btnGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrid.Click
        ' Only the first tab page is changed, whichever page is selected. m_gridSize toggles: 1
        ' becomes 8, and any other value becomes 1.
        Dim tab As CustomTabPage = TabControl.TabPages(0)
        If m_gridSize = 1 Then
            m_gridSize = 8
            tab.GridSize = 8
        Else
            m_gridSize = 1
            tab.GridSize = 1
        End If

        Dim ctrl As Control
        ' Each direct FormParts_Base subclass on that page gets the same grid size as the page.
        For Each ctrl In tab.Controls
            If ctrl.GetType.BaseType Is GetType(FormParts_Base) Then
                Dim part As FormParts_Base = DirectCast(ctrl, FormParts_Base)
                part.GridSize = m_gridSize
            End If
        Next
    End Sub
#End Region

#Region "整列"
    Private Sub btnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.Click
        ' multiFlg is True only while this loop moves parts and is cleared at the end.
        multiFlg = True
        Dim pos As Integer
        Dim sTab As Integer = TabControl.SelectedIndex      '選択されているタブインデックスを取得
        ' The reference part is the one at the focused row's index, read straight from Controls,
        ' so row index and control index must match. Every checked part, including the reference,
        ' takes its Left.
        pos = TabControl.TabPages(sTab).Controls(listItem.FocusedItem.Index).Left

        Dim itemIndexList() As Integer = GetSelectedItemIndexs()

        For index As Integer = 0 To itemIndexList.Length - 1
            Dim j As Integer = DirectCast(itemIndexList(index), Integer)
            Dim itm As FormParts_Base = CType(TabControl.TabPages(sTab).Controls(j), FormParts_Base)
            itm.Left = pos
            UpdateListData(itm)
        Next
        multiFlg = False
    End Sub

    Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click
        multiFlg = True
        Dim pos As Integer
        Dim sTab As Integer = TabControl.SelectedIndex      '選択されているタブインデックスを取得
        ' Right edges are aligned by setting Left to the reference Right minus the part's width,
        ' clamped at 0. Example: reference Right 200 and width 50 give Left 150; width 250 gives
        ' -50, which is clamped to 0.
        pos = TabControl.TabPages(sTab).Controls(listItem.FocusedItem.Index).Right

        Dim itemIndexList() As Integer = GetSelectedItemIndexs()

        For index As Integer = 0 To itemIndexList.Length - 1
            Dim j As Integer = DirectCast(itemIndexList(index), Integer)
            Dim itm As FormParts_Base = CType(TabControl.TabPages(sTab).Controls(j), FormParts_Base)
            itm.Left = pos - itm.Width
            If itm.Left < 0 Then itm.Left = 0
            UpdateListData(itm)
        Next
        multiFlg = False
    End Sub

    Private Sub btnTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTop.Click
        multiFlg = True
        Dim sTab As Integer = Me.TabControl.SelectedIndex      '選択されているタブインデックスを取得
        ' Same as left alignment, using Top.
        Dim pos As Integer = Me.TabControl.TabPages(sTab).Controls(listItem.FocusedItem.Index).Top

        Dim itemIndexList() As Integer = GetSelectedItemIndexs()

        For index As Integer = 0 To itemIndexList.Length - 1
            Dim j As Integer = DirectCast(itemIndexList(index), Integer)
            Dim itm As FormParts_Base = CType(TabControl.TabPages(sTab).Controls(j), FormParts_Base)
            itm.Top = pos
            UpdateListData(itm)
        Next
        multiFlg = False
    End Sub

    Private Sub btnBottom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBottom.Click
        multiFlg = True
        Dim pos As Integer
        Dim sTab As Integer = TabControl.SelectedIndex      '選択されているタブインデックスを取得
        ' Bottoms are aligned by setting Top to the reference Bottom minus the part's height,
        ' clamped at 0 like the right alignment.
        pos = TabControl.TabPages(sTab).Controls(listItem.FocusedItem.Index).Bottom

        Dim itemIndexList() As Integer = GetSelectedItemIndexs()

        For index As Integer = 0 To itemIndexList.Length - 1
            Dim j As Integer = DirectCast(itemIndexList(index), Integer)
            Dim itm As FormParts_Base = CType(TabControl.TabPages(sTab).Controls(j), FormParts_Base)
            itm.Top = pos - itm.Height
            If itm.Top < 0 Then itm.Top = 0
            UpdateListData(itm)
        Next
        multiFlg = False
    End Sub
#End Region

#Region "等間隔化"
    Private Sub btnOffsetV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOffsetV.Click
        multiFlg = True
        Dim i As Integer
        Dim j As Integer
        Dim ix As Integer
        Dim positions(128) As Integer
        Dim controlIndexes(128) As Integer
        Dim averageGap As Integer
        Dim totalGap As Integer
        Dim ofs, w As Integer

        totalGap = 0 : averageGap = 0

        ' Spaces the checked parts along X: it collects their X and indexes, sorts them, sums the
        ' gaps between neighbours, then lays the parts out left to right with the average gap. Y
        ' never changes.
        Dim sTab As Integer = Me.TabControl.SelectedIndex      '選択されているタブインデックスを取得

        Dim list() As Integer = GetSelectedItemIndexs()

        For i = 0 To list.Length - 1
            j = list(i)
            ' Each j from GetSelectedItemIndexs is used directly as a Controls index on the
            ' selected page.
            positions(i) = TabControl.TabPages(sTab).Controls(j).Location.X
            controlIndexes(i) = j
        Next

        ' Bubble sort by position that swaps positions and controlIndexes together, so each control index stays
        ' paired with its coordinate.
        For i = 0 To list.Length - 1
            For j = 0 To list.Length - 2
                If positions(j) > positions(j + 1) Then
                    ofs = positions(j + 1)
                    ix = controlIndexes(j + 1)
                    positions(j + 1) = positions(j)
                    positions(j) = ofs
                    controlIndexes(j + 1) = controlIndexes(j)
                    controlIndexes(j) = ix
                End If
            Next
        Next


        For i = 0 To list.Length - 2
            ' The gap is the next part's left minus the previous part's right edge. An overlap
            ' counts as zero, so it does not lower the total.
            w = TabControl.TabPages(sTab).Controls(controlIndexes(i + 1)).Location.X - _
            (TabControl.TabPages(sTab).Controls(controlIndexes(i)).Location.X + TabControl.TabPages(sTab).Controls(controlIndexes(i)).Size.Width)
            If w < 0 Then
                w = 0
            End If
            totalGap = totalGap + w
        Next

        ' The average gap is computed in Double and rounded by CInt to the nearest even
        ' integer on a tie. For example, gaps of 10 and 15 give 25 / 2 = 12.5, which becomes
        ' 12. With one checked part the divisor would be 0, so the average is skipped and
        ' nothing moves. With none checked the divisor is -1 and nothing moves.
        If list.Length <> 1 Then averageGap = CInt(totalGap / (list.Length - 1))

        ' Each part is placed after the previous one, which has already moved, so positions chain
        ' from the leftmost part, which stays put. Example: X 0 (width 20), 30 (width 20) and 70
        ' (width 10) give gaps 10 and 20 and an average of 15, so the second part moves to 35 and
        ' the third to 35 + 20 + 15 = 70.
        For i = 0 To list.Length - 2
            TabControl.TabPages(sTab).Controls(controlIndexes(i + 1)).Location = New Point( _
                    TabControl.TabPages(sTab).Controls(controlIndexes(i)).Location.X + TabControl.TabPages(sTab).Controls(controlIndexes(i)).Size.Width + averageGap, _
                        TabControl.TabPages(sTab).Controls(controlIndexes(i + 1)).Location.Y)
        Next

        multiFlg = False
    End Sub

    ''' <summary>
    ''' The vertical counterpart of btnOffsetV_Click, with the same sort, gap and average steps on Y
    ''' and Height. X is kept.
    ''' </summary>
    Private Sub btnOffsetH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOffsetH.Click
        multiFlg = True
        Dim i As Integer
        Dim j As Integer
        Dim ix As Integer
        Dim positions(128) As Integer
        Dim controlIndexes(128) As Integer
        Dim averageGap As Integer
        Dim totalGap As Integer
        Dim ofs, w As Integer

        totalGap = 0 : averageGap = 0

        Dim sTab As Integer = Me.TabControl.SelectedIndex      '選択されているタブインデックスを取得
        Dim list() As Integer = GetSelectedItemIndexs()
        For i = 0 To list.Length - 1
            j = list(i)
            positions(i) = TabControl.TabPages(sTab).Controls(j).Location.Y
            controlIndexes(i) = j
        Next
        For i = 0 To list.Length - 1
            For j = 0 To list.Length - 2
                If positions(j) > positions(j + 1) Then
                    ofs = positions(j + 1)
                    ix = controlIndexes(j + 1)
                    positions(j + 1) = positions(j)
                    positions(j) = ofs
                    controlIndexes(j + 1) = controlIndexes(j)
                    controlIndexes(j) = ix
                End If
            Next
        Next

        For i = 0 To list.Length - 2
            ' An overlap in Y counts as a zero gap.
            w = TabControl.TabPages(sTab).Controls(controlIndexes(i + 1)).Location.Y - _
            (TabControl.TabPages(sTab).Controls(controlIndexes(i)).Location.Y + TabControl.TabPages(sTab).Controls(controlIndexes(i)).Size.Height)
            If w < 0 Then
                w = 0
            End If
            totalGap = totalGap + w
        Next

        ' Uses the same rounding and the same handling of zero or one checked part as the X
        ' version.
        If list.Length <> 1 Then averageGap = CInt(totalGap / (list.Length - 1))

        For i = 0 To list.Length - 2
            TabControl.TabPages(sTab).Controls(controlIndexes(i + 1)).Location = New Point( _
                TabControl.TabPages(sTab).Controls(controlIndexes(i + 1)).Location.X, _
                TabControl.TabPages(sTab).Controls(controlIndexes(i)).Location.Y + TabControl.TabPages(sTab).Controls(controlIndexes(i)).Size.Height + averageGap)
        Next

        multiFlg = False
    End Sub
#End Region

#End Region

#Region "共通属性イベント"
    Private Sub skbItemTitle_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbItemTitle.ValueChanged
        ' Unlike the numeric handlers, this one also checks FocusedItem, so a title edit with no
        ' focused row is ignored.
        If slctFlg And listItem.FocusedItem IsNot Nothing Then
            Dim part As FormParts_Base = GetControl(listItem.FocusedItem)
            part.SetText(skbItemTitle.TextString)
            UpdateListData(part)
        End If
    End Sub

    ''' <summary>
    ''' The X and Y spin boxes share this handler, and each change sets both coordinates from the
    ''' two boxes. multiFlg is True only while Location is set.
    ''' </summary>
    Private Sub numPosition_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numPositionX.ValueChanged, numPositionY.ValueChanged
        If slctFlg Then
            Dim part As FormParts_Base = GetControl(listItem.FocusedItem)
            multiFlg = True
            part.Location = New Point(CInt(numPositionX.Value), CInt(numPositionY.Value))
            multiFlg = False
            UpdateListData(part)
        End If
    End Sub
    Private Sub numDigitNum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numDigitNum.ValueChanged
        If slctFlg Then
            Dim part As FormParts_Base = GetControl(listItem.FocusedItem)
            ' Only parts that implement IMinMaxDigit take the digit count; others still get their
            ' row refreshed.
            If TypeOf part Is IMinMaxDigit Then
                DirectCast(part, IMinMaxDigit).DecimalDigits = CInt(numDigitNum.Value)
            End If
            UpdateListData(part)
        End If
    End Sub

    Private Sub numMaxValue_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numMaxValue.ValueChanged
        If slctFlg Then
            ' Keeps max at or above min on the editor side before writing. Example: min 10 and a
            ' max entered as 5 set max to 10, and 10 goes to the part.
            If numMaxValue.Value < numMinValue.Value Then
                'スピンボタンが対象なので入力は最大数字の範囲内となる、
                '入力直後にもう１回入力しやがれと言うと怒りそう、
                '暫定対処として最大最小反転時には最大値を最小値に合わせる
                numMaxValue.Value = numMinValue.Value
            End If

            Dim part As FormParts_Base = GetControl(listItem.FocusedItem)
            If TypeOf part Is IMinMaxDigit Then
                DirectCast(part, IMinMaxDigit).MaxValue = numMaxValue.Value
            End If
            UpdateListData(part)
        End If
    End Sub
    Private Sub numMinValue_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numMinValue.ValueChanged
        If slctFlg Then
            ' The mirror of the max check. Example: max 20 and a min entered as 25 set min back to
            ' 20.
            If numMinValue.Value > numMaxValue.Value Then
                'スピンボタンが対象なので入力は最小数字の範囲内となる、
                '入力直後にもう１回入力しやがれと言うと怒りそう、
                '暫定対処として最大最小反転時には最小値を最大値に合わせる
                numMinValue.Value = numMaxValue.Value
            End If
            Dim part As FormParts_Base = GetControl(listItem.FocusedItem)
            If TypeOf part Is IMinMaxDigit Then
                DirectCast(part, IMinMaxDigit).MinValue = numMinValue.Value
            End If
            UpdateListData(part)
        End If
    End Sub
#End Region

#Region "イメージボタン"
    '----------------------------------------------------------------
    '　アクションモード選択
    '-----------------------------------------------------------------
    Private Sub cmbEvent_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEvent.SelectedIndexChanged
        If slctFlg Then
            Dim btn As ImageButton = DirectCast(GetControl(listItem.FocusedItem), ImageButton)
            ' The selected value is stored as ActionMode first, and the stored value then picks
            ' the editor panels. Modes 2–4, 0–1 and 8 each show one of four panels; mode 7 shows
            ' pnlBtnData and dtsTargetData; any other mode hides all five.
            btn.ActionMode = CInt(cmbEvent.SelectedValue)
            Dim type As DialogType
            Select Case btn.ActionMode

                Case 2, 3, 4
                    pnlVariable.Visible = True
                    pnlBtnData.Visible = False
                    pnlDialogResult.Visible = False
                    dtsTargetData.Visible = False
                    pnlMacroCommand.Visible = False
                    ' Mode 2 refreshes the dialog list with all dialogs; modes 3 and 4 use only
                    ' custom ones.
                    If btn.ActionMode = 2 Then
                        type = DialogType.All
                    Else
                        type = DialogType.Custom
                    End If
                    RefreshDialogComboBox(type)
                Case 7
                    pnlVariable.Visible = False
                    pnlBtnData.Visible = True
                    pnlDialogResult.Visible = False
                    dtsTargetData.Visible = True
                    pnlMacroCommand.Visible = False
                Case 0, 1
                    pnlVariable.Visible = False
                    pnlBtnData.Visible = False
                    pnlDialogResult.Visible = True
                    dtsTargetData.Visible = False
                    pnlMacroCommand.Visible = False
                Case 8
                    pnlVariable.Visible = False
                    pnlBtnData.Visible = False
                    pnlDialogResult.Visible = False
                    dtsTargetData.Visible = False
                    pnlMacroCommand.Visible = True
                Case Else
                    pnlVariable.Visible = False
                    pnlBtnData.Visible = False
                    pnlDialogResult.Visible = False
                    dtsTargetData.Visible = False
                    pnlMacroCommand.Visible = False
            End Select
            UpdateListData(btn)
        End If
    End Sub

    '----------------------------------------------------------------
    '　タッチキー用ID
    '-----------------------------------------------------------------
    Private Sub cmbTargetDialogID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTargetDialogID.SelectedIndexChanged
        If slctFlg Then
            Dim btn As ImageButton = DirectCast(GetControl(listItem.FocusedItem), ImageButton)
            ' Stores the selected entry's text as the button's DialogID.
            btn.DialogID = cmbTargetDialogID.SelectedItem.ToString
            UpdateListData(btn)
        End If
    End Sub

    Private Sub skbBtnData_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbBtnData.ValueChanged
        If slctFlg Then
            Dim btn As ImageButton = DirectCast(GetControl(listItem.FocusedItem), ImageButton)
            btn.Value = skbBtnData.TextString
            UpdateListData(btn)
        End If
    End Sub

    Private Sub btnDialogIdVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDialogIdVar.Click
        If slctFlg = False Then Exit Sub

        Dim btn As ImageButton = DirectCast(GetControl(listItem.FocusedItem), ImageButton)
        ' Copies the current data text into the button before opening the picker, so the button
        ' and the editor hold the same value.
        btn.Value = skbBtnData.TextString

        ' Chooses the picker by platform. Both start from the current DialogIDVariable and write
        ' back only on OK. On Windows CE, the text box shows ScopedAssignedVariable while the
        ' button stores AssignedVariable.
        If Environment.OSVersion.Platform <> PlatformID.WinCE Then
            Dim form As VariableManager.Control.IVariableAssign = VariableManager.Control.VariableFormFactory.CreateVariableAssignForm(btn.DialogIDVariable, "*")
            If DialogResult.OK = form.ShowDialog(Me) Then
                txtDialogIdVar.Text = form.AssignedVariable
                btn.DialogIDVariable = form.AssignedVariable
            End If
            form.Dispose()
        Else
            Using frm As New VariableSelectForm(GetText("DataTypeSystemVar"), btn.DialogIDVariable, New VariableManager.SceneVariableAPI)
                If frm.ShowDialog() = DialogResult.OK Then
                    txtDialogIdVar.Text = frm.ScopedAssignedVariable
                    btn.DialogIDVariable = frm.AssignedVariable
                End If
            End Using
        End If
        ' Runs whether or not a variable was picked, because Value was changed above.
        UpdateListData(btn)
    End Sub

#End Region

#Region "ラジオボタン"
    Private Sub numRdoValue_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numRdoValue.ValueChanged
        If slctFlg Then
            Dim rdo As RadioButton = DirectCast(GetControl(listItem.FocusedItem), RadioButton)
            ' The value is written to the embedded radioButtonEx, not to the part itself.
            rdo.radioButtonEx.Value = CInt(numRdoValue.Value)
            UpdateListData(rdo)
        End If
    End Sub


#End Region

#Region "コンボボックス・リストボックス"
    '----------------------------------------------------------------
    '　項目、値の編集
    '-----------------------------------------------------------------
    Private Sub btnItemSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemSetting.Click
        Dim frm As New ItemSettingForm(Me)
        Dim index As Integer = listItem.FocusedItem.Index
        Dim sTab As Integer = Me.TabControl.SelectedIndex      '選択されているタブインデックスを取得
        ' The part is taken from Controls at the focused row's index and cast to ComboBox. The
        ' form edits its own item and data-number lists; the part's lists change only on OK, after
        ' which InitializeSetting rebuilds the part from them.
        Dim cmb As ComboBox = DirectCast(Me.TabControl.TabPages(sTab).Controls(index), ComboBox)

        frm.itemList = cmb.ItemList
        frm.dataNoList = cmb.DataNoList

        If frm.ShowDialog() = DialogResult.OK Then
            cmb.ItemList = frm.itemList
            cmb.DataNoList = frm.dataNoList

            cmb.InitializeSetting()
            UpdateListData(cmb)
        End If
        frm.Dispose()
    End Sub
#End Region

    Private Sub dtsTargetData_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtsTargetData.ValueChanged, dtsTargetData2.ValueChanged
        ' There is no slctFlg check here; a change in either data selector only refreshes the
        ' focused part's row.
        If listItem.FocusedItem Is Nothing Then Exit Sub
        Dim itm As FormParts_Base = GetControl(listItem.FocusedItem)
        UpdateListData(itm)
    End Sub

#Region "マクロ関連"
    Private Sub skbBtnMacroSubroutine_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbBtnMacroCommand.ValueChanged
        'オリジナルのTextStringに逐次更新をかけてしまうとディスクに触れるのか、入力が重い。
        'なのでsender のBaseからの流れでは若干汚いけれど。
        If slctFlg Then
            Dim btn As ImageButton = DirectCast(GetControl(listItem.FocusedItem), ImageButton)
            ' Takes the text from skbBtnMacroCommand and refreshes the row after each change.
            btn.McrCommand = skbBtnMacroCommand.TextString
            UpdateListData(btn)
        End If
    End Sub
#End Region

#Region "パーツ書き込み関連"
    ''' <summary>
    ''' 渡された部品のアイテムリストでのインデックスを取得する
    ''' </summary>
    ''' <param name="part">検索する部品</param>
    ''' <returns>インデックス</returns>
    ''' <remarks></remarks>
    Private Function GetItemListIndex(ByVal part As FormParts_Base) As Integer
        ' Searches the selected page only. Non-part controls are skipped in the count, so the
        ' result is a row index, not a Controls index. TypeOf also matches parts derived more than
        ' one level down. Example: Controls [part A, another control, part B] gives 1 for B; the
        ' result is -1 when the part is not found.
        Dim page As TabPage = TabControl.TabPages(TabControl.SelectedIndex)
        Dim cnt As Integer = 0

        For Each ctrl As Control In page.Controls
            If TypeOf ctrl Is FormParts_Base Then
                Dim fp As FormParts_Base = DirectCast(ctrl, FormParts_Base)
                If fp Is part Then
                    Return cnt
                End If
                cnt += 1
            End If
        Next

        Return (-1)
    End Function
    ''' <summary>
    ''' アイテムの種別を取得する
    ''' </summary>
    ''' <param name="item">アイテム</param>
    ''' <returns>0:数値、1:英数字、2:ソフトキー、3:ラジオボタン、4:チェックボックス、5:コンボボックス、6:イメージボタン、7:ラベル、8:画像</returns>
    ''' <remarks></remarks>
    Private Function GetItemKind(ByVal item As FormParts_Base) As Integer
        ' Exact type comparison, so a subclass of any listed type gives -1.
        Dim kind As Integer = (-1)
        If item.GetType Is GetType(NumericBox) Then
            kind = 0
        ElseIf item.GetType Is GetType(LimitBox) Then
            kind = 1
        ElseIf item.GetType Is GetType(SoftKeybord) Then
            kind = 2
        ElseIf item.GetType Is GetType(RadioButton) Then
            kind = 3
        ElseIf item.GetType Is GetType(CheckBox) Then
            kind = 4
        ElseIf item.GetType Is GetType(ComboBox) Then
            kind = 5
        ElseIf item.GetType Is GetType(ImageButton) Then
            kind = 6
        ElseIf item.GetType Is GetType(Label) Then
            kind = 7
        ElseIf item.GetType Is GetType(PictureBox) Then
            kind = 8
        End If
        Return kind
    End Function

    ''' <summary>
    ''' アイテム種別名を取得する
    ''' </summary>
    ''' <param name="kind">アイテム種別</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetItemKindName(ByVal kind As Integer) As String
        ' -1 or any unknown kind gives an empty name; known kinds read their names from GetText.
        Dim kindName As String = ""

        Select Case kind
            Case 0
                kindName = GetText("NumericBox")
            Case 1
                kindName = GetText("LimitBox")
            Case 2
                kindName = GetText("SoftKeybord")
            Case 3
                kindName = GetText("RadioButton")
            Case 4
                kindName = GetText("CheckBox")
            Case 5
                kindName = GetText("ComboBox")
            Case 6
                kindName = GetText("ImageButton")
            Case 7
                kindName = GetText("Label")
            Case 8
                kindName = GetText("PictureBox")
        End Select

        Return kindName
    End Function

    ''' <summary>
    ''' チェックされている項目のインデックス配列を取得する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetSelectedItemIndexs() As Integer()
        ' Returns the checked rows in ascending order, or an empty array when nothing is checked,
        ' in which case the alignment loops do nothing.
        Dim selectedItemIndexList As New List(Of Integer)
        For index As Integer = 0 To listItem.Items.Count - 1
            If listItem.Items(index).Checked Then
                selectedItemIndexList.Add(index)
            End If
        Next
        Return selectedItemIndexList.ToArray
    End Function


#Region "マクロファンクション"
    ''' <summary>
    ''' マクロコマンド文字列生成
    ''' </summary>
    ''' <param name="subroutine"></param>
    ''' <param name="argCount"></param>
    ''' <param name="argKind"></param>
    ''' <param name="argValue"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ConvertMcrCommandString(ByVal subroutine As String, ByVal argCount As Integer, ByVal argKind As String, ByVal argValue As String) As String
        ' Builds "label(args)", and an empty subroutine gives "". Example: subroutine "Sub Foo(a,
        ' b)", argCount 2 and argValue "1|2" give "Foo(1, 2)"; argCount 0 gives "Foo()".
        If subroutine = "" Then
            Return ""
        End If
        Dim command As String = ""

        Dim labelName As String = GetLabelNameFromSubroutine(subroutine)

        command &= labelName & "("

        '引数咬ませる
        If argCount > 0 Then
            command &= argValue.Replace("|", ", ")
        End If

        command &= ")"

        Return command
    End Function

    Private Function GetLabelNameFromSubroutine(ByVal subroutine As String) As String
        Dim labelName As String = ""
        Try
            ' Splitting on space and '(' puts the word after the first separator at index 1, so
            ' "Sub Foo(a)" yields "Foo". A string with no separator has no index 1, and the
            ' exception is turned into "".
            labelName = subroutine.Split(New Char() {" "c, "("c})(1)
        Catch ex As Exception
            labelName = ""
        End Try
        Return labelName
    End Function
#End Region

#End Region

#Region "画像"
    Private Sub skbPicBoxFilePath_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles skbPicBoxFilePath.ValueChanged
        If slctFlg Then
            Dim picBox As PictureBox = DirectCast(GetControl(listItem.FocusedItem), PictureBox)
            ' The path is set before SetData, and the row is refreshed last, the same order as in
            ' the size-mode handler.
            picBox.FilePath = skbPicBoxFilePath.TextString
            picBox.SetData()
            UpdateListData(picBox)
        End If
    End Sub

    Private Sub cmbPicBoxSizeMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPicBoxSizeMode.SelectedIndexChanged
        If slctFlg Then
            Dim picBox As PictureBox = DirectCast(GetControl(listItem.FocusedItem), PictureBox)
            ' SizeModeList is indexed by the combo's selected index, so its order must match the
            ' combo items.
            picBox.SizeMode = SizeModeList(cmbPicBoxSizeMode.SelectedIndex)
            picBox.SetData()
            UpdateListData(picBox)
        End If
    End Sub
    Private Sub btnPicBoxFilePath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPicBoxFilePath.Click
        If Not slctFlg Then
            Exit Sub
        End If
        Using exFrm As New FZ_CustomControl.FileExplorer()
            exFrm.Filter = GetText("PicBoxDialogFile")
            exFrm.FilterIndex = 0
            exFrm.ModeOpen = True
            exFrm.RootFolder = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.RAMDISK)
            exFrm.ExSupportFolder = New String() {"RAMDISK"}
            exFrm.IsImage = False
            exFrm.IsLocalPC = True
            exFrm.IsMem = True
            exFrm.IsUSBMemory = True
            exFrm.PreviewEnabled = True
            '初期パスは登録されているパスを選択。
            '登録されているパス</>RAMDISKから始まり、RAMDisk/...としなければならない
            '登録されていない場合（未入力含む）は何もしない
            If FZ_FormBase.FZ_FormBase.IsExistFile(skbPicBoxFilePath.TextString) <> 0 Then
                exFrm.SelectedFile = Path.GetFileName(skbPicBoxFilePath.TextString)
                exFrm.SelectedFolder = Path.GetDirectoryName(skbPicBoxFilePath.TextString)
            End If
            exFrm.ShowInTaskbar = False
            exFrm.MinimizeBox = False
            exFrm.MaximizeBox = False
            exFrm.ControlBox = False
            Dim result As DialogResult = exFrm.ShowDialog()
            Dim RelativePath As String = exFrm.SelectedFolder
            ' The folder prefix is replaced by its quick-access form to give the stored path. The
            ' path is built whatever the result, but it is used only on OK.
            Dim fullpath As String = Path.Combine(exFrm.SelectedFolder, exFrm.SelectedFile)
            fullpath = fullpath.Replace(exFrm.SelectedFolder, exFrm.SelectedFolderQuickAccess)

            ' Cancel, or any result other than OK, leaves the part unchanged.
            If result = Windows.Forms.DialogResult.Cancel Then
                '処理なし
            ElseIf result = Windows.Forms.DialogResult.OK Then
                skbPicBoxFilePath.TextString = fullpath
                Dim picBox As PictureBox = DirectCast(GetControl(listItem.FocusedItem), PictureBox)
                picBox.FilePath = skbPicBoxFilePath.TextString
                picBox.SetData()

                UpdateListData(picBox)
            End If
        End Using
    End Sub
#End Region
End Class
