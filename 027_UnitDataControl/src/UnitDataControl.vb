' Loads a unit's tag definitions from an XML reference file named after the unit identifier and
' turns them into lists that views can display. The shared GetXmlData overloads look up one child
' value in a section; the number-keyed overloads can replace that value with live unit data
' through an ident or no attribute. UnitData holds three lists: the loaded XML array, a filtered
' resultList and a dataList of view items. unitChanged runs them in a fixed order: clear,
' setProperty (stop if negative), readXML, then searchResult. The UnitDataAnalyze, UnitDataCsv and
' UnitDataRef subclasses each filter differently and build AnalyzeItem, UnitDataCsvItem or
' dataItem objects, with text read through OpenTextData, GetText and CloseTextData.
Imports FZ_CustomControl.UnitDataControl.UnitDataControl
Public Class UnitDataControl
    ''' <summary>データ見出し語音語のプレフィックス</summary>
    Private Const DATATITLEPRE As String = "DataTitle_"

    ''' <summary>複数データ見出し語音語のエクステンド</summary>
    Private Const MULTIDATAEXTEND As String = "_N"

    ''' <summary>
    ''' XML section name that readXML passes to UnitDataInfo.CreateDataList. Every subclass searches
    ''' only the entries of this section.
    ''' </summary>
    Private Const SECTION As String = "UNITDATA"

    ''' <summary> ユニット変更 </summary>
    ''' <param name="dt">それに該当したユニットデータControl</param>
    ''' <remarks></remarks>
    Public Sub unitChanged(ByRef dt As UnitData)
        'データセットクリア
        dt.DataClear()

        'プロパティのセット
        If dt.setProperty() < 0 Then
            ' A negative setProperty result stops the sequence after DataClear, so Count is 0 and
            ' getResult returns an empty list. UnitDataRef returns -1 when p_unitIdent is empty.
            Exit Sub
        End If

        'まずはXMLファイル読み込み
        dt.readXML()
        '該当するデータをデータリストに詰め込む
        dt.searchResult()
    End Sub

#Region "複数データのナンバリング桁数を取得"
    ''' <summary>
    ''' Returns the character count of |data - 1|, which is the width of the largest index when
    ''' numbering starts at zero. For example, 12 gives "11" and so 2 digits, 10 gives "9" and so 1
    ''' digit, and 0 gives "1" and so 1 digit. UnitDataCsv passes MultiNum + MultiOffset, so the
    ''' zero-padding width matches the last printed index.
    ''' </summary>
    Friend Shared Function GetDigit(ByVal data As Integer) As Integer
        data = data - 1
        data = Math.Abs(data)
        Return (data.ToString().Length)

    End Function
#End Region

#Region "XMLデータの取得"
    ''' <summary>
    ''' ユニット識別子をキーとしてXMLデータの値を取得する
    ''' </summary>
    ''' <param name="unitIdent">ユニット識別子</param>
    ''' <param name="section">キーとして指定する項目名</param>
    ''' <param name="key">データ取得する項目名</param>
    ''' <param name="data">取得した値設定する変数</param>
    ''' <returns>処理結果</returns>
    ''' <remarks></remarks>
    Public Shared Overloads Function GetXmlData(ByVal unitIdent As String, _
                                                ByVal section As String, _
                                                ByVal key As String, _
                                                ByRef data As String) As Integer
        ' The identifier overloads read <CoreRAPath><unitIdent>_UnitData.xml. Because GetValue
        ' receives False, only the XML Value attribute is returned and the ident/no redirection to
        ' live unit data is skipped.
        Return GetValue(False, 0, unitIdent, section, key, GetType(String), data)
    End Function

    ''' <summary>
    ''' ユニット識別子をキーとしてXMLデータの値を取得する
    ''' </summary>
    ''' <param name="unitIdent">ユニット識別子</param>
    ''' <param name="section">キーとして指定する項目名</param>
    ''' <param name="key">データ取得する項目名</param>
    ''' <param name="data">取得した値設定する変数</param>
    ''' <returns>処理結果</returns>
    ''' <remarks></remarks>
    Public Shared Overloads Function GetXmlData(ByVal unitIdent As String, _
                                                ByVal section As String, _
                                                ByVal key As String, _
                                                ByRef data As Double) As Integer
        ' Double variant of the identifier lookup. The Value attribute is read through the
        ' Serializer as a Double, with no redirection.
        Return GetValue(False, 0, unitIdent, section, key, GetType(Double), data)
    End Function

    ''' <summary>
    ''' ユニット番号をキーとしてXMLデータの値を取得する
    ''' </summary>
    ''' <param name="unitNo">ユニット番号</param>
    ''' <param name="section">キーとして指定する項目名</param>
    ''' <param name="key">データ取得する項目名</param>
    ''' <param name="data">取得した値設定する変数</param>
    ''' <returns>処理結果</returns>
    ''' <remarks></remarks>
    Public Shared Overloads Function GetXmlData(ByVal unitNo As Integer, _
                                                ByVal section As String, _
                                                ByVal key As String, _
                                                ByRef data As String) As Integer
        ' The number overloads build the file name from GetUnitItemIdent(unitNo) and pass True. If
        ' the matched child carries a usable ident or no attribute, GetValue replaces the XML
        ' Value with data from GetUnitData for that unit.
        Return GetValue(True, unitNo, Nothing, section, key, GetType(String), data)
    End Function

    ''' <summary>
    ''' ユニット番号をキーとしてXMLデータの値を取得する
    ''' </summary>
    ''' <param name="unitNo">ユニット番号</param>
    ''' <param name="section">キーとして指定する項目名</param>
    ''' <param name="key">データ取得する項目名</param>
    ''' <param name="data">取得した値設定する変数</param>
    ''' <returns>処理結果</returns>
    ''' <remarks></remarks>
    Public Shared Overloads Function GetXmlData(ByVal unitNo As Integer, _
                                                ByVal section As String, _
                                                ByVal key As String, _
                                                ByRef data As Double) As Integer
        ' Double variant of the number lookup. The redirection in GetValue calls the Double form
        ' of GetUnitData.
        Return GetValue(True, unitNo, Nothing, section, key, GetType(Double), data)
    End Function

    ''' <summary>
    ''' Returns 0 on success and -1 otherwise. It finds the first child of section whose name equals
    ''' key and reads its Value attribute into value. When dataType is True, it then tries the ident
    ''' attribute, and if that is missing or empty, the no attribute. A non-empty ident or a no of 0
    ''' or more makes GetUnitData supply the final value and the return code. Any exception returns
    ''' -1.
    ''' </summary>
    Private Shared Function GetValue(ByVal dataType As Boolean, _
                                     ByVal unitNo As Integer, _
                                     ByVal unitIdent As String, _
                                     ByVal section As String, _
                                     ByVal key As String, _
                                     ByVal type As Type, _
                                     ByRef value As Object) As Integer
        ' Starts at -1, so a key that matches no child name, or a section with no children,
        ' returns -1.
        Dim ret As Integer = -1
        Try
            Dim xml As Serializer
            If dataType Then
                ' Number-keyed path: the unit number is turned into its item ident before the file
                ' name is built. The identifier branch below uses the caller's string directly.
                xml = New Serializer(FZ_FormBase.FZ_FormBase.GetCoreRAPath().ToString() _
                                     & FZ_FormBase.FZ_FormBase.GetUnitItemIdent(unitNo) _
                                     & "_UnitData.xml", "Reference")
            Else
                xml = New Serializer(FZ_FormBase.FZ_FormBase.GetCoreRAPath().ToString() _
                                     & unitIdent _
                                     & "_UnitData.xml", "Reference")
            End If
            Dim childList As String()
            Dim childName As String
            Dim ident As String = ""
            Dim no As Integer = -1

            Dim tempDouble As Double = 0.0
            Dim tempString As String = ""
            '子要素の取得
            childList = xml.GetChildName(section)
            ' Only name equality is tested. Children are scanned in the order GetChildName returns
            ' them.
            For Each childName In childList
                If childName = key Then
                    ' IIf maps the Serializer's Boolean success to 0 or -1. The Value attribute is
                    ' read first, so it stays in value whenever no redirection happens.
                    ret = IIf(xml.GetValue(section & Serializer.Delimiter & childName, "Value", type, value), 0, -1)
                    ' A missing Value attribute ends the search with -1, and the ident and no
                    ' attributes are never consulted.
                    If ret <> 0 Then
                        '取得出来なかったら次のデータ取得処理へ
                        Exit For
                    End If
                    If dataType Then
                        ' ident takes precedence over no. A failed or empty ident read falls
                        ' through to the no attribute instead of returning.
                        ret = IIf(xml.GetValue(section & Serializer.Delimiter & childName, "ident", GetType(String), ident), 0, -1)
                        If ret = 0 AndAlso String.IsNullOrEmpty(ident) = False Then
                            If GetType(Double).Equals(type) Then
                                ' ret becomes GetUnitData's own code. On a nonzero code, value
                                ' still holds the XML Value while the caller receives the failure
                                ' code.
                                ret = FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, ident, tempDouble)
                                If ret = 0 Then
                                    value = tempDouble
                                End If
                            ElseIf GetType(String).Equals(type) Then
                                ret = FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, ident, tempString)
                                If ret = 0 Then
                                    value = tempString
                                End If
                            Else
                                ' Redirection supports only Double and String, and the public
                                ' overloads pass only those two types.
                                ret = -1
                            End If
                        Else
                            ' Reading no replaces ret. If the attribute cannot be read, -1 is
                            ' returned even though Value was already filled. A no below zero, such
                            ' as -1, keeps ret at 0 and returns the XML Value unchanged.
                            ret = IIf(xml.GetValue(section & Serializer.Delimiter & childName, "no", GetType(Integer), no), 0, -1)
                            If ret = 0 AndAlso no >= 0 Then
                                If GetType(Double).Equals(type) Then
                                    ret = FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, no, tempDouble)
                                    If ret = 0 Then
                                        value = tempDouble
                                    End If
                                ElseIf GetType(String).Equals(type) Then
                                    ret = FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, no, tempString)
                                    If ret = 0 Then
                                        value = tempString
                                    End If
                                Else
                                    ret = -1
                                End If
                            End If
                        End If
                    End If
                    ' Only the first child with a matching name is processed. Later children with
                    ' the same name are ignored.
                    Exit For
                End If
            Next
            Return ret
        Catch ex As Exception
            ' Every failure, including Serializer construction, collapses to -1, and value may
            ' then be partly assigned.
            Return -1
        End Try
    End Function

