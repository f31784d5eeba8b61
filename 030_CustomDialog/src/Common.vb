' Shared helpers for the custom dialog feature. They set values on units addressed by number or
' label lists, convert between unit-number and item-ident lists and their display titles, find and
' build dialog forms from their XML definition, draw a drag rectangle on a container, and bring an
' already open dialog window back to the front. Unit lists are semicolon-separated strings whose
' items are plain numbers, labels, or titles of the form "No.Title" with an optional leading "*".
' GetUnitTitleWithNo builds that title form, and GetUnitNo, GetUnitNoFromTitle and
' GetUnitNoListFromMutiUnitString parse it back. The frame helpers share module-level labels and a
' flag, so MakeFrame must run before ResizeFrame or RemoveFrame.
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_CustomControl
Imports System.Windows.Forms
Imports System.IO
Imports AppFrameLib
Imports System.Reflection

''' <summary>
''' 汎用API
''' </summary>
''' <remarks></remarks>
Module Common

#Region "定数宣言"
    ''' <summary>
    ''' 定数宣言
    ''' </summary>
    ''' <remarks></remarks>
    'タイトル
    Public Const TITLE As String = "CustomDialog"
    'セッティングファイルパス
    Public Const SETTING_PATH As String = "RAMDisk\"
    'セッティングファイル名
    Public Const SETTING_FILE As String = "DialogSetting.ini"
    'ダイアログ名定数
    Public Const DIALOG_HEAD As String = "Dialog_"
    ''' <summary>
    ''' Prefix used alongside DIALOG_HEAD to name dialog sections or files.
    ''' </summary>
    Public Const PREVIEW_HEAD As String = "preview_"
    'ファイル拡張子定数
    Public Const XML As String = ".xml"
    ''' <summary>
    ''' Extension paired with XML for dialog definition files.
    ''' </summary>
    Public Const DLD As String = ".dld"
    'セッティングファイル設定キー定数
    Public Const DIALOG_SELECT As String = "DialogSetting.SelectedDialog"
    ''' <summary>
    ''' Setting keys are dotted "Section.Key" strings, and DIALOG_NONE is the value stored when no
    ''' dialog is selected.
    ''' </summary>
    Public Const DIALOG_LIST As String = "DialogSetting.DialogList"
    Public Const DIALOG_NONE As String = "None"
    Public Const COPY_DIALOG As String = "Copy_Dialog"

    ''' <summary>
    ''' Key names used when reading or writing unit data and region or model settings in the dialog
    ''' XML; EXPORT_DIALOGID is the section ID that an exported dialog file carries, and
    ''' CreateDialog imports it under the real dialog ID.
    ''' </summary>
    Public Const XML_SUFFIX As String = "_UnitData"
    Public Const REGION_DATA As String = "REGIONDATA.Figure"
    Public Const COLOR_EXTRACT As String = "REGIONDATA.ColorExtract"
    Public Const CLASSIFICATION As String = "Classification"
    Public Const MODELDICTIONARY As String = "ModelDictionary"
    Public Const EXPORT_DIALOGID As String = "ExportedDialog"
    'ダイアログサイズ定数
    Public Const PIC_WIDTH As Integer = 581
    ''' <summary>
    ''' Fixed size and position, in pixels, of the image picture area on the dialog.
    ''' </summary>
    Public Const PIC_HEIGHT As Integer = 427
    Public Const PIC_LOCATION_X As Integer = 425
    Public Const PIC_LOCATION_Y As Integer = 255
    '形状最小
    Public Const FORM_MIN_WIDTH As Integer = 100
    ''' <summary>
    ''' Smallest width and height, in pixels, a dialog form may be resized to.
    ''' </summary>
    Public Const FORM_MIN_HEIGHT As Integer = 100
    'マスタサイズ定数
    '項目数
    Public Const MAX_ITEM_NUM As Integer = 128
    'ダイアログ番号
    Public Const MAX_DIALOG_NUM As Integer = 999
    '部品番号
    Public Const MAX_UNITNO As Integer = 9999
    '座標(※範囲は除く)
    Public Const MIN_POSITION As Integer = 0
    ''' <summary>
    ''' Inclusive coordinate limits for position items; range items are not covered by these limits.
    ''' </summary>
    Public Const MAX_POSITION As Integer = 99999
    '2値化範囲
    Public Const MIN_BINARY As Integer = 0
    ''' <summary>
    ''' Binarization thresholds and color components are byte values, so both run from 0 to 255
    ''' inclusive.
    ''' </summary>
    Public Const MAX_BINARY As Integer = 255
    Public Const MIN_COLOR As Integer = 0
    Public Const MAX_COLOR As Integer = 255
    '色抽出
    Public Const MIN_SCATTERING As Integer = 0
    ''' <summary>
    ''' Allowed color-extraction scattering, from 0 to 127 inclusive.
    ''' </summary>
    Public Const MAX_SCATTERING As Integer = 127
    '画像サイズ設定
    '@フォントサイズ
    Public Const FONT_SIZE As Integer = 8
    ''' <summary>
    ''' Font size and fit size, in points, used when laying out image-size controls.
    ''' </summary>
    Public Const FIT_SIZE As Integer = 8
    '最小制御幅
    Public Const MIN_CONTROL_SIZE As Integer = 30
    'ウィンドウハンドル操作用
    '非同期最小化解除
    Private Const SW_RESTORE As Integer = 9
    'スタイルの取得
    Private Const GWL_EXSTYLE As Integer = -20
    'TopMostスタイル
    Private Const WS_EX_TOPMOST As Integer = &H8
#End Region
#Region "コントロールの枠表示関連処理"
    ''' <summary>
    ''' The two horizontal and two vertical one-pixel labels that draw the drag rectangle; the
    ''' arrays have three slots but MakeFrame only fills indexes 0 and 1.
    ''' </summary>
    Private hLine(2) As System.Windows.Forms.Label
    ''' <summary>
    ''' Left and right edges of the drag rectangle; ResizeFrame sets their heights.
    ''' </summary>
    Private vLine(2) As System.Windows.Forms.Label
    ''' <summary>
    ''' True while the frame labels are shown; ResizeFrame reveals them only while this is False,
    ''' and RemoveFrame resets it.
    ''' </summary>
    Private _ShowRect As Boolean = False
    ''' <summary>
    ''' Control that owns the frame labels; ResizeFrame converts points into its client coordinates.
    ''' </summary>
    Private _container As System.Windows.Forms.Control = Nothing
#End Region

