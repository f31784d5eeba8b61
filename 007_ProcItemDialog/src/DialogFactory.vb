Imports System.Reflection

''' <summary>
''' Makes a parameter's setting dialog from its setting file: the element at settingNode (a
''' dotted path under the file's root element) names the dialog class in its "type" attribute,
''' and its other attributes are the dialog's properties.
''' </summary>
Public Class DialogFactory

    ''' <summary>The dialog of the setting node, loaded for the unit; Nothing when there is none.</summary>
    Public Shared Function CreateSettingDialog(ByVal xmlPath As String, ByVal settingNode As String, ByVal unitNo As Integer, ByVal dataIdent As String, ByVal multiNo As Integer) As IProcItemDialog
        Try
            Dim doc As New System.Xml.XmlDocument()
            doc.Load(xmlPath)
            Dim serializer As New AppFrameLib.Serializer(xmlPath, doc.DocumentElement.Name)
            Dim typeName As Object = Nothing
            If Not serializer.GetValue(settingNode, "type", GetType(String), typeName) Then Return Nothing
            Dim t As Type = GetType(DialogFactory).Assembly.GetType(CStr(typeName))
            Dim dialog As IProcItemDialog = TryCast(Activator.CreateInstance(t), IProcItemDialog)
            If dialog IsNot Nothing Then dialog.LoadSettings(serializer, settingNode, unitNo, dataIdent, multiNo)
            Return dialog
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>Sets each public property the dialog's class declares from the same-named value of the node.</summary>
    Public Shared Sub LoadPropertySetting(ByVal dialog As Object, ByVal serializer As AppFrameLib.Serializer, ByVal nodePath As String)
        For Each prop As PropertyInfo In dialog.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            If Not prop.CanWrite OrElse prop.GetIndexParameters().Length <> 0 Then Continue For
            Dim value As Object = Nothing
            If serializer.GetValue(nodePath, prop.Name, prop.PropertyType, value) Then prop.SetValue(dialog, value, Nothing)
        Next
    End Sub

End Class
