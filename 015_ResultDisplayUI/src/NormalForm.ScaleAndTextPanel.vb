' Binds the scale-overlay and text-display editing controls of this form to the per-unit settings
' tables: UnitDataN holds numeric values and UnitDataS holds strings, and most keys are the unit
' number innerUnitNo, a dot, and a field name. LoadPanelText and LoadPanelText2 copy stored
' settings into the controls. Each change handler writes its control's value back under the same
' key and usually calls imgMain.Refresh so the preview redraws. Several fields round-trip through
' small codes, such as alignment 0–5, font flags 1/0 and integer digits stored as index+1. The
' load code and the handlers must therefore keep the same mappings.
Option Strict Off
Option Explicit On

Imports FZ_CustomControl
Imports FZ_FormBase

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm


#Region " CROSS LINEチェック関数の定義 "

    ''----------------------------------------------------------------------
    '' [機能]CROSS LINEに対する座標計算が行われているかチェックする
    '' [引被]なし
    '' [戻値]True:座標計算が可能
    ''----------------------------------------------------------------------
    Private Function IsCrossLineDisp() As Boolean
        ' Returns True only when innerUnitNo is zero or more and the unit's ident string equals
        ' "DisplayCrossLine". This key has no dot: unit 3 is looked up as "ident3", not "3.ident".
        Dim rtn As Boolean = False
        ' A negative unit number skips the table lookup entirely and leaves the result False.
        If innerUnitNo >= 0 Then
            Dim SetName As String = UnitDataS("ident" & innerUnitNo.ToString)
            If SetName = "DisplayCrossLine" Then
                rtn = True
            End If
        End If
        Return rtn
    End Function

#End Region

#Region " スケール設定の関数 "

    ''----------------------------------------------------------------------
    '' [機能]「表示スケール表示」チェック状態の変更
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub chkScaleFlag_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkScaleFlag.CheckStateChanged
        ' A Value of 0 disables the interval, length and unit controls and stores dispScale as 0.
        ' Any other Value enables them and stores 1, so the stored flag is always exactly 0 or 1.
        ' For unit 2 the key is "2.dispScale".
        If chkScaleFlag.Value = 0 Then
            valInterval.Enabled = False
            vallength.Enabled = False
            rdoCalib.Enabled = False
            rdoPix.Enabled = False
            UnitDataN(innerUnitNo.ToString & ".dispScale") = 0
        Else
            valInterval.Enabled = True
            vallength.Enabled = True
            rdoCalib.Enabled = True
            rdoPix.Enabled = True
            UnitDataN(innerUnitNo.ToString & ".dispScale") = 1
        End If
    End Sub

    ''----------------------------------------------------------------------
    '' [機能]「表示スケール表示」単位の変更
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub rdoCalib_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoPix.CheckedChanged, rdoCalib.CheckedChanged
        ' Both radio buttons route here, so one switch can raise the event twice, once for the
        ' button being cleared and once for the one being set. Each call reads rdoCalib's current
        ' state, so the final stored scaleUnit is 0 when rdoCalib is checked and 1 otherwise.
        If rdoCalib.Checked Then
            UnitDataN(innerUnitNo.ToString & ".scaleUnit") = 0
        Else
            UnitDataN(innerUnitNo.ToString & ".scaleUnit") = 1
        End If
    End Sub

    ''----------------------------------------------------------------------
    '' [機能]「表示スケール表示」間隔の変更
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub valInterval_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles valInterval.ValueChanged
        ' Stores the interval exactly as the control reports it. There is no range check here and
        ' no preview refresh.
        UnitDataN(innerUnitNo.ToString & ".scaleInterval") = valInterval.Value
    End Sub

    ''----------------------------------------------------------------------
    '' [機能]「表示スケール表示」長さの変更
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub vallength_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles vallength.ValueChanged
        UnitDataN(innerUnitNo.ToString & ".scaleLength") = vallength.Value
    End Sub
