' Builds a tree of table rows from an XML node tree, one row per node plus extra sibling copies
' for nodes that declare an array range. Each row reads and writes its expression, comment,
' comment-visibility flag and assigned variable through parameter definitions looked up in the
' owning table. The constructor recurses through child nodes, and after each child is created
' ItemAdded expands it into array copies. Rows are numbered depth-first, and RowCount and
' GetDataRowByIndex share that numbering. Setting a value writes it through the parameter
' definition, refreshes the cached result for expressions and raises ValueChanged.
Imports System.Collections.Generic
Imports System.Runtime.InteropServices

Imports VariableManager

''' <summary>計算画面のテーブル行データを管理するクラス</summary>
Public Class CalculationDataRow
	Private m_unitNo As Integer = 0 ' ユニットNo
	Private m_name As String ' キー名
	Private m_table As CalculationDataTable = Nothing ' テーブル情報
	Private m_parentRow As CalculationDataRow = Nothing ' 親の行情報
	Private m_childs As List(Of CalculationDataRow) = New List(Of CalculationDataRow)() ' 子の行
	Private m_node As XmlNodeInfo = Nothing ' XMLノード
	''' <summary>
	''' -1 means no array index has been set; ItemAdded sets it from arrayStart or arrayIndex, and
	''' SetArrayIndex pushes it down the subtree.
	''' </summary>
	Private m_arrayIndex As Integer = -1 ' レコードインデックス

	Private m_expression As ParamDefinition = Nothing ' 計算式のパラメータ定義
	Private m_comment As ParamDefinition = Nothing ' コメントのパラメータ定義
	Private m_commentVisible As ParamDefinition = Nothing ' コメント表示のパラメータ定義
	Private m_result As ParamDefinition = Nothing ' 計算結果のパラメータ定義

	''' <summary>
	''' Nothing means not yet computed. CalculationResult fills it lazily and the Expression setter
	''' replaces it. A failed calculation also stores Nothing, so it is tried again on the next
	''' read.
	''' </summary>
	Private m_calcResult As String = Nothing ' 計算結果のキャッシュ

	''' <summary>値が変更されると発生するイベント</summary>
	Public Event ValueChanged()

	' 計算処理

	<DllImport("FZ-VBSupport.dll", EntryPoint:="Calculate", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True)> _
	Private Shared Function Calculate(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef expression As String, [option] As Integer, ByRef result As Double) As Integer
	End Function

	''' <summary>デフォルトコンストラクタ(要素の複製用)</summary>
	Private Sub New()
	End Sub

	''' <summary>コンストラクタ</summary>
	Public Sub New(table As CalculationDataTable, parentRow As CalculationDataRow, node As XmlNodeInfo, unitNo As Integer)
		m_table = table ' テーブル
		m_parentRow = parentRow ' 親の行
		m_node = node
		m_name = node.KeyName
		m_unitNo = unitNo

		' 計算式のパラメータ定義を取得する
		Dim path As String = node.GetAttribute("expressionPath")
		' Each of the four paths is optional. When one is absent its field stays Nothing, and the
		' matching property returns "" or False and ignores writes.
		If (Not String.IsNullOrEmpty(path)) Then
			m_expression = table.ParamDefinition(path)
		End If
		path = node.GetAttribute("commentPath")
		If (Not String.IsNullOrEmpty(path)) Then
			m_comment = table.ParamDefinition(path)
		End If
		path = node.GetAttribute("commentVisiblePath")
		If (Not String.IsNullOrEmpty(path)) Then
			m_commentVisible = table.ParamDefinition(path)
		End If
		path = node.GetAttribute("resultPath")
		If (Not String.IsNullOrEmpty(path)) Then
			m_result = table.ParamDefinition(path)
		End If

		' 子の要素を再帰的に登録
		For i As Integer = 0 To node.ChildCount - 1
			' The child's own subtree is fully built inside this call before ItemAdded runs, so
			' any clone made there copies the whole subtree.
			Dim row As CalculationDataRow = New CalculationDataRow(table, Me, node.Child(i), unitNo)
			m_childs.Add(row)
			' ItemAdded runs after Add, so the array copies land after the original in this list
			' and stay in index order.
			row.ItemAdded()
		Next
	End Sub

	' 要素が追加された際の処理
	Private Sub ItemAdded()
		' Both attributes must be non-empty; with only arrayIndex a single index is set and no
		' copies are made.
		If (IsExistAttribute("arrayStart") AndAlso IsExistAttribute("arrayCount")) Then

			Dim start_ As Integer = GetAttributeInt("arrayStart")
			Dim cnt As Integer = GetAttributeInt("arrayCount")
			' The original row takes the first index. The clones made below get their own index
			' through SetArrayIndex, which also reaches their cloned children.
			Call SetArrayIndex(start_)

			' Starts at 1 because the original covers arrayStart. Example: arrayStart 2,
			' arrayCount 3 gives the original with index 2 and copies with 3 and 4; a count of 0
			' or 1 adds no copies.
			For i As Integer = 1 To cnt - 1
				Dim row As CalculationDataRow = Clone()
				row.SetArrayIndex(start_ + i)
				' Copies are added to the parent's list, not this row's, so they become siblings.
				' The constructor's loop counts XML nodes, not list entries, so it does not visit
				' them.
				m_parentRow.m_childs.Add(row)
			Next
		ElseIf IsExistAttribute("arrayIndex") Then
			Call SetArrayIndex(GetAttributeInt("arrayIndex"))
		End If
	End Sub

	' 配列インデックスを変更する
	Private Sub SetArrayIndex(index As Integer)
		' The same index is applied to every descendant, so nested rows address the same array
		' element as their parent.
		m_arrayIndex = index
		For Each row As CalculationDataRow In m_childs
			row.SetArrayIndex(index)
		Next
	End Sub

	''' <summary>このノードの指定された属性が定義されているか調べる</summary>
	''' <param name="name">属性の名称</param>
	''' <returns>定義されていれば True</returns>
	Public Function IsExistAttribute(name As String) As Boolean
		Dim val As String = m_node.GetAttribute(name)
		' An empty value counts as undefined, the same as a missing attribute.
		Return (Not String.IsNullOrEmpty(val))
	End Function

	''' <summary>このノードの指定された属性の値を取得する</summary>
	''' <param name="name">属性の名称</param>
	''' <returns>属性の値</returns>
	Public Function GetAttribute(name As String) As String
		Return m_node.GetAttribute(name)
	End Function

	''' <summary>このノードの指定された属性の値を整数型で取得する</summary>
	''' <param name="name">属性の名称</param>
	''' <returns>属性の値(整数型)</returns>
	Public Function GetAttributeInt(name As String) As Integer
		Dim value As String = GetAttribute(name)
		' A non-numeric value is taken as a parameter path, and that parameter's value for this
		' unit is used instead. For example, "5" gives 5 directly.
		If (Not IsNumeric(value)) Then
			value = m_table.ParamDefinition(value).GetValue(m_unitNo)
		End If
		' CType throws if the string, or the looked-up value, cannot be converted to Integer.
		Return CType(value, Integer)
	End Function

	''' <summary>このノードの指定された属性の値を倍精度浮動小数点型で取得する</summary>
	''' <param name="name">属性の名称</param>
	''' <returns>属性の値(倍精度浮動小数点型)</returns>
	Public Function GetAttributeDouble(name As String) As Double
		Dim value As String = GetAttribute(name)
		If (Not IsNumeric(value)) Then
			value = m_table.ParamDefinition(value).GetValue(m_unitNo)
		End If
		Return CType(value, Double)
	End Function

	''' <summary>このオブジェクトの複製を作成する</summary>
	''' <returns>複製</returns>
	Private Function Clone() As CalculationDataRow
		' The private constructor skips the attribute lookups, recursion and ItemAdded.
		' m_calcResult is not copied, so the clone computes its own result.
		Dim row As CalculationDataRow = New CalculationDataRow()
		row.m_unitNo = m_unitNo
		row.m_name = m_name
		row.m_table = m_table
		row.m_parentRow = m_parentRow
		row.m_expression = m_expression
		row.m_comment = m_comment
		row.m_commentVisible = m_commentVisible
		row.m_result = m_result
		row.m_node = m_node
		row.m_arrayIndex = m_arrayIndex
		' Children are cloned deeply, while the table, node and parameter definitions are shared
		' references.
		For Each r As CalculationDataRow In m_childs
			row.m_childs.Add(r.Clone())
		Next
		Return row
	End Function

	''' <summary>このオブジェクト以下の行数を再帰的に取得する</summary>
	Public ReadOnly Property RowCount() As Integer
		Get
			' Counts this row itself, so a leaf returns 1.
			Dim c As Integer = 1
			For Each row As CalculationDataRow In m_childs
				c += row.RowCount
			Next
			Return c
		End Get
	End Property

	''' <summary>子の要素数を取得する</summary>
	Public ReadOnly Property ChildCount() As Integer
		Get
			Return m_childs.Count
		End Get
	End Property

	''' <summary>指定位置の子要素を取得する</summary>
	''' <param name="index">子要素配列のインデックス</param>
	Default Public ReadOnly Property Child(index As Integer) As CalculationDataRow
		Get
			Return m_childs(index)
		End Get
	End Property

	''' <summary>このオブジェクトの木構造を辿り指定されたインデックスに対応する CalculationDataRow オブジェクトを取得する</summary>
	''' <param name="index">探す行Ｎｏ</param>
	''' <returns>CalculationDataRow オブジェクト</returns>
	Public Function GetDataRowByIndex(index As Integer) As CalculationDataRow
		' Numbering is depth-first preorder: 0 is this row, then each child's subtree in order.
		If (index = 0) Then
			' 自分自信の場合
			Return Me
		End If
		index -= 1 ' このrow分ずらす

		' Example: children A (RowCount 3) and B (RowCount 1). Index 1 to 3 maps to A with 0 to 2,
		' and index 4 maps to B with 0. Anything past the last subtree returns Nothing.
		For i As Integer = 0 To (m_childs.Count - 1)
			If (index < m_childs(i).RowCount) Then
				' この子要素の行Ｎｏと一致
				Return m_childs(i).GetDataRowByIndex(index)
			End If
			index -= m_childs(i).RowCount
		Next
		Return Nothing
	End Function

	''' <summary>計算式の値を取得または設定する</summary>
	Public Property Expression() As String
		Get
			If (m_expression Is Nothing) Then
				Return ""
			End If
			' Reads and writes are keyed by unit and array index, so array copies of one node
			' reach different elements.
			Return m_expression.GetValue(m_unitNo, m_arrayIndex)
		End Get
		Set(value As String)
			If (m_expression Is Nothing) Then
				Return
			End If
			m_expression.SetValue(m_unitNo, m_arrayIndex, value)
			' The result is recomputed at once so the cache matches the newly stored expression.
			m_calcResult = Calculate(value)
			RaiseEvent ValueChanged()
		End Set
	End Property


	''' <summary>コメントの値を取得または設定する</summary>
	Public Property Comment() As String
		Get
			If (m_comment Is Nothing) Then
				Return ""
			End If
			Return m_comment.GetValue(m_unitNo, m_arrayIndex)
		End Get
		Set(value As String)
			If (m_comment Is Nothing) Then
				Return
			End If
			m_comment.SetValue(m_unitNo, m_arrayIndex, value)
			RaiseEvent ValueChanged()
		End Set
	End Property

	''' <summary>コメントの表示フラグを取得または設定する</summary>
	Public Property CommentVisible() As Boolean
		Get
			If (m_commentVisible Is Nothing) Then
				Return False
			End If
			Dim value As String = m_commentVisible.GetValue(m_unitNo, m_arrayIndex)
			' Only "1" (compared case-insensitively) means visible; any other stored value,
			' including empty, reads as False.
			Return (String.Compare(value, "1", True) = 0)
		End Get
		Set(value As Boolean)
			If (m_commentVisible Is Nothing) Then
				Return
			End If
			If (value) Then
				m_commentVisible.SetValue(m_unitNo, m_arrayIndex, "1")
			Else
				m_commentVisible.SetValue(m_unitNo, m_arrayIndex, "0")
			End If
			RaiseEvent ValueChanged()
		End Set
	End Property

	''' <summary>ユニットＮｏを取得する</summary>
	Public ReadOnly Property UnitNo() As Integer
		Get
			Return m_unitNo
		End Get
	End Property

	''' <summary>指定された計算式の計算を行う</summary>
	Private Function Calculate(expression As String) As String
		' An empty expression returns "" without calling the external function.
		If (String.IsNullOrEmpty(expression)) Then Return ""
		Dim result As Double = 0.0
		' The expression is passed by reference along with the fixed option value. A non-zero
		' status is treated as failure and yields Nothing.
		Dim status As Integer = Calculate(expression, 65536, result)
		If (status <> 0) Then
			Return Nothing
		End If
		' Double.ToString uses the current culture's number format.
		Return result.ToString()
	End Function

	''' <summary>計算式に基づき計算を行い、その結果を取得する</summary>
	''' <returns>計算結果</returns>
	Public ReadOnly Property CalculationResult() As String
		Get
			If (m_calcResult IsNot Nothing) Then
				Return m_calcResult
			End If
			m_calcResult = Calculate(Expression)
			Return m_calcResult
		End Get
	End Property

	''' <summary>代入先変数の値を取得または設定する</summary>
	Public Property AssignedVariable() As String
		Get
			If (m_result Is Nothing) Then
				Return ""
			End If
			' The lookup key is the result definition's formatted identifier for this row's array
			' index, so each array copy has its own assigned variable.
			Return m_table.AssignedVariables.GetAssignedVariable(m_result.GetFormattedIdent(m_arrayIndex))
		End Get
		Set(value As String)
			If (m_result Is Nothing) Then
				Return
			End If
			m_table.AssignedVariables.SetAssignedVariable(m_result.GetFormattedIdent(m_arrayIndex), value, False)
			RaiseEvent ValueChanged()
		End Set
	End Property
End Class
