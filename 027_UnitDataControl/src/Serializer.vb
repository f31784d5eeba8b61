' Stores typed parameter values as attributes in an XML element tree and addresses elements by
' dot-separated paths below one root element. A constructor either builds a new document with an
' XML declaration and a root, or loads a file and takes its root by name; Save writes the document
' back out. Path members walk the path either through GetElementByName or through the matching
' loop in AddElement, and each step matches only the first child element with that name. Values
' are written as ToString text and read back as String, Integer or Double; any other type comes
' back as Nothing.
Imports System.Xml

Public Class Serializer

    Private _xml As XmlDocument                '创建一个XmlDocument 

    Private _rootElement As XmlElement '创建一个根节点

#Region "constructor"
    Public Sub New(ByVal rootName As String)

        'NOTE Must be called in order to initialize with the root of the xml file, NOT xml document
        _xml = New XmlDocument()
        _xml.AppendChild(_xml.CreateXmlDeclaration("1.0", "UTF-8", "no"))
        _rootElement = _xml.CreateElement(rootName)
        _xml.AppendChild(_rootElement)

    End Sub

    Public Sub New(ByVal fileName As String, ByVal rootName As String)

        _xml = New XmlDocument()

        Load(fileName, rootName)

    End Sub

#End Region

#Region "File Operation"
    Public Sub Load(ByVal fileName As String, ByVal rootName As String)

        _xml.Load(fileName)
        ' Item returns the document's first child element with this name. If the file's root
        ' element has another name, _rootElement is Nothing and path operations have no root to
        ' start from.
        _rootElement = _xml.Item(rootName)

    End Sub

    Public Sub Save(ByVal fileName As String)

        _xml.Save(fileName)

    End Sub
#End Region

#Region "Element Operation"
    ''' <summary>
    ''' Creates only the segments that are missing and reuses the ones that exist, so repeating a
    ''' call adds nothing. For example, "A.B" on a root that already has A appends B under that A.
    ''' </summary>
    Public Sub AddElement(ByVal pathString As String)
        Dim ary As String() = Split(pathString, Delimiter)
        Dim element As XmlElement = _rootElement
        Dim temp As XmlElement = Nothing
        For Each Str As String In ary
            ' An empty segment, as in "A..B", is addressed as an element named NoName, so the path
            ' becomes A, NoName, B.
            If Str = "" Then
                Str = "NoName"
            End If
            temp = element.Item(Str)
            If temp Is Nothing Then
                temp = _xml.CreateElement(Str)
                element.AppendChild(temp)
            End If
            element = temp
        Next Str

    End Sub

    ''' <summary>
    ''' Removes the element together with its whole subtree. A path that does not resolve leaves the
    ''' document unchanged.
    ''' </summary>
    Public Sub DeleteElement(ByVal pathString As String)

        Dim elem As XmlElement
        elem = GetElementByName(pathString, False)

        If elem IsNot Nothing Then
            Dim temp As XmlElement
            temp = elem.ParentNode
            If temp IsNot Nothing Then
                temp.RemoveChild(elem)
            End If
        End If
    End Sub

    Public Function ElementExist(ByVal pathString As String) As Boolean
        Dim element As XmlElement = Me.GetElementByName(pathString, False)
        If element Is Nothing Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Names come back in document order, and repeated sibling names appear once per element. A
    ''' missing path gives an empty array, never Nothing.
    ''' </summary>
    Public Function GetChildName(ByVal pathString As String) As String()
        Dim parentElem As XmlElement = GetElementByName(pathString, False)

        If parentElem Is Nothing Then
            Return New String() {}
        End If

        Dim elem As XmlElement
        Dim names As New List(Of String)
        ' Only element children are listed; comment and text nodes are skipped.
        For Each node As XmlNode In parentElem.ChildNodes
            If node.NodeType = XmlNodeType.Element Then
                names.Add(node.Name)
            End If
        Next

        Return names.ToArray
    End Function

    Public Function GetChildElements(ByVal fullName As String) As XmlElement()
        Dim parentElem As XmlElement = GetElementByName(fullName, False)
        If parentElem Is Nothing Then
            Return New XmlElement() {}
        End If

        Dim elements As New List(Of XmlElement)
        For Each node As XmlNode In parentElem.ChildNodes
            If node.NodeType = XmlNodeType.Element Then
                elements.Add(node)
            End If
        Next

        Return elements.ToArray

    End Function

#End Region