#End Region

    ''----------------------------------------------------------------------
    '' [機能]「表示セット」の変更
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub cmbDisplaySet_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDisplaySet.SelectedIndexChanged

        ' Writes the combo index to the same ".type" key that rbNumeric and rbCalculate set to 0
        ' or 1. LoadPanelText treats 0 as numeric positioning and any other value as calculated,
        ' so the index chosen here also decides the position mode shown on the next load.
        UnitDataN(innerUnitNo.ToString & ".type") = cmbDisplaySet.SelectedIndex
        TypeValueChange()

    End Sub

    Private Sub btnDetailF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetailF.Click
        ' The button caption doubles as the toggle state. A caption equal to the localized
        ' "DetailSet" text means the detail view is closed, so the click opens it, hides grpCond
        ' and sets _isEditDetail to 1. Otherwise it restores the caption and grpCond and clears
        ' the flag.
        If btnDetailF.Text = GetText("DetailSet") Then
            btnDetailF.Text = GetText("Return")
            grpCond.Visible = False
            _isEditDetail = 1
        Else
            btnDetailF.Text = GetText("DetailSet")
            grpCond.Visible = True
            _isEditDetail = 0
        End If
        ' displaySetF is flipped independently of the caption branch, so caption and panel stay in
        ' step only if they start in step: panel hidden while the caption reads "DetailSet".
        displaySetF.Visible = Not displaySetF.Visible
        If displaySetF.Visible = True Then
            ' Brought to the front so the detail panel draws above any controls it overlaps.
            displaySetF.BringToFront()
        End If
    End Sub

