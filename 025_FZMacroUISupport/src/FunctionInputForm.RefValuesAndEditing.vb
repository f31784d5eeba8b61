' Manages the reference-value list and the macro text editor of the function input form.
' GetRefValueList parses the unit's "refVar" scene data into the _refValue array.
' CreateRefValueListView turns that array into ListView rows and copies the names into
' txtMacro.RefValue. The add, edit, delete and column-sort handlers change _refValue and then
' rebuild the view through CreateRefValueListView, RefBtnCtrl and RefreshValuePanel.
' selectRefIndex is the shared cursor: selection changes write it, and inserts, deletes and
' rebuilds read it. The other handlers edit txtMacro directly (line deletion, auto-indent on
' Enter, simulated key presses, on-screen keyboard, file load and save) and keep the byte-count
' label current.
Imports FZ_FormBase.FZ_FormBase
Imports FZ_CustomControl
Imports System.Text.RegularExpressions

Partial Public Class FunctionInputForm
    Inherits FZ_PanDAForm.FZ_PanDAForm


    '参照値によって生成される行情報

    '全クリア操作プログラムをfalseからtrue変数に設定し、テキスト入力領域が空で無くなる


#Region "参照値の情報をListViewに表示する"
    '参照値の情報をListViewに表示する
    Private Sub CreateRefValueListView()

        '1.参照値リストに項目を作成
        RefValueListView.Items.Clear()

        ' Rows are built only when entries exist, but the name copy below still runs, so
        ' txtMacro.RefValue becomes empty when _refValue is empty.
        If _refValue.Length > 0 Then
            '描写を止める
            With RefValueListView
                ' BeginUpdate suspends redrawing until the EndUpdate after the loop, so the rows
                ' and the selection appear at once.
                .BeginUpdate()
                For Each refData As RefValue In _refValue
                    Dim Name As String = refData.Name
                    Dim Typename As String = refData.TypeName
                    Dim ident0 As String = refData.ident0
                    Dim ident1 As String = refData.ident1
                    Dim ident0String As String = ""
                    Dim ident1String As String = ""
                    Dim value As String = refData.Value

                    ' Unit and system entries are translated to readable text. A global entry
                    ' shows its raw ident0 and leaves the second column empty. Any other type,
                    ' such as a failed parse, leaves both columns empty.
                    Select Case refData.Type
                        Case RefValueTypeUnit 'ユニットデータ
                            GetUnitDataMsg(ident0, ident0String, ident1, ident1String)
                        Case RefValueTypeSystem 'システムデータ
                            GetSystemDataMsg(ident0, ident0String, ident1, ident1String)
                        Case RefValueTypeGlobal 'グローバル変数
                            ident0String = refData.ident0
                    End Select
                    ' A lookup that returned "#ERROR" falls back to the raw identifier, so a
                    ' column never shows the error marker.
                    If ident0String = "#ERROR" Then ident0String = refData.ident0
                    If ident1String = "#ERROR" Then ident1String = refData.ident1

                    With RefValueListView
                        Dim item As New ListViewItem(Name)
                        item.SubItems.Add(Typename)
                        item.SubItems.Add(ident0String)
                        item.SubItems.Add(ident1String)
                        item.SubItems.Add(value)
                        .Items.Add(item)
                    End With
                Next

                ' The row at selectRefIndex is re-selected after every rebuild; this is how add,
                ' edit and delete keep the cursor on the intended row.
                RefValueListView.Items(selectRefIndex).Focused = True
                RefValueListView.Items(selectRefIndex).Selected = True
                RefValueListView.EnsureVisible(selectRefIndex)

                '描写を再開する
                .EndUpdate()
            End With
        End If

        ' The editor receives the names in the same order as _refValue; ReDim with upper bound -1
        ' yields an empty array when there are no entries.
        ReDim txtMacro.RefValue(_refValue.Length - 1)
        For index As Integer = 0 To _refValue.Length - 1
            txtMacro.RefValue(index) = _refValue(index).Name
        Next index

    End Sub
#End Region

