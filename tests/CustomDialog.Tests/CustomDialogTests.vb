Imports System.Drawing
Imports System.Reflection
Imports CustomDialog
Imports FZ_FormBase.FZ_FormBase

''' <summary>
''' The user dialog program's jobs through its own code: the start arguments, the list editor's file
''' read by the runtime, a part's data link and a button's action on the unit data. Each test has its
''' own data root (the controller stand-in's FZ_DATA_ROOT), where CustomDialog.xml lives.
''' </summary>
Public Class CustomDialogTests
    Implements IDisposable

    ''' <summary>
    ''' Per-test folder that FZ_DATA_ROOT points at while the test runs. Its GUID "N" form is 32 hex
    ''' digits with no hyphens, so every instance gets its own folder, and Dispose deletes it with
    ''' everything the test wrote.
    ''' </summary>
    Private ReadOnly m_root As String
    ''' <summary>
    ''' The FZ_DATA_ROOT value found at construction, possibly Nothing. Dispose puts it back so
    ''' later code in the same process sees what it saw before.
    ''' </summary>
    Private ReadOnly m_oldRoot As String

    ''' <summary>
    ''' The old value is read before the variable is overwritten, and the folder exists before
    ''' anything is pointed at it.
    ''' </summary>
    Public Sub New()
        m_oldRoot = Environment.GetEnvironmentVariable("FZ_DATA_ROOT")
        m_root = Path.Combine(Path.GetTempPath(), "cdlg-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(m_root)
        ' The variable is set for the whole process, so the program code run in-process by these
        ' tests, and GetFzPath below, resolve their data under this root.
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", m_root)
    End Sub

    ''' <summary>
    ''' The variable is restored first, then the folder is deleted recursively (True), taking the
    ''' dialog XML and any other files the test made under it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", m_oldRoot)
        Directory.Delete(m_root, True)
    End Sub

    Private ReadOnly Property XmlPath As String
        Get
            ' No separator is added here, so the Config path must end in one for CustomDialog.xml
            ' to land inside that folder.
            Return GetFzPath(FzPathKind.Config) & "CustomDialog.xml"
        End Get
    End Property

    ''' <summary>
    ''' A kind-0 dialog as the designer lays it out: a number part linked to unit 0's datum cameraNo
    ''' and a button with the given action and DialogResult value.
    ''' </summary>
    Private Sub WriteDialog(ByVal id As String, ByVal action As Integer, ByVal resultValue As Integer)
        ' The whole layout is built in memory and written once by Save at the end; any
        ' CustomDialog.xml already at XmlPath is replaced.
        Dim s As New Serializer("CustomDialog", False)
        ' The list section names one dialog, Dialog0, whose value is the element name "Dialog_" &
        ' id; the dialog's own settings live under that element name.
        s.SetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), 1)
        s.SetValue("DialogSetting.DialogList", "Dialog0", GetType(String), "Dialog_" & id)
        Dim dialog As String = "Dialog_" & id
        s.SetValue(dialog, "DialogID", GetType(String), id)
        s.SetValue(dialog, "DialogKind", GetType(Integer), 0)
        s.SetValue(dialog, "DialogTitle", GetType(String), "Test " & id)
        s.SetValue(dialog, "DisplayTargetSceneNo", GetType(Integer), -1)
        ' Part sections hang below the page path. Their last names, Num and Btn, are the control
        ' names the tests look up and the "Num.Value" key they read and write through the dialog
        ' data.
        Dim page As String = dialog & ".Panel1.TabControl.DialogNormal"
        s.SetValue(dialog & ".Panel1.TabControl", "Size", GetType(Size), New Size(400, 300))
        s.SetValue(page, "Name", GetType(String), "DialogNormal")
        s.SetValue(page & ".Num", "TypeName", GetType(String), "CustomDialog.NumericBox")
        s.SetValue(page & ".Num", "Location", GetType(Point), New Point(10, 10))
        ' These three keys link the part to unit 0's datum cameraNo, which the tests fill with
        ' SetUnitData before the dialog is made.
        s.SetValue(page & ".Num", "DataType1", GetType(Integer), 1)
        s.SetValue(page & ".Num", "UnitNo1", GetType(String), "0")
        s.SetValue(page & ".Num", "DataIdent1", GetType(String), "cameraNo")
        s.SetValue(page & ".Btn", "TypeName", GetType(String), "CustomDialog.ImageButton")
        s.SetValue(page & ".Btn", "Location", GetType(Point), New Point(10, 100))
        ' ActionMode and DialogResultValue come straight from the caller. T4 passes ACTION.FormOK
        ' and 7, and later reads 7 back as the dialog data DialogResult.
        s.SetValue(page & ".Btn", "ActionMode", GetType(Integer), action)
        s.SetValue(page & ".Btn", "DialogResultValue", GetType(Integer), resultValue)
        s.Save(XmlPath)
    End Sub

    ''' <summary>Runs the program's Main; each form it shows is handed to onForm, which closes it.</summary>
    Private Shared Sub RunProgram(ByVal onForm As Action(Of Form), ByVal ParamArray args() As String)
        ' Holds every form already passed to onForm, so each form is handed over only once, even
        ' if it is still open on a later tick.
        Dim seen As New HashSet(Of Form)
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    ' OpenForms is copied first because onForm closes forms, and closing one while
                    ' enumerating the live collection would change it underneath the loop.
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                        If f.Visible AndAlso seen.Add(f) Then onForm(f)
                    Next
                End Sub
            timer.Start()
            ' Main receives args as its single String() argument. Invoke blocks until Main
            ' returns, and the timer's ticks run in the message loop Main runs while its forms are
            ' shown. The Using then disposes the timer.
            GetType(CustomForm).Assembly.EntryPoint.Invoke(Nothing, New Object() {args})
        End Using
    End Sub

    ''' <summary>
    ''' Walks from the runtime type up through its bases until one declares the method. With
    ''' DeclaredOnly each level is searched on its own, which reaches private methods declared on a
    ''' base. If no type declares name, t becomes Nothing and the loop throws; a name overloaded on
    ''' the declaring type makes GetMethod ambiguous.
    ''' </summary>
    Private Shared Function Invoke(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Dim t As Type = target.GetType()
        While t.GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly) Is Nothing
            t = t.BaseType
        End While
        Return t.GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly).Invoke(target, args)
    End Function

    <Fact>
    Public Sub DialogStartShowsTheNamedDialogInTheModesTheArgumentsGive()
        WriteDialog("T1", 1, 0)
        ' Only forms that implement ICustomForm are recorded; every other form is still closed, so
        ' each run ends.
        Dim shown As New List(Of ICustomForm)
        ' A gallery file that does not exist leaves the program on CustomDialog.xml.
        RunProgram(Sub(f)
                       If TypeOf f Is ICustomForm Then shown.Add(DirectCast(f, ICustomForm))
                       f.Close()
                   End Sub, "DialogStart", "ID=T1", "Modeless", "NoMeasureStop", "GallaryFilePath=" & Path.Combine(m_root, "none.xml"))
        ' Exactly one custom form was shown, and its title, kind and data mode come from the XML
        ' and the three arguments.
        Assert.Single(shown)
        Assert.Equal("Test T1", shown(0).DialogTitle)
        Assert.Equal(DialogType.Modeless, shown(0).DialogType)
        Assert.Equal(DataSetMode.NoMeasureStop, shown(0).DataSetMode)

        ' Without the mode arguments the dialog is modal and pauses measurement while it applies.
        ' The words are found in any case; modeless alone pauses measurement while it applies.
        shown.Clear()
        RunProgram(Sub(f)
                       If TypeOf f Is ICustomForm Then shown.Add(DirectCast(f, ICustomForm))
                       f.Close()
                   End Sub, "dialogstart", "id=T1", "MODELESS")
        Assert.Equal(DialogType.Modeless, shown.Single().DialogType)
        Assert.Equal(DataSetMode.MeasureStop, shown.Single().DataSetMode)

        ' Without them the dialog is modal.
        shown.Clear()
        RunProgram(Sub(f)
                       If TypeOf f Is ICustomForm Then shown.Add(DirectCast(f, ICustomForm))
                       f.Close()
                   End Sub, "DialogStart", "ID=T1")
        Assert.Equal(DialogType.Modal, shown.Single().DialogType)
    End Sub

    <Fact>
    Public Sub AnUnknownIdEndsWithTheErrorMessageAndNoDialog()
        WriteDialog("T2", 1, 0)
        Dim shown As New List(Of Form)
        RunProgram(Sub(f)
                       shown.Add(f)
                       f.Close()
                   End Sub, "DialogStart", "ID=Missing")
        ' The only form shown is the MessageDialog, so an ID missing from the XML opens no dialog
        ' at all.
        Assert.IsType(Of MessageDialog)(shown.Single())
    End Sub

    <Fact>
    Public Sub TheListEditorsSavedDialogIsTheOneTheRuntimeOpens()
        Using editor As New CustomListForm()
            editor.Show()
            ' A kind-0 dialog added as SelectDialog's first kind gives it, then OK.
            editor.dialogKindIndex = 0
            ' Handlers are invoked by reflection instead of through the UI. DialogAddProc answers
            ' True when the kind-0 dialog was added; it is the dialog that DialogStart later opens
            ' as ID=Dialog0.
            Assert.True(CBool(Invoke(editor, "DialogAddProc", 0, Nothing)))
            Invoke(editor, "RefreshList", False)
            ' The editor itself is passed as sender, and OK is what writes the XML checked next.
            Invoke(editor, "btnOK_Click", editor, EventArgs.Empty)
        End Using
        Assert.True(File.Exists(XmlPath))

        ' The runtime builds the dialog the editor wrote: its element, title and page size.
        Dim shown As New List(Of String)
        RunProgram(Sub(f)
                       ' Joins the form name, the dialog title and the TabControl size's ToString.
                       ' DirectCast expects every shown form to be an ICustomForm.
                       shown.Add(String.Format("{0} {1} {2}", f.Name, DirectCast(f, ICustomForm).DialogTitle, f.Controls.Find("TabControl", True).Single().Size))
                       f.Close()
                   End Sub, "DialogStart", "ID=Dialog0")
        ' The editor's defaults give element Dialog_Dialog0, title DialogNormal and a 1024×768
        ' page, not the 400×300 that WriteDialog writes.
        Assert.Equal("Dialog_Dialog0 DialogNormal {Width=1024, Height=768}", shown.Single())
    End Sub

    <Fact>
    Public Sub APartShowsItsLinkedUnitDatumToTheDialogsCallers()
        WriteDialog("T3", 1, 0)
        ' The unit datum is set before the dialog is built, so the part can only have got 5.0 from
        ' the unit.
        SetUnitData(0, "cameraNo", 5.0)
        Using dialog As New CustomForm(XmlPath, "T3", False)
            dialog.Show()
            Dim value As Object = Nothing
            ' The dialog data is keyed by dialog ID and by part name plus property. The value
            ' comes back through the ByRef argument.
            GetDialogData("T3", "Num.Value", value)
            Assert.Equal(5.0, CDbl(value))
        End Using
    End Sub

    <Fact>
    Public Sub AStartedDialogTakesTheCallersUnitDatumAndHandsItsValuesBack()
        WriteDialog("T6", 1, 0)
        SetUnitData(0, "cameraNo", 5.0)
        ' the dialog runs as a program of its own, as the shell starts it
        WithOtherProgram("CustomDialog.exe", "DialogStart ID=T6",
            Sub()
                Dim value As Object = Nothing
                ' The other process needs time to start and publish its data, so the check is
                ' polled for up to a minute. A return of 0 marks a successful read, and AndAlso
                ' keeps CDbl off a value that was never read.
                Assert.True(WaitUntil(Function() GetDialogData("T6", "Num.Value", value) = 0 AndAlso CDbl(value) = 5.0))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheOkButtonWritesThePartsToTheUnitAndItsResultToTheDialogData()
        WriteDialog("T4", ACTION.FormOK, 7)
        SetUnitData(0, "cameraNo", 1.0)
        ' A caller's value for the part, taken when the dialog is made.
        SetDialogData("T4", "Num.Value", 3.0)
        Using dialog As New CustomForm(XmlPath, "T4", False)
            dialog.Show()
            Dim button As Control = dialog.Controls.Find("Btn", True).Single()
            ' The button control is passed as sender, as its click event would pass it.
            Invoke(dialog, "imageButtonClick", button, EventArgs.Empty)
            Assert.False(dialog.Visible)
        End Using
        Dim datum As Double
        GetUnitData(0, "cameraNo", datum)
        ' 3.0 rather than 1.0: the value the part took from the dialog data at construction was
        ' written to the unit on OK.
        Assert.Equal(3.0, datum)
        Dim result As Object = Nothing
        GetDialogData("T4", "DialogResult", result)
        ' 7 is the button's DialogResultValue, published as the dialog's DialogResult.
        Assert.Equal(7, CInt(result))
    End Sub

    <Fact>
    Public Sub AnExportedDialogIsImportedAsANewDialogOfTheSameKind()
        Using editor As New CustomListForm()
            editor.Show()
            editor.dialogKindIndex = DIALOG_TYPE.PositionSet
            Invoke(editor, "DialogAddProc", 0, Nothing)
            Invoke(editor, "RefreshList", False)
            ' Export the dialog alone (.dld), then import it back.
            Dim dld As String = Path.Combine(m_root, "one.dld")
            ' GetField searches CustomListForm's own non-public fields only, so this works only
            ' while the field Serializer is declared on that class itself.
            Dim working As Serializer = DirectCast(editor.GetType().GetField("Serializer", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(editor), Serializer)
            working.SaveSingle(dld, "CustomDialog", "Dialog_Dialog0")
            ' The import adds a second dialog, so it is saved as Dialog_Dialog1 and DialogCount
            ' becomes 2.
            Assert.True(editor.AddSingleXmlDialogProc(dld, DIALOG_VERSION.DIALOG_VERSION100, Nothing))
            Invoke(editor, "RefreshList", False)
            Invoke(editor, "btnOK_Click", editor, EventArgs.Empty)
        End Using
        Dim saved As New Serializer(XmlPath, "CustomDialog", False)
        Dim count As Integer, kind As Integer, target As Integer
        saved.GetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), count)
        saved.GetValue("Dialog_Dialog1", "DialogKind", GetType(Integer), kind)
        saved.GetValue("Dialog_Dialog1", "TargetPositionXDataNo", GetType(Integer), target)
        Assert.Equal(2, count)
        Assert.Equal(DIALOG_TYPE.PositionSet, CType(kind, DIALOG_TYPE))
        Assert.Equal(-1, target)
        ' The Y data number is not set either.
        target = 0
        saved.GetValue("Dialog_Dialog1", "TargetPositionYDataNo", GetType(Integer), target)
        Assert.Equal(-1, target)
    End Sub

    <Fact>
    Public Sub ADesignerPartMovesAndResizesByItsStripsAndHandles()
        Using page As New Form(), part As New NumericBox()
            page.Controls.Add(part)
            page.Show()
            ' The designer's drag frame lives on the page.
            GetType(CustomForm).Assembly.GetType("CustomDialog.Common").GetMethod("MakeFrame").Invoke(Nothing, New Object() {page})
            part.Location = New Point(100, 100)
            part.EditMode = MODE.Selected
            Dim strip As Control = part.Controls.Find("pnlResizeTopBase", True).Single()
            ' Pressed at (5,5) and moved to (25,45), the strip travels by (20,40), so the part
            ' goes from (100,100) to (120,140).
            Invoke(part, "pnlLock_MouseDown", strip, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Invoke(part, "pnlLock_MouseMove", strip, New MouseEventArgs(MouseButtons.Left, 0, 25, 45, 0))
            Invoke(part, "panel_mouseUp", strip, New MouseEventArgs(MouseButtons.Left, 1, 25, 45, 0))
            Assert.Equal(New Point(120, 140), part.Location)

            Dim size As Size = part.Size
            Dim handle As Control = part.Controls.Find("pnlResizeRightBottom", True).Single()
            ' Pressed at (2,2) and moved to (32,12), the bottom-right handle adds 30 to the width
            ' and 10 to the height. The location stays at (120,140).
            Invoke(part, "pnlResizeRightBottom_MouseDown", handle, New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
            Invoke(part, "pnlResizeRightBottom_MouseMove", handle, New MouseEventArgs(MouseButtons.Left, 0, 32, 12, 0))
            Invoke(part, "pnlResizeRightBottom_MouseUp", handle, New MouseEventArgs(MouseButtons.Left, 1, 32, 12, 0))
            Assert.Equal(New Size(size.Width + 30, size.Height + 10), part.Size)
            Assert.Equal(New Point(120, 140), part.Location)
        End Using
    End Sub

    <Fact>
    Public Sub TheDesignersUpMovesTheFocusedPartOnEachPressAndOkSavesThatOrder()
        ' the list editor's working copy, which the designer edits: parts P0, P1, P2 (listed P2, P1, P0)
        Dim temp As String = Path.Combine(GetFzPath(FzPathKind.VarFolder), "RAMDisk", "temp")
        Directory.CreateDirectory(temp)
        ' GetTempFileName, from CustomDialog.Common, gives the working-copy file name inside the
        ' RAMDisk temp folder made above.
        Dim file As String = Path.Combine(temp, CStr(GetType(CustomForm).Assembly.GetType("CustomDialog.Common").GetMethod("GetTempFileName").Invoke(Nothing, Nothing)))
        Dim s As New Serializer("CustomDialog", False)
        Dim page As String = "Dialog_D.Panel1.TabControl.DialogNormal"
        s.SetValue("Dialog_D", "DialogKind", GetType(Integer), 0)
        s.SetValue(page, "Name", GetType(String), "DialogNormal")
        ' P0, P1 and P2 are placed at y = 10, 50 and 90.
        For i As Integer = 0 To 2
            s.SetValue(page & ".P" & i, "TypeName", GetType(String), "CustomDialog.NumericBox")
            s.SetValue(page & ".P" & i, "Location", GetType(Point), New Point(10, 10 + 40 * i))
        Next
        s.Save(file)
        Using designer As New CustomDesignForm(New String() {}, -1, 0, "D", "D")
            designer.Show()
            Dim list As ListView = DirectCast(designer.Controls.Find("listItem", True).Single(), ListView)
            ' Item 2 is P0; each Up press moves the focused item one place, so two presses bring
            ' it from index 2 to 0.
            list.Items(2).Focused = True
            Invoke(designer, "btnUp_Click", designer, EventArgs.Empty)
            Invoke(designer, "btnUp_Click", designer, EventArgs.Empty)
            Assert.Equal(0, list.FocusedItem.Index)
            Invoke(designer, "btnOK_Click", designer, EventArgs.Empty)
        End Using
        Dim saved As New Serializer(file, "CustomDialog", False)
        Dim order(2) As Integer
        For i As Integer = 0 To 2
            ' Each part's saved ChildIndex goes to order(i) for part Pi.
            saved.GetValue(page & ".P" & i, "ChildIndex", GetType(Integer), order(i))
        Next
        ' the last part listed (P0) went to the top, the others keep their order
        Assert.Equal({0, 2, 1}, order)
    End Sub

    <Fact>
    Public Sub TheDesignersEvenSpacingLeavesASingleCheckedPartWhereItIs()
        Dim temp As String = Path.Combine(GetFzPath(FzPathKind.VarFolder), "RAMDisk", "temp")
        Directory.CreateDirectory(temp)
        Dim file As String = Path.Combine(temp, CStr(GetType(CustomForm).Assembly.GetType("CustomDialog.Common").GetMethod("GetTempFileName").Invoke(Nothing, Nothing)))
        Dim s As New Serializer("CustomDialog", False)
        Dim page As String = "Dialog_D.Panel1.TabControl.DialogNormal"
        s.SetValue("Dialog_D", "DialogKind", GetType(Integer), 0)
        s.SetValue(page, "Name", GetType(String), "DialogNormal")
        s.SetValue(page & ".P0", "TypeName", GetType(String), "CustomDialog.NumericBox")
        s.SetValue(page & ".P0", "Location", GetType(Point), New Point(30, 40))
        s.Save(file)
        Using designer As New CustomDesignForm(New String() {}, -1, 0, "D", "D")
            designer.Show()
            ' The only part is checked, so vertical and horizontal spacing have nothing to space
            ' it against, and it must keep (30,40).
            Find(Of ListView)(designer, "listItem").Items(0).Checked = True
            Invoke(designer, "btnOffsetV_Click", designer, EventArgs.Empty)
            Invoke(designer, "btnOffsetH_Click", designer, EventArgs.Empty)
            Assert.Equal(New Point(30, 40), Find(Of Control)(designer, "P0").Location)
        End Using
    End Sub

    <Fact>
    Public Sub APositionDialogOpensOnItsUnitAndWritesTheDataItNames()
        Dim s As New Serializer("CustomDialog", False)
        s.SetValue("Dialog_P", "DialogKind", GetType(Integer), DIALOG_TYPE.PositionSet)
        s.SetValue("Dialog_P", "DisplayTargetSceneNo", GetType(Integer), -1)
        s.SetValue("Dialog_P", "DisplayTargetUnitNo", GetType(Integer), 0)
        ' The ident is taken from the unit itself, so the saved target matches unit 0's item.
        s.SetValue("Dialog_P", "DisplayTargetUnitIdent", GetType(String), GetUnitItemIdent(0))
        s.SetValue("Dialog_P", "TargetPositionXDataNo", GetType(Integer), 1)
        s.SetValue("Dialog_P", "TargetPositionYDataNo", GetType(Integer), 0)
        s.Save(XmlPath)
        ' X is data number 1 per TargetPositionXDataNo, so 12.0 is the value the dialog must show
        ' as PositionX.
        SetUnitData(0, 1, 12.0)
        Using dialog As New SetPositionForm(XmlPath, "P")
            dialog.Show()
            ' stdSetPos is a non-public property read by reflection, and CallByName reads and sets
            ' PositionX late-bound on whatever it returns.
            Dim position As Object = dialog.GetType().GetProperty("stdSetPos", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog)
            ' It shows the unit's X, and closing writes the position set there.
            Assert.Equal(12.0, CDbl(CallByName(position, "PositionX", CallType.Get)))
            CallByName(position, "PositionX", CallType.Let, 56.0)
            Invoke(dialog, "btnClose_Click", dialog, EventArgs.Empty)
        End Using
        Dim x As Double
        GetUnitData(0, 1, x)
        Assert.Equal(56.0, x)
        Dim result As Object = Nothing
        GetDialogData("P", "DialogResult", result)
        ' Closing through btnClose publishes DialogResult 1 under the dialog ID P.
        Assert.Equal(1, CInt(result))
    End Sub

    <Fact>
    Public Sub TheListEditorKeepsWhereTheDialogWasMovedInThePreview()
        Using editor As New CustomListForm()
            editor.Show()
            editor.dialogKindIndex = 0
            Invoke(editor, "DialogAddProc", 0, Nothing)
            Invoke(editor, "RefreshList", False)
            editor.SelectedIndex = 0
            ' The handler is registered before the click so its timer can tick inside the loop
            ' that shows the preview. The move to (120,80) and the Close must happen before
            ' btnOK_Click saves.
            OnDialog(Of CustomForm)(Sub(f)
                                        f.Location = New Point(120, 80)
                                        f.Close()
                                    End Sub)
            Invoke(editor, "btnLocation_Click", editor, EventArgs.Empty)
            Invoke(editor, "btnOK_Click", editor, EventArgs.Empty)
        End Using
        Dim saved As New Serializer(XmlPath, "CustomDialog", False)
        Dim x As Integer, y As Integer
        saved.GetValue("Dialog_Dialog0", "LocationX", GetType(Integer), x)
        saved.GetValue("Dialog_Dialog0", "LocationY", GetType(Integer), y)
        ' The preview's final position is stored as LocationX and LocationY of the dialog's
        ' element.
        Assert.Equal({120, 80}, {x, y})
    End Sub

    <Fact>
    Public Sub ABinaryDialogWritesTheLevelsSetOnItsSlider()
        Dim s As New Serializer("CustomDialog", False)
        s.SetValue("Dialog_B", "DialogKind", GetType(Integer), DIALOG_TYPE.Binary)
        s.SetValue("Dialog_B", "DisplayTargetSceneNo", GetType(Integer), -1)
        s.SetValue("Dialog_B", "DisplayTargetUnitNo", GetType(Integer), 0)
        s.SetValue("Dialog_B", "DisplayTargetUnitIdent", GetType(String), GetUnitItemIdent(0))
        s.SetValue("Dialog_B", "BinUpperDataNo", GetType(Integer), 1)
        s.SetValue("Dialog_B", "BinLowerDataNo", GetType(Integer), 0)
        s.SetValue("Dialog_B", "BinReverseDataNo", GetType(Integer), 2)
        s.Save(XmlPath)
        ' Upper is data number 1 and lower is data number 0, per the BinUpperDataNo and
        ' BinLowerDataNo keys above.
        SetUnitData(0, 1, 200.0)
        SetUnitData(0, 0, 10.0)
        Using dialog As New SetBinaryForm(XmlPath, "B")
            dialog.Show()
            ' The upper level's slider moved to 150: both levels are written at once.
            Find(Of TrackBar)(dialog, "sldUpp").Value = 150
            Invoke(dialog, "btnClose_Click", dialog, EventArgs.Empty)
        End Using
        Dim upp As Double, low As Double
        GetUnitData(0, 1, upp)
        GetUnitData(0, 0, low)
        ' Upper takes the slider's 150; lower keeps its 10.0 even though the whole pair is
        ' written.
        Assert.Equal({150.0, 10.0}, {upp, low})
    End Sub

    <Fact>
    Public Sub TheDataPickersListFollowsASearchTypeSetAfterItsUnit()
        ' X can be set and read, Y only read: the plain search lists both, the settable one X alone.
        Dim xml As String = Path.Combine(GetCoreRAPath(), "CdlgPick_UnitData.xml")
        ' The file name is the view's name, CdlgPick, followed by _UnitData.xml.
        File.WriteAllText(xml, "<?xml version=""1.0"" encoding=""utf-8""?><Reference><UNITDATA>" &
                          "<X no=""0"" ident=""X"" setEnable=""1"" getEnable=""1"" /><Y no=""1"" ident=""Y"" setEnable=""0"" getEnable=""1"" />" &
                          "</UNITDATA></Reference>")
        Try
            Using view As New UnitDataControl.UnitDataListView("CdlgPick")
                ' Both X and Y are listed before any search type is set.
                Assert.Equal(2, view.ItemsInfo.Count)
                view.SearchType = UnitDataControl.UnitDataListView.SEARCH_TYPE.SETABLE
                ' With SETABLE only X is listed, the one entry whose setEnable is 1.
                Assert.Equal({"X"}, view.ItemsInfo.Select(Function(i) i.Ident))
            End Using
        Finally
            ' The file lies in the core folder, outside m_root, so it is deleted here whether or
            ' not the asserts pass.
            File.Delete(xml)
        End Try
    End Sub

    ''' <summary>A Classification and a ModelDictionary unit (11, 12) as a user adds them (no data of their own), and a dialog of each kind (C, M) on them.</summary>
    Private Sub WriteModelDialogs()
        ' Two scene sections, Unit11 and Unit12, each with only an @item line, joined by vbLf.
        Dim units As String = "[SceneGroup0.Scene0.Unit11]" & vbLf & "@item=Classification" & vbLf & "[SceneGroup0.Scene0.Unit12]" & vbLf & "@item=ModelDictionary" & vbLf
        Directory.CreateDirectory(Path.Combine(m_root, "path1"))
        ' The core SceneModel.ini is copied into m_root\path1 with the units inserted just before
        ' [SceneGroup0.Scene1], so they end Scene0's part of the file. If that marker is absent,
        ' Replace changes nothing and no units are added.
        File.WriteAllText(Path.Combine(m_root, "path1", "SceneModel.ini"), File.ReadAllText(Path.Combine(GetCoreRAPath(), "SceneModel.ini")).Replace("[SceneGroup0.Scene1]", units & "[SceneGroup0.Scene1]"))
        Dim s As New Serializer("CustomDialog", False)
        s.SetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), 2)
        For Each d In {Tuple.Create("C", DIALOG_TYPE.ClassificationModel, 11), Tuple.Create("M", DIALOG_TYPE.DictionaryModel, 12)}
            ' The minus binds tighter than &, so units 11 and 12 give list entries Dialog0 and
            ' Dialog1.
            s.SetValue("DialogSetting.DialogList", "Dialog" & d.Item3 - 11, GetType(String), "Dialog_" & d.Item1)
            s.SetValue("Dialog_" & d.Item1, "DialogID", GetType(String), d.Item1)
            s.SetValue("Dialog_" & d.Item1, "DialogKind", GetType(Integer), CInt(d.Item2))
            s.SetValue("Dialog_" & d.Item1, "DisplayTargetSceneNo", GetType(Integer), -1)
            s.SetValue("Dialog_" & d.Item1, "DisplayTargetUnitNo", GetType(Integer), d.Item3)
        Next
        s.Save(XmlPath)
    End Sub

    <Fact>
    Public Sub TheModelDialogsRegisterTheModelDrawnOnTheirImageWindowAndDeleteIt()
        WriteModelDialogs()
        ' Both model dialogs go through the same steps, each opened on its own unit from
        ' WriteModelDialogs.
        For Each dialog As Form In {DirectCast(New ClassificationModelForm(XmlPath, "C"), Form), New ModelDictionaryForm(XmlPath, "M")}
            Using dialog
                dialog.Show()
                ' Regist shows the image window where the dialog has it on the screen; a rectangle is
                ' added on it and OK keeps it.
                Invoke(dialog, "btnInsert_Click", dialog, EventArgs.Empty)
                Dim image As Control = Find(Of Control)(dialog, "imgMain")
                dialog.Location = New Point(100, 50)
                Application.DoEvents()
                ' After the move and the pumped messages, the image window's screen origin must
                ' equal the spot its location maps to on the dialog.
                Assert.Equal(dialog.PointToScreen(image.Location), image.PointToScreen(Point.Empty))
                Dim figures As FZ_CustomControl.FigureSetControl = Find(Of FZ_CustomControl.FigureSetControl)(dialog, "figsetSetting")
                ' The first control in the figure setter's single FlowLayoutPanel is clicked as
                ' the rectangle kind.
                Dim rectangle As Control = figures.Controls.OfType(Of FlowLayoutPanel)().Single().Controls(0)
                Invoke(figures, "kind_Click", rectangle, EventArgs.Empty)
                figures.SwitchEditMode()
                ' The unit keeps the rectangle as model 0, which the lists show registered at its centre.
                Dim kind As Integer, figure() As Integer = Nothing
                ' A return of 0 means model 0 of unit 11 or 12, picked by dialog type, was read
                ' into kind and figure.
                Assert.Equal(0, GetUnitFigure(If(TypeOf dialog Is ClassificationModelForm, 11, 12), 0, kind, figure))
                Assert.Equal(1, figure(0) >> 16)
                Dim models As ListView = Find(Of ListView)(dialog, "listModel")
                ' The centre text rounds the means with CInt. For example, figure(2..5) = 10, 20,
                ' 30, 41 gives (20,31/2) → "(20,30)", since 30.5 rounds to even.
                Assert.Equal(String.Format("({0},{1})", CInt((figure(2) + figure(4)) / 2), CInt((figure(3) + figure(5)) / 2)), models.Items(0).SubItems(1).Text)
                Assert.Equal("1", Find(Of ListView)(dialog, "listIndex").Items(0).SubItems(1).Text)
                Assert.True(Find(Of Control)(dialog, "btnDelete").Enabled)
                Invoke(dialog, "btnDelete_Click", dialog, EventArgs.Empty)
                ' Deleting the model clears its centre text and sets the entry's count back to
                ' "0".
                Assert.Equal("", models.Items(0).SubItems(1).Text)
                Assert.Equal("0", Find(Of ListView)(dialog, "listIndex").Items(0).SubItems(1).Text)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub TheClassificationDialogTellsTheUnitTheInPageSlotOfTheEntryClicked()
        WriteModelDialogs()
        Using dialog As New ClassificationModelForm(XmlPath, "C")
            dialog.Show()
            ' A click on entry 1 (model 0): the unit's slot is the entry in its page times 100 plus the model.
            Dim entries As ListView = Find(Of ListView)(dialog, "listIndex")
            entries.Focus()
            ' Focus and selection are both set on entry 1, and the slot check below follows from
            ' that.
            entries.Items(1).Focused = True
            entries.Items(1).Selected = True
            Dim slot As Double
            GetUnitData(11, "indexNoInPage", slot)
            ' Entry 1 of the page with model 0 gives 1 × 100 + 0 = 100.
            Assert.Equal(100.0, slot)
        End Using
    End Sub

    <Fact>
    Public Sub TheModelDialogsOfTheListEditorsPreviewPublishTheirWindowUnderTheirId()
        WriteModelDialogs()
        For Each dialog As Form In {DirectCast(New ClassificationModelForm(-1, 11, "", "C", "C"), Form), New ModelDictionaryForm(-1, 12, "", Nothing, "M", "M")}
            Using dialog
                dialog.Show()
                Dim handle As Object = Nothing
                ' The preview dialogs are looked up under their window text. A return of 0 means
                ' _handle was published.
                Assert.Equal(0, GetDialogData(dialog.Text, "_handle", handle))
                ' The published value is the window handle formatted as a decimal string.
                Assert.Equal(dialog.Handle.ToString(), CStr(handle))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub DialogStartOpensTheModelDialogsOnNewUnits()
        WriteModelDialogs()
        Dim shown As New List(Of String)
        For Each id As String In {"C", "M"}
            RunProgram(Sub(f)
                           shown.Add(f.GetType().Name)
                           f.Close()
                       End Sub, "DialogStart", "ID=" & id)
        Next
        ' One DialogStart run per ID, each showing one form, recorded in run order.
        Assert.Equal({"ClassificationModelForm", "ModelDictionaryForm"}, shown)
    End Sub

End Class
