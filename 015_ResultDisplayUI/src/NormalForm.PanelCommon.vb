' Handles the edit panels of a result-display unit's settings form: confirming or cancelling a
' panel, renaming the unit, display conditions, choosing a string source, and filling the figure
' and text panels. Every setting lives in UnitDataS or UnitDataN under a key built from
' innerUnitNo. Each handler writes to that store at once and refreshes imgMain so the preview
' redraws. StoreSettingData copies the unit's settings into storeData, and the Cancel handler
' calls RestoreSettingData to write that copy back, so a snapshot must be taken before editing
' starts. The isInitTextData flag mutes the string combo handlers while LoadStringInfoData refills
' them.
Imports ProcItemForm
Imports FZ_FormBase

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

#Region "共通属名"
    ''' <summary>
    ''' OK按钮个性操作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnPanelOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPanelSOK.Click, btnPanelFOK.Click
        ' The same handler serves the S and F panels, so the panel to close is found as the
        ' clicked button's parent rather than by name.
        Dim btn As FZ_CustomControl.ImageButton = CType(sender, FZ_CustomControl.ImageButton)
        btn.Parent.Visible = False
        pnlView.Visible = True
        pnlView.Enabled = True
        chkDispAll.Visible = False
        ' Puts the preview back on the SUBNO_REGIONFIGURE sub-number before the closed panel's
        ' layout is restored.
        Me.imgMain.subNo = SUBNO_REGIONFIGURE
        '面板复原
        RecoverPanelVisible(btn.Parent)

        ' Re-enables the form's own OK and Cancel, which LoadPanelProcUnit disables while a panel
        ' is open.
        btnOK.Enabled = True
        btnCancel.Enabled = True
        ' Confirming edits on the unit that is the current copy source drops that source:
        ' copyFromUnitNo becomes -1 and Paste stays disabled until a new copy is made.
        If Me.innerUnitNo = copyFromUnitNo Then
            copyFromUnitNo = -1
            Me.btnPaste.Enabled = False
        End If

        ' The list and both detail buttons are reset after the data is settled, so they show the
        ' confirmed values and the default "DetailSet" caption.
        Me.RefreshListView()
        Me.btnDetail.Text = Me.GetText("DetailSet")
        Me.btnDetailF.Text = Me.GetText("DetailSet")

        ' The OK path must redraw here itself, because only the Cancel path goes through
        ' RestoreSettingData, which does its own refresh.
        Me.imgMain.Refresh()

        ' Leaves edit mode. With _isEditDetail back at 0, the next LoadPanelUnitString always
        ' reloads through LoadPanelText.
        SetOperationDisabled(0)
        _isEditDetail = 0
        _isEdit = 0
    End Sub

    ''' <summary>
    ''' 取消按钮个性操作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnPanelCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPanelSCancel.Click, btnPanelFCancel.Click
        ' Mirrors the OK handler for the same panel pairs, but it skips the copy-source check and
        ' rolls the data back.
        Dim btn As FZ_CustomControl.ImageButton = CType(sender, FZ_CustomControl.ImageButton)
        btn.Parent.Visible = False
        pnlView.Visible = True
        pnlView.Enabled = True
        chkDispAll.Visible = False
        Me.imgMain.subNo = SUBNO_REGIONFIGURE
        '面板复原
        RecoverPanelVisible(btn.Parent)

        btnOK.Enabled = True
        btnCancel.Enabled = True
        ' Writes the storeData snapshot back into unit data and redraws imgMain. It must run
        ' before RefreshListView so the list shows the restored values, not the abandoned edits.
        RestoreSettingData()

        Me.RefreshListView()
        Me.btnDetail.Text = Me.GetText("DetailSet")
        Me.btnDetailF.Text = Me.GetText("DetailSet")
        '恢复按钮状态
        SetOperationDisabled(0)
        _isEditDetail = 0
        _isEdit = 0
    End Sub

    ''' <summary>
    ''' 标题栏改变操作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnPanelTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPanelSTitle.Click, btnPanelFTitle.Click
        ' An on-screen keyboard dialog edits the unit title, which is stored under "title"
        ' followed by the unit number, not the "<n>.field" pattern the other settings use.
        Dim key As New FZ_CustomControl.Keyboard
        Dim btn As FZ_CustomControl.ImageButton = CType(sender, FZ_CustomControl.ImageButton)
        Dim grpPanel As FZ_CustomControl.GroupPanel = CType(btn.Parent, FZ_CustomControl.GroupPanel)
        With key
            .MultiLine = False
            .MaxLength = 1000
            ' Preloads the current title so the user edits it rather than retyping it. Entry is
            ' limited to one line of at most 1000 characters.
            .TextString = UnitDataS("title" & Me.innerUnitNo.ToString)
            .Text = Me.GetText("TitleChange")
            ' Only OK writes the new text back. Any other result leaves the stored title
            ' unchanged.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                UnitDataS("title" & Me.innerUnitNo.ToString) = .TextString
            End If
            ' Disposed inside the With block because a form shown with ShowDialog is not disposed
            ' when it closes.
            .Dispose()
        End With
        ' The caption is rebuilt even after a cancelled dialog, as "<unit number>.<localized
        ' title>". For example, unit 3 gives "3." followed by the localized title.
        ' LoadPanelProcUnit uses the same format for pnlFigure.
        grpPanel.TitleText = Me.innerUnitNo.ToString & "." & FZ_FormBase.FZ_FormBase.GetLanguageString(UnitDataS("title" & Me.innerUnitNo.ToString))
        grpPanel.Refresh()
    End Sub