#Region "リストボックスに表示する関数の作成"
    ''' <summary>
    ''' リストボックスに表示する参照値の作成
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetRefValueList()

        ' Return value: 0 when the list was read and every name in it was parsed into _refValue,
        ' -1 when the list could not be read or at least one name was skipped.
        Dim refListCount As Integer = 0
        Dim macroEnabled As String = ""
        Dim RefValue As String = ""


        '####ユニットがシステム設定の場合の処理####################################################
        If UnitNo = -1 And _btnClearValid = True Then
            ' For system settings with the clear button active, the current "macroEnabled" value
            ' is saved and forced to "1" for the reads below, then put back after them.
            GetSceneData("macroEnabled", macroEnabled)
            SetSceneData("macroEnabled", "1")
        End If


        '参照値を取得
        If GetRefData(_unitNo, "refVar", RefValue) Then refListCount = -1
        ' A nonzero GetRefData result, which VB treats as True, marks a failed read and sets the
        ' count to -1, so parsing is skipped; an empty list also skips parsing but keeps 0.
        If refListCount = 0 And RefValue <> "" Then
            Dim startRefCount As Integer = 0
            ' The list is comma-separated; _refValue is sized for every name first and trimmed
            ' afterwards if some are skipped.
            refValueStr = RefValue.Split(",")
            ReDim _refValue(refValueStr.Length - 1)

            For i As Integer = 0 To refValueStr.Length - 1

                Dim refAttribute As String = refValueStr(i)
                Dim refType As String = -1
                Dim ident0 As String = ""
                Dim ident1 As String = ""

                ' Empty names, names over 24 characters and names whose attributes GetRefData
                ' cannot return get no slot in _refValue.
                Dim GetRefName As String = ""

                '参照値の文字数を超えていた場合
                If refAttribute = "" Or refAttribute.Length > 24 Then Continue For

                '参照値の属性を取得して文字列を分割する
                If GetRefData(_unitNo, "refVar:" & refAttribute, GetRefName) = 0 Then
                    Try
                        ' The attribute string is dot-separated. An "S" head gives a system entry
                        ' (type 1) with two identifiers, "G" a global entry (type 2) with one, and
                        ' a head starting with "U" a unit entry (type 0) whose unit number follows
                        ' the U.
                        Dim macroArray As String() = GetRefName.Split(".")
                        If macroArray(0).ToUpper = "S" Then
                            'S.システムデータ参照値('S.' & Systemコマンドナンバー & '.' & システムデータの元データコマンド文字)
                            ident0 = macroArray(1)
                            ident1 = macroArray(2)
                            refType = 1
                        ElseIf macroArray(0).ToUpper = "G" Then
                            ' G. グローバル変数参照値('G.' & グローバル変数のデータナンバー)
                            ident0 = macroArray(1)
                            refType = 2
                        ElseIf Mid(macroArray(0), 1, 1).ToUpper = "U" Then
                            'U. ユニットデータ参照値('U.' &  Unitナンバー & ‘.’ & Unitデータのオブジェクト名称)
                            Dim UnitNo As String = macroArray(0).Substring(1, macroArray(0).Length - 1)
                            ' For "U3.a.b" the head yields ident0 "3", and the loop joins the rest
                            ' back with dots: u=2 appends "a." and u=3 appends "b", giving ident1
                            ' "a.b". This keeps any dots inside the object name.
                            ident0 = CInt(UnitNo)
                            For u As Integer = 2 To macroArray.Length
                                If u < macroArray.Length Then
                                    ident1 &= macroArray(u - 1) & "."
                                Else
                                    ident1 &= macroArray(u - 1)
                                End If
                            Next
                            refType = 0
                        End If
                    Catch
                        ' A parse failure, such as too few segments or a non-numeric unit number,
                        ' still stores the entry, but with type -1, so it is listed with blank
                        ' identifier columns.
                        refType = -1
                    End Try
                    ' Entries are packed from index 0, so skipped names leave no gaps.
                    _refValue(startRefCount) = New RefValue(refAttribute, refType, ident0, ident1)
                    startRefCount = startRefCount + 1
                End If

            Next
            ' Example: five names with one skipped leave startRefCount at 4, so the array is cut
            ' to four and -1 is returned. If every name is skipped, upper bound -1 empties the
            ' array.
            If startRefCount <> refValueStr.Length Then
                refListCount = -1
                ReDim Preserve _refValue(startRefCount - 1)
            End If
        End If

        '####ユニットがシステム設定の場合の処理####################################################
        If UnitNo = -1 And _btnClearValid = True Then
            '全クリア操作を最後に取得した値をセットする
            SetSceneData("macroEnabled", macroEnabled)
        End If


        ' The saved "macroEnabled" value has been restored just above, so callers see the scene
        ' data as it was before the reads.
        Return refListCount

    End Function
#End Region

