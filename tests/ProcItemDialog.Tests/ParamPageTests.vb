Imports System.Reflection

''' <summary>
''' The input and output parameter pages of the SystemInfo unit (unit 10 of the stand-in's scene),
''' opened through the unit setting dialog: they list the unit's parameters with its values, and a
''' parameter's "..." opens its setting dialog (FolderDialog, FileDialog) on the unit's value.
''' </summary>
Public Class ParamPageTests

    ''' <summary>
    ''' Each helper and test reads and writes unit 10's data, so the dialog that Edit opens and the
    ''' store checks after it address the same unit.
    ''' </summary>
    Private Const UNIT As Integer = 10

    ''' <summary>
    ''' Reads the unit's string datum straight from the unit store rather than from the dialog, so a
    ''' test can compare what a page shows with what the unit holds.
    ''' </summary>
    Private Shared Function Text(ByVal ident As String) As String
        Dim value As String = Nothing
        FZ_FormBase.FZ_FormBase.GetUnitData(UNIT, ident, value)
        Return value
    End Function

    ''' <summary>The page's grid rows as "name=value".</summary>
    Private Shared Function Rows(ByVal page As Control) As String()
        ' Takes the first DataGridView found depth-first under the page, which is the parameter
        ' grid these tests read.
        Dim grid As DataGridView = FindControl(Of DataGridView)(page)
        ' Row order is kept, so tests can index rows by position; a row with no value, such as a
        ' heading, comes out as "Storage=".
        Return Enumerable.Range(0, grid.RowCount).Select(Function(i) CStr(grid.Rows(i).Cells("colParamName").Value) & "=" & CStr(grid.Rows(i).Cells("colValue").Value)).ToArray()
    End Function

    ''' <summary>
    ''' Works only while Edit has the setting dialog open, because it takes the first such dialog in
    ''' Application.OpenForms; index 0 is the input page and 1 is the output page.
    ''' </summary>
    Private Shared Function Page(ByVal index As Integer) As ProcItemDialog.ProcItemSettingPage
        Return Application.OpenForms.OfType(Of ProcItemDialog.ProcItemSettingDialog)().First().Pages(index)
    End Function

    ''' <summary>Clicks the "..." of the input page's row while act works the dialog it opens (of type T), then presses its OK.</summary>
    Private Shared Sub SetWith(Of T As Form)(ByVal row As Integer, ByVal act As Action(Of T))
        ' Page 0 is always the input page here, so rows 1 and 2 are the storage folder and
        ' information file rows.
        ClickCell(Of T)(FindControl(Of DataGridView)(Page(0)), "colValueSet", row, Sub(d)
                                                                                       act(d)
                                                                                       ' btnOK is a non-public field declared on T's base
                                                                                       ' type, and a non-public field of a base type is not
                                                                                       ' found through T itself, so the lookup goes through
                                                                                       ' BaseType.
                                                                                       Click(GetType(T).BaseType.GetField("btnOK", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d))
                                                                                   End Sub)
    End Sub

    <Fact>
    Public Sub PagesListTheUnitsParametersWithItsValues()
        ' Set before Edit so the dialog reads this folder when it opens.
        FZ_FormBase.FZ_FormBase.SetUnitData(UNIT, "diskFolder", "<RAMDisk>\logs")
        Dim input As String() = Nothing, output As String() = Nothing
        ' Cancel leaves the unit's data as set; both pages are read inside the callback, while the
        ' dialog is still open.
        Edit(UNIT, DialogResult.Cancel, Sub(f)
                                            input = Rows(Page(0))
                                            output = Rows(Page(1))
                                        End Sub)
        Assert.Equal(New String() {"Storage=", "Storage folder=<RAMDisk>\logs", "Information file=" & Text("infoFile")}, input)
        ' The free-space value depends on the machine, so that row is cut down to its name for
        ' this comparison and checked on its own on the next line.
        Assert.Equal(New String() {"Result=", "Drive E: size=" & Datum(UNIT, "disk.TotalE"), "Drive E: free space", "Judge=" & Datum(UNIT, "JG")}, output.Select(Function(r) If(r.StartsWith("Drive E: free space="), "Drive E: free space", r)).ToArray())
        ' output(2) is "Drive E: free space=<n>"; splitting at "=" gives n, which must lie between
        ' 1 and the drive's total size.
        Assert.InRange(CDbl(output(2).Split("="c)(1)), 1, Datum(UNIT, "disk.TotalE"))
    End Sub

    <Fact>
    Public Sub FolderDialogShowsAndSetsTheUnitsFolder()
        ' Creates RAMDisk\logs under path 0 so the folder set on the unit exists when the dialog
        ' browses it.
        Directory.CreateDirectory(Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(0), "RAMDisk", "logs"))
        FZ_FormBase.FZ_FormBase.SetUnitData(UNIT, "diskFolder", "<RAMDisk>\logs")
        Dim shown As String = Nothing
        ' Row 1 is the storage folder; OK on the setting dialog keeps what the folder dialog
        ' chose.
        Edit(UNIT, DialogResult.OK, Sub(f) SetWith(Of ProcItemDialog.FolderDialog)(1, Sub(d)
                                                                                           ' Taken before any selection, so it shows the value
                                                                                           ' the dialog opened with.
                                                                                           shown = d.SelectedFolderQuickAccess
                                                                                           Dim tree As TreeView = FindControl(Of TreeView)(d)
                                                                                           ' Selecting the top RAMDisk node chooses that folder
                                                                                           ' itself, so the unit's folder becomes "<RAMDisk>"
                                                                                           ' without "\logs".
                                                                                           tree.SelectedNode = tree.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "RAMDisk")
                                                                                       End Sub))
        Assert.Equal("<RAMDisk>\logs", shown)
        Assert.Equal("<RAMDisk>", Text("diskFolder"))
    End Sub

    ''' <summary>A variable pasted onto the storage folder, whose parameter takes none, assigns nothing.</summary>
    <Fact>
    Public Sub APastedVariableLeavesARowThatTakesNoneAlone()
        Dim assigned As String = Nothing
        Edit(UNIT, DialogResult.Cancel, Sub(f)
                                            Dim grid As ProcItemDialog.ParamDataGridView = FindControl(Of ProcItemDialog.ParamDataGridView)(Page(0))
                                            ' The clipboard carries the variable that
                                            ' PasteCopiedData reads.
                                            Clipboard.SetText("SC.TESTVAR&")
                                            ' Pastes onto row index 1, the storage folder, whose
                                            ' parameter takes no variable.
                                            grid.PasteCopiedData(New Integer() {1})
                                            assigned = grid.DataTable.GetRow(1).AssignedVariable
                                        End Sub)
        Assert.Equal("", assigned)
    End Sub

    ''' <summary>A file dialog whose setting gives no filter lists all files; the chosen file is the unit's until Cancel.</summary>
    <Fact>
    Public Sub FileDialogWithoutFilterSetsTheUnitsFile()
        File.WriteAllText(Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(0), "RAMDisk", "info.txt"), "")
        FZ_FormBase.FZ_FormBase.SetUnitData(UNIT, "infoFile", "E:\SystemInfo.txt")
        Dim shown As String = Nothing, chosen As String() = Nothing
        Edit(UNIT, DialogResult.Cancel, Sub(f)
                                            SetWith(Of ProcItemDialog.FileDialog)(2, Sub(d)
                                                                                         shown = d.SelectedFile
                                                                                         Dim tree As TreeView = FindControl(Of TreeView)(d)
                                                                                         tree.SelectedNode = tree.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "RAMDisk")
                                                                                         FindControl(Of ListView)(d).Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "info.txt").Selected = True
                                                                                     End Sub)
                                            chosen = Rows(Page(0))
                                        End Sub)
        Assert.Equal("SystemInfo.txt", shown)
        Assert.Equal("Information file=<RAMDisk>\info.txt", chosen(2))
        Assert.Equal("E:\SystemInfo.txt", Text("infoFile"))
    End Sub

End Class