#Region "Parameter Operation"
    ''' <summary>
    ''' The path is created when it is missing, so setting never stops on an absent element, and an
    ''' existing attribute of the same name is overwritten. The text comes from value alone.
    ''' </summary>
    Public Sub SetValue(ByVal pathString As String, ByVal paramName As String, ByVal type As Type, ByVal value As Object)
        '节点设置值
        Dim elem As XmlElement = Me.GetElementByName(pathString, True)
        Dim strValue As String = ""
        strValue = GetConvertedString(type, value)
        elem.SetAttribute(paramName, strValue)

    End Sub

    ''' <summary>
    ''' False leaves value untouched. That happens when the element is missing, when it has no
    ''' attributes, or when this attribute is absent.
    ''' </summary>
    Public Function GetValue(ByVal pathString As String, ByVal paramName As String, ByVal type As Type, ByRef value As Object) As Boolean

        Dim elem As XmlElement = GetElementByName(pathString, False)
        If elem Is Nothing Then
            Return False
        End If

        If elem.Attributes.Count <= 0 Then
            Return False
        End If

        ' XmlElement.GetAttribute returns "" for a missing attribute, so presence is checked
        ' separately.
        Dim strValue As String = GetAttribute(elem, paramName)
        If strValue Is Nothing OrElse Not elem.HasAttribute(paramName) Then
            Return False
        End If
        'GetConvertedObject是根据type的值，将strValue进行转换，
        '转换结果赋值给value
        value = GetConvertedObject(type, strValue)
        Return True

    End Function

    ''' <summary>
    ''' Same checks as the path overload, for an element already in hand, such as one from
    ''' GetChildElements.
    ''' </summary>
    Public Function GetValue(ByVal elem As XmlElement, ByVal paramName As String, ByVal type As Type, ByRef value As Object) As Boolean

        If elem Is Nothing Then
            Return False
        End If

        If elem.Attributes.Count <= 0 Then
            Return False
        End If

        Dim strValue As String = GetAttribute(elem, paramName)
        If strValue Is Nothing OrElse Not elem.HasAttribute(paramName) Then
            Return False
        End If

        value = GetConvertedObject(type, strValue)
        Return True

    End Function

    Private Shared Function GetConvertedString(ByVal type As Type, ByVal value As Object) As String

        Dim strValue As String = ""
        Select Case True
            Case value Is Nothing
                strValue = ""
            Case Else
                strValue = value.ToString
        End Select

        Return strValue
    End Function

    ''' <summary>
    ''' The order of cases matters. String is tested first so that "" stays "" for strings, and
    ''' empty text then yields Nothing before CInt or CDbl can see it. For example, Integer with
    ''' "42" gives 42, Integer with "" gives Nothing, and Boolean with "true" gives Nothing. CInt
    ''' rounds, so "2.5" becomes 2.
    ''' </summary>
    Private Shared Function GetConvertedObject(ByVal type As Type, ByVal text As String) As Object

        Dim objValue As Object = Nothing
        Select Case True
            Case type Is GetType(String)
                objValue = text

            Case text = ""
                objValue = Nothing

            Case type Is GetType(Integer)
                objValue = CInt(text)

            Case type Is GetType(Double)
                objValue = CDbl(text)

            Case Else
                objValue = Nothing

        End Select

        Return objValue
    End Function
#End Region

#Region "Private"

    ''' <summary>
    ''' Because the separator is ".", an element whose own name contains a dot cannot be reached by
    ''' a path.
    ''' </summary>
    Public Shared ReadOnly Property Delimiter() As String
        Get
            Return "."
        End Get
    End Property

    Public Function GetAttribute(ByVal elem As XmlElement, ByVal name As String) As String

        Return elem.GetAttribute(name)

    End Function

    ''' <summary>
    ''' The flag picks the mode. True appends each missing segment exactly as AddElement does, while
    ''' False stops at the first missing one. For example, "A.B.C" where only A and B exist gives
    ''' Nothing with False, and with True it appends C under B and returns C.
    ''' </summary>
    Public Function GetElementByName(ByVal pathString As String, ByVal flag As Boolean) As XmlElement
        Dim ary As String() = Split(pathString, Delimiter)
        Dim element As XmlElement = _rootElement
        Dim temp As XmlElement = Nothing
        For Each Str As String In ary
            If Str = "" Then
                Str = "NoName"
            End If
            temp = element.Item(Str)
            If temp Is Nothing Then
                If flag Then
                    temp = _xml.CreateElement(Str)
                    element.AppendChild(temp)
                Else
                    Return Nothing
                End If
            End If
            element = temp

            ' 在为节点设置参数时，节点可以为空（这时应该自动添加）
            ' 在为节点获取参数时，不能返回相邻节点的参数！
            ' 节点不存在，参数就不存在，不能接收非法节点
        Next Str

        Return element
    End Function

#End Region

End Class