#Region "システムデータから値に対応している文字を取得"
    ''' <summary>
    ''' Finds the first _sysData entry whose Text equals ident0, writes its translated description,
    ''' then matches ident1 against that entry's sub-items. Without system data both outputs are the
    ''' raw identifiers. When no entry or sub-item matches, the ByRef output keeps the value the
    ''' caller passed in.
    ''' </summary>
    Private Sub GetSystemDataMsg(ByVal ident0 As String, ByRef ident0Msg As String, ByVal ident1 As String, ByRef ident1Msg As String)
        If _sysData Is Nothing Then
            ident0Msg = ident0
            ident1Msg = ident1
            Exit Sub
        End If
        For Each s As ReferenceDataInfo In _sysData
            If s.Text = ident0 Then
                ident0Msg = GetText(s.Description)
                If ident0Msg = "#ERROR" Then ident0Msg = s.Text
                ' For the "PanDA" entry the second identifier is not looked up and is shown as
                ' given.
                If ident0 = "PanDA" Then
                    ident1Msg = ident1
                Else
                    For i As Integer = 0 To s.Count - 1
                        ' The first matching sub-item ends the search; its translated
                        ' sub-description is used, or the sub-item text itself if translation
                        ' gives "#ERROR".
                        If ident1 = s(i) Then
                            ident1Msg = GetText(s.SubDescription(i))
                            If ident1Msg <> "#ERROR" Then
                                Exit For
                            Else
                                ident1Msg = s(i)
                                Exit For
                            End If
                        End If
                    Next
                End If
                Exit For
            End If
        Next

    End Sub
#End Region

