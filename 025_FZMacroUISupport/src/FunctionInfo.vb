''' <summary>
''' Holds one macro function's description for the editor UI: its name, display text, a composite
''' format string, typed and named parameters, and guide entries kept as four parallel arrays.
''' CreateFunctions builds the whole array from a Serializer tree. It first reads display positions
''' from the DisplayOrder children, keyed by macro type, then creates one FunctionInfo per IoMacro
''' child from that child's guide and param subnodes. After construction every value is read-only,
''' and GetInsertText fills the format with argument strings converted against the declared
''' parameter types.
''' </summary>
Public Class FunctionInfo
	Private _text As String
	Private _format As String
	Private _name As String
	Private _description As String
	Private _type As MethodType
	Private _paramTypes() As ValueType
	Private _paramNames() As String
	Private _displayOrder As Integer
	Private _user As Integer
	Private _keyword As String
	Private _guidecnt As Integer
	Private _guideNames() As String
	Private _guideItemCounts() As Integer
	Private _guideMainClasses() As Integer
	Private _guideInstNames() As String

	''' <summary>
	''' Copies every array element by element into arrays it allocates, so later changes to the
	''' caller's arrays do not reach this object. paramName needs at least as many elements as
	''' paramType, and each guide array needs at least guidecnt elements, or indexing throws. A
	''' count of zero gives empty arrays.
	''' </summary>
	Friend Sub New(ByVal name As String, ByVal text As String, ByVal format As String, ByVal paramType() As ValueType, ByVal paramName() As String, ByVal description As String, ByVal type As MethodType, ByVal displayOrder As Integer, ByVal user As Integer, ByVal keyword As String, _
			ByVal guidecnt As Integer, ByVal guideNames() As String, ByVal guideItemCounts() As Integer, ByVal guideMainClasses() As Integer, ByVal guideInstNames() As String)
		_name = name
		_text = text
		_format = format
		ReDim _paramTypes(paramType.Length - 1)
		ReDim _paramNames(paramType.Length - 1)
		For i As Integer = 0 To paramType.Length - 1
			_paramTypes(i) = paramType(i)
			_paramNames(i) = paramName(i)
		Next
		_description = description
		_type = type
		_displayOrder = displayOrder
		_user = user
		_keyword = keyword

		_guidecnt = guidecnt
		ReDim _guideNames(guidecnt - 1)
		ReDim _guideItemCounts(guidecnt - 1)
		ReDim _guideMainClasses(guidecnt - 1)
		ReDim _guideInstNames(guidecnt - 1)
		For i As Integer = 0 To guidecnt - 1
			_guideNames(i) = guideNames(i)
			_guideItemCounts(i) = guideItemCounts(i)
			_guideMainClasses(i) = guideMainClasses(i)
			_guideInstNames(i) = guideInstNames(i)
		Next
	End Sub

	''' <summary>
	''' The count comes from the parameter type array, and the names array has the same length.
	''' </summary>
	Public ReadOnly Property ArgmentCount() As Integer
		Get
			Return (_paramTypes.Length)
		End Get
	End Property

	''' <summary>
	''' The index is ignored, so every argument reports ValueKind.Variable. As the default property,
	''' this is what fi(i) returns.
	''' </summary>
	Default Public ReadOnly Property ArgmentKind(ByVal index As Integer) As ValueKind
		Get
			Return ValueKind.Variable
		End Get
	End Property

	Public ReadOnly Property ArgmentType(ByVal index As Integer) As ValueType
		Get
			Return _paramTypes(index)
		End Get
	End Property

	Public ReadOnly Property Description() As String
		Get
			Return _description
		End Get
	End Property

	''' <summary>
	''' Each argument is converted with the parameter type declared at the same position, then
	''' String.Format substitutes the results into _format. For a format of Foo({0}, {1}) with
	''' arguments rendering as A and B(2), the result is Foo(A, B(2)). The loop follows the length
	''' of Argments, so passing more arguments than ArgmentCount throws in ArgmentType. A
	''' placeholder beyond the arguments passed makes String.Format throw FormatException.
	''' </summary>
	Public Function GetInsertText(ByVal Argments() As IValueInfo) As String
		Dim args(Argments.Length - 1) As String
		For i As Integer = 0 To args.Length - 1
			args(i) = Argments(i).ToString(ArgmentType(i))
		Next
		Return String.Format(_format, args)
	End Function

	Public ReadOnly Property Name() As String
		Get
			Return _name
		End Get
	End Property

	Public ReadOnly Property Format() As String
		Get
			Return _format
		End Get
	End Property

	Public ReadOnly Property Text() As String
		Get
			Return _text
		End Get
	End Property

	Public ReadOnly Property Type() As MethodType
		Get
			Return _type
		End Get
	End Property

	Public ReadOnly Property User() As Integer
		Get
			Return _user
		End Get
	End Property

	Public ReadOnly Property Keyword() As String
		Get
			Return _keyword
		End Get
	End Property

	Public ReadOnly Property Guidecnt() As Integer
		Get
			Return _guidecnt
		End Get
	End Property

	Public ReadOnly Property DisplayOrder() As Integer
		Get
			Return _displayOrder
		End Get
	End Property

	Public ReadOnly Property ArgmentName(ByVal index As Integer) As String
		Get
			Return _paramNames(index)
		End Get
	End Property

	Public ReadOnly Property GuideName(ByVal index As Integer) As String
		Get
			Return _guideNames(index)
		End Get
	End Property

	Public ReadOnly Property GuideItemCount(ByVal index As Integer) As Integer
		Get
			Return _guideItemCounts(index)
		End Get
	End Property

	Public ReadOnly Property GuideMainClasse(ByVal index As Integer) As Integer
		Get
			Return _guideMainClasses(index)
		End Get
	End Property

	Public ReadOnly Property GuideInstName(ByVal index As Integer) As String
		Get
			Return _guideInstNames(index)
		End Get
	End Property

	Public Shared Function CreateFunctions(ByVal serializer As Serializer) As FunctionInfo()
		Dim orders() As String = serializer.GetChildName("DisplayOrder")
		Dim ios() As String
		' Maps a macro type to the position of the DisplayOrder child that declares it: children
		' declaring types 3 and then 1 give {3:0, 1:1}. Add throws ArgumentException if two
		' children declare the same type.
		Dim orderByType As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)()
		If orders.Length > 0 Then
			For i As Integer = 0 To orders.Length - 1
				Dim order As Integer
				serializer.GetValue("DisplayOrder" + Serializer.Delimiter + orders(i), "type", GetType(Integer), order)
				orderByType.Add(order, i)
			Next
		End If

		ios = serializer.GetChildName("IoMacro")

		' The result stays an empty array, not Nothing, when there are no IoMacro children.
		Dim functions() As FunctionInfo = New FunctionInfo(-1) {}
		If 0 < ios.Length Then
			ReDim functions(ios.Length - 1)
			' These locals are declared once outside the loop, so whatever the GetValue calls
			' leave in them for one entry is the starting value for the next.
			Dim macroType As MethodType = MethodType.Other
			Dim argmentCount As Integer = 0
			Dim description As String = ""
			Dim format As String = ""
			Dim text As String = ""
			Dim displayOrder As Integer = -1
			Dim user As Integer = 0
			Dim keyword As String = ""
			Dim guidecnt As Integer = 0

			For i As Integer = 0 To functions.Length - 1
				serializer.GetValue("IoMacro" + Serializer.Delimiter + ios(i), "text", GetType(String), text)
				serializer.GetValue("IoMacro" + Serializer.Delimiter + ios(i), "format", GetType(String), format)
				serializer.GetValue("IoMacro" + Serializer.Delimiter + ios(i), "type", GetType(Integer), macroType)
				serializer.GetValue("IoMacro" + Serializer.Delimiter + ios(i), "count", GetType(Integer), argmentCount)
				serializer.GetValue("IoMacro" + Serializer.Delimiter + ios(i), "description", GetType(String), description)
				serializer.GetValue("IoMacro" + Serializer.Delimiter + ios(i), "user", GetType(Integer), user)
				serializer.GetValue("IoMacro" + Serializer.Delimiter + ios(i), "keyword", GetType(String), keyword)
				serializer.GetValue("IoMacro" + Serializer.Delimiter + ios(i), "guidecnt", GetType(Integer), guidecnt)

				Dim guideNames(guidecnt - 1) As String
				Dim itemcounts(guidecnt - 1) As Integer
				Dim mainclasses(guidecnt - 1) As Integer
				Dim instancenames(guidecnt - 1) As String
				' Guide k is read from the path IoMacro, entry, guide, guide0 (then guide1 and so
				' on), joined by the delimiter. Each slot is reset to empty or zero before its
				' read.
				For k As Integer = 0 To guidecnt - 1
					guideNames(k) = ""
					itemcounts(k) = 0
					mainclasses(k) = 0
					instancenames(k) = ""
					serializer.GetValue("IoMacro" + Serializer.Delimiter + ios(i) + Serializer.Delimiter + "guide" + Serializer.Delimiter + "guide" + k.ToString(), "name", GetType(String), guideNames(k))
					serializer.GetValue("IoMacro" + Serializer.Delimiter + ios(i) + Serializer.Delimiter + "guide" + Serializer.Delimiter + "guide" + k.ToString(), "itemcount", GetType(Integer), itemcounts(k))
					serializer.GetValue("IoMacro" + Serializer.Delimiter + ios(i) + Serializer.Delimiter + "guide" + Serializer.Delimiter + "guide" + k.ToString(), "mainclass", GetType(Integer), mainclasses(k))
					serializer.GetValue("IoMacro" + Serializer.Delimiter + ios(i) + Serializer.Delimiter + "guide" + Serializer.Delimiter + "guide" + k.ToString(), "instname", GetType(String), instancenames(k))
				Next

				' Parameters come from param0, param1 and so on under the entry, with the stored
				' integer read into the ValueType slot.
				Dim types(argmentCount - 1) As ValueType
				Dim names(argmentCount - 1) As String
				For j As Integer = 0 To argmentCount - 1
					serializer.GetValue("IoMacro" + Serializer.Delimiter + ios(i) + Serializer.Delimiter + "param" + j.ToString(), "type", GetType(Integer), types(j))
					serializer.GetValue("IoMacro" + Serializer.Delimiter + ios(i) + Serializer.Delimiter + "param" + j.ToString(), "name", GetType(String), names(j))
				Next

				Dim value As Integer
				' A macro type absent from DisplayOrder gets display order -1. With the map above,
				' type 1 gets 1 and type 5 gets -1.
				If orderByType.TryGetValue(CType(macroType, Integer), value) Then
				Else
					value = -1
				End If

				' The IoMacro child name becomes the function's Name.
				functions(i) = New FunctionInfo(ios(i), text, format, types, names, description, macroType, value, user, keyword, guidecnt, guideNames, itemcounts, mainclasses, instancenames)
			Next
		End If
		Return functions
	End Function

End Class
