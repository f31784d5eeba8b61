Imports System.Configuration.Install

Public Class InstallClassTests
    ''' <summary>Runs the install action as set-up does, with the given parameters, under a new APPDIR.</summary>
    Private Shared Function Install(ByVal subPath As String, ByVal version As String) As String
        Dim appDir = Path.Combine(Path.GetTempPath(), "install-" & Guid.NewGuid().ToString("N"))
        Dim installer As New InstallClass()
        ' The parameters go in as NAME=value strings with no log file, and the install reads them
        ' from this context.
        installer.Context = New InstallContext(Nothing, New String() {"APPDIR=" & appDir, "SUBPATH=" & subPath, "VERSION=" & version})
        ' An empty saved-state table, as a fresh install gets.
        installer.Install(New Collections.Hashtable())
        Return appDir
    End Function

    <Fact>
    Public Sub InstallMakesTheVersionedSubfolder()
        Dim appDir = Install("protocol", "v2")
        ' The version folder sits above the sub-path: APPDIR\v2\protocol.
        Assert.True(Directory.Exists(Path.Combine(appDir, "v2", "protocol")))
    End Sub

    <Fact>
    Public Sub InstallWithoutAVersionMakesNothing()
        Dim appDir = Install("protocol", "")
        ' With an empty version, not even APPDIR is created.
        Assert.False(Directory.Exists(appDir))
    End Sub
End Class
