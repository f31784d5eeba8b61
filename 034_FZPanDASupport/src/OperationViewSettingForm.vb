''' <summary>
''' Lets the user choose which status items appear on the operation screen and where and how large
''' each one is drawn, for one of two screen modes read from system data at load. The two list boxes
''' hold the localized captions of the shown and hidden items; CreateRect maps a caption back to its
''' sample label on pnlStatus, shows or hides it, draws a red frame there and loads PointSetControl
''' and SliderSet with its position and size code. Dragging a label, editing the position control or
''' moving the size slider all act on the label held in SelectCtl. On OK the current mode's layout
''' is copied from the labels into CtlProperty and saved; Cancel closes without saving.
''' </summary>
Public Class OperationViewSettingForm

    ''' <summary>
    ''' Read at load only to get OperationScreen, which picks the mode for the whole life of the
    ''' form.
    ''' </summary>
    Private sysData As New Startup_SystemData
    ''' <summary>
    ''' Holds the stored layouts of both modes; Load fills it inside LoadInitDataNormal or
    ''' LoadInitDataFast, the SetInfo methods overwrite only the current mode's fields, and
    ''' btnOK_Click saves the whole object, so the other mode's values go back as they were loaded.
    ''' </summary>
    Private CtlProperty As New ControlProperty
    '配置移動用
    Private StartRect As Rectangle
    ''' <summary>
    ''' Label that PointSetControl and SliderSet currently edit; while it is Nothing their
    ''' ValueChanged handlers return at once, which is how the mouse handlers and CreateRect keep
    ''' their own writes to those editors from moving or resizing a label.
    ''' </summary>
    Private SelectCtl As Control
    ''' <summary>
    ''' Frame that pnlStatus_Paint draws in red; it is filled just before a pnlStatus.Refresh and
    ''' emptied right after, so the frame shows only what that one synchronous paint drew and
    ''' vanishes at the next ordinary repaint.
    ''' </summary>
    Private MoveRect As Rectangle

    ''' <summary>
    ''' 0 selects the Normal load, default and save methods, 1 the Fast ones; any other value
    ''' matches neither branch, so no layout is loaded into the lists and OK copies nothing into
    ''' CtlProperty.
    ''' </summary>
    Private mMode As Integer

    ''' <summary>
    ''' Stored size codes; the same 0 to 2 values are used as SliderSet.Measurement, and
    ''' GetSizeValue and GetSizeCode translate them to and from the point sizes below.
    ''' </summary>
    Private Enum LangSize As Integer
        Large = 2
        Middle = 1
        Small = 0
    End Enum

    ''' <summary>
    ''' Font em sizes in points for the three size codes; GetSizeCode and the mouse-up handler match
    ''' label font sizes against these exact values, so any other size is treated as Middle.
    ''' </summary>
    Private Const SIZE_LARGE As Integer = 50
    Private Const SIZE_MIDDLE As Integer = 18
    Private Const SIZE_SMALL As Integer = 10
    Private Const BUFFER_VALUE As Integer = 10

#Region "   フォームイベント"

    ''' <summary>
    ''' Order matters: SetupMenuLabel sets the captions and the mode-specific labels and handlers
    ''' and empties both lists before the LoadInitData method for the mode refills the lists and
    ''' places the labels from CtlProperty.
    ''' </summary>
    Private Sub OperationViewSettingForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '' Formの枠設定
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            sysData.Load()
            ' OperationScreen decides which label set and which group of CtlProperty fields this
            ' form edits until it closes.
            mMode = sysData.OperationScreen
            Call SetupMenuLabel(mMode)

            ' データ設定
            Select Case mMode
                Case 0
                    LoadInitDataNormal()

                Case 1
                    LoadInitDataFast()
            End Select

        Catch ex As OutOfMemoryException
            ' Out-of-memory is passed to the shared handler and the form is closed; any failure
            ' while doing so is swallowed so the load event does not raise a second error.
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex2 As Exception
            End Try
        Catch ex As Exception
            ' Other failures only show the message; the form stays open with whatever part of the
            ' setup had completed.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "   ボタンイベント"

    'ボタンイベント
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            If IsNothing(lstDisVisible.SelectedItem) Then Exit Sub
            ' Index kept so the hidden list can reselect whatever item slides into this position
            ' once the moved item is removed.
            Dim index As Integer = lstDisVisible.SelectedIndex

            ' Shows the label and makes it the edited one; selecting the item in lstVisible below
            ' raises lstVisible_SelectedIndexChanged, which runs CreateRect again for the same
            ' caption with the same result.
            CreateRect(lstDisVisible.SelectedItem, True)

            ' Added and selected in lstVisible before the removal, because removing the item from
            ' lstDisVisible clears that list's SelectedItem, which these two lines still read.
            lstVisible.Items.Add(lstDisVisible.SelectedItem)
            lstVisible.SelectedItem = lstDisVisible.SelectedItem

            lstDisVisible.Items.Remove(lstDisVisible.SelectedItem)

            If lstDisVisible.Items.Count > 0 Then
                ' Keeps the cursor near where it was: with three hidden items and index 2 moved
                ' out, two remain and Math.Min(2, 1) selects index 1; with none left nothing is
                ' selected.
                lstDisVisible.SelectedIndex = Math.Min(index, lstDisVisible.Items.Count - 1)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If IsNothing(lstVisible.SelectedItem) Then Exit Sub
            ' Index kept so a neighbouring shown item can be selected after the removal, as in
            ' btnAdd_Click.
            Dim index As Integer = lstVisible.SelectedIndex

            ' flg False hides the label, disables the position and size editors and resets them to
            ' their minimums; the label's Left, Top and font are left as they are, so moving the
            ' item back restores the same layout.
            CreateRect(lstVisible.SelectedItem, False)

            lstDisVisible.Items.Add(lstVisible.SelectedItem)
            lstDisVisible.SelectedItem = lstVisible.SelectedItem
            ' Removing the selected item can change lstVisible's selection and raise
            ' lstVisible_SelectedIndexChanged, so the reselection below decides which label ends
            ' up being edited.
            lstVisible.Items.Remove(lstVisible.SelectedItem)
            ' Repaints the panel so the frame drawn around the now hidden label is cleared.
            pnlStatus.Refresh()

            ' Selecting the neighbouring shown item runs CreateRect for it through
            ' lstVisible_SelectedIndexChanged, which re-enables the editors on that label.
            If lstVisible.Items.Count > 0 Then
                lstVisible.SelectedIndex = Math.Min(index, lstVisible.Items.Count - 1)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click

        ' Moves every hidden item into the shown list first, so after a reset every item of the
        ' mode is shown; each CreateRect call makes its label visible before the default layout is
        ' applied.
        For i As Integer = 0 To lstDisVisible.Items.Count - 1
            CreateRect(lstDisVisible.Items(i), True)
            lstVisible.Items.Add(lstDisVisible.Items(i))
            lstVisible.SelectedItem = lstDisVisible.Items(i)
        Next
        ' Cleared in one step after the loop, because removing items inside the For loop would
        ' shift the indexes it walks and skip items.
        lstDisVisible.Items.Clear()

        ' デフォルト設定
        Select Case mMode
            Case 0
                SetDefaultNormal()

            Case 1
                SetDefaultFast()
        End Select

        ' The handler is called directly because setting SelectedIndex to 0 raises no event when
        ' index 0 is already selected, yet the default layout has moved and resized labels, so the
        ' frame and editor values must be rebuilt.
        If lstVisible.Items.Count > 0 Then
            lstVisible.SelectedIndex = 0
            lstVisible_SelectedIndexChanged(Nothing, Nothing)
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try
            ' Copies the labels into CtlProperty for the current mode only; if this or the save
            ' throws, the message is shown, the form stays open and the user can retry or cancel.
            Select Case mMode
                Case 0
                    SetInfoNormal()

                Case 1
                    SetInfoFast()
            End Select

            ' 汎用テーブル保存
            CtlProperty.Save()

            ' Reached only after the save has returned without an exception.
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without touching CtlProperty, so label moves and list changes made in this form
        ' are discarded.
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        'ヘルプ対応
        Me.OpenTextData("LORLANIA-PanDASupport")
        Dim DrawDispray As String = GetText("HelpRunDispray")
        FZ_FormBase.FZ_FormBase.ShowHelp(DrawDispray)
    End Sub