#Region "ユニットデータから値に対応している文字を取得"
    ''' <summary>
    ''' ident0Msg becomes the unit number, a dot and the unit title, for example "3." followed by
    ''' unit 3's title. ident1Msg is the "DataTitle_" entry for ident1, read from that unit's item
    ''' text file, which is opened and then closed once the entry is read.
    ''' </summary>
    Private Sub GetUnitDataMsg(ByVal ident0 As String, ByRef ident0Msg As String, ByVal ident1 As String, ByRef ident1Msg As String)
        ident0Msg = ident0.ToString & "." & GetUnitTitle(ident0)
        '1.指定UnitのItemファイル名を取得する
        Dim unitItemFile As String = GetUnitItemIdent(ident0)
        '2.ItemファイルのTextFileを読み取る
        'データを読み取れるように準備
        Dim dataId As IntPtr = OpenTextData(unitItemFile, 0)
        '3.Item名を取得
        ident1Msg = GetText(dataId, "DataTitle_" & ident1)
        '4.CloseTextData関数を呼び出し、読み取りデータ用に確保されたメモリを解放する
        CloseTextData(dataId)

    End Sub
#End Region

#Region "「Edit」ボタンをクリック---[ダイアログを開く]"
    '「参照値」の「Edit」ボタンをクリック---ダイアログを開く
    Private Sub EditRefValueBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditRefValueBtn.Click
        ' The dialog gets the whole list as well as the entry being edited; only an OK result
        ' changes anything.
        Using dialog As New RefValueEditForm
            dialog.SysData = Me._sysData

            '選択行のデータを取得する
            Dim i As Integer = RefValueListView.SelectedIndices(0)
            ' A row must be selected here; RefBtnCtrl enables this button only when the ListView
            ' has a selection.
            dialog.RefDataValue = _refValue(i)
            dialog.RefDataList = _refValue
            If dialog.ShowDialog() = DialogResult.OK Then
                ' checkRefSum receives the edited entry and its index, so that entry is checked in
                ' its new form. A nonzero result shows the limit error and discards the edit.
                If Me.checkRefSum(_refValue, dialog.RefDataValue, i) <> 0 Then
                    MessageDialog.Show(Me.GetText("ErrorRefValueMax"), Me.GetText("ErrorTitle"))
                    Exit Sub
                End If
                ' The list is rebuilt before RefBtnCtrl runs, because the button state is read
                ' from the rebuilt ListView selection.
                _refValue(i) = dialog.RefDataValue
                CreateRefValueListView()
                RefBtnCtrl()
                RefreshValuePanel()
            End If
        End Using
    End Sub
#End Region

#Region "「add」ボタンをクリック---[ダイアログを開く]"
    '「参照値」の「add」ボタンをクリック---ダイアログを開く
    Private Sub AddRefValueBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddRefValueBtn.Click
        Using dialog As New RefValueEditForm
            dialog.SysData = Me._sysData
            ' No current entry is passed, and checkRefSum below gets -1 in place of an existing
            ' position.
            dialog.RefDataValue = Nothing
            dialog.RefDataList = _refValue
            If dialog.ShowDialog() = DialogResult.OK Then
                If Me.checkRefSum(_refValue, dialog.RefDataValue, -1) <> 0 Then
                    MessageDialog.Show(Me.GetText("ErrorRefValueMax"), Me.GetText("ErrorTitle"))
                    Exit Sub
                End If

                ' The new entry is inserted at selectRefIndex after shifting later entries up.
                ' Example: three entries with selectRefIndex 1 grow to four; the loop copies index
                ' 2 to 3 and 1 to 2, and the new entry lands at 1, ahead of the previously
                ' selected one. It is then the row selected by the rebuild.
                ReDim Preserve _refValue(_refValue.Length)
                For i As Integer = _refValue.Length - 1 To selectRefIndex + 1 Step -1
                    _refValue(i) = _refValue(i - 1)
                Next i
                _refValue(selectRefIndex) = dialog.RefDataValue

                CreateRefValueListView()
                RefBtnCtrl()
                RefreshValuePanel()
            End If
        End Using
    End Sub
#End Region

#Region "リストビューから選択したデータを削除する"
    '入力欄にある選択したデータを削除する
    Private Sub DelRefValueBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelRefValueBtn.Click
        ' Entries after selectRefIndex shift down one and the last slot is dropped. Example: three
        ' entries with index 2 selected need no shift; the array shrinks to two and the index
        ' steps back to 1, so the rebuild still selects an existing row.
        For i As Integer = selectRefIndex To _refValue.Length - 2
            _refValue(i) = _refValue(i + 1)
        Next
        ReDim Preserve _refValue(_refValue.Length - 2)
        If selectRefIndex >= _refValue.Length And selectRefIndex > 0 Then
            selectRefIndex = selectRefIndex - 1
        End If
        CreateRefValueListView()
        RefBtnCtrl()
        RefreshValuePanel()
    End Sub
#End Region

#Region "参照値を入力すると、ボタンのDisplay制御を行う"
    ''' <summary>
    ''' 参照値を入力すると、ボタンのDisplay制御を行う
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefBtnCtrl()
        ' Edit and Delete are enabled only when entries exist and a row is selected, since both
        ' handlers index by the selection or by selectRefIndex.
        If _refValue.Length > 0 Then
            Dim refCount As Integer = RefValueListView.SelectedIndices.Count
            If refCount > 0 Then
                EditRefValueBtn.Enabled = True
                DelRefValueBtn.Enabled = True
            Else
                EditRefValueBtn.Enabled = False
                DelRefValueBtn.Enabled = False
            End If
        Else
            DelRefValueBtn.Enabled = False
            EditRefValueBtn.Enabled = False
        End If

    End Sub
#End Region

#Region "変数の処理"
    Private Sub RefValueListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefValueListView.SelectedIndexChanged
        ' A deselect keeps the previous selectRefIndex, so add and delete still act at the last
        ' selected position.
        If RefValueListView.SelectedIndices.Count > 0 AndAlso RefValueListView.SelectedIndices(0) >= 0 Then
            selectRefIndex = RefValueListView.SelectedIndices(0)
        End If
        RefBtnCtrl()
    End Sub
#End Region

#Region "[btnLineDelete] ボタンをクリック"

    ''' <summary>
    ''' Deletes the whole line holding the caret, including its trailing CRLF. Example: in
    ''' "ab\r\ncd\r\nef" with the caret at 5, the end is 6+2=8 and the head is 3+1=4, so four
    ''' characters are removed and the caret goes to 4, the start of "ef". With no LF before the
    ''' caret, LastIndexOf gives -1 and the head is 0.
    ''' </summary>
    Private Sub btnLineDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLineDelete.Click
        Dim str As String = txtMacro.Text
        Dim index As Integer = txtMacro.SelectionStart
        Dim lineEnd As Integer = str.IndexOf(vbCrLf, index)
        If lineEnd >= 0 Then
            lineEnd += vbCrLf.Length
        Else
            lineEnd = str.Length
        End If
        Dim lineHead As Integer = str.LastIndexOf(vbLf, index) + vbLf.Length
        str = str.Remove(lineHead, lineEnd - lineHead)
        ' DoSubClass is off only while the text is replaced and is back on before the caret is
        ' moved.
        Me.txtMacro.DoSubClass = False
        txtMacro.Text = str
        Me.txtMacro.DoSubClass = True
        txtMacro.SelectionStart = lineHead
        txtMacro.SelectionLength = 0
        txtMacro.ScrollToCaret()

        '行削除後にtxtMacroがFocusを失ってしまう不具合
        txtMacro.Focus()
    End Sub

#End Region

#Region "キーボード"
    Private Sub btnShowKeyBord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowKeyBord.Click

        ' On Windows CE the software input panel is toggled and its state tracked in _keyBord;
        ' other platforms open the on-screen keyboard through ScreenKeyboard.
        Dim osInfo As System.OperatingSystem = Environment.OSVersion

        Dim p As PlatformID = osInfo.Platform
        If p = PlatformID.WinCE Then
            Dim t As Integer = 0
            ' t is 1 to show the panel when it is currently hidden, and 0 to hide it.
            If _keyBord = False Then t = 1

            SipShowIM(t)
            _keyBord = Not _keyBord
        Else
            Call ScreenKeyboard.Show()
        End If
    End Sub

#End Region

#Region "コマンドの説明が表示画面----btnDisp"
    Private Sub btnDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisp.Click
        '「オプション」 ダイアログを表示する
        Dim dlg As New DispOptionForm
        dlg.TextMacro = txtMacro
        ' Centers the dialog over the form. Example: Left 100, Width 1000 and a dialog 400 wide
        ' give X = 100 + 300 = 400.
        dlg.Location = New Point(CInt(Me.Left + (Me.Width - dlg.Width) / 2), CInt(Me.Top + (Me.Height - dlg.Height) / 2))
        dlg.ShowDialog()
    End Sub
#End Region

#Region "Push Enter key"
    ''' <summary>
    ''' Each key button injects a key-down and then a key-up (flag &amp;H2) for the same key, so the
    ''' focused editor receives an ordinary key press; without the second call the key would stay
    ''' held.
    ''' </summary>
    Private Sub btnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter.Click
        ' キーを押した事にする
        keybd_event(VK_ENTER, 0, 0, 0)

        ' キーを離した事にする
        keybd_event(VK_ENTER, 0, &H2, 0)

    End Sub