#End Region


#Region "DisplaySet"
    ''' <summary>
    ''' CheckedChanged also fires on the radio button being unchecked, so each handler writes only
    ''' when its own button becomes checked. dispType 0 disables both judge controls because that
    ''' mode uses no condition.
    ''' </summary>
    Private Sub rdoAlwaysDisp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAlwaysDisp.CheckedChanged
        If Me.rdoAlwaysDisp.Checked = True Then
            UnitDataN(Me.innerUnitNo.ToString & ".dispType") = 0
            clbJudgeDisp.Enabled = False
            limitJudge.Enabled = False
            imgMain.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' dispType 1 needs the judge expression and limits, so both controls are enabled.
    ''' </summary>
    Private Sub rdoOKDisp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoOKDisp.CheckedChanged
        If Me.rdoOKDisp.Checked = True Then
            UnitDataN(Me.innerUnitNo.ToString & ".dispType") = 1
            clbJudgeDisp.Enabled = True
            limitJudge.Enabled = True
            imgMain.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' dispType 2 also uses the judge expression and limits. It differs from 1 only in the stored
    ''' value.
    ''' </summary>
    Private Sub rdoNGDisp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNGDisp.CheckedChanged
        If Me.rdoNGDisp.Checked = True Then
            UnitDataN(Me.innerUnitNo.ToString & ".dispType") = 2
            clbJudgeDisp.Enabled = True
            limitJudge.Enabled = True
            imgMain.Refresh()
        End If
    End Sub

    Private Sub clbJudgeDisp_CalculateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbJudgeDisp.CalculateChanged
        ' Stores the expression text, then reads judgeDispVal back from unit data and shows it
        ' with four decimals, so 12.5 appears as "12.5000".
        UnitDataS(Me.innerUnitNo.ToString & ".judgeDispStr") = Me.clbJudgeDisp.CalculateStr
        Me.lblMeasVal.Text = Format(UnitDataN(Me.innerUnitNo.ToString & ".judgeDispVal"), "0.0000")
        imgMain.Refresh()
    End Sub

    Private Sub limitJudge_ValueChangedLow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles limitJudge.ValueChangedLow
        ' The lower and upper limits arrive as separate events, and each writes only its own key.
        UnitDataN(Me.innerUnitNo.ToString & ".judgeDispLow") = Me.limitJudge.LowValue
        imgMain.Refresh()
    End Sub
    Private Sub limitJudge_ValueChangedUpp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles limitJudge.ValueChangedUpp
        UnitDataN(Me.innerUnitNo.ToString & ".judgeDispUpp") = Me.limitJudge.UppValue
        imgMain.Refresh()
    End Sub

