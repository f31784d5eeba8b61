''' <summary>
''' Mutable holder for one guide's name, item count, main class and instance name, each starting as
''' an empty string. Unlike FunctionInfo's guide arrays, the count and class are stored here as
''' strings.
''' </summary>
Public Class GuideInfo
	Private _guideName As String = ""
	Private _guideItemCount As String = ""
	Private _guideMainClass As String = ""
	Private _guideInstName As String = ""

	Public Property GuideName() As String
		Get
			Return _guideName
		End Get
		Set(ByVal value As String)
			_guideName = value
		End Set
	End Property

	Public Property GuideItemCount() As String
		Get
			Return _guideItemCount
		End Get
		Set(ByVal value As String)
			_guideItemCount = value
		End Set
	End Property
	Public Property GuideMainClass() As String
		Get
			Return _guideMainClass
		End Get
		Set(ByVal value As String)
			_guideMainClass = value
		End Set
	End Property
	Public Property GuideInstName() As String
		Get
			Return _guideInstName
		End Get
		Set(ByVal value As String)
			_guideInstName = value
		End Set
	End Property
End Class
