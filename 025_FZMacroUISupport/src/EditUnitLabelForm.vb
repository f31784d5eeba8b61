' Shows every unit that has a title in a three-column list, lets the user edit or clear each
' unit's label, and on OK writes the changed labels back as scene-data commands. initControl fills
' the procGroup array from the unit titles and the existing label dictionary, and the list rows
' mirror that array by index. selectRefIndex ties the list selection to the edit box and the
' delete button, and both of those mark the row as changed. The OK handler checks changed labels
' for duplicates, format and total length before sending anything, then closes with OK.
Imports FZ_FormBase
Imports FZ_CustomControl.MessageDialog
Imports System.Text.RegularExpressions

Public Class EditUnitLabelForm
    ''' <summary>
    ''' procGroup is declared with this upper bound, so it holds 10000 entries, numbered 0 to 9999.
    ''' </summary>
    Const UNITNO_MAX As Integer = 9999
    ''' <summary>
    ''' A label must start with an ASCII letter, followed only by letters, digits, underscore or
    ''' dot: "Cam_1.x" matches, while "1Cam" and "Cam-1" do not.
    ''' </summary>
    Private Const RegexCheckString As String = "^[a-zA-Z][0-9a-zA-Z_\.]*$"

    ''' <summary>
    ''' Holds one unit's row. changeFlag marks rows edited or cleared in this dialog, and only those
    ''' rows are validated and sent on OK. Slots past the last unit keep unitLabel as Nothing, which
    ''' the duplicate check uses as its stop mark.
    ''' </summary>
    Public Structure UnitInfo
        Public unitNo As Integer
        Public procName As String
        Public unitLabel As String
        Public changeFlag As Boolean
    End Structure

#Region "変数・定数定義"

    ''' <summary>
    ''' Row index shared by the list selection, the edit box and the delete button; it keeps its
    ''' last value when the selection is cleared.
    ''' </summary>
    Dim selectRefIndex As Integer = 0
    ''' <summary>
    ''' Number of units loaded; rows 0 to Count-1 of the list and of procGroup correspond one to
    ''' one.
    ''' </summary>
    Dim Count As Integer = 0
    Dim procGroup(UNITNO_MAX) As UnitInfo
    ''' <summary>
    ''' Existing labels keyed by unit number as text, used to load the labels and to send the old
    ''' labels with -1 on OK.
    ''' </summary>
    Private labelList As Dictionary(Of String, String)

