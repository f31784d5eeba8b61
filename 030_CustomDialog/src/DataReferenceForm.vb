''' <summary>
''' Dialog that lets the user pick a unit in a scene and then one of that unit's data items,
''' returning the item's number in dataNo when closed with OK. One constructor shows a single fixed
''' unit with check boxes off. The other lists every unit of the scene, grays them all and checks
''' the ones passed in. Choosing a row passes the unit's ident to UnitDataListView, which shows that
''' unit's data list. In the multi-unit mode, checking a row makes the ItemCheck handler uncheck and
''' gray every row with a different ident, and rewritingRows keeps its own changes from re-entering
''' the handlers.
''' </summary>
Public Class DataReferenceForm

    '----------------------------------------------------------------------
    ' フィールド
    '----------------------------------------------------------------------
    Private m_sceneNo As Integer = 0
    Private m_unitNo As Integer = 0
    ''' <summary>
    ''' Result of the dialog, set from UnitDataListView only when OK is pressed; it stays 0 after
    ''' Cancel.
    ''' </summary>
    Public dataNo As Integer = 0
    ''' <summary>
    ''' rewritingRows is 1 while ItemCheck is rewriting rows, and 0 otherwise.
    ''' </summary>
    Private rewritingRows As Integer = 0

    '----------------------------------------------------------------------
    ' コンストラクタ
    '----------------------------------------------------------------------
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="sceneNo">シーン番号</param>
    ''' <param name="unitNo">ユニット番号</param>
    Public Sub New(ByVal sceneNo As Integer, ByVal unitNo As Integer)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        m_sceneNo = sceneNo
        If m_sceneNo < 0 Then
            ' A negative scene number means use the current scene reported by FZ_PanDAForm.
            m_sceneNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()
        End If

        ' ListViewにユニットの参照リストを作成
        listUnitReference.CheckBoxes = False
        ' A negative unitNo leaves the list empty and m_unitNo at 0, so the data list below shows
        ' unit 0 of the scene.
        If unitNo >= 0 Then
            Dim item As New ListViewItem
            listUnitReference.Items.Add(item)
            item.SubItems.Add(Common.GetUnitTitleWithNo(sceneNo, unitNo))

            m_unitNo = unitNo
        End If


        ' 参照先のユニットのデータリストを表示
        UnitDataListView.UnitIdent = Common.GetUnitItemIdent(m_sceneNo, m_unitNo)

        ' フォーカスをユニットのはじめにあてる。
        If listUnitReference.Items.Count > 0 Then
            ' Focused is set before Selected so that SelectedIndexChanged finds a FocusedItem and
            ' does not exit early.
            listUnitReference.Items(0).Focused = True
            listUnitReference.Items(0).Selected = True
            listUnitReference.Focus()
        End If

    End Sub
    Public Sub New(ByVal sceneNo As Integer, ByVal unitList() As Integer)
        InitializeComponent()

        ' Without a unit list the form stays empty, with m_sceneNo at 0 and no data list assigned.
        If unitList Is Nothing = True Then
            Exit Sub
        End If

        m_sceneNo = sceneNo

        Dim i As Integer = 0
        ' Adds one row per unit from 0 upward, stopping at the first unit with no title or after
        ' unit 9999, so a row's index equals its unit number.
        Do While Not FZ_FormBase.FZ_FormBase.GetUnitTitle(m_sceneNo, i) = Nothing And i <= 9999

            Dim item As New ListViewItem
            item.SubItems.Add(Common.GetUnitTitleWithNo(m_sceneNo, i))
            listUnitReference.Items.Add(item)

            i += 1
        Loop

        If listUnitReference.Items.Count > 0 Then


            Dim index As Integer
            ' Every row starts gray; only the units named in unitList are then shown black and
            ' checked.
            For index = 0 To listUnitReference.Items.Count - 1
                listUnitReference.Items(index).ForeColor = Color.Gray

            Next

            Dim j As Integer
            For j = 0 To unitList.Length - 1
                ' m_unitNo ends as the last entry of unitList, which picks the unit whose data is
                ' shown below, even if that entry was skipped.
                m_unitNo = unitList(j)

                ' Entries past the last listed unit are skipped.
                If m_unitNo <= listUnitReference.Items.Count - 1 Then

                    listUnitReference.Items(m_unitNo).ForeColor = Color.Black
                    listUnitReference.Items(m_unitNo).Checked = True

                End If
            Next


            ' 参照先のユニットのデータリストを表示
            UnitDataListView.UnitIdent = Common.GetUnitItemIdent(m_sceneNo, m_unitNo)


        End If

    End Sub

    '----------------------------------------------------------------------
    '----------------------------------------------------------------------
    ''' <summary>
    ''' ロード時
    ''' </summary>
    Private Sub DataReferenceForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' 開始
        OpenTextData("CustomDialog")

        ' タイトル
        Text = GetText("DataReference")
        ' ユニットリスト名
        listUnitReference.Columns(1).Text = GetText("ReferenceUnitList")
        ' その他
        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")

        'カスタムコントロールの前面表示
        btnOK.BringToFront()
        btnCancel.BringToFront()

    End Sub

    '----------------------------------------------------------------------
    'ボタン
    '----------------------------------------------------------------------
    ''' <summary>
    ''' ＯＫボタン押下
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The number is stored before closing, so the caller reads it from dataNo after the dialog
        ' returns OK.
        Me.dataNo = UnitDataListView.SelectedUnitDataNo

        ' ダイアログを閉じる
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    ''' <summary>
    ''' キャンセルボタン押下
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' ダイアログを閉じる
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub


    '----------------------------------------------------------------------
    'イベント処理
    '----------------------------------------------------------------------
    ''' <summary>
    ''' listUnitReference_SelectedIndexChanged  ユニット選択時の処理。選択されたユニットのデータリストを作成する。
    ''' </summary>
    Private Sub listUnitReference_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listUnitReference.SelectedIndexChanged

        ' Selection changes can raise this event with no focused row, and then nothing is updated.
        If IsNothing(listUnitReference.FocusedItem) = True Then Exit Sub


        If listUnitReference.CheckBoxes Then
            ' With check boxes on (the unit-list constructor) the row index is the unit number; in
            ' single-unit mode m_unitNo keeps the constructor's value.
            m_unitNo = listUnitReference.FocusedItem.Index
        End If


        ' 選択されたユニットのデータリストを作成
        If rewritingRows = 0 Then
            ' Checking the row first runs the ItemCheck handler, which sets m_unitNo from the row
            ' text and grays the other units; this is skipped while that handler is itself
            ' changing rows.
            listUnitReference.FocusedItem.Checked = True
        End If

        UnitDataListView.UnitIdent = Common.GetUnitItemIdent(m_sceneNo, m_unitNo)
    End Sub

    ''' <summary>
    ''' check
    ''' </summary>
    Private Sub listUnitReference_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles listUnitReference.ItemCheck
        ' ItemCheck fires before Checked changes, so Not Checked means this row is being checked.
        ' The rewritingRows test keeps the Checked changes made below from re-entering this handler.
        If Not IsNothing(listUnitReference.Items(e.Index)) And Not listUnitReference.Items(e.Index).Checked And rewritingRows = 0 Then

            If listUnitReference.Items(e.Index).SubItems(1).Text IsNot Nothing Then
                Dim numberStart As Integer = 0
                Dim checkedIdent As String
                ' The unit number is the text before the first period with a leading asterisk
                ' dropped; for example "*12.Name" gives "*12", numberStart 1, and unit 12.
                Dim val As String = listUnitReference.Items(e.Index).SubItems(1).Text.Split(".".ToCharArray)(0)
                If val.Substring(0, 1) = "*" Then numberStart = 1
                m_unitNo = CType(val.Substring(numberStart, val.Length - numberStart), Integer)
                ' Rows are compared by ident, not by number, so rows whose unit has the same ident
                ' stay black and keep their check.
                checkedIdent = Common.GetUnitItemIdent(m_sceneNo, m_unitNo)


                Dim i As Integer
                Dim unitNo As Integer
                For i = 0 To listUnitReference.Items.Count - 1


                    If listUnitReference.Items(i).SubItems(1).Text IsNot Nothing Then

                        numberStart = 0
                        val = listUnitReference.Items(i).SubItems(1).Text.Split(".".ToCharArray)(0)
                        If val.Substring(0, 1) = "*" Then numberStart = 1
                        unitNo = CType(val.Substring(numberStart, val.Length - numberStart), Integer)

                        If Common.GetUnitItemIdent(m_sceneNo, unitNo) = checkedIdent Then

                            ' Setting the flag before changing a row makes the ItemCheck and
                            ' SelectedIndexChanged events raised by these changes skip their own
                            ' updates.
                            rewritingRows = 1
                            listUnitReference.Items(i).ForeColor = Color.Black

                        Else

                            rewritingRows = 1
                            listUnitReference.Items(i).Checked = False
                            listUnitReference.Items(i).Selected = False
                            listUnitReference.Items(i).ForeColor = Color.Gray

                        End If

                    End If

                Next

            End If

            ' Selecting the checked row raises SelectedIndexChanged while the flag can still be 1,
            ' so that handler only reloads the data list for the unit parsed above and does not
            ' check the row again.
            listUnitReference.Items(e.Index).Focused = True
            listUnitReference.Items(e.Index).Selected = True
            listUnitReference.Items(e.Index).ForeColor = Color.Black

            ' Clear rewritingRows only after all rows are updated, so later user checks are handled again.
            rewritingRows = 0

        End If

    End Sub

End Class
