' Handles the position-entry tab of the form. It keeps four reference points and four measurement
' points consistent across three places: the unit data read and written through
' UnitDataN/UnitDataS, the two list views lvReferencePos and lvMeasurePos, and the two polygons
' referenceFigure and measureFigure drawn over imgMain. Edits arrive by three paths: dragging
' polygon handles (MouseDown, then MouseMove, then MouseUp, sharing mouseFlag and oldPoint),
' typing into the numeric boxes (routed to refPosChange/measPosChange), and switching the setting
' method through cmbSettingMethod and the radio buttons (rbRefPosChange/rbMeasPosChange). Drawing
' and mouse editing act only while tcNormal's first tab is selected and refEdit/measEdit equals 2.
' Handlers that change the setting method do nothing while _updateFlag is 1.
Imports System.Math

Imports FZ_CustomControl

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

#Region "定数"
    ' 定数定義
    ''' <summary>
    ''' chkConvDisp switches imgMain.subNo between these: SUBNO_OUTPUTIMG shows the corrected image
    ''' and SUBNO_COMMON the input.
    ''' </summary>
    Private Const SUBNO_COMMON As Integer = 10000, _
                  SUBNO_OUTPUTIMG As Integer = 40000

#End Region

#Region "変数"

    ' 排他処理用

#End Region

#Region "コントロール"

#End Region

