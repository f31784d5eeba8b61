Imports System.Xml

''' <summary>
''' What the user dialog program asks of the settings file's reader beyond 014's Serializer.vb (the
''' same file, built into this program): a copy of a whole document, a dialog element taken over
''' from another file, one dialog written alone, and a save that names its own route.
''' </summary>
Partial Public Class Serializer

    ''' <summary>A copy of another serializer's document (its root renamed to root).</summary>
    Public Sub New(ByVal source As Serializer, ByVal root As String, Optional ByVal isRemote As Boolean = False)
        Me.New(root, isRemote)
        For Each attribute As XmlAttribute In source._rootElement.Attributes
            _rootElement.SetAttribute(attribute.Name, attribute.Value)
        Next
        For Each child As XmlNode In source._rootElement.ChildNodes
            _rootElement.AppendChild(_xml.ImportNode(child, True))
        Next
    End Sub

    ''' <summary>Writes the file; isRemote = True sends it through the controller's file calls.</summary>
    Public Sub Save(ByVal fileName As String, ByVal isRemote As Boolean)
        Dim keep As Boolean = m_isRemote
        m_isRemote = isRemote
        Try
            Save(fileName)
        Finally
            m_isRemote = keep
        End Try
    End Sub

    ''' <summary>
    ''' Replaces dest's element destElement with a copy of source's element sourceElement (its
    ''' attributes and all its children). A missing source element leaves dest's element empty.
    ''' </summary>
    Public Sub ImportElements(ByVal source As Serializer, ByVal sourceElement As String, ByVal dest As Serializer, ByVal destElement As String)
        dest.DeleteElement(destElement)
        Dim target As XmlElement = dest.GetElementByName(destElement, True)
        Dim origin As XmlElement = source.GetElementByName(sourceElement, False)
        If origin Is Nothing Then Return
        For Each attribute As XmlAttribute In origin.Attributes
            target.SetAttribute(attribute.Name, attribute.Value)
        Next
        For Each child As XmlNode In origin.ChildNodes
            target.AppendChild(dest._xml.ImportNode(child, True))
        Next
    End Sub

    ''' <summary>
    ''' Writes one dialog alone: a file with the root element root that holds the element as
    ''' Dialog_ExportedDialog, the name the import reads.
    ''' </summary>
    Public Sub SaveSingle(ByVal fileName As String, ByVal root As String, ByVal element As String)
        Dim exported As New Serializer(root, m_isRemote)
        ImportElements(Me, element, exported, "Dialog_ExportedDialog")
        exported.Save(fileName)
    End Sub

End Class