#Region "スレッド処理"
    ''' <summary>
    ''' Win32 user32 imports used by WakeupWindow to restore and activate another window, and by
    ''' IsTopMost to read extended styles.
    ''' </summary>
    Private Declare Function SetForegroundWindow Lib "user32.dll" _
       (ByVal hWnd As IntPtr) As Boolean

    '最小化を解除する
    Private Declare Function ShowWindowAsync Lib "user32.dll" _
    (ByVal hWnd As IntPtr, _
     ByVal nCmdShow As Integer) As Boolean

    '最小化されているかを調べる
    Private Declare Function IsIconic Lib "user32.dll" _
    (ByVal hWnd As IntPtr) As Boolean

    'スタイルの取得
    Private Declare Function GetWindowLong Lib "user32.dll" _
    (ByVal hWnd As IntPtr, ByVal nIndex As Integer) As Integer

    ''' <summary>
    ''' Lets WakeupWindow reject a handle that no longer names a live window before restoring it.
    ''' </summary>
    Private Declare Function IsWindow Lib "user32.dll" (ByVal hWnd As IntPtr) As Boolean
#End Region

#Region "汎用関数"
    ''' <summary>
    ''' 指定部品項目へのユニットデータ設定処理
    ''' </summary>
    ''' <param name="unitNo">設定部品No群</param>
    ''' <param name="dataNo">設定対象部品項目No</param>
    ''' <param name="value">設定値</param>
    ''' <param name="isNumber">設定値が数値のとき：True　文字列のとき：False</param>
    ''' <returns>True： 正常終了　False:異常終了</returns>
    ''' <remarks></remarks>
    Public Function SetItemUnitDataByNo(ByVal unitNo As String, ByVal dataNo As Integer, ByVal value As String, ByVal isNumber As Boolean) As Boolean
        ' The loop writes the value to each unit in turn and stops at the first failure. Units
        ' already written stay changed, so a False result can follow a partial update.
        Dim ret As Integer = -1
        Dim units As String()
        Dim unit As String

        ' Splitting on ";" turns "3;7" into {"3","7"}. VB string comparison treats "" as Nothing,
        ' so an empty list or an empty item such as the one after a trailing ";" makes the method
        ' return False.
        If unitNo Is Nothing Then Return False
        units = unitNo.Split(";")
        If units(0) = Nothing Then Return False
        For Each unit In units
            If unit <> Nothing Then
                If isNumber Then
                    ' With isNumber set, the text goes through CDbl and is written as a number;
                    ' text that cannot convert throws instead of returning False.
                    ret = SetUnitData(CInt(unit), dataNo, CDbl(value))
                Else
                    ret = SetUnitData(CInt(unit), dataNo, value)
                End If
                ' SetUnitData returns 0 on success, so any other code ends the loop with False.
                If ret <> 0 Then
                    Return False
                End If
            Else
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' 指定部品項目へのユニットデータ設定処理
    ''' </summary>
    ''' <param name="unitNo">設定部品No群</param>
    ''' <param name="ident">項目名</param>
    ''' <param name="value">設定値</param>
    ''' <param name="isNumber">設定値が数値のとき：True　文字列のとき：False</param>
    ''' <returns>True： 正常終了　False:異常終了</returns>
    ''' <remarks></remarks>
    Public Function SetItemUnitDataByNo(ByVal unitNo As String, ByVal ident As String, ByVal value As String, ByVal isNumber As Boolean) As Boolean
        ' Works like the data-number overload, except that the item is named by its ident string.
        Dim ret As Integer = -1
        Dim units As String()
        Dim unit As String

        ' Nothing, an empty string, or an empty item in the ";" list all give False.
        If unitNo Is Nothing Then Return False
        units = unitNo.Split(";")
        If units(0) = Nothing Then Return False
        For Each unit In units
            If unit <> Nothing Then
                If isNumber Then
                    ret = SetUnitData(CInt(unit), ident, CDbl(value))
                Else
                    ret = SetUnitData(CInt(unit), ident, value)
                End If
                ' A nonzero status from SetUnitData stops the loop; units earlier in the list keep
                ' their new value.
                If ret <> 0 Then
                    Return False
                End If
            Else
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' 指定部品項目へのユニットデータ設定処理
    ''' </summary>
    ''' <param name="unitLabel">設定部品ラベル群</param>
    ''' <param name="ident">項目名</param>
    ''' <param name="value">設定値</param>
    ''' <param name="isNumber">設定値が数値のとき：True　文字列のとき：False</param>
    ''' <returns>True： 正常終了　False:異常終了</returns>
    ''' <remarks></remarks>
    Public Function SetItemUnitDataByLabel(ByVal unitLabel As String, ByVal ident As String, ByVal value As String, ByVal isNumber As Boolean) As Boolean

        ' Targets units by label instead of number. Each label is turned into a unit number
        ' through GetUnitNoFromLabel before the value is written to the named item.
        Dim ret As Integer = -1
        If unitLabel Is Nothing OrElse _
           unitLabel = "" Then
            Return False
        End If

        ' Split, unlike String.Split, yields a one-element array for any non-empty text, so the
        ' check against units(0) guards the leading empty item of text like ";a".
        Dim units As String() = Split(unitLabel, ";")
        If units.Length <= 0 OrElse _
           units(0) = "" Then
            Return False
        End If

        Dim unitTitle As String
        Dim unitNo As String
        For Each unitTitle In units
            ' GetUnitNoFromLabel gives an Integer, which is stored here as text and read back with
            ' CDbl and CInt. A label it cannot resolve gives -1, which ends the loop with False.
            unitNo = GetUnitNoFromLabel(unitTitle)
            If CDbl(unitNo) >= 0 Then
                If isNumber Then
                    ret = SetUnitData(CInt(unitNo), ident, CDbl(value))
                Else
                    ret = SetUnitData(CInt(unitNo), ident, value)
                End If

                If ret <> 0 Then
                    Return False
                End If
            Else
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' 指定部品項目へのユニットデータ設定処理
    ''' </summary>
    ''' <param name="unitLabel">設定部品ラベル群</param>
    ''' <param name="dataNo">設定対象部品項目No</param>
    ''' <param name="value">設定値</param>
    ''' <param name="isNumber">設定値が数値のとき：True　文字列のとき：False</param>
    ''' <returns>True： 正常終了　False:異常終了</returns>
    ''' <remarks></remarks>
    Public Function SetItemUnitDataByLabel(ByVal unitLabel As String, ByVal dataNo As Integer, ByVal value As String, ByVal isNumber As Boolean) As Boolean

        ' Same as the ident overload, but the item is chosen by data number and the unit number
        ' stays an Integer.
        Dim ret As Integer = -1
        If unitLabel Is Nothing OrElse _
           unitLabel = "" Then
            Return False
        End If

        Dim units As String() = Split(unitLabel, ";")
        If units.Length <= 0 OrElse _
           units(0) = "" Then
            Return False
        End If

        Dim unitTitle As String
        Dim unitNo As Integer
        For Each unitTitle In units
            unitNo = GetUnitNoFromLabel(unitTitle)
            ' Unresolved labels come back as -1; the method returns False at the first one, after
            ' earlier labels have already been written.
            If unitNo >= 0 Then
                If isNumber Then
                    ret = SetUnitData(unitNo, dataNo, CDbl(value))
                Else
                    ret = SetUnitData(unitNo, dataNo, value)
                End If

                If ret <> 0 Then
                    Return False
                End If
            Else
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' 部品ラベル群から最初の部品Noを取得する
    ''' </summary>
    ''' <param name="labelString">部品ラベル群</param>
    ''' <returns>部品No</returns>
    ''' <remarks></remarks>
    Public Function GetFirstUnitNoFromLabel(ByVal labelString As String) As Integer
        ' Only the first label of a ";" list is resolved; for "labA;labB" the result is the unit
        ' number of labA, or -1 when the text is Nothing or empty.
        If labelString Is Nothing OrElse _
           labelString = "" Then
            Return -1
        End If

        Dim labelStrings As String() = Split(labelString, ";")
        Return GetUnitNoFromLabel(labelStrings(0))
    End Function

    ''' <summary>
    ''' Returns the XML file that holds the given dialog. The per-line temp file in the RAM disk is
    ''' checked first; if it exists it alone decides, and a missing dialog section there returns
    ''' Nothing without looking at the user CustomDialog.xml.
    ''' </summary>
    Public Function GetFileFullName(ByVal dialogID As String) As String
        Dim strFile As String
        Dim serial As Serializer

        'RAMDisk
        strFile = GetFzPath(FzPathKind.User_RAMDisk) & "RAMDisk\temp\" & GetTempFileName()
        ' The temp name comes from GetTempFileName, so each core line looks at its own
        ' RAMDisk\temp file.
        If IsExistFile(strFile) Then
            serial = New Serializer(strFile, TITLE, True)
            If serial.ElementExist(DIALOG_HEAD & dialogID) Then
                Return strFile
            Else
                Return Nothing
            End If
        End If

        ' Reached only when no temp file exists; the user dialog folder's CustomDialog.xml must
        ' then contain the section.
        strFile = GetFzPath(FzPathKind.User_DialogFiles) & "CustomDialog.xml"
        If IsExistFile(strFile) Then
            serial = New Serializer(strFile, TITLE, True)
            If serial.ElementExist(DIALOG_HEAD & dialogID) Then
                Return strFile
            Else
                Return Nothing
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' 部品の存在確認
    ''' </summary>
    ''' <param name="sceneNo">シーンNo</param>
    ''' <param name="unitNo">部品No</param>
    ''' <returns>部品番号に存在する場合：True そうでなければFalse</returns>
    ''' <remarks></remarks>
    Public Function CheckUnitExist(ByVal sceneNo As Integer, ByVal unitNo As Integer, _
                                      Optional ByVal itemIdent As String = Nothing) As Boolean
        ' A unit exists when the scene reports a non-empty item ident for it. If itemIdent is
        ' given, that ident must also match, ignoring case, so "search" matches "Search".
        Dim ident As String

        ' A negative sceneNo is resolved to the current scene inside GetUnitItemIdent.
        ident = GetUnitItemIdent(sceneNo, unitNo)

        If String.IsNullOrEmpty(ident) Then
            Return False
        End If

        If itemIdent IsNot Nothing Then
            If String.Compare(itemIdent, ident, True) = 0 Then
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' コンボボックスを探す(コンボボックスで見つかった先頭のインデックス)
    ''' </summary>
    ''' <param name="comboBox">探すコンボボックス</param>
    ''' <param name="targetStr">探す文字列</param>
    ''' <returns>見つかったアイテムのインデックス 存在しなければ-1</returns>
    ''' <remarks></remarks>
    Public Function FindString(ByVal comboBox As ComboBoxEx, _
                                  ByVal targetStr As String) As Integer
        ' Returns the index of the first item whose string form equals targetStr exactly, with
        ' case counted, or -1 when nothing matches. Each item is cast to String, so the combo box
        ' is expected to hold strings.
        Dim i As Integer

        For i = 0 To comboBox.Items.Count - 1
            If targetStr.Equals(CType(comboBox.Items.Item(i), String)) Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' リストの選択数を取得する
    ''' </summary>
    ''' <param name="listView">リストビュー</param>
    ''' <returns>選択数</returns>
    ''' <remarks></remarks>
    Public Function GetCheckedCount(ByRef listView As ListView) As Integer
        ' Counts checked items by scanning every item, so the cost grows with the list length.
        Dim checkItemCount As Integer = 0

        For index As Integer = 0 To listView.Items.Count - 1
            If listView.Items.Item(index).Checked Then
                checkItemCount += 1
            End If
        Next

        Return checkItemCount
    End Function

    ''' <summary>
    ''' 選択されているリストを取得する
    ''' </summary>
    ''' <param name="listView">リストビュー</param>
    ''' <param name="searchIndex">選択順番(0オリジン)</param>
    ''' <returns>リストビューアイテム</returns>
    ''' <remarks></remarks>
    Public Function GetCheckedItem(ByRef listView As ListView, ByVal searchIndex As Integer) As ListViewItem
        ' searchIndex counts checked items only. With items 0 to 4 and items 1 and 3 checked,
        ' searchIndex 1 skips item 1 (checked position 0) and returns item 3.
        Dim checkItemIndex As Integer = 0
        Dim searchItemIndex As Integer = 0

        For index As Integer = 0 To listView.Items.Count - 1
            If listView.Items.Item(index).Checked Then
                If checkItemIndex = searchIndex Then
                    searchItemIndex = index
                    Exit For
                End If
                checkItemIndex += 1
            End If
        Next

        Return listView.Items.Item(searchItemIndex)
    End Function

    ''' <summary>
    ''' 型が適合かどうか
    ''' </summary>
    ''' <param name="type">型</param>
    ''' <returns>適合の場合：True　不適合の場合：False</returns>
    ''' <remarks></remarks>
    Public Function IsLegalType(ByVal type As Type) As Boolean
        ' Only Integer, Double, String, Size, Point, ACTION and Font count as legal; every other
        ' type, including Nothing, falls through to False.
        Select Case True
            Case type Is GetType(Integer)
                Return True
            Case type Is GetType(Double)
                Return True
            Case type Is GetType(String)
                Return True
            Case type Is GetType(Size)
                Return True
            Case type Is GetType(Point)
                Return True
            Case type Is GetType(ACTION)
                Return True
            Case type Is GetType(Font)
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' タイトル群から部品番号とタイトル群 ＆ 複合部品でのシーンを取得する
    ''' </summary>
    ''' <param name="unitStr">タイトル群</param>
    ''' <param name="scnNo">シーン番号</param>
    ''' <param name="unitNo">部品番号群</param>
    ''' <param name="unitIdent">項目名群</param>
    ''' <returns>True 取得成功 / False 取得失敗</returns>
    '''<remarks>部品No群, 項目名群が戻り</remarks>
    Public Function GetUnitNo(ByVal unitStr As String, ByVal scnNo As Integer, _
                              ByRef unitNo As String, ByRef unitIdent As String) As Boolean
        ' Parses a title list into unit numbers and item idents. "*3.Search" gives unitNo "3", and
        ' "3.A;*5.B" gives unitNo "3;5" and unitIdent "identA;identB", both in the same order.
        If unitStr Is Nothing OrElse _
           unitStr = "" Then
            Return False
        End If
        Dim targetStartIndex As Integer = 0 '対象文字列の開始インデックス
        Dim unitStringS As String()         '単一タイトル群
        Dim index As Integer                'ループ用カウンタ変数
        Dim unitNoText As String
        ' A leading "*" marks a checked unit in the title form built by GetUnitTitleWithNo and
        ' must be dropped before the number is read.
        If unitStr.Substring(0, 1) = "*" Then   '先頭が「*」の場合
            targetStartIndex = 1
        End If
        'タイトル群中の「*」を除く
        unitStr = unitStr.Substring(targetStartIndex, unitStr.Length - targetStartIndex)
        ' A single title with no ";" uses the text before the first "."; a bare number such as
        ' "12" also works because Split(".") then returns the whole text.
        If unitStr.IndexOf(";") = -1 Then
            unitNo = unitStr.Split(".")(0)
            unitIdent = GetUnitItemIdent(scnNo, CInt(unitNo))
        ElseIf unitStr.IndexOf(".") <> -1 Then
            ' A list with ";" is accepted only when it also contains a "."; a list of bare numbers
            ' such as "3;5" returns False.
            unitStringS = unitStr.Split(";")
            If unitStringS(0) Is Nothing Then Return False

            '先頭を取得
            unitNo = unitStringS(0).Split(".")(0)
            unitIdent = GetUnitItemIdent(scnNo, CInt(unitNo))
            For index = 1 To unitStringS.Length - 1
                If unitStringS(index) Is Nothing Then Return False
                targetStartIndex = 0
                ' Each later item has its own optional "*" stripped from the number part. An empty
                ' item, as after a trailing ";", makes Substring(0, 1) throw.
                unitNoText = unitStringS(index).Split(".")(0)
                If unitNoText.Substring(0, 1) = "*" Then   '先頭が「*」の場合
                    targetStartIndex = 1
                End If
                'タイトル群中の「*」を除く
                unitNoText = unitNoText.Substring(targetStartIndex, unitNoText.Length - targetStartIndex)
                ' Insert at the string's end appends, so unitNo and unitIdent grow as parallel ";"
                ' lists.
                unitNo = unitNo.Insert(unitNo.Length, ";" & unitNoText)
                unitIdent = unitIdent.Insert(unitIdent.Length, ";" & GetUnitItemIdent(scnNo, CInt(unitNoText)))
            Next index
        Else
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' 部品No群, 項目名群, 複合部品でのシーンからタイトル群を取得する
    ''' </summary>
    ''' <param name="unitNo">部品番号群</param>
    ''' <param name="unitIdent">項目名群</param>
    ''' <param name="scnNo">シーン番号</param>
    ''' <param name="unitStr">取得したタイトル群</param>
    ''' <returns>True 取得成功 / False 取得失敗</returns>
    Public Function GetUnitStr(ByVal unitNo As String, ByVal unitIdent As String, ByVal scnNo As Integer, ByRef unitStr As String) As Boolean
        '部品No, 部品項目が無効な場合
        If unitNo Is Nothing OrElse _
           unitNo = "" Then
            ' Inverse of GetUnitNo: each number in the list must still carry the given item ident
            ' in the scene before its display title is added.
            Return False
        End If

        If unitIdent Is Nothing Then
            Return False
        End If
        Dim unitIdents() As String  '項目グループ
        Dim unitNos() As String     '番号グループ
        Dim index As Integer        'ループ用カウンタ変数
        unitStr = ""

        ' A single number with a single ident: on a match unitStr becomes a title such as
        ' "5.Search" or "*5.Search". On a mismatch unitStr stays "" yet True is returned, so
        ' callers must check unitStr as well as the result.
        If unitNo.IndexOf(";") = -1 And _
           unitIdent.IndexOf(";") = -1 Then
            If GetUnitItemIdent(scnNo, CInt(unitNo)) = unitIdent Then
                unitStr = GetUnitTitleWithNo(scnNo, CInt(unitNo))
            End If
        ElseIf unitNo.IndexOf(";") <> -1 And _
               unitIdent.IndexOf(";") <> -1 Then
            ' Both sides hold lists; they must have the same length, and any position whose ident
            ' differs clears unitStr and returns False.
            unitNos = unitNo.Split(";")
            unitIdents = unitIdent.Split(";")
            If unitNos.Length = unitIdents.Length Then
                '部品番号のチェック。部品を順番に取得していく
                '取得に失敗した場合Falseが戻る
                If GetUnitItemIdent(scnNo, CInt(unitNos(0))) = unitIdents(0) Then
                    unitStr = GetUnitTitleWithNo(scnNo, CInt(unitNos(0)))
                Else
                    unitStr = ""
                    Return False
                End If
                For index = 1 To unitNos.Length - 1
                    If GetUnitItemIdent(scnNo, CInt(unitNos(index))) = unitIdents(index) Then
                        unitStr = unitStr & ";" & GetUnitTitleWithNo(scnNo, CInt(unitNos(index)))
                    Else
                        unitStr = ""
                        Return False
                    End If
                Next
            Else
                Return False
            End If
        End If

        ' When only one of unitNo and unitIdent contains ";", neither branch runs, and True is
        ' returned with unitStr left empty.
        Return True
    End Function

    ''' <summary>
    ''' 定義No.名称が規定数値である
    ''' </summary>
    ''' <param name="unitNo">部品No</param>
    ''' <param name="unitIdent">項目名</param>
    ''' <returns>規定能性が有効な場合:数値 / 規定数値が無効な場合:0があたえられる</returns>
    ''' <remarks></remarks>
    Public Function NumberCheck(ByRef unitNo As String, ByRef unitIdent As String) As Integer
        ' Returns the first number of a ";" list, so "12;15" gives 12. For Nothing or a
        ' non-numeric first item, both ByRef arguments are reset to unit 0 and its ident, and 0 is
        ' returned.
        If unitNo Is Nothing Then
            unitNo = "0"
            unitIdent = FZ_FormBase.FZ_FormBase.GetUnitItemIdent(0)
            Return 0
        ElseIf IsNumeric(unitNo.Split(";")(0)) Then
            Return CInt(unitNo.Split(";")(0))
        End If
        unitNo = "0"
        unitIdent = FZ_FormBase.FZ_FormBase.GetUnitItemIdent(0)
        Return 0
    End Function

#Region "コントロールの枠表示関連処理"
    ''' <summary>
    ''' 矩形再生成ON／OFF設定メソッド
    ''' </summary>
    ''' <param name="showRect">Trueの場合表示</param>
    ''' <remarks></remarks>
    Public Sub ShowRect(ByVal showRect As Boolean)
        ' While this is True, ResizeFrame moves and sizes the frame but does not make it visible.
        _ShowRect = showRect
    End Sub

    ''' <summary>
    ''' 矩形生成用コントロールを生成
    ''' </summary>
    ''' <param name="Container"></param>
    ''' <remarks></remarks>
    Public Sub MakeFrame(ByVal Container As Control)
        ' Must run before ResizeFrame or RemoveFrame, which use these labels and this container.
        ' Calling it again adds four new labels to the new container.
        _container = Container
        hLine(0) = New System.Windows.Forms.Label
        hLine(1) = New System.Windows.Forms.Label
        vLine(0) = New System.Windows.Forms.Label
        vLine(1) = New System.Windows.Forms.Label

        ' Each label starts one pixel thick with zero length; ResizeFrame later sets the length.
        hLine(0).Size = New Size(0, 1)
        hLine(1).Size = New Size(0, 1)
        vLine(0).Size = New Size(1, 0)
        vLine(1).Size = New Size(1, 0)

        hLine(0).BackColor = Color.RosyBrown
        hLine(1).BackColor = Color.RosyBrown
        vLine(0).BackColor = Color.RosyBrown
        vLine(1).BackColor = Color.RosyBrown

        hLine(0).Location = New Point(0, 0)
        hLine(1).Location = New Point(0, 0)
        vLine(0).Location = New Point(0, 0)
        vLine(1).Location = New Point(0, 0)

        Container.Controls.Add(hLine(0))
        Container.Controls.Add(hLine(1))
        Container.Controls.Add(vLine(0))
        Container.Controls.Add(vLine(1))

        ' The labels start hidden; the first ResizeFrame after this, or after RemoveFrame, shows
        ' them.
        hLine(0).Visible = False
        hLine(1).Visible = False
        vLine(0).Visible = False
        vLine(1).Visible = False
    End Sub

    ''' <summary>
    ''' 矩形生成用枠をリサイズする
    ''' </summary>
    ''' <param name="stpt">ドラッグ開始地点</param>
    ''' <param name="nowpt">ドラッグ終了地点</param>
    ''' <param name="baseForm"></param>
    ''' <remarks></remarks>
    Public Sub ResizeFrame(ByVal stpt As Point, ByVal nowpt As Point, _
                           Optional ByVal baseForm As Control = Nothing)
        ' Points come from a drag in either direction. When baseForm is given they are in its
        ' coordinates and are mapped through screen coordinates into the container's client area.
        Dim minp As Point
        Dim maxp As Point
        If baseForm IsNot Nothing Then
            stpt = _container.PointToClient(baseForm.PointToScreen(stpt))
            nowpt = _container.PointToClient(baseForm.PointToScreen(nowpt))
        End If

        ' Normalizing the corners lets dragging up or left work. For start (50,40) and current
        ' point (10,90), minp is (10,40) and maxp is (50,90), giving top and bottom edges of width
        ' 40 and side edges of height 50.
        minp = New Point()
        minp.X = Math.Min(stpt.X, nowpt.X)
        minp.Y = Math.Min(stpt.Y, nowpt.Y)
        maxp = New Point()
        maxp.X = Math.Max(stpt.X, nowpt.X)
        maxp.Y = Math.Max(stpt.Y, nowpt.Y)

        hLine(0).Location = minp
        hLine(0).Width = maxp.X - minp.X
        ' The bottom edge starts at the left x and the lower y.
        hLine(1).Location = New Point(minp.X, maxp.Y)
        hLine(1).Width = maxp.X - minp.X

        vLine(0).Location = minp
        vLine(0).Height = maxp.Y - minp.Y
        ' The right edge starts at the right x and the upper y.
        vLine(1).Location = New Point(maxp.X, minp.Y)
        vLine(1).Height = maxp.Y - minp.Y

        ' The first resize after the frame was hidden brings the lines in front of other controls
        ' and shows them; later resizes only move and size them.
        If _ShowRect = False Then
            hLine(0).BringToFront()
            hLine(1).BringToFront()
            vLine(0).BringToFront()
            vLine(1).BringToFront()

            hLine(0).Visible = True
            hLine(1).Visible = True
            vLine(0).Visible = True
            vLine(1).Visible = True

            _ShowRect = True
        End If
    End Sub

    ''' <summary>
    ''' 矩形生成用枠を消す
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RemoveFrame()
        ' Sending the labels to the back and hiding them lets the next ResizeFrame bring them
        ' forward again, since the flag is cleared here.
        hLine(0).SendToBack()
        hLine(1).SendToBack()
        vLine(0).SendToBack()
        vLine(1).SendToBack()
        hLine(0).Visible = False
        hLine(1).Visible = False
        vLine(0).Visible = False
        vLine(1).Visible = False

        _ShowRect = False
    End Sub
