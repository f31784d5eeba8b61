' Runs the list-and-edit screen for up to 100 numbered display entries. It rebuilds a 100-row list
' from each entry's ident and title, and turns the Add, Clear and Paste buttons into requests.
' Each request is written to UnitDataS or UnitDataN under a key such as "assign", "delete" or
' "copy", with the entry number appended to the first two. Edit saves the entry's ident in
' _preIdent, sets _isEdit and opens the type-specific panel. UpdateTargetData later compares the
' current ident with _preIdent and either returns to the list or reloads that panel.
' copyFromUnitNo holds the pending copy source, with -1 meaning none, and imgMain.subNo chooses
' what the image shows.
Imports FZ_FormBase
Imports System.Drawing.Drawing2D
Imports System.Math
Imports FZ_CustomControl

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    '-------updateTargetData------------
    Public Overrides Function UpdateTargetData() As Integer
        ' Rebuilds the list first so it reflects the latest unit data before the ident comparison
        ' below.
        RefreshListView()

        ' Marks the refresh as in progress until the reset near the end of this method.
        _isUpdate = 1

        Dim newIdent As String = Me.UnitDataS("ident" & innerUnitNo.ToString)
        ' A changed ident, for example an entry cleared or replaced while its panel was open, ends
        ' editing and returns to the list; an unchanged ident just reloads the open panel with
        ' current values.
        If newIdent <> _preIdent Then
            Me.pnlView.Visible = True
            Me.pnlView.Enabled = True
            Me.chkDispAll.Visible = False

            imgMain.subNo = SUBNO_REGIONFIGURE
            Me.btnOK.Enabled = True
            Me.btnCancel.Enabled = True
            ' The entry held as copy source has changed, so the pending copy is dropped and Paste
            ' is disabled.
            If Me.innerUnitNo = Me.copyFromUnitNo Then
                Me.copyFromUnitNo = -1
                Me.btnPaste.Enabled = False
            End If
            ' Refreshes again after the visibility changes, which restores list focus and the
            ' Copy/Edit/Clear enabled state.
            Me.RefreshListView()
            Me.btnDetail.Text = GetText("DetailSet")
            Me.btnDetailF.Text = GetText("DetailSet")
            Me.imgMain.Refresh()
            MyBase.SetOperationDisabled(0)
            _isEditDetail = 0
        Else

            ' An ident matching no case loads no type panel; only the display condition below is
            ' reloaded.
            Select Case newIdent
                Case "DisplayBox"
                    LoadPanelBox()
                Case "DisplayLine"
                    LoadPanelLine()
                Case "DisplayCircle"
                    LoadPanelCircle()
                Case "DisplayEllipse"
                    LoadPanelEllipse()
                Case "DisplayArc"
                    LoadPanelArc()
                Case "DisplayCursor"
                    LoadPanelCursor()
                Case "DisplayString"
                    LoadPanelString()
                Case "DisplayValue"
                    LoadPanelValue()
                Case "DisplayJudge"
                    LoadPanelJudge()
                Case "DisplayDate"
                    LoadPanelDate()
                Case "DisplayItem"
                    LoadPanelProcItem()
                Case "DisplayCrossLine"
                    LoadPanelCrossLine()
                Case "DisplayUnitString"
                    LoadPanelUnitString()
                Case "DisplayProcUnit"
                    LoadPanelProcUnit()
            End Select
            ' Must run after the type panel loads, because it attaches grpCond to whichever of
            ' pnlText or pnlFigure is then visible.
            LoadPanelDispCond()
        End If

        ' Outside edit mode the image falls back to showing the region figures.
        If _isEdit = 0 Then
            imgMain.subNo = SUBNO_REGIONFIGURE
        End If
        _isUpdate = 0
        ' Invalidate only queues a repaint, so the image redraws after this method returns.
        imgMain.Invalidate()

    End Function
    '-------OKclick------------------
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
    '-------Cancel buttonClick---------------------
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub
    '--------------------------------------------
    Private Sub tcNormal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcNormal.SelectedIndexChanged

        Dim tab As Integer = Me.tcNormal.SelectedIndex
        If tab >= 0 Then
            ' Adding the same OK and Cancel controls to another page moves them there, so the
            ' single pair follows the selected tab.
            Me.tcNormal.TabPages(tab).Controls.Add(Me.btnOK)
            Me.tcNormal.TabPages(tab).Controls.Add(Me.btnCancel)
        End If
    End Sub
    '--------------------------------------------
    Private Sub chkDispAll_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDispAll.CheckStateChanged

        ' Recomputes the image mode, and Refresh repaints immediately rather than waiting for the
        ' next paint.
        UpdateImageSubNo()

        Me.imgMain.Refresh()

    End Sub
    '-------------------------------
    Private Sub RefreshListView()

        Dim Ident As String = " "
        Dim setName As String = " "
        Dim outstr As String = " "
        Dim li As ListViewItem
        ' Rows are rebuilt for entries 0 to 99 in order, so a row index always equals its entry
        ' number; Items(i) and Items(innerUnitNo) below rely on this.
        Me.listDisplay.Items.Clear()
        For i As Integer = 0 To 99
            Ident = Me.UnitDataS("ident" & i.ToString)
            If Ident <> "" Then
                IdentToName(Ident, setName)
                ' For example, entry 3 is shown as "3." followed by its display name.
                setName = i.ToString & "." & setName
                li = New ListViewItem(setName)
                outstr = GetLanguageString(Me.UnitDataS("title" & i.ToString))
                li.SubItems.Add(outstr)
                Me.listDisplay.Items.Add(li)
            Else
                ' An empty entry gets only its number and no title subitem.
                setName = i.ToString & "."
                li = New ListViewItem(setName)
                Me.listDisplay.Items.Add(li)
            End If
            ' A cell is coloured cyan when its variable is set; keys use two digits, so entry 5
            ' checks "assign_05" and "title_05". UseItemStyleForSubItems must be False for
            ' per-cell colours. An empty row has no subitem 1, and the resulting exception is
            ' ignored by the Catch, so the row stays unmarked.
            Try

                If isVariableSet("assign_" & i.ToString("00")) = True Then
                    Me.listDisplay.Items(i).UseItemStyleForSubItems = False
                    Me.listDisplay.Items(i).ListView.Items(i).SubItems(0).BackColor = Color.Cyan
                End If
                If isVariableSet("title_" & i.ToString("00")) = True Then
                    Me.listDisplay.Items(i).UseItemStyleForSubItems = False
                    Me.listDisplay.Items(i).ListView.Items(i).SubItems(1).BackColor = Color.Cyan
                End If
            Catch
            End Try

        Next i

        ' innerUnitNo must lie in 0 to 99 to address an existing row.
        Me.listDisplay.Items(innerUnitNo).Focused = True
        Me.listDisplay.Focus()
        Me.listDisplay.EnsureVisible(innerUnitNo)
        Ident = Me.UnitDataS("ident" & innerUnitNo.ToString)
        ' Copy, Edit and Clear are offered only when the selected entry has content.
        If Ident = "" Then
            Me.btnCopy.Enabled = False
            Me.btnEdit.Enabled = False
            Me.btnClear.Enabled = False
        Else
            Me.btnCopy.Enabled = True
            Me.btnEdit.Enabled = True
            Me.btnClear.Enabled = True
        End If
    End Sub
    '-------------------------------------
    Private Sub NameToIdent(ByVal name As String, ByRef ident As String)
        ' IdentArray holds pairs, with the ident in column 0 and the display name in column 1. The
        ' search stops at the first matching name, or at the first empty name, which gives "". If
        ' neither is reached, ident is left as the caller passed it.
        For i As Integer = 0 To IdentArray.Length - 1
            If name = IdentArray(i, 1) Then
                ident = IdentArray(i, 0)
                Exit For
            ElseIf IdentArray(i, 1) = "" Then
                ident = ""
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Reverse of NameToIdent: it matches on column 0, and an empty ident cell ends the search with
    ''' "".
    ''' </summary>
    Private Sub IdentToName(ByVal ident As String, ByRef name As String)
        For i As Integer = 0 To IdentArray.Length - 1
            If ident = IdentArray(i, 0) Then
                name = IdentArray(i, 1)
                Exit For
            ElseIf IdentArray(i, 0) = "" Then
                name = ""
                Exit For
            End If
        Next
    End Sub
    '-----------セットする図形が全て表示で無ければ、番号を変更----------'
    Private Sub UpdateImageSubNo()

        ' "Display all" shows every region figure. Otherwise the entry number is packed with a
        ' mode constant, so entry 7 in original-edit mode gives 70000 + SUBNO_ORIGINAL.
        If Me.chkDispAll.Checked = True Then
            imgMain.subNo = SUBNO_REGIONFIGURE
        ElseIf figsetMode = FigEditMode.EDIT_MODE_ORIGINAL Then
            imgMain.subNo = Me.innerUnitNo * 10000 + SUBNO_ORIGINAL
        Else
            imgMain.subNo = Me.innerUnitNo * 10000 + SUBNO_ORIGINAL_REGIONFIGURE
        End If
    End Sub
    '-----------TypeValueの変更による、表示の変更--------'
    Private Sub TypeValueChange()

        ' Type 0 shows the cursor panel and hides the F1/F2 inputs; type 1 does the reverse. Type
        ' 2 hides both and also pnlFigEdit, which cases 0 and 1 do not show again. Any other value
        ' leaves visibility unchanged.
        Dim type As Integer = CInt(Me.UnitDataN(innerUnitNo.ToString & ".type"))
        Select Case type
            Case 0 '座標Typeの場合
                pnlFigCursor.Visible = True
                lblF1.Visible = False
                lblF2.Visible = False
                txtValF1.Visible = False
                txtValF2.Visible = False
                clbF1.Visible = False
                clbF2.Visible = False
            Case 1
                pnlFigCursor.Visible = False
                lblF1.Visible = True
                lblF2.Visible = True
                txtValF1.Visible = True
                txtValF2.Visible = True
                clbF1.Visible = True
                clbF2.Visible = True
            Case 2
                pnlFigCursor.Visible = False
                pnlFigEdit.Visible = False
                lblF1.Visible = False
                lblF2.Visible = False
                txtValF1.Visible = False
                txtValF2.Visible = False
                clbF1.Visible = False
                clbF2.Visible = False
        End Select
    End Sub

    '-----------------------------------
    Private Sub LoadPanelDispCond()
        ' grpCond is moved into the visible text or figure panel, so each type panel shares one
        ' condition group.
        If pnlText.Visible = True Then
            pnlText.Controls.Add(Me.grpCond)
        Else
            pnlFigure.Controls.Add(Me.grpCond)
        End If
        ' dispType 0 means always display, 1 means display on OK and 2 means display on NG. Any
        ' other value leaves the radio buttons and enabled states as they were.
        Dim type As Integer = CInt(Me.UnitDataN(innerUnitNo.ToString & ".dispType"))
        Select Case type
            Case 0
                Me.rdoAlwaysDisp.Checked = True
                Me.rdoOKDisp.Checked = False
                Me.rdoNGDisp.Checked = False
                ' The judge expression and limits only matter when display depends on the
                ' judgement, so they are disabled for "always".
                Me.clbJudgeDisp.Enabled = False
                Me.limitJudge.Enabled = False
            Case 1
                Me.rdoAlwaysDisp.Checked = False
                Me.rdoOKDisp.Checked = True
                Me.rdoNGDisp.Checked = False
                Me.clbJudgeDisp.Enabled = True
                Me.limitJudge.Enabled = True
            Case 2
                Me.rdoAlwaysDisp.Checked = False
                Me.rdoOKDisp.Checked = False
                Me.rdoNGDisp.Checked = True
                Me.clbJudgeDisp.Enabled = True
                Me.limitJudge.Enabled = True
        End Select
        clbJudgeDisp.CalculateStr = Me.UnitDataS(innerUnitNo.ToString & ".judgeDispStr")
        ' The value is shown with four decimals, for example 1.5 becomes "1.5000".
        Me.lblMeasVal.Text = Format(Me.UnitDataN(innerUnitNo.ToString & ".judgeDispVal"), "0.0000")
        limitJudge.LowValue = Me.UnitDataN(innerUnitNo.ToString & ".judgeDispLow")
        limitJudge.UppValue = Me.UnitDataN(innerUnitNo.ToString & ".judgeDispUpp")
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Dim frm As New SelectDisplay(Me)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim ident As String = ""
            ' Converts the chosen display name in displayType to an ident; an unmatched name
            ' yields "".
            NameToIdent(displayType, ident)
            If innerUnitNo >= 0 Then
                ' The entry is about to be overwritten, so a copy taken from it is dropped.
                If Me.innerUnitNo = Me.copyFromUnitNo Then
                    Me.copyFromUnitNo = -1
                    Me.btnPaste.Enabled = False
                End If
                ' Writes an add request under a key with no zero padding, for example "assign4",
                ' unlike the "assign_04" variable checked in RefreshListView.
                UnitDataS("assign" & innerUnitNo.ToString) = ident
                RefreshListView()
                imgMain.Refresh()
            End If
        End If
        ' The dialog is disposed whether or not it returned OK.
        frm.Dispose()

    End Sub

    '-----------Edit button方式------------'
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        ' Saves the ident before editing starts so UpdateTargetData can tell whether the entry
        ' changed underneath the panel.
        Me._preIdent = UnitDataS("ident" & Me.innerUnitNo.ToString)

        _isEdit = 1

        If innerUnitNo >= 0 Then
            StoreSettingData()
            Dim ident As String = Me.UnitDataS("ident" & Me.innerUnitNo.ToString)
            ' Each known ident hides the list view and loads its own panel. An empty or unknown
            ' ident keeps the list visible and loads only the display condition.
            Select Case ident
                Case "DisplayBox"
                    Me.pnlView.Visible = False
                    Me.pnlView.Enabled = False
                    LoadPanelBox()
                Case "DisplayLine"
                    Me.pnlView.Visible = False
                    Me.pnlView.Enabled = False
                    LoadPanelLine()
                Case "DisplayCircle"
                    Me.pnlView.Visible = False
                    Me.pnlView.Enabled = False
                    LoadPanelCircle()
                Case "DisplayEllipse"
                    Me.pnlView.Visible = False
                    Me.pnlView.Enabled = False
                    LoadPanelEllipse()
                Case "DisplayArc"
                    Me.pnlView.Visible = False
                    Me.pnlView.Enabled = False
                    LoadPanelArc()
                Case "DisplayCursor"
                    Me.pnlView.Visible = False
                    Me.pnlView.Enabled = False
                    LoadPanelCursor()
                Case "DisplayString"
                    Me.pnlView.Visible = False
                    Me.pnlView.Enabled = False
                    LoadPanelString()
                Case "DisplayValue"
                    Me.pnlView.Visible = False
                    Me.pnlView.Enabled = False
                    LoadPanelValue()
                Case "DisplayJudge"
                    Me.pnlView.Visible = False
                    Me.pnlView.Enabled = False
                    LoadPanelJudge()
                Case "DisplayDate"
                    Me.pnlView.Visible = False
                    Me.pnlView.Enabled = False
                    LoadPanelDate()
                Case "DisplayItem"
                    Me.pnlView.Visible = False
                    Me.pnlView.Enabled = False
                    LoadPanelProcItem()
                Case "DisplayCrossLine"
                    Me.pnlView.Visible = False
                    Me.pnlView.Enabled = False
                    LoadPanelCrossLine()
                Case "DisplayUnitString"
                    Me.pnlView.Visible = False
                    Me.pnlView.Enabled = False
                    LoadPanelUnitString()
                Case "DisplayProcUnit"
                    Me.pnlView.Visible = False
                    LoadPanelProcUnit()
                    Me.pnlView.Enabled = False
            End Select
            LoadPanelDispCond()
        End If

    End Sub

    '------ClearボタンClick---------
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click

        If innerUnitNo >= 0 Then
            If Me.innerUnitNo = Me.copyFromUnitNo Then
                Me.copyFromUnitNo = -1
                Me.btnPaste.Enabled = False
            End If
            ' Writes a delete request keyed by the entry number; the list and image are then
            ' redrawn from the updated data.
            UnitDataS("delete" & innerUnitNo.ToString) = ""
            RefreshListView()
            imgMain.Refresh()
        End If

    End Sub
    '---------copyボタンClick--------'
    Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopy.Click

        If innerUnitNo >= 0 Then
            Dim ident As String = Me.UnitDataS("ident" & Me.innerUnitNo.ToString)
            ' Only an entry with content can become a copy source.
            If ident <> "" Then
                Me.copyFromUnitNo = Me.innerUnitNo
                Me.btnPaste.Enabled = True
            End If
        End If

    End Sub
    '-------pasteボタンClick------'
    Private Sub btnPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        ' Paste needs both a selected entry and a pending copy source.
        If innerUnitNo >= 0 And copyFromUnitNo <> -1 Then
            ' Pasting an entry onto itself is ignored.
            If copyFromUnitNo <> innerUnitNo Then
                'set the copyFromUnitNo to interface string
                UnitDataN("copy") = Me.copyFromUnitNo * 10000 + Me.innerUnitNo
                RefreshListView()
                imgMain.Refresh()
            End If
        End If

    End Sub

End Class
