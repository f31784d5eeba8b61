Imports System.Xml

''' <summary>
''' Reads an XML settings file: a dotted path ("Dialog.Limit") names nested elements under the
''' root element, and the values are the elements' attributes.
''' </summary>
Public Class Serializer

    ''' <summary>The separator of the element names of a path.</summary>
    Public Shared ReadOnly Property Delimiter() As String
        Get
            Return "."
        End Get
    End Property

    Private m_rootElement As XmlElement

    ''' <summary>Loads the file; a root element of another name leaves the serializer without values.</summary>
    Public Sub New(ByVal fileName As String, ByVal root As String)
        Dim xml As New XmlDocument()
        xml.Load(fileName)
        m_rootElement = xml.Item(root)
    End Sub

    ''' <summary>
    ''' Reads the attribute paramName of the element at the path, converted to type (Integer,
    ''' Double, Boolean or String). Returns False, leaving value as it is, when the element or
    ''' attribute is missing.
    ''' </summary>
    Public Function GetValue(ByVal element As String, ByVal paramName As String, ByVal type As Type, ByRef value As Object) As Boolean
        Dim elem As XmlElement = m_rootElement
        If elem Is Nothing OrElse element Is Nothing Then Return False
        For Each name As String In element.Split(CChar(Delimiter))
            elem = elem.Item(name)
            If elem Is Nothing Then Return False
        Next
        If Not elem.HasAttribute(paramName) Then Return False
        Dim text As String = elem.GetAttribute(paramName)
        Select Case True
            Case type Is GetType(Integer)
                If Not IsNumeric(text) Then Return False
                value = CInt(text)
            Case type Is GetType(Double)
                If Not IsNumeric(text) Then Return False
                value = CDbl(text)
            Case type Is GetType(Boolean)
                Dim b As Boolean
                If Not Boolean.TryParse(text, b) Then Return False
                value = b
            Case Else
                value = text
        End Select
        Return True
    End Function

End Class
