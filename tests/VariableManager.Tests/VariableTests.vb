Imports VariableManager

Public Class VariableTests
    <Fact>
    Public Sub VariablesSetByNameAreReadBackAsTheDataGridReadsThem()
        ' SetValue returns 0 on success, and values are passed as text.
        Assert.Equal(0, Variable.SetValue("SC.TESTCOUNT&", "12"))
        Assert.Equal(0, Variable.SetValue("SY.TESTNAME$", "abc"))
        Dim value As String = ""
        ' The value is a ByRef output and is reused for both reads.
        Assert.Equal(0, Variable.GetValue("SC.TESTCOUNT&", value))
        Assert.Equal("12", value)
        Assert.Equal(0, Variable.GetValue("SY.TESTNAME$", value))
        Assert.Equal("abc", value)
    End Sub

    <Fact>
    Public Sub NameWithoutAKnownScopeGivesTheErrorValueAndNoValue()
        ' It starts as "stale" to show that a failed read overwrites the output with "".
        Dim value As String = "stale"
        Assert.NotEqual(0, Variable.GetValue("XX.TESTCOUNT&", value))
        Assert.Equal("", value)
        ' A name with no scope prefix also gives a nonzero result.
        Assert.NotEqual(0, Variable.SetValue("TESTCOUNT&", "1"))
    End Sub

    <Fact>
    Public Sub SystemVariablesImportedFromCsvAreDefinedAndExportedBack()
        Dim source As String = IO.Path.Combine(IO.Path.GetTempPath(), "sysvar-in.csv")
        Dim target As String = IO.Path.Combine(IO.Path.GetTempPath(), "sysvar-out.csv")
        ' The third field of the first row is quoted because it contains a comma; the third row
        ' sets element (1) through its last field.
        IO.File.WriteAllLines(source, New String() {"TESTLIMIT#,0,""upper, lower"",2.5", "TESTDATA&,2,,", "TESTDATA&(1),,,7"})
        Dim manager As New VariableManager.VariableManager(New SystemVariableAPI())
        Assert.True(manager.ImportFromCsv(source))
        ' Imported names land under SY only, not SC.
        Assert.True(manager.IsExistStrictName("SY.TESTLIMIT#"))
        Assert.False(manager.IsExistStrictName("SC.TESTLIMIT#"))
        Dim value As String = ""
        ' The imported element can be read through Variable.GetValue, so the manager and Variable
        ' share one store.
        Assert.Equal(0, Variable.GetValue("SY.TESTDATA&(1)", value))
        Assert.Equal("7", value)
        ' Lines are matched exactly, so the quoting and empty fields must come back as they were
        ' written.
        Assert.True(manager.ExportToCsv(target, False))
        Dim lines() As String = IO.File.ReadAllLines(target)
        Assert.Contains("TESTLIMIT#,0,""upper, lower"",2.5", lines)
        Assert.Contains("TESTDATA&(1),,,7", lines)
    End Sub

    <Fact>
    Public Sub PastedTextParsesToItsVariableAndElement()
        Dim var As Variable = Variable.Parse("SC.TESTARRAY#(3)")
        Assert.Equal("SC.TESTARRAY#", var.ScopedIdent)
        ' The element text is taken from the full text: "(3)" gives "3".
        Assert.Equal("3", var.Type.GetVarElemTextFromIdent("SC.TESTARRAY#(3)"))
        ' ScopedDataText builds the text for another index, "4", from the parsed ScopedIdent.
        Assert.Equal("SC.TESTARRAY#(4)", var.ScopedDataText("4"))
        ' A malformed name and a name without a scope both throw FormatException.
        Assert.Throws(Of FormatException)(Function() Variable.Parse("SC.3x"))
        Assert.Throws(Of FormatException)(Function() Variable.Parse("TESTARRAY#"))
    End Sub
End Class
