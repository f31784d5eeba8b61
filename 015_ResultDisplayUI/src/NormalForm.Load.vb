' Prepares this form when it loads: only the view panel is shown, the five editing panels are
' hidden, and paste starts disabled. It builds IdentArray, which pairs each display identifier
' with its localized name, and sets every caption and combo item through GetText. It attaches
' imgMain to the zoom and figure-setting controls. It then fills the list, sets bInit and selects
' the first row, so RefreshListView must leave at least one item in listDisplay.
Option Strict Off
Option Explicit On

Partial Public Class NormalForm
#Region "Windows フォーム デザイナで生成されたコード "
    Inherits ProcItemForm.ProcItemForm
#End Region

    '*****************************************************************************************
    '機能：フォームロード

    Private Sub NormalForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '-----<< 各設定 >>-----
        'イメージモニタ
        imgMain.magnification = -1

        pnlView.Visible = True
        pnlView.Enabled = True

        ' The figure, setting, edit, cursor and text panels all start hidden, so the view panel is
        ' the only one visible after load.
        pnlFigure.Visible = False
        pnlFigSetting.Visible = False
        pnlFigEdit.Visible = False
        pnlFigCursor.Visible = False
        pnlText.Visible = False

        btnPaste.Enabled = False

        'Identの作成
        'ｼｰｸｴﾝｼｬﾙ一覧から検索するため、内容とシーケンシャル表示順にする事
        IdentArray = New String(,) {{"DisplayBox", GetText("RectangleDisp")}, _
                                    {"DisplayLine", GetText("LineDisp")}, _
                                    {"DisplayCircle", GetText("CircumDisp")}, _
                                    {"DisplayEllipse", GetText("EllipseDisp")}, _
                                    {"DisplayArc", GetText("ArcDisp")}, _
                                    {"DisplayCursor", GetText("CursorDisp")}, _
                                    {"DisplayString", GetText("OpTextDisp")}, _
                                    {"DisplayValue", GetText("MessureDisp")}, _
                                    {"DisplayItem", GetText("ProcItemDisp")}, _
                                    {"DisplayJudge", GetText("TextDisp")}, _
                                    {"DisplayDate", GetText("TimeDisp")}, _
                                    {"DisplayCrossLine", GetText("CrossLineDisp")}, _
                                    {"DisplayUnitString", GetText("UnitString")}, _
                                    {"DisplayProcUnit", GetText("ProcUnitDisp")}, _
                                    {"", ""}}

        'リストヘッダテキストの設定
        clmTitle.Text = GetText("TitleName")
        ' Both list columns get localized headers, matching the title and item columns that
        ' RefreshListView fills below.
        clmItem.Text = GetText("ItemName")

        '各ボタンテキストの設定
        btnEdit.Text = GetText("Edit")          '「編集」
        ' btnClear is labelled with the "Delete" text, not a "Clear" text.
        btnAdd.Text = GetText("Add")            '「追加」
        btnClear.Text = GetText("Delete")       '「削除」
        btnPaste.Text = GetText("Paste")        '「貼付」
        btnCopy.Text = GetText("Copy")          '「複写」


        '掲示テキストの設定
        '図形編集モードラインラベル座標値の設定
        pnlView.TitleText = GetText("ResultDispView")
        ' lblF1 to lblF4 label the upper-left and lower-right X/Y coordinate fields of the figure
        ' editing panel.
        lblF1.Text = GetText("LUPosX")
        lblF2.Text = GetText("LUPosY")
        lblF3.Text = GetText("RDPosX")
        lblF4.Text = GetText("RDPosY")
        lblF5.Text = GetText("RDPosY")
        lblF6.Text = GetText("RDPosY")
        LabelEx12.Text = GetText("DispPos")
        LabelEx13.Text = GetText("DispPos")
        LabelEx14.Text = GetText("CentPos")
        rbNumericF.Text = GetText("NumReserved")
        rbCalculateF.Text = GetText("ExpressRes")
        btnPanelFEdit.Text = GetText("Edit")

        btnPanelFOK.Text = GetText("OK")
        btnPanelFCancel.Text = GetText("Cancel")
        btnPanelFTitle.Text = GetText("TitleChange")

        'ストリング編集エリア
        pnlFigure.TitleText = GetText("RectangleDisp")
        ' pnlFigure's title starts with the rectangle display name, the same name as the first
        ' IdentArray entry.
        skString.Caption = GetText("SetChar")
        lblTxtPosX.Text = GetText("CoordDisp")
        btnPanelSOK.Text = GetText("OK")
        btnPanelSCancel.Text = GetText("Cancel")
        btnPanelSTitle.Text = GetText("TitleChange")
        rbNumeric.Text = GetText("NumReserved")
        rbCalculate.Text = GetText("ExpressRes")

        'ストリング編集エリア
        lblS01.Text = GetText("SetChar") & " : "
        ' The OK and NG character labels and the captions of skStringOK and skStringNG use the
        ' same text keys, so each label matches its field.
        lblS03.Text = GetText("OKChar")
        lblS04.Text = GetText("NGChar")
        skStringOK.Caption = GetText("OKChar")
        skStringNG.Caption = GetText("NGChar")

        'ジャッジエリア
        lblS02.Text = GetText("JudgeCond")
        ' A fixed 80x20 size is set after the text, so a longer judge-condition text does not
        ' change the label's size.
        lblS02.Size = New Size(80, 20)

        '時刻編集
        cmbDate.Items.Clear()
        ' Item order sets the index meaning: 0 is month, day and HH:MM:SS; 1 drops the seconds; 2
        ' is HH:MM:SS; 3 is HH:MM.
        cmbDate.Items.Add(GetText("MDHMS"))                                                 '「月,日,HH:MM:SS」
        cmbDate.Items.Add(GetText("MDHM"))                                                  '「月,日,HH:MM」
        cmbDate.Items.Add(GetText("HMS"))                                                   '「HH:MM:SS」
        cmbDate.Items.Add(GetText("HM"))                                                    '「HH:MM」
        btnDetail.Text = GetText("DetailSet")                                               '「詳細設定」
        pnlText.TitleText = GetText("OpTextDisp")                                           '「文字」
        btnOK.Text = GetText("OK")                                                          '「ＯＫ」
        btnCancel.Text = GetText("Cancel")                                                  '「キャンセル」
        tabDisplay.Text = GetText("ResultDisp")                                             '「結果表示」
        clbValue.Caption = GetText("Messure")                                               '「測定値」
        clbJudge.Caption = GetText("JudgEequation")                                         '「判定式」
        chkDispAll.Text = GetText("DispAll")                                                '「全測定設定」
        clbJudgeDisp.Caption = GetText("JudgEequation")                                     '「判定式」
        btnDetailF.Text = GetText("DetailSet")                                              '「詳細設定」
        'コンボボックスのリストを設定(数式とステップ毎)
        cmbDisplaySet.Items.Clear()
        ' Indexes 0 to 2 are numeric reservation, expression reservation and camera center, in
        ' that order.
        cmbDisplaySet.Items.Add(GetText("NumReserved"))                                     '「数値予約」
        cmbDisplaySet.Items.Add(GetText("ExpressRes"))                                      '「数式予約」
        cmbDisplaySet.Items.Add(GetText("cameraCenter"))

        'ポップアップメニュー初期化
        tsbNormal.TabControl = tcNormal

        '---< ｱｲﾃﾑ設定>---
        ' 用のユニットを設定
        imgMain.unitNo = unitNo
        ' 用のコントロールを設定
        zoomMain.ImageWindow = imgMain
        ' The zoom control and the figure-setting control both use imgMain, so they work on the
        ' same unit and subNo set on it here.
        figsetSetting.ImageWindow = imgMain

        'Figureを扱うSubNo
        imgMain.subNo = SUBNO_REGIONFIGURE

        'DropDownListに変更
        cmbUnitString.DropDownStyle = ComboBoxStyle.DropDownList
        ' The DropDownList style blocks typed text, so each of these combos can only hold one of
        ' its listed items.
        cmbSmallNumber.DropDownStyle = ComboBoxStyle.DropDownList
        cmbInteger.DropDownStyle = ComboBoxStyle.DropDownList
        cmbDate.DropDownStyle = ComboBoxStyle.DropDownList
        cmbDisplaySet.DropDownStyle = ComboBoxStyle.DropDownList

        'リスト内容を設定
        RefreshListView()

        ' bInit becomes True only after RefreshListView has filled the list, so code that checks
        ' it sees False while the list is being filled.
        bInit = True

        'アイテムをリストの一番上にする
        listDisplay.Items(0).Selected = True

        '不可視の設定
        figsetSetting.ExclusionMode = False

    End Sub

End Class