#End Region



    ''' <summary> 解析値画面表示対応XML項目示すクラス </summary>
    Public Class AnalyzeItem
        ''' <summary> No </summary>
        Private _no As Integer = 0
        ''' <summary> Ident </summary>
        Private _ident As String = ""
        ''' <summary> Name </summary>
        Private _name As String = ""
        ''' <summary> Lowerデータ制御配列へのインデックス </summary>
        Private _lowerDataIdent As String = ""
        ''' <summary> Upperデータ制御配列へのインデックス </summary>
        Private _upperDataIdent As String = ""

        ''' <summary> Lowerデータ制御配列へのインデックス による名称 </summary>
        Private _lowerDataName As String = ""
        ''' <summary> Upperデータ制御配列へのインデックス による名称 </summary>
        Private _upperDataName As String = ""

        ''' <summary> 初期化 </summary>
        Public Sub New(Optional ByVal pNo As Integer = 0, _
                       Optional ByVal pIdent As String = "", _
                       Optional ByVal pName As String = "", _
                       Optional ByVal pLowerDataIdent As String = "", _
                       Optional ByVal pUpperDataIdent As String = "", _
                       Optional ByVal pLowerDataName As String = "", _
                       Optional ByVal pUpperDataName As String = "")
            ' AnalyzeItem is an immutable row built by UnitDataAnalyze.MakeViewData. Name receives
            ' the resolved title text rather than a key. The lower and upper names receive the
            ' text looked up with the corresponding idents, or "" when an ident is empty.
            _no = pNo
            _ident = pIdent
            _name = pName

            _lowerDataIdent = pLowerDataIdent
            _upperDataIdent = pUpperDataIdent

            _lowerDataName = pLowerDataName
            _upperDataName = pUpperDataName

        End Sub

        ''' <summary> プロパティー No </summary>
        Public ReadOnly Property No() As Integer
            Get
                Return _no
            End Get
        End Property
        ''' <summary> プロパティー Ident </summary>
        Public ReadOnly Property Ident() As String
            Get
                Return _ident
            End Get
        End Property
        ''' <summary> プロパティー Name </summary>
        Public ReadOnly Property Name() As String
            Get
                Return _name
            End Get
        End Property

        ''' <summary> プロパティー LowerDataIdent </summary>
        Public ReadOnly Property LowerDataIdent() As String
            Get
                Return _lowerDataIdent
            End Get
        End Property
        ''' <summary> プロパティー UpperDataIdent </summary>
        Public ReadOnly Property UpperDataIdent() As String
            Get
                Return _upperDataIdent
            End Get
        End Property

        ''' <summary> プロパティー LowerDataName </summary>
        Public ReadOnly Property LowerDataName() As String
            Get
                Return _lowerDataName
            End Get
        End Property
        ''' <summary> プロパティー UpperDataName </summary>
        Public ReadOnly Property UpperDataName() As String
            Get
                Return _upperDataName
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Immutable CSV row built by UnitDataCsv.MakeViewData: one for a single entry, or one per
    ''' index of a multi entry. Each row holds the expanded id, the title text and the description
    ''' text.
    ''' </summary>
    Public Class UnitDataCsvItem
        ''' <summary> Ident </summary>
        Private _ident As String = ""
        ''' <summary> Name </summary>
        Private _name As String = ""
        ''' <summary> DescriptionMessage </summary>
        Private _descriptionMessage As String = ""
        ''' <summary> 初期化 </summary>
        Public Sub New(Optional ByVal pIdent As String = "", _
                       Optional ByVal pName As String = "", _
                       Optional ByVal pDescriptionMessage As String = "")
            _ident = pIdent
            _name = pName
            _descriptionMessage = pDescriptionMessage
        End Sub

        ''' <summary> プロパティー Ident </summary>
        Public ReadOnly Property Ident() As String
            Get
                Return _ident
            End Get
        End Property
        ''' <summary> プロパティー Name </summary>
        Public ReadOnly Property Name() As String
            Get
                Return _name
            End Get
        End Property
        ''' <summary> プロパティー DescriptionMessage </summary>
        Public ReadOnly Property DescriptionMessage() As String
            Get
                Return _descriptionMessage
            End Get
        End Property
    End Class

    '[UNITDEF]NRXSERで定義されているユニット毎のタグ情報を持つデータ構造を定義
    Public Class UnitData
        ' データをリストで持つ
        Protected dataList As ArrayList = New ArrayList

        ''' <summary>
        ''' Filled by readXML. DataClear sets it to Nothing, so when the XML file is absent or fails
        ''' to load, each UnitDataSearch sees Nothing and reports no data.
        ''' </summary>
        Protected xmlList() As UnitDataInfo = New UnitDataInfo() {}

        ''' <summary>
        ''' The subset of xmlList chosen by a subclass's UnitDataSearch. It keeps XML order unless
        ''' UnitDataRef reorders it for macro reference values. It is cleared in place and never
        ''' replaced.
        ''' </summary>
        Protected resultList As List(Of UnitDataInfo) = New List(Of UnitDataInfo)

        ''' <summary>
        ''' Core RA path captured once in the constructor. It stays "" if GetCoreRAPath throws, and
        ''' File.Exists then resolves the bare file name against the current directory.
        ''' </summary>
        Private _unitRefFilePath As String = ""

        ''' <summary>
        ''' Must be set by the caller before unitChanged runs. It forms the XML file name and is the
        ''' text-data ident that the Analyze and Csv view builders open.
        ''' </summary>
        Public p_unitIdent As String = ""

        ''' <summary> データリストのカウント </summary>
        Public ReadOnly Property Count() As Integer
            Get
                ' Returns 0 rather than throwing if dataList is ever Nothing. The indexer relies
                ' on this bound.
                If dataList Is Nothing Then
                    Return 0
                End If
                Return dataList.Count
            End Get
        End Property

        ''' <summary> データリストのインデックス </summary>
        ''' <param name="index">インデックス</param>
        Default Public ReadOnly Property Item(ByVal index As Integer) As Object
            Get
                ' An out-of-range index, including any index on an empty list, returns Nothing
                ' instead of raising an exception.
                If index < 0 Or index >= Me.Count Then
                    Return Nothing
                End If
                Return dataList(index)
            End Get
        End Property

        ''' <summary> コンストラクタ </summary>
        Public Sub New()
            Try
                ' A failure to get the path is swallowed, so construction always succeeds.
                _unitRefFilePath = FZ_FormBase.FZ_FormBase.GetCoreRAPath()
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary> プロパティーの設定 </summary>
        '(継承先でその機能に必要なプロパティを設定する)
        Public Overridable Function setProperty() As Integer

        End Function

        ''' <summary> XMLから読み込む処理 </summary>
        Public Sub readXML()
            Dim xml As Serializer = Nothing

            ' Each instance reads <path><p_unitIdent>_UnitData.xml. A different unit needs
            ' p_unitIdent changed and a new unitChanged call.
            Dim fName As String = _unitRefFilePath & p_unitIdent & "_UnitData.xml"
            ' A missing file leaves xmlList as it was. After DataClear that is Nothing, so the
            ' search finds nothing.
            If System.IO.File.Exists(fName) = False Then
                Exit Sub
            End If
            Try
                xml = New Serializer(_unitRefFilePath & p_unitIdent & "_UnitData.xml", "Reference")
                ' Errors from the Serializer or from CreateDataList are swallowed, leaving xmlList
                ' unchanged.
                xmlList = UnitDataInfo.CreateDataList(xml, SECTION)
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>  読込んだＸＭＬデータからデータリスト(resultList)へ該当データ追加処理 </summary>
        Public Overridable Sub searchResult()

        End Sub

        ''' <summary> データリスト(resultList)をArrayListへ入れる処理 </summary>
        ''' <returns dataList>ユニットタグ情報のデータリスト</returns>
        ''' <remarks></remarks>
        Public Function getResult() As ArrayList
            ' Returns the live dataList instance itself. A later DataClear or unitChanged empties
            ' the list the caller is holding.
            Return dataList
        End Function

        ''' <summary> クリアボタンやユニット変更に合わせてデータをクリアする </summary>
        Public Sub DataClear()
            ' Setting xmlList to Nothing stops stale entries from being searched again when the
            ' next readXML finds no file. The other two lists are emptied in place.
            xmlList = Nothing
            resultList.Clear()

            dataList.Clear()
        End Sub


    End Class
    ''' <summary> ユニットタグ情報をデータリストに詰める </summary>
    Public Class UnitDataAnalyze
        Inherits UnitData
        ''' <summary> 解析可能 </summary>
        Private Const Analyzable As String = "1"

        ''' <summary>
        ''' Analyze mode needs no properties, so unitChanged always continues to readXML.
        ''' </summary>
        Public Overrides Function setProperty() As Integer
            Return 0
        End Function

        ''' <summary>１．xmlListをForで回す
        ''' ２．読み込み対象となるクラスに入っているNoが０以上でIdentが空でかつ必要とする関連情報が入力されているリストの判断
        ''' ３．条件に合うデータをresultListに追加</summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overrides Sub searchResult()
            ' A zero result means no entry passed the filter, and dataList stays empty from
            ' DataClear.
            If UnitDataSearch() = 0 Then
                Exit Sub
            End If
            'ビューに表示する内容の中身をそれぞれ格納する
            MakeViewData()
        End Sub

        ''' <summary>ユニットタグ検索処理</summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function UnitDataSearch() As Integer
            ' Keeps entries with No of 0 or more, a non-empty Ident and an Analyzable value equal
            ' to the string "1". Entries are appended to resultList in XML order.
            Dim ret As Integer = 0
            If xmlList Is Nothing Then
                Return ret
            End If
            For i As Integer = 0 To xmlList.Length - 1
                ' And does not short-circuit, so all three conditions are evaluated for every
                ' entry.
                If xmlList(i).No >= 0 And _
                   String.IsNullOrEmpty(xmlList(i).Ident) = False And _
                   xmlList(i).Analyzable = Analyzable Then
                    resultList.Add(xmlList(i))
                End If
            Next
            If resultList.Count > 0 Then
                ret = 1
            End If
            Return ret
        End Function

#Region "ビュー側に表示するデータの作成"
        ''' <summary>
        ''' Builds one AnalyzeItem per result. For each entry it opens the unit's text data, reads
        ''' the title and the optional lower and upper names, then closes it.
        ''' </summary>
        Private Sub MakeViewData()
            If resultList Is Nothing Then
                Exit Sub
            End If
            If dataList Is Nothing = False Then
                dataList.Clear()
            End If
            Dim id As String, identU As String, identL As String, valueL As String, valueU As String, valueT As String
            Dim treeNo As Integer
            Dim unitInfo As IntPtr
            Dim item As AnalyzeItem

            For Each d As UnitDataInfo In resultList
                '対象の情報をデータリストに追加
                unitInfo = FZ_FormBase.FZ_FormBase.OpenTextData(p_unitIdent, 0)

                treeNo = d.No
                id = d.Ident
                valueT = ""
                If d.MultiData Then
                    ' A multi entry uses a "_N" suffixed title key. For example, Ident "Gain"
                    ' reads "DataTitle_Gain_N", while a single entry reads "DataTitle_Gain".
                    valueT = FZ_FormBase.FZ_FormBase.GetText(unitInfo, DATATITLEPRE & d.Ident & MULTIDATAEXTEND)
                Else
                    valueT = FZ_FormBase.FZ_FormBase.GetText(unitInfo, DATATITLEPRE & d.Ident)
                End If

                identL = d.LowerDataIdent
                valueL = ""
                ' An empty ident skips the lookup and leaves the name as "". The upper ident below
                ' works the same way.
                If identL <> "" Then
                    valueL = FZ_FormBase.FZ_FormBase.GetText(unitInfo, identL)
                End If

                identU = d.UpperDataIdent
                valueU = ""
                If identU <> "" Then
                    valueU = FZ_FormBase.FZ_FormBase.GetText(unitInfo, identU)
                End If

                FZ_FormBase.FZ_FormBase.CloseTextData(unitInfo)

                ' Argument order maps valueT to Name, identL and identU to the two idents, and
                ' valueL and valueU to the two names.
                item = New AnalyzeItem(treeNo, id, valueT, identL, identU, valueL, valueU)

                'データリストへ追加
                dataList.Add(item)
            Next
        End Sub
#End Region

    End Class
    ''' <summary> CSV出力</summary>
    Public Class UnitDataCsv
        Inherits UnitData
        ''' <summary>１．xmlListをForで回す
        ''' ２．読み込み対象となるクラスに入っているNoが０以上でIdentが空でないリストの判断
        ''' ３．条件に合うデータをresultListに追加</summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overrides Sub searchResult()

            ' Stops without building rows when no entry qualifies, leaving dataList empty.
            If UnitDataSearch() = 0 Then
                Exit Sub
            End If

            'ビューに表示する内容の中身をそれぞれ格納する
            MakeViewData()
        End Sub

        ''' <summary>
        ''' CSV mode needs no properties, so this always returns 0.
        ''' </summary>
        Public Overrides Function setProperty() As Integer
            Dim ret As Integer = 0
            Return 0
        End Function

        ''' <summary>ユニットタグ検索処理</summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function UnitDataSearch() As Integer
            Dim ret As Integer = 0
            If xmlList Is Nothing Then
                Return ret
            End If
            For i As Integer = 0 To xmlList.Length - 1
                ' Keeps two kinds of entry, both with a non-empty Ident: numbered entries (No of 0
                ' or more) only when DataType is 3, and unnumbered entries (No = -1) of any
                ' DataType. For example, No 5 with DataType 2 is dropped, and No -1 with DataType
                ' 0 is kept.
                If (xmlList(i).No >= 0 And _
                   String.IsNullOrEmpty(xmlList(i).Ident) = False _
                   And xmlList(i).DataType = 3) _
                   Or _
                   (xmlList(i).No = -1 And _
                  String.IsNullOrEmpty(xmlList(i).Ident) = False) Then
                    resultList.Add(xmlList(i))
                End If
            Next
            If resultList.Count > 0 Then
                ret = 1
            End If
            Return ret
        End Function

#Region "ビュー側に表示するデータの作成"
        ''' <summary>
        ''' ビュー側に表示するデータの作成
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub MakeViewData()
            If resultList Is Nothing Then
                Exit Sub
            End If
            If dataList Is Nothing = False Then
                dataList.Clear()
            End If
            Dim id As String, title As String
            Dim unitInfo As IntPtr
            Dim desc_message As String

            For Each d As UnitDataInfo In resultList


                '対象のNOの所、Iden、タイトル、メッセージを格納する
                unitInfo = FZ_FormBase.FZ_FormBase.OpenTextData(p_unitIdent, 0)
                'idenを設定する
                id = ""
                title = ""
                desc_message = ""
                If d.MultiData Then
                    ' A multi entry expands into MultiNum rows with indices from MultiOffset to
                    ' MultiOffset + MultiNum - 1. A MultiNum of 0 or less adds no rows.
                    For i As Integer = 0 To d.MultiNum - 1
                        ' A MultiZeroPadding of 1 prints the index unpadded; any other value pads
                        ' it to GetDigit width. For example, Ident "Reg" with MultiNum 12 and
                        ' MultiOffset 0 gives Reg0 to Reg11 unpadded, or Reg00 to Reg11 padded,
                        ' because GetDigit(12) = 2.
                        If d.MultiZeroPadding = 1 Then
                            id = (d.Ident & (i + d.MultiOffset).ToString())
                            title = FZ_FormBase.FZ_FormBase.GetText(unitInfo, DATATITLEPRE & d.Ident & MULTIDATAEXTEND) & (i + d.MultiOffset).ToString()
                        Else
                            id = (d.Ident & (i + d.MultiOffset).ToString(New String("0"c, GetDigit(d.MultiNum + d.MultiOffset))))
                            title = FZ_FormBase.FZ_FormBase.GetText(unitInfo, DATATITLEPRE & d.Ident & MULTIDATAEXTEND) & (i + d.MultiOffset).ToString(New String("0"c, GetDigit(d.MultiNum + d.MultiOffset)))
                        End If
                        ' Every row of a multi entry gets the same description, read from
                        ' MessageIdent + "_N".
                        desc_message = FZ_FormBase.FZ_FormBase.GetText(unitInfo, d.MessageIdent & MULTIDATAEXTEND)
                        Dim dataItem As New UnitDataCsvItem(id, title, desc_message)
                        'データリストへ追加
                        dataList.Add(dataItem)
                    Next
                Else
                    ' A single entry gives exactly one row, with its Ident unchanged and
                    ' unsuffixed title and message keys.
                    id = d.Ident
                    title = FZ_FormBase.FZ_FormBase.GetText(unitInfo, DATATITLEPRE & d.Ident)
                    desc_message = FZ_FormBase.FZ_FormBase.GetText(unitInfo, d.MessageIdent)
                    Dim dataItem As New UnitDataCsvItem(id, title, desc_message)
                    'データリストへ追加
                    dataList.Add(dataItem)
                End If

                FZ_FormBase.FZ_FormBase.CloseTextData(unitInfo)
            Next
        End Sub
#End Region

    End Class

    ''' <summary>ユニットタグ情報をデータリストに詰める</summary>
    Public Class UnitDataRef
        Inherits UnitData