#End Region

#Region "   配置変更用イベント"

    ''' <summary>
    ''' The Handles clauses cover six labels; lblTime and the four lblImageMode labels are wired to
    ''' these same handlers in SetupMenuLabel, only in the mode that shows them.
    ''' </summary>
    Private Sub _MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles lblScene.MouseDown, lblGroup.MouseDown, lblMode.MouseDown, lblResult.MouseDown, lblError.MouseDown, lblErrorPLC.MouseDown
        Try

            '左クリック以外は判定しない
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

            Dim ctl As Control = sender

            '座標のみ取得
            StartRect = New Rectangle
            ' e.X and e.Y are relative to the label, so this records the grab offset inside it;
            ' the Control overload of CreateRect below then frames the label and enables the
            ' editors, and SelectCtl is cleared so editor updates made during the drag cannot move
            ' the label.
            StartRect.X = e.X
            StartRect.Y = e.Y

            '矩形のセット
            CreateRect(ctl)

            'クリック時選択は無効
            SelectCtl = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub _MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles lblScene.MouseMove, lblGroup.MouseMove, lblMode.MouseMove, lblResult.MouseMove, lblError.MouseMove, lblErrorPLC.MouseMove
        Try

            '左クリック以外は判定しない
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

            Dim ctl As Control = sender

            '移動距離の設定
            MoveRect = New Rectangle
            ' Candidate left edge is current Left plus pointer X minus grab X, clamped to the
            ' range from -10 to panel width + 10 - label width, so up to 10 pixels may hang over
            ' either edge. Example: panel 700 wide, label 120 wide, Left 500, grab at 20, pointer
            ' at 150 gives 630, clamped to 590.
            MoveRect.X = Math.Max(ctl.Left + e.X - StartRect.X, -10)
            MoveRect.X = Math.Min(MoveRect.X, pnlStatus.Width + 10 - ctl.Width)
            ' Same clamp vertically: from -10 to panel height + 10 - label height.
            MoveRect.Y = Math.Max(ctl.Top + e.Y - StartRect.Y, -10)
            MoveRect.Y = Math.Min(MoveRect.Y, pnlStatus.Height + 10 - ctl.Height)
            MoveRect.Width = ctl.Width
            MoveRect.Height = ctl.Height
            ' The label itself does not move while dragging; only this preview frame is drawn by
            ' the synchronous Refresh, after which MoveRect is emptied again.
            pnlStatus.Refresh()

            'Moveオブジェクトの初期化
            MoveRect = New Rectangle
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub _MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles lblScene.MouseUp, lblGroup.MouseUp, lblMode.MouseUp, lblResult.MouseUp, lblError.MouseUp, lblErrorPLC.MouseUp
        Try

            '左クリック以外は判定しない
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

            Dim ctl As Control = sender

            ' Applies the same clamp as _MouseMove, now to the label itself; the second line of
            ' each pair reads the Left or Top just written, which gives the same result as
            ' clamping the candidate.
            ctl.Left = Math.Max(ctl.Left + e.X - StartRect.X, -10)
            ctl.Left = Math.Min(ctl.Left, pnlStatus.Width + 10 - ctl.Width)
            ctl.Top = Math.Max(ctl.Top + e.Y - StartRect.Y, -10)
            ctl.Top = Math.Min(ctl.Top, pnlStatus.Height + 10 - ctl.Height)

            'パラメータの設定
            PointSetControl.PositionX = ctl.Left
            ' The editors receive the dropped label's values while SelectCtl is still Nothing, so
            ' their ValueChanged handlers return early and cannot act on a label during this copy.
            PointSetControl.PositionY = ctl.Top
            ' The Single font size is compared with the point sizes to get the slider code 2, 1 or
            ' 0; any other size falls back to 1, the same fallback GetSizeCode uses.
            Select Case ctl.Font.Size
                Case SIZE_LARGE
                    SliderSet.Measurement = 2
                Case SIZE_MIDDLE
                    SliderSet.Measurement = 1
                Case 10
                    SliderSet.Measurement = 0
                Case Else
                    SliderSet.Measurement = 1

            End Select

            ' Frames the label at its final place; the Control overload leaves SelectCtl alone.
            CreateRect(ctl)
            ' Selecting the matching caption in lstVisible raises lstVisible_SelectedIndexChanged,
            ' whose CreateRect call reloads the editors from the label and enables them; lblTime
            ' is matched here even though the Handles clause above does not list it, because
            ' SetupMenuLabel wires it in mode 0.
            Select Case ctl.Name
                Case lblResult.Name
                    lstVisible.SelectedItem = GetText("OperationViewListResult")
                Case lblMode.Name
                    lstVisible.SelectedItem = GetText("OperationViewListMode")
                Case lblTime.Name
                    lstVisible.SelectedItem = GetText("OperationViewListTime")
                Case lblGroup.Name
                    lstVisible.SelectedItem = GetText("OperationViewListGroup")
                Case lblScene.Name
                    lstVisible.SelectedItem = GetText("OperationViewListScene")
                Case lblError.Name
                    lstVisible.SelectedItem = GetText("OperationViewListError")
                Case lblErrorPLC.Name
                    lstVisible.SelectedItem = GetText("OperationViewListErrorPLC")
            End Select
            ' Set last so the dropped label is the edited one whatever the list event above did.
            SelectCtl = ctl
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the position editor to the edited label. Values beyond panel size + 10 - label size,
    ''' the same upper limit as dragging, are pulled back on the editor and this call returns
    ''' without moving the label; the label moves only on a call whose values are within range.
    ''' </summary>
    Private Sub PointSetControl_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PointSetControl.ValueChanged
        Try
            If IsNothing(SelectCtl) Then Exit Sub
            '幅の超過を計算
            If PointSetControl.PositionX > pnlStatus.Width + 10 - SelectCtl.Width OrElse _
               PointSetControl.PositionY > pnlStatus.Height + 10 - SelectCtl.Height Then
                ' Example: panel 700 wide and label 120 wide give a limit of 590, so an X of 600
                ' is reset to 590 while Y is clamped the same way against the height.
                PointSetControl.PositionX = Math.Min(PointSetControl.PositionX, pnlStatus.Width + 10 - SelectCtl.Width)
                PointSetControl.PositionY = Math.Min(PointSetControl.PositionY, pnlStatus.Height + 10 - SelectCtl.Height)
                Exit Sub
            End If
            ' Only the upper limits are checked in this handler; how low the values may go is left
            ' to PointSetControl.
            SelectCtl.Left = CInt(PointSetControl.PositionX)
            SelectCtl.Top = CInt(PointSetControl.PositionY)

            ' Redraws the frame at the label's new place.
            CreateRect(SelectCtl)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Changes the edited label's font to the size for the slider code (2 gives 50, 1 gives 18, 0
    ''' gives 10, anything else 18), then resizes the label to its measured text so the frame and
    ''' the position limits use the new size.
    ''' </summary>
    Private Sub SliderSet_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SliderSet.ValueChanged
        Dim g As Graphics
        Dim s As New SizeF
        Try
            If IsNothing(SelectCtl) Then Exit Sub
            ' The old frame is cleared before the font change; CreateRect at the end draws the
            ' frame around the resized label.
            pnlStatus.Refresh()
            ' Text is measured with the form's Graphics, as in the load and default methods, so
            ' label sizes agree across all of them.
            g = CreateGraphics()
            Select Case CInt(SliderSet.Measurement)
                Case 2
                    SelectCtl.Font = New Font(SelectCtl.Font.Name, SIZE_LARGE, SelectCtl.Font.Style)
                Case 1
                    SelectCtl.Font = New Font(SelectCtl.Font.Name, SIZE_MIDDLE, SelectCtl.Font.Style)
                Case 0
                    SelectCtl.Font = New Font(SelectCtl.Font.Name, SIZE_SMALL, SelectCtl.Font.Style)
                Case Else
                    SelectCtl.Font = New Font(SelectCtl.Font.Name, SIZE_MIDDLE, SelectCtl.Font.Style)
            End Select

            ' CInt rounds the float size to whole pixels, so a measured width of 123.6 becomes
            ' 124.
            s = g.MeasureString(SelectCtl.Text, SelectCtl.Font)
            SelectCtl.Width = CInt(s.Width)
            SelectCtl.Height = CInt(s.Height)

            '幅の超過を計算
            If PointSetControl.PositionX > pnlStatus.Width - SelectCtl.Width OrElse _
               PointSetControl.PositionY > 80 - SelectCtl.Height Then
                ' When the resized label fails the limits tested above, the editor values are
                ' pulled back to panel size minus label size; the label itself is moved only
                ' through PointSetControl_ValueChanged.
                PointSetControl.PositionX = Math.Min(PointSetControl.PositionX, pnlStatus.Width - SelectCtl.Width)
                PointSetControl.PositionY = Math.Min(PointSetControl.PositionY, pnlStatus.Height - SelectCtl.Height)
            End If

            CreateRect(SelectCtl)

            g.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "    表示選択イベント"

    ''' <summary>
    ''' Each selection in the shown list makes that item's label the edited one and fills the
    ''' editors from it; an item whose caption matches no key in CreateRect leaves the editors
    ''' disabled and SelectCtl Nothing.
    ''' </summary>
    Private Sub lstVisible_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstVisible.SelectedIndexChanged
        Dim name As Object = lstVisible.SelectedItem

        Try
            CreateRect(name, True)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Draws MoveRect in red grown by one pixel: a 100 by 30 label at (10, 5) gets the rectangle
    ''' (9, 4, 101, 31), whose pen covers x 9 to 110, one pixel outside the label on every side.
    ''' Only paints run during the synchronous Refresh calls see a filled MoveRect; at other times
    ''' it is empty and the rectangle is a single pixel at (-1, -1), outside the panel.
    ''' </summary>
    Private Sub pnlStatus_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlStatus.Paint
        Try
            If IsNothing(MoveRect) Then Exit Sub

            Dim p As New Pen(Color.Red)
            Dim r As New Rectangle

            r.X = MoveRect.X - 1
            r.Y = MoveRect.Y - 1
            r.Width = MoveRect.Width + 1
            r.Height = MoveRect.Height + 1
            e.Graphics.DrawRectangle(p, r)
            ' A new pen is created on each paint, so it is released here.
            p.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "   共通処理"

    '選択一覧の設定
    Friend Sub SetupMenuLabel(ByVal iMode As Integer)
        ' Sets the title, info text and every caption for the mode, shows and enables only the
        ' labels that mode uses, empties both lists and leaves the editors disabled until
        ' CreateRect picks a label; exceptions are shown and the rest of the setup is skipped.
        Try
            Me.OpenTextData("LORLANIA-PanDASupport")
            If iMode = 0 Then

                Me.Text = GetText("OperationViewTitleNormal")
                lblInfo.Text = GetText("OperationViewInfoNormal")
                lblTime.Enabled = True
                lblImageMode0.Enabled = False
                lblImageMode1.Enabled = False
                lblImageMode2.Enabled = False
                lblImageMode3.Enabled = False
                lblTime.Visible = True
                lblImageMode0.Visible = False
                lblImageMode1.Visible = False
                lblImageMode2.Visible = False
                lblImageMode3.Visible = False

                ' lblTime has no Handles clause, so drag support is attached here only in mode 0,
                ' where the label is shown.
                AddHandler lblTime.MouseDown, AddressOf _MouseDown
                AddHandler lblTime.MouseMove, AddressOf _MouseMove
                AddHandler lblTime.MouseUp, AddressOf _MouseUp

            ElseIf iMode = 1 Then
                Me.Text = GetText("OperationViewTitleFast")
                lblInfo.Text = GetText("OperationViewInfoFast")
                lblTime.Enabled = False
                lblImageMode0.Enabled = True
                lblImageMode1.Enabled = True
                lblImageMode2.Enabled = True
                lblImageMode3.Enabled = True
                lblTime.Visible = False
                lblImageMode0.Visible = True
                lblImageMode1.Visible = True
                lblImageMode2.Visible = True
                lblImageMode3.Visible = True

                ' The four image labels are used only in mode 1, so their mouse handlers are
                ' attached only in this branch.
                AddHandler lblImageMode0.MouseDown, AddressOf _MouseDown
                AddHandler lblImageMode1.MouseDown, AddressOf _MouseDown
                AddHandler lblImageMode2.MouseDown, AddressOf _MouseDown
                AddHandler lblImageMode3.MouseDown, AddressOf _MouseDown

                AddHandler lblImageMode0.MouseMove, AddressOf _MouseMove
                AddHandler lblImageMode1.MouseMove, AddressOf _MouseMove
                AddHandler lblImageMode2.MouseMove, AddressOf _MouseMove
                AddHandler lblImageMode3.MouseMove, AddressOf _MouseMove


                AddHandler lblImageMode0.MouseUp, AddressOf _MouseUp
                AddHandler lblImageMode1.MouseUp, AddressOf _MouseUp
                AddHandler lblImageMode2.MouseUp, AddressOf _MouseUp
                AddHandler lblImageMode3.MouseUp, AddressOf _MouseUp
            End If

            ' メニューラベルの設定
            pnlVisible.TitleText = GetText("OperationViewLabelVisible")
            pnlLayout.TitleText = GetText("OperationViewLabelLayout")
            pnlLocate.TitleText = GetText("OperationViewLabelLocate")
            pnlSize.TitleText = GetText("OperationViewLabelSize")
            lblVisible.Text = GetText("OperationViewVisible")
            lblDisVisible.Text = GetText("OperationViewDisVisible")
            ' ">>" moves the selected hidden item into the shown list and "<<" moves it out,
            ' matching btnAdd_Click and btnDelete_Click.
            btnAdd.Text = ">>"
            btnDelete.Text = "<<"
            btnHelp.Text = GetText("MenuHelp")
            btnDefault.Text = GetText("OperationViewDefault")
            btnOK.Text = GetText("MenuOK")
            btnCancel.Text = GetText("MenuCancel")
            lblLayout.Text = GetText("OperationViewLayout")
            ' These sample captions, plus the image captions set in LoadInitDataFast, are what
            ' SetDefaultNormal and SetDefaultFast measure, since those methods size each label
            ' from its current Text.
            lblResult.Text = GetText("OperationViewSampleResult")
            lblMode.Text = GetText("OperationViewSampleMode")
            lblTime.Text = GetText("OperationViewSampleTime")
            lblGroup.Text = GetText("OperationViewSampleGroup")
            lblScene.Text = GetText("OperationViewSampleScene")
            lblError.Text = GetText("OperationViewSampleError")
            lblErrorPLC.Text = GetText("OperationViewSampleErrorPLC")
            ' Emptied so the LoadInitData method that follows builds both lists from scratch.
            lstVisible.Items.Clear()
            lstDisVisible.Items.Clear()

            'コントロール設定
            PointSetControl.Enabled = False
            ' The editors stay off until CreateRect picks a label, so nothing can be moved before
            ' a selection.
            SliderSet.Enabled = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "   内部関数"

    ' 汎用出力設定部分
    Private Sub LoadInitDataNormal()
        ' Every label takes lblResult's designer font family and style, so only the size differs
        ' between the labels.
        Dim fontName As String = lblResult.Font.Name
        Dim fontStyle As FontStyle = lblResult.Font.Style
        ' Graphics of the form, used only to measure text and disposed at the end.
        Dim g As System.Drawing.Graphics = CreateGraphics
        Dim s As New SizeF

        ' Fills CtlProperty from storage; every Normal field read below comes from this load.
        Call CtlProperty.Load()

        ' 判定結果
        If CtlProperty.JudgeResultVisible Then
            ' Each item goes to exactly one of the two lists according to its stored flag, and its
            ' label's visibility matches; SetInfoNormal relies on this to write every item once.
            lstVisible.Items.Add(GetText("OperationViewListResult"))
            lblResult.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListResult"))
            lblResult.Visible = False
        End If

        ' 運転モード
        If CtlProperty.TranModeVisible Then
            lstVisible.Items.Add(GetText("OperationViewListMode"))
            lblMode.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListMode"))
            lblMode.Visible = False
        End If

        ' トランザクションタイム
        If CtlProperty.TranTimeVisible Then
            lstVisible.Items.Add(GetText("OperationViewListTime"))
            lblTime.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListTime"))
            lblTime.Visible = False
        End If

        ' シーングループ
        If CtlProperty.SceneGroupVisible Then
            lstVisible.Items.Add(GetText("OperationViewListGroup"))
            lblGroup.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListGroup"))
            lblGroup.Visible = False
        End If

        ' シーン
        If CtlProperty.SceneVisible Then
            lstVisible.Items.Add(GetText("OperationViewListScene"))
            lblScene.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListScene"))
            lblScene.Visible = False
        End If

        ' エラー
        If CtlProperty.ErrorVisible Then
            lstVisible.Items.Add(GetText("OperationViewListError"))
            lblError.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListError"))
            lblError.Visible = False
        End If

        ' エラー(PLC)
        If CtlProperty.PLCErrorVisible Then
            lstVisible.Items.Add(GetText("OperationViewListErrorPLC"))
            lblErrorPLC.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListErrorPLC"))
            lblErrorPLC.Visible = False
        End If


        ' 設定値
        lblResult.Left = CtlProperty.JudgeResultLeft
        ' Hidden labels are placed and sized too, so moving an item back into the shown list
        ' restores its stored layout.
        lblResult.Top = CtlProperty.JudgeResultTop
        ' GetSizeValue turns the stored code into points, so code 2 gives 50 and an unknown code
        ' gives 18; the label is then sized to its sample text in that font.
        lblResult.Font = New Font(fontName, GetSizeValue(CtlProperty.JudgeResultSize), fontStyle)
        ' The sample caption is measured directly rather than the label's Text, so the size does
        ' not depend on what Text held before.
        s = g.MeasureString(GetText("OperationViewSampleResult"), lblResult.Font)
        lblResult.Width = CInt(s.Width)
        lblResult.Height = CInt(s.Height)
        lblResult.Text = GetText("OperationViewSampleResult")

        lblMode.Left = CtlProperty.TranModeLeft
        lblMode.Top = CtlProperty.TranModeTop
        lblMode.Font = New Font(fontName, GetSizeValue(CtlProperty.TranModeSize), fontStyle)
        s = g.MeasureString(GetText("OperationViewSampleMode"), lblMode.Font)
        lblMode.Width = CInt(s.Width)
        lblMode.Height = CInt(s.Height)
        lblMode.Text = GetText("OperationViewSampleMode")

        lblTime.Left = CtlProperty.TranTimeLeft
        lblTime.Top = CtlProperty.TranTimeTop
        lblTime.Font = New Font(fontName, GetSizeValue(CtlProperty.TranTimeSize), fontStyle)
        s = g.MeasureString(GetText("OperationViewSampleTime"), lblTime.Font)
        lblTime.Width = CInt(s.Width)
        lblTime.Height = CInt(s.Height)
        lblTime.Text = GetText("OperationViewSampleTime")

        lblGroup.Left = CtlProperty.SceneGroupLeft
        lblGroup.Top = CtlProperty.SceneGroupTop
        lblGroup.Font = New Font(fontName, GetSizeValue(CtlProperty.SceneGroupSize), fontStyle)
        s = g.MeasureString(GetText("OperationViewSampleGroup"), lblGroup.Font)
        lblGroup.Width = CInt(s.Width)
        lblGroup.Height = CInt(s.Height)
        lblGroup.Text = GetText("OperationViewSampleGroup")

        lblScene.Left = CtlProperty.SceneLeft
        lblScene.Top = CtlProperty.SceneTop
        lblScene.Font = New Font(fontName, GetSizeValue(CtlProperty.SceneSize), fontStyle)
        s = g.MeasureString(GetText("OperationViewSampleScene"), lblScene.Font)
        lblScene.Width = CInt(s.Width)
        lblScene.Height = CInt(s.Height)
        lblScene.Text = GetText("OperationViewSampleScene")

        lblError.Left = CtlProperty.ErrorLeft
        lblError.Top = CtlProperty.ErrorTop
        lblError.Font = New Font(fontName, GetSizeValue(CtlProperty.ErrorSize), fontStyle)
        s = g.MeasureString(GetText("OperationViewSampleError"), lblError.Font)
        lblError.Width = CInt(s.Width)
        lblError.Height = CInt(s.Height)
        lblError.Text = GetText("OperationViewSampleError")

        lblErrorPLC.Left = CtlProperty.PLCErrorLeft
        lblErrorPLC.Top = CtlProperty.PLCErrorTop
        lblErrorPLC.Font = New Font(fontName, GetSizeValue(CtlProperty.PLCErrorSize), fontStyle)
        s = g.MeasureString(GetText("OperationViewSampleErrorPLC"), lblErrorPLC.Font)
        lblErrorPLC.Width = CInt(s.Width)
        lblErrorPLC.Height = CInt(s.Height)
        lblErrorPLC.Text = GetText("OperationViewSampleErrorPLC")

        g.Dispose()
    End Sub


    ' 爆速出力設定部分
    Private Sub LoadInitDataFast()
        ' Same steps as LoadInitDataNormal but from the Fast fields, with no time item and with
        ' the four image items added; lblTime keeps the hidden, disabled state SetupMenuLabel gave
        ' it.
        Dim fontName As String = lblResult.Font.Name
        Dim fontStyle As FontStyle = lblResult.Font.Style
        Dim g As System.Drawing.Graphics = CreateGraphics
        Dim s As New SizeF

        Call CtlProperty.Load()

        ' 判定結果
        If CtlProperty.JudgeResultFastVisible Then
            ' As in Normal mode, each item lands in exactly one list and its label's visibility
            ' follows the stored Fast flag.
            lstVisible.Items.Add(GetText("OperationViewListResult"))
            lblResult.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListResult"))
            lblResult.Visible = False
        End If

        ' 運転モード
        If CtlProperty.TranModeFastVisible Then
            lstVisible.Items.Add(GetText("OperationViewListMode"))
            lblMode.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListMode"))
            lblMode.Visible = False
        End If

        ' シーングループ
        If CtlProperty.SceneGroupFastVisible Then
            lstVisible.Items.Add(GetText("OperationViewListGroup"))
            lblGroup.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListGroup"))
            lblGroup.Visible = False
        End If

        ' シーン
        If CtlProperty.SceneFastVisible Then
            lstVisible.Items.Add(GetText("OperationViewListScene"))
            lblScene.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListScene"))
            lblScene.Visible = False
        End If

        ' エラー
        If CtlProperty.ErrorFastVisible Then
            lstVisible.Items.Add(GetText("OperationViewListError"))
            lblError.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListError"))
            lblError.Visible = False
        End If

        ' エラー(PLC)
        If CtlProperty.PLCErrorFastVisible Then
            lstVisible.Items.Add(GetText("OperationViewListErrorPLC"))
            lblErrorPLC.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListErrorPLC"))
            lblErrorPLC.Visible = False
        End If

        ' 画像0
        If CtlProperty.Image0FastVisible Then
            ' Image items are listed only in this mode; their captions are set further down, since
            ' SetupMenuLabel leaves them alone.
            lstVisible.Items.Add(GetText("OperationViewListImage0"))
            lblImageMode0.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListImage0"))
            lblImageMode0.Visible = False
        End If

        ' 画像1
        If CtlProperty.Image1FastVisible Then
            lstVisible.Items.Add(GetText("OperationViewListImage1"))
            lblImageMode1.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListImage1"))
            lblImageMode1.Visible = False
        End If

        ' 画像2
        If CtlProperty.Image2FastVisible Then
            lstVisible.Items.Add(GetText("OperationViewListImage2"))
            lblImageMode2.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListImage2"))
            lblImageMode2.Visible = False
        End If

        ' 画像3
        If CtlProperty.Image3FastVisible Then
            lstVisible.Items.Add(GetText("OperationViewListImage3"))
            lblImageMode3.Visible = True
        Else
            lstDisVisible.Items.Add(GetText("OperationViewListImage3"))
            lblImageMode3.Visible = False
        End If


        ' 設定値
        lblResult.Left = CtlProperty.JudgeResultFastLeft
        lblResult.Top = CtlProperty.JudgeResultFastTop
        lblResult.Font = New Font(fontName, GetSizeValue(CtlProperty.JudgeResultFastSize), fontStyle)
        s = g.MeasureString(GetText("OperationViewSampleResult"), lblResult.Font)
        lblResult.Width = CInt(s.Width)
        lblResult.Height = CInt(s.Height)
        lblResult.Text = GetText("OperationViewSampleResult")

        lblMode.Left = CtlProperty.TranModeFastLeft
        lblMode.Top = CtlProperty.TranModeFastTop
        lblMode.Font = New Font(fontName, GetSizeValue(CtlProperty.TranModeFastSize), fontStyle)
        s = g.MeasureString(GetText("OperationViewSampleMode"), lblMode.Font)
        lblMode.Width = CInt(s.Width)
        lblMode.Height = CInt(s.Height)
        lblMode.Text = GetText("OperationViewSampleMode")

        lblGroup.Left = CtlProperty.SceneGroupFastLeft
        lblGroup.Top = CtlProperty.SceneGroupFastTop
        lblGroup.Font = New Font(fontName, GetSizeValue(CtlProperty.SceneGroupFastSize), fontStyle)
        s = g.MeasureString(GetText("OperationViewSampleGroup"), lblGroup.Font)
        lblGroup.Width = CInt(s.Width)
        lblGroup.Height = CInt(s.Height)
        lblGroup.Text = GetText("OperationViewSampleGroup")

        lblScene.Left = CtlProperty.SceneFastLeft
        lblScene.Top = CtlProperty.SceneFastTop
        lblScene.Font = New Font(fontName, GetSizeValue(CtlProperty.SceneFastSize), fontStyle)
        s = g.MeasureString(GetText("OperationViewSampleScene"), lblScene.Font)
        lblScene.Width = CInt(s.Width)
        lblScene.Height = CInt(s.Height)
        lblScene.Text = GetText("OperationViewSampleScene")

        lblError.Left = CtlProperty.ErrorFastLeft
        lblError.Top = CtlProperty.ErrorFastTop
        lblError.Font = New Font(fontName, GetSizeValue(CtlProperty.ErrorFastSize), fontStyle)
        s = g.MeasureString(GetText("OperationViewSampleError"), lblError.Font)
        lblError.Width = CInt(s.Width)
        lblError.Height = CInt(s.Height)
        lblError.Text = GetText("OperationViewSampleError")

        lblErrorPLC.Left = CtlProperty.PLCErrorFastLeft
        lblErrorPLC.Top = CtlProperty.PLCErrorFastTop
        lblErrorPLC.Font = New Font(fontName, GetSizeValue(CtlProperty.PLCErrorFastSize), fontStyle)
        s = g.MeasureString(GetText("OperationViewSampleErrorPLC"), lblErrorPLC.Font)
        lblErrorPLC.Width = CInt(s.Width)
        lblErrorPLC.Height = CInt(s.Height)
        lblErrorPLC.Text = GetText("OperationViewSampleErrorPLC")

        ' The image labels get their sample captions here, which SetDefaultFast later measures as
        ' their current Text.
        lblImageMode0.Left = CtlProperty.Image0FastLeft
        lblImageMode0.Top = CtlProperty.Image0FastTop
        lblImageMode0.Font = New Font(fontName, GetSizeValue(CtlProperty.Image0FastSize), fontStyle)
        s = g.MeasureString(GetText("OperationViewSampleImage0"), lblImageMode0.Font)
        lblImageMode0.Width = CInt(s.Width)
        lblImageMode0.Height = CInt(s.Height)
        lblImageMode0.Text = GetText("OperationViewSampleImage0")

        lblImageMode1.Left = CtlProperty.Image1FastLeft
        lblImageMode1.Top = CtlProperty.Image1FastTop
        lblImageMode1.Font = New Font(fontName, GetSizeValue(CtlProperty.Image1FastSize), fontStyle)
        s = g.MeasureString(GetText("OperationViewSampleImage1"), lblImageMode1.Font)
        lblImageMode1.Width = CInt(s.Width)
        lblImageMode1.Height = CInt(s.Height)
        lblImageMode1.Text = GetText("OperationViewSampleImage1")

        lblImageMode2.Left = CtlProperty.Image2FastLeft
        lblImageMode2.Top = CtlProperty.Image2FastTop
        lblImageMode2.Font = New Font(fontName, GetSizeValue(CtlProperty.Image2FastSize), fontStyle)
        s = g.MeasureString(GetText("OperationViewSampleImage2"), lblImageMode2.Font)
        lblImageMode2.Width = CInt(s.Width)
        lblImageMode2.Height = CInt(s.Height)
        lblImageMode2.Text = GetText("OperationViewSampleImage2")

        lblImageMode3.Left = CtlProperty.Image3FastLeft
        lblImageMode3.Top = CtlProperty.Image3FastTop
        lblImageMode3.Font = New Font(fontName, GetSizeValue(CtlProperty.Image3FastSize), fontStyle)
        s = g.MeasureString(GetText("OperationViewSampleImage3"), lblImageMode3.Font)
        lblImageMode3.Width = CInt(s.Width)
        lblImageMode3.Height = CInt(s.Height)
        lblImageMode3.Text = GetText("OperationViewSampleImage3")

        g.Dispose()
    End Sub

    ''' <summary>
    ''' Items are matched by their localized caption, so the GetText keys here must be the ones used
    ''' to fill the lists. Shown and hidden items both save position and size and differ only in the
    ''' visible flag, so a hidden item keeps its layout for when it is shown again.
    ''' </summary>
    Private Sub SetInfoNormal()
        ' 表示項目
        For Each o As Object In lstVisible.Items
            ' 正常系設定
            Select Case o.ToString
                ' Font.Size is a Single; CInt rounds it before GetSizeCode, so 18 maps to Middle
                ' (1) and a size matching no constant is saved as Middle.
                Case GetText("OperationViewListResult")
                    CtlProperty.JudgeResultVisible = True
                    CtlProperty.JudgeResultLeft = lblResult.Left
                    CtlProperty.JudgeResultTop = lblResult.Top
                    CtlProperty.JudgeResultSize = GetSizeCode(CInt(lblResult.Font.Size))
                Case GetText("OperationViewListMode")
                    CtlProperty.TranModeVisible = True
                    CtlProperty.TranModeLeft = lblMode.Left
                    CtlProperty.TranModeTop = lblMode.Top
                    CtlProperty.TranModeSize = GetSizeCode(CInt(lblMode.Font.Size))
                Case GetText("OperationViewListTime")
                    CtlProperty.TranTimeVisible = True
                    CtlProperty.TranTimeLeft = lblTime.Left
                    CtlProperty.TranTimeTop = lblTime.Top
                    CtlProperty.TranTimeSize = GetSizeCode(CInt(lblTime.Font.Size))
                Case GetText("OperationViewListGroup")
                    CtlProperty.SceneGroupVisible = True
                    CtlProperty.SceneGroupLeft = lblGroup.Left
                    CtlProperty.SceneGroupTop = lblGroup.Top
                    CtlProperty.SceneGroupSize = GetSizeCode(CInt(lblGroup.Font.Size))
                Case GetText("OperationViewListScene")
                    CtlProperty.SceneVisible = True
                    CtlProperty.SceneLeft = lblScene.Left
                    CtlProperty.SceneTop = lblScene.Top
                    CtlProperty.SceneSize = GetSizeCode(CInt(lblScene.Font.Size))
                Case GetText("OperationViewListError")
                    CtlProperty.ErrorVisible = True
                    CtlProperty.ErrorLeft = lblError.Left
                    CtlProperty.ErrorTop = lblError.Top
                    CtlProperty.ErrorSize = GetSizeCode(CInt(lblError.Font.Size))
                Case GetText("OperationViewListErrorPLC")
                    CtlProperty.PLCErrorVisible = True
                    CtlProperty.PLCErrorLeft = lblErrorPLC.Left
                    CtlProperty.PLCErrorTop = lblErrorPLC.Top
                    CtlProperty.PLCErrorSize = GetSizeCode(CInt(lblErrorPLC.Font.Size))
            End Select
        Next

        ' 非表示項目
        For Each o As Object In lstDisVisible.Items

            ' 値を強制的に非表示にする
            ' 排他制御のため
            Select Case o.ToString
                ' False is written explicitly instead of skipping hidden items, so an item moved
                ' out of the shown list in this session gets its stored flag turned off.
                Case GetText("OperationViewListResult")
                    CtlProperty.JudgeResultVisible = False
                    CtlProperty.JudgeResultLeft = lblResult.Left
                    CtlProperty.JudgeResultTop = lblResult.Top
                    CtlProperty.JudgeResultSize = GetSizeCode(CInt(lblResult.Font.Size))
                Case GetText("OperationViewListMode")
                    CtlProperty.TranModeVisible = False
                    CtlProperty.TranModeLeft = lblMode.Left
                    CtlProperty.TranModeTop = lblMode.Top
                    CtlProperty.TranModeSize = GetSizeCode(CInt(lblMode.Font.Size))
                Case GetText("OperationViewListTime")
                    CtlProperty.TranTimeVisible = False
                    CtlProperty.TranTimeLeft = lblTime.Left
                    CtlProperty.TranTimeTop = lblTime.Top
                    CtlProperty.TranTimeSize = GetSizeCode(CInt(lblTime.Font.Size))
                Case GetText("OperationViewListGroup")
                    CtlProperty.SceneGroupVisible = False
                    CtlProperty.SceneGroupLeft = lblGroup.Left
                    CtlProperty.SceneGroupTop = lblGroup.Top
                    CtlProperty.SceneGroupSize = GetSizeCode(CInt(lblGroup.Font.Size))
                Case GetText("OperationViewListScene")
                    CtlProperty.SceneVisible = False
                    CtlProperty.SceneLeft = lblScene.Left
                    CtlProperty.SceneTop = lblScene.Top
                    CtlProperty.SceneSize = GetSizeCode(CInt(lblScene.Font.Size))
                Case GetText("OperationViewListError")
                    CtlProperty.ErrorVisible = False
                    CtlProperty.ErrorLeft = lblError.Left
                    CtlProperty.ErrorTop = lblError.Top
                    CtlProperty.ErrorSize = GetSizeCode(CInt(lblError.Font.Size))
                Case GetText("OperationViewListErrorPLC")
                    CtlProperty.PLCErrorVisible = False
                    CtlProperty.PLCErrorLeft = lblErrorPLC.Left
                    CtlProperty.PLCErrorTop = lblErrorPLC.Top
                    CtlProperty.PLCErrorSize = GetSizeCode(CInt(lblErrorPLC.Font.Size))
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Fast counterpart of SetInfoNormal: the same two passes over the shown and hidden lists, with
    ''' the four image items added and no time item, each writing only Fast fields.
    ''' </summary>
    Private Sub SetInfoFast()
        ' 表示項目
        For Each o As Object In lstVisible.Items
            ' 爆速設定
            Select Case o.ToString
                Case GetText("OperationViewListResult")
                    CtlProperty.JudgeResultFastVisible = True
                    CtlProperty.JudgeResultFastLeft = lblResult.Left
                    CtlProperty.JudgeResultFastTop = lblResult.Top
                    CtlProperty.JudgeResultFastSize = GetSizeCode(CInt(lblResult.Font.Size))
                Case GetText("OperationViewListMode")
                    CtlProperty.TranModeFastVisible = True
                    CtlProperty.TranModeFastLeft = lblMode.Left
                    CtlProperty.TranModeFastTop = lblMode.Top
                    CtlProperty.TranModeFastSize = GetSizeCode(CInt(lblMode.Font.Size))
                Case GetText("OperationViewListGroup")
                    CtlProperty.SceneGroupFastVisible = True
                    CtlProperty.SceneGroupFastLeft = lblGroup.Left
                    CtlProperty.SceneGroupFastTop = lblGroup.Top
                    CtlProperty.SceneGroupFastSize = GetSizeCode(CInt(lblGroup.Font.Size))
                Case GetText("OperationViewListScene")
                    CtlProperty.SceneFastVisible = True
                    CtlProperty.SceneFastLeft = lblScene.Left
                    CtlProperty.SceneFastTop = lblScene.Top
                    CtlProperty.SceneFastSize = GetSizeCode(CInt(lblScene.Font.Size))
                Case GetText("OperationViewListError")
                    CtlProperty.ErrorFastVisible = True
                    CtlProperty.ErrorFastLeft = lblError.Left
                    CtlProperty.ErrorFastTop = lblError.Top
                    CtlProperty.ErrorFastSize = GetSizeCode(CInt(lblError.Font.Size))
                Case GetText("OperationViewListErrorPLC")
                    CtlProperty.PLCErrorFastVisible = True
                    CtlProperty.PLCErrorFastLeft = lblErrorPLC.Left
                    CtlProperty.PLCErrorFastTop = lblErrorPLC.Top
                    CtlProperty.PLCErrorFastSize = GetSizeCode(CInt(lblErrorPLC.Font.Size))
                ' Image labels are saved like the text items, with their size code taken from the
                ' font size set by the slider or by SetDefaultFast.
                Case GetText("OperationViewListImage0")
                    CtlProperty.Image0FastVisible = True
                    CtlProperty.Image0FastLeft = lblImageMode0.Left
                    CtlProperty.Image0FastTop = lblImageMode0.Top
                    CtlProperty.Image0FastSize = GetSizeCode(CInt(lblImageMode0.Font.Size))
                Case GetText("OperationViewListImage1")
                    CtlProperty.Image1FastVisible = True
                    CtlProperty.Image1FastLeft = lblImageMode1.Left
                    CtlProperty.Image1FastTop = lblImageMode1.Top
                    CtlProperty.Image1FastSize = GetSizeCode(CInt(lblImageMode1.Font.Size))
                Case GetText("OperationViewListImage2")
                    CtlProperty.Image2FastVisible = True
                    CtlProperty.Image2FastLeft = lblImageMode2.Left
                    CtlProperty.Image2FastTop = lblImageMode2.Top
                    CtlProperty.Image2FastSize = GetSizeCode(CInt(lblImageMode2.Font.Size))
                Case GetText("OperationViewListImage3")
                    CtlProperty.Image3FastVisible = True
                    CtlProperty.Image3FastLeft = lblImageMode3.Left
                    CtlProperty.Image3FastTop = lblImageMode3.Top
                    CtlProperty.Image3FastSize = GetSizeCode(CInt(lblImageMode3.Font.Size))
            End Select
        Next

        ' 非表示項目
        For Each o As Object In lstDisVisible.Items
            ' 爆速設定
            Select Case o.ToString
                ' Hidden Fast items are written with False and their current layout, for the same
                ' reason as in SetInfoNormal.
                Case GetText("OperationViewListResult")
                    CtlProperty.JudgeResultFastVisible = False
                    CtlProperty.JudgeResultFastLeft = lblResult.Left
                    CtlProperty.JudgeResultFastTop = lblResult.Top
                    CtlProperty.JudgeResultFastSize = GetSizeCode(CInt(lblResult.Font.Size))
                Case GetText("OperationViewListMode")
                    CtlProperty.TranModeFastVisible = False
                    CtlProperty.TranModeFastLeft = lblMode.Left
                    CtlProperty.TranModeFastTop = lblMode.Top
                    CtlProperty.TranModeFastSize = GetSizeCode(CInt(lblMode.Font.Size))
                Case GetText("OperationViewListGroup")
                    CtlProperty.SceneGroupFastVisible = False
                    CtlProperty.SceneGroupFastLeft = lblGroup.Left
                    CtlProperty.SceneGroupFastTop = lblGroup.Top
                    CtlProperty.SceneGroupFastSize = GetSizeCode(CInt(lblGroup.Font.Size))
                Case GetText("OperationViewListScene")
                    CtlProperty.SceneFastVisible = False
                    CtlProperty.SceneFastLeft = lblScene.Left
                    CtlProperty.SceneFastTop = lblScene.Top
                    CtlProperty.SceneFastSize = GetSizeCode(CInt(lblScene.Font.Size))
                Case GetText("OperationViewListError")
                    CtlProperty.ErrorFastVisible = False
                    CtlProperty.ErrorFastLeft = lblError.Left
                    CtlProperty.ErrorFastTop = lblError.Top
                    CtlProperty.ErrorFastSize = GetSizeCode(CInt(lblError.Font.Size))
                Case GetText("OperationViewListErrorPLC")
                    CtlProperty.PLCErrorFastVisible = False
                    CtlProperty.PLCErrorFastLeft = lblErrorPLC.Left
                    CtlProperty.PLCErrorFastTop = lblErrorPLC.Top
                    CtlProperty.PLCErrorFastSize = GetSizeCode(CInt(lblErrorPLC.Font.Size))
                Case GetText("OperationViewListImage0")
                    CtlProperty.Image0FastVisible = False
                    CtlProperty.Image0FastLeft = lblImageMode0.Left
                    CtlProperty.Image0FastTop = lblImageMode0.Top
                    CtlProperty.Image0FastSize = GetSizeCode(CInt(lblImageMode0.Font.Size))
                Case GetText("OperationViewListImage1")
                    CtlProperty.Image1FastVisible = False
                    CtlProperty.Image1FastLeft = lblImageMode1.Left
                    CtlProperty.Image1FastTop = lblImageMode1.Top
                    CtlProperty.Image1FastSize = GetSizeCode(CInt(lblImageMode1.Font.Size))
                Case GetText("OperationViewListImage2")
                    CtlProperty.Image2FastVisible = False
                    CtlProperty.Image2FastLeft = lblImageMode2.Left
                    CtlProperty.Image2FastTop = lblImageMode2.Top
                    CtlProperty.Image2FastSize = GetSizeCode(CInt(lblImageMode2.Font.Size))
                Case GetText("OperationViewListImage3")
                    CtlProperty.Image3FastVisible = False
                    CtlProperty.Image3FastLeft = lblImageMode3.Left
                    CtlProperty.Image3FastTop = lblImageMode3.Top
                    CtlProperty.Image3FastSize = GetSizeCode(CInt(lblImageMode3.Font.Size))
            End Select
        Next
    End Sub

    ' デフォルト値の設定
    Private Sub SetDefaultNormal()
        ' Puts every Normal-mode label back at fixed positions and sizes in pnlStatus coordinates
        ' and resizes each to its current Text; the changes reach CtlProperty only when OK runs
        ' SetInfoNormal.
        Dim fontName As String = lblResult.Font.Name
        Dim fontStyle As System.Drawing.FontStyle = lblResult.Font.Style
        Dim g As System.Drawing.Graphics
        Dim p As New System.Drawing.Point
        Dim s As New SizeF

        'リフレッシュ
        pnlStatus.Refresh()

        'リセットの設定
        g = CreateGraphics()

        '判定結果
        p.X = 4
        ' Point is a value type, so each Location assignment copies p and reusing p for the next
        ' label does not move this one.
        p.Y = 3
        lblResult.Location = p
        ' The result item is the only Normal item reset to the large size 50; all the others use
        ' 18.
        lblResult.Font = New Font(fontName, SIZE_LARGE, fontStyle)
        s = g.MeasureString(lblResult.Text, lblResult.Font)
        lblResult.Width = CInt(s.Width)
        lblResult.Height = CInt(s.Height)

        '運転モードの設定
        p.X = 140
        p.Y = 8
        lblMode.Location = p
        lblMode.Font = New Font(fontName, SIZE_MIDDLE, fontStyle)
        s = g.MeasureString(lblMode.Text, lblMode.Font)
        lblMode.Width = CInt(s.Width)
        lblMode.Height = CInt(s.Height)

        'トランザクションタイムの設定
        p.X = 170
        ' The value of SIZE_LARGE, 50, is used here as the Y coordinate.
        p.Y = SIZE_LARGE
        lblTime.Location = p
        lblTime.Font = New Font(fontName, SIZE_MIDDLE, fontStyle)
        s = g.MeasureString(lblTime.Text, lblTime.Font)
        lblTime.Width = CInt(s.Width)
        lblTime.Height = CInt(s.Height)

        'シーングループの設定
        p.X = 525
        p.Y = 9
        lblGroup.Location = p
        lblGroup.Font = New Font(fontName, SIZE_MIDDLE, fontStyle)
        s = g.MeasureString(lblGroup.Text, lblGroup.Font)
        lblGroup.Width = CInt(s.Width)
        lblGroup.Height = CInt(s.Height)

        'シーンの設定
        p.X = 610
        p.Y = 42
        lblScene.Location = p
        lblScene.Font = New Font(fontName, SIZE_MIDDLE, fontStyle)
        s = g.MeasureString(lblScene.Text, lblScene.Font)
        lblScene.Width = CInt(s.Width)
        lblScene.Height = CInt(s.Height)

        'エラーの設定
        p.X = 125
        p.Y = 8
        lblError.Location = p
        lblError.Font = New Font(fontName, SIZE_MIDDLE, fontStyle)
        s = g.MeasureString(lblError.Text, lblError.Font)
        lblError.Width = CInt(s.Width)
        ' Both error labels get fixed heights, 32 here and 40 for the PLC error, instead of the
        ' measured height; only their widths follow the text.
        lblError.Height = 32

        '本体(PLC)エラーの設定
        p.X = 125
        p.Y = 45
        lblErrorPLC.Location = p
        lblErrorPLC.Font = New Font(fontName, SIZE_MIDDLE, fontStyle)
        s = g.MeasureString(lblErrorPLC.Text, lblErrorPLC.Font)
        lblErrorPLC.Width = CInt(s.Width)
        lblErrorPLC.Height = 40

        g.Dispose()

    End Sub

    ' デフォルト値の設定
    Private Sub SetDefaultFast()
        ' Fast counterpart of SetDefaultNormal: every text item at size 18 and the four image
        ' labels at size 10, stacked at X 250 with Y 3, 23, 43 and 62.
        Dim fontName As String = lblResult.Font.Name
        Dim fontStyle As System.Drawing.FontStyle = lblResult.Font.Style
        Dim g As System.Drawing.Graphics
        Dim p As New System.Drawing.Point
        Dim s As New SizeF

        'リフレッシュ
        pnlStatus.Refresh()

        'リセットの設定
        g = CreateGraphics()

        '判定結果
        p.X = 6
        ' The result item starts at the top edge, Y 0, in this mode.
        p.Y = 0
        lblResult.Location = p
        lblResult.Font = New Font(fontName, SIZE_MIDDLE, fontStyle)
        s = g.MeasureString(lblResult.Text, lblResult.Font)
        lblResult.Width = CInt(s.Width)
        lblResult.Height = CInt(s.Height)

        '運転モードの設定
        p.X = 60
        p.Y = 10
        lblMode.Location = p
        lblMode.Font = New Font(fontName, SIZE_MIDDLE, fontStyle)
        s = g.MeasureString(lblMode.Text, lblMode.Font)
        lblMode.Width = CInt(s.Width)
        lblMode.Height = CInt(s.Height)

        'シーングループの設定
        p.X = 525
        p.Y = 9
        lblGroup.Location = p
        lblGroup.Font = New Font(fontName, SIZE_MIDDLE, fontStyle)
        s = g.MeasureString(lblGroup.Text, lblGroup.Font)
        lblGroup.Width = CInt(s.Width)
        lblGroup.Height = CInt(s.Height)

        'シーンの設定
        p.X = 610
        p.Y = 42
        lblScene.Location = p
        lblScene.Font = New Font(fontName, SIZE_MIDDLE, fontStyle)
        s = g.MeasureString(lblScene.Text, lblScene.Font)
        lblScene.Width = CInt(s.Width)
        lblScene.Height = CInt(s.Height)

        'エラーの設定
        p.X = 60
        p.Y = 45
        lblError.Location = p
        lblError.Font = New Font(fontName, SIZE_MIDDLE, fontStyle)
        s = g.MeasureString(lblError.Text, lblError.Font)
        lblError.Width = CInt(s.Width)
        lblError.Height = CInt(s.Height)

        '本体(PLC)エラーの設定
        p.X = 60
        ' Same point (60, 10) as lblMode above, so these two labels start on top of each other.
        p.Y = 10
        lblErrorPLC.Location = p
        lblErrorPLC.Font = New Font(fontName, SIZE_MIDDLE, fontStyle)
        s = g.MeasureString(lblErrorPLC.Text, lblErrorPLC.Font)
        lblErrorPLC.Width = CInt(s.Width)
        lblErrorPLC.Height = CInt(s.Height)

        '画像0の設定
        p.X = 250
        p.Y = 3
        lblImageMode0.Location = p
        lblImageMode0.Font = New Font(fontName, SIZE_SMALL, fontStyle)
        s = g.MeasureString(lblImageMode0.Text, lblImageMode0.Font)
        lblImageMode0.Width = CInt(s.Width)
        lblImageMode0.Height = CInt(s.Height)

        '画像1の設定
        p.X = 250
        p.Y = 23
        lblImageMode1.Location = p
        lblImageMode1.Font = New Font(fontName, SIZE_SMALL, fontStyle)
        s = g.MeasureString(lblImageMode1.Text, lblImageMode1.Font)
        lblImageMode1.Width = CInt(s.Width)
        lblImageMode1.Height = CInt(s.Height)

        '画像2の設定
        p.X = 250
        p.Y = 43
        lblImageMode2.Location = p
        lblImageMode2.Font = New Font(fontName, SIZE_SMALL, fontStyle)
        s = g.MeasureString(lblImageMode2.Text, lblImageMode2.Font)
        lblImageMode2.Width = CInt(s.Width)
        lblImageMode2.Height = CInt(s.Height)

        '画像3の設定
        p.X = 250
        p.Y = 62
        lblImageMode3.Location = p
        lblImageMode3.Font = New Font(fontName, SIZE_SMALL, fontStyle)
        s = g.MeasureString(lblImageMode3.Text, lblImageMode3.Font)
        lblImageMode3.Width = CInt(s.Width)
        lblImageMode3.Height = CInt(s.Height)

        g.Dispose()
    End Sub

    ''' <summary>
    ''' Frames a label that is already shown and enables the editors without changing visibility,
    ''' list selection, editor values or SelectCtl; the mouse handlers use this overload because
    ''' they set SelectCtl and the editors themselves. A Nothing control only disables the editors.
    ''' </summary>
    Private Sub CreateRect(ByVal c As Control)
        Try
            If IsNothing(c) Then
                PointSetControl.Enabled = False
                SliderSet.Enabled = False
                Exit Sub
            End If

            'リフレッシュを呼ぶ
            MoveRect = New Rectangle
            MoveRect.X = c.Left
            MoveRect.Y = c.Top
            MoveRect.Width = c.Width
            MoveRect.Height = c.Height
            ' Refresh paints synchronously, so pnlStatus_Paint sees MoveRect as set here; it is
            ' emptied right after so later repaints do not draw the frame again.
            pnlStatus.Refresh()

            'Moveオブジェクトの初期化
            MoveRect = New Rectangle
            PointSetControl.Enabled = True
            SliderSet.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Maps a list caption to its label, sets the label's Visible to flg, frames it and loads the
    ''' editors: with flg True they get the label's Left, Top and size code and are enabled, with
    ''' flg False they get their minimums and stay disabled. Disabling the editors and clearing
    ''' SelectCtl first keeps the value writes below from moving or resizing a label through the
    ''' ValueChanged handlers.
    ''' </summary>
    Private Sub CreateRect(ByVal obj As Object, Optional ByVal flg As Boolean = True)
        Dim c As Control
        Try
            PointSetControl.Enabled = False
            SliderSet.Enabled = False
            SelectCtl = Nothing

            '選択コントロールの設定
            Select Case obj
                ' obj is compared late-bound with each caption; a caption matching none returns
                ' early with the editors still disabled and SelectCtl still Nothing.
                Case GetText("OperationViewListResult")
                    lblResult.Visible = flg
                    c = lblResult
                Case GetText("OperationViewListMode")
                    lblMode.Visible = flg
                    c = lblMode
                Case GetText("OperationViewListTime")
                    lblTime.Visible = flg
                    c = lblTime
                Case GetText("OperationViewListGroup")
                    lblGroup.Visible = flg
                    c = lblGroup
                Case GetText("OperationViewListScene")
                    lblScene.Visible = flg
                    c = lblScene
                Case GetText("OperationViewListError")
                    lblError.Visible = flg
                    c = lblError
                Case GetText("OperationViewListErrorPLC")
                    lblErrorPLC.Visible = flg
                    c = lblErrorPLC
                Case GetText("OperationViewListImage0")
                    lblImageMode0.Visible = flg
                    c = lblImageMode0
                Case GetText("OperationViewListImage1")
                    lblImageMode1.Visible = flg
                    c = lblImageMode1
                Case GetText("OperationViewListImage2")
                    lblImageMode2.Visible = flg
                    c = lblImageMode2
                Case GetText("OperationViewListImage3")
                    lblImageMode3.Visible = flg
                    c = lblImageMode3
                Case Else
                    Exit Sub
            End Select

            'リフレッシュを呼ぶ
            MoveRect = New Rectangle
            MoveRect.X = c.Left
            MoveRect.Y = c.Top
            MoveRect.Width = c.Width
            MoveRect.Height = c.Height
            pnlStatus.Refresh()

            'Moveオブジェクトの初期化
            MoveRect = New Rectangle

            'パラメータの設定
            PointSetControl.PositionX = IIf(flg, c.Left, PointSetControl.MinX)
            PointSetControl.PositionY = IIf(flg, c.Top, PointSetControl.MinY)
            ' The If below sets the final slider value: the size code from the font size (18 gives
            ' 1) for a shown label, or the slider minimum for a hidden one.
            SliderSet.Measurement = IIf(flg, c.Font.Size, SliderSet.MinValue)
            If flg Then
                SliderSet.Measurement = GetSizeCode(CInt(c.Font.Size))
            Else
                SliderSet.Measurement = SliderSet.MinValue
            End If

            ' Enabled only for a shown label, so a hidden label can be listed as selected but its
            ' position and size cannot be edited.
            PointSetControl.Enabled = flg
            SliderSet.Enabled = flg
            ' Set last, after all editor values are written, so the ValueChanged handlers only act
            ' on this label for later changes.
            SelectCtl = c
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Code to points: Large 2 gives 50, Middle 1 gives 18, Small 0 gives 10; any other stored code
    ''' falls back to 18, so an unknown size loads as medium.
    ''' </summary>
    Private Function GetSizeValue(ByVal code As LangSize) As Integer
        Select Case code
            Case LangSize.Large
                Return SIZE_LARGE
            Case LangSize.Middle
                Return SIZE_MIDDLE
            Case LangSize.Small
                Return SIZE_SMALL
            Case Else
                Return SIZE_MIDDLE
        End Select
    End Function

    ''' <summary>
    ''' Inverse of GetSizeValue on the three exact sizes; any other size maps to Middle, so a label
    ''' at 12 points is saved as code 1 and reloads at 18.
    ''' </summary>
    Private Function GetSizeCode(ByVal value As Integer) As LangSize
        Select Case value
            Case SIZE_LARGE
                Return LangSize.Large
            Case SIZE_MIDDLE
                Return LangSize.Middle
            Case SIZE_SMALL
                Return LangSize.Small
            Case Else
                Return LangSize.Middle
        End Select
    End Function

#End Region

End Class