#End Region

#Region "Push BackSpace key"
    ''' <summary>
    ''' Keys.Back is passed directly, since Keys values for ordinary keys equal their virtual-key
    ''' codes.
    ''' </summary>
    Private Sub btnBackSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackSpace.Click
        ' キーを押した事にする
        keybd_event(Keys.Back, 0, 0, 0)

        ' キーを離した事にする
        keybd_event(Keys.Back, 0, &H2, 0)

    End Sub
#End Region

#Region "Push Delete key"
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' キーを押した事にする
        keybd_event(VK_DEL, 0, 0, 0)

        ' キーを離した事にする
        keybd_event(VK_DEL, 0, &H2, 0)

    End Sub
#End Region

#Region "Push Space key"
    Private Sub btnSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpace.Click
        ' キーを押した事にする
        keybd_event(VK_SPACE, 0, 0, 0)

        ' キーを離した事にする
        keybd_event(VK_SPACE, 0, &H2, 0)

    End Sub
#End Region

#Region "テキストボックスのKeyPress"
    ''' <summary>
    ''' Reads the caret from txtMacro.SelectionStart and returns the run of spaces and tabs at the
    ''' start of the caret's line.
    ''' </summary>
    Private Function GetLineIndent(ByVal index As Integer, ByVal str As String) As String
        Dim lineEnd As Integer = txtMacro.SelectionStart
        Dim lineHead As Integer = str.IndexOf(vbCrLf, lineEnd)
        If lineHead >= 0 Then
            lineHead += vbCrLf.Length
        Else
            lineHead = str.Length
        End If
        ' The text is cut at the start of the caret's line, so the anchored pattern sees only that
        ' line. A line starting with two spaces yields two spaces; an unindented line yields an
        ' empty string.
        Dim lineHead2 As Integer = str.LastIndexOf(vbLf, lineEnd) + vbLf.Length
        str = str.Substring(lineHead2)
        GetLineIndent = Regex.Match(str, "^[ \t]*").Value
    End Function

    Private Sub txtMacro_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMacro.KeyPress
        ' Enter is always swallowed. A line break plus the current line's indentation is inserted
        ' only when EnterPasteAccessible allows it; otherwise Enter has no effect.
        If e.KeyChar = vbCr Then
            e.Handled = True
            If Me.txtMacro.EnterPasteAccessible() Then
                Dim indent As String = Me.GetLineIndent(Me.txtMacro.SelectionStart, Me.txtMacro.Text)
                Me.txtMacro.SelectedText = vbCrLf & indent
            End If
        End If

    End Sub
