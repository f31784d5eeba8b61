' Stores settings as a tree of XML elements under one named root, addressed by dot-separated paths
' such as "Window.Size", with each value kept as an attribute on the element the path ends at. One
' constructor builds an empty document with a declaration and root; the other loads a file and
' locates the root. Every path operation walks down from that root, creating missing elements only
' when asked. Values are written as ToString text and read back converted by the requested type.
Imports System.Xml

Public Class Serializer

    Public Sub New(ByVal rootName As String)
        MyBase.New()

        _xml = New XmlDocument
        _xml.AppendChild(_xml.CreateXmlDeclaration("1.0", "UTF-8", "no"))
        _rootElement = _xml.CreateElement(rootName)
        _xml.AppendChild(_rootElement)
    End Sub

    Public Sub New(ByVal fileName As String, ByVal rootName As String)
        MyBase.New()

        _xml = New XmlDocument
        Load(fileName, rootName)
    End Sub

    Public Sub Load(ByVal fileName As String, ByVal rootName As String)
        _xml.Load(fileName)

        ' The indexer returns the document's first child element with this name, so _rootElement
        ' is Nothing when the file's top element is named differently.
        _rootElement = _xml(rootName)
    End Sub

    Public Sub Save(ByVal fileName As String)
        _xml.Save(fileName)
    End Sub

    Public Sub AddElement(ByVal pathString As String)
        ' Split always yields at least one segment, and empty segments become NoName, so "a..b"
        ' walks a, NoName, b and "" addresses the child NoName.
        Dim pathList() As String = Split(pathString, Serializer.Delimiter)
        Dim currentElement As XmlElement = _rootElement
        Dim childElement As XmlElement = Nothing

        For Each name As String In pathList
            If name = "" Then
                name = "NoName"
            End If

            ' Only the first child with this name is followed, so siblings with the same name
            ' after the first cannot be reached by path.
            childElement = currentElement(name)

            If childElement Is Nothing Then
                childElement = _xml.CreateElement(name)
                currentElement.AppendChild(childElement)
            End If

            currentElement = childElement
        Next
    End Sub

    Public Sub DeleteElement(ByVal pathString As String)

        Dim e As XmlElement = GetElementByName(pathString, False)

        If e IsNot Nothing Then
            ' A path always has at least one segment, so the element found is never the root and
            ' its parent is an element.
            Dim p As XmlElement = e.ParentNode

            If p IsNot Nothing Then
                p.RemoveChild(e)
            End If
        End If
    End Sub

    Public Function ElementExist(ByVal pathString As String) As Boolean
        Dim e As XmlElement = GetElementByName(pathString, False)
        If e Is Nothing Then
            Return False
        End If

        Return True
    End Function

#Region " Child Name "

    Public Function GetChildName(ByVal pathString As String) As String()
        Dim e As XmlElement = GetElementByName(pathString, False)
        If e Is Nothing Then
            Return (New String() {})
        End If

        Dim result As Generic.List(Of String) = New Generic.List(Of String)
        ' Only element children are listed; comment and text nodes are skipped.
        For Each c As XmlNode In e.ChildNodes
            If c.NodeType = XmlNodeType.Element Then result.Add(c.Name)
        Next

        Return result.ToArray
    End Function

#End Region

#Region " Set Value "

    Public Sub SetValue(ByVal pathString As String, ByVal paramName As String, _
        ByVal type As System.Type, ByVal value As Object)

        Dim e As XmlElement = GetElementByName(pathString, True)
        Dim text As String = ""

        ' The type argument is not consulted; the value's ToString text is stored, and Nothing is
        ' stored as an empty attribute.
        text = GetConvertedString(type, value)
        e.SetAttribute(paramName, text)
    End Sub

    Public Function GetValue(ByVal pathString As String, ByVal paramName As String, _
        ByVal type As System.Type, ByRef value As Object) As Boolean

        Dim e As XmlElement = GetElementByName(pathString, False)
        If e Is Nothing Then
            Return False
        End If

        If e.Attributes.Count <= 0 Then
            Return False
        End If

        ' Nothing here means the attribute is absent, unlike an empty string, which is a stored
        ' value and still gets converted.
        Dim text As String = GetAttribute(e, paramName)
        If text Is Nothing Then
            Return False
        End If

        ' For example, "42" with Integer yields 42 and "" with Double yields Nothing; types other
        ' than String, Integer and Double also yield Nothing, while True is still returned.
        value = GetConvertedObject(type, text)
        Return True
    End Function

    Private Shared Function GetConvertedString(ByVal type As System.Type, _
        ByVal value As Object) As String

        Dim result As String = ""

        Select Case True
            Case value Is Nothing
                result = ""
            Case Else
                result = value.ToString()
        End Select

        Return result
    End Function

    Private Shared Function GetConvertedObject(ByVal type As System.Type, _
        ByVal text As String) As Object

        Dim result As Object = Nothing

        Select Case True
            Case type Is GetType(String) : result = text
            ' String is tested first, so an empty attribute stays "" for String, while for numeric
            ' types it maps to Nothing instead of a conversion error.
            Case text = "" : result = Nothing
            Case type Is GetType(Integer) : result = CInt(text)
            Case type Is GetType(Double) : result = CDbl(text)
        End Select

        Return result
    End Function

#End Region

    Public Shared ReadOnly Property Delimiter() As String
        Get
            Return "."
        End Get
    End Property

    Private Function GetAttribute(ByVal elem As XmlElement, ByVal name As String) As String
        Dim value As String = Nothing
        Dim a As XmlAttribute

        For Each a In elem.Attributes
            If a.Name = name Then
                value = a.Value
            End If
        Next

        Return value
    End Function

    Private Function GetElementByName(ByVal pathString As String, ByVal flag As Boolean) As XmlElement
        Dim pathList() As String = Split(pathString, Serializer.Delimiter)
        Dim currentElement As XmlElement = _rootElement
        Dim childElement As XmlElement = Nothing

        For Each name As String In pathList
            If name = "" Then
                name = "NoName"
            End If

            childElement = currentElement(name)

            If childElement Is Nothing Then
                ' With flag True missing segments are created as in AddElement; with False the
                ' first missing segment ends the search with Nothing.
                If flag = True Then
                    childElement = _xml.CreateElement(name)
                    currentElement.AppendChild(childElement)
                Else
                    Return Nothing
                End If
            End If

            currentElement = childElement
        Next

        Return currentElement
    End Function

    Private _xml As XmlDocument
    Private _rootElement As XmlElement

End Class
