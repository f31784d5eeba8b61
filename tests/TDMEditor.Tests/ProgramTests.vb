Imports TDM_Editor

Public Class ProgramTests
    ''' <summary>
    ''' The switches are read trimmed and in any case; a template or base variable file that is not
    ''' there stops the start with its exception, after the mode's mutex was given back.
    ''' </summary>
    <Fact>
    Public Sub TemplateAndBaseVariableModesRefuseAMissingFileAndFreeTheirMutex()
        Dim missing As String = Path.Combine(Path.GetTempPath(), "tdm-no-such-file.scn")
        Assert.Throws(Of FileNotFoundException)(Sub() Program.main(New String() {" /T ", "0", missing}))
        Assert.False(Program.IsExistMutex("OMRON$$FH$$TdmEditor$$Template"))
        Assert.Throws(Of FileNotFoundException)(Sub() Program.main(New String() {"x", "/tn", "0", missing, missing}))
        Assert.Throws(Of FileNotFoundException)(Sub() Program.main(New String() {"/Sy", "0", missing}))
        Assert.False(Program.IsExistMutex("OMRON$$FH$$TdmEditor$$BaseSystemVariable"))
    End Sub

    ''' <summary>
    ''' An error inside a dialog of the editor: after its messages the editor ends, here the test runner
    ''' that a second runner starts on this test alone, which a shell waiting on the editor would see.
    ''' </summary>
    <Fact>
    Public Sub AnErrorInADialogEndsTheEditorAfterItsMessages()
        If Environment.GetEnvironmentVariable("TDM_TEST_EDITOR") Is Nothing Then
            Dim start As New Diagnostics.ProcessStartInfo("mono", """" & Reflection.Assembly.GetEntryAssembly().Location & """ """ & GetType(ProgramTests).Assembly.Location & """ -nologo -quiet -noshadow -noappdomain -method Tests.ProgramTests.AnErrorInADialogEndsTheEditorAfterItsMessages") With {.UseShellExecute = False}
            start.EnvironmentVariables("TDM_TEST_EDITOR") = "1"
            Using editor As Diagnostics.Process = Diagnostics.Process.Start(start)
                Dim ended As Boolean = editor.WaitForExit(60000)
                If Not ended Then editor.Kill()
                Assert.True(ended)
                Assert.Equal(0, editor.ExitCode)
            End Using
            Return
        End If
        OnDialog(Of MainFormView)(Sub(view)
                                      Using dialog As New Form()
                                          AddHandler dialog.Paint, Sub() Throw New InvalidOperationException("painting fails")
                                          dialog.ShowDialog(view)
                                      End Using
                                  End Sub)
        OnDialog(Of MessageDialogEx)(Sub(message) message.Close())
        OnDialog(Of LowMemoryForm)(Sub(message) message.Close())
        Program.main(New String() {})
    End Sub
End Class
