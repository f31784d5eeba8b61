Imports FB = FZ_FormBase.FZ_FormBase

''' <summary>
''' The controller calls of FZ_FormBase as the forms make them, against the controller stand-in,
''' each test with its own data root.
''' </summary>
Public Class ControllerTests
    Implements IDisposable

    ' The save and reload of the system data, as the shell's base form declares them.
    Private Declare Unicode Function SaveSystemData Lib "FZ-VBSupport.dll" (ByVal fileName As String) As Integer
    Private Declare Unicode Function LoadSystemData Lib "FZ-VBSupport.dll" (ByVal fileName As String) As Integer

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test gets its own root folder.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "fz-data-" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' FZ_DATA_ROOT is pointed at the root before any controller call. Dispose clears the variable
    ''' and deletes the folder.
    ''' </summary>
    Public Sub New()
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", root)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", Nothing)
        ' A test may never create the root, hence the Exists check.
        If Directory.Exists(root) Then Directory.Delete(root, True)
    End Sub

    <Fact>
    Public Sub SystemDataSetAndSavedIsReadBackAfterAReload()
        Assert.Equal(0, FB.SetSystemData("Logging", "imageLoggingDirectory", "saved"))
        Assert.Equal(0, SaveSystemData(""))
        ' This second value is set but not saved, so the reload must discard it and bring back the
        ' saved value.
        FB.SetSystemData("Logging", "imageLoggingDirectory", "not saved")
        Assert.Equal(0, LoadSystemData(""))
        Dim value As String = ""
        Assert.Equal(0, FB.GetSystemData("Logging", "imageLoggingDirectory", value))
        Assert.Equal("saved", value)
        ' An unknown key gives a nonzero return code.
        Assert.NotEqual(0, FB.GetSystemData("Logging", "noSuchKey", value))
    End Sub

    <Fact>
    Public Sub TextComesFromTheIdentsTextFileAndAKeyWithoutTextAnswersItself()
        Directory.CreateDirectory(Path.Combine(root, "Text"))
        ' The file for ident FZ_CustomControl holds a single key line. A key that is not in it, or
        ' an ident with no file at all, makes GetText return the key itself.
        File.WriteAllText(Path.Combine(root, "Text", "FZ_CustomControl.txt"), "SIN1=Sine of an angle" & vbLf)
        Dim handle As IntPtr = FB.OpenTextData("FZ_CustomControl", 0)
        Assert.Equal("Sine of an angle", FB.GetText(handle, "SIN1"))
        Assert.Equal("COS1", FB.GetText(handle, "COS1"))
        FB.CloseTextData(handle)
        handle = FB.OpenTextData("NoTextFile", 0)
        Assert.Equal("SIN1", FB.GetText(handle, "SIN1"))
        FB.CloseTextData(handle)
    End Sub

    <Fact>
    Public Sub AFileIsListedAndCopied()
        Dim folder As String = Path.Combine(root, "Images")
        Directory.CreateDirectory(Path.Combine(folder, "Sub"))
        File.WriteAllText(Path.Combine(folder, "a.bmp"), "image")
        File.WriteAllText(Path.Combine(folder, "b.txt"), "text")
        Dim files As String() = Nothing
        ' The upper-case BMP pattern still matches a.bmp and nothing else. Each entry is fields
        ' joined by a backslash, and the second field is 5, the length of the text written.
        Assert.Equal(0, FB.GetFileList(folder & "\*.BMP", 1, files))
        Assert.Equal({"a.bmp"}, files.Select(Function(f) f.Split("\"c)(0)).ToArray())
        Assert.Equal("5", files(0).Split("\"c)(1))
        ' The copy's content is read back to prove the bytes arrived.
        Assert.Equal(0, FB.CopyFile(folder & "\a.bmp", folder & "\Sub\c.bmp"))
        Assert.Equal("image", File.ReadAllText(Path.Combine(folder, "Sub", "c.bmp")))
    End Sub

    <Fact>
    Public Sub ALoginWithAWrongPasswordFails()
        ' Login fails with the wrong password and succeeds with the right one. GetUserLoginInfo
        ' then returns the group given here, 2, and fills in the name.
        Assert.Equal(0, FB.SetUserAccount("", "", "Operator", 2, "secret"))
        Assert.NotEqual(0, FB.UserLogin("Operator", "wrong"))
        Assert.Equal(0, FB.UserLogin("Operator", "secret"))
        Dim name As String = ""
        Assert.Equal(2, FB.GetUserLoginInfo(name))
        Assert.Equal("Operator", name)
        FB.UserLogout()
    End Sub

    ''' <summary>
    ''' An empty subclass is enough to construct and show the base form.
    ''' </summary>
    Private Class SampleForm
        Inherits FB
    End Class

    <Fact>
    Public Sub AFormOnTheBaseOpensAndCloses()
        ' The form must be visible and enabled once pending messages have run.
        Using form As New SampleForm()
            form.Show()
            Application.DoEvents()
            Assert.True(form.Visible)
            Assert.True(form.Enabled)
            form.Close()
        End Using
    End Sub
End Class
