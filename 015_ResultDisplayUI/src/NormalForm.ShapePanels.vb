' Drives the result-display settings form. When a row in listDisplay is picked, the selection
' handler rebinds every editor control to that row's stored settings by giving it a key of the
' form name_NN, where NN is the row index. It also uses the row's ident to choose the
' shape-specific formula keys. The LoadPanel routines then relabel and hide the coordinate fields
' for one shape kind. They fill the figure panel through LoadPanelFigure or LoadPanelFigure2,
' chosen from the edit-mode flags and from whether the row's ident differs from _preIdent. Every
' loader reads innerUnitNo, which the handler sets, so each shows the row last taken up there.
Imports FZ_CustomControl
Imports System.Runtime.InteropServices

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

#Region "基本機能"

  ''' <summary>
  ''' Rebinds the editor controls to the focused row. Controls are bound by key string, so picking
  ''' another row is all it takes to switch which stored settings they read and write.
  ''' </summary>
  Private Sub listDisplay_SelectedIndexChanged(sender As Object, e As EventArgs) _
    Handles listDisplay.SelectedIndexChanged

    ' Every later line dereferences FocusedItem, so nothing can be bound without one.
    If listDisplay.FocusedItem Is Nothing Then
      Return
    End If
    ' Mono selects a row moved to with the keys before it moves FocusedItem there.
    If Not listDisplay.FocusedItem.Selected AndAlso listDisplay.SelectedItems.Count > 0 Then listDisplay.SelectedItems(0).Focused = True

    ' innerUnitNo changes only when the list itself has focus and at least one row is selected.
    ' Otherwise it keeps its previous value, while the keys below are still built from
    ' FocusedItem.Index.
    If listDisplay.Focused AndAlso listDisplay.SelectedIndices.Count > 0 Then
      Me.innerUnitNo = listDisplay.FocusedItem.Index
    End If

    ' The ident key has no padding and no separator: row 4 gives "ident4", unlike the "_04" suffix
    ' used below. An empty ident disables copy, edit and clear, while paste and add are left as
    ' they were.
    Me.itemIdent = Me.UnitDataS("ident" + innerUnitNo.ToString())
    If Me.itemIdent = "" Then
      btnCopy.Enabled = False
      btnEdit.Enabled = False
      btnClear.Enabled = False
    Else
      btnCopy.Enabled = True
      btnEdit.Enabled = True
      btnClear.Enabled = True
    End If

    ' Reads the same entry as itemIdent; its value picks the shape branch below.
    Dim imageStr As String = Me.UnitDataS("ident" & Me.innerUnitNo.ToString())
    ' ToString("00") pads to at least two digits: row 7 gives "ResultSetting_07" and row 12 gives
    ' "ResultSetting_12". All five buttons share this one key.
    btnEdit.DataIdent = "ResultSetting_" + listDisplay.FocusedItem.Index.ToString("00")
    btnCopy.DataIdent = "ResultSetting_" + listDisplay.FocusedItem.Index.ToString("00")
    btnPaste.DataIdent = "ResultSetting_" + listDisplay.FocusedItem.Index.ToString("00")
    btnClear.DataIdent = "ResultSetting_" + listDisplay.FocusedItem.Index.ToString("00")
    btnAdd.DataIdent = "ResultSetting_" + listDisplay.FocusedItem.Index.ToString("00")
    ' The four radio buttons and the combo box share "type_NN", so they all edit one stored value
    ' for the row.
    rbCalculateF.DataIdent = "type_" + listDisplay.FocusedItem.Index.ToString("00")
    rbNumericF.DataIdent = "type_" + listDisplay.FocusedItem.Index.ToString("00")
    rbCalculate.DataIdent = "type_" + listDisplay.FocusedItem.Index.ToString("00")
    rbNumeric.DataIdent = "type_" + listDisplay.FocusedItem.Index.ToString("00")
    cmbDisplaySet.DataIdent = "type_" + listDisplay.FocusedItem.Index.ToString("00")

    ' Each branch rebinds only the formula boxes its shape uses, and any control not named in the
    ' taken branch keeps the key from the previous selection. A box binds four formulas with the
    ' Box suffix.
    If imageStr = "DisplayBox" Then
      clbF1.DataIdent = "calcstr0Box_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF2.DataIdent = "calcstr1Box_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF3.DataIdent = "calcstr2Box_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF4.DataIdent = "calcstr3Box_" + listDisplay.FocusedItem.Index.ToString("00")
    ElseIf imageStr = "DisplayLine" Then
      clbF1.DataIdent = "calcstr0Line_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF2.DataIdent = "calcstr1Line_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF3.DataIdent = "calcstr2Line_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF4.DataIdent = "calcstr3Line_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF5.DataIdent = "calcstr4Line_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF6.DataIdent = "calcstr5Line_" + listDisplay.FocusedItem.Index.ToString("00")
    ElseIf imageStr = "DisplayCircle" Then
      clbF1.DataIdent = "calcstr0Circle_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF2.DataIdent = "calcstr1Circle_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF3.DataIdent = "calcstr2Circle_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF4.DataIdent = "calcstr3Circle_" + listDisplay.FocusedItem.Index.ToString("00")
    ElseIf imageStr = "DisplayEllipse" Then
      clbF1.DataIdent = "calcstr0Circle_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF2.DataIdent = "calcstr1Circle_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF3.DataIdent = "calcstr2Ellipse_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF4.DataIdent = "calcstr3Ellipse_" + listDisplay.FocusedItem.Index.ToString("00")
    ElseIf imageStr = "DisplayArc" Then
      clbF1.DataIdent = "calcstr0Circle_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF2.DataIdent = "calcstr1Circle_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF3.DataIdent = "calcstr2Circle_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF4.DataIdent = "calcstr3Arc_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF5.DataIdent = "calcstr4Arc_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF6.DataIdent = "calcstr5Arc_" + listDisplay.FocusedItem.Index.ToString("00")
    ElseIf imageStr = "DisplayCursor" Then
      clbF1.DataIdent = "calcstr0Circle_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF2.DataIdent = "calcstr1Circle_" + listDisplay.FocusedItem.Index.ToString("00")
    ElseIf imageStr = "DisplayString" Then
      clbT1.DataIdent = "calcPositionX_" + listDisplay.FocusedItem.Index.ToString("00")
      clbT2.DataIdent = "calcPositionY_" + listDisplay.FocusedItem.Index.ToString("00")
    ElseIf imageStr = "DisplayValue" Then
      clbT1.DataIdent = "calcPositionX_" + listDisplay.FocusedItem.Index.ToString("00")
      clbT2.DataIdent = "calcPositionY_" + listDisplay.FocusedItem.Index.ToString("00")
    ElseIf imageStr = "DisplayItem" Then
      clbT1.DataIdent = "calcPositionX_" + listDisplay.FocusedItem.Index.ToString("00")
      clbT2.DataIdent = "calcPositionY_" + listDisplay.FocusedItem.Index.ToString("00")
    ElseIf imageStr = "DisplayJudge" Then
      clbT1.DataIdent = "calcPositionX_" + listDisplay.FocusedItem.Index.ToString("00")
      clbT2.DataIdent = "calcPositionY_" + listDisplay.FocusedItem.Index.ToString("00")
    ElseIf imageStr = "DisplayDate" Then
      clbT1.DataIdent = "calcPositionX_" + listDisplay.FocusedItem.Index.ToString("00")
      clbT2.DataIdent = "calcPositionY_" + listDisplay.FocusedItem.Index.ToString("00")
    ElseIf imageStr = "DisplayCrossLine" Then
      clbF1.DataIdent = "calcstr0Circle_" + listDisplay.FocusedItem.Index.ToString("00")
      clbF2.DataIdent = "calcstr1Circle_" + listDisplay.FocusedItem.Index.ToString("00")
    ElseIf imageStr = "DisplayUnitString" Then
      clbT1.DataIdent = "calcPositionX_" + listDisplay.FocusedItem.Index.ToString("00")
      clbT2.DataIdent = "calcPositionY_" + listDisplay.FocusedItem.Index.ToString("00")
    ElseIf imageStr = "DisplayProcUnit" Then
      valSubNo.DataIdent = "subNo_" & listDisplay.FocusedItem.Index.ToString("00")
    End If
    ' From here on, keys are bound whatever the shape kind.
    stsPosition.DataIdentPosX = "positionX_" + listDisplay.FocusedItem.Index.ToString("00")
    stsPosition.DataIdentPosY = "positionY_" + listDisplay.FocusedItem.Index.ToString("00")
    stsCursor.DataIdentPosX = "positionXMid_" + listDisplay.FocusedItem.Index.ToString("00")
    stsCursor.DataIdentPosY = "positionYMid_" + listDisplay.FocusedItem.Index.ToString("00")
    figsetSetting.DataIdent = "fig_" + listDisplay.FocusedItem.Index.ToString("00")
    btnPanelFEdit.DataIdent = "fig_" + listDisplay.FocusedItem.Index.ToString("00")

    btnPanelFTitle.DataIdent = "title_" + listDisplay.FocusedItem.Index.ToString("00")
    btnPanelSTitle.DataIdent = "title_" + listDisplay.FocusedItem.Index.ToString("00")
    ' DataIdent and DataIdent_LineStyle both get "style_NN", so they address the same stored
    ' value.
    displaySetF.DataIdent = "style_" + listDisplay.FocusedItem.Index.ToString("00")
    skStringOK.DataIdent = "stringOK_" + listDisplay.FocusedItem.Index.ToString("00")
    skStringNG.DataIdent = "stringNG_" + listDisplay.FocusedItem.Index.ToString("00")

    displaySetF.DataIdent_LineStyle = "style_" + listDisplay.FocusedItem.Index.ToString("00")
    displaySetF.DataIdent_LineWidth = "width_" + listDisplay.FocusedItem.Index.ToString("00")
    ' displaySetF and tssText receive identical colour and judge keys, so a colour set in either
    ' panel is stored under the same names for the row.
    displaySetF.DataIdent_Judge = "colorStr_" + listDisplay.FocusedItem.Index.ToString("00")
    displaySetF.DataIdent_LowerLimit = "colorLow_" + listDisplay.FocusedItem.Index.ToString("00")
    displaySetF.DataIdent_UpperLimit = "colorUpp_" + listDisplay.FocusedItem.Index.ToString("00")
    displaySetF.DataIdent_Color = "colorKind_" + listDisplay.FocusedItem.Index.ToString("00")
    displaySetF.DataIdent_R = "colorR_" + listDisplay.FocusedItem.Index.ToString("00")
    displaySetF.DataIdent_G = "colorG_" + listDisplay.FocusedItem.Index.ToString("00")
    displaySetF.DataIdent_B = "colorB_" + listDisplay.FocusedItem.Index.ToString("00")

    tssText.DataIdent_Align = "align_" + listDisplay.FocusedItem.Index.ToString("00")
    tssText.DataIdent_Size = "size_" + listDisplay.FocusedItem.Index.ToString("00")
    tssText.DataIdent_Angle = "angle_" + listDisplay.FocusedItem.Index.ToString("00")
    tssText.DataIdent_Bold = "bold_" + listDisplay.FocusedItem.Index.ToString("00")
    tssText.DataIdent_Italic = "italic_" + listDisplay.FocusedItem.Index.ToString("00")
    tssText.DataIdent_UnderLine = "underline_" + listDisplay.FocusedItem.Index.ToString("00")
    tssText.DataIdent_StrikeThrough = "strikeout_" + listDisplay.FocusedItem.Index.ToString("00")
    tssText.DataIdent_Judge = "colorStr_" + listDisplay.FocusedItem.Index.ToString("00")
    tssText.DataIdent_LowerLimit = "colorLow_" + listDisplay.FocusedItem.Index.ToString("00")
    tssText.DataIdent_UpperLimit = "colorUpp_" + listDisplay.FocusedItem.Index.ToString("00")
    tssText.DataIdent_Color = "colorKind_" + listDisplay.FocusedItem.Index.ToString("00")
    tssText.DataIdent_R = "colorR_" + listDisplay.FocusedItem.Index.ToString("00")
    tssText.DataIdent_G = "colorG_" + listDisplay.FocusedItem.Index.ToString("00")
    tssText.DataIdent_B = "colorB_" + listDisplay.FocusedItem.Index.ToString("00")

    clbJudge.DataIdent = "calcJudge_" + listDisplay.FocusedItem.Index.ToString("00")
    lbJudge.DataIdentLow = "judgeLow_" + listDisplay.FocusedItem.Index.ToString("00")
    lbJudge.DataIdentUpp = "judgeUpp_" + listDisplay.FocusedItem.Index.ToString("00")
    clbValue.DataIdent = "calcValue_" + listDisplay.FocusedItem.Index.ToString("00")
    cmbInteger.DataIdent = "integerDigit_" + listDisplay.FocusedItem.Index.ToString("00")
    cmbSmallNumber.DataIdent = "decimalDigit_" + listDisplay.FocusedItem.Index.ToString("00")
    cmbDate.DataIdent = "typeDate_" + listDisplay.FocusedItem.Index.ToString("00")

    ' The scale settings are bound for every row; LoadPanelCrossLine is the loader that reads them
    ' back.
    chkScaleFlag.DataIdent = "dispScale_" + listDisplay.FocusedItem.Index.ToString("00")
    valInterval.DataIdent = "scaleInterval_" + listDisplay.FocusedItem.Index.ToString("00")
    vallength.DataIdent = "scaleLength_" + listDisplay.FocusedItem.Index.ToString("00")
    ' Both radio buttons share "scaleUnit_NN". LoadPanelCrossLine maps the stored value 1 to
    ' rdoPix and any other value to rdoCalib.
    rdoPix.DataIdent = "scaleUnit_" + listDisplay.FocusedItem.Index.ToString("00")
    rdoCalib.DataIdent = "scaleUnit_" + listDisplay.FocusedItem.Index.ToString("00")


    ' Three different pickers share "unitNo_NN", so they edit one stored unit number.
    clbProcItem.DataIdent = "unitNo_" + listDisplay.FocusedItem.Index.ToString("00")
    cmbUnitGraphic.DataIdent = "unitNo_" + listDisplay.FocusedItem.Index.ToString("00")
    cmbStrUnit.DataIdent = "unitNo_" + listDisplay.FocusedItem.Index.ToString("00")

    cmbUnitString.DataIdent = "stringIdent_" + listDisplay.FocusedItem.Index.ToString("00")
    skString.DataIdent = "setString_" + listDisplay.FocusedItem.Index.ToString("00")
    chkStringCut.DataIdent = "strRange_" + listDisplay.FocusedItem.Index.ToString("00")
    lmtStringCut.DataIdentLow = "strlenLow_" + listDisplay.FocusedItem.Index.ToString("00")
    lmtStringCut.DataIdentUpp = "strlenUpper_" + listDisplay.FocusedItem.Index.ToString("00")

    ' The three display-condition radio buttons share "dispType_NN".
    rdoOKDisp.DataIdent = "dispType_" + listDisplay.FocusedItem.Index.ToString("00")
    rdoNGDisp.DataIdent = "dispType_" + listDisplay.FocusedItem.Index.ToString("00")
    rdoAlwaysDisp.DataIdent = "dispType_" + listDisplay.FocusedItem.Index.ToString("00")
    clbJudgeDisp.DataIdent = "judgeDispStr_" + listDisplay.FocusedItem.Index.ToString("00")
    limitJudge.DataIdentLow = "judgeDispLow_" + listDisplay.FocusedItem.Index.ToString("00")
    limitJudge.DataIdentUpp = "judgeDispUpp_" + listDisplay.FocusedItem.Index.ToString("00")

  End Sub


