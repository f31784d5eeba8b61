' Wraps a row tree built from an XML root and exposes it as a flat table for a calculation screen.
' The root row itself is hidden, so table row 0 is the first row under the root. The table holds
' the parameter definitions and the assigned-variable store that every row reads and writes
' through. ValueChanged from any row is forwarded as TableValueChanged. RebuildTable replaces the
' whole tree and re-subscribes before raising TableChanged.
Imports VariableManager

''' <summary>計算画面で使用するデータテーブルを管理するクラス</summary>
Public Class CalculationDataTable
	Private m_unitNo As Integer ' ユニット№
	Private m_listRoot As XmlNodeInfo ' テーブルを管理するXML定義データ保持クラス
	Private m_rootNode As CalculationDataRow = Nothing ' テーブルの基本情報を保持する CalculationDataRow オブジェクト
	Private m_def As ParamDefinitionCollection = Nothing ' 関連するパラメータ定義
	Private m_assignedVar As AssignedVariables = Nothing ' 右辺値(assignedVariables)の定義
	Private m_selectedRowNo As Integer = -1 ' 選択されている行の行№(要素の通し番号)

	''' <summary>テーブルに含まれるアイテムのオブジェクとが値を変更した際に発生するイベント</summary>
	Public Event TableValueChanged()
	''' <summary>テーブルの構造が変更された際に発生するイベント</summary>
	Public Event TableChanged()

	''' <summary>CalculationDataTable オブジェクトを作成する</summary>
	''' <param name="unitNo">ユニット№</param>
	''' <param name="listRoot">テーブルを保持するXML定義データのルート</param>
	''' <param name="paramDefine">テーブルに関連するパラメータ定義</param>
	''' <returns>作成した CalculationDataTable オブジェクト</returns>
	Public Shared Function CreateCalculationDataTable(unitNo As Integer, listRoot As XmlNodeInfo,
	 paramDefine As ParamDefinitionCollection) As CalculationDataTable
		Return New CalculationDataTable(unitNo, listRoot, paramDefine)
	End Function

	''' <summary>コンストラクタ</summary>
	''' <param name="unitNo">ユニット№</param>
	''' <param name="listRoot">テーブルを保持するXML定義データのルート</param>
	''' <param name="paramDefine">テーブルに関連するパラメータ定義</param>
	Private Sub New(unitNo As Integer, listRoot As XmlNodeInfo, paramDefine As ParamDefinitionCollection)
		m_unitNo = unitNo
		m_listRoot = listRoot
		m_def = paramDefine
		m_assignedVar = New AssignedVariables(unitNo, "outputAssignment")
		' The row constructor looks up parameter definitions through this table's ParamDefinition,
		' so m_def must be assigned before this line.
		m_rootNode = New CalculationDataRow(Me, Nothing, listRoot, unitNo)
		' Subscribing after construction covers the whole tree, including array copies added as
		' siblings.
		AddEventHandler(m_rootNode)
	End Sub

	''' <summary>テーブルの行数を返す</summary>
	''' <returns>行数</returns>
	Public ReadOnly Property RowCount() As Integer
		Get
			' One is subtracted because the root row's count includes itself.
			Return (m_rootNode.RowCount - 1)
		End Get
	End Property

	''' <summary>指定された行№の行情報を表す CalculationDataRow オブジェクトを取得する</summary>
	''' <param name="rowIndex">行№</param>
	''' <returns>CalculationDataRow オブジェクト</returns>
	Public Function GetRow(rowIndex As Integer) As CalculationDataRow
		If rowIndex < 0 Then Return Nothing
		' The +1 skips the hidden root. A negative index, or one past the last row, returns
		' Nothing.
		Return m_rootNode.GetDataRowByIndex(rowIndex + 1)
	End Function

	''' <summary>このオブジェクトに関連付けられたパラメータ定義を取得する</summary>
	Public ReadOnly Property ParamDefinition() As ParamDefinitionCollection
		Get
			Return m_def
		End Get
	End Property

	''' <summary>このオブジェクトに関連付けられた代入値の定義(右辺値)の情報を取得する</summary>
	Public ReadOnly Property AssignedVariables() As AssignedVariables
		Get
			Return m_assignedVar
		End Get
	End Property

	''' <summary>テーブルの構造が変更された際に呼び出す</summary>
	Public Sub RebuildTable()
		' The old tree is unsubscribed first, so its rows can no longer raise TableValueChanged
		' after being discarded.
		RemoveEventHandler(m_rootNode)
		m_rootNode = New CalculationDataRow(Me, Nothing, m_listRoot, m_unitNo)
		AddEventHandler(m_rootNode)
		RaiseEvent TableChanged()
	End Sub

	''' <summary>イベントリスナを登録する(再帰処理)</summary>
	Private Sub AddEventHandler(row As CalculationDataRow)
		' The method recurses because each row raises its own ValueChanged; parents do not relay
		' their children's events.
		AddHandler row.ValueChanged, AddressOf ValueChanged
		For i As Integer = 0 To row.ChildCount - 1
			AddEventHandler(row.Child(i))
		Next
	End Sub

	''' <summary>登録されていたイベントリスナの登録を解除する(再帰処理)</summary>
	Private Sub RemoveEventHandler(row As CalculationDataRow)
		RemoveHandler row.ValueChanged, AddressOf ValueChanged
		For i As Integer = 0 To row.ChildCount - 1
			RemoveEventHandler(row.Child(i))
		Next
	End Sub

	''' <summary>テーブル内のいずれかのアイテムが値を変更した際に呼び出される(CalculationDataRowのイベントでコールされる)</summary>
	Private Sub ValueChanged()
		RaiseEvent TableValueChanged()
	End Sub
End Class