#Region " 設定内容表示の関数 "

    ''----------------------------------------------------------------------
    '' [機能]TEXTプロパティを表示する
    '' [引被]なし
    '' [戻値]なし   
    ''----------------------------------------------------------------------
    Private Sub LoadPanelText()

        '枠タイトル設定
        Call UpdateImageSubNo()
        ' UpdateImageSubNo runs before any field is read. The title is the unit number, a dot, and
        ' the localized text found under "title" plus the number; unit 5 gives "5." followed by
        ' that text.
        pnlText.TitleText = innerUnitNo.ToString & "." & FZ_FormBase.FZ_FormBase.GetLanguageString(UnitDataS("title" & innerUnitNo.ToString))

        '表示座標の設定
        txtValTX.Text = Format((UnitDataN(innerUnitNo.ToString & ".displayX")).ToString, "0.0000")
        txtValTY.Text = Format((UnitDataN(innerUnitNo.ToString & ".displayY")).ToString, "0.0000")

        '表示位置の設定
        Dim numeric_value As Integer, btn_ctrl As Integer
        Dim Dig As Integer, dateNo As Integer

        Dim position_point As Point
        ' CInt rounds the stored double to the nearest integer, and halves go to the even
        ' neighbour: 10.5 becomes 10 and 11.5 becomes 12.
        position_point.X = CInt(UnitDataN(innerUnitNo.ToString & ".positionX"))
        position_point.Y = CInt(UnitDataN(innerUnitNo.ToString & ".positionY"))
        stsPosition.Position = position_point

        ' The X and Y calculation expressions are loaded whatever the current position mode is, so
        ' they survive a switch between numeric and calculated positioning.
        clbT1.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcPositionX")
        clbT2.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcPositionY")

        ' Captions are reset from localized text on every load rather than kept from the designer.
        clbT1.Caption = GetText("LUPosX")
        clbT2.Caption = GetText("LUPosY")

        '文字列の設定
        skString.TextString = UnitDataS(innerUnitNo.ToString & ".setString")
        ' The value expression, the judge expression, its low/upper limits and the OK/NG strings
        ' are loaded as stored, without validation.
        clbValue.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcValue")
        clbJudge.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcJudge")
        lbJudge.LowValue = UnitDataN(innerUnitNo.ToString & ".judgeLow")
        lbJudge.UppValue = UnitDataN(innerUnitNo.ToString & ".judgeUpp")
        skStringOK.TextString = UnitDataS(innerUnitNo.ToString & ".stringOK")
        skStringNG.TextString = UnitDataS(innerUnitNo.ToString & ".stringNG")

        '日付コンボ設定
        dateNo = CInt(UnitDataN(innerUnitNo.ToString & ".typeDate"))
        ' Any typeDate outside 0..3 falls back to 0, so cmbDate needs at least four items. A
        ' stored 7 selects index 0, and a stored 2.6 rounds to 3 first.
        If dateNo < 0 Or dateNo > 3 Then
            dateNo = 0
        End If
        ' If this assignment actually changes the index, cmbDate_SelectedIndexChanged runs and
        ' writes the index back to typeDate. That handler has no bInit check, so a clamped value
        ' can be persisted as 0.
        cmbDate.SelectedIndex = dateNo

        ' 座標設定の初期化
        numeric_value = CInt(UnitDataN(innerUnitNo.ToString & ".type"))
        ' A type of 0 selects numeric positioning with the stsPosition control. Any other value
        ' selects calculated positioning with the T1/T2 expression and result boxes. Visibility is
        ' set explicitly because CheckedChanged does not fire when the radio is already checked.
        If numeric_value = 0 Then
            rbNumeric.Checked = True
            stsPosition.Visible = True
            clbT1.Visible = False
            clbT2.Visible = False
            txtValTX.Visible = False
            txtValTY.Visible = False
        Else
            rbCalculate.Checked = True
            stsPosition.Visible = False
            clbT1.Visible = True
            clbT2.Visible = True
            txtValTX.Visible = True
            txtValTY.Visible = True
        End If

        'テキストの初期化
        tssText.Visible = False     '2003/05/16
        '**2003/06/09 ﾃﾞﾌｫﾙﾄ値の設定
        btn_ctrl = CInt(UnitDataN(innerUnitNo.ToString & ".align"))
        ' Codes 0–5 map to the six alignments, top row first and left to right. Any other code
        ' leaves tssText.TextAlign as it was. tssText_ValueChanged uses the inverse mapping.
        Select Case btn_ctrl
            Case 0
                tssText.TextAlign = TextAlign.ALIGN_LEFT_TOP
            Case 1
                tssText.TextAlign = TextAlign.ALIGN_CENTER_TOP
            Case 2
                tssText.TextAlign = TextAlign.ALIGN_RIGHT_TOP
            Case 3
                tssText.TextAlign = TextAlign.ALIGN_LEFT_BOTTOM
            Case 4
                tssText.TextAlign = TextAlign.ALIGN_CENTER_BOTTOM
            Case 5
                tssText.TextAlign = TextAlign.ALIGN_RIGHT_BOTTOM
        End Select
        ' Only a stored value of exactly 1.0 turns a font flag on; 0, 2 or 0.5 all leave it off.
        ' The change handler writes flags back as 1 or 0.
        If UnitDataN(innerUnitNo.ToString & ".bold") = 1.0 Then
            tssText.TextBold = True
        Else
            tssText.TextBold = False
        End If

        If UnitDataN(innerUnitNo.ToString & ".italic") = 1.0 Then
            tssText.TextItalic = True
        Else
            tssText.TextItalic = False
        End If

        If UnitDataN(innerUnitNo.ToString & ".underline") = 1.0 Then
            tssText.TextUnderLine = True
        Else
            tssText.TextUnderLine = False
        End If

        If UnitDataN(innerUnitNo.ToString & ".strikeout") = 1.0 Then
            tssText.TextStrikeOut = True
        Else
            tssText.TextStrikeOut = False
        End If

        ' Size and angle are rounded to integers with CInt, so a stored 10.5 becomes 10.
        tssText.TextSize = CInt(UnitDataN(innerUnitNo.ToString & ".size"))
        tssText.TextAngle = CInt(UnitDataN(innerUnitNo.ToString & ".angle"))

        ' The colour kind and the R, G and B components are each rounded to integers before being
        ' given to the text control.
        tssText.TextColor = CInt(UnitDataN(innerUnitNo.ToString & ".colorKind"))
        tssText.ColorR = CInt(UnitDataN(innerUnitNo.ToString & ".colorR"))
        tssText.ColorG = CInt(UnitDataN(innerUnitNo.ToString & ".colorG"))
        tssText.ColorB = CInt(UnitDataN(innerUnitNo.ToString & ".colorB"))

        ' **2003/06/02 色判定処理追加
        tssText.JudgementString = UnitDataS(innerUnitNo.ToString & ".colorStr")
        ' JudgementValue is read from colorValue here, and tssText_ValueChanged pushes it back
        ' into the control. It is never written from the control, so this panel does not change
        ' colorValue.
        tssText.JudgementValue = UnitDataN(innerUnitNo.ToString & ".colorValue")
        tssText.LowJudgement = UnitDataN(innerUnitNo.ToString & ".colorLow")
        tssText.UppJudgement = UnitDataN(innerUnitNo.ToString & ".colorUpp")


        Dig = CInt(UnitDataN(innerUnitNo.ToString & ".integerDigit"))
        ' Stored digit counts 1..MAX_INTEGER_DIGIT map to index Dig-1, so 4 selects index 3 and
        ' the handler stores 3+1 = 4 again. Counts above the maximum select fixed index 9, the
        ' tenth item. Zero or negative counts select index 0.
        If (Dig >= 1) And (Dig <= MAX_INTEGER_DIGIT) Then
            cmbInteger.SelectedIndex = Dig - 1
        ElseIf Dig > MAX_INTEGER_DIGIT Then
            cmbInteger.SelectedIndex = 9
        Else
            cmbInteger.SelectedIndex = 0
        End If

        ' Unlike the integer digits, the decimal-digit count is used directly as the index, with
        ' no range check. Its handler stores the index back unchanged.
        cmbSmallNumber.SelectedIndex = CInt(UnitDataN(innerUnitNo.ToString & ".decimalDigit"))

        '機能要素番号
        clbProcItem.ItemNo = CInt(UnitDataN(innerUnitNo.ToString & ".unitNo"))

        '文字列番号
        isInitTextData = True
        ' isInitTextData is raised before the string-unit, string-ID and range-limit controls are
        ' loaded and cleared after them. NothingString is set before ItemNo so the "none" entry
        ' has its caption when the item is selected.
        cmbStrUnit.NothingString = GetText("None")
        cmbStrUnit.ItemNo = CInt(UnitDataN(innerUnitNo.ToString & ".strUnitNo"))

        '文字列ID
        ''----------------------------------------------
        Dim iIndex As Integer
        ' Searches the 64 rows of stringInfo for the stored stringIdent in column 1 and selects
        ' the matching row's column 0 entry, stopping at the first match. If no row matches,
        ' cmbUnitString keeps whatever selection it already had.
        For iIndex = 0 To 63

            If UnitDataS(innerUnitNo.ToString & ".stringIdent") = stringInfo(iIndex, 1) Then
                cmbUnitString.SelectedItem = stringInfo(iIndex, 0)
                Exit For
            End If

        Next iIndex
        ''----------------------------------------------

        '文字列範囲制限
        'チェックボックス
        btn_ctrl = CInt(UnitDataN(innerUnitNo.ToString & ".strRange"))
        ' A strRange of 0 clears the check box and disables the limit control; any other value
        ' checks and enables it. The low and upper limits are loaded either way, so they are kept
        ' while the limit is switched off.
        If btn_ctrl = 0 Then
            chkStringCut.Checked = False
            lmtStringCut.Enabled = False
        Else
            chkStringCut.Checked = True
            lmtStringCut.Enabled = True
        End If
        lmtStringCut.LowValue = UnitDataN(innerUnitNo.ToString & ".strlenLow")
        lmtStringCut.UppValue = UnitDataN(innerUnitNo.ToString & ".strlenUpper")


        isInitTextData = False


        ' OK and Cancel are disabled at the end of every load.
        btnOK.Enabled = False
        btnCancel.Enabled = False

        ' chkDispAll is shown unless _isUpdate is 1. This method never hides it, so if it was
        ' already visible it stays visible.
        If _isUpdate <> 1 Then
            chkDispAll.Visible = True
        End If

    End Sub


    ''----------------------------------------------------------------------
    '' [機能]TEXTプロパティを表示する
    '' [引被]なし
    '' [戻値]なし   
    ''----------------------------------------------------------------------
    Private Sub LoadPanelText2()

        '枠タイトル設定
        Call UpdateImageSubNo()
        ' Loads the same fields through the same mappings as LoadPanelText, with four differences.
        ' It does not set the position controls' visibility directly, does not hide tssText, does
        ' not disable OK/Cancel, and does not touch chkDispAll.
        pnlText.TitleText = innerUnitNo.ToString & "." & FZ_FormBase.FZ_FormBase.GetLanguageString(UnitDataS("title" & innerUnitNo.ToString))

        '表示座標の設定
        txtValTX.Text = Format((UnitDataN(innerUnitNo.ToString & ".displayX")).ToString, "0.0000")
        txtValTY.Text = Format((UnitDataN(innerUnitNo.ToString & ".displayY")).ToString, "0.0000")

        '表示位置の設定
        Dim numeric_value As Integer, btn_ctrl As Integer
        Dim Dig As Integer, dateNo As Integer

        Dim position_point As Point
        position_point.X = CInt(UnitDataN(innerUnitNo.ToString & ".positionX"))
        position_point.Y = CInt(UnitDataN(innerUnitNo.ToString & ".positionY"))
        stsPosition.Position = position_point

        clbT1.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcPositionX")
        clbT2.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcPositionY")

        clbT1.Caption = GetText("LUPosX")
        clbT2.Caption = GetText("LUPosY")

        '文字列の設定
        skString.TextString = UnitDataS(innerUnitNo.ToString & ".setString")
        clbValue.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcValue")
        clbJudge.CalculateStr = UnitDataS(innerUnitNo.ToString & ".calcJudge")
        lbJudge.LowValue = UnitDataN(innerUnitNo.ToString & ".judgeLow")
        lbJudge.UppValue = UnitDataN(innerUnitNo.ToString & ".judgeUpp")
        skStringOK.TextString = UnitDataS(innerUnitNo.ToString & ".stringOK")
        skStringNG.TextString = UnitDataS(innerUnitNo.ToString & ".stringNG")

        '日付コンボ設定
        dateNo = CInt(UnitDataN(innerUnitNo.ToString & ".typeDate"))
        If dateNo < 0 Or dateNo > 3 Then
            dateNo = 0
        End If
        cmbDate.SelectedIndex = dateNo

        ' 座標設定の初期化
        numeric_value = CInt(UnitDataN(innerUnitNo.ToString & ".type"))
        ' Only Checked is set here, so the position controls change visibility only if a radio's
        ' state actually changes and its handler runs. If the matching radio is already checked,
        ' visibility is left as it was.
        If numeric_value = 0 Then
            rbNumeric.Checked = True
        Else
            rbCalculate.Checked = True
        End If

        'テキストの初期化
        btn_ctrl = CInt(UnitDataN(innerUnitNo.ToString & ".align"))
        ' Same 0–5 alignment mapping as LoadPanelText. Any other code leaves the alignment
        ' unchanged.
        Select Case btn_ctrl
            Case 0
                tssText.TextAlign = TextAlign.ALIGN_LEFT_TOP
            Case 1
                tssText.TextAlign = TextAlign.ALIGN_CENTER_TOP
            Case 2
                tssText.TextAlign = TextAlign.ALIGN_RIGHT_TOP
            Case 3
                tssText.TextAlign = TextAlign.ALIGN_LEFT_BOTTOM
            Case 4
                tssText.TextAlign = TextAlign.ALIGN_CENTER_BOTTOM
            Case 5
                tssText.TextAlign = TextAlign.ALIGN_RIGHT_BOTTOM
        End Select
        If UnitDataN(innerUnitNo.ToString & ".bold") = 1.0 Then
            tssText.TextBold = True
        Else
            tssText.TextBold = False
        End If

        If UnitDataN(innerUnitNo.ToString & ".italic") = 1.0 Then
            tssText.TextItalic = True
        Else
            tssText.TextItalic = False
        End If

        If UnitDataN(innerUnitNo.ToString & ".underline") = 1.0 Then
            tssText.TextUnderLine = True
        Else
            tssText.TextUnderLine = False
        End If

        If UnitDataN(innerUnitNo.ToString & ".strikeout") = 1.0 Then
            tssText.TextStrikeOut = True
        Else
            tssText.TextStrikeOut = False
        End If

        tssText.TextSize = CInt(UnitDataN(innerUnitNo.ToString & ".size"))
        tssText.TextAngle = CInt(UnitDataN(innerUnitNo.ToString & ".angle"))

        tssText.TextColor = CInt(UnitDataN(innerUnitNo.ToString & ".colorKind"))
        tssText.ColorR = CInt(UnitDataN(innerUnitNo.ToString & ".colorR"))
        tssText.ColorG = CInt(UnitDataN(innerUnitNo.ToString & ".colorG"))
        tssText.ColorB = CInt(UnitDataN(innerUnitNo.ToString & ".colorB"))

        ' **2003/06/02 色判定処理追加
        tssText.JudgementString = UnitDataS(innerUnitNo.ToString & ".colorStr")
        tssText.JudgementValue = UnitDataN(innerUnitNo.ToString & ".colorValue")
        tssText.LowJudgement = UnitDataN(innerUnitNo.ToString & ".colorLow")
        tssText.UppJudgement = UnitDataN(innerUnitNo.ToString & ".colorUpp")

        Dig = CInt(UnitDataN(innerUnitNo.ToString & ".integerDigit"))
        ' Same digit mapping as LoadPanelText: 1..MAX_INTEGER_DIGIT gives index Dig-1, above the
        ' maximum gives index 9, and anything else gives 0.
        If Dig >= 1 And Dig <= MAX_INTEGER_DIGIT Then
            cmbInteger.SelectedIndex = Dig - 1
        ElseIf Dig > MAX_INTEGER_DIGIT Then
            cmbInteger.SelectedIndex = 9
        Else
            cmbInteger.SelectedIndex = 0
        End If

        cmbSmallNumber.SelectedIndex = CInt(UnitDataN(innerUnitNo.ToString & ".decimalDigit"))

        '機能要素番号
        clbProcItem.ItemNo = CInt(UnitDataN(innerUnitNo.ToString & ".unitNo"))

        '文字列番号
        isInitTextData = True
        cmbStrUnit.NothingString = GetText("None")
        cmbStrUnit.ItemNo = CInt(UnitDataN(innerUnitNo.ToString & ".strUnitNo"))

        '文字列ID
        ''----------------------------------------------
        Dim iIndex As Integer
        ' Same first-match search over the 64 stringInfo rows. If nothing matches, the selection
        ' is left unchanged.
        For iIndex = 0 To 63

            If UnitDataS(innerUnitNo.ToString & ".stringIdent") = stringInfo(iIndex, 1) Then
                cmbUnitString.SelectedItem = stringInfo(iIndex, 0)
                Exit For
            End If

        Next iIndex
        ''----------------------------------------------

        '文字列範囲制限
        'チェックボックス
        btn_ctrl = CInt(UnitDataN(innerUnitNo.ToString & ".strRange"))
        If btn_ctrl = 0 Then
            chkStringCut.Checked = False
            lmtStringCut.Enabled = False
        Else
            chkStringCut.Checked = True
            lmtStringCut.Enabled = True
        End If
        lmtStringCut.LowValue = UnitDataN(innerUnitNo.ToString & ".strlenLow")
        lmtStringCut.UppValue = UnitDataN(innerUnitNo.ToString & ".strlenUpper")


        isInitTextData = False

    End Sub


