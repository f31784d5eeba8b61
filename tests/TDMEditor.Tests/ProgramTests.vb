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
End Class