#End Region

    Private Sub txtMacro_Change() Handles txtMacro.TextChanged


        ' Any text change while the clear button is active marks the macro as enabled.
        If _btnClearValid = True Then
            _macroEnabled = True
        End If

        ' The limit is counted in Shift_JIS bytes through LenByte, not in characters. Example:
        ' with a limit of 100, "abc" plus two full-width characters counts 3+4=7 bytes and shows
        ' 93 remaining. Above the limit the count is blanked and the label turns red.
        If (LenByte(txtMacro.Text) > MaxCharNum) Then
            SurplusCharacterNum.Text = ""
            SurplusCharacterlbl.Text = GetText("MoreThanMaxChars")
            SurplusCharacterlbl.ForeColor = Color.Red
        Else
            SurplusCharacterNum.Text = (MaxCharNum - LenByte(txtMacro.Text)).ToString()
            SurplusCharacterlbl.Text = GetText("SurplusCharacterCount")
            SurplusCharacterlbl.ForeColor = Color.Black
        End If

    End Sub

#Region "入力可能な文字数を返す"
    ''' <summary>
    ''' 文字列の長さを返す
    ''' </summary>
    ''' <param name="str">調査対象の文字列</param>
    ''' <returns>iStrBytelen 文字列に含まれる文字数(byte)</returns>
    ''' <remarks></remarks>
    Public Function LenByte(ByVal str As String) As Integer

        ' Code page 932 is Shift_JIS, where ASCII characters take one byte and full-width Japanese
        ' characters take two.
        LenByte = System.Text.Encoding.GetEncoding(932).GetByteCount(str)

    End Function
#End Region

#Region "名前をつけて保存"
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' 名前をつけて保存するコモンダイアログ
        Dim dialog As New FileExplorer
        ' False sets the explorer up for saving; the read handler passes True.
        InitFileExplorer(dialog, False)

        ' ダイアログを表示
        If DialogResult.OK = dialog.ShowDialog Then

            Try
                ' The path is the folder, a backslash and the file name. An existing file is
                ' overwritten because append is False, and the text is written as UTF-8.
                Dim macroFile As String = dialog.SelectedFolder + "\" + dialog.SelectedFile
                Using writer As New System.IO.StreamWriter(macroFile, False, System.Text.Encoding.UTF8)
                writer.Write(txtMacro.Text)
                writer.Close()
                End Using

            Catch ex As Exception
                ' Any failure in creating or writing the file shows the same access error, and the
                ' editor text is left unchanged.
                Dim errorTitle As String = GetText("ErrorTitle")
                Dim errorText As String = GetText("ErrorAccess1") + vbCrLf + GetText("ErrorAccess2")
                MessageDialog.Show(errorText, errorTitle)

            End Try
        End If

    End Sub
#End Region

#Region "読み込む"
    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click

        ' ファイルを開くコモンダイアログ表示
        Dim dialog As New FileExplorer
        InitFileExplorer(dialog, True)

        ' ダイアログを表示
        If dialog.ShowDialog = DialogResult.OK Then
            '読みだしファイルが読み込めなかった時に戻す用
            Dim Macro_StrBefore As String = txtMacro.Text
            ' The editor text was saved just before this block so that a failed read can restore
            ' it.
            Try

                Dim macroFile As String = dialog.SelectedFolder + "\" + dialog.SelectedFile

                ' A missing file is raised as an IOException so it reaches the same handler as
                ' read errors.
                If Not System.IO.File.Exists(macroFile) Then
                    Throw New System.IO.IOException
                End If
                Using reader As New System.IO.StreamReader(macroFile, System.Text.Encoding.UTF8)


                ' The editor is filled with DoSubClass off, the caret is put at the top and the
                ' control is repainted through InvalidateEx.
                Me.txtMacro.DoSubClass = False
                txtMacro.Text = reader.ReadToEnd()
                Me.txtMacro.DoSubClass = True
                txtMacro.SelectionStart = 0
                txtMacro.SelectionLength = 0
                txtMacro.ScrollToCaret()
                txtMacro.InvalidateEx(False)


                reader.Close()
                End Using

            Catch ex As Exception
                MessageDialog.Show(GetText("ErrorFailedFileLoad"), GetText("ErrorTitle"))
                ' On any failure the previous text is put back, with DoSubClass off around the
                ' assignment as on the success path.
                Me.txtMacro.DoSubClass = False
                txtMacro.Text = Macro_StrBefore
                Me.txtMacro.DoSubClass = True
            End Try
        End If

    End Sub
#End Region