#Region "定数宣言"

        ''' <summary>
        ''' Square-bracket delimiters for placeholders in the "multiformat" text, which getDispNo
        ''' expands.
        ''' </summary>
        Private Const FormatStart As String = "["
        Private Const FormatEnd As String = "]"

        ''' <summary>
        ''' Placeholder names that getDataWithName recognizes inside the brackets.
        ''' </summary>
        Private Const MultiNum As String = "num"
        Private Const MultiStart As String = "start"
        Private Const MultiCalc As String = "calc"


#End Region


        ''' <summary> 検索対象フラグ(デフォルトはなにも検索しない) </summary>
        Public p_searchType As Integer = SearchTypeNothing
        ''' <summary>
        ''' The search-type codes 1 to 3 are compared directly with UnitDataInfo.DataType, which
        ''' uses the same numbering for Set, Get and SetAndGet. p_searchType selects the filter in
        ''' UnitDataSearch, and its default of 0 accepts every entry that passes the basic checks.
        ''' </summary>
        Private Const SearchTypeNothing As Integer = 0
        Private Const SearchTypeSet As Integer = 1
        Private Const SearchTypeGet As Integer = 2
        Private Const SearchTypeSAG As Integer = 3


        ''' <summary>
        ''' Codes 4 to 6 select filters of their own rather than matching a single DataType value.
        ''' </summary>
        Private Const SearchTypeSOG As Integer = 4
        Private Const SearchTypeMacroRefValue As Integer = 5
        Private Const SearchTypeCustomDialog As Integer = 6

        ''' <summary> シンボル表示対応 </summary>
        Public p_symbolDispFlg As Boolean = False

        ''' <summary>１．xmlListをForで回す
        ''' ２．読み込み対象となるクラスに入っているNoが０以上でIdentが空でかつ制御対象となるTagかどうかの判断
        ''' ３．条件に合うデータをresultListに追加</summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overrides Sub searchResult()
            ' When nothing qualifies, no sort or view data is built, and dataList stays empty.
            If UnitDataSearch() = 0 Then
                'データがなかった場合resultListに追加しないで終了させる
                Exit Sub
            End If


            ' Only macro reference mode reorders the results. Other modes keep XML order.
            If p_searchType = SearchTypeMacroRefValue Then
                MacroRefValueSort()
            End If

            'ビューに表示する内容の中身をそれぞれ格納する
            MakeViewData()
        End Sub


        ''' <summary>
        ''' Ref mode needs p_unitIdent. An empty value returns -1, so unitChanged stops before
        ''' reading any file.
        ''' </summary>
        Public Overrides Function setProperty() As Integer
            Dim ret As Integer

            ret = 0
            If p_unitIdent = "" Then
                Return -1
            End If
            Return ret
        End Function


        ''' <summary>
        ''' Moves entries with a No other than -1 to the front, sorted by No, and keeps the -1
        ''' entries behind them in their original order. List.Sort is not stable, so numbered
        ''' entries that share a No may swap places.
        ''' </summary>
        Private Sub MacroRefValueSort()
            Dim numberedItems As List(Of UnitDataInfo) = New List(Of UnitDataInfo)
            Dim unnumberedItems As List(Of UnitDataInfo) = New List(Of UnitDataInfo)
            For i As Integer = 0 To resultList.Count - 1 Step 1
                If resultList(i).No <> -1 Then
                    numberedItems.Add(resultList(i))
                Else
                    unnumberedItems.Add(resultList(i))
                End If
            Next

            numberedItems.Sort(AddressOf CompareByNo)

            resultList.Clear()
            For i As Integer = 0 To numberedItems.Count - 1 Step 1
                resultList.Add(numberedItems(i))
            Next
            For i As Integer = 0 To unnumberedItems.Count - 1 Step 1
                resultList.Add(unnumberedItems(i))
            Next

        End Sub

        ''' <summary>
        ''' Ascending order by No. For example, x.No = 3 and y.No = 7 gives -4, so x sorts first.
        ''' </summary>
        Public Shared Function CompareByNo(ByVal x As UnitDataInfo, ByVal y As UnitDataInfo) As Integer
            Return x.No - y.No
        End Function


        ''' <summary>ユニットタグ検索処理</summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function UnitDataSearch() As Integer

            Dim ret As Integer = 0
            If xmlList Is Nothing Then
                Return ret
            End If
            For i As Integer = 0 To xmlList.Length - 1


                ' Without symbol display, entries with a negative No are skipped. With symbol
                ' display, only an empty Ident is skipped, so unnumbered entries are listed too.
                If p_symbolDispFlg = False Then
                    If xmlList(i).No < 0 Or String.IsNullOrEmpty(xmlList(i).Ident) Then
                        Continue For
                    End If
                Else
                    If String.IsNullOrEmpty(xmlList(i).Ident) Then
                        Continue For
                    End If
                End If

                ' A multi entry must have a MultiNum of at least 1 and a MultiCalc of at least 0,
                ' or it is skipped in every search mode.
                If xmlList(i).MultiData = True Then
                    If xmlList(i).MultiNum < 1 Then
                        Continue For
                    End If
                    If xmlList(i).MultiCalc < 0 Then
                        Continue For
                    End If
                End If

                Select Case p_searchType
                    Case SearchTypeNothing
                        resultList.Add(xmlList(i))
                    ' For example, p_searchType 1 accepts DataType 1 or 3, 2 accepts 2 or 3, and 3
                    ' accepts only 3.
                    Case SearchTypeSet, SearchTypeGet, SearchTypeSAG
                        '設定関連のみしたいとき
                        '　Ｇｅｔ（SearchTypeGet)のときは(xmlList(i).DataType = SearchTypeGet)がTrue
                        '　Ｓｅｔ（SearchTypeSet)のときは(xmlList(i).DataType = SearchTypeSet)がＴｒue　
                        '　SetAndGetの時（SearchTypeSAG）は、どちらでもOKとする。
                        If xmlList(i).DataType = p_searchType Or xmlList(i).DataType = SearchTypeSAG Then
                            resultList.Add(xmlList(i))
                        End If
                    Case SearchTypeSOG
                        ' Accepts any DataType other than 0.
                        If xmlList(i).DataType <> SearchTypeNothing Then
                            resultList.Add(xmlList(i))
                        End If
                    Case SearchTypeMacroRefValue
                        ' Accepts DataType 1, 2 or 3 when InputParam or OutputParam is the string
                        ' "1". The results are later reordered by MacroRefValueSort.
                        If (xmlList(i).DataType = 2 Or xmlList(i).DataType = 3 Or xmlList(i).DataType = 1) And (xmlList(i).InputParam = "1" Or _
                            xmlList(i).OutputParam = "1") Then
                            resultList.Add(xmlList(i))
                        End If
                    Case SearchTypeCustomDialog
                        'Obj_CustomDialogは、Ｓｅｔ＆Ｇｅｔ、または入力パラメータのＳｅｔを対象とする。
                        If xmlList(i).DataType = SearchTypeSAG Or (xmlList(i).DataType = SearchTypeSet And xmlList(i).InputParam = "1") Then
                            resultList.Add(xmlList(i))
                        End If
                End Select
            Next
            If resultList.Count > 0 Then
                ret = 1
            End If

            Return ret
        End Function

#Region "ビュー側に表示するデータの作成"
        ''' <summary>
        ''' ビュー側に表示するデータの作成
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub MakeViewData()
            If resultList Is Nothing Then
                Exit Sub
            End If
            If dataList Is Nothing = False Then
                dataList.Clear()
            End If


            ' The shared "UnitDataControl" text data is opened once to read the number format, the
            ' undefined label and the search-type labels. It is closed before the loop.
            Dim unitInfo As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData("UnitDataControl", 0)
            Dim dispFormat As String = FZ_FormBase.FZ_FormBase.GetText(unitInfo, "multiformat")
            Dim unDefined As String = FZ_FormBase.FZ_FormBase.GetText(unitInfo, "Undefined")
            ' Holds one label for each DataType code from 0 to 3, looked up for every entry below.
            Dim searchTypeDict As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)
            searchTypeDict.Add(SearchTypeNothing, FZ_FormBase.FZ_FormBase.GetText(unitInfo, "SearchType0"))
            searchTypeDict.Add(SearchTypeSet, FZ_FormBase.FZ_FormBase.GetText(unitInfo, "SearchType1"))
            searchTypeDict.Add(SearchTypeGet, FZ_FormBase.FZ_FormBase.GetText(unitInfo, "SearchType2"))
            searchTypeDict.Add(SearchTypeSAG, FZ_FormBase.FZ_FormBase.GetText(unitInfo, "SearchType3"))
            FZ_FormBase.FZ_FormBase.CloseTextData(unitInfo)


            Dim treeNo As String, id As String, strNo As String, dispNo As String, desc_message As String
            Dim analyzeData As dataItem
            For Each d As UnitDataInfo In resultList

                dispNo = ""
                id = ""
                strNo = ""
                treeNo = ""
                desc_message = ""

                'ツリービュの番号格納
                If d.MultiData Then
                    ' id and treeNo are text keys rather than texts. dataItem resolves them lazily
                    ' through ItemIdent; a multi entry adds the "_N" suffix to both keys.
                    id = DATATITLEPRE & d.Ident & MULTIDATAEXTEND
                    treeNo = d.MessageIdent & MULTIDATAEXTEND
                Else
                    id = DATATITLEPRE & d.Ident
                    treeNo = d.MessageIdent
                End If

                'Noの設定
                If d.No <> -1 Then
                    If d.MultiData = False Then
                        If p_symbolDispFlg = False Then
                            ' A numbered single entry shows its No. With symbol display it shows
                            ' StringNo instead.
                            dispNo = d.No.ToString()
                        Else
                            dispNo = d.StringNo
                        End If
                    Else
                        Try
                            ' A numbered multi entry shows the expanded multiformat text, in which
                            ' [start], [calc] and [num] are replaced.
                            dispNo = getDispNo(dispFormat, d)
                        Catch ex As Exception
                            MsgBox(ex.ToString)
                        End Try
                    End If
                Else
                    ' An unnumbered entry shows the undefined label. For a multi entry, the
                    ' expanded format without its first six characters becomes strNo, which
                    ' dataItem.Name appends to the title.
                    dispNo = unDefined
                    If d.MultiData Then
                        strNo = getDispNo(dispFormat, d).Substring(6)
                    End If
                End If

                desc_message = searchTypeDict(d.DataType)
                ' Parameter order maps id to pName, strNo to pNameAddText, treeNo to
                ' pDescriptionMessage and the DataType label to pSearchType.
                analyzeData = New dataItem(d, dispNo, id, strNo, treeNo, desc_message)
                ' Name and DescriptionMessage open this ident's text data when they are first
                ' read, so it must be set before either is used.
                analyzeData.ItemIdent = p_unitIdent
                dataList.Add(analyzeData)
            Next
        End Sub

        ''' <summary>
        ''' Repeatedly takes the text between the first "[" and the first "]", then replaces every
        ''' "[name]" with getDataWithName's value until no "[" remains. For example, "[start]-[num]"
        ''' with No 10 and MultiNum 4 gives "10-3".
        ''' </summary>
        Private Function getDispNo(ByVal format As String, ByVal value As UnitDataInfo) As String
            Dim formatStartIndex As Integer = format.IndexOfAny(FormatStart)
            Dim formatEndIndex As Integer = 0
            Do
                Try
                    formatEndIndex = format.IndexOfAny(FormatEnd)
                    ' If a "[" has no closing "]", the loop ends and the remaining text is
                    ' returned unchanged.
                    If formatEndIndex = -1 Then
                        Exit Do
                    End If

                    Dim name As String = format.Substring(formatStartIndex + 1, formatEndIndex - formatStartIndex - 1)
                    Dim dataName As String = getDataWithName(name, value)
                    ' Replace substitutes every occurrence of the same placeholder at once, so
                    ' repeated placeholders cost a single pass.
                    format = format.Replace("[" + name + "]", dataName)

                    formatStartIndex = format.IndexOfAny(FormatStart)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Loop While formatStartIndex <> -1

            Return format
        End Function


        Private Function getDataWithName(ByVal name As String, ByVal item As UnitDataInfo) As String
            Dim value As String = ""
            ' Or evaluates both tests. Either one being Nothing yields "", which removes the
            ' placeholder.
            If name Is Nothing Or item Is Nothing Then
                Return value
            End If

            Select Case name
                Case MultiStart
                    ' [start] is the entry's No, [calc] is MultiCalc and [num] is MultiNum - 1.
                    ' For example, MultiNum 4 gives "3".
                    value = item.No.ToString
                Case MultiCalc
                    value = item.MultiCalc.ToString
                Case MultiNum
                    value = (item.MultiNum - 1).ToString
                ' An unrecognized placeholder name resolves to "", so it is dropped from the
                ' output.
                Case Else

            End Select

            Return value
        End Function