#Region "標準　SetUIDataの結果を表示に反映"

    ''' <summary>
    ''' 測定位置点リスト用初期化関数
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitMeasPosListView()
        ' ListView.Clear removes the columns as well as the items, so both columns are added again
        ' before the rows are rebuilt.
        With lvMeasurePos
            .Clear()

            ' View プロパティに Details を設定し、Items が列を表示するようにする
            .View = View.Details

            ' カラムヘッダの追加
            .Columns.Add(GetText("ListColumn0"), 70, HorizontalAlignment.Center)
            .Columns.Add(GetText("ListColumn1"), 220, HorizontalAlignment.Left)

            ' 行全体を選択する
            .FullRowSelect = True
        End With

        ' When measPosSetMethod is 0 while the combo is on index 1 and checkPointDist(1) returns
        ' True, the four measurement points are reset to the square (100,100), (100,300),
        ' (300,300), (300,100) before anything is displayed.
        Dim cmbMethod As ComboBoxEx = cmbSettingMethod
        If UnitDataN("measPosSetMethod") = 0 And _
           cmbMethod.SelectedIndex = 1 Then
            If True = checkPointDist(1) Then
                ' データ設定値の重なりをあらかじめ回避
                UnitDataS("setDataMeasX0") = "100.0000"
                UnitDataS("setDataMeasY0") = "100.0000"
                UnitDataS("setDataMeasX1") = "100.0000"
                UnitDataS("setDataMeasY1") = "300.0000"
                UnitDataS("setDataMeasX2") = "300.0000"
                UnitDataS("setDataMeasY2") = "300.0000"
                UnitDataS("setDataMeasX3") = "300.0000"
                UnitDataS("setDataMeasY3") = "100.0000"
            End If
        End If

        ' 設定された測定位置をListビューに表示
        Dim i As Integer
        ' Builds one row per point in point order, so row i stays point i; later code addresses
        ' rows as Items(i) and Items(FocusedItem.Index) and relies on this.
        For i = 0 To MAX_POINT_NUM - 1
            Dim lvi As New System.Windows.Forms.ListViewItem(position(i))
            lvi.SubItems.Add("")
            lvMeasurePos.Items.Add(lvi)

            Dim measPosStrX As String = UnitDataS("setDataMeasX" & i)
            Dim measPosStrY As String = UnitDataS("setDataMeasY" & i)
            ' In the same mode as above, the row shows the computed getValueDataMeas values
            ' instead of the stored strings. It first writes 2 and then 3 to convExpToVal, the
            ' same order rbMeasPosChange uses. Int(v + 0.5) rounds to the nearest integer with
            ' halves going up: 149.5 gives 150 and 149.4 gives 149.
            If UnitDataN("measPosSetMethod") = 0 And _
               cmbMethod.SelectedIndex = 1 Then
                UnitDataN("convExpToVal") = 2
                UnitDataN("convExpToVal") = 3
                measPosStrX = Int(UnitDataN("getValueDataMeasX" & i) + 0.5).ToString
                measPosStrY = Int(UnitDataN("getValueDataMeasY" & i) + 0.5).ToString
            End If

            ' The "x,y" text format is what rbMeasPosO_CheckedChanged later splits on the comma.
            lvMeasurePos.Items(i).SubItems(1).Text = _
              measPosStrX & "," & _
              measPosStrY
        Next

        ' 更新フラグONのときに選択位置を戻す
        If _updateFlag = 1 Then
            ' When _updateFlag is 1, the previously selected row _selectedindex is restored, so
            ' that value must be in 0..MAX_POINT_NUM-1. Focusing it also makes it the FocusedItem
            ' that measPosChange edits.
            lvMeasurePos.Items(_selectedindex).Focused = True
            lvMeasurePos.Items(_selectedindex).Selected = True
            lvMeasurePos.Focus()
        End If
    End Sub

    ''' <summary>
    ''' 設定方法選択コンボボックス変更イベント処理関数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbSettingMethod_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSettingMethod.SelectedIndexChanged
        ' On index 1, both groups are enabled, and any side whose method is 0 has its values
        ' recomputed and redrawn through rbRefPosChange/rbMeasPosChange.
        If cmbSettingMethod.SelectedIndex = 1 Then
            grpReferencePosition.Enabled = True
            grpMeasPosition.Enabled = True
            If UnitDataN("refPosSetMethod") = 0 Then
                rbRefPosChange()
            End If
            If UnitDataN("measPosSetMethod") = 0 Then
                rbMeasPosChange()
            End If
        Else
            ' Checking the O buttons here raises their CheckedChanged handlers. Those handlers act
            ' only when the combo index is 1, so the lists are not rewritten by them on this path.
            rbRefPosO.Checked = True
            rbMeasPosO.Checked = True
            grpReferencePosition.Enabled = False
            grpMeasPosition.Enabled = False

            ' Both lists are restored from the stored setData strings, so they show the raw stored
            ' text rather than computed values.
            Dim i As Integer
            For i = 0 To MAX_POINT_NUM - 1
                lvReferencePos.Items(i).SubItems(1).Text = _
                  UnitDataS("setDataRefX" & i) & "," & _
                  UnitDataS("setDataRefY" & i)
            Next
            For i = 0 To MAX_POINT_NUM - 1
                lvMeasurePos.Items(i).SubItems(1).Text = _
                  UnitDataS("setDataMeasX" & i) & "," & _
                  UnitDataS("setDataMeasY" & i)
            Next
        End If

        Dim checkCount As Integer = UnitDataN("testProc")
        ' Repaints the image so the drawn polygons follow the new state.
        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' 参照点座標指定法ラジオボタン変更イベント処理関数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rbRefPos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRefPosF.CheckedChanged
        ' Acts only when F becomes checked. _noupdateFlag is held at 1 while the confirmation
        ' dialog and the resulting changes run, and it is set back to 0 on both the OK and the
        ' Cancel path.
        If _updateFlag <> 1 Then
            If rbRefPosF.Checked Then
                _noupdateFlag = 1

                If MessageDialog.Show(GetText("MsgChangeExpression"), GetText("MsgChangeExpressionTitle"), MessageBoxButtons.OKCancel) = System.Windows.Forms.DialogResult.OK Then
                    ' On OK, F's value is stored and the reference points are recomputed and
                    ' redrawn by rbRefPosChange.
                    UnitDataS("refPosSetMethod") = rbRefPosF.Value
                    rbRefPosChange()
                Else
                    rbRefPosF.Checked = False
                    ' On Cancel, O is re-checked with its handler detached, so the ".0000"
                    ' rewriting in rbRefPosO_CheckedChanged does not run. O's value is then stored
                    ' directly instead.
                    RemoveHandler rbRefPosO.CheckedChanged, AddressOf rbRefPosO_CheckedChanged
                    rbRefPosO.Checked = True
                    AddHandler rbRefPosO.CheckedChanged, AddressOf rbRefPosO_CheckedChanged

                    UnitDataS("refPosSetMethod") = rbRefPosO.Value
                    ' フォーカスを直接設定
                    rbRefPosO.Focus()

                End If

                _noupdateFlag = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' 測定位置座標指定法ラジオボタン変更イベント処理関数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rbMeasPos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMeasPosF.CheckedChanged
        ' Same confirmation flow as rbRefPos_CheckedChanged, applied to the measurement points and
        ' their O/F buttons.
        If _updateFlag <> 1 Then
            If rbMeasPosF.Checked Then
                _noupdateFlag = 1

                If MessageDialog.Show(GetText("MsgChangeExpression"), GetText("MsgChangeExpressionTitle"), MessageBoxButtons.OKCancel) = System.Windows.Forms.DialogResult.OK Then

                    UnitDataS("measPosSetMethod") = rbMeasPosF.Value
                    rbMeasPosChange()
                Else
                    rbMeasPosF.Checked = False
                    ' The handler is detached so that re-checking O on Cancel does not append
                    ' ".0000" to the measurement list entries.
                    RemoveHandler rbMeasPosO.CheckedChanged, AddressOf rbMeasPosO_CheckedChanged
                    rbMeasPosO.Checked = True
                    AddHandler rbMeasPosO.CheckedChanged, AddressOf rbMeasPosO_CheckedChanged

                    UnitDataS("measPosSetMethod") = rbMeasPosO.Value
                    ' フォーカスを直接設定
                    rbMeasPosO.Focus()
                End If

                _noupdateFlag = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' 画面表示イベント処理関数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub imgMain_DisplayUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgMain.DisplayUpdate
        If tcNormal.SelectedIndex <> 0 Then Exit Sub

        ' Each figure is drawn when its display flag is 1 or while it is being edited. Its handles
        ' are drawn only while it is being edited and no drag is in progress.
        If 1.0 = UnitDataN("referenceDisp") Or 2 = refEdit Then
            imgMain.DrawFigure(referenceFigure)
            If 2 = refEdit And Not mouseFlag Then
                imgMain.DrawFigureHandle(referenceFigure)
            End If
        End If

        If 1.0 = UnitDataN("measureDisp") Or 2 = measEdit Then
            imgMain.DrawFigure(measureFigure)
            If 2 = measEdit And Not mouseFlag Then
                imgMain.DrawFigureHandle(measureFigure)
            End If
        End If
    End Sub

    ''' <summary>
    ''' マウス押下イベント処理関数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub imgMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgMain.MouseDown
        If tcNormal.SelectedIndex <> 0 Then Exit Sub

        ' Converts the click from control coordinates with GetLawPoint. oldPoint is the starting
        ' point that MouseMove measures each drag step from.
        oldPoint = imgMain.GetLawPoint(e.X, e.Y)

        Dim i As Integer
        If 2 = refEdit Then
            ' 参照点
            referenceFigure.Selected = True
            ' mouseFlag becomes the result of ClickHandle and decides whether MouseMove drags the
            ' figure.
            mouseFlag = referenceFigure.ClickHandle(oldPoint, imgMain.GetMagnification)
            ' If the polygon no longer has 4 vertices, it is rebuilt from the stored
            ' referenceX/referenceY values, and the drag is cancelled along with the selection.
            If 4 <> referenceFigure.Polygon.PCount Then
                referenceFigure.Polygon.PCount = 4
                For i = 0 To MAX_POINT_NUM - 1
                    referenceFigure.Polygon.x(i) = UnitDataN("referenceX" & i)
                    referenceFigure.Polygon.y(i) = UnitDataN("referenceY" & i)
                Next i
                mouseFlag = False
                referenceFigure.Selected = False
            End If
        End If
        ' The measurement figure is handled after the reference figure. If both are in edit mode,
        ' mouseFlag ends up holding the measurement figure's hit result.
        If 2 = measEdit Then
            ' 測定点
            measureFigure.Selected = True
            mouseFlag = measureFigure.ClickHandle(oldPoint, imgMain.GetMagnification)
            If 4 <> measureFigure.Polygon.PCount Then
                measureFigure.Polygon.PCount = 4
                For i = 0 To MAX_POINT_NUM - 1
                    measureFigure.Polygon.x(i) = UnitDataN("measureX" & i)
                    measureFigure.Polygon.y(i) = UnitDataN("measureY" & i)
                Next i
                mouseFlag = False
                measureFigure.Selected = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' マウス移動イベント処理関数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub imgMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgMain.MouseMove
        If tcNormal.SelectedIndex <> 0 Then Exit Sub

        ' Without a handle hit from MouseDown, mouse movement changes nothing.
        If False = mouseFlag Then Exit Sub

        If 2 = refEdit Then
            Dim mousePoint As Point = imgMain.GetLawPoint(e.X, e.Y)
            ' MoveFigure receives the previous and current positions. oldPoint is then advanced so
            ' the next event covers only the motion since this one.
            referenceFigure.MoveFigure(oldPoint, mousePoint)
            oldPoint = mousePoint
        End If
        If 2 = measEdit Then
            Dim mousePoint As Point = imgMain.GetLawPoint(e.X, e.Y)
            measureFigure.MoveFigure(oldPoint, mousePoint)
            oldPoint = mousePoint
        End If

        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' マウスアップイベント処理関数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub imgMain_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgMain.MouseUp
        If tcNormal.SelectedIndex <> 0 Then Exit Sub

        Dim i, checkCount As Integer

        If 2 = refEdit Then
            ' FixFigure finalises the drag at the current magnification. The vertex count is
            ' checked afterwards, and a figure that is not a quadrilateral is restored from unit
            ' data rather than saved.
            referenceFigure.FixFigure(imgMain.GetMagnification)
            If 4 <> referenceFigure.Polygon.PCount Then
                referenceFigure.Polygon.PCount = 4
                For i = 0 To MAX_POINT_NUM - 1
                    referenceFigure.Polygon.x(i) = UnitDataN("referenceX" & i)
                    referenceFigure.Polygon.y(i) = UnitDataN("referenceY" & i)
                Next i
                mouseFlag = False
                referenceFigure.Selected = False
            Else
                ' A valid figure is written back to the setData strings and the list text. Every
                ' row is deselected so that only the row of the grabbed vertex is selected
                ' afterwards.
                For i = 0 To MAX_POINT_NUM - 1
                    UnitDataS("setDataRefX" & i) = referenceFigure.Polygon.x(i).ToString()
                    UnitDataS("setDataRefY" & i) = referenceFigure.Polygon.y(i).ToString()
                    lvReferencePos.Items(i).SubItems(1).Text = _
                      referenceFigure.Polygon.x(i).ToString() & "," & _
                      referenceFigure.Polygon.y(i).ToString()
                    lvReferencePos.Items(i).Selected = False
                Next i
                checkCount = UnitDataN("testProc")
                ' Focusing the row of the vertex that was moved makes it the FocusedItem, so later
                ' edits in the numeric boxes apply to that same vertex through refPosChange.
                lvReferencePos.Items(referenceFigure.Polygon.selectedPoint).Focused = True
                lvReferencePos.Items(referenceFigure.Polygon.selectedPoint).Selected = True
                lvReferencePos.Focus()
            End If
        End If

        If 2 = measEdit Then
            measureFigure.FixFigure(imgMain.GetMagnification)
            If 4 <> measureFigure.Polygon.PCount Then
                measureFigure.Polygon.PCount = 4
                For i = 0 To MAX_POINT_NUM - 1
                    measureFigure.Polygon.x(i) = UnitDataN("measureX" & i)
                    measureFigure.Polygon.y(i) = UnitDataN("measureY" & i)
                Next i
                mouseFlag = False
                measureFigure.Selected = False
            Else
                ' Same write-back as for the reference figure: stored strings and list text take
                ' the new vertices, and the grabbed vertex's row becomes selected and focused.
                For i = 0 To MAX_POINT_NUM - 1
                    UnitDataS("setDataMeasX" & i) = measureFigure.Polygon.x(i).ToString()
                    UnitDataS("setDataMeasY" & i) = measureFigure.Polygon.y(i).ToString()
                    lvMeasurePos.Items(i).SubItems(1).Text = _
                      measureFigure.Polygon.x(i).ToString() & "," & _
                      measureFigure.Polygon.y(i).ToString()
                    lvMeasurePos.Items(i).Selected = False
                Next i
                checkCount = UnitDataN("testProc")
                lvMeasurePos.Items(measureFigure.Polygon.selectedPoint).Focused = True
                lvMeasurePos.Items(measureFigure.Polygon.selectedPoint).Selected = True
                lvMeasurePos.Focus()
            End If
        End If

        ' Ends any drag on release, whichever branches ran.
        mouseFlag = False
    End Sub

    ''' <summary>
    ''' 参照点描画色設定コンボボックス変更イベント処理関数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbRefDispColor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRefDispColor.SelectedIndexChanged
        ' Maps the stored colour index to a pen colour: 0 black, 1 white, 2 red, 3 green, 4 blue.
        ' Any other value leaves the figure's colour unchanged.
        Select Case CInt(UnitDataN("referenceDispColor"))
            Case 0 : referenceFigure.Color = Color.Black
            Case 1 : referenceFigure.Color = Color.White
            Case 2 : referenceFigure.Color = Color.Red
            Case 3 : referenceFigure.Color = Color.Green
            Case 4 : referenceFigure.Color = Color.Blue
        End Select
        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' 測定点描画色設定コンボボックス変更イベント処理関数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbMeasDispColor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMeasDispColor.SelectedIndexChanged
        Select Case CInt(UnitDataN("measureDispColor"))
            Case 0 : measureFigure.Color = Color.Black
            Case 1 : measureFigure.Color = Color.White
            Case 2 : measureFigure.Color = Color.Red
            Case 3 : measureFigure.Color = Color.Green
            Case 4 : measureFigure.Color = Color.Blue
        End Select
        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' 参照点X座標テキストボックスフォーカスロスト
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbRefPosX_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbRefPosX.LostFocus
        ' Repaints on focus loss so the image reflects the value just entered.
        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' モデル連動ユニット登録チェック
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CheckModelRegister()
        ' noMatch ends True when the figure data in figsetSetting agrees with the data from
        ' GetUnitFigure(0, …), and False otherwise.
        Dim noMatch As Boolean
        Dim buffer, data(), dataMax As Integer

        Dim noData(0) As Integer
        figsetSetting.GetFigureData(noData)

        data = New Integer(0) {}
        GetUnitFigure(0, buffer, data)

        noMatch = True
        ' The low 16 bits of the first element are taken as a count, and the two counts must agree
        ' before the elements are compared. For example, a count of 10 compares Ceiling(10/4) = 3
        ' elements, indices 0 to 2.
        dataMax = noData(0) And &HFFFF
        If dataMax = (data(0) And &HFFFF) Then
            Dim i As Integer
            For i = 0 To CInt(Ceiling(dataMax / 4)) - 1
                If noData(i) <> data(i) Then
                    noMatch = False
                    Exit For
                End If
            Next i
        Else
            noMatch = False
        End If

        ' On any difference, the control is overwritten with the unit's data and the user is shown
        ' Message1.
        If noMatch = False Then
            figsetSetting.SetFigureData(data)
            MessageDialog.Show(GetText("Message1"), GetText("MsgboxTitle"), MessageBoxButtons.OK)
        End If
    End Sub

    ''' <summary>
    ''' モデル登録値変更イベント処理関数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub figsetSetting_FigureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles figsetSetting.FigureChanged
        ' Every figure change is checked against the unit's registered data first.
        CheckModelRegister()
        Dim checkCount As Integer = UnitDataN("testProc")
    End Sub

    ''' <summary>
    ''' 参照点座標指定法ラジオボタン（.0000）変更イベント処理関数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rbRefPosO_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRefPosO.CheckedChanged
        If _updateFlag <> 1 Then
            ' Acts only when O becomes checked in combo mode 1. Each row's "x,y" text gets ".0000"
            ' appended to both parts, and the same strings are stored. For example, the integers
            ' "150,300" written by rbRefPosChange become "150.0000,300.0000".
            If rbRefPosO.Checked And cmbSettingMethod.SelectedIndex = 1 Then
                UnitDataS("refPosSetMethod") = rbRefPosO.Value

                Dim i As Integer
                Dim refPosStr(1) As String
                Dim separator As Char = ","

                For i = 0 To MAX_POINT_NUM - 1
                    refPosStr = lvReferencePos.Items(i).SubItems(1).Text.Split(separator)
                    lvReferencePos.Items(i).SubItems(1).Text = refPosStr(0) & ".0000," & refPosStr(1) & ".0000"

                    UnitDataS("setDataRefX" & i) = refPosStr(0) & ".0000"
                    UnitDataS("setDataRefY" & i) = refPosStr(1) & ".0000"
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' 測定位置座標指定法ラジオボタン（.0000）変更イベント処理関数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rbMeasPosO_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMeasPosO.CheckedChanged
        If _updateFlag <> 1 Then
            ' Same rewrite as rbRefPosO_CheckedChanged, applied to the measurement list and the
            ' setDataMeas keys.
            If rbMeasPosO.Checked And cmbSettingMethod.SelectedIndex = 1 Then
                UnitDataS("measPosSetMethod") = rbMeasPosO.Value

                Dim i As Integer
                Dim measPosStr(1) As String
                Dim separator As Char = ","

                For i = 0 To MAX_POINT_NUM - 1
                    measPosStr = lvMeasurePos.Items(i).SubItems(1).Text.Split(separator)
                    lvMeasurePos.Items(i).SubItems(1).Text = measPosStr(0) & ".0000," & measPosStr(1) & ".0000"

                    UnitDataS("setDataMeasX" & i) = measPosStr(0) & ".0000"
                    UnitDataS("setDataMeasY" & i) = measPosStr(1) & ".0000"
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' 参照点座標X値設定テキストボックス　フォーカスロスト
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub valRefPosX_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles valRefPosX.LostFocus
        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' 参照点座標X値設定テキストボックス　テキスト変更
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub valRefPosX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles valRefPosX.ValueChanged
        ' Direction 0 tells refPosChange to refresh only the polygon's x for the focused vertex;
        ' the Y box passes 1.
        refPosChange("setDataRefX", valRefPosX.Value.ToString, 0)
    End Sub

    ''' <summary>
    ''' 参照点座標Y値設定テキストボックス　フォーカスロスト
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub valRefPosY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles valRefPosY.LostFocus
        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' 参照点座標Y値設定テキストボックス　テキスト変更
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub valRefPosY_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles valRefPosY.ValueChanged
        refPosChange("setDataRefY", valRefPosY.Value.ToString, 1)
    End Sub

    ''' <summary>
    ''' 測定位置座標X値設定テキストボックス　フォーカスロスト
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub valMeasPosX_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles valMeasPosX.LostFocus
        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' 測定位置座標X値設定テキストボックス　テキスト変更
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub valMeasPosX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles valMeasPosX.ValueChanged
        measPosChange("setDataMeasX", valMeasPosX.Value.ToString, 0)
    End Sub

    ''' <summary>
    ''' 測定位置座標Y値設定テキストボックス　フォーカスロスト
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub valMeasPosY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles valMeasPosY.LostFocus
        imgMain.Refresh()
    End Sub

    ''' <summary>
    ''' 測定位置座標Y値設定テキストボックス　テキスト変更
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub valMeasPosY_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles valMeasPosY.ValueChanged
        measPosChange("setDataMeasY", valMeasPosY.Value.ToString, 1)
    End Sub

    ''' <summary>
    ''' 参照点リストビュー　値変化処理関数
    ''' </summary>
    ''' <param name="refPosIdent"></param>
    ''' <param name="refPosStr"></param>
    ''' <remarks></remarks>
    Private Sub refPosChange(ByVal refPosIdent As String, ByVal refPosStr As String, ByVal direction As Integer)
        Dim index As Integer
        Dim checkCount As Integer

        ' With no selected row there is no vertex to edit, so the typed value is discarded.
        If lvReferencePos.SelectedIndices.Count = 0 Then
            Exit Sub
        End If

        ' The target point comes from FocusedItem, which MouseUp and InitMeasPosListView set
        ' together with the selection.
        index = lvReferencePos.FocusedItem.Index

        UnitDataS(refPosIdent & index.ToString) = refPosStr

        ' With O checked, the row shows the stored strings. Otherwise it shows getValueData
        ' truncated by Int, so 149.7 displays as 149 here, while rbRefPosChange rounds the same
        ' value to 150.
        If rbRefPosO.Checked Then
            lvReferencePos.Items(index).SubItems(1).Text = _
              UnitDataS("setDataRefX" & index.ToString) & "," & _
              UnitDataS("setDataRefY" & index.ToString)
        Else
            lvReferencePos.Items(index).SubItems(1).Text = _
              Int(UnitDataN("getValueDataRefX" & index.ToString)).ToString & "," & _
              Int(UnitDataN("getValueDataRefY" & index.ToString)).ToString

        End If

        checkCount = UnitDataN("testProc")

        ' Only the axis that changed is copied from referenceX/referenceY into the polygon, so the
        ' other coordinate of the vertex keeps its drawn value.
        If direction = 0 Then
            referenceFigure.Polygon.x(index) = UnitDataN("referenceX" & index)
        ElseIf direction = 1 Then
            referenceFigure.Polygon.y(index) = UnitDataN("referenceY" & index)
        End If
    End Sub

    ''' <summary>
    ''' 測定位置リストビュー　値変化処理関数
    ''' </summary>
    ''' <param name="measPosIdent"></param>
    ''' <param name="measPosStr"></param>
    ''' <remarks></remarks>
    Private Sub measPosChange(ByVal measPosIdent As String, ByVal measPosStr As String, ByVal direction As Integer)
        Dim index As Integer
        Dim checkCount As Integer

        If lvMeasurePos.SelectedIndices.Count = 0 Then
            Exit Sub
        End If

        ' The index comes from the focused row, as in refPosChange, so the measurement boxes edit
        ' whichever row MouseUp or the list last focused.
        index = lvMeasurePos.FocusedItem.Index

        UnitDataS(measPosIdent & index.ToString) = measPosStr

        If rbMeasPosO.Checked Then
            lvMeasurePos.Items(index).SubItems(1).Text = _
              UnitDataS("setDataMeasX" & index.ToString) & "," & _
              UnitDataS("setDataMeasY" & index.ToString)
        Else
            lvMeasurePos.Items(index).SubItems(1).Text = _
              Int(UnitDataN("getValueDataMeasX" & index.ToString)).ToString & "," & _
              Int(UnitDataN("getValueDataMeasY" & index.ToString)).ToString
        End If

        checkCount = UnitDataN("testProc")

        ' Direction 0 updates the vertex's x and 1 its y. Any other value leaves the polygon
        ' unchanged.
        If direction = 0 Then
            measureFigure.Polygon.x(index) = UnitDataN("measureX" & index)
        ElseIf direction = 1 Then
            measureFigure.Polygon.y(index) = UnitDataN("measureY" & index)
        End If
    End Sub

    ''' <summary>
    ''' 変換後の表示チェックボックス変更イベント処理関数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkConvDisp_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkConvDisp.CheckStateChanged
        ' Switches imgMain between showing the corrected output and the input image.
        If chkConvDisp.Checked Then
            imgMain.subNo = SUBNO_OUTPUTIMG
        Else
            imgMain.subNo = SUBNO_COMMON
        End If
    End Sub

    ''' <summary>
    ''' 算出法選択と基準点座標設定法が算出法のとき、　基準点座標設定法を
    ''' 変更すると各値が適正値となるため、対応するイベント処理関数
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub rbRefPosChange()
        ' Resets the reference points to the 100/300 square when checkPointDist(0) returns True,
        ' writes 0 and then 1 to convExpToVal, and then shows the resulting getValueDataRef values
        ' rounded to the nearest integer.
        If True = checkPointDist(0) Then
            ' データ設定値の重なりをあらかじめ回避
            UnitDataS("setDataRefX0") = "100.0000"
            UnitDataS("setDataRefY0") = "100.0000"
            UnitDataS("setDataRefX1") = "100.0000"
            UnitDataS("setDataRefY1") = "300.0000"
            UnitDataS("setDataRefX2") = "300.0000"
            UnitDataS("setDataRefY2") = "300.0000"
            UnitDataS("setDataRefX3") = "300.0000"
            UnitDataS("setDataRefY3") = "100.0000"
        End If

        UnitDataN("convExpToVal") = 0
        UnitDataN("convExpToVal") = 1

        Dim pointNo As Integer
        Dim vertexNo As Integer
        For pointNo = 0 To MAX_POINT_NUM - 1
            Dim posX As Integer = Int(UnitDataN("getValueDataRefX" & pointNo) + 0.5)
            Dim posY As Integer = Int(UnitDataN("getValueDataRefY" & pointNo) + 0.5)
            lvReferencePos.Items(pointNo).SubItems(1).Text = posX.ToString & "," & posY.ToString
        Next

        ' PCount is forced to 4 before the vertex loop, so the polygon holds exactly the four
        ' points from referenceX/referenceY even after a failed drag.
        referenceFigure.Polygon.PCount = 4
        For vertexNo = 0 To MAX_POINT_NUM - 1
            referenceFigure.Polygon.x(vertexNo) = UnitDataN("referenceX" & vertexNo)
            referenceFigure.Polygon.y(vertexNo) = UnitDataN("referenceY" & vertexNo)
        Next

        Dim checkCount As Integer = UnitDataN("testProc")

    End Sub

    ''' <summary>
    ''' 算出法選択と基準点座標設定法が算出法のとき、　基準点座標設定法を
    ''' 変更すると各値が適正値となるため、対応するイベント処理関数
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub rbMeasPosChange()
        ' Mirrors rbRefPosChange for the measurement points, using checkPointDist(1) and writing 2
        ' and then 3 to convExpToVal.
        If True = checkPointDist(1) Then
            ' データ設定値の重なりをあらかじめ回避
            UnitDataS("setDataMeasX0") = "100.0000"
            UnitDataS("setDataMeasY0") = "100.0000"
            UnitDataS("setDataMeasX1") = "100.0000"
            UnitDataS("setDataMeasY1") = "300.0000"
            UnitDataS("setDataMeasX2") = "300.0000"
            UnitDataS("setDataMeasY2") = "300.0000"
            UnitDataS("setDataMeasX3") = "300.0000"
            UnitDataS("setDataMeasY3") = "100.0000"
        End If

        UnitDataN("convExpToVal") = 2
        UnitDataN("convExpToVal") = 3

        Dim pointNo As Integer
        Dim vertexNo As Integer
        For pointNo = 0 To MAX_POINT_NUM - 1
            Dim posX As Integer = Int(UnitDataN("getValueDataMeasX" & pointNo) + 0.5)
            Dim posY As Integer = Int(UnitDataN("getValueDataMeasY" & pointNo) + 0.5)
            lvMeasurePos.Items(pointNo).SubItems(1).Text = posX.ToString & "," & posY.ToString
        Next

        ' Restores a 4-vertex measurement polygon from measureX/measureY so drawing and dragging
        ' start from the recomputed points.
        measureFigure.Polygon.PCount = 4
        For vertexNo = 0 To MAX_POINT_NUM - 1
            measureFigure.Polygon.x(vertexNo) = UnitDataN("measureX" & vertexNo)
            measureFigure.Polygon.y(vertexNo) = UnitDataN("measureY" & vertexNo)
        Next

        Dim checkCount As Integer = UnitDataN("testProc")

    End Sub

#End Region

End Class