#Region "ファイルファイル―ダイアローグを表示"
    Private Sub InitFileExplorer(ByVal form As FileExplorer, ByVal modeOpen As Boolean)
        ' Roots browsing at the project folder, offers the RAMDisk folder and USB memory, starts
        ' in the project's RAMDisk folder and lists only .mcr files.
        form.ModeOpen = modeOpen
        form.ExSupportFolder = New String() {"RAMDisk"}
        form.IsImage = False
        form.IsLocalPC = False
        form.IsMem = False
        form.IsUSBMemory = True
        form.Filter = GetText("MacroFile") + "|*.mcr"
        form.RootFolder = GetFzPath(FzPathKind.FzProject)
        form.SelectedFolder = GetFzPath(FzPathKind.FzProject) + "RAMDisk\"
        form.FilterIndex = 0
    End Sub
#End Region


    ''' <summary>
    ''' Builds a map from label value to unit label name by querying each name listed in
    ''' "unitLabel". "macroEnabled" is saved, forced to "1" for the queries and restored at the end,
    ''' so the restore must come after every query.
    ''' </summary>
    Public Shared Function GetLabelList() As Dictionary(Of String, String)

        Dim result As Dictionary(Of String, String) = New Dictionary(Of String, String)

        Dim macroEnabled As String = ""
        GetSceneData("macroEnabled", macroEnabled)
        SetSceneData("macroEnabled", "1")


        Dim unitLabelText As String = ""
        GetSceneData("unitLabel", unitLabelText)

        If unitLabelText <> "" Then
            Dim unitLabels As String() = Split(unitLabelText, ",")
            For index As Integer = 0 To unitLabels.Length - 1
                Dim labelStr As String = ""
                ' Each label is resolved by sending a "direct" GetSceneData command that stores
                ' its result in "SceneMacro_unitLabel&", which is then read back.
                SetSceneData("direct", "GetSceneData ""unitLabel:" + unitLabels(index) + """,SceneMacro_unitLabel&")
                GetSceneData("SceneMacro_unitLabel&", labelStr)

                If labelStr <> "-1" And labelStr <> "" Then
                    ' The key is the label value (the unit number) and the value is the label
                    ' name. Where two labels name the same unit, the later one in the list is kept.
                    result(labelStr) = unitLabels(index)
                End If
            Next
        End If

        SetSceneData("macroEnabled", macroEnabled)

        Return result
    End Function

#Region "クリックしてListヘッダをソートする"
    Private Sub RefValueListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles RefValueListView.ColumnClick
        ' The sorter column is set before the sort, and the focused entry's name is read from
        ' _refValue while the array still matches the ListView rows.
        refValueSorter.Col = e.Column
        Dim focusedRefValueName As String = Nothing
        If Me.RefValueListView.FocusedItem IsNot Nothing Then
            focusedRefValueName = Me._refValue(Me.RefValueListView.FocusedItem.Index).Name
        End If
        'Array.Sortメソッドに渡された順でソートをする
        Array.Sort(Me._refValue, refValueSorter)

        'リセットする
        CreateRefValueListView()
        '行を再選択する
        If Not String.IsNullOrEmpty(focusedRefValueName) Then
            ' The rebuild re-selects the row at the old selectRefIndex, which after sorting may
            ' hold a different entry. That selection is cleared, and the first entry whose name
            ' matches the remembered one, ignoring case, is selected instead.
            Dim maxValue As Integer = Me._refValue.Length
            For index As Integer = 0 To maxValue - 1
                If String.Compare(focusedRefValueName, Me._refValue(index).Name, True) = 0 Then
                    If Me.RefValueListView.SelectedIndices.Count > 0 AndAlso Me.RefValueListView.SelectedIndices(0) >= 0 Then
                        For Each i As Integer In Me.RefValueListView.SelectedIndices
                            Me.RefValueListView.Items(i).Focused = False
                            Me.RefValueListView.Items(i).Selected = False
                        Next
                    End If
                    Me.RefValueListView.Items(index).Focused = True
                    Me.RefValueListView.Items(index).Selected = True

                    Me.RefValueListView.EnsureVisible(index)
                    Exit For
                End If
            Next
        End If
    End Sub
#End Region

#Region "テキストエリアをクリックすると、スクリーン上のキーボードを閉じる"

    Public Sub txtMacro_SoftKeyBoardClose() Handles txtMacro.SoftKeyBoardClose
        Dim osInfo As System.OperatingSystem = System.Environment.OSVersion

        Dim p As PlatformID = osInfo.Platform
        ' On Windows CE the input panel is hidden only if _keyBord says it is shown; elsewhere
        ' _oskProcess is killed only if it exists and is still running.
        If p = PlatformID.WinCE Then
            If _keyBord = True Then
                SipShowIM(0)
                _keyBord = Not _keyBord
            End If
        Else
            If _oskProcess IsNot Nothing AndAlso Not _oskProcess.HasExited Then
                _oskProcess.Kill()
            End If
        End If


    End Sub
#End Region

#Region "ユーザー関数と参照値をクリックすると、フォーカスが試験入力エリア中に入る"
    Public Sub txtMacro_ClickContextMenuItem(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMacro.ClickContextMenuItem
        ' User functions are matched first; if any has the menu text, reference values are not
        ' checked. Every matching entry is inserted, since neither loop stops at its first match.
        Dim inserted As Boolean = False
        'ユーザー関数
        For Each func As FunctionInfo In _userFunctionInfo
            If txtMacro.ContextMenuItemText = func.Text Then
                InsertFunction(func)
                inserted = True
            End If
        Next func
        If inserted Then
            Exit Sub
        End If
        '参照値
        For Each ref As RefValue In Me._refValue
            If txtMacro.ContextMenuItemText = ref.Name Then
                InsertRefValue(ref)
            End If
        Next ref
    End Sub

    Private Sub txtMacro_ShowSearchForm(ByVal show As Boolean) Handles txtMacro.ShowSearchForm


        ' While the search form is shown, the support area and the read, save and display buttons
        ' are disabled; they are enabled again when show is False.
        Me.tscBtns.Enabled = Not show
        Me.tcSupport.Enabled = Not show
        Me.btnRead.Enabled = Not show
        Me.btnSave.Enabled = Not show
        Me.btnDisp.Enabled = Not show

    End Sub
    Public Sub InsertFunction(ByVal func As FunctionInfo)
        Dim funcInfo As FunctionInfo = func
        ' One empty constant is created per argument, so the inserted call has blank argument
        ' slots; with no arguments the array is empty. The text replaces any selection, and focus
        ' returns to the editor.
        Dim argval(funcInfo.ArgmentCount - 1) As IValueInfo
        For i As Integer = 0 To funcInfo.ArgmentCount - 1
            argval(i) = New ConstInfo("")
        Next
        txtMacro.SelectedText = funcInfo.GetInsertText(argval)
        txtMacro.Focus()
    End Sub

    Public Sub InsertRefValue(ByVal refval As RefValue)
        ' The name replaces the current selection, and focus goes back to the editor.
        txtMacro.SelectedText = refval.Name
        txtMacro.Focus()
    End Sub
#End Region


#Region "support Area発展"
    Private Sub btnRightLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRightLeft.Click

        ' When _supportAreaExpand is True the click hides the support controls and widens the
        ' editor to 965; otherwise it shows them and sets the width to 540. The flag flips last,
        ' so the next click does the opposite.
        If _supportAreaExpand Then
            Me.btnRightLeft.Icon = My.Resources.btnPageLEFT_Icon
            Me.btnRightLeft.IconDisabled = My.Resources.btnPageLEFT_IconDisabled
            tscBtns.Visible = False
            tcSupport.Visible = False
            txtMacro.Width = 965
        Else
            Me.btnRightLeft.Icon = My.Resources.btnPageRIGHT_Icon
            Me.btnRightLeft.IconDisabled = My.Resources.btnPageRIGHT_IconDisabled
            tscBtns.Visible = True
            tcSupport.Visible = True
            txtMacro.Width = 540
        End If
        _supportAreaExpand = Not _supportAreaExpand
    End Sub


#End Region

    ''' <summary>
    ''' Loads MacroTempFile into the editor. A missing file or a read failure clears the editor and
    ''' appends the load-error text plus CRLF to errMsg, keeping any text errMsg already held.
    ''' </summary>
    Private Sub SetSourceCode(ByRef errMsg As String)
        '原始コードのTextFileを読み込む
        Try
            If System.IO.File.Exists(MacroTempFile) Then
                ' StreamReader の新しいインスタンスを生成する
                Dim cReader As System.IO.StreamReader
                ' File.OpenText reads the file as UTF-8.
                cReader = System.IO.File.OpenText(MacroTempFile)
                txtMacro.Text = cReader.ReadToEnd()
                '閉じる
                cReader.Close()
            Else
                txtMacro.Text = ""
                errMsg = errMsg + GetText("ErrorFailedFileLoad") + vbCrLf
            End If
        Catch ex As Exception
            txtMacro.Text = ""
            errMsg = errMsg + GetText("ErrorFailedFileLoad") + vbCrLf
        End Try
    End Sub
End Class
