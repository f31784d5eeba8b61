''' <summary>
''' Names a macro variable with a ValueType and an optional array index, and renders it as argument
''' text through IValueInfo. The index -1, set by the two-argument constructor, means the whole
''' array.
''' </summary>
Public Class VariableInfo
	Implements IValueInfo
	Private _type As ValueType
	Private _name As String
	Private _index As Integer = -1
	Public Sub New(ByVal type As ValueType, ByVal name As String)
		_type = type
		_name = name
		_index = -1
	End Sub
	Public Sub New(ByVal type As ValueType, ByVal name As String, ByVal index As Integer)
		_type = type
		_name = name
		_index = index
	End Sub
	Public Property Type() As ValueType Implements IValueInfo.Type
		Get
			Return _type
		End Get
		Set(ByVal Value As ValueType)
			_type = Value
		End Set
	End Property

	Public Property Name() As String Implements IValueInfo.Name
		Get
			Return _name
		End Get
		Set(ByVal Value As String)
			_name = Value
		End Set
	End Property

	Public Property Index() As Integer
		Get
			Return _index
		End Get
		Set(ByVal Value As Integer)
			_index = Value
		End Set
	End Property
	''' <summary>
	''' Array types get a parenthesised suffix, and because the test uses bit masks, any of the
	''' three array flags counts. Name v with an array type gives v(3) for index 3 and v() for index
	''' -1. A non-array type gives just v, whatever the index.
	''' </summary>
	Public Overrides Function ToString() As String Implements IValueInfo.ToString
		Dim RETURN_Value As String
		RETURN_Value = _name
		If ((Type And ValueType.ArrayDouble) <> 0) OrElse ((Type And ValueType.ArrayInt32) <> 0) OrElse ((Type And ValueType.ArrayString) <> 0) Then
			If Index >= 0 Then
				RETURN_Value = _name + "(" + _index.ToString() + ")"
			Else
				RETURN_Value = _name + "()"
			End If
		End If
		Return RETURN_Value
	End Function
	''' <summary>
	''' destType is ignored, so the result is the same as ToString().
	''' </summary>
	Public Overloads Function ToString(ByVal destType As ValueType) As String Implements IValueInfo.ToString
		Return ToString()
	End Function
End Class