#End Region

#Region " 表示位置の関数 "

    ''----------------------------------------------------------------------
    '' [機能]「表示選択」の変更
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub cmbInteger_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInteger.SelectedIndexChanged
        ' Nothing is stored while bInit is False, so index changes made by loading code at that
        ' time are not written back.
        If bInit = False Then Exit Sub
        ' Inverse of the load mapping: index 0 means one integer digit, so index 3 is stored as 4.
        UnitDataN(innerUnitNo.ToString & ".integerDigit") = cmbInteger.SelectedIndex + 1
        imgMain.Refresh()
    End Sub

    ''----------------------------------------------------------------------
    '' [機能]「表示選択」の変更
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub cmbSmallNumber_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSmallNumber.SelectedIndexChanged
        If bInit = False Then Exit Sub
        ' The decimal-digit count is the index itself, so index 2 is stored as 2.
        UnitDataN(innerUnitNo.ToString & ".decimalDigit") = cmbSmallNumber.SelectedIndex
        imgMain.Refresh()
    End Sub

    ''----------------------------------------------------------------------
    '' [機能]「表示位置」の変更
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub stsPosition_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles stsPosition.ValueChanged
        ' Both coordinates are written on every change, even when only one of them moved, and then
        ' the preview is redrawn.
        UnitDataN(innerUnitNo.ToString & ".positionX") = stsPosition.PositionX
        UnitDataN(innerUnitNo.ToString & ".positionY") = stsPosition.PositionY

        imgMain.Refresh()
    End Sub

    ''----------------------------------------------------------------------
    '' [機能]「表示位置数値指標」の変更
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub rbNumeric_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNumeric.CheckedChanged
        ' Clearing this radio also raises the event, but the Checked test makes only the newly
        ' selected button act. Selecting it shows stsPosition, hides the calculated-position
        ' fields and stores type 0.
        If rbNumeric.Checked = True Then
            stsPosition.Visible = True
            clbT1.Visible = False
            clbT2.Visible = False
            txtValTX.Visible = False
            txtValTY.Visible = False
            UnitDataN(innerUnitNo.ToString & ".type") = 0
            imgMain.Refresh()
        End If
    End Sub

    ''----------------------------------------------------------------------
    '' [機能]「表示位置算出指標」の変更
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub rbCalculate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCalculate.CheckedChanged
        ' Mirror of rbNumeric: shows the T1/T2 expression and result boxes, hides stsPosition and
        ' stores type 1.
        If rbCalculate.Checked Then
            stsPosition.Visible = False
            clbT1.Visible = True
            clbT2.Visible = True
            txtValTX.Visible = True
            txtValTY.Visible = True
            UnitDataN(innerUnitNo.ToString & ".type") = 1
            imgMain.Refresh()
        End If
    End Sub

    ''----------------------------------------------------------------------
    '' [機能]「表示位置算出 T1」の変更
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub clbT1_CalculateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clbT1.CalculateChanged
        ' Stores the X expression, then shows whatever displayX currently holds, formatted to four
        ' decimals. This handler does not compute displayX itself; a held value of 12.5 shows as
        ' "12.5000".
        UnitDataS(innerUnitNo.ToString & ".calcPositionX") = clbT1.CalculateStr

        txtValTX.Text = Format(UnitDataN(innerUnitNo.ToString & ".displayX"), "0.0000")

        imgMain.Refresh()
    End Sub

    ''----------------------------------------------------------------------
    '' [機能]「表示位置算出 T2」の変更
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub clbT2_CalculateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clbT2.CalculateChanged
        ' Same as the T1 handler, but for the Y expression and displayY.
        UnitDataS(innerUnitNo.ToString & ".calcPositionY") = clbT2.CalculateStr
        txtValTY.Text = Format(UnitDataN(innerUnitNo.ToString & ".displayY"), "0.0000")

        imgMain.Refresh()
    End Sub

