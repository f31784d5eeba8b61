''' <summary>
''' Checks that GetSubroutineList on a macro file that does not exist returns fatal_error and leaves
''' the passed list empty.
''' </summary>
Public Class MacroUITests
    <Fact>
    Public Sub SubroutineListOfAMissingMacroFileIsAnEmptyListAndFatalError()
        Dim list() As String = {"stale"}
        Dim ret = FZ_FormBase.Macro_UI.GetSubroutineList(Path.Combine(Path.GetTempPath(), "no-such-macro.mcr"), list, 0)
        Assert.Equal(CInt(FZ_FormBase.Macro_UIError.fatal_error), ret)
        Assert.Empty(list)
    End Sub
End Class
