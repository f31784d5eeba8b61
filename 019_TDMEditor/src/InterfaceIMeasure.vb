''' <summary>
''' Declares two contracts used together by measurement code. IMeasure registers an image keyed by a
''' file name without extension, checks for it, returns its path, reports whether registration is
''' allowed and runs a measurement. IMeasureControl steps backward and forward through IMeasure
''' items.
''' </summary>
Public Interface IMeasure

	Function ImageRegist(ByVal fileNameWithoutExtension As String) As Boolean
	Function IsExistRegisteredImage(ByVal fileNameWithoutExtension As String) As Boolean
	Function GetRegisterImagePath(ByVal fileNameWithoutExtension As String) As String

	ReadOnly Property CanRegister() As Boolean

	Function Measure() As TestMeasureResult

End Interface

''' <summary>
''' Previous and Next move the current position, while the Pop methods return an IMeasure for
''' callers that need the item itself.
''' </summary>
Interface IMeasureControl

	Function GetCurrentMeasureInfo() As IMeasure
	Sub Previous()
	Sub [Next]()
	Function PopNextMeasure() As IMeasure
	Function PopPrevious() As IMeasure

	ReadOnly Property SelectedFileKind() As Integer
	ReadOnly Property SelectedFileIndex() As Integer
	ReadOnly Property SelectedFolder() As String
	ReadOnly Property SelectedFile() As String

End Interface