#End Region

#Region " 文字列定義関連の関数 "

    ''----------------------------------------------------------------------
    '' [機能]文字列が変更された場合に呼ばれる関数
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub skString_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles skString.ValueChanged
        ' The display string is stored as typed and the preview is redrawn.
        UnitDataS(innerUnitNo.ToString & ".setString") = skString.TextString

        imgMain.Refresh()
    End Sub

#End Region

#Region " 機能要素の関数 "

    Private Sub clbProcItem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clbProcItem.SelectedIndexChanged
        ' Like the digit combos, the element number is stored only while bInit is True.
        If bInit = False Then Exit Sub
        UnitDataN(innerUnitNo.ToString & ".unitNo") = clbProcItem.ItemNo
        imgMain.Refresh()
    End Sub

    Private Sub clbJudge_CalculateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clbJudge.CalculateChanged
        ' The judge expression is stored as typed and the preview is redrawn.
        UnitDataS(innerUnitNo.ToString & ".calcJudge") = clbJudge.CalculateStr
        imgMain.Refresh()
    End Sub

    Private Sub clbValue_CalculateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clbValue.CalculateChanged
        ' Besides the expression, updatevalue is set to 1 whenever the value expression changes.
        ' Nothing in this class clears it.
        UnitDataS(innerUnitNo.ToString & ".calcValue") = clbValue.CalculateStr
        UnitDataN(innerUnitNo.ToString & ".updatevalue") = 1

        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' The low and upper judge limits arrive as separate events, and each writes only its own key.
    ''' </summary>
    Private Sub lbJudge_ValueChangedLow(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbJudge.ValueChangedLow
        UnitDataN(innerUnitNo.ToString & ".judgeLow") = lbJudge.LowValue
        imgMain.Refresh()
    End Sub

    Private Sub lbJudge_ValueChangedUpp(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbJudge.ValueChangedUpp
        UnitDataN(innerUnitNo.ToString & ".judgeUpp") = lbJudge.UppValue
        imgMain.Refresh()
    End Sub

    ''----------------------------------------------------------------------
    '' [機能]文字列設定ボタン「OK」が変更されて場合に呼ばれる関数
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub skStringOK_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles skStringOK.ValueChanged
        ' The OK and NG strings are stored independently, each followed by a redraw.
        UnitDataS(innerUnitNo.ToString & ".stringOK") = skStringOK.TextString
        imgMain.Refresh()
    End Sub

    ''----------------------------------------------------------------------
    '' [機能]文字列設定ボタン「NG」が変更されて場合に呼ばれる関数
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub skStringNG_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles skStringNG.ValueChanged
        UnitDataS(innerUnitNo.ToString & ".stringNG") = skStringNG.TextString
        imgMain.Refresh()
    End Sub

    ''----------------------------------------------------------------------
    '' [機能]「日付選択」の変更
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub cmbDate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDate.SelectedIndexChanged
        ' Stores the index as the date type. LoadPanelText reads it back and falls back to 0 for
        ' anything outside 0..3.
        UnitDataN(innerUnitNo.ToString & ".typeDate") = cmbDate.SelectedIndex
        imgMain.Refresh()
    End Sub

#End Region

#Region " 表示設定文字列の関数 "

    ''----------------------------------------------------------------------
    '' [機能]表示設定文字列の関数
    '' [引被]Object Senderb,イベント情報
    '' [戻値]なし
    ''----------------------------------------------------------------------
    Private Sub tssText_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tssText.ValueChanged

        ' Inverse of the load mapping, writing 0–5 from top-left to bottom-right. An alignment
        ' other than these six leaves the stored align code unchanged.
        If tssText.TextAlign = TextAlign.ALIGN_LEFT_TOP Then
            UnitDataN(innerUnitNo.ToString & ".align") = 0

        ElseIf tssText.TextAlign = TextAlign.ALIGN_CENTER_TOP Then
            UnitDataN(innerUnitNo.ToString & ".align") = 1

        ElseIf tssText.TextAlign = TextAlign.ALIGN_RIGHT_TOP Then
            UnitDataN(innerUnitNo.ToString & ".align") = 2

        ElseIf tssText.TextAlign = TextAlign.ALIGN_LEFT_BOTTOM Then
            UnitDataN(innerUnitNo.ToString & ".align") = 3

        ElseIf tssText.TextAlign = TextAlign.ALIGN_CENTER_BOTTOM Then
            UnitDataN(innerUnitNo.ToString & ".align") = 4

        ElseIf tssText.TextAlign = TextAlign.ALIGN_RIGHT_BOTTOM Then
            UnitDataN(innerUnitNo.ToString & ".align") = 5

        End If

        ' Each font flag is stored as exactly 1 or 0, which matches the load code's test for 1.0.
        If tssText.TextBold = True Then
            UnitDataN(innerUnitNo.ToString & ".bold") = 1
        Else
            UnitDataN(innerUnitNo.ToString & ".bold") = 0
        End If

        If tssText.TextItalic = True Then
            UnitDataN(innerUnitNo.ToString & ".italic") = 1
        Else
            UnitDataN(innerUnitNo.ToString & ".italic") = 0
        End If

        If tssText.TextUnderLine = True Then
            UnitDataN(innerUnitNo.ToString & ".underline") = 1
        Else
            UnitDataN(innerUnitNo.ToString & ".underline") = 0
        End If

        If tssText.TextStrikeOut = True Then
            UnitDataN(innerUnitNo.ToString & ".strikeout") = 1
        Else
            UnitDataN(innerUnitNo.ToString & ".strikeout") = 0
        End If

        ' Size, angle, colour kind and RGB are copied back as the control reports them.
        UnitDataN(innerUnitNo.ToString & ".size") = tssText.TextSize
        UnitDataN(innerUnitNo.ToString & ".angle") = tssText.TextAngle

        UnitDataN(innerUnitNo.ToString & ".colorKind") = tssText.TextColor
        UnitDataN(innerUnitNo.ToString & ".colorR") = tssText.ColorR
        UnitDataN(innerUnitNo.ToString & ".colorG") = tssText.ColorG
        UnitDataN(innerUnitNo.ToString & ".colorB") = tssText.ColorB

        ' **2003/06/02 色判定処理追加
        UnitDataS(innerUnitNo.ToString & ".colorStr") = tssText.JudgementString
        UnitDataN(innerUnitNo.ToString & ".colorLow") = tssText.LowJudgement
        UnitDataN(innerUnitNo.ToString & ".colorUpp") = tssText.UppJudgement

        tssText.JudgementValue = UnitDataN(innerUnitNo.ToString & ".colorValue")
        imgMain.Refresh()
    End Sub

#End Region

    ''' <summary>
    ''' Works like btnDetailF_Click but toggles tssText instead of displaySetF. Both handlers share
    ''' grpCond and _isEditDetail, and here too the caption must start in step with the panel's
    ''' visibility.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        If btnDetail.Text = GetText("DetailSet") Then
            btnDetail.Text = GetText("Return")
            grpCond.Visible = False
            _isEditDetail = 1
        Else
            btnDetail.Text = GetText("DetailSet")
            grpCond.Visible = True
            _isEditDetail = 0
        End If
        tssText.Visible = Not tssText.Visible
        If tssText.Visible = True Then
            tssText.BringToFront()
        End If
    End Sub

End Class