#End Region

    End Class


#Region "UnitDataController用生成オブジェクト"
    ''' <summary>
    ''' UnitDataController用生成オブジェクト
    ''' </summary>
    ''' <remarks></remarks>
    Public Class dataItem
        ''' <summary>
        ''' This constructor wraps a UnitDataInfo. Most properties then read from baseInfo rather
        ''' than the local fields, and pName and pDescriptionMessage are text keys resolved later.
        ''' </summary>
        Public Sub New(ByVal baseInfo As UnitDataInfo, _
                       ByVal pDispNo As String, _
                       ByVal pName As String, _
                       ByVal pNameAddText As String, _
                       ByVal pDescriptionMessage As String, _
                       ByVal pSearchType As String)
            _baseInfo = baseInfo
            _dispNo = pDispNo
            _name = pName
            _nameAddText = pNameAddText
            _descriptionMessage = pDescriptionMessage
            _searchType = pSearchType
        End Sub

        ''' <summary>
        ''' This constructor builds a stand-alone item with no baseInfo, so every property returns
        ''' the values passed here.
        ''' </summary>
        Public Sub New(Optional ByVal pNo As Integer = 0, _
                       Optional ByVal pDispNo As String = "", _
                       Optional ByVal pIdent As String = "", _
                       Optional ByVal pName As String = "", _
                       Optional ByVal pDataType As Integer = 0, _
                       Optional ByVal pSearchType As String = "", _
                       Optional ByVal pDescriptionMessage As String = "", _
                       Optional ByVal pMultiData As Boolean = False, _
                       Optional ByVal pMultiNum As Integer = 0, _
                       Optional ByVal pMultiCalc As Integer = 0, _
                       Optional ByVal pMultiDataIndex As Integer = 0, _
                       Optional ByVal pMultiOffset As Integer = 0, _
                       Optional ByVal pMultiZeroPadding As Integer = 0, _
                       Optional ByVal pAnalyzable As Boolean = False, _
                       Optional ByVal pLowerDataIdent As String = "", _
                       Optional ByVal pUpperDataIdent As String = "")
            _no = pNo
            _dispNo = pDispNo
            _ident = pIdent
            _name = pName
            _searchType = pSearchType
            _descriptionMessage = pDescriptionMessage
            _multiData = pMultiData
            _multiNum = pMultiNum
            _multiCalc = pMultiCalc
            _multiDataIndex = pMultiDataIndex
            _multiOffset = pMultiOffset
            _multiZeroPadding = pMultiZeroPadding
            _analyzable = pAnalyzable
            _lowerDataIdent = pLowerDataIdent
            _upperDataIdent = pUpperDataIdent

            ' DataType 1 enables Set, 2 enables Get and 3 enables both. 0, or any value outside 0
            ' to 3, leaves both disabled.
            Select Case pDataType
                Case 0  ' Noneタイプ
                    _getEnable = False
                    _setEnable = False
                Case 1  ' Setタイプ
                    _getEnable = False
                    _setEnable = True
                Case 2  ' Getタイプ
                    _getEnable = True
                    _setEnable = False
                Case 3  ' SetAndGetタイプ
                    _getEnable = True
                    _setEnable = True
            End Select
        End Sub

        Private _no As Integer = 0
        Private _dispNo As String = ""
        Private _ident As String = ""
        Private _name As String = ""
        Private _getEnable As Boolean = False
        Private _setEnable As Boolean = False
        Private _searchType As String = ""
        Private _descriptionMessage As String = ""
        Private _multiData As Boolean = False
        Private _multiNum As Integer = 0
        Private _multiCalc As Integer = 0
        Private _multiDataIndex As Integer = 0
        Private _multiOffset As Integer = 0
        Private _multiZeroPadding As Integer = 0
        Private _analyzable As Boolean = False
        Private _lowerDataIdent As String = ""
        Private _upperDataIdent As String = ""

        ''' <summary>
        ''' Text-data ident used by the lazy Name and DescriptionMessage lookups. It stays "" unless
        ''' ItemIdent is set.
        ''' </summary>
        Private _itemIdent As String = ""
        ''' <summary>
        ''' Nothing marks a text that has not been looked up yet. Once resolved, the text is cached,
        ''' so changing ItemIdent afterwards does not refresh it.
        ''' </summary>
        Private _langName As String = Nothing
        Private _langDescriptionMessage As String = Nothing

        Private _baseInfo As UnitDataInfo = Nothing

        Private _nameAddText As String = ""


        ReadOnly Property No() As Integer
            Get
                ' When baseInfo exists, it overrides the constructor values. The same rule holds
                ' for the other baseInfo-backed properties.
                If _baseInfo Is Nothing = False Then
                    Return _baseInfo.No
                End If
                Return _no
            End Get
        End Property
        ReadOnly Property DispNo() As String
            Get
                Return _dispNo
            End Get
        End Property
        ReadOnly Property Ident() As String
            Get
                If _baseInfo Is Nothing = False Then
                    Return _baseInfo.Ident
                End If
                Return _ident
            End Get
        End Property
        ReadOnly Property Name() As String
            Get
                ' On the first read, resolves _name through the item's text data and appends
                ' _nameAddText. For example, a title text plus the strNo suffix built in
                ' UnitDataRef.
                If _langName Is Nothing Then
                    Dim handle As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(_itemIdent, 0)
                    _langName = FZ_FormBase.FZ_FormBase.GetText(handle, _name) & _nameAddText
                    FZ_FormBase.FZ_FormBase.CloseTextData(handle)
                End If
                Return _langName
            End Get
        End Property
        ReadOnly Property GetEnable() As Boolean
            Get
                If _baseInfo Is Nothing = False Then
                    ' baseInfo stores the flag as text, so only the string "1" counts as enabled.
                    Return "1" = _baseInfo.GetEnable
                End If
                Return _getEnable
            End Get
        End Property
        ReadOnly Property SetEnable() As Boolean
            Get
                If _baseInfo Is Nothing = False Then
                    Return "1" = _baseInfo.SetEnable
                End If
                Return _setEnable
            End Get
        End Property
        ''' <summary>
        ''' Holds the search-type label passed at construction. It is never taken from baseInfo.
        ''' </summary>
        ReadOnly Property SearchType() As String
            Get
                Return _searchType
            End Get
        End Property
        ReadOnly Property DescriptionMessage() As String
            Get
                ' Resolved on the first read, like Name, but with no suffix appended.
                If _langDescriptionMessage Is Nothing Then
                    Dim handle As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(_itemIdent, 0)
                    _langDescriptionMessage = FZ_FormBase.FZ_FormBase.GetText(handle, _descriptionMessage)
                    FZ_FormBase.FZ_FormBase.CloseTextData(handle)
                End If
                Return _langDescriptionMessage
            End Get
        End Property
        ReadOnly Property MultiData() As Boolean
            Get
                If _baseInfo Is Nothing = False Then
                    Return _baseInfo.MultiData
                End If
                Return _multiData
            End Get
        End Property

        ReadOnly Property MultiNum() As Integer
            Get
                If _baseInfo Is Nothing = False Then
                    Return _baseInfo.MultiNum
                End If
                Return _multiNum
            End Get
        End Property
        ReadOnly Property MultiCalc() As Integer
            Get
                If _baseInfo Is Nothing = False Then
                    Return _baseInfo.MultiCalc
                End If
                Return _multiCalc
            End Get
        End Property
        ''' <summary>
        ''' The only writable value besides ItemIdent. It is never taken from baseInfo.
        ''' </summary>
        Property MultiDataIndex() As Integer
            Get
                Return _multiDataIndex
            End Get
            Set(ByVal value As Integer)
                _multiDataIndex = value
            End Set
        End Property
        ReadOnly Property MultiOffset() As Integer
            Get
                If _baseInfo Is Nothing = False Then
                    Return _baseInfo.MultiOffset
                End If
                Return _multiOffset
            End Get
        End Property
        ReadOnly Property MultiZeroPadding() As Integer
            Get
                If _baseInfo Is Nothing = False Then
                    Return _baseInfo.MultiZeroPadding
                End If
                Return _multiZeroPadding
            End Get
        End Property
        ReadOnly Property Analyzable() As Boolean
            Get
                If _baseInfo Is Nothing = False Then
                    Return _baseInfo.Analyzable
                End If
                Return _analyzable
            End Get
        End Property
        ReadOnly Property LowerDataIdent() As String
            Get
                If _baseInfo Is Nothing = False Then
                    Return _baseInfo.LowerDataIdent
                End If
                Return _lowerDataIdent
            End Get
        End Property
        ReadOnly Property UpperDataIdent() As String
            Get
                If _baseInfo Is Nothing = False Then
                    Return _baseInfo.UpperDataIdent
                End If
                Return _upperDataIdent
            End Get
        End Property
        Property ItemIdent() As String
            Get
                Return _itemIdent
            End Get
            Set(ByVal value As String)
                _itemIdent = value
            End Set
        End Property
    End Class
#End Region

End Class