#End Region

#Region "Control"

    ''' <summary>
    ''' Copies every setting of the current unit into storeData. Strings come from UnitDataS and
    ''' numbers from UnitDataN. The field strIdent maps to the key "stringIdent". Any key added here
    ''' must also be added to RestoreSettingData, or Cancel will not undo it.
    ''' </summary>
    Private Sub StoreSettingData()
        storeData.title = UnitDataS("title" & Me.innerUnitNo.ToString)  'タイトル

        storeData.calcstr0 = UnitDataS(Me.innerUnitNo.ToString & ".calcstr0")
        storeData.calcstr1 = UnitDataS(Me.innerUnitNo.ToString & ".calcstr1")
        storeData.calcstr2 = UnitDataS(Me.innerUnitNo.ToString & ".calcstr2")
        storeData.calcstr3 = UnitDataS(Me.innerUnitNo.ToString & ".calcstr3")
        storeData.calcstr4 = UnitDataS(Me.innerUnitNo.ToString & ".calcstr4")
        storeData.calcstr5 = UnitDataS(Me.innerUnitNo.ToString & ".calcstr5")
        storeData.style = UnitDataN(Me.innerUnitNo.ToString & ".style")
        storeData.width = UnitDataN(Me.innerUnitNo.ToString & ".width")
        storeData.colorKind = UnitDataN(Me.innerUnitNo.ToString & ".colorKind")
        storeData.colorR = UnitDataN(Me.innerUnitNo.ToString & ".colorR")
        storeData.colorG = UnitDataN(Me.innerUnitNo.ToString & ".colorG")
        storeData.colorB = UnitDataN(Me.innerUnitNo.ToString & ".colorB")
        storeData.colorStr = UnitDataS(Me.innerUnitNo.ToString & ".colorStr")
        storeData.colorLow = UnitDataN(Me.innerUnitNo.ToString & ".colorLow")
        storeData.colorUpp = UnitDataN(Me.innerUnitNo.ToString & ".colorUpp")
        storeData.type = UnitDataN(Me.innerUnitNo.ToString & ".type")
        storeData.positionX = UnitDataN(Me.innerUnitNo.ToString & ".positionX")
        storeData.positionY = UnitDataN(Me.innerUnitNo.ToString & ".positionY")
        storeData.calcPositionX = UnitDataS(Me.innerUnitNo.ToString & ".calcPositionX")
        storeData.calcPositionY = UnitDataS(Me.innerUnitNo.ToString & ".calcPositionY")
        storeData.setString = UnitDataS(Me.innerUnitNo.ToString & ".setString")
        storeData.calcJudge = UnitDataS(Me.innerUnitNo.ToString & ".calcJudge")
        storeData.calcValue = UnitDataS(Me.innerUnitNo.ToString & ".calcValue")
        storeData.judgeLow = UnitDataN(Me.innerUnitNo.ToString & ".judgeLow")
        storeData.judgeUpp = UnitDataN(Me.innerUnitNo.ToString & ".judgeUpp")
        storeData.stringOK = UnitDataS(Me.innerUnitNo.ToString & ".stringOK")
        storeData.stringNG = UnitDataS(Me.innerUnitNo.ToString & ".stringNG")
        storeData.typeDate = UnitDataN(Me.innerUnitNo.ToString & ".typeDate")
        storeData.align = UnitDataN(Me.innerUnitNo.ToString & ".align")
        storeData.bold = UnitDataN(Me.innerUnitNo.ToString & ".bold")
        storeData.italic = UnitDataN(Me.innerUnitNo.ToString & ".italic")
        storeData.underline = UnitDataN(Me.innerUnitNo.ToString & ".underline")
        storeData.strikeout = UnitDataN(Me.innerUnitNo.ToString & ".strikeout")
        storeData.size = UnitDataN(Me.innerUnitNo.ToString & ".size")
        storeData.angle = UnitDataN(Me.innerUnitNo.ToString & ".angle")
        storeData.integerDigit = UnitDataN(Me.innerUnitNo.ToString & ".integerDigit")
        storeData.decimalDigit = UnitDataN(Me.innerUnitNo.ToString & ".decimalDigit")
        ' Figure data is not a single key. It is a block at address (innerUnitNo + 1) *
        ' DATABOUNDARY, read through GetUnitFigure into figtype and figure.
        Dim figtype As Integer
        Dim figSize As Integer
        Dim figure(0) As Integer
        GetUnitFigure((Me.innerUnitNo + 1) * DATABOUNDARY, figtype, figure)
        ' The low 16 bits of figure(0) are treated as a byte count and converted to 4-byte
        ' Integers, rounding up. A low word of 10 gives Ceiling(2.5) = 3 elements. The copy loop
        ' below assumes figure holds at least that many elements after the call.
        figSize = Math.Ceiling((figure(0) And 65535) / 4)
        ' With a byte count of 0, figSize is 0, ReDim (-1) makes an empty array, and the loop does
        ' not run.
        ReDim storeData.figure(figSize - 1)
        For i As Integer = 0 To figSize - 1
            storeData.figure(i) = figure(i)
        Next
        storeData.dispScale = UnitDataN(Me.innerUnitNo.ToString & ".dispScale")
        storeData.scaleInterval = UnitDataN(Me.innerUnitNo.ToString & ".scaleInterval")
        storeData.scaleLength = UnitDataN(Me.innerUnitNo.ToString & ".scaleLength")
        storeData.scaleUnit = UnitDataN(Me.innerUnitNo.ToString & ".scaleUnit")
        storeData.dispType = UnitDataN(Me.innerUnitNo.ToString & ".dispType")
        storeData.judgeDispStr = UnitDataS(Me.innerUnitNo.ToString & ".judgeDispStr")
        storeData.judgeDispLow = UnitDataN(Me.innerUnitNo.ToString & ".judgeDispLow")
        storeData.judgeDispUpp = UnitDataN(Me.innerUnitNo.ToString & ".judgeDispUpp")
        storeData.strUnitNo = UnitDataN(Me.innerUnitNo.ToString & ".strUnitNo")
        storeData.strIdent = UnitDataS(Me.innerUnitNo.ToString & ".stringIdent")
        storeData.strRange = UnitDataN(Me.innerUnitNo.ToString & ".strRange")
        storeData.strlenLow = UnitDataN(Me.innerUnitNo.ToString & ".strlenLow")
        storeData.strlenUpper = UnitDataN(Me.innerUnitNo.ToString & ".strlenUpper")
        storeData.unitNo = UnitDataN(Me.innerUnitNo.ToString & ".unitNo")
        storeData.subNo = UnitDataN(Me.innerUnitNo.ToString & ".subNo")
    End Sub

    ''' <summary>
    ''' Writes each field of storeData back under the same key it was read from, reversing
    ''' StoreSettingData.
    ''' </summary>
    Private Sub RestoreSettingData()
        UnitDataS("title" & Me.innerUnitNo.ToString) = storeData.title  'タイトル

        UnitDataS(Me.innerUnitNo.ToString & ".calcstr0") = storeData.calcstr0
        UnitDataS(Me.innerUnitNo.ToString & ".calcstr1") = storeData.calcstr1
        UnitDataS(Me.innerUnitNo.ToString & ".calcstr2") = storeData.calcstr2
        UnitDataS(Me.innerUnitNo.ToString & ".calcstr3") = storeData.calcstr3
        UnitDataS(Me.innerUnitNo.ToString & ".calcstr4") = storeData.calcstr4
        UnitDataS(Me.innerUnitNo.ToString & ".calcstr5") = storeData.calcstr5
        UnitDataN(Me.innerUnitNo.ToString & ".style") = storeData.style
        UnitDataN(Me.innerUnitNo.ToString & ".width") = storeData.width
        UnitDataN(Me.innerUnitNo.ToString & ".colorKind") = storeData.colorKind
        UnitDataN(Me.innerUnitNo.ToString & ".colorR") = storeData.colorR
        UnitDataN(Me.innerUnitNo.ToString & ".colorG") = storeData.colorG
        UnitDataN(Me.innerUnitNo.ToString & ".colorB") = storeData.colorB
        UnitDataS(Me.innerUnitNo.ToString & ".colorStr") = storeData.colorStr
        UnitDataN(Me.innerUnitNo.ToString & ".colorLow") = storeData.colorLow
        UnitDataN(Me.innerUnitNo.ToString & ".colorUpp") = storeData.colorUpp
        UnitDataN(Me.innerUnitNo.ToString & ".type") = storeData.type
        UnitDataN(Me.innerUnitNo.ToString & ".positionX") = storeData.positionX
        UnitDataN(Me.innerUnitNo.ToString & ".positionY") = storeData.positionY
        UnitDataS(Me.innerUnitNo.ToString & ".calcPositionX") = storeData.calcPositionX
        UnitDataS(Me.innerUnitNo.ToString & ".calcPositionY") = storeData.calcPositionY
        UnitDataS(Me.innerUnitNo.ToString & ".setString") = storeData.setString
        UnitDataS(Me.innerUnitNo.ToString & ".calcJudge") = storeData.calcJudge
        UnitDataS(Me.innerUnitNo.ToString & ".calcValue") = storeData.calcValue
        UnitDataN(Me.innerUnitNo.ToString & ".judgeLow") = storeData.judgeLow
        UnitDataN(Me.innerUnitNo.ToString & ".judgeUpp") = storeData.judgeUpp
        UnitDataS(Me.innerUnitNo.ToString & ".stringOK") = storeData.stringOK
        UnitDataS(Me.innerUnitNo.ToString & ".stringNG") = storeData.stringNG
        UnitDataN(Me.innerUnitNo.ToString & ".typeDate") = storeData.typeDate
        UnitDataN(Me.innerUnitNo.ToString & ".align") = storeData.align
        UnitDataN(Me.innerUnitNo.ToString & ".bold") = storeData.bold
        UnitDataN(Me.innerUnitNo.ToString & ".italic") = storeData.italic
        UnitDataN(Me.innerUnitNo.ToString & ".underline") = storeData.underline
        UnitDataN(Me.innerUnitNo.ToString & ".strikeout") = storeData.strikeout
        UnitDataN(Me.innerUnitNo.ToString & ".size") = storeData.size
        UnitDataN(Me.innerUnitNo.ToString & ".angle") = storeData.angle
        UnitDataN(Me.innerUnitNo.ToString & ".integerDigit") = storeData.integerDigit
        UnitDataN(Me.innerUnitNo.ToString & ".decimalDigit") = storeData.decimalDigit
        ' The saved figure array goes back to the same block address it was read from, so the
        ' figure is restored as one piece.
        SetUnitFigure((Me.innerUnitNo + 1) * DATABOUNDARY, storeData.figure)
        UnitDataN(Me.innerUnitNo.ToString & ".dispScale") = storeData.dispScale
        UnitDataN(Me.innerUnitNo.ToString & ".scaleInterval") = storeData.scaleInterval
        UnitDataN(Me.innerUnitNo.ToString & ".scaleLength") = storeData.scaleLength
        UnitDataN(Me.innerUnitNo.ToString & ".scaleUnit") = storeData.scaleUnit
        UnitDataN(Me.innerUnitNo.ToString & ".dispType") = storeData.dispType
        UnitDataS(Me.innerUnitNo.ToString & ".judgeDispStr") = storeData.judgeDispStr
        UnitDataN(Me.innerUnitNo.ToString & ".judgeDispLow") = storeData.judgeDispLow
        UnitDataN(Me.innerUnitNo.ToString & ".judgeDispUpp") = storeData.judgeDispUpp
        UnitDataN(Me.innerUnitNo.ToString & ".strUnitNo") = storeData.strUnitNo
        UnitDataS(Me.innerUnitNo.ToString & ".stringIdent") = storeData.strIdent
        UnitDataN(Me.innerUnitNo.ToString & ".strRange") = storeData.strRange
        UnitDataN(Me.innerUnitNo.ToString & ".strlenLow") = storeData.strlenLow
        UnitDataN(Me.innerUnitNo.ToString & ".strlenUpper") = storeData.strlenUpper
        UnitDataN(Me.innerUnitNo.ToString & ".unitNo") = storeData.unitNo
        UnitDataN(Me.innerUnitNo.ToString & ".subNo") = storeData.subNo
        ' Redraws once after all keys are restored, so the preview never shows a half-restored
        ' state.
        Me.imgMain.Refresh()
    End Sub

#End Region

#Region "Form"

    ''' <summary>
    ''' 读取ResultDisplay设定面板的信息
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadPanelUnitString()

        '左边面板设定
        lblS01.Text = GetText("ProcItem") & " :"
        ' Only the string-related controls stay visible on this text panel. The value, judge,
        ' number-format and process-item controls are hidden.
        lblS07.Text = GetText("DisplayString")
        chkStringCut.Text = GetText("DisplayRange")
        tssText.EnableColor = True

        clbValue.Visible = False
        clbJudge.Visible = False

        skString.Visible = False
        skStringOK.Visible = False
        skStringNG.Visible = False
        lbJudge.Visible = False

        lblS02.Visible = False '判定下限
        lblS03.Visible = False '判定上限
        lblS04.Visible = False '判定OK
        lblS05.Visible = False '判定NG
        lblS06.Visible = False '~

        cmbInteger.Visible = False
        cmbSmallNumber.Visible = False
        cmbDate.Visible = False

        clbProcItem.Visible = False

        ' Set before LoadStringInfoData refills the combos, so their change handlers exit early.
        ' LoadStringInfoData clears the flag when it finishes.
        isInitTextData = True   '初期化完了以外は、イベント発生を停止
        '文字列読込
        LoadStringInfoData()
        'テキスト読込
        If _isEditDetail = 0 Or _preIdent <> UnitDataS("ident" & Me.innerUnitNo.ToString) Then
            LoadPanelText()
        Else
            LoadPanelText2()
        End If
        ' The panel is shown only when _isUpdate is 0.
        If _isUpdate = 0 Then
            pnlText.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' strRange stores the check box as 1 or 0 and enables the length limits only while the box is
    ''' checked.
    ''' </summary>
    Private Sub chkStringCut_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStringCut.CheckStateChanged
        If chkStringCut.Checked = True Then
            lmtStringCut.Enabled = True
            UnitDataN(Me.innerUnitNo.ToString & ".strRange") = 1
        Else
            lmtStringCut.Enabled = False
            UnitDataN(Me.innerUnitNo.ToString & ".strRange") = 0
        End If
        Me.imgMain.Refresh()

    End Sub
    ''' <summary>
    ''' Each limit event writes only its own bound, strlenLow or strlenUpper.
    ''' </summary>
    Private Sub lmtStringCut_ValueChangedLow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lmtStringCut.ValueChangedLow
        UnitDataN(Me.innerUnitNo.ToString & ".strlenLow") = lmtStringCut.LowValue
        Me.imgMain.Refresh()

    End Sub
    Private Sub lmtStringCut_ValueChangedUpp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lmtStringCut.ValueChangedUpp
        UnitDataN(Me.innerUnitNo.ToString & ".strlenUpper") = lmtStringCut.UppValue
        Me.imgMain.Refresh()
    End Sub
    ''' <summary>
    ''' Ignores index changes raised while LoadStringInfoData is filling the combos.
    ''' </summary>
    Private Sub cmbStrUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStrUnit.SelectedIndexChanged
        If isInitTextData = True Then
            '初期化中の場合、実行しない
            Exit Sub
        End If
        ' Stores the selected unit as the string source, then rebuilds the string list for that
        ' unit.
        UnitDataN(Me.innerUnitNo.ToString & ".strUnitNo") = cmbStrUnit.ItemNo
        'データ更新
        LoadStringInfoData()
        '文字情報は[なし]状態に戻す
        cmbUnitString.SelectedIndex = 0
        Me.imgMain.Refresh()
    End Sub
    Private Sub cmbUnitString_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUnitString.SelectedIndexChanged
        If isInitTextData = True Then
            '初期化中の場合、実行しない
            Exit Sub
        End If
        ' Combo index and stringInfo row always match because rows are added in the same order as
        ' combo items. Column 1 holds the ident.
        UnitDataS(Me.innerUnitNo.ToString & ".stringIdent") = stringInfo(cmbUnitString.SelectedIndex, 1)
        Me.imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' Fills stringInfo (rows 0 to 63) and cmbUnitString. Row 0 is always the localized "None"
    ''' entry with an empty ident. The rest come from the "StringInfo" text of the unit chosen by
    ''' strUnitNo.
    ''' </summary>
    Private Sub LoadStringInfoData()
        Dim iFlag As Integer
        Dim textMain As IntPtr

        For iLoop As Integer = 0 To 63
            stringInfo(iLoop, 0) = Nothing
            stringInfo(iLoop, 1) = Nothing
        Next iLoop
        cmbUnitString.Items.Clear()
        stringInfo(0, 0) = Me.GetText("None")   '「なし」
        stringInfo(0, 1) = ""
        cmbUnitString.Items.Add(stringInfo(0, 0))
        ' A strUnitNo of -1 leaves only the "None" row.
        iFlag = UnitDataN(Me.innerUnitNo.ToString & ".strUnitNo")
        If iFlag <> -1 Then
            '［文字情報］単元名
            Dim unitIdent As String
            Dim arrString() As String
            unitIdent = FZ_FormBase.FZ_FormBase.GetUnitItemIdent(iFlag)
            ' The text data is opened by the unit's ident, read once and closed right away. The
            ' whole "StringInfo" entry is split into items on ";".
            textMain = FZ_FormBase.FZ_FormBase.OpenTextData(unitIdent, 0)
            arrString = FZ_FormBase.FZ_FormBase.GetText(textMain, "StringInfo").ToString.Split(";")   '分割，使用[;]
            FZ_FormBase.FZ_FormBase.CloseTextData(textMain)
            Dim iRow As Integer = 0
            For iLoop As Integer = 0 To arrString.Length - 1
                ' Items without a space are skipped, and iRow advances only for kept items. The
                ' last space separates display text from ident, so "Part No code1" shows "Part No"
                ' and stores ident "code1".
                If arrString(iLoop).Split(" ").Length >= 2 Then
                    iRow += 1
                    stringInfo(iRow, 0) = arrString(iLoop).Substring(0, arrString(iLoop).LastIndexOf(" "))    '表示用
                    stringInfo(iRow, 1) = arrString(iLoop).Substring(arrString(iLoop).LastIndexOf(" ") + 1)    'ident
                    cmbUnitString.Items.Add(stringInfo(iRow, 0))
                End If
            Next iLoop

        End If
        ' Selects the first row whose ident equals the stored stringIdent. An empty stored ident
        ' therefore matches the "None" row.
        For iLoop As Integer = 0 To 63
            If UnitDataS(Me.innerUnitNo.ToString & ".stringIdent") = stringInfo(iLoop, 1) Then
                cmbUnitString.SelectedItem = stringInfo(iLoop, 0)
                Exit For
            End If
        Next iLoop
        ' Marks loading as done, so later user changes to either combo are written to unit data.
        isInitTextData = False  '初期化完了
    End Sub

    ''' <summary>
    ''' 在图标显示面板显示自身单元信息
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadPanelProcUnit()

        ' Shows the figure panel with the same "<unit number>.<title>" caption the title dialog
        ' builds.
        lblProcName.Text = GetText("lblProcName")
        lblSubNo.Text = GetText("lblSubNo")
        UpdateImageSubNo()
        pnlFigure.TitleText = Me.innerUnitNo.ToString & "." & FZ_FormBase.FZ_FormBase.GetLanguageString(UnitDataS("title" & Me.innerUnitNo.ToString))
        lblSubNo.Visible = True
        lblProcName.Visible = True
        cmbUnitGraphic.Visible = True
        valSubNo.Visible = True
        '画面下のボタン（OK・Cancel）非表示
        btnOK.Enabled = False
        btnCancel.Enabled = False
        ' chkDispAll is offered unless _isUpdate is 1. The panel OK and Cancel handlers hide it
        ' again.
        If _isUpdate <> 1 Then
            chkDispAll.Visible = True
        End If
        ' Hides the figure-editing, scale and expression controls, leaving only the unit selector
        ' and sub-number.
        btnDetailF.Visible = False
        cmbDisplaySet.Visible = False
        pnlScale.Visible = False
        pnlFigCursor.Visible = False
        pnlFigEdit.Visible = False
        LabelEx13.Visible = False
        rbCalculateF.Visible = False
        rbNumericF.Visible = False
        txtValF6.Visible = False
        lblF6.Visible = False
        clbF6.Visible = False
        txtValF5.Visible = False
        lblF5.Visible = False
        clbF5.Visible = False
        displaySetF.Visible = False
        txtValF4.Visible = False
        lblF4.Visible = False
        clbF4.Visible = False
        txtValF3.Visible = False
        lblF3.Visible = False
        clbF3.Visible = False
        txtValF2.Visible = False
        lblF2.Visible = False
        clbF2.Visible = False
        txtValF1.Visible = False
        lblF1.Visible = False
        clbF1.Visible = False

        ' The unit list is rebuilt before ProcUnitDataLoad sets the panel's initial values.
        Me.RefreshCmbUnitGraphic()
        '单元设定画面初始值设定
        ProcUnitDataLoad()

        'ユニット画面表示
        If _isUpdate = 0 Then
            pnlFigure.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Lists every unit except those whose ident is a parallel, folder or ResultDisplay marker.
    ''' Because units are skipped, a combo index is not a unit index, and the unit number must be
    ''' read from the item text.
    ''' </summary>
    Private Sub RefreshCmbUnitGraphic()
        Dim unitCount As Integer = FZ_FormBase.FZ_FormBase.GetUnitCount
        Dim ident As String = ""

        cmbUnitGraphic.DropDownStyle = ComboBoxStyle.DropDownList
        cmbUnitGraphic.Items.Clear()
        For unitIndex As Integer = 0 To unitCount - 1
            ident = FZ_FormBase.FZ_FormBase.GetUnitItemIdent(unitIndex)
            If ident <> "Parallelize" And ident <> "ParallelizeTask" And ident <> "ParallelizeEnd" And ident <> "Folder" And ident <> "FolderEnd" And ident <> "ResultDisplay" Then
                ' Items read "<index>.<title>", and units that GetDisableUnit reports as disabled
                ' get a leading "*". For example, disabled unit 5 appears as "*5." followed by its
                ' title.
                If DisableUnit.GetDisableUnit(unitIndex) = 0 Then
                    cmbUnitGraphic.Items.Add(unitIndex.ToString & "." & FZ_FormBase.FZ_FormBase.GetUnitTitle(unitIndex))
                Else
                    cmbUnitGraphic.Items.Add("*" & unitIndex.ToString & "." & FZ_FormBase.FZ_FormBase.GetUnitTitle(unitIndex))
                End If
            End If
        Next
    End Sub

#End Region


End Class
