''' <summary>
''' Checks the serializer against a small XML file written to the temp folder. A dotted path under
''' the root element reads an attribute in the type asked, so Max comes back as the integer 100. A
''' missing attribute (Min) or element (Dialog.Point) returns False and leaves the value passed in
''' as it was.
''' </summary>
Public Class SerializerTests
    Private Shared Function SettingFile() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "serializer-test.xml")
        IO.File.WriteAllText(path, "<Reference><Dialog><Limit Title=""Limit"" Max=""100"" /></Dialog></Reference>")
        Return path
    End Function

    <Fact>
    Public Sub ValueOfANodePathIsReadInTheTypeAsked()
        Dim value As Object = Nothing
        Dim serializer As New AppFrameLib.Serializer(SettingFile(), "Reference")
        Assert.True(serializer.GetValue("Dialog.Limit", "Max", GetType(Integer), value))
        Assert.Equal(100, value)
    End Sub

    <Fact>
    Public Sub MissingNodeOrAttributeIsFalseAndLeavesTheValue()
        Dim value As Object = "kept"
        Dim serializer As New AppFrameLib.Serializer(SettingFile(), "Reference")
        Assert.False(serializer.GetValue("Dialog.Limit", "Min", GetType(Integer), value))
        Assert.False(serializer.GetValue("Dialog.Point", "Max", GetType(Integer), value))
        Assert.Equal("kept", value)
    End Sub
End Class
