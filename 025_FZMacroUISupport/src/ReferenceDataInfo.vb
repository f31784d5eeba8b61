''' <summary>
''' Describes a reference-data entry: its own text and description, plus sub entries that each have
''' text, description and two enable strings, held in parallel arrays. CreateDataList reads a named
''' node of the serializer tree. Each child of that node becomes one entry, and that child's own
''' children become its sub entries. The accessors never return Nothing: a missing value or an
''' out-of-range sub index yields an empty string.
''' </summary>
Public Class ReferenceDataInfo
	Private _text As String
	Private _Description As String
	Private _subText() As String
	Private _subDescription() As String
	Private _subUnitMacroEnable() As String
	Private _subCalculateMacroEnable() As String
	''' <summary>
	''' All four arrays are sized by subText, so the other three arguments must have at least as
	''' many elements. Each array is copied element by element into a new one.
	''' </summary>
	Friend Sub New(ByVal text As String, ByVal Description As String, ByVal subText() As String, ByVal subDescription() As String, ByVal subUnitMacroEnable() As String, ByVal subCalculateMacroEnable() As String)
		_text = text
		_Description = Description

		ReDim _subText(subText.Length - 1)
		ReDim _subDescription(subText.Length - 1)
		ReDim _subUnitMacroEnable(subText.Length - 1)
		ReDim _subCalculateMacroEnable(subText.Length - 1)

		For i As Integer = 0 To subText.Length - 1
			_subText(i) = subText(i)
			_subDescription(i) = subDescription(i)
			_subUnitMacroEnable(i) = subUnitMacroEnable(i)
			_subCalculateMacroEnable(i) = subCalculateMacroEnable(i)
		Next
	End Sub
	Public ReadOnly Property Text() As String
		Get
			If _text Is Nothing Then
				Return ""
			End If
			Return _text
		End Get
	End Property
	Public ReadOnly Property Description() As String
		Get
			If _Description Is Nothing Then
				Return ""
			End If
			Return _Description
		End Get
	End Property
	Default Public ReadOnly Property SubText(ByVal index As Integer) As String
		Get
			' Any index outside 0 to Count - 1, such as -1 or Count, returns an empty string
			' instead of throwing.
			If index < 0 Or index > _subText.Length - 1 Then
				Return ""
			End If
			If _subText(index) Is Nothing Then
				Return ""
			End If
			Return _subText(index)
		End Get
	End Property
	Public ReadOnly Property SubDescription(ByVal index As Integer) As String
		Get
			' Bounds are checked against _subText, which the constructor sized the same as this
			' array.
			If index < 0 Or index > _subText.Length - 1 Then
				Return ""
			End If
			If _subDescription(index) Is Nothing Then
				Return ""
			End If
			Return _subDescription(index)
		End Get
	End Property
	Public ReadOnly Property SubUnitMacroEnable(ByVal index As Integer) As String
		Get
			If index < 0 Or index > _subText.Length - 1 Then
				Return ""
			End If
			If _subUnitMacroEnable(index) Is Nothing Then
				Return ""
			End If
			Return _subUnitMacroEnable(index)
		End Get
	End Property
	Public ReadOnly Property SubCalculateMacroEnable(ByVal index As Integer) As String
		Get
			If index < 0 Or index > _subText.Length - 1 Then
				Return ""
			End If
			If _subCalculateMacroEnable(index) Is Nothing Then
				Return ""
			End If
			Return _subCalculateMacroEnable(index)
		End Get
	End Property
	''' <summary>
	''' Number of sub entries; valid indexes for the indexed properties run from 0 to Count - 1.
	''' </summary>
	Public ReadOnly Property Count() As Integer
		Get
			Return _subText.Length
		End Get
	End Property

	Public Shared Function CreateDataList(ByVal serializer As Serializer, ByVal ChileName As String) As ReferenceDataInfo()
		' The result stays an empty array, not Nothing, when the node has no children.
		Dim list() As ReferenceDataInfo = New ReferenceDataInfo(-1) {}
		' text and Description are declared once outside the loop, so whatever GetValue leaves in
		' them for one entry is the starting value for the next. The sub arrays are new for each
		' entry.
		Dim text As String = ""
		Dim Description As String = ""
		Dim names() As String = serializer.GetChildName(ChileName)
		If names.Length > 0 Then
			ReDim list(names.Length - 1)


			For i As Integer = 0 To names.Length - 1
				Dim name As String = names(i)
				serializer.GetValue(ChileName + Serializer.Delimiter + name, "Text", GetType(String), text)
				serializer.GetValue(ChileName + Serializer.Delimiter + name, "Description", GetType(String), Description)
				' Sub entries are the children of the entry's own node. Their values are read from
				' the path made of the node name, the entry and the sub entry, joined by
				' Serializer.Delimiter.
				Dim subNames() As String = serializer.GetChildName(ChileName + Serializer.Delimiter + name)
				Dim subText(subNames.Length - 1) As String
				Dim subDescription(subNames.Length - 1) As String
				Dim subUnitMacroEnable(subNames.Length - 1) As String
				Dim subCalculateMacroEnable(subNames.Length - 1) As String
				For j As Integer = 0 To subNames.Length - 1
					Dim subName As String = subNames(j)
					serializer.GetValue(ChileName + Serializer.Delimiter + name + Serializer.Delimiter + subName, "Text", GetType(String), subText(j))
					serializer.GetValue(ChileName + Serializer.Delimiter + name + Serializer.Delimiter + subName, "UnitMacroEnable", GetType(String), subUnitMacroEnable(j))
					serializer.GetValue(ChileName + Serializer.Delimiter + name + Serializer.Delimiter + subName, "CalculateMacroEnable", GetType(String), subCalculateMacroEnable(j))
					serializer.GetValue(ChileName + Serializer.Delimiter + name + Serializer.Delimiter + subName, "Description", GetType(String), subDescription(j))
				Next

				list(i) = New ReferenceDataInfo(text, Description, subText, subDescription, subUnitMacroEnable, subCalculateMacroEnable)
			Next

		End If

		Return list
	End Function
End Class