#End Region
    ''' <summary>
    ''' Must be set before the form loads, because Load copies it once to the base form's position.
    ''' </summary>
    Public Property Location() As Point
    Get
        Return _location
    End Get
    Set(ByVal value As Point)
        _location = value
    End Set
    End Property
    Private _location As Point

    ''' <summary>
    ''' ロード時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failure while laying out the form is swallowed, so the dialog still opens with
        ' whatever was already set up.
        Try
            ''画面位置を設定
            MyBase.Location = _location

            ''ボーダースタイル(変更不可)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ''ウインドウのボーダースタイルの設定
            Me.ControlBox = False

            ''Setup Menu UnitLabel
            Call SetupMenuLabel()

            ''List設定
            With lstUnitLabel
                '再描画を中止
                .BeginUpdate()

                'カラム定義
                .Columns.Add(GetText("No"), 50, HorizontalAlignment.Left)
                .Columns.Add(GetText("UnitTitle"), 150, HorizontalAlignment.Left)
                .Columns.Add(GetText("UnitLabel"), 185, HorizontalAlignment.Left)

                '全選択
                .FullRowSelect = True

                '再描画を再開する
                .EndUpdate()
            End With

            'コントロール初期化
            Call initControl()

        Catch ex As Exception
            'エラーチェックは不要
        End Try
    End Sub

    ''' <summary>
    ''' 下準備処理 各コントロールを初期化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initControl()
        Dim procName As String = ""

        labelList = FunctionInputForm.GetLabelList()

        '対象データをすべて読み込み
        For i As Integer = 0 To UNITNO_MAX
            '名前がとれない=存在しない
            procName = FZ_FormBase.FZ_FormBase.GetUnitTitle(i)
            ' Units are read in order, and loading stops at the first number without a title, so a
            ' gap ends the list even if later numbers have titles.
            If procName = "" Then
                Exit For
            End If
            procGroup(i).unitNo = i
            procGroup(i).procName = procName
            If labelList.ContainsKey(i.ToString()) Then
                procGroup(i).unitLabel = labelList(i.ToString())
            Else
                procGroup(i).unitLabel = ""
            End If

            procGroup(i).changeFlag = False
            Count = Count + 1
        Next

        'List内容クリア
        Me.lstUnitLabel.Items.Clear()

        'データがない場合、リターン
        If (Count < 1) Then Exit Sub

        ' Reached only with at least one unit, so row selectRefIndex (0 at load) exists.
        With lstUnitLabel
            'データ作成
            '再描画を中止
            .BeginUpdate()

            For i As Integer = 0 To Count - 1
                ' The unit number is converted to text for the first column.
                Dim lvItem As New ListViewItem(procGroup(i).unitNo)
                lvItem.SubItems.Add(procGroup(i).procName)
                lvItem.SubItems.Add(procGroup(i).unitLabel)
                .Items.Add(lvItem)
            Next i

            '一行目をフォーカス
            Me.lstUnitLabel.Items.Item(selectRefIndex).Focused = True
            ' Selecting the row raises SelectedIndexChanged, which fills the detail labels and the
            ' edit box for that row.
            Me.lstUnitLabel.Items.Item(selectRefIndex).Selected = True

            Me.lstUnitLabel.EnsureVisible(selectRefIndex)

            '再描画を再開する
            .EndUpdate()
        End With
    End Sub

    ''' <summary>
    ''' OKボタンイベント処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'Ok Focus
        btnOK.Focus()

        Dim retCode As Boolean
        Dim labelLength As Integer = 0

        retCode = False

        ' Checks run only on changed rows with a non-empty label, but the total length counts
        ' every row.
        For index As Integer = 0 To Count - 1
            If (procGroup(index).changeFlag = True) Then
                If (procGroup(index).unitLabel <> "") Then
                    ' Compares case-insensitively against every loaded unit, changed or not. The
                    ' loop stops at the first slot whose label is Nothing, which is the first slot
                    ' past the loaded units. For example, "cam" on unit 2 clashes with "CAM" on
                    ' unit 0.
                    For Each unit As UnitInfo In procGroup
                        If (unit.unitLabel Is Nothing) Then
                            Exit For
                        End If
                        If (unit.unitNo <> procGroup(index).unitNo) Then
                            If unit.unitLabel.ToUpper() = procGroup(index).unitLabel.ToUpper() Then
                                FZ_CustomControl.MessageDialog.Show(index.ToString() & "." & procGroup(index).procName & ":" & GetText("ErrorOverlap"), GetText("ErrorTitle"))
                                retCode = True
                                ' Leaves only the inner loop; the retCode test below then leaves
                                ' the outer one.
                                Exit For
                            End If
                        End If
                    Next
                    If retCode = True Then
                        Exit For
                    End If

                    'フォーマットチェック
                    Dim res As Integer
                    ' With both anchors the pattern matches zero or one time, so 0 means the
                    ' trimmed label fails the format.
                    res = checkUnitLabel(lstUnitLabel.Items(index).SubItems(2).Text)
                    '文字なし
                    If res <= 0 Then
                        FZ_CustomControl.MessageDialog.Show(index.ToString() & "." & procGroup(index).procName & ":" & GetText("ErrorUnitLabel"), GetText("ErrorTitle"))
                        retCode = True
                        Exit For
                    End If
                End If
            End If

            '全体記述長チェック
            labelLength += (lstUnitLabel.Items(index).SubItems(2).Text.Length) + 1
        Next

        ' Each row adds its label length plus one: labels "AB", "" and "C" give 3 + 1 + 2 = 6.
        ' This is only checked when no earlier error was shown, so at most one message appears.
        If ((retCode = False) AndAlso (labelLength > 32768)) Then
            '文字なし
            FZ_CustomControl.MessageDialog.Show(GetText("ErrorOverLength"), GetText("ErrorTitle"))
            retCode = True
        End If

        ' Nothing is sent unless all checks passed, and macroEnabled is restored only after both
        ' loops have sent their commands.
        If retCode = False Then
            ' マクロ中かどうか判断に使っているSceneDataをバックアップする
            Dim strSceneData As String = ""
            GetSceneData("macroEnabled", strSceneData)

            ' マクロ中ではないと思わせる
            SetSceneData("macroEnabled", "1")

            ' Every old label of a changed unit is sent with -1 before any new label is sent in
            ' the next loop. If a label moves from unit 0 to unit 1, unit 1 gets it in the second
            ' loop, so unit 0's -1 command cannot undo it.
            For index As Integer = 0 To Count - 1
                If (procGroup(index).changeFlag = True AndAlso labelList.ContainsKey(index.ToString())) Then
                    SetSceneData("direct", "SetSceneData ""unitLabel:" & labelList(index.ToString()) & """,-1")
                End If
            Next
            For index As Integer = 0 To Count - 1
                If (procGroup(index).changeFlag = True) Then
                    '値が空でなければ
                    If (lstUnitLabel.Items(index).SubItems(2).Text <> "") Then
                        ' A cleared label sends nothing here, leaving only the -1 command from the
                        ' first loop.
                        SetSceneData("direct", "SetSceneData ""unitLabel:" & lstUnitLabel.Items(index).SubItems(2).Text & """," & index.ToString())
                    End If
                End If
            Next

            ' マクロ中の扱いに戻す
            SetSceneData("macroEnabled", strSceneData)

            ''メインウインドウを閉じる
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Cancelボタン処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without sending any command, so all edits are discarded.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ui Menu
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetupMenuLabel()
        ' Text lookups come from the FZ-MacroUISupport text data opened first; any failure is
        ' ignored and leaves the designer texts in place.
        Try
            'Setup From Ui name
            Me.OpenTextData("FZ-MacroUISupport")

            ''Button
            btnOK.Text = GetText("MenuOK")
            btnCancel.Text = GetText("MenuCancel")

            ''TitleLabel
            Me.lblUnitNo.Text = GetText("lblUnitNo")
            Me.lblUnitTitle.Text = GetText("lblUnitTitle")
            Me.lblUnitLabel.Text = GetText("lblUnitLabel")

            ''Form Title
            Me.Text = GetText("EditUnitLabel")

        Catch
            'エラーチェックは不要
        End Try
    End Sub

    Private Sub btnDeleteLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLabel.Click
        ' Marking the row as changed makes OK send its old label with -1 and no new label.
        procGroup(selectRefIndex).changeFlag = True
        Me.lstUnitLabel.Items(selectRefIndex).SubItems(2).Text = ""
        procGroup(selectRefIndex).unitLabel = ""

        skbUnitLabel.TextString() = ""
    End Sub

    ''' <summary>
    ''' Indexが変わった時に発生するイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lstUnitLabel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUnitLabel.SelectedIndexChanged
        Dim i As Integer

        ' With no row selected, selectRefIndex keeps the previous row, so the details and the edit
        ' box keep showing that row.
        If (lstUnitLabel.SelectedIndices.Count > 0) Then
            i = lstUnitLabel.SelectedIndices(0)
            If (i >= 0) Then
                selectRefIndex = i
            End If
        End If

        Me.lblUnitNoValue.Text = procGroup(selectRefIndex).unitNo
        Me.lblUnitTitleValue.Text = procGroup(selectRefIndex).procName
        skbUnitLabel.TextString() = procGroup(selectRefIndex).unitLabel
    End Sub

    ''' <summary>
    ''' Trimmed text is stored in both the list cell and procGroup, because OK reads the cell for
    ''' format, length and sending, and reads procGroup for duplicates.
    ''' </summary>
    Private Sub skbUnitLabel_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbUnitLabel.ValueChanged
        procGroup(selectRefIndex).changeFlag = True
        Me.lstUnitLabel.Items(selectRefIndex).SubItems(2).Text = skbUnitLabel.TextString.Trim()
        procGroup(selectRefIndex).unitLabel = skbUnitLabel.TextString.Trim()
    End Sub

    Private Function checkUnitLabel(ByVal unitLabel As String) As Integer
        Return Regex.Matches(unitLabel, RegexCheckString).Count()
    End Function
End Class
