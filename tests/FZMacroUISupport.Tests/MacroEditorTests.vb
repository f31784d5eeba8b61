Imports System.Reflection
Imports FZ_CustomControl
Imports FZ_MacroUISupport
Imports Scene = FZ_FormBase.FZ_FormBase

''' <summary>
''' The macro editor as its callers start it (MacroEditor.exe /o open /l file): each test edits a
''' macro file of its own with the controller's data in a data root of its own.
''' </summary>
Public Class MacroEditorTests
    Implements IDisposable

    ''' <summary>
    ''' The previous FZ_DATA_ROOT is captured at construction so that Dispose can restore it.
    ''' </summary>
    Private ReadOnly oldRoot As String = Environment.GetEnvironmentVariable("FZ_DATA_ROOT")
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "mcr" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Each test instance has its own root folder with a layout.mcr inside, written with Source by
    ''' the constructor.
    ''' </summary>
    Private ReadOnly file As String = Path.Combine(root, "layout.mcr")
    ''' <summary>
    ''' Source is three CRLF-separated lines, and the tests compare file content against it exactly.
    ''' </summary>
    Private Const Source As String = "*MAIN" & vbCrLf & "A& = 1" & vbCrLf & "Return"

    Public Sub New()
        Directory.CreateDirectory(root)
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", root)
        System.IO.File.WriteAllText(file, Source)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", oldRoot)
        Directory.Delete(root, True)
    End Sub

    <Fact>
    Public Sub TheFileOpensAndOkWritesTheEditedText()
        Dim opened As String = Nothing
        ' Edit queues the action and then runs the editor's Main, which blocks until the dialog
        ' closes. Main returns the exit code, 0 after OK and 1 after Cancel in these tests.
        Dim code As Integer = Edit(Sub(f)
                                       opened = Editor(f).Text
                                       ' AppendText adds a line after the text the file opened
                                       ' with, and OK writes the whole editor text back to the
                                       ' file.
                                       Editor(f).AppendText(vbCrLf & "B& = 2")
                                       Click(f, "btnOk")
                                   End Sub)
        Assert.Equal(Source, opened)
        Assert.Equal(0, code)
        Assert.Equal(Source & vbCrLf & "B& = 2", System.IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub CancelLeavesTheFile()
        Dim code As Integer = Edit(Sub(f)
                                       Editor(f).Text = "changed"
                                       Click(f, "btnCancel")
                                   End Sub)
        Assert.Equal(1, code)
        ' After Cancel the file must still hold Source, even though the editor text was changed.
        Assert.Equal(Source, System.IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub TypedTextIsColouredNumberedAndCountedInBytes()
        Dim keyword As Boolean, rows As Boolean, left As String = Nothing
        Edit(Sub(f)
                 Editor(f).Text = "ABS(1)"
                 ' HighLightInfo pairs a colour with its target text, and ABS must appear in a
                 ' blue entry.
                 keyword = Editor(f).HighLightInfo.Any(Function(h) h.color = System.Drawing.Color.Blue AndAlso h.target.Contains("ABS"))
                 rows = Editor(f).ShowRowHeader
                 left = Find(Of LabelEx)(f, "SurplusCharacterNum").Text
                 Click(f, "btnCancel")
             End Sub)
        Assert.True(keyword)
        Assert.True(rows)
        ' The label must show 4100000 less the 6 bytes of ABS(1), which is 4099994.
        Assert.Equal((4100000 - 6).ToString(), left)
    End Sub

    <Fact>
    Public Sub AFunctionOfTheTreeIsInsertedWithItsArgument()
        Edit(Sub(f)
                 Editor(f).Text = "B# = 1" & vbCrLf
                 ' The caret is moved to the end so that the insert lands on the empty second
                 ' line.
                 Editor(f).SelectionStart = Editor(f).TextLength
                 Dim tree As TreeView = Find(Of TreeView)(f, "ItemTree1")
                 ' ABS is searched among the second-level nodes of ItemTree1, that is, the
                 ' children of every top node.
                 tree.SelectedNode = tree.Nodes.Cast(Of TreeNode)().SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)()).First(Function(n) n.Text = "ABS")
                 Dim variable As ComboBox = Find(Of ComboBox)(f, "cboxVariable")
                 ' Choosing the variable option with B# as the argument makes Insert write ABS(B#)
                 ' at the caret.
                 Find(Of RadioButtonEx)(f, "rbtnVariable").Checked = True
                 variable.SelectedItem = variable.Items.Cast(Of Object)().First(Function(v) v.ToString() = "B#")
                 Click(f, "btnInsert")
                 Click(f, "btnOk")
             End Sub)
        Assert.Equal("B# = 1" & vbCrLf & "ABS(B#)", System.IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub UnitSystemAndGlobalReferencesAreAddedAsSceneData()
        Edit(Sub(f)
                 ' Each call queues the reference dialog's action and then clicks AddRefValueBtn,
                 ' which opens that dialog.
                 AddReference(f, "UNITX", Sub(d)
                                              Find(Of RadioButtonEx)(d, "rdoIdentifierInput").Checked = True
                                              Find(Of SoftKeyboard2)(d, "unitName").TextString = "X"
                                          End Sub)
                 AddReference(f, "SYS", Sub(d)
                                            Click(d, "SystemDataBtn")
                                            ' Index 1 of SystemDataList gives
                                            ' S.Configuration.operatingMode, as checked below.
                                            Find(Of ListBox)(d, "SystemDataList").SelectedIndex = 1
                                        End Sub)
                 AddReference(f, "GLB", Sub(d)
                                            Click(d, "GlobalDataBtn")
                                            Find(Of SoftKeyboard2)(d, "GlobalDataName").TextString = "G1"
                                        End Sub)
                 Click(f, "btnOk")
             End Sub)
        ' Each reference is stored as scene data under refVar: plus its name. The value starts
        ' with U0., S. or G. according to the kind chosen.
        Assert.Equal("U0.X", SceneData("refVar:UNITX@"))
        Assert.Equal("S.Configuration.operatingMode", SceneData("refVar:SYS@"))
        Assert.Equal("G.G1", SceneData("refVar:GLB@"))
    End Sub

    <Fact>
    Public Sub AReferenceIsEditedAndAnotherDeleted()
        Scene.SetSceneData("refVar:KEEP@", "U0.X")
        Scene.SetSceneData("refVar:DROP@", "U0.Y")
        Edit(Sub(f)
                 ' Tab 1 holds RefValueListView, which lists both references set above.
                 Find(Of TabControl)(f, "tcSupport").SelectedIndex = 1
                 Dim list As ListView = Find(Of ListView)(f, "RefValueListView")
                 Assert.Equal(2, list.Items.Count)
                 Pick(list, "KEEP@")
                 ' The edit dialog's action is queued before EditRefValueBtn opens it on the
                 ' selected KEEP@.
                 OnDialog(Of RefValueEditForm)(Sub(d)
                                                   Click(d, "GlobalDataBtn")
                                                   Find(Of SoftKeyboard2)(d, "GlobalDataName").TextString = "G2"
                                                   Click(d, "btnOk")
                                               End Sub)
                 Click(f, "EditRefValueBtn")
                 Pick(list, "DROP@")
                 Click(f, "DelRefValueBtn")
                 Click(f, "btnOk")
             End Sub)
        Assert.Equal("G.G2", SceneData("refVar:KEEP@"))
        ' The deleted reference reads back empty, and the plain refVar key names the references
        ' that remain, here only KEEP@.
        Assert.Equal("", SceneData("refVar:DROP@"))
        Assert.Equal("KEEP@", SceneData("refVar"))
    End Sub

    <Fact>
    Public Sub AUnitLabelIsSetForTheScene()
        Edit(Sub(f)
                 ' The second unit row is picked and labelled HDR. Saving with OK makes
                 ' GetLabelList map 1 to HDR.
                 OnDialog(Of EditUnitLabelForm)(Sub(d)
                                                    Dim units As ListView = Find(Of ListView)(d, "lstUnitLabel")
                                                    Pick(units, units.Items(1).Text)
                                                    Find(Of SoftKeyboard2)(d, "skbUnitLabel").TextString = "HDR"
                                                    Click(d, "btnOK")
                                                End Sub)
                 Click(f, "btnEditLabel")
                 Click(f, "btnOk")
             End Sub)
        Assert.Equal("HDR", FunctionInputForm.GetLabelList()("1"))
    End Sub

    <Fact>
    Public Sub AUnitWithTwoLabelsIsListedByItsLaterOneAndMacroEnabledIsRestored()
        ' Two unitLabel keys both point at 1. GetLabelList must keep the later one, HDR, and
        ' macroEnabled must still read 0 afterwards.
        Scene.SetSceneData("macroEnabled", "0")
        Scene.SetSceneData("unitLabel:CAM", "1")
        Scene.SetSceneData("unitLabel:HDR", "1")
        Assert.Equal("HDR", FunctionInputForm.GetLabelList()("1"))
        Assert.Equal("0", SceneData("macroEnabled"))
    End Sub

    <Fact>
    Public Sub CtrlRReplacesEveryMatch()
        Edit(Sub(f)
                 Editor(f).Text = "A& = 1" & vbCrLf & "A& = 2"
                 Editor(f).Focus()
                 ' Ctrl+R is sent through the protected OnKeyDown. The SearchForm it opens does
                 ' not block, so it is found in Application.OpenForms and driven directly.
                 GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Editor(f), New Object() {New KeyEventArgs(Keys.Control Or Keys.R)})
                 Dim search As SearchForm = Application.OpenForms.OfType(Of SearchForm)().Single()
                 Find(Of TextBoxEx)(search, "txtSearchString").Text = "A&"
                 Find(Of TextBoxEx)(search, "txtReplacement").Text = "C&"
                 ' Replace-all turns both A& into C& before the editor is saved with OK.
                 Click(search, "btnReplacementAll")
                 search.Close()
                 Click(f, "btnOk")
             End Sub)
        Assert.Equal("C& = 1" & vbCrLf & "C& = 2", System.IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub TheDisplayOptionsTurnTheRulerOff()
        Dim ruler As Boolean = True
        Edit(Sub(f)
                 OnDialog(Of DispOptionForm)(Sub(d)
                                                 ' One click on ckbRuler, then Close, must leave
                                                 ' ShowRuler False once btnDisp returns.
                                                 Click(d, "ckbRuler")
                                                 Click(d, "btnClose")
                                             End Sub)
                 Click(f, "btnDisp")
                 ruler = Editor(f).ShowRuler
                 Click(f, "btnCancel")
             End Sub)
        Assert.False(ruler)
    End Sub

    <Fact>
    Public Sub TheTextIsSavedToAFileAndReadBack()
        Dim read As String = Nothing
        Edit(Sub(f)
                 ' Choose sets the folder and name and gives DialogResult OK, which closes the
                 ' modal explorer, so btnSave writes copy.mcr in the root.
                 OnDialog(Of FileExplorer)(Sub(d) Choose(d, "copy.mcr"))
                 Click(f, "btnSave")
                 ' The editor is cleared so that the later read proves btnRead loaded the text
                 ' from the file.
                 Editor(f).Text = ""
                 OnDialog(Of FileExplorer)(Sub(d) Choose(d, "copy.mcr"))
                 Click(f, "btnRead")
                 read = Editor(f).Text
                 Click(f, "btnCancel")
             End Sub)
        Assert.Equal(Source, read)
        Assert.Equal(Source, System.IO.File.ReadAllText(Path.Combine(root, "copy.mcr")))
    End Sub

    <Fact>
    Public Sub TheReferencesAreSavedToAFileAndReadBack()
        Scene.SetSceneData("refVar:KEEP@", "U0.X")
        Dim listed As String = Nothing
        Edit(Sub(f)
                 Dim list As ListView = Find(Of ListView)(f, "RefValueListView")
                 OnDialog(Of FileExplorer)(Sub(d) Choose(d, "refs.xml"))
                 ' The list is saved to refs.xml, the only reference is deleted, and loading the
                 ' file must list KEEP@ again.
                 Click(f, "btnParaSave")
                 Pick(list, "KEEP@")
                 Click(f, "DelRefValueBtn")
                 OnDialog(Of FileExplorer)(Sub(d) Choose(d, "refs.xml"))
                 Click(f, "btnParaLoad")
                 listed = String.Join(",", list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                 Click(f, "btnCancel")
             End Sub)
        Assert.Equal("KEEP@", listed)
    End Sub

    <Fact>
    Public Sub ReferencesOfEveryKindAndDottedNamesComeBackFromTheFileAsSaved()
        Scene.SetSceneData("refVar:U.X@", "U0.X")
        Scene.SetSceneData("refVar:S.Y@", "S.Configuration.operatingMode")
        Scene.SetSceneData("refVar:G.Z@", "G.G1")
        Dim saved As String = Nothing, read As String = Nothing
        Edit(Sub(f)
                 Dim list As ListView = Find(Of ListView)(f, "RefValueListView")
                 ' rows joins every column of every row, so the comparison covers all columns and
                 ' not just the names.
                 Dim rows As Func(Of String) = Function() String.Join("|", list.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join(",", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(c) c.Text))))
                 saved = rows()
                 OnDialog(Of FileExplorer)(Sub(d) Choose(d, "refs.xml"))
                 Click(f, "btnParaSave")
                 OnDialog(Of FileExplorer)(Sub(d) Choose(d, "refs.xml"))
                 Click(f, "btnParaLoad")
                 read = rows()
                 Click(f, "btnCancel")
             End Sub)
        ' All three kinds, each with a dotted name, must be listed before the save and come back
        ' identical after the load.
        Assert.Equal(3, saved.Split("|"c).Length)
        Assert.Equal(saved, read)
    End Sub

    <Fact>
    Public Sub AMacroOverTheLimitIsRefusedWithItsMessage()
        Dim message As String = Nothing
        ' The form is built directly here, not through Main, so that the macro file and a
        ' 10-character limit can be set first.
        Using form As New FunctionInputForm("MacroEditor")
            form.MacroTempFile = file
            form.MaxCharNum = 10
            ' The message action is queued inside the editor action, so it is ready when OK meets
            ' 11 characters against the limit of 10. Cancel then closes the editor.
            OnDialog(Of FunctionInputForm)(Sub(f)
                                               OnDialog(Of MessageDialog)(Sub(m)
                                                                              ' This root has no text file, so GetText returns the
                                                                              ' key itself, and the message is found by searching
                                                                              ' every nested control for ErrorMoreThanChars.
                                                                              message = m.Controls.Cast(Of Control)().SelectMany(AddressOf All).Select(Function(c) c.Text).FirstOrDefault(Function(t) t.Contains("ErrorMoreThanChars"))
                                                                              m.Close()
                                                                          End Sub)
                                               Editor(f).Text = "ABCDEFGHIJK"
                                               Click(f, "btnOk")
                                               Click(f, "btnCancel")
                                           End Sub)
            Assert.Equal(DialogResult.Cancel, form.ShowDialog())
        End Using
        Assert.NotNull(message)
        ' The refused OK leaves the file as Source.
        Assert.Equal(Source, System.IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub ABadReferenceIsRefusedWithItsMessage()
        ' The stored value Ux.Y makes OK show ErrorRefValueSave instead of writing, so only Cancel
        ' closes the editor and the code is 1.
        Scene.SetSceneData("refVar:BAD@", "Ux.Y")
        Dim message As String = Nothing
        Dim code As Integer = Edit(Sub(f)
                                       OnDialog(Of MessageDialog)(Sub(m)
                                                                      message = m.Controls.Cast(Of Control)().SelectMany(AddressOf All).Select(Function(c) c.Text).FirstOrDefault(Function(t) t.Contains("ErrorRefValueSave"))
                                                                      m.Close()
                                                                  End Sub)
                                       Click(f, "btnOk")
                                       Click(f, "btnCancel")
                                   End Sub)
        Assert.NotNull(message)
        Assert.Equal(1, code)
    End Sub

    <Fact>
    Public Sub AReferenceWithTooLongANameIsLeftOutAndOkStillWrites()
        ' This 25-character name is left out of the list. The message action is queued before the
        ' editor starts and only closes whatever message appears.
        Scene.SetSceneData("refVar:" & New String("R"c, 25), "U0.X")
        Dim listed As Integer = -1
        OnDialog(Of MessageDialog)(Sub(m) m.Close())
        Dim code As Integer = Edit(Sub(f)
                                       listed = Find(Of ListView)(f, "RefValueListView").Items.Count
                                       Click(f, "btnOk")
                                   End Sub)
        Assert.Equal(0, listed)
        Assert.Equal(0, code)
    End Sub

    ''' <summary>Starts the editor on the file as its callers do; act works the editor's dialog.</summary>
    Private Function Edit(ByVal act As Action(Of FunctionInputForm)) As Integer
        ' OnDialog must come first, because Main shows the editor modally and returns only after
        ' it closes. The arguments are the ones its callers pass.
        OnDialog(act)
        Return MacroEditor.MacroEditor.Main(New String() {"/o", "open", "/l", file})
    End Function

    Private Sub AddReference(ByVal f As Form, ByVal name As String, ByVal kind As Action(Of RefValueEditForm))
        OnDialog(Of RefValueEditForm)(Sub(d)
                                          Find(Of SoftKeyboard2)(d, "SearchImageName").TextString = name
                                          kind(d)
                                          Click(d, "btnOk")
                                      End Sub)
        Click(f, "AddRefValueBtn")
    End Sub

    Private Sub Choose(ByVal d As FileExplorer, ByVal name As String)
        d.SelectedFolder = root
        d.SelectedFile = name
        ' Setting DialogResult closes the modal explorer with OK, after the folder and file have
        ' been set.
        d.DialogResult = DialogResult.OK
    End Sub

    Private Shared Sub Pick(ByVal list As ListView, ByVal name As String)
        For Each item As ListViewItem In list.Items
            ' Every item is assigned, so only the item with that name ends up selected.
            item.Selected = item.Text = name
        Next
    End Sub

    Private Shared Function SceneData(ByVal ident As String) As String
        Dim data As String = ""
        ' GetSceneData fills data through its argument. Its return code is ignored, so a failed
        ' lookup leaves the initial value in place.
        Scene.GetSceneData(ident, data)
        Return data
    End Function

    Private Shared Function Editor(ByVal f As Form) As RichTextEditor
        Return Find(Of RichTextEditor)(f, "txtMacro")
    End Function

    Private Shared Function All(ByVal c As Control) As IEnumerable(Of Control)
        ' The control comes first, followed by its descendants depth-first, so a text nested at
        ' any depth is searched.
        Return {c}.Concat(c.Controls.Cast(Of Control)().SelectMany(AddressOf All))
    End Function

    Private Shared Sub Click(ByVal parent As Control, ByVal name As String)
        ' The named control under parent gets its protected OnClick by reflection, just as a user
        ' click would run it.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(Of Control)(parent, name), New Object() {EventArgs.Empty})
    End Sub

End Class
