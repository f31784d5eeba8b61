Imports System.Xml

''' <summary>
''' The definitions of the processing items, read from UiDefinitions.xml in the application
''' folder: under the root, one element a namespace ("TDM"), in it an Item element per item ident
''' holding the item's nodes (SETTINGUI: the setting pages and windows; PARAM: the parameters).
''' </summary>
Public Class UiDefinitions

    Public Const FILE_NAME As String = "UiDefinitions.xml"

    Private Shared s_document As XmlDocument = Nothing

    ''' <summary>The named node of an item's definition; Nothing when the item or node is not defined.</summary>
    Public Shared Function GetDefine(ByVal ident As String, ByVal nameSpaceName As String, ByVal nodeName As String) As XmlNodeInfo
        Dim item As XmlElement = FindItem(ident, nameSpaceName)
        If item Is Nothing Then Return Nothing
        Dim node As XmlElement = item.Item(nodeName)
        If node Is Nothing Then Return Nothing
        Return New XmlNodeInfo(node)
    End Function

    Public Shared Function IsDefined(ByVal ident As String, ByVal nameSpaceName As String) As Boolean
        Return FindItem(ident, nameSpaceName) IsNot Nothing
    End Function

    Private Shared Function FindItem(ByVal ident As String, ByVal nameSpaceName As String) As XmlElement
        If String.IsNullOrEmpty(ident) Then Return Nothing
        Dim space As XmlElement = Document.DocumentElement.Item(nameSpaceName)
        If space Is Nothing Then Return Nothing
        For Each item As XmlNode In space.ChildNodes
            Dim e As XmlElement = TryCast(item, XmlElement)
            If e IsNot Nothing AndAlso String.Compare(e.GetAttribute("ident"), ident, True) = 0 Then Return e
        Next
        Return Nothing
    End Function

    ''' <summary>The full path of a data file beside this assembly (the application folder).</summary>
    Friend Shared Function DataFilePath(ByVal fileName As String) As String
        Return System.IO.Path.Combine(System.IO.Path.GetDirectoryName(GetType(UiDefinitions).Assembly.Location), fileName)
    End Function

    Private Shared ReadOnly Property Document() As XmlDocument
        Get
            If s_document Is Nothing Then
                Dim doc As New XmlDocument()
                doc.Load(DataFilePath(FILE_NAME))
                s_document = doc
            End If
            Return s_document
        End Get
    End Property

End Class

''' <summary>One element of the XML definitions.</summary>
Public Class XmlNodeInfo

    Private m_element As XmlElement

    Public Sub New(ByVal element As XmlElement)
        m_element = element
    End Sub

    ''' <summary>The element name.</summary>
    Public ReadOnly Property KeyName() As String
        Get
            Return m_element.Name
        End Get
    End Property

    ''' <summary>The attribute's value; "" when the element has no such attribute.</summary>
    Public Function GetAttribute(ByVal name As String) As String
        Return m_element.GetAttribute(name)
    End Function

    Public ReadOnly Property ChildCount() As Integer
        Get
            Return Elements().Count
        End Get
    End Property

    Public Function Child(ByVal index As Integer) As XmlNodeInfo
        Return New XmlNodeInfo(Elements()(index))
    End Function

    ''' <summary>The first child element of the name; Nothing when there is none.</summary>
    Public Function Child(ByVal name As String) As XmlNodeInfo
        Dim e As XmlElement = m_element.Item(name)
        If e Is Nothing Then Return Nothing
        Return New XmlNodeInfo(e)
    End Function

    Private Function Elements() As List(Of XmlElement)
        Dim list As New List(Of XmlElement)
        For Each n As XmlNode In m_element.ChildNodes
            If TypeOf n Is XmlElement Then list.Add(DirectCast(n, XmlElement))
        Next
        Return list
    End Function

End Class
