' Keeps settings in an in-memory XmlDocument whose elements are addressed by dot-separated paths
' below one root element, with values stored as attributes converted to and from strings. Load and
' the two constructors set up the document and _rootElement, which every path method then walks
' from; GetElementByName is the shared walk that can create missing elements on the way. When the
' remote flag is set, Load and Save go through a temporary local file fetched by GetFile or sent
' by PutFile, and the flag must be set before Load runs. Shared helpers also map a Windows Forms
' control to a dotted name path and back.
Imports System.Xml
Imports System.ComponentModel
Imports FZ_CustomControl
Imports FZ_FormBase

''' <summary>
''' XMLファイルの書き込み、読み込み
''' </summary>
Public Class Serializer

    ''' <summary>デリミタを作成するための文字。</summary>
    Public Shared ReadOnly Property Delimiter() As String
        Get
            ' Every path string in this class is split on this one character, so a dot inside a
            ' name always splits it into two levels.
            Return "."
        End Get
    End Property

    ''' <summary>ドキュメントオブジェクトモデルで、すべてのノードに対して定義されたプロパティとメソッドを提供する。</summary>
    Private _xml As XmlDocument
    ''' <summary>すべてのXMLエレメントに実装されたメソッドおよびプロパティを提供する単一XMLエレメント</summary>
    Private _rootElement As XmlElement
    ''' <summary>
    ''' Read by Load and Save to choose between the given path and a temporary local copy exchanged
    ''' through GetFile or PutFile.
    ''' </summary>
    Private m_isRemote As Boolean = False
    ''' <summary>
    ''' Set by Load when the requested root element is not found in the loaded document.
    ''' </summary>
    Public errFlag As Boolean = False

    ''' <summary>新しい要素を作成するコンストラクタ</summary>
    ''' <param name="root">root要素の名前</param>
    ''' <remarks>このコンストラクタの中で、ドキュメント要素を作成している</remarks>
    Public Sub New(ByVal root As String, Optional ByVal isRemote As Boolean = False)
        _xml = New XmlDocument
        ' The declaration is appended before the root so it comes first in the saved file.
        _xml.AppendChild(_xml.CreateXmlDeclaration("1.0", "UTF-8", "no"))
        _rootElement = _xml.CreateElement(root)
        _xml.AppendChild(_rootElement)

        m_isRemote = isRemote
    End Sub

    ''' <summary>XMLファイルから初期化</summary>
    ''' <param name="fileName">ファイル名</param>
    ''' <param name="root">root要素の名前</param>
    Public Sub New(ByVal fileName As String, ByVal root As String, Optional ByVal isRemote As Boolean = False)
        ' Must be set before Load, which reads it to decide whether the file is fetched through a
        ' temporary copy.
        m_isRemote = isRemote
        _xml = New XmlDocument
        Load(fileName, root)
    End Sub

    ''' <summary>XMLファイルをロードし、指定された要素より以下の要素をを取り込む</summary>
    ''' <param name="fileName">ファイル名</param>
    ''' <param name="root">取り込む最上位の要素の名前</param>
    Public Sub Load(ByVal fileName As String, ByVal root As String)
        Dim tempoFileName As String = fileName
        Dim ret As Integer = 0
        ' ret stays 0 for a local file, so the path is loaded directly; for a remote one the file
        ' is first copied to a fresh temp file, and a nonzero GetFile result is treated as a
        ' missing file.
        If m_isRemote Then
            tempoFileName = System.IO.Path.GetTempFileName()
            ret = FZ_FormBase.FZ_FormBase.GetFile(fileName, tempoFileName)
        End If
        Try
            If ret = 0 Then
                _xml.Load(tempoFileName)
                ' Item returns the document's child element with this name, or Nothing when the
                ' file's top element is named differently, which sets errFlag below.
                _rootElement = _xml.Item(root)
            Else
                ' When the fetch fails the document is rebuilt with only the declaration and a new
                ' empty root, the same state the first constructor produces.
                _xml.RemoveAll()
                _xml.AppendChild(_xml.CreateXmlDeclaration("1.0", "UTF-8", "no"))
                _rootElement = _xml.CreateElement(root)
                _xml.AppendChild(_rootElement)
            End If
            If _rootElement Is Nothing Then
                errFlag = True
            End If
        Finally
            ' Runs even when _xml.Load throws, so the temporary copy is removed in both outcomes.
            If m_isRemote AndAlso System.IO.File.Exists(tempoFileName) Then
                System.IO.File.Delete(tempoFileName)
            End If
        End Try
    End Sub

    ''' <summary>XMLファイルを書き出す</summary>
    ''' <param name="fileName">ファイル名</param>
    Public Sub Save(ByVal fileName As String)
        Dim tempoFileName As String = fileName

        ' For remote storage the document is written to a temp file first, then sent with PutFile
        ' and the temp file deleted.
        If m_isRemote Then
            tempoFileName = System.IO.Path.GetTempFileName()
        End If
        _xml.Save(tempoFileName)

        If m_isRemote Then
            FZ_FormBase.FZ_FormBase.PutFile(tempoFileName, fileName)
            If System.IO.File.Exists(tempoFileName) Then
                System.IO.File.Delete(tempoFileName)
            End If
        End If
    End Sub

    ''' <summary>要素(XmlElement)を追加する</summary>
    ''' <param name="fullName">フルパス(デリミタ区切り)</param>
    ''' <remarks>子要素は子要素が存在してもケアしない。</remarks>
    Public Sub AddElement(ByVal fullName As String)
        ' Walks exactly like GetElementByName with flag True, creating each missing level and
        ' reusing existing ones, so adding the same path twice adds nothing.
        If fullName Is Nothing Then Return

        'デリミタ区切りを配列に分割
        Dim stringArray As String() = fullName.Split(Delimiter)

        Dim current As XmlElement = _rootElement
        Dim newElemnt As XmlElement = Nothing

        '追加対象の要素まで移動
        For Each s As String In stringArray
            ' Empty segments become an element named NoName, e.g. "a..b" yields a, NoName, b, and
            ' an empty string yields a single NoName.
            If s = "" Then
                s = "NoName"
            End If

            ' Item finds only the first child element with this name, so later siblings with the
            ' same name are never reached by a path.
            newElemnt = current.Item(s)
            If newElemnt Is Nothing Then
                'なかったら子要素を作って追加
                newElemnt = _xml.CreateElement(s)
                current.AppendChild(newElemnt)
            End If
            current = newElemnt
        Next
    End Sub

    ''' <summary>要素をコピーする</summary>
    ''' <param name="source">コピー元のパス(デリミタ区切り)</param>
    ''' <param name="dest">コピー先のパス(デリミタ区切り)</param>
    ''' <remarks>アトリビュートとコピー元以下を再帰的に子要素もコピー</remarks>
    Public Sub CopyElements(ByVal source As String, ByVal dest As String)
        'コピー元の要素を取得
        Dim sourceElement As XmlElement = GetElementByName(source, True)

        'コピー先を削除する
        DeleteElement(dest)

        ' If source and dest are the same path, the element is deleted and recreated, and its
        ' content is copied back from the removed source. A missing source is created empty, leaving dest empty too.
        Dim destElement As XmlElement = GetElementByName(dest, True)

        'アトリビュートをコピー
        Dim attribute As XmlAttribute
        ' The destination was just recreated, so it ends with exactly the source's attributes and
        ' none of its old ones.
        For Each attribute In sourceElement.Attributes
            destElement.SetAttribute(attribute.Name, attribute.Value)
        Next

        ' 子エレメントの複製
        ' ディープコピーをして丸ごとコピーする(bool deep=true)
        Dim child As XmlNode
        ' Each child is deep-cloned because appending the original node would move it out of the
        ' source element.
        For Each child In sourceElement.ChildNodes
            destElement.AppendChild(child.CloneNode(True))
        Next
    End Sub

    ''' <summary>要素を削除</summary>
    ''' <param name="fullName">削除する要素のパス(デリミタ区切り)</param>
    Public Sub DeleteElement(ByVal fullName As String)
        ' Looks up without creating, so a missing path is ignored; a found element is detached
        ' from its parent together with all its descendants.
        Dim element As XmlElement = GetElementByName(fullName, False)
        If Not element Is Nothing Then
            Dim parentElement As XmlElement = CType(element.ParentNode, XmlElement)
            If Not parentElement Is Nothing Then
                parentElement.RemoveChild(element)
            End If
        End If
    End Sub

    ''' <summary>指定された要素が存在するかどうか</summary>
    ''' <param name="fullName">指定する要素のパス(デリミタ区切り)</param>
    Public Function ElementExist(ByVal fullName As String) As Boolean
        'エレメントを取得しようと試みる
        Dim element As XmlElement = GetElementByName(fullName, False)

        '取得エレメントがなければFalseを返す
        If element Is Nothing Then Return False

        Return True
    End Function

    ''' <summary>サブノード一覧を取得</summary>
    ''' <param name="fullName">パスを指定する(デリミタ区切り)</param>
    ''' <returns>指定されたエレメントのすべてのサブノード名を返す</returns>
    ''' <remarks>指定されたエレメントがないときは空のリストを返す</remarks>
    Public Function GetChildName(ByVal fullName As String) As String()
        ' Returns an empty array rather than Nothing when the path is missing, so callers can loop
        ' over the result directly.
        Dim element As XmlElement = GetElementByName(fullName, False)
        If element Is Nothing Then Return New String() {}

        '取り出してリストに追加する
        Dim strColl As New List(Of String)
        Dim item As System.Xml.XmlElement
        ' Names come back in document order, once per child, so sibling elements sharing a name
        ' appear repeatedly.
        For Each item In element.ChildNodes
            strColl.Add(item.Name)
        Next
        Return strColl.ToArray
    End Function

    ''' <summary>パラメータに値を設定する</summary>
    ''' <param name="element">要素のフルパス(デリミタ区切り)</param>
    ''' <param name="paramName">パラメータ名</param>
    ''' <param name="type">取り出したい値のタイプ</param>
    ''' <param name="value">設定する値</param>
    Public Sub SetValue(ByVal element As String, ByVal paramName As String, ByVal type As Type, ByVal value As Object)
        'パスから要素を取得。要素がなければ作る
        Dim elem As XmlElement = GetElementByName(element, True)

        'エレメントに文字列を追加する
        Dim text As String = ""
        ' A Nothing value or a type not handled by GetConvertedString is stored as an empty
        ' attribute rather than skipped.
        text = GetConvertedString(type, value)

        ' SetAttribute replaces any value already stored under paramName.
        elem.SetAttribute(paramName, text)
    End Sub

    ''' <summary>パラメータの値を取得する</summary>
    ''' <param name="element">要素のフルパス(デリミタ区切り)</param>
    ''' <param name="paramName">パラメータ名</param>
    ''' <param name="type">取り出したい値のタイプ</param>
    ''' <param name="value">作成した値を収めるオブジェクト</param>
    ''' <returns>値が読み取り成功ならTrueを返す</returns>
    Public Function GetValue(ByVal element As String, ByVal paramName As String, ByVal type As Type, ByRef value As Object) As Boolean
        '要素がなければFalseを返す
        Dim elem As XmlElement = GetElementByName(element, False)
        ' On every False return value is left untouched, so callers keep whatever default they
        ' passed in.
        If elem Is Nothing Then Return False

        '要素に属するアトリビュートがなければFalseを返す
        If elem.Attributes.Count <= 0 Then Return False

        'アトリビュート値を取り出す
        Dim str As String = GetAttribute(elem, paramName)
        If str Is Nothing Then Return False

        '文字列から指定された型のオブジェクトを作成してバインド
        value = GetConvertedObject(type, str)
        ' True means only that the attribute existed: a non-numeric string read as Integer still
        ' returns True with value set to Nothing.
        Return True
    End Function

    ''' <summary>指定されたタイプの値を文字列にして返す</summary>
    ''' <param name="type">取得するタイプ</param>
    ''' <param name="value">変換前の値</param>
    ''' <returns>変換後の文字列</returns>
    Public Shared Function GetConvertedString(ByVal type As Type, ByVal value As Object) As String
        Dim text As String = ""

        ' Select Case True runs the first case whose condition holds, so a Nothing value yields an
        ' empty string whatever the type, and an unlisted type also yields an empty string.
        Select Case True
            Case value Is Nothing
                text = ""

            Case type Is GetType(Integer)
                text = value.ToString()
            Case type Is GetType(Double)
                text = value.ToString
            Case type Is GetType(String)
                text = CStr(value)

            Case type Is GetType(Font)
                Dim font As Font
                font = CType(value, Font)
                ' Writes name and size, e.g. a 9 point Arial font becomes "Arial, 9";
                ' GetConvertedObject splits on the same comma.
                text = font.Name.ToString() + ", " + font.Size.ToString()
            Case type Is GetType(Size)
                Dim size As Size = value
                text = size.Width.ToString() + ", " + size.Height.ToString()
            Case type Is GetType(Point)
                Dim point As Point = value
                text = point.X.ToString() + ", " + point.Y.ToString()
        End Select
        Return text
    End Function

    ''' <summary>引数の文字列を指定されたタイプのオブジェクトに変換して返す</summary>
    ''' <param name="type">オブジェクトのタイプ</param>
    ''' <param name="text">変換する文字列</param>
    ''' <returns>変換後のオブジェクト</returns>
    Public Shared Function GetConvertedObject(ByVal type As Type, ByVal text As String) As Object
        Dim ret As Object = Nothing

        Select Case True
            Case type Is GetType(Integer)
                ' Non-numeric text such as "abc" returns Nothing instead of raising a conversion
                ' error.
                If Not IsNumeric(text) Then
                    Return ret 'Nothing
                End If
                ret = CInt(text)

            Case type Is GetType(Double)
                If Not IsNumeric(text) Then
                    Return ret 'Nothing
                End If
                ret = CDbl(text)

            Case type Is GetType(String)
                ret = text

            Case type Is GetType(Font)
                If text = "" Then
                    Return Nothing
                End If
                ' Only the name before the comma is used: "Arial, 9" gives Arial at size 10 in
                ' regular style.
                ret = New Font(text.Split(CChar(","))(0), 10, FontStyle.Regular)

            Case type Is GetType(Size)
                Dim size As New Size()
                If text = "" Then
                    Return Nothing
                End If
                ' Text such as "10, 20" gives Width 10 and Height 20; text without a comma throws
                ' when index 1 is read, since only the empty string is guarded.
                size.Width = CInt(text.Split(CChar(","))(0))
                size.Height = CInt(text.Split(CChar(","))(1))
                ret = size

            Case type Is GetType(Point)
                Dim point As New Point()
                If text = "" Then
                    Return Nothing
                End If
                point.X = CInt(text.Split(CChar(","))(0))
                point.Y = CInt(text.Split(CChar(","))(1))
                ret = point
        End Select
        Return ret
    End Function

    ''' <summary>指定されたコントロールの名前パスを取得する</summary>
    ''' <param name="control">パスを取得したいコントロール</param>
    ''' <returns>名前パス(デリミタ区切り)</returns>
    Public Shared Function GetControlPath(ByVal control As Control) As String
        Dim path As String = control.Name
        ' Recursion stops at the top-level control, so the path always begins with its name, e.g.
        ' "Form1.pnl.btnOK" for a button inside a panel on Form1.
        If control Is control.TopLevelControl() Then
            Return control.Name
        End If

        ' The literal dot is the same character as Delimiter, so GetControlFromPath can split
        ' these paths back apart.
        Return GetControlPath(control.Parent) + "." + control.Name
    End Function


    ''' <summary>指定された名前パスから指定されたフォームからのコントロールをに変換して返す</summary>
    ''' <param name="form">指定されたフォーム</param>
    ''' <param name="path">パス名</param>
    ''' <returns>指定された名前パスに対応するコントロール</returns>
    Public Shared Function GetControlFromPath(ByVal form As System.Windows.Forms.Form, ByVal path As String) As Object
        If path Is Nothing Then Return Nothing

        'デリミタ区切りを配列に分割して格納
        Dim pathArray As String() = path.Split(CChar("."))
        ' The first segment must equal the form's name exactly, case-sensitively, while later
        ' segments are matched ignoring case.
        If pathArray.Length <= 0 OrElse String.Compare(pathArray(0), form.Name) <> 0 Then
            Return Nothing
        End If

        'フォーム名のみならフォームを返す
        If pathArray.Length = 1 Then
            Return form
        End If

        '子パスの配列を作成
        Dim childPathArray As String()
        Const Offset As Integer = 1
        ' Copies every segment after the form name, e.g. "Form1.pnl.btnOK" becomes {"pnl",
        ' "btnOK"}.
        ReDim childPathArray(pathArray.Length - Offset - 1)
        For i As Integer = Offset To pathArray.Length - 1
            childPathArray(i - Offset) = pathArray(i)
        Next

        '一つ上のノードのコントロールをまず探す
        '子を順次探してコントロールを探す
        Dim current As System.Windows.Forms.Control = form
        For Each s As String In childPathArray
            '見つからないフラグ
            Dim controlNotFound As Boolean = True

            '現在のコントロールの子コントロールを全検索
            For Each con As System.Windows.Forms.Control In current.Controls
                ' Searches only direct children at each level and takes the first name match; a
                ' single missing level makes the whole lookup return Nothing.
                If String.Compare(con.Name, s, True) = 0 Then
                    current = con
                    controlNotFound = False
                    Exit For
                End If
            Next

            If controlNotFound Then
                Return Nothing
            End If
        Next
        Return current
    End Function

    ''' <summary>指定されたアトリビュート値を取得する</summary>
    ''' <param name="elem">要素</param>
    ''' <param name="name">アトリビュート名</param>
    ''' <returns>アトリビュートの値</returns>
    Private Function GetAttribute(ByVal elem As XmlElement, ByVal name As String) As String
        'element中の属性から指定された名前を検索し、発見したときにvalueに値を作成して返す
        Dim value As String = Nothing

        '指定されたアトリビュートを調べる
        Dim item As System.Xml.XmlAttribute
        ' Nothing, not an empty string, signals an absent attribute, which GetValue relies on to
        ' return False.
        For Each item In elem.Attributes
            If item.Name = name Then
                '発見したら取り出す
                value = item.Value
            End If
        Next

        Return value
    End Function

    ''' <summary>指定された要素パスから要素を取得する</summary>
    ''' <param name="fullName">パスを指定する(デリミタ区切り)</param>
    ''' <param name="flag">Trueのとき要素がなければ要素を作って返す<br/>Falseのときは要素がなければNothingを返す</param>
    ''' <returns>指定されたエレメント。Falseの場合は、エレメントがないときNothingが返る</returns>
    Public Function GetElementByName(ByVal fullName As String, ByVal flag As Boolean) As XmlElement
        ' Same walk as AddElement; with flag False the first missing segment returns Nothing, with
        ' True each missing level is appended so a non-null path always resolves to an element.
        If fullName Is Nothing Then Return Nothing

        'デリミタ区切りを配列に分割
        Dim stringArray As String() = fullName.Split(Delimiter)

        Dim current As XmlElement = _rootElement
        Dim newElemnt As XmlElement = Nothing

        '追加対象の要素まで移動
        For Each s As String In stringArray
            ' Empty segments must map to NoName exactly as in AddElement so both methods resolve a
            ' path to the same element.
            If s = "" Then
                s = "NoName"
            End If

            newElemnt = current.Item(s)
            If newElemnt Is Nothing Then
                'なかったら子要素を作って追加
                If flag Then
                    newElemnt = _xml.CreateElement(s)
                    current.AppendChild(newElemnt)
                Else
                    Return Nothing
                End If
            End If
            current = newElemnt
        Next
        Return current
    End Function
End Class
