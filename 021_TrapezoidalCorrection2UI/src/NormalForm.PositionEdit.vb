' Drives the position-editing part of the form. It switches tabs, opens and closes the panels
' where the four reference points and the four measurement points are edited, and keeps the list
' views, edit controls and drawn polygons in step with the unit data. Each edit button moves its
' list view into an edit group and sets refEdit or measEdit to 1 (string mode,
' rbRefPosO/rbMeasPosO) or 2 (numeric value mode). While that flag is nonzero, list selection
' changes reload the edit controls through SelectChangeRefPos or SelectChangeMeasPos, and the
' close button clears the flag and moves the list back. UpdateTargetData rereads everything and
' raises _updateFlag so the list rebuild restores the shared _selectedindex.
Option Strict Off
Option Explicit On

Imports ProcItemForm.ProcItemForm
Imports FZ_CustomControl.GroupPanel
Imports FZ_CustomControl.ComboBoxEx
Imports FZ_CustomControl.NumericUpDownEx
Imports FZ_CustomControl.ControlBase

Partial Public Class NormalForm

    Inherits ProcItemForm.ProcItemForm

    ''' <summary>
    ''' Sets a Cancel result and closes the form; DialogResult is set before Close so the caller
    ''' reading it sees Cancel.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub tcNormal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcNormal.SelectedIndexChanged

        Dim selectedIndex As Integer
        Dim nFigureKind As Integer
        Dim aryFigureKind() As Integer
        selectedIndex = tcNormal.SelectedIndex

        If (selectedIndex >= 0) Then
            ' A control has only one parent, so each Add moves the shared OK, Cancel, image and
            ' zoom controls off the previous tab onto the selected one; the selectedIndex >= 0
            ' guard skips this when no tab is selected (SelectedIndex -1).
            tcNormal.TabPages(selectedIndex).Controls.Add(btnOK)
            tcNormal.TabPages(selectedIndex).Controls.Add(btnCancel)
            tcNormal.TabPages(selectedIndex).Controls.Add(imgMain)
            tcNormal.TabPages(selectedIndex).Controls.Add(zoomMain)
            'check display checkbox
            If (UnitDataN("convertImageDisp") = 1) Then
                imgMain.subNo = SUBNO_OUTPUTIMG
            Else
                imgMain.subNo = SUBNO_COMMON

            End If

        End If

        ' Tab 0 shows the default panel and hides both edit groups; tab 1 replaces the image sub
        ' number just chosen with 10001, so that tab shows it whatever convertImageDisp holds.
        If (selectedIndex = 0) Then
            grpDefaultPanel.Visible = True
            grpRefPosEdit.Visible = False
            grpMeasPosEdit.Visible = False
        ElseIf (selectedIndex = 1) Then
            imgMain.subNo = 10001
            ' A one-element array is allocated before GetUnitFigure fills the kind of unit figure
            ' 0 into nFigureKind, which is then handed to the figure setting control.
            ReDim aryFigureKind(0)
            GetUnitFigure(0, nFigureKind, aryFigureKind)
            figsetSetting.FigureKind = nFigureKind
        End If

    End Sub
    '*******************************************************************************
    '   Name   :btnRefPosEdit_Click
    '*******************************************************************************
    Private Sub btnRefPosEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefPosEdit.Click

        ' Opens the reference point edit panel. The first selected row is remembered (row 0 if
        ' none), every row is deselected, and that one row is selected again, so exactly one point
        ' is active when editing starts.
        Dim index As Integer
        Dim j As Integer
        Dim selindex As Integer

        grpDefaultPanel.Visible = False

        selindex = 0
        For index = 0 To MAX_POINT_NUM - 1
            If lvReferencePos.Items(index).Selected = True Then
                selindex = index
                Exit For
            End If
        Next

        ' The highlighted vertex is reset to 0 here; SelectChangeRefPos later sets it to the
        ' selected row.
        referenceFigure.Polygon.selectedPoint = 0

        For j = 0 To MAX_POINT_NUM - 1
            lvReferencePos.Items(j).Selected = False
        Next j

        lvReferencePos.Items(selindex).Focused = True
        lvReferencePos.Items(selindex).Selected = True

        ' Toolbar and OK stay disabled while the panel is open; only btnRefPosClose_Click enables
        ' them again.
        tsbNormal.Enabled = False
        btnOK.Enabled = False

        ' rbRefPosO edits strings through cbRefPosX/Y in grpRefPosEditIn and sets refEdit to 1;
        ' otherwise numeric values are edited in grpRefPosEditFig with refEdit 2. The list and the
        ' four labels are re-parented into the visible group because a control sits in only one
        ' container.
        If rbRefPosO.Checked = True Then
            grpRefPosEdit.Controls.Add(lvReferencePos)
            lvReferencePos.Location = New System.Drawing.Point(9, 23)
            grpRefPosEdit.Location = New System.Drawing.Point(13, 15)
            grpRefPosEdit.Visible = True
            grpRefPosEditIn.Visible = True
            grpRefPosEditIn.Controls.Add(lblRefSetNoVal)
            grpRefPosEditIn.Controls.Add(lblStdSetNo)
            grpRefPosEditIn.Controls.Add(lblReferenceX)
            grpRefPosEditIn.Controls.Add(lblReferenceY)

            grpRefPosEditFig.Visible = False

            lvReferencePos.Items(selindex).Focused = True
            lvReferencePos.Items(selindex).Selected = True
            lvReferencePos.Focus()

            ' Falling back to row 0 guarantees a selection, because SelectChangeRefPos exits
            ' without loading anything when the list has none.
            If lvReferencePos.SelectedIndices.Count = 0 Then
                lvReferencePos.Items(0).Focused = True
                lvReferencePos.Items(0).Selected = True
            End If
            SelectChangeRefPos()

            refEdit = 1
        Else
            grpRefPosEdit.Controls.Add(lvReferencePos)
            lvReferencePos.Location = New System.Drawing.Point(9, 23)
            grpRefPosEdit.Location = New System.Drawing.Point(13, 15)
            grpRefPosEdit.Visible = True
            grpRefPosEditIn.Visible = False
            grpRefPosEditFig.Visible = True
            grpRefPosEditFig.Controls.Add(lblRefSetNoVal)
            grpRefPosEditFig.Controls.Add(lblStdSetNo)
            grpRefPosEditFig.Controls.Add(lblReferenceX)
            grpRefPosEditFig.Controls.Add(lblReferenceY)

            lvReferencePos.Items(selindex).Focused = True
            lvReferencePos.Items(selindex).Selected = True
            lvReferencePos.Focus()

            If lvReferencePos.SelectedIndices.Count = 0 Then
                lvReferencePos.Items(0).Focused = True
                lvReferencePos.Items(0).Selected = True
            End If
            SelectChangeRefPos()

            refEdit = 2
            imgMain.Refresh()
        End If

    End Sub
    '*******************************************************************************
    '   Name   :btnRefPosClose_Click
    '*******************************************************************************
    Private Sub btnRefPosClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefPosClose.Click
        ' refEdit is cleared before the repaint and before the list moves back, so from here on
        ' the list's selection handler no longer loads the edit controls.
        refEdit = 0
        imgMain.Refresh()

        'Control Add
        grpReferencePosition.Controls.Add(lvReferencePos)
        ' The list returns to grpReferencePosition at (8, 23), one pixel left of its place inside
        ' the edit group.
        lvReferencePos.Location = New System.Drawing.Point(8, 23)
        'Not Visible
        grpRefPosEdit.Visible = False
        grpDefaultPanel.Visible = True

        tsbNormal.Enabled = True
        btnOK.Enabled = True

    End Sub
    '*******************************************************************************
    '   Name   :lvReferencePos_SelectedIndexChanged
    '*******************************************************************************
    Private Sub lvReferencePos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvReferencePos.SelectedIndexChanged

        ' Selection changes reach the edit controls only while the edit panel is open (refEdit 1
        ' or 2).
        If refEdit <> 0 Then
            SelectChangeRefPos()
        End If

    End Sub
    '*******************************************************************************
    '   Name   :cbRefPosX_CalculateChanged
    '*******************************************************************************
    Private Sub cbRefPosX_CalculateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbRefPosX.CalculateChanged

        ' Passes the key prefix, the control's new string and axis 0 for X to refPosChange; the Y
        ' handler passes 1.
        refPosChange("setDataRefX", cbRefPosX.CalculateStr, 0)

    End Sub
    '*******************************************************************************
    '   Name   :cbRefPosY_CalculateChanged
    '*******************************************************************************
    Private Sub cbRefPosY_CalculateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbRefPosY.CalculateChanged

        refPosChange("setDataRefY", cbRefPosY.CalculateStr, 1)

    End Sub
    ''' <summary>
    ''' Returns True when any two stored points are closer than 10 in both X and Y at once; kind 0
    ''' reads referenceX/Y, any other kind measureX/Y. Example: (100,100) and (105,108) differ by 5
    ''' and 8, so True; (100,100) and (100,300) differ by 200 in Y, so that pair does not count. The
    ''' x and y arrays have slots 0 to 3, so MAX_POINT_NUM above 4 would overrun them.
    ''' </summary>
    Private Function checkPointDist(ByVal kind As Integer) As Boolean

        Dim i, j As Integer
        Dim x(3), y(3) As Double
        Dim chk As Boolean

        UnitDataN("testProc") = 0D

        If (kind = 0) Then
            For i = 0 To MAX_POINT_NUM - 1
                x(i) = UnitDataN("referenceX" & i.ToString)
                y(i) = UnitDataN("referenceY" & i.ToString)
            Next
        Else
            For i = 0 To MAX_POINT_NUM - 1
                x(i) = UnitDataN("measureX" & i.ToString)
                y(i) = UnitDataN("measureY" & i.ToString)
            Next
        End If

        chk = True

        ' Each unordered pair is compared once, since j starts after i, and the first close pair
        ' ends the search.
        For i = 0 To MAX_POINT_NUM - 2

            For j = i + 1 To MAX_POINT_NUM - 1
                If ((Math.Abs(x(i) - x(j)) < 10) And (Math.Abs(y(i) - y(j)) < 10)) Then
                    Return True
                End If
            Next j
        Next i

        Return False

    End Function
    '*******************************************************************************
    '   Name   :SelectChangeRefPos
    '*******************************************************************************
    Private Sub SelectChangeRefPos()
        ' Loads the edit controls for the focused row of lvReferencePos, using the row index as
        ' key suffix, so row 2 binds cbRefPosX and valRefPosX to "setDataRefX2". String mode loads
        ' the stored strings; value mode loads getValueData numbers rounded with Int(v + 0.5),
        ' e.g. 12.5 gives 13 and -2.7 gives -3. Any exception is discarded and the remaining steps
        ' are skipped.
        Dim index As Integer

        Try

            If lvReferencePos.SelectedIndices.Count <> 0 Then
                'キーの値を求める
                index = lvReferencePos.FocusedItem.Index
            Else
                Exit Sub
            End If

            'スタディバインドがない場合カスタムコントロールにセット
            cbRefPosX.DataIdent = "setDataRefX" & index.ToString
            cbRefPosY.DataIdent = "setDataRefY" & index.ToString
            valRefPosX.DataIdent = "setDataRefX" & index.ToString
            valRefPosY.DataIdent = "setDataRefY" & index.ToString
            ' _selectedindex is shared with the measure list, so UpdateTargetData reloads both
            ' edit sets at whichever index was chosen last.
            _selectedindex = index
            If index < MAX_POINT_NUM Then
                lblRefSetNoVal.Text = position(index)
            End If
            If rbRefPosO.Checked = True Then
                cbRefPosX.CalculateStr = UnitDataS("setDataRefX" & index.ToString)
                cbRefPosY.CalculateStr = UnitDataS("setDataRefY" & index.ToString)
            Else
                valRefPosX.Value = Int(UnitDataN("getValueDataRefX" & index.ToString) + 0.5)
                valRefPosY.Value = Int(UnitDataN("getValueDataRefY" & index.ToString) + 0.5)
            End If

            If rbRefPosO.Checked = True Then
                ' In string mode each caption joins the corner label and the axis label, e.g. the
                ' label of row 0 followed by the X label.
                cbRefPosX.Caption = lblRefSetNoVal.Text & " " & lblReferenceX.Text
                cbRefPosY.Caption = lblRefSetNoVal.Text & " " & lblReferenceY.Text
            End If

            ' The highlighted vertex comes from the first selected index while the keys above come
            ' from the focused item; the edit button selects and focuses the same row, so both
            ' normally agree.
            referenceFigure.Polygon.selectedPoint = lvReferencePos.SelectedIndices(0)
            imgMain.Refresh()

        Catch exc As Exception

        End Try
    End Sub
    '*******************************************************************************
    '   Name   :btnMeasPosEdit_Click
    '*******************************************************************************
    Private Sub btnMeasPosEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMeasPosEdit.Click

        ' Mirrors btnRefPosEdit_Click for the measurement points, using lvMeasurePos, the Meas
        ' groups, SelectChangeMeasPos and measEdit.
        Dim index As Integer
        Dim j As Integer
        Dim selindex As Integer

        grpDefaultPanel.Visible = False

        selindex = 0
        For index = 0 To MAX_POINT_NUM - 1
            If lvMeasurePos.Items(index).Selected = True Then
                selindex = index
                Exit For
            End If
        Next

        ' Same vertex reset as for the reference panel; SelectChangeMeasPos sets the real vertex
        ' afterwards.
        measureFigure.Polygon.selectedPoint = 0

        For j = 0 To MAX_POINT_NUM - 1
            lvMeasurePos.Items(j).Selected = False
        Next j

        lvMeasurePos.Items(selindex).Focused = True
        lvMeasurePos.Items(selindex).Selected = True

        tsbNormal.Enabled = False
        btnOK.Enabled = False

        If rbMeasPosO.Checked = True Then
            grpMeasPosEdit.Controls.Add(lvMeasurePos)
            lvMeasurePos.Location = New System.Drawing.Point(9, 23)
            grpMeasPosEdit.Location = New System.Drawing.Point(13, 15)
            grpMeasPosEdit.Visible = True
            grpMeasPosEditIn.Visible = True
            grpMeasPosEditIn.Controls.Add(lblMeasSetNoVal)
            grpMeasPosEditIn.Controls.Add(lblMeasSetNo)
            grpMeasPosEditIn.Controls.Add(lblMeasureX)
            grpMeasPosEditIn.Controls.Add(lblMeasureY)

            grpMeasPosEditFig.Visible = False

            lvMeasurePos.Items(selindex).Focused = True
            lvMeasurePos.Items(selindex).Selected = True
            lvMeasurePos.Focus()

            ' Row 0 fallback, as in the reference panel, so SelectChangeMeasPos always has a
            ' selection to read.
            If lvMeasurePos.SelectedIndices.Count = 0 Then
                lvMeasurePos.Items(0).Focused = True
                lvMeasurePos.Items(0).Selected = True
            End If
            SelectChangeMeasPos()

            measEdit = 1
        Else
            grpMeasPosEdit.Controls.Add(lvMeasurePos)
            lvMeasurePos.Location = New System.Drawing.Point(9, 23)
            grpMeasPosEdit.Location = New System.Drawing.Point(13, 15)
            grpMeasPosEdit.Visible = True
            grpMeasPosEditIn.Visible = False
            grpMeasPosEditFig.Visible = True
            grpMeasPosEditFig.Controls.Add(lblMeasSetNoVal)
            grpMeasPosEditFig.Controls.Add(lblMeasSetNo)
            grpMeasPosEditFig.Controls.Add(lblMeasureX)
            grpMeasPosEditFig.Controls.Add(lblMeasureY)

            lvMeasurePos.Items(selindex).Focused = True
            lvMeasurePos.Items(selindex).Selected = True
            lvMeasurePos.Focus()

            If lvMeasurePos.SelectedIndices.Count = 0 Then
                lvMeasurePos.Items(0).Focused = True
                lvMeasurePos.Items(0).Selected = True
            End If
            SelectChangeMeasPos()

            measEdit = 2
            imgMain.Refresh()
        End If

    End Sub
    '*******************************************************************************
    '   Name   :btnMeasPosClose_Click
    '*******************************************************************************
    Private Sub btnMeasPosClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMeasPosClose.Click

        ' Mirrors btnRefPosClose_Click: measEdit is cleared first, then the list returns to
        ' grpMeasPosition and the toolbar and OK are enabled again.
        measEdit = 0
        imgMain.Refresh()

        'Control Add
        grpMeasPosition.Controls.Add(lvMeasurePos)
        lvMeasurePos.Location = New System.Drawing.Point(8, 23)
        'Not Visible
        grpMeasPosEdit.Visible = False
        grpDefaultPanel.Visible = True

        tsbNormal.Enabled = True
        btnOK.Enabled = True

    End Sub
    '*******************************************************************************
    '   Name   :lvMeasurePos_SelectedIndexChanged
    '*******************************************************************************
    Private Sub lvMeasurePos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvMeasurePos.SelectedIndexChanged

        ' The edit controls follow the measure list only while measEdit is 1 or 2.
        If measEdit <> 0 Then
            SelectChangeMeasPos()
        End If

    End Sub
    '*******************************************************************************
    '   Name   :cbMeasPosX_CalculateChanged
    '*******************************************************************************
    Private Sub cbMeasPosX_CalculateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMeasPosX.CalculateChanged

        ' Axis 0 for X; the Y handler passes 1 with the setDataMeasY prefix.
        measPosChange("setDataMeasX", cbMeasPosX.CalculateStr, 0)

    End Sub
    '*******************************************************************************
    '   Name   :cbMeasPosY_CalculateChanged
    '*******************************************************************************
    Private Sub cbMeasPosY_CalculateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMeasPosY.CalculateChanged

        measPosChange("setDataMeasY", cbMeasPosY.CalculateStr, 1)

    End Sub
    '*******************************************************************************
    '   Name   :SelectChangeMeasPos
    '*******************************************************************************
    Private Sub SelectChangeMeasPos()
        ' Same flow as SelectChangeRefPos with the Meas keys: the focused row index builds keys
        ' such as setDataMeasY3, values are rounded the same way, and a thrown exception is
        ' discarded.
        Dim index As Integer
        Try

            If lvMeasurePos.SelectedIndices.Count <> 0 Then
                'キーの値を求める
                index = lvMeasurePos.FocusedItem.Index
            Else
                Exit Sub
            End If

            'スタディバインドがない場合カスタムコントロールにセット
            cbMeasPosX.DataIdent = "setDataMeasX" & index.ToString
            cbMeasPosY.DataIdent = "setDataMeasY" & index.ToString
            valMeasPosX.DataIdent = "setDataMeasX" & index.ToString
            valMeasPosY.DataIdent = "setDataMeasY" & index.ToString
            ' Overwrites the same _selectedindex the reference list uses.
            _selectedindex = index
            If index < MAX_POINT_NUM Then
                lblMeasSetNoVal.Text = position(index)
            End If

            If rbMeasPosO.Checked = True Then
                cbMeasPosX.CalculateStr = UnitDataS("setDataMeasX" & index.ToString)
                cbMeasPosY.CalculateStr = UnitDataS("setDataMeasY" & index.ToString)
            Else
                valMeasPosX.Value = Int(UnitDataN("getValueDataMeasX" & index.ToString) + 0.5)
                valMeasPosY.Value = Int(UnitDataN("getValueDataMeasY" & index.ToString) + 0.5)
            End If

            If rbMeasPosO.Checked = True Then
                cbMeasPosX.Caption = lblMeasSetNoVal.Text & " " & lblMeasureX.Text
                cbMeasPosY.Caption = lblMeasSetNoVal.Text & " " & lblMeasureY.Text
            End If

            measureFigure.Polygon.selectedPoint = lvMeasurePos.SelectedIndices(0)
            imgMain.Refresh()

        Catch exc As Exception

        End Try
    End Sub
    '*******************************************************************************
    '   Name   :InitControl
    '*******************************************************************************
    Private Sub InitControl()
        ' Add the Text of this processing
        tabMenu0.Text = GetText("ConversionMethod")
        ' Fills captions and combo lists from GetText and selects them from unit data. Setting
        ' method 0 (4UnitReference) disables both position groups; index 1 is the Express choice
        ' that the list views check for.
        tabMenu1.Text = GetText("RegionSet")

        With cmbSettingMethod
            .Items.Clear()
            .BeginUpdate()
            .Items.Add(GetText("4UnitReference"))
            .Items.Add(GetText("Express"))
            .EndUpdate()
        End With
        ' setupMode is used directly as the combo index, so it must be 0 or 1.
        cmbSettingMethod.SelectedIndex = UnitDataN("setupMode")
        If cmbSettingMethod.SelectedIndex = 0 Then
            grpReferencePosition.Enabled = False
            grpMeasPosition.Enabled = False
        End If

        ' refPosSetMethod 0 checks rbRefPosF, any other value rbRefPosO; measPosSetMethod below
        ' follows the same rule.
        If UnitDataN("refPosSetMethod") = 0 Then
            rbRefPosF.Checked = True
        Else
            rbRefPosO.Checked = True
        End If

        ' Item order 0 to 4 matches the color cases in UpdateTargetData, so referenceDispColor
        ' serves as both combo index and color code.
        With cmbRefDispColor
            .Items.Clear()
            .BeginUpdate()
            .Items.Add(GetText("DispColor0"))
            .Items.Add(GetText("DispColor1"))
            .Items.Add(GetText("DispColor2"))
            .Items.Add(GetText("DispColor3"))
            .Items.Add(GetText("DispColor4"))
            .EndUpdate()
        End With
        cmbRefDispColor.SelectedIndex = UnitDataN("referenceDispColor")

        If UnitDataN("measPosSetMethod") = 0 Then
            rbMeasPosF.Checked = True
        Else
            rbMeasPosO.Checked = True
        End If

        With cmbMeasDispColor
            .Items.Clear()
            .BeginUpdate()
            .Items.Add(GetText("DispColor0"))
            .Items.Add(GetText("DispColor1"))
            .Items.Add(GetText("DispColor2"))
            .Items.Add(GetText("DispColor3"))
            .Items.Add(GetText("DispColor4"))
            .EndUpdate()
        End With
        cmbMeasDispColor.SelectedIndex = UnitDataN("measureDispColor")

        cbRefPosX.Caption = GetText("ReferenceX")
        cbRefPosY.Caption = GetText("ReferenceY")
        cbMeasPosX.Caption = GetText("MeasureX")
        cbMeasPosY.Caption = GetText("MeasureY")

        ' The corner labels must be set before the list views are built, because each row takes
        ' its first column text from position(i); the order runs down the left side, along the
        ' bottom and up the right.
        position(0) = GetText("UpperLeft")
        position(1) = GetText("LowerLeft")
        position(2) = GetText("LowerRight")
        position(3) = GetText("UpperRight")

        InitReferencePosListView()
        InitMeasPosListView()

        'check display checkbox
        If (UnitDataN("convertImageDisp") = 1) Then
            imgMain.subNo = SUBNO_OUTPUTIMG

        Else
            imgMain.subNo = SUBNO_COMMON

        End If

    End Sub
    '*******************************************************************************
    '   Name   :UpdateTargetData
    '*******************************************************************************
    Public Overrides Function UpdateTargetData() As Integer
        ' Refreshes the screen from unit data: display colors, the four vertices of each polygon,
        ' both list views, both edit sets at _selectedindex and, unless _noupdateFlag is 1, the
        ' method radio buttons. _updateFlag stays 1 meanwhile so the list rebuild reselects
        ' _selectedindex. No value is assigned to the function, so it returns 0.
        Dim index As Integer
        Dim color As Integer

        _updateFlag = 1
        color = UnitDataN("referenceDispColor")
        ' Codes 0 to 4 match the display color combo entries; any other code leaves the previous
        ' color in place.
        Select Case color
            Case 0
                referenceFigure.Color = System.Drawing.Color.Black
            Case 1
                referenceFigure.Color = System.Drawing.Color.White
            Case 2
                referenceFigure.Color = System.Drawing.Color.Red
            Case 3
                referenceFigure.Color = System.Drawing.Color.Green
            Case 4
                referenceFigure.Color = System.Drawing.Color.Blue
        End Select
        color = UnitDataN("measureDispColor")
        Select Case color
            Case 0
                measureFigure.Color = System.Drawing.Color.Black
            Case 1
                measureFigure.Color = System.Drawing.Color.White
            Case 2
                measureFigure.Color = System.Drawing.Color.Red
            Case 3
                measureFigure.Color = System.Drawing.Color.Green
            Case 4
                measureFigure.Color = System.Drawing.Color.Blue
        End Select

        ' Vertices are copied from referenceX/Y and measureX/Y, the same keys checkPointDist
        ' tests.
        For index = 0 To MAX_POINT_NUM - 1
            referenceFigure.Polygon.x(index) = UnitDataN("referenceX" & CStr(index))
            referenceFigure.Polygon.y(index) = UnitDataN("referenceY" & CStr(index))
            measureFigure.Polygon.x(index) = UnitDataN("measureX" & CStr(index))
            measureFigure.Polygon.y(index) = UnitDataN("measureY" & CStr(index))
        Next

        InitReferencePosListView()
        InitMeasPosListView()

        ' Both edit sets use the single _selectedindex, so the measure edit controls follow the
        ' row last chosen in either list.
        If rbRefPosO.Checked = True Then
            cbRefPosX.CalculateStr = UnitDataS("setDataRefX" & _selectedindex.ToString)
            cbRefPosY.CalculateStr = UnitDataS("setDataRefY" & _selectedindex.ToString)
        Else
            valRefPosX.Value = Int(UnitDataN("getValueDataRefX" & _selectedindex.ToString) + 0.5)
            valRefPosY.Value = Int(UnitDataN("getValueDataRefY" & _selectedindex.ToString) + 0.5)
        End If

        If rbMeasPosO.Checked = True Then
            cbMeasPosX.CalculateStr = UnitDataS("setDataMeasX" & _selectedindex.ToString)
            cbMeasPosY.CalculateStr = UnitDataS("setDataMeasY" & _selectedindex.ToString)
        Else
            valMeasPosX.Value = Int(UnitDataN("getValueDataMeasX" & _selectedindex.ToString) + 0.5)
            valMeasPosY.Value = Int(UnitDataN("getValueDataMeasY" & _selectedindex.ToString) + 0.5)
        End If

        ' Radio states are set from refPosSetMethod and measPosSetMethod only when _noupdateFlag
        ' is not 1; method 1 checks the O button and any other value the F button.
        If _noupdateFlag <> 1 Then

            If UnitDataN("refPosSetMethod") = 1 Then
                rbRefPosO.Checked = True
                rbRefPosF.Checked = False
            Else
                rbRefPosO.Checked = False
                rbRefPosF.Checked = True
            End If

            If UnitDataN("measPosSetMethod") = 1 Then
                rbMeasPosO.Checked = True
                rbMeasPosF.Checked = False
            Else
                rbMeasPosO.Checked = False
                rbMeasPosF.Checked = True
            End If
        End If

        imgMain.Invalidate()
        ' Cleared last, so list rebuilds started elsewhere do not restore the selection.
        _updateFlag = 0

    End Function
    '*******************************************************************************
    '   Name   :InitReferencePosListView
    '*******************************************************************************
    Private Sub InitReferencePosListView()

        ' Rebuilds lvReferencePos with one row per point, holding the corner label and the "x,y"
        ' pair. Clear removes the columns as well as the rows, so both columns are added again
        ' each time.
        Dim lvitem As ListViewItem
        Dim i As Integer
        Dim strX, strY As String

        With lvReferencePos
            .Clear()
            .View = View.Details
            .Columns.Add(GetText("ListColumn0"), 70, HorizontalAlignment.Center)
            .Columns.Add(GetText("ListColumn1"), 220, HorizontalAlignment.Left)
            .FullRowSelect = True
        End With

        ' check first settings are 0,0
        If UnitDataN("refPosSetMethod") = 0 And cmbSettingMethod.SelectedIndex = 1 Then
            ' In value mode with Express selected, if checkPointDist finds two reference points
            ' closer than 10 in X and Y, the setData keys are rewritten to the square (100,100),
            ' (100,300), (300,300), (300,100) in corner order. A polygon vertex is copied from the
            ' stored value only when SetUnitData returns -1.
            If checkPointDist(0) Then
                If (SetUnitData("setDataRefX0", "100.0000") = -1) Then referenceFigure.Polygon.x(0) = UnitDataN("setDataRefX0")
                If (SetUnitData("setDataRefY0", "100.0000") = -1) Then referenceFigure.Polygon.y(0) = UnitDataN("setDataRefY0")
                If (SetUnitData("setDataRefX1", "100.0000") = -1) Then referenceFigure.Polygon.x(1) = UnitDataN("setDataRefX1")
                If (SetUnitData("setDataRefY1", "300.0000") = -1) Then referenceFigure.Polygon.y(1) = UnitDataN("setDataRefY1")
                If (SetUnitData("setDataRefX2", "300.0000") = -1) Then referenceFigure.Polygon.x(2) = UnitDataN("setDataRefX2")
                If (SetUnitData("setDataRefY2", "300.0000") = -1) Then referenceFigure.Polygon.y(2) = UnitDataN("setDataRefY2")
                If (SetUnitData("setDataRefX3", "300.0000") = -1) Then referenceFigure.Polygon.x(3) = UnitDataN("setDataRefX3")
                If (SetUnitData("setDataRefY3", "100.0000") = -1) Then referenceFigure.Polygon.y(3) = UnitDataN("setDataRefY3")
            End If
        End If

        ' Add data
        For i = 0 To MAX_POINT_NUM - 1
            ' The row with its empty second column is added before its text is filled, so Items(i)
            ' exists when the text is set below.
            lvitem = New ListViewItem(position(i))
            lvitem.SubItems.Add("")
            lvReferencePos.Items.Add(lvitem)
            strX = UnitDataS("setDataRefX" & CStr(i))
            strY = UnitDataS("setDataRefY" & CStr(i))
            ' if mode is value and express use conversions
            ' Convert & Display only Value
            If UnitDataN("refPosSetMethod") = 0 And cmbSettingMethod.SelectedIndex = 1 Then
                ' In value mode with Express, convExpToVal is written 0 then 1 before each read,
                ' and the row shows the rounded getValueData numbers, e.g. 99.6 and 300.4 appear
                ' as 100,300; otherwise the stored strings appear as they are.
                UnitDataN("convExpToVal") = 0
                UnitDataN("convExpToVal") = 1
                strX = Int(UnitDataN("getValueDataRefX" & CStr(i)) + 0.5).ToString
                strY = Int(UnitDataN("getValueDataRefY" & CStr(i)) + 0.5).ToString
            End If

            lvReferencePos.Items(i).SubItems(1).Text = strX & "," & strY
        Next
        ' During UpdateTargetData the previous row is selected and focused again after the
        ' rebuild; _selectedindex must be a valid row, or Items throws.
        If _updateFlag = 1 Then
            lvReferencePos.Items(_selectedindex).Focused = True
            lvReferencePos.Items(_selectedindex).Selected = True
            lvReferencePos.Focus()

        End If


    End Sub

End Class
