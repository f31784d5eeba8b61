' Builds the settings panels of NormalForm for the unit selected by innerUnitNo, and keeps the
' UnitDataS and UnitDataN stores in step with the figure controls. Each LoadPanel routine sets
' captions through GetText and hides the controls its item kind does not use. It then fills the
' numeric text panel through LoadPanelText or LoadPanelText2. LoadPanelFigure and LoadPanelFigure2
' copy stored results, expressions, line styles, cursor position and figure data into the
' controls. The event handlers below write user edits back under the same keys, then call
' imgMain.Refresh so the image redraws from the stored values.
Imports FZ_FormBase
Imports ProcItemForm
Imports FZ_CustomControl

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

#Region " Private Sub "

    '=========================================================
    '  パネルを設定する
    '=========================================================
    ''' <summary>文字パネルを設定</summary>
    '''-------------------------------------------------------
    Private Sub LoadPanelString()
        ' The string panel sets the same lblS02 and lblS03 captions and 80-pixel width as the
        ' process item, judge and date panels, then hides those labels. It leaves skString
        ' untouched, so that control keeps whatever visibility it already had.
        Me.lblS01.Text = GetText("SetChar") & " :"
        Me.lblS02.Text = GetText("JudgeCond")
        Me.lblS03.Text = GetText("OKChar")
        Me.lblS02.Size = New Size(80, 20)
        Me.tssText.EnableColor = True
        ' 使用しないコントロールを隠す
        Me.clbValue.Visible = False
        Me.clbProcItem.Visible = False
        Me.clbJudge.Visible = False
        Me.lbJudge.Visible = False
        Me.lblS02.Visible = False
        Me.lblS03.Visible = False
        Me.lblS04.Visible = False
        Me.lblS05.Visible = False
        Me.lblS06.Visible = False
        Me.skStringOK.Visible = False
        Me.skStringNG.Visible = False
        Me.cmbDate.Visible = False
        Me.cmbInteger.Visible = False
        Me.cmbSmallNumber.Visible = False
        Me.cmbStrUnit.Visible = False
        Me.cmbUnitString.Visible = False
        Me.lmtStringCut.Visible = False
        Me.chkStringCut.Visible = False
        Me.lblS07.Visible = False


        ' 数値表示パネル
        If _isEditDetail = 0 Or _preIdent <> UnitDataS("ident" & innerUnitNo.ToString) Then
            LoadPanelText()
        Else
            LoadPanelText2()
        End If

        ' pnlText is only made visible when _isUpdate is 0; any other value leaves its current
        ' visibility as it is.
        If _isUpdate = 0 Then
            Me.pnlText.Visible = True
        End If
    End Sub

    '''-------------------------------------------------------
    ''' <summary>測定値パネルを設定</summary>
    '''-------------------------------------------------------
    Private Sub LoadPanelValue()
        ' The value panel is the only one that shows the digit-count labels (lblS02, lblS03,
        ' lblS05, lblS06) and the cmbInteger and cmbSmallNumber combos. lblS02 is widened to 108
        ' pixels to fit its caption. clbValue is not touched here.
        Me.lblS01.Text = GetText("Messure")
        Me.lblS02.Text = GetText("IntDigits") & " :"
        Me.lblS03.Text = GetText("DecimalDigits") & " :"
        Me.lblS02.Size = New Size(108, 20)
        Me.lblS05.Text = GetText("Digits")
        Me.lblS06.Text = GetText("Digits")
        Me.tssText.EnableColor = True
        ' 使用しないコントロールを隠す
        Me.skString.Visible = False
        Me.clbProcItem.Visible = False
        Me.clbJudge.Visible = False
        Me.lbJudge.Visible = False
        Me.lblS02.Visible = True
        Me.lblS03.Visible = True
        Me.lblS04.Visible = False
        Me.lblS05.Visible = True
        Me.lblS06.Visible = True
        Me.skStringOK.Visible = False
        Me.skStringNG.Visible = False
        Me.cmbDate.Visible = False
        Me.cmbInteger.Visible = True
        Me.cmbSmallNumber.Visible = True
        Me.cmbStrUnit.Visible = False
        Me.cmbUnitString.Visible = False
        Me.lmtStringCut.Visible = False
        Me.chkStringCut.Visible = False
        Me.lblS07.Visible = False

        ' 数値表示パネル
        If _isEditDetail = 0 Or _preIdent <> UnitDataS("ident" & innerUnitNo.ToString) Then
            LoadPanelText()
        Else
            LoadPanelText2()
        End If

        If _isUpdate = 0 Then
            Me.pnlText.Visible = True
        End If
    End Sub

    '''-------------------------------------------------------
    ''' <summary>工程番号パネルを設定</summary>
    '''-------------------------------------------------------
    Private Sub LoadPanelProcItem()
        ' The process item panel hides the numeric and date controls before choosing the text
        ' loader. It hides the string-unit and cut controls only after the loader returns, so they
        ' end hidden whatever LoadPanelText or LoadPanelText2 set.
        Me.lblS01.Text = GetText("ProcItem") & " :"
        Me.lblS02.Text = GetText("JudgeCond")
        Me.lblS03.Text = GetText("OKChar")
        Me.lblS02.Size = New Size(80, 20)
        Me.tssText.EnableColor = True
        ' 使用しないコントロールを隠す
        Me.skString.Visible = False
        Me.clbValue.Visible = False
        Me.clbJudge.Visible = False
        Me.lbJudge.Visible = False
        Me.lblS02.Visible = False
        Me.lblS03.Visible = False
        Me.lblS04.Visible = False
        Me.lblS05.Visible = False
        Me.lblS06.Visible = False
        Me.skStringOK.Visible = False
        Me.skStringNG.Visible = False
        Me.cmbDate.Visible = False
        Me.cmbInteger.Visible = False
        Me.cmbSmallNumber.Visible = False

        ' 数値表示パネル
        If _isEditDetail = 0 Or _preIdent <> UnitDataS("ident" & innerUnitNo.ToString) Then
            LoadPanelText()
        Else
            LoadPanelText2()
        End If

        Me.cmbStrUnit.Visible = False
        Me.cmbUnitString.Visible = False
        Me.lmtStringCut.Visible = False
        Me.chkStringCut.Visible = False
        Me.lblS07.Visible = False

        If _isUpdate = 0 Then
            Me.pnlText.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' The judge panel is the only one that turns off tssText colour. It leaves clbJudge, lbJudge,
    ''' lblS02 to lblS04 and skStringOK/NG untouched, so those keep their earlier visibility.
    ''' </summary>
    Private Sub LoadPanelJudge()
        Me.lblS01.Text = GetText("JudgEequation")
        Me.lblS02.Text = GetText("JudgeCond")
        Me.lblS03.Text = GetText("OKChar")
        Me.lblS02.Size = New Size(80, 20)
        Me.tssText.EnableColor = False
        ' 使用しないコントロールを隠す
        Me.skString.Visible = False
        Me.clbValue.Visible = False
        Me.cmbDate.Visible = False
        Me.cmbInteger.Visible = False
        Me.cmbSmallNumber.Visible = False
        Me.lblS05.Visible = False
        Me.lblS06.Visible = False

        ' 数値表示パネル
        If _isEditDetail = 0 Or _preIdent <> UnitDataS("ident" & innerUnitNo.ToString) Then
            LoadPanelText()
        Else
            LoadPanelText2()
        End If

        ' 使用しないコントロールを隠す
        Me.cmbStrUnit.Visible = False
        Me.cmbUnitString.Visible = False
        Me.lmtStringCut.Visible = False
        Me.chkStringCut.Visible = False
        Me.lblS07.Visible = False

        If _isUpdate = 0 Then
            Me.pnlText.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' The date panel leaves cmbDate untouched while hiding the other input controls. As in the
    ''' judge and process item panels, the string-unit controls are hidden after the text loader.
    ''' </summary>
    Private Sub LoadPanelDate()
        Me.lblS01.Text = GetText("DateKind")
        Me.lblS02.Text = GetText("JudgeCond")
        Me.lblS03.Text = GetText("OKChar")
        Me.lblS02.Size = New Size(80, 20)
        Me.tssText.EnableColor = True
        ' 使用しないコントロールを隠す
        Me.clbProcItem.Visible = False
        Me.skString.Visible = False
        Me.clbValue.Visible = False
        Me.clbJudge.Visible = False
        Me.lbJudge.Visible = False
        Me.lblS02.Visible = False
        Me.lblS03.Visible = False
        Me.lblS04.Visible = False
        Me.lblS05.Visible = False
        Me.lblS06.Visible = False
        Me.skStringOK.Visible = False
        Me.skStringNG.Visible = False
        Me.cmbInteger.Visible = False
        Me.cmbSmallNumber.Visible = False

        ' 数値表示パネル
        If _isEditDetail = 0 Or _preIdent <> UnitDataS("ident" & innerUnitNo.ToString) Then
            LoadPanelText()
        Else
            LoadPanelText2()
        End If

        ' 使用しないコントロールを隠す
        Me.cmbStrUnit.Visible = False
        Me.cmbUnitString.Visible = False
        Me.lmtStringCut.Visible = False
        Me.chkStringCut.Visible = False
        Me.lblS07.Visible = False

        If _isUpdate = 0 Then
            Me.pnlText.Visible = True
        End If
    End Sub


    '============================================================
    '  図形操作
    '============================================================
    ''' <summary>図形パネルを設定</summary>
    Private Sub LoadPanelFigure(Optional ByVal bArcflg As Boolean = False)

        ' pt carries the stored cursor position; ikind receives the figure kind from
        ' GetUnitFigure.
        Dim pt As Point
        Dim ikind As Integer

        ' UpdateImageSubNo runs before any control is filled. LoadPanelFigure2 skips this call and
        ' the visibility changes further down.
        UpdateImageSubNo()

        ' The title is the unit number, a dot, and the language string for the stored title key.
        ' For example, unit 3 reads UnitDataS("title3") and shows "3." followed by that text.
        Me.pnlFigure.TitleText = innerUnitNo.ToString & "." & FZ_FormBase.FZ_FormBase.GetLanguageString(UnitDataS("title" & innerUnitNo.ToString))
        ' The six results are stored under "<unit>.calcres0" to "<unit>.calcres5" and shown with
        ' four decimals. For unit 3, UnitDataN("3.calcres0") = 1.5 is shown as "1.5000".
        Me.txtValF1.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres0"), "0.0000")
        Me.txtValF2.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres1"), "0.0000")
        Me.txtValF3.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres2"), "0.0000")
        Me.txtValF4.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres3"), "0.0000")
        Me.txtValF5.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres4"), "0.0000")
        Me.txtValF6.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres5"), "0.0000")

        Me.clbF1.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcstr0")
        Me.clbF2.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcstr1")
        Me.clbF3.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcstr2")
        Me.clbF4.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcstr3")
        Me.clbF5.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcstr4")
        Me.clbF6.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcstr5")

        ' Each calculation control takes its caption from the matching label, so the label text
        ' must already be set.
        Me.clbF1.Caption = Me.lblF1.Text
        Me.clbF2.Caption = Me.lblF2.Text
        Me.clbF3.Caption = Me.lblF3.Text
        Me.clbF4.Caption = Me.lblF4.Text
        Me.clbF5.Caption = Me.lblF5.Text
        Me.clbF6.Caption = Me.lblF6.Text

        ' Style, width and colour values are stored as numbers and converted with CInt. CInt
        ' rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4.
        Me.displaySetF.LineStyle = CInt(UnitDataN(innerUnitNo.ToString & ".style"))
        Me.displaySetF.LineWidth = CInt(UnitDataN(innerUnitNo.ToString & ".width"))
        Me.displaySetF.LineColor = CInt(UnitDataN(innerUnitNo.ToString & ".colorKind"))
        Me.displaySetF.ColorR = CInt(UnitDataN(innerUnitNo.ToString & ".colorR"))
        Me.displaySetF.ColorG = CInt(UnitDataN(innerUnitNo.ToString & ".colorG"))
        Me.displaySetF.ColorB = CInt(UnitDataN(innerUnitNo.ToString & ".colorB"))
        Me.displaySetF.JudgementString = UnitDataS(innerUnitNo.ToString & ".colorStr")
        Me.displaySetF.JudgementValue = UnitDataN(innerUnitNo.ToString & ".colorValue")
        Me.displaySetF.LowJudgement = UnitDataN(innerUnitNo.ToString & ".colorLow")
        Me.displaySetF.UppJudgement = UnitDataN(innerUnitNo.ToString & ".colorUpp")
        ' Arc figures cap the line width at 2 and disable the line style choice; other figures
        ' allow up to 10.
        If bArcflg Then
            Me.displaySetF.LineWidthMax = 2
            Me.displaySetF.LineStyleEnabled = False
        Else
            Me.displaySetF.LineWidthMax = 10
            Me.displaySetF.LineStyleEnabled = True
        End If

        ' 計算モード設定
        Select Case CInt(UnitDataN(innerUnitNo.ToString & ".type"))
            ' Setting Checked raises rbNumericF_CheckedChanged when the value changes. That
            ' handler writes type 0 back and sets the panels from IsCursorDisp alone. The lines
            ' after it then override those panels, also taking IsCrossLineDisp into account.
            Case 0
                Me.rbNumericF.Checked = True
                If IsCursorDisp() OrElse IsCrossLineDisp() = True Then
                    Me.pnlFigEdit.Visible = False
                    Me.pnlFigCursor.Visible = True
                Else
                    Me.pnlFigEdit.Visible = True
                    Me.pnlFigCursor.Visible = False
                End If

            ' Calculation mode hides both the edit and cursor panels. A stored type other than 0
            ' or 1 changes neither radio button nor panel.
            Case 1
                Me.rbCalculateF.Checked = True
                Me.pnlFigEdit.Visible = False
                Me.pnlFigCursor.Visible = False

        End Select

        ' The scale panel and the display-set combo are shown only when IsCrossLineDisp returns
        ' True.
        If IsCrossLineDisp() = True Then
            Me.pnlScale.Visible = True
            Me.cmbDisplaySet.Visible = True
        Else
            Me.pnlScale.Visible = False
            Me.cmbDisplaySet.Visible = False
        End If

        ' カーソルの設定
        pt.X = CInt(UnitDataN(innerUnitNo.ToString & ".positionX"))
        pt.Y = CInt(UnitDataN(innerUnitNo.ToString & ".positionY"))
        Me.stsCursor.Position = pt


        ' In this view the sub-number, process name and graphic selectors are hidden, and
        ' OK/Cancel are disabled.
        Me.lblSubNo.Visible = False
        Me.lblProcName.Visible = False
        Me.cmbUnitGraphic.Visible = False
        Me.valSubNo.Visible = False
        Me.btnOK.Enabled = False
        Me.btnCancel.Enabled = False
        Me.pnlFigSetting.Visible = False
        ' A one-element array is passed to GetUnitFigure along with the base offset (innerUnitNo +
        ' 1) * DATABOUNDARY. Unit 0 reads at DATABOUNDARY, and unit 2 at 3 * DATABOUNDARY. The
        ' same offset is used by the change and cancel handlers.
        Dim strInt(0) As Integer				'ITEM0964
        'ITEM0964　Start
        GetUnitFigure((innerUnitNo + 1) * DATABOUNDARY, ikind, strInt)
        'ITEM0964　End
        Me.figsetSetting.FigureKind = ikind
        Me.figsetSetting.SetFigureData(strInt)

        ' chkDispAll is shown for every _isUpdate value except 1. pnlText uses a different test
        ' (_isUpdate = 0), so with _isUpdate = 2 chkDispAll appears but pnlText is not made
        ' visible.
        Me.displaySetF.Visible = False
        If Not _isUpdate = 1 Then
            Me.chkDispAll.Visible = True
        End If
    End Sub

    ''' <summary>図形パネルを設定</summary>
    Private Sub LoadPanelFigure2(Optional ByVal bArcflg As Boolean = False)

        ' Reloads the same stored values as LoadPanelFigure and selects the mode radio button. It
        ' does not call UpdateImageSubNo and does not change the visibility of the scale,
        ' selector, OK/Cancel or check box controls. Panel visibility is left to the radio button
        ' handlers, which run only when Checked actually changes.
        Dim pt As Point
        Dim ikind As Integer

        Me.pnlFigure.TitleText = innerUnitNo.ToString & "." & FZ_FormBase.FZ_FormBase.GetLanguageString(UnitDataS("title" & innerUnitNo.ToString))
        Me.txtValF1.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres0"), "0.0000")
        Me.txtValF2.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres1"), "0.0000")
        Me.txtValF3.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres2"), "0.0000")
        Me.txtValF4.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres3"), "0.0000")
        Me.txtValF5.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres4"), "0.0000")
        Me.txtValF6.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres5"), "0.0000")

        Me.clbF1.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcstr0")
        Me.clbF2.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcstr1")
        Me.clbF3.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcstr2")
        Me.clbF4.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcstr3")
        Me.clbF5.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcstr4")
        Me.clbF6.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcstr5")

        Me.clbF1.Caption = Me.lblF1.Text
        Me.clbF2.Caption = Me.lblF2.Text
        Me.clbF3.Caption = Me.lblF3.Text
        Me.clbF4.Caption = Me.lblF4.Text
        Me.clbF5.Caption = Me.lblF5.Text
        Me.clbF6.Caption = Me.lblF6.Text

        Me.displaySetF.LineStyle = CInt(UnitDataN(innerUnitNo.ToString & ".style"))
        Me.displaySetF.LineWidth = CInt(UnitDataN(innerUnitNo.ToString & ".width"))
        Me.displaySetF.LineColor = CInt(UnitDataN(innerUnitNo.ToString & ".colorKind"))
        Me.displaySetF.ColorR = CInt(UnitDataN(innerUnitNo.ToString & ".colorR"))
        Me.displaySetF.ColorG = CInt(UnitDataN(innerUnitNo.ToString & ".colorG"))
        Me.displaySetF.ColorB = CInt(UnitDataN(innerUnitNo.ToString & ".colorB"))
        Me.displaySetF.JudgementString = UnitDataS(innerUnitNo.ToString & ".colorStr")
        Me.displaySetF.JudgementValue = UnitDataN(innerUnitNo.ToString & ".colorValue")
        Me.displaySetF.LowJudgement = UnitDataN(innerUnitNo.ToString & ".colorLow")
        Me.displaySetF.UppJudgement = UnitDataN(innerUnitNo.ToString & ".colorUpp")
        If bArcflg Then
            Me.displaySetF.LineWidthMax = 2
            Me.displaySetF.LineStyleEnabled = False
        Else
            Me.displaySetF.LineWidthMax = 10
            Me.displaySetF.LineStyleEnabled = True
        End If

        ' 計算モード設定
        Select Case CInt(UnitDataN(innerUnitNo.ToString & ".type"))
            Case 0
                Me.rbNumericF.Checked = True


            Case 1
                Me.rbCalculateF.Checked = True


        End Select


        ' カーソルの設定
        pt.X = CInt(UnitDataN(innerUnitNo.ToString & ".positionX"))
        pt.Y = CInt(UnitDataN(innerUnitNo.ToString & ".positionY"))
        Me.stsCursor.Position = pt


        ' Figure data is read from the same per-unit offset used by LoadPanelFigure.
        Dim strInt(0) As Integer				'ITEM0964
        'ITEM0964　Start
        GetUnitFigure((innerUnitNo + 1) * DATABOUNDARY, ikind, strInt)
        'ITEM0964　End
        Me.figsetSetting.FigureKind = ikind
        Me.figsetSetting.SetFigureData(strInt)
    End Sub

    ''' <summary>計算値を設定</summary>
    Private Sub clbF1_CalculateChanged(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles clbF1.CalculateChanged
        ' The new expression is stored first. The result shown is then read from UnitDataN; it is
        ' not computed here, so the text shows whatever calcres0 holds at this moment.
        UnitDataS(innerUnitNo.ToString & ".calcstr0") = Me.clbF1.CalculateStr
        Me.txtValF1.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres0"), "0.0000")
        ' 図形の再描画
        Me.imgMain.Refresh()
    End Sub

    ''' <summary>計算値を設定</summary>
    Private Sub clbF2_CalculateChanged(ByVal sender As System.Object, _
          ByVal e As System.EventArgs) Handles clbF2.CalculateChanged
        ' Same store-then-reread pattern as clbF1, using calcstr1 and calcres1.
        UnitDataS(innerUnitNo.ToString & ".calcstr1") = Me.clbF2.CalculateStr
        Me.txtValF2.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres1"), "0.0000")
        ' 図形の再描画
        Me.imgMain.Refresh()
    End Sub

    ''' <summary>計算値を設定</summary>
    Private Sub clbF3_CalculateChanged(ByVal sender As System.Object, _
          ByVal e As System.EventArgs) Handles clbF3.CalculateChanged
        ' Same store-then-reread pattern, using calcstr2 and calcres2.
        UnitDataS(innerUnitNo.ToString & ".calcstr2") = Me.clbF3.CalculateStr
        Me.txtValF3.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres2"), "0.0000")
        ' 図形の再描画
        Me.imgMain.Refresh()
    End Sub

    ''' <summary>計算値を設定</summary>
    Private Sub clbF4_CalculateChanged(ByVal sender As System.Object, _
          ByVal e As System.EventArgs) Handles clbF4.CalculateChanged
        ' Same store-then-reread pattern, using calcstr3 and calcres3.
        UnitDataS(innerUnitNo.ToString & ".calcstr3") = Me.clbF4.CalculateStr
        Me.txtValF4.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres3"), "0.0000")
        ' 図形の再描画
        Me.imgMain.Refresh()
    End Sub

    ''' <summary>計算値を設定</summary>
    Private Sub clbF5_CalculateChanged(ByVal sender As System.Object, _
          ByVal e As System.EventArgs) Handles clbF5.CalculateChanged
        ' Same store-then-reread pattern, using calcstr4 and calcres4.
        UnitDataS(innerUnitNo.ToString & ".calcstr4") = Me.clbF5.CalculateStr
        Me.txtValF5.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres4"), "0.0000")
        ' 図形の再描画
        Me.imgMain.Refresh()
    End Sub

    ''' <summary>計算値を設定</summary>
    Private Sub clbF6_CalculateChanged(ByVal sender As System.Object, _
          ByVal e As System.EventArgs) Handles clbF6.CalculateChanged
        ' Same store-then-reread pattern, using calcstr5 and calcres5.
        UnitDataS(innerUnitNo.ToString & ".calcstr5") = Me.clbF6.CalculateStr
        Me.txtValF6.Text = Format(UnitDataN(innerUnitNo.ToString & ".calcres5"), "0.0000")
        ' 図形の再描画
        Me.imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' 描画関連のデータ変更イベント
    ''' </summary>
    Private Sub displaySet_ValueChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles displaySetF.ValueChanged
        ' Every display setting is written back under the keys LoadPanelFigure reads, except
        ' colorValue. colorValue flows the other way: the stored value is pushed into the control,
        ' so JudgementValue edits are not saved here.
        UnitDataN(innerUnitNo.ToString & ".style") = Me.displaySetF.LineStyle
        UnitDataN(innerUnitNo.ToString & ".width") = Me.displaySetF.LineWidth
        UnitDataN(innerUnitNo.ToString & ".colorKind") = Me.displaySetF.LineColor
        UnitDataN(innerUnitNo.ToString & ".colorR") = Me.displaySetF.ColorR
        UnitDataN(innerUnitNo.ToString & ".colorG") = Me.displaySetF.ColorG
        UnitDataN(innerUnitNo.ToString & ".colorB") = Me.displaySetF.ColorB
        UnitDataS(innerUnitNo.ToString & ".colorStr") = Me.displaySetF.JudgementString
        UnitDataN(innerUnitNo.ToString & ".colorLow") = Me.displaySetF.LowJudgement
        UnitDataN(innerUnitNo.ToString & ".colorUpp") = Me.displaySetF.UppJudgement
        Me.displaySetF.JudgementValue = UnitDataN(innerUnitNo.ToString & ".colorValue")

        Me.imgMain.Refresh()
    End Sub
    ''' <summary>
    ''' パネル上のコントロールを表示する
    ''' </summary>
    Private Sub RecoverPanelVisible(ByRef panel As GroupPanel)
        ' Only the panel's direct child controls are made visible; controls nested inside those
        ' children keep their current state. The ByRef parameter is never reassigned.
        Dim ctl As Control

        For Each ctl In panel.Controls
            ctl.Visible = True
        Next
    End Sub

    ''' <summary>図形設定ボタンボタン押下処理</summary>
    Private Sub btnPanelFEdit_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnPanelFEdit.Click

        ' The settings panel hidden by LoadPanelFigure is shown here and hidden again by
        ' figsetSetting_ModeChanged.
        Me.figsetSetting.SwitchEditMode()
        Me.pnlFigSetting.Visible = True
        Me.imgMain.Refresh()

    End Sub

    ''' <summary>計算式 ラジオボタン処理（数値）</summary>
    Private Sub rbNumericF_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles rbNumericF.CheckedChanged

        ' The handler acts only on the button that became checked, so unchecking does not write
        ' type. Unlike LoadPanelFigure, it chooses the panels from IsCursorDisp alone and ignores
        ' IsCrossLineDisp.
        If (Me.rbNumericF.Checked) Then
            ' 計算式 ラジオボタン処理（数値）
            If IsCursorDisp() = True Then
                Me.pnlFigEdit.Visible = False
                Me.pnlFigCursor.Visible = True
            Else
                Me.pnlFigEdit.Visible = True
                Me.pnlFigCursor.Visible = False
            End If
            UnitDataN(innerUnitNo.ToString & ".type") = 0
            ' 図形の再描画
            Me.imgMain.Refresh()
        End If
    End Sub

    ''' <summary>計算式 ラジオボタン処理（計算結果）</summary>
    Private Sub rbCalculateF_CheckedChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles rbCalculateF.CheckedChanged

        ' Calculation mode hides both figure panels and stores type 1, which LoadPanelFigure reads
        ' back on the next load.
        If (Me.rbCalculateF.Checked) Then
            ' 計算式 ラジオボタン処理（計算結果）
            Me.pnlFigEdit.Visible = False
            Me.pnlFigCursor.Visible = False
            UnitDataN(innerUnitNo.ToString & ".type") = 1
            ' 図形の再描画
            Me.imgMain.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' 図形設定が変更された場合の処理
    ''' </summary>
    Private Sub figsetSetting_FigureChanged(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles figsetSetting.FigureChanged
        ' The current figure data is read into a one-element array and saved at the same
        ' (innerUnitNo + 1) * DATABOUNDARY offset GetUnitFigure reads. A later reload or cancel
        ' therefore returns these edits.
        Dim strInt(0) As Integer				'ITEM0964
        figsetSetting.GetFigureData(strInt)
        'ITEM0964　Start
        SetUnitFigure((innerUnitNo + 1) * DATABOUNDARY, strInt)
        'ITEM0964　End
        ' 図形の再描画
        Me.imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' 図形設定が取り消した場合の処理
    ''' </summary>
    Private Sub figsetSetting_FigureCanceled(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles figsetSetting.FigureCanceled
        ' Cancelling reloads the stored kind and data into the figure control, which discards any
        ' unsaved changes it was showing.
        Dim ikind As Integer
        Dim strInt(0) As Integer				'ITEM0964
        'ITEM0964　Start
        GetUnitFigure((innerUnitNo + 1) * DATABOUNDARY, ikind, strInt)
        'ITEM0964　End
        Me.figsetSetting.FigureKind = ikind
        Me.figsetSetting.SetFigureData(strInt)
        ' 図形の再描画
        Me.imgMain.Refresh()
    End Sub


    ''' <summary>
    ''' 図形設定において、編集モードが変更された場合の処理
    ''' </summary>
    Private Sub figsetSetting_ModeChanged(ByVal sender As System.Object, _
                                          ByVal e As FZ_CustomControl.FigEditModeEventArgs) Handles figsetSetting.ModeChanged
        ' Leaving an edit mode hides the settings panel and records the new mode in figsetMode
        ' before UpdateImageSubNo and the redraw run.
        Me.pnlFigSetting.Visible = False
        figsetMode = e.Mode
        Me.UpdateImageSubNo()
        Me.imgMain.Refresh()
    End Sub

    ''' <summary>カーソル座標指定 比較条件の値 変更処理</summary>
    Private Sub stsCursor_ValueChanged(ByVal sender As System.Object, _
          ByVal e As System.EventArgs) Handles stsCursor.ValueChanged
        ' The cursor coordinates are stored under the positionX and positionY keys that
        ' LoadPanelFigure reads back into stsCursor.
        UnitDataN(innerUnitNo.ToString & ".positionX") = Me.stsCursor.PositionX
        UnitDataN(innerUnitNo.ToString & ".positionY") = Me.stsCursor.PositionY
        ' 図形の再描画
        Me.imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' Returns True only when the unit's stored ident equals "DisplayCursor". When innerUnitNo is
    ''' negative it returns False without reading UnitDataS, so no "ident-1" key is requested.
    ''' </summary>
    Private Function IsCursorDisp() As Boolean
        Dim strIdent As String
        Dim bRtn As Boolean = False
        If innerUnitNo >= 0 Then
            strIdent = UnitDataS("ident" & innerUnitNo.ToString)
            If strIdent = "DisplayCursor" Then
                bRtn = True
            End If
        End If
        Return bRtn
    End Function


#End Region

End Class