#End Region
#Region "パネル表示"


  ''' <summary>
  ''' Sets the four coordinate labels for a rectangle's corners and hides the fifth and sixth field
  ''' rows.
  ''' </summary>
  Private Sub LoadPanelBox()
    lblF1.Text = Me.GetText("LUPosX")
    lblF2.Text = Me.GetText("LUPosY")
    lblF3.Text = Me.GetText("RDPosX")
    lblF4.Text = Me.GetText("RDPosY")
    rbNumericF.Text = Me.GetText("FigReserved")
    lblF5.Visible = False
    lblF6.Visible = False
    txtValF5.Visible = False
    txtValF6.Visible = False
    clbF5.Visible = False
    clbF6.Visible = False
    'チェンジ　OR　定数呼出
    If (_isEditDetail = 0 And Me.figsetMode = FigEditMode.EditClick) _
      Or Me._preIdent <> UnitDataS("ident" & Me.innerUnitNo.ToString()) Then
      ' LoadPanelFigure runs when _isEditDetail is 0 in EditClick mode, or when the row's ident
      ' differs from _preIdent. Otherwise LoadPanelFigure2 runs, unless figsetMode is EditDetail,
      ' in which case neither runs and the fields keep their current content. VB And/Or evaluate
      ' every operand, so UnitDataS is read each time.
      LoadPanelFigure(False)
    Else
      If figsetMode <> FigEditMode.EditDetail Then
        LoadPanelFigure2(False)
      End If
    End If
    ' The panel is shown only when _isUpdate is 0; otherwise its visibility is left untouched.
    If _isUpdate = 0 Then
      pnlFigure.Visible = True
    End If
  End Sub
  ''' <summary>
  ''' Uses five fields, with the fifth for width, and hides only the sixth row. Row five is not made
  ''' visible here, so it shows only if it is already visible.
  ''' </summary>
  Private Sub LoadPanelLine()
    lblF1.Text = Me.GetText("StartPosX")
    lblF2.Text = Me.GetText("StartPosY")
    lblF3.Text = Me.GetText("EndPosX")
    lblF4.Text = Me.GetText("EndPosY")
    lblF5.Text = Me.GetText("Width")
    rbNumericF.Text = Me.GetText("FigReserved")
    lblF6.Visible = False
    txtValF6.Visible = False
    clbF6.Visible = False
    'チェンジ　OR　定数呼出
    If (_isEditDetail = 0 And Me.figsetMode = FigEditMode.EditClick) _
      Or Me._preIdent <> UnitDataS("ident" & Me.innerUnitNo.ToString()) Then
      LoadPanelFigure(False)
    Else
      If figsetMode <> FigEditMode.EditDetail Then
        LoadPanelFigure2(False)
      End If
    End If
    If _isUpdate = 0 Then
      pnlFigure.Visible = True
    End If
  End Sub
  ''' <summary>
  ''' Labels centre, radius and width and hides rows five and six, like the box loader.
  ''' </summary>
  Private Sub LoadPanelCircle()
    lblF1.Text = Me.GetText("CentPosX")
    lblF2.Text = Me.GetText("CentPosY")
    lblF3.Text = Me.GetText("Radius")
    lblF4.Text = Me.GetText("Width")
    rbNumericF.Text = Me.GetText("FigReserved")
    lblF5.Visible = False
    lblF6.Visible = False
    txtValF5.Visible = False
    txtValF6.Visible = False
    clbF5.Visible = False
    clbF6.Visible = False
    'チェンジ　OR　定数呼出
    If (_isEditDetail = 0 And Me.figsetMode = FigEditMode.EditClick) _
      Or Me._preIdent <> UnitDataS("ident" & Me.innerUnitNo.ToString()) Then
      LoadPanelFigure(False)
    Else
      If figsetMode <> FigEditMode.EditDetail Then
        LoadPanelFigure2(False)
      End If
    End If
    If _isUpdate = 0 Then
      pnlFigure.Visible = True
    End If
  End Sub
  ''' <summary>
  ''' Labels the centre and the two radii; rows five and six are hidden.
  ''' </summary>
  Private Sub LoadPanelEllipse()
    lblF1.Text = Me.GetText("CentPosX")
    lblF2.Text = Me.GetText("CentPosY")
    lblF3.Text = Me.GetText("RadiusX")
    lblF4.Text = Me.GetText("RadiusY")
    rbNumericF.Text = Me.GetText("FigReserved")
    lblF5.Visible = False
    lblF6.Visible = False
    txtValF5.Visible = False
    txtValF6.Visible = False
    clbF5.Visible = False
    clbF6.Visible = False
    'チェンジ　OR　定数呼出
    If (_isEditDetail = 0 And Me.figsetMode = FigEditMode.EditClick) _
      Or Me._preIdent <> UnitDataS("ident" & Me.innerUnitNo.ToString()) Then
      LoadPanelFigure(False)
    Else
      If figsetMode <> FigEditMode.EditDetail Then
        LoadPanelFigure2(False)
      End If
    End If
    If _isUpdate = 0 Then
      pnlFigure.Visible = True
    End If
  End Sub
  ''' <summary>
  ''' Labels all six fields, start and end angle included, and hides nothing. It is the only loader
  ''' here that passes True to the figure loaders.
  ''' </summary>
  Private Sub LoadPanelArc()
    lblF1.Text = Me.GetText("CentPosX")
    lblF2.Text = Me.GetText("CentPosY")
    lblF3.Text = Me.GetText("Radius")
    lblF4.Text = Me.GetText("Width")
    lblF5.Text = Me.GetText("StartAngle")
    lblF6.Text = Me.GetText("EndAngle")
    rbNumericF.Text = Me.GetText("FigReserved")
    'チェンジ　OR　定数呼出
    If (_isEditDetail = 0 And Me.figsetMode = FigEditMode.EditClick) _
      Or Me._preIdent <> UnitDataS("ident" & Me.innerUnitNo.ToString()) Then
      LoadPanelFigure(True)
    Else
      If figsetMode <> FigEditMode.EditDetail Then
        LoadPanelFigure2(True)
      End If
    End If
    If _isUpdate = 0 Then
      pnlFigure.Visible = True
    End If
  End Sub
  ''' <summary>
  ''' Labels only the centre pair and hides rows three to six. The reserve radio button gets the
  ''' "NumReserved" text instead of "FigReserved".
  ''' </summary>
  Private Sub LoadPanelCursor()
    lblF1.Text = Me.GetText("CentPosX")
    lblF2.Text = Me.GetText("CentPosY")
    rbNumericF.Text = Me.GetText("NumReserved")
    lblF3.Visible = False
    lblF4.Visible = False
    lblF5.Visible = False
    lblF6.Visible = False
    txtValF3.Visible = False
    txtValF4.Visible = False
    txtValF5.Visible = False
    txtValF6.Visible = False
    clbF3.Visible = False
    clbF4.Visible = False
    clbF5.Visible = False
    clbF6.Visible = False
    'チェンジ　OR　定数呼出
    If _isEditDetail = 0 Or Me._preIdent <> UnitDataS("ident" & Me.innerUnitNo.ToString()) Then
      ' This condition ignores figsetMode. LoadPanelFigure2 runs whenever _isEditDetail is nonzero
      ' and the ident is unchanged, including in EditDetail mode, where the shape loaders above
      ' skip it.
      LoadPanelFigure(False)
    Else
      LoadPanelFigure2(False)
    End If
    If _isUpdate = 0 Then
      pnlFigure.Visible = True
    End If
  End Sub
  ''' <summary>
  ''' Besides the centre pair, this loader fills the display-set combo and the scale controls
  ''' straight from the row's numeric data.
  ''' </summary>
  Private Sub LoadPanelCrossLine()
    lblF1.Text = Me.GetText("CentPosX")
    lblF2.Text = Me.GetText("CentPosY")
    lblF3.Visible = False
    lblF4.Visible = False
    lblF5.Visible = False
    lblF6.Visible = False
    txtValF3.Visible = False
    txtValF4.Visible = False
    txtValF5.Visible = False
    txtValF6.Visible = False
    clbF3.Visible = False
    clbF4.Visible = False
    clbF5.Visible = False
    clbF6.Visible = False
    ' Both reserve radio buttons are hidden; cmbDisplaySet, shown next, takes their place for this
    ' shape.
    rbNumericF.Visible = False
    rbCalculateF.Visible = False

    cmbDisplaySet.Visible = True
    ' UnitDataN keys use the form "N.name", so row 2 gives "2.type", unlike the "type_02" binding
    ' keys. TypeValueChange is called only after the stored index has been put in the combo.
    cmbDisplaySet.SelectedIndex = CInt(Me.UnitDataN(Me.innerUnitNo.ToString() & ".type"))
    Me.TypeValueChange()

    ' A stored dispScale of 1 ticks the box and enables the interval, length and unit controls.
    ' Any other value clears the box and disables them.
    If CInt(Me.UnitDataN(Me.innerUnitNo.ToString() & ".dispScale")) = 1 Then
      chkScaleFlag.Checked = True
      valInterval.Enabled = True
      vallength.Enabled = True
      rdoCalib.Enabled = True
      rdoPix.Enabled = True
    Else
      chkScaleFlag.Checked = False
      valInterval.Enabled = False
      vallength.Enabled = False
      rdoCalib.Enabled = False
      rdoPix.Enabled = False
    End If
    ' Interval and length are loaded even when the controls are disabled, so re-enabling shows the
    ' stored numbers.
    valInterval.Value = CDbl(Me.UnitDataN(Me.innerUnitNo.ToString() & ".scaleInterval"))
    vallength.Value = CDbl(Me.UnitDataN(Me.innerUnitNo.ToString() & ".scaleLength"))
    ' Both radio buttons are set explicitly, so exactly one is checked whatever the previous
    ' state. For example, a stored 1 gives pixels and a stored 0 gives calibrated units.
    If CInt(Me.UnitDataN(Me.innerUnitNo.ToString() & ".scaleUnit")) = 1 Then
      rdoCalib.Checked = False
      rdoPix.Checked = True
    Else
      rdoCalib.Checked = True
      rdoPix.Checked = False
    End If
    'チェンジ　OR　定数呼出
    If _isEditDetail = 0 Or Me._preIdent <> UnitDataS("ident" & Me.innerUnitNo.ToString()) Then
      ' Same simplified choice as the cursor loader: figsetMode is not consulted, so
      ' LoadPanelFigure2 runs whenever _isEditDetail is nonzero and the ident matches _preIdent.
      LoadPanelFigure(False)
    Else
      LoadPanelFigure2(False)
    End If
    ' As in every loader here, the figure panel is made visible only when _isUpdate is 0.
    If _isUpdate = 0 Then
      pnlFigure.Visible = True
    End If
  End Sub



#End Region

End Class
