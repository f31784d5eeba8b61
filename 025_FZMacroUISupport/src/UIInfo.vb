''' <summary>
''' Holds the per-UI settings read from the UIInfo node: an integer user flag and seven Boolean
''' switches. CreateUI makes one UIInfo per child of that node. It reads the switches as strings and
''' turns them into Booleans before calling the constructor, whose parameter order differs from the
''' field order.
''' </summary>
Public Class UIInfo
	Private _name As String
	Private _userFlag As Integer
	Private _supportAreaExpand As Boolean
	Private _refvalueValid As Boolean
	Private _funcValid As Boolean
	Private _labelValid As Boolean
	Private _saveload As Boolean
	Private _clear As Boolean
	Private _labeledit As Boolean
	''' <summary>
	''' Argument order is name, userFlag, supportAreaExpand, funcValid, refvalueValid, labelValid,
	''' saveload, clear, labeledit. Callers must pass funcValid before refvalueValid even though the
	''' fields are declared the other way round.
	''' </summary>
	Friend Sub New(ByVal name As String, ByVal userFlag As Integer, ByVal supportAreaExpand As Boolean, ByVal funcValid As Boolean, ByVal refvalueValid As Boolean, ByVal labelValid As Boolean, ByVal saveload As Boolean, ByVal clear As Boolean, ByVal labeledit As Boolean)
		_name = name
		_userFlag = userFlag
		_supportAreaExpand = supportAreaExpand
		_refvalueValid = refvalueValid
		_funcValid = funcValid
		_labelValid = labelValid
		_saveload = saveload
		_clear = clear
		_labeledit = labeledit
	End Sub
	Public ReadOnly Property Name() As String
		Get
			Return _name
		End Get
	End Property
	Public ReadOnly Property UserFlag() As Integer
		Get
			Return _userFlag
		End Get
	End Property
	Public ReadOnly Property RefvalueValid() As Boolean
		Get
			Return _refvalueValid
		End Get
	End Property
	Public ReadOnly Property SupportAreaExpand() As Boolean
		Get
			Return _supportAreaExpand
		End Get
	End Property
	Public ReadOnly Property FuncValid() As Boolean
		Get
			Return _funcValid
		End Get
	End Property
	Public ReadOnly Property LabelValid() As Boolean
		Get
			Return _labelValid
		End Get
	End Property
	Public ReadOnly Property Saveload() As Boolean
		Get
			Return _saveload
		End Get
	End Property
	Public ReadOnly Property Clear() As Boolean
		Get
			Return _clear
		End Get
	End Property
	Public ReadOnly Property LabelEdit() As Boolean
		Get
			Return _labeledit
		End Get
	End Property
	Public Shared Function CreateUI(ByVal serializer As Serializer) As UIInfo()
		Dim names() As String
		names = serializer.GetChildName("UIInfo")

		' The result stays an empty array, not Nothing, when UIInfo has no children.
		Dim UIs() As UIInfo = New UIInfo(-1) {}
		If 0 < names.Length Then
			ReDim UIs(names.Length - 1)
			' All values are declared once outside the loop, so each entry starts from what the
			' previous entry left. The first entry starts from 0, False and empty strings.
			Dim ui_userFlag As Integer = 0
			Dim ui_labelEdit As Boolean = False
			Dim ui_labelValid As Boolean = False
			Dim ui_refValueValid As Boolean = False
			Dim ui_supportAreaExpand As Boolean = False
			Dim ui_funcValid As Boolean = False
			Dim ui_saveload As Boolean = False
			Dim ui_clear As Boolean = False
			Dim str_refValueValid As String = ""
			Dim str_funcValid As String = ""
			Dim str_labelValid As String = ""
			Dim str_supportAreaExpand As String = ""
			Dim str_saveload As String = ""
			Dim str_clear As String = ""
			Dim str_labelEdit As String = ""

			For i As Integer = 0 To UIs.Length - 1

				serializer.GetValue("UIInfo" + Serializer.Delimiter + names(i), "userFlag", GetType(Integer), ui_userFlag)
				' The switches are read as strings and converted below, while userFlag is read
				' directly as an Integer.
				serializer.GetValue("UIInfo" + Serializer.Delimiter + names(i), "refvalueValid", GetType(String), str_refValueValid)
				serializer.GetValue("UIInfo" + Serializer.Delimiter + names(i), "funcValid", GetType(String), str_funcValid)
				serializer.GetValue("UIInfo" + Serializer.Delimiter + names(i), "labelValid", GetType(String), str_labelValid)
				serializer.GetValue("UIInfo" + Serializer.Delimiter + names(i), "supportAreaExpand", GetType(String), str_supportAreaExpand)
				serializer.GetValue("UIInfo" + Serializer.Delimiter + names(i), "saveload", GetType(String), str_saveload)
				serializer.GetValue("UIInfo" + Serializer.Delimiter + names(i), "clear", GetType(String), str_clear)
				serializer.GetValue("UIInfo" + Serializer.Delimiter + names(i), "labeledit", GetType(String), str_labelEdit)

				' String.Equals is exact and case-sensitive, so only true and false change the
				' flag. A value such as True or an empty string leaves the Boolean as it was,
				' which for a later entry can be the previous entry's setting.
				If str_refValueValid.Equals("true") Then
					ui_refValueValid = True
				ElseIf str_refValueValid.Equals("false") Then
					ui_refValueValid = False
				End If

				If str_funcValid.Equals("true") Then
					ui_funcValid = True
				ElseIf str_funcValid.Equals("false") Then
					ui_funcValid = False
				End If

				If str_labelValid.Equals("true") Then
					ui_labelValid = True
				ElseIf str_labelValid.Equals("false") Then
					ui_labelValid = False
				End If

				If str_supportAreaExpand.Equals("true") Then
					ui_supportAreaExpand = True
				ElseIf str_supportAreaExpand.Equals("false") Then
					ui_supportAreaExpand = False
				End If

				If str_saveload.Equals("true") Then
					ui_saveload = True
				ElseIf str_saveload.Equals("false") Then
					ui_saveload = False
				End If

				' labeledit is tested before clear, unlike the constructor order. The order has no
				' effect because each test touches only its own flag.
				If str_labelEdit.Equals("true") Then
					ui_labelEdit = True
				ElseIf str_labelEdit.Equals("false") Then
					ui_labelEdit = False
				End If

				If str_clear.Equals("true") Then
					ui_clear = True
				ElseIf str_clear.Equals("false") Then
					ui_clear = False
				End If

				' The node's child name becomes the UI's Name.
				UIs(i) = New UIInfo(names(i), ui_userFlag, ui_supportAreaExpand, ui_funcValid, ui_refValueValid, ui_labelValid, ui_saveload, ui_clear, ui_labelEdit)
			Next
		End If

		Return UIs
	End Function
End Class