#End Region

    ''' <summary>
    ''' 部品名群から部品Noの配列取得
    ''' </summary>
    ''' <param name="text">部品名群(「;」区切り)</param>
    ''' <returns>部品Noの配列</returns>
    ''' <remarks>
    ''' 取得できなかった部品は含まれない
    ''' ０件も可
    ''' </remarks>
    Public Function GetUnitNoListFromMutiUnitString(ByVal text As String) As Integer()
        ' For "*3.A;5.B" the result is {3, 5}. Empty items give -1 and are left out, so an empty
        ' text yields an empty array, while a non-numeric number part throws from Integer.Parse.
        Dim retList As List(Of Integer)
        Dim unitTitleList As String()
        Dim unitTitle As String
        Dim unitNo As Integer

        retList = New List(Of Integer)
        unitTitleList = Split(text, ";")
        For Each unitTitle In unitTitleList
            unitNo = GetUnitNoFromTitle(unitTitle)

            If unitNo >= 0 Then
                retList.Add(unitNo)
            End If
        Next unitTitle

        Return retList.ToArray()
    End Function

    ''' <summary>
    ''' 部品タイトルから部品番号を取得
    ''' </summary>
    ''' <param name="title">部品タイトル</param>
    ''' <returns>有効　部品Noが戻る / 無効　-1が戻る</returns>
    ''' <remarks></remarks>
    Public Function GetUnitNoFromTitle(ByVal title As String) As Integer

        ' Reads the number before the first "." and removes every "*", so "*12.Measure" gives 12.
        ' Nothing or "" returns -1, and non-numeric text throws rather than returning -1.
        Dim ret As Integer = -1
        If title Is Nothing OrElse _
           title = "" Then
            Return ret
        End If

        Dim unitNoText As String

        unitNoText = title.Split(".")(0)
        '先頭が「*」の場合
        unitNoText = unitNoText.Replace("*", "")
        ret = Integer.Parse(unitNoText)

        Return ret
    End Function
    ''' <summary>
    ''' 部品タイトルからシーン番号を取得
    ''' </summary>
    ''' <param name="title">部品タイトル</param>
    ''' <returns>有効　シーン番号が戻る / 無効　-1が戻る</returns>
    ''' <remarks></remarks>
    Public Function GetSceneNoFromTitle(ByVal title As String) As Integer

        ' Reads the number before the first ".", so "3.Scene" gives 3. Nothing or "" returns -1,
        ' and a leading "*" or other non-numeric text makes Integer.Parse throw.
        Dim ret As Integer = -1
        If title Is Nothing OrElse _
           title = "" Then
            Return ret
        End If

        Dim sceneNoText As String

        sceneNoText = title.Split(".")(0)
        ret = Integer.Parse(sceneNoText)

        Return ret
    End Function

    ''' <summary>
    ''' ダイアログタイプよりダイアログタイプ文字列取得
    ''' </summary>
    ''' <param name="kind">ダイアログタイプ</param>
    ''' <returns>ダイアログタイプ文字列</returns>
    ''' <remarks></remarks>
    Public Function GetDialogKindName(ByVal kind As DIALOG_TYPE) As String
        ' Looks up the localized display name for a dialog kind in the CustomDialog text table,
        ' which is opened and then closed again before returning. A kind with no case returns "".
        Dim textData As IntPtr
        Dim retText As String = ""
        '****************************************************
        textData = FZ_FormBase.FZ_FormBase.OpenTextData(TITLE, 0)
        '****************************************************
        Select Case kind
            Case DIALOG_TYPE.Normal
                retText = FZ_FormBase.FZ_FormBase.GetText(textData, "DialogNormal")
            Case DIALOG_TYPE.RegionSet
                retText = FZ_FormBase.FZ_FormBase.GetText(textData, "DialogRegionSetting")
            Case DIALOG_TYPE.PositionSet
                retText = FZ_FormBase.FZ_FormBase.GetText(textData, "DialogPositionSetting")
            Case DIALOG_TYPE.ColorExtract
                retText = FZ_FormBase.FZ_FormBase.GetText(textData, "DialogColorExtract")
            Case DIALOG_TYPE.Binary
                retText = FZ_FormBase.FZ_FormBase.GetText(textData, "DialogBinary")
            Case DIALOG_TYPE.ClassificationModel
                retText = FZ_FormBase.FZ_FormBase.GetText(textData, "DialogClassificationModelRegist")
            Case DIALOG_TYPE.DictionaryModel
                retText = FZ_FormBase.FZ_FormBase.GetText(textData, "DialogDictionaryModelRegist")
        End Select
        '****************************************************
        FZ_FormBase.FZ_FormBase.CloseTextData(textData)
        '****************************************************
        Return retText
    End Function

    ''' <summary>
    ''' シーン番号付きのシーンタイトルを取得する
    ''' </summary>
    ''' <param name="sceneNo">シーン番号</param>
    ''' <returns>シーンタイトル</returns>
    Public Function GetSceneTitleWithNo(ByVal sceneNo As Integer) As String
        ' A negative sceneNo means no specific scene, and returns the localized "CurrentScene"
        ' text instead of a numbered title.
        Dim title As String
        '****************************************************
        Dim textData As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(Common.TITLE, 0)
        title = FZ_FormBase.FZ_FormBase.GetText(textData, "CurrentScene")
        FZ_FormBase.FZ_FormBase.CloseTextData(textData)
        If sceneNo < 0 Then
            Return title
        End If
        Dim titleWithNo As String
        ' A scene titled "Inspect" as scene 2 gives "2.Inspect", the same "No.Title" shape that
        ' GetSceneNoFromTitle parses. A Nothing or empty title is returned unchanged without the
        ' number.
        titleWithNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneTitle(sceneNo)
        If titleWithNo <> Nothing Then
            titleWithNo = sceneNo.ToString & "." & titleWithNo
        End If
        '****************************************************
        Return titleWithNo
    End Function

    ''' <summary>
    ''' 部品Noを部品表示タイトル名称を取得する
    ''' </summary>
    ''' <param name="sceneNo">シーン番号</param>
    ''' <param name="unitNo">部品No</param>
    ''' <returns>部品名称</returns>
    Public Function GetUnitTitleWithNo(ByVal sceneNo As Integer, ByVal unitNo As Integer) As String
        ' Builds the title form the parsing helpers read. Unit 5 titled "Search" gives "5.Search",
        ' and "*5.Search" when the unit's Is_ItemChecked info is nonzero. A negative sceneNo means
        ' the current scene.
        Dim titleWithNo As String
        '****************************************************
        If sceneNo < 0 Then
            sceneNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo
        End If
        titleWithNo = FZ_FormBase.FZ_FormBase.GetUnitTitle(sceneNo, unitNo)
        '****************************************************
        titleWithNo = unitNo.ToString & "." & FZ_FormBase.FZ_FormBase.GetUnitTitle(sceneNo, unitNo)
        If FZ_FormBase.FZ_FormBase.GetUnitInfo(sceneNo, unitNo, FZ_FormBase.FZ_FormBase.UnitInfoKind.Is_ItemChecked) <> 0 Then
            titleWithNo = "*" + titleWithNo
        End If
        '****************************************************
        Return titleWithNo
    End Function

    ''' <summary>
    ''' 部品ラベルから部品Noを取得
    ''' </summary>
    ''' <param name="label">部品ラベル</param>
    ''' <returns>数字のとき：部品Noが戻る / その他： -1</returns>
    ''' <remarks></remarks>
    Public Function GetUnitNoFromLabel(ByVal label As String) As Integer
        ' The label is resolved through the scene data key "unitLabel:" plus the label. Any
        ' non-numeric reply, including the initial "" when nothing is written back, gives -1.
        Dim unitNo As String = ""

        GetSceneData("unitLabel:" & label, unitNo)
        If IsNumeric(unitNo) Then
            Return CInt(unitNo)
        Else
            Return -1
        End If
    End Function


    ''' <summary>
    ''' Builds the form for dialogId from the XML file and returns it, or Nothing after showing an
    ''' error. The text table opened here is closed on every return path.
    ''' </summary>
    Public Function CreateDialog(ByVal file As String, ByVal dialogId As String, ByVal mode As DialogType, ByVal dataSetMode As DataSetMode, Optional ByVal owner As Form = Nothing) As Form
        Dim dialogKind As Integer
        Dim dialogSection As String
        Dim mainForm As ICustomForm
        Dim textData As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(TITLE, 0)

        ' The dialog section is named DIALOG_HEAD plus the ID; without it the user sees an error
        ' and no form is made.
        Dim serial As New Serializer(file, TITLE, True)

        '指定されたＩＤはＸＭＬファイルに存在しない
        If Not serial.ElementExist(DIALOG_HEAD & dialogId) Then
            MessageDialog.ShowMessageWindow(FZ_FormBase.FZ_FormBase.GetText(textData, "ErrorDialog1") & _
                                                                 vbNewLine & FZ_FormBase.FZ_FormBase.GetText(textData, "ErrorDialog2"), FZ_FormBase.FZ_FormBase.GetText(textData, "ErrorTitle"))
            FZ_FormBase.FZ_FormBase.CloseTextData(textData)
            Return Nothing
        End If

        dialogSection = DIALOG_HEAD & dialogId
        Dim iMode As Integer = 0
        serial.GetValue(dialogSection, "DialogMode", GetType(String), iMode)
        ' DialogMode 1 marks a dialog whose definition lives in an exported gallery file. The
        ' section named by EXPORT_DIALOGID in that file is copied into this dialog's section, and
        ' DialogID is then set to the real ID.
        If iMode = 1 Then
            Dim isCopy As Boolean = False
            'Exportされたダイアログを取り込む処理
            Dim fileName As String = ""
            serial.GetValue(dialogSection, "DialogFileName", GetType(String), fileName)
            Dim filePath As String
            ' A file name without a backslash is looked up in the user gallery's DialogGallery
            ' folder; any other name is combined with the basic-setting gallery path.
            If fileName.IndexOf("\") = -1 Then
                filePath = Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.UserDialogGallery), "DialogGallery")
            Else
                filePath = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.BasicSetting_DialogGallery)
            End If
            ' IsExistFile returns 0 when the file is missing. A missing file or a serializer error
            ' sets isCopy, which skips the import and leaves the section as it is.
            If FZ_FormBase.FZ_FormBase.IsExistFile((Path.Combine(filePath, fileName))) = 0 Then
                isCopy = True
            End If
            Dim tmpSerial As New Serializer(Path.Combine(filePath, fileName), TITLE, True)
            If tmpSerial.errFlag = True Then
                isCopy = True
            End If
            If isCopy = False Then
                serial.ImportElements(tmpSerial, DIALOG_HEAD & EXPORT_DIALOGID, serial, DIALOG_HEAD & dialogId)
                serial.SetValue(DIALOG_HEAD & dialogId, "DialogID", GetType(String), dialogId)
            End If
        End If
        serial.GetValue(DIALOG_HEAD & dialogId, "DialogKind", GetType(Integer), dialogKind)

        ' Only Normal dialogs may run modeless; any other kind shows a type error and returns
        ' Nothing.
        If mode = DialogType.Modeless AndAlso Not dialogKind = DIALOG_TYPE.Normal Then
            MessageDialog.ShowMessageWindow(FZ_FormBase.FZ_FormBase.GetText(textData, "MessageTypeError"), FZ_FormBase.FZ_FormBase.GetText(textData, "ErrorTitle"))
            FZ_FormBase.FZ_FormBase.CloseTextData(textData)
            Return Nothing
        End If

        mainForm = Nothing
        ' DialogKind 0 to 6 selects the form class, in the same order as the DIALOG_TYPE cases in
        ' GetDialogKindName; any other value leaves mainForm Nothing.
        Select Case dialogKind
            Case 0
                mainForm = New CustomForm(file, dialogId, False)
            Case 1
                mainForm = New SetRegionForm(file, dialogId)
            Case 2
                mainForm = New SetPositionForm(file, dialogId)
            Case 3
                mainForm = New ColorExtractForm(file, dialogId)
            Case 4
                mainForm = New SetBinaryForm(file, dialogId)
            Case 5
                mainForm = New ClassificationModelForm(file, dialogId)
            Case 6
                mainForm = New ModelDictionaryForm(file, dialogId)
        End Select

        If mainForm IsNot Nothing Then
            mainForm.DialogType = mode
            mainForm.DataSetMode = dataSetMode
        End If

        ' A form whose constructor flagged an error is disposed and not returned.
        If mainForm IsNot Nothing AndAlso mainForm.Error Then
            CType(mainForm, Form).Dispose()
            mainForm = Nothing
        End If
        FZ_FormBase.FZ_FormBase.CloseTextData(textData)

        If mainForm IsNot Nothing Then
            Return CType(mainForm, Form)
        Else
            Return Nothing
        End If
    End Function


    ''' <summary>
    ''' 言語情報に応じたテキスト変換処理
    ''' </summary>
    ''' <param name="universalText">対象テキスト</param>
    ''' <returns>対象テキストに対応する現在の言語ネイティブテキスト</returns>
    Public Function GetLocalizedText(ByVal universalText As String) As String
        ' Maps a language-neutral text to the current UI language through MessageManager.
        Return MessageManager.ConvertToLocalizedText(universalText)
    End Function

    ''' <summary>
    ''' 項目名を取得
    ''' </summary>
    ''' <param name="unitNo">部品No</param>
    ''' <param name="sceneNo">シーンNo</param>
    ''' <returns>項目名</returns>
    ''' <remarks></remarks>
    Public Function GetUnitItemIdent(ByVal sceneNo As Integer, ByVal unitNo As Integer) As String
        ' A negative sceneNo stands for the current scene, which is read from the PanDA form
        ' before the ident lookup.
        If sceneNo < 0 Then
            sceneNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo
        End If

        Return FZ_FormBase.FZ_FormBase.GetUnitItemIdent(sceneNo, unitNo)
    End Function

    ''' <summary>
    ''' RAMディスクファイルの削除関数
    ''' </summary>
    ''' <param name="path">削除対象のファイルパス(文字列末尾に'\'で指定されたフォルダは再起的に削除されます)</param>
    Public Sub DeleteFiles(ByVal path As String)
        ' Trailing backslashes are removed so a folder given as "dir\" matches the directory
        ' check. RemoveFile is then called for a directory or a file, whichever exists.
        path = path.TrimEnd(CType("\", Char))
        If FZ_FormBase.FZ_FormBase.IsExistDirectory(path) Then
            FZ_FormBase.FZ_FormBase.RemoveFile(path)
        End If
        If FZ_FormBase.FZ_FormBase.IsExistFile(path) Then
            FZ_FormBase.FZ_FormBase.RemoveFile(path)
        End If
    End Sub

    ''' <summary>
    ''' Caches the platform check: 0 means not asked yet, 1 means PC, and -1 means any other OS
    ''' type.
    ''' </summary>
    Private m_isPC As Integer = 0
    ''' <summary>
    ''' PCかどうか...
    ''' </summary>
    ''' <returns>可否</returns>
    ''' <remarks></remarks>
    Public Function isPC() As Boolean
        ' The system info is read once; later calls reuse the cached answer.
        If m_isPC = 0 Then
            If FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.Info_OSType) = 0 Then
                m_isPC = 1
            Else
                m_isPC = -1
            End If
        End If

        If m_isPC = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Only the top-left location is tested. It must lie within a screen's bounds with at least
    ''' MIN_CONTROL_SIZE pixels left to the right and below. On a 1920x1080 screen at (0,0), X may
    ''' reach 1890 and Y 1050.
    ''' </summary>
    Public Function IsInScreen(ByVal location As Point, ByVal size As Size) As Boolean
        'すべてのスクリーンを確認する
        If Environment.OSVersion.Platform <> PlatformID.WinCE Then
            'デスクトップOS
            Dim prop As PropertyInfo = GetType(Screen).GetProperty("AllScreens", BindingFlags.Static Or BindingFlags.Public)
            ' Desktop systems read Screen.AllScreens through reflection so every monitor is
            ' checked; the WinCE branch checks only the primary screen.
            Dim screens() As Screen = CType(prop.GetValue(Nothing, Nothing), Screen())
            For Each screen As Screen In screens
                Dim r As Rectangle = screen.Bounds
                If location.Y <= r.Bottom - MIN_CONTROL_SIZE AndAlso _
                   location.Y >= r.Top AndAlso _
                   location.X <= r.Right - MIN_CONTROL_SIZE AndAlso _
                   location.X >= r.Left Then
                    Return True
                End If
            Next
        Else
            'Windows Mobile
            Dim r As Rectangle = Screen.PrimaryScreen.Bounds
            If location.Y <= r.Bottom - MIN_CONTROL_SIZE AndAlso _
               location.Y >= r.Top AndAlso _
               location.X <= r.Right - MIN_CONTROL_SIZE AndAlso _
               location.X >= r.Left Then
                Return True
            End If
        End If
        Return False
    End Function

    Public Function GetTempFileName() As String
        ' Gives a per-line file name such as "CustomDialog_Line2.xml" when GetCoreRANo returns 2;
        ' GetFileFullName looks for it in RAMDisk\temp.
        Return String.Format("{0}_Line{1}{2}", TITLE, GetCoreRANo, XML)
    End Function

    ''' <summary>
    ''' 他アプリケーションのウィンドウを最小化表示から復帰させる
    ''' </summary>
    ''' <param name="hWnd">ウィンドウハンドル</param>
    ''' <returns>復帰できたかどうか(True:可,False:不可)</returns>
    Public Function WakeupWindow(ByVal hWnd As IntPtr, ByVal isRemote As Boolean) As Boolean
        ' IsWindow is checked only when isRemote agrees with the current remote-operation state
        ' (IsRemoteOperation returns 1 or 0). When they differ, the handle is not validated and
        ' the restore and activate steps still run.
        If (isRemote = True And IsRemoteOperation() = 1) Then
            If Not IsWindow(hWnd) Then
                Return False
            End If
        ElseIf ((isRemote = False) And (IsRemoteOperation() = 0)) Then
            If Not IsWindow(hWnd) Then
                Return False
            End If
        End If

        '最小化されているか調べる
        If IsIconic(hWnd) Then
            '最小化を解除する
            ShowWindowAsync(hWnd, SW_RESTORE)
        End If

        'ウィンドウをアクティブにする
        SetForegroundWindow(hWnd)
        ' True is returned whenever validation passes or is skipped; the results of
        ' ShowWindowAsync and SetForegroundWindow are not examined.
        Return True
    End Function

    '''<summary>
    '''セッティングされているDialogIDが存在する状態で実行されているかどうかを返す
    ''' </summary>
    ''' <param name="dialogId">確認するダイアログID</param>
    ''' <returns>実行されている場合Trueを返す</returns>
    Public Function IsSameDialogID(ByVal dialogId As String) As Boolean
        ' The "_handle" data of a running dialog is "handle" or "handle,R", where "R" marks a
        ' remote window. For "132456,R" the handle 132456 is woken as a remote window.
        Dim response As String = ""

        If GetDialogData(dialogId, "_handle", response) = 0 Then
            'レスポンスが返ってきた場合      ウィンドウの情報を参照する
            Dim ids As String() = response.Split(",")
            Dim isRemote As Boolean = False
            If ids.Length > 1 AndAlso ids(1) = "R" Then
                isRemote = True
            End If
            'ハンドルの存在を確認できる場合
            Dim handleStr As String = ids(0)
            ' Val reads the leading digits; an empty or zero handle means no live dialog, and
            ' False is returned.
            If Not String.IsNullOrEmpty(handleStr) AndAlso Val(handleStr) <> 0 Then
                '64bitマシンの場合
                If IntPtr.Size = 8 Then
                    ' The handle is widened to Long on 64-bit processes and narrowed to Integer on
                    ' 32-bit ones to match IntPtr's size.
                    Dim hWnd As IntPtr = New IntPtr(CLng(Val(handleStr)))
                    Return WakeupWindow(hWnd, isRemote)
                Else '32bitマシンの場合
                    Dim hWnd As IntPtr = New IntPtr(CInt(Val(handleStr)))
                    Return WakeupWindow(hWnd, isRemote)
                End If
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' メインフォームの TopMost 状態の取得
    ''' </summary>
    ''' <returns></returns>
    Public Function IsTopMost(ByVal hWnd As IntPtr)
        ' WS_EX_TOPMOST is a bit in the extended style word, so the mask test reports it
        ' regardless of the other style bits.
        Dim exStyle As Integer = GetWindowLong(hWnd, GWL_EXSTYLE)

        Return ((exStyle And WS_EX_TOPMOST) = WS_EX_TOPMOST)
    End Function

    ''' <summary>
    ''' ライセンス許可機能 該当IDが許可されているかどうかを返す
    ''' </summary>
    ''' <param name="section">機能セクション名称</param>
    ''' <param name="feature">機能名称</param>
    ''' <returns>該当IDが許可されているか　否か</returns>
    Public Function IsAllowedFeatures(ByVal section As String, ByVal feature As String) As Boolean
        Return False
    End Function

#End Region
End Module
