Imports FZ_CustomControl
Imports FZ_PanDA

''' <summary>
''' The layouts of the main window: the layout manager of the window menu, and layout edit mode
''' with its layout menu, each chosen as a user would, on a controller of its own.
''' </summary>
Public Class LayoutTests

    ''' <summary>Selects row n of the layout manager's list and presses its button.</summary>
    Private Shared Function Row(ByVal n As Integer, ByVal button As String) As Action(Of LayoutManagerForm)
        ' Clearing first makes row n the only selected item, so the button acts on that row alone;
        ' an index past the list's end throws before any button is pressed.
        Return Sub(f)
                   Dim list As ListView = Find(Of ListView)(f, "lstMain")
                   list.SelectedItems.Clear()
                   list.Items(n).Selected = True
                   Press(f, button)
               End Sub
    End Function

    ''' <summary>Chooses file in the explorer's RAMDisk folder, noting its path in chosen.</summary>
    Private Shared Function Choose(ByVal file As String, ByVal chosen As List(Of String)) As Action(Of FileExplorer)
        Return Sub(f)
                   Dim tree As TreeView = Find(Of TreeView)(f, "treeFolder")
                   ' First throws if no top-level node is titled RAMDisk. The folder is read only
                   ' after this selection, so the noted path is built from the folder the explorer
                   ' has selected at that point.
                   tree.SelectedNode = tree.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "RAMDisk")
                   ' Each call appends, so the list keeps one path per file dialog in the order
                   ' they were answered; the tests read only the first.
                   chosen.Add(Path.Combine(f.SelectedFolder, file))
                   ' The file-name box is set through late binding on Object, so a control without
                   ' a TextString property fails at run time rather than at compile time.
                   CObj(Find(Of Control)(f, "skFile")).TextString = file
                   Press(Find(Of Control)(f, "btnOK"))
               End Sub
    End Function

    Private Shared Function Stored(ByVal layout As Integer) As String
        ' Reads keys LayoutSetting{layout}_0 through _99 and joins their values with "|". For
        ' example, 100 empty values give 99 bars and nothing else, and that is what the clear
        ' check in the first test compares against.
        Return String.Join("|", Enumerable.Range(0, 100).Select(Function(i) SystemData("PanDA", "LayoutSetting" & layout & "_" & i)))
    End Function

    <Fact>
    Public Sub LayoutManagerSetsPropertiesCopiesSavesClearsLoadsAndTakesGalleryLayouts()
        WithNewController(
            Sub(root)
                Directory.CreateDirectory(root & "LayoutGallery")
                Dim chosen As New List(Of String)
                WithMainWindow(
                    Sub(main)
                        ' Layout 0 is captured before any step runs, so the copy, save, clear and
                        ' load round trip in slot 3 can later be compared against it.
                        Dim first As String = Stored(0)
                        ' The steps run in queue order. Row 2 is renamed, row 0 is copied and
                        ' pasted over row 3 with the overwrite question answered Yes, row 3 is
                        ' saved to three.lod and then cleared (Yes again), the file is loaded back
                        ' into row 3, and row 4 takes the gallery file.
                        Command(main, "BeginLayoutManagerToolStripMenuItem", New DialogSteps() _
                            .Add(Row(2, "btnProperty")) _
                            .Add(Of LayoutPropertyForm)(
                                Sub(f)
                                    f.LayoutName = "Line check"
                                    CType(f.AcceptButton, Button).PerformClick()
                                End Sub) _
                            .Add(Of LayoutManagerForm)(
                                Sub(f)
                                    ' The list shows the row index before the title. The stored
                                    ' Layout2_Title checked after the dialog closes holds "Line
                                    ' check" without the "2." prefix.
                                    Assert.Equal("2.Line check", Find(Of ListView)(f, "lstMain").Items(2).SubItems(0).Text)
                                    Row(0, "btnCopy")(f)
                                    Row(3, "btnPaste")(f)
                                End Sub) _
                            .Add(Of MessageDialog)(Answer(DialogResult.Yes)) _
                            .Add(Row(3, "btnSave")) _
                            .Add(Choose("three.lod", chosen)) _
                            .Add(Row(3, "btnClear")) _
                            .Add(Of MessageDialog)(Answer(DialogResult.Yes)) _
                            .Add(Of LayoutManagerForm)(
                                Sub(f)
                                    ' After the clear, all 100 setting values of layout 3 read
                                    ' back empty.
                                    Assert.Equal(New String("|"c, 99), Stored(3))
                                    ' On failure, the message lists every file under the test
                                    ' root, so it shows where the save actually went.
                                    Assert.True(File.Exists(chosen(0)), chosen(0) & " " & String.Join(",", Directory.GetFiles(root, "*", SearchOption.AllDirectories)))
                                    ' The saved file is copied into LayoutGallery, so the gallery
                                    ' picker later in the queue can offer it.
                                    File.Copy(chosen(0), root & "LayoutGallery/three.lod")
                                    Row(3, "btnLoad")(f)
                                End Sub) _
                            .Add(Choose("three.lod", chosen)) _
                            .Add(Row(4, "btnGallery")) _
                            .Add(Of LayoutGallerySelectForm)(
                                Sub(f)
                                    Find(Of ListBox)(f, "lstGallery").SelectedItem = "three.lod"
                                    CType(f.AcceptButton, Button).PerformClick()
                                End Sub) _
                            .Add(Of LayoutManagerForm)(Sub(f) Press(Find(Of Control)(f, "btnClose"))))
                        Assert.Equal("Line check", SystemData("PanDA", "Layout2_Title"))
                        ' Layout 3 matches the snapshot of layout 0 only if the paste, the save to
                        ' file and the load from that file each carried every value through.
                        Assert.Equal(first, Stored(3))
                        Assert.Equal("three.lod", SystemData("PanDA", "Layout4_Gallery"))
                        ' three.lod was saved from row 3 while it held a copy of row 0, so the
                        ' first setting read through layout 4's gallery must equal layout 0's
                        ' first stored value.
                        Assert.Equal(first.Split("|"c)(0), New LayoutSetting(4).GetLayoutDataStr("LayoutSetting_0", ""))
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub EditModeAddsAndDeletesWindowsAndEndingItStoresTheLayout()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        ' The Edit button on row 0 enters layout edit mode for layout 0. The
                        ' checks that follow expect the layout menu to be shown and the tool menu
                        ' disabled while editing.
                        Command(main, "BeginLayoutManagerToolStripMenuItem", New DialogSteps().Add(Row(0, "btnEdit")))
                        Dim layoutMenu As ToolStripMenuItem = MenuItem(main, "MenuLayoutToolStripMenuItem")
                        Assert.True(layoutMenu.Visible)
                        Assert.False(MenuItem(main, "ToolToolStripMenuItem").Enabled)
                        ' Opening and closing the drop-down runs the menu's opening handling, as a
                        ' user's click would, before any of its items are used.
                        layoutMenu.ShowDropDown()
                        layoutMenu.HideDropDown()
                        Command(main, "MenuAddMDIWindowToolStripMenuItem", New DialogSteps().Add(Of AddMDIWindowForm)(
                            Sub(f)
                                ' The list entry has a leading colon before the type name. The
                                ' selection is made by that exact text.
                                Find(Of ListBox)(f, "lstWindow").SelectedItem = ":FZ_PanDA.LabelWindow"
                                CType(f.AcceptButton, Button).PerformClick()
                            End Sub))
                        Assert.True(CType(main.LayoutPanels("LabelWindow"), Control).Visible)
                        layoutMenu.ShowDropDown()
                        layoutMenu.HideDropDown()
                        Dim windows As ToolStripMenuItem = MenuItem(main, "MenuMDIWindowListToolStripMenuItem")
                        ' Choosing TextWindow from the window list picks it as the target for the
                        ' following delete.
                        windows.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = "TextWindow").PerformClick()
                        layoutMenu.ShowDropDown()
                        layoutMenu.HideDropDown()
                        MenuItem(main, "MenuLayoutDeleteWindowToolStripMenuItem").PerformClick()
                        Assert.False(CType(main.LayoutPanels("TextWindow"), Control).Visible, "deleted")
                        ' Ending edit mode shows the layout manager, which is closed. Only after
                        ' that is the layout written, and the menu hides.
                        Command(main, "MenuEndLayoutSettingToolStripMenuItem", New DialogSteps().Add(Of LayoutManagerForm)(Sub(f) Press(Find(Of Control)(f, "btnClose"))))
                        Assert.False(layoutMenu.Visible, "ended")
                        ' The stored layout now names the added label window and no longer names
                        ' the deleted text window.
                        Assert.Contains("FZ_PanDA.LabelWindow", Stored(0))
                        Assert.DoesNotContain("FZ_PanDA.TextWindow", Stored(0))
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub EditModeAClickOnAWindowsTitleBarPicksItForDelete()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        Command(main, "BeginLayoutManagerToolStripMenuItem", New DialogSteps().Add(Row(0, "btnEdit")))
                        Dim judge As Control = CType(main.LayoutPanels("JudgeWindow"), Control)
                        Dim text As Control = CType(main.LayoutPanels("TextWindow"), Control)
                        ' Moving the judge window makes it the picked window first. The title-bar
                        ' click that follows must then replace that pick.
                        judge.Left += 16
                        ' a click on the text window's title bar, as Mono hands it to the window
                        For Each msg As Integer In {&HA1, &HA2}
                            ' The button-down and button-up messages go straight to the text
                            ' window, with 2 as the parameter each time, instead of through real
                            ' mouse input.
                            Deliver(text, msg, 2)
                        Next
                        Dim layoutMenu As ToolStripMenuItem = MenuItem(main, "MenuLayoutToolStripMenuItem")
                        layoutMenu.ShowDropDown()
                        layoutMenu.HideDropDown()
                        MenuItem(main, "MenuLayoutDeleteWindowToolStripMenuItem").PerformClick()
                        Assert.False(text.Visible)
                        ' Delete removes the window clicked last, not the window moved earlier.
                        Assert.True(judge.Visible)
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub EditModeTheRightClickMenusDeleteRemovesTheWindowItWasOpenedOn()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        Command(main, "BeginLayoutManagerToolStripMenuItem", New DialogSteps().Add(Row(0, "btnEdit")))
                        Dim judge As Control = CType(main.LayoutPanels("JudgeWindow"), Control)
                        Dim measure As Control = CType(main.LayoutPanels("MeasureWindow"), Control)
                        judge.Left += 16    ' picks the judge window
                        ' a right click in the measure window, then a click on the menu's Delete, as Mono hands them over
                        Deliver(measure, &H204, 0, New Drawing.Point(10, 10))
                        Deliver(measure, &H205, 0, New Drawing.Point(10, 10))
                        Deliver(measure, &H7B, 0, measure.PointToScreen(New Drawing.Point(10, 10)))
                        Dim menu As ContextMenuStrip = measure.ContextMenuStrip
                        Dim delete As ToolStripItem = menu.Items("MenuLayoutDeleteWindowToolStripMenuItem")
                        Assert.True(delete.Visible AndAlso delete.Enabled)
                        ' The press point is the middle of the item's bounds, using integer
                        ' division. For example, bounds at X 2, Y 20, width 100 and height 22 give
                        ' the point (52, 31).
                        Dim center As New Drawing.Point(delete.Bounds.X + delete.Bounds.Width \ 2, delete.Bounds.Y + delete.Bounds.Height \ 2)
                        ' A move, a left press and a left release at that point act as one click
                        ' on Delete in the menu's own coordinates, instead of calling
                        ' PerformClick.
                        Deliver(menu, &H200, 0, center)
                        Deliver(menu, &H201, 0, center)
                        Deliver(menu, &H202, 0, center)
                        ' The menu removes the window it was opened on, even though moving the
                        ' judge window had picked that window before.
                        Assert.False(measure.Visible)
                        Assert.True(judge.Visible)
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub EditModeWindowSettingsAreStoredWithTheLayout()
        WithNewController(
            Sub(root)
                WithMainWindow(
                    Sub(main)
                        Command(main, "BeginLayoutManagerToolStripMenuItem", New DialogSteps().Add(Row(0, "btnEdit")))
                        Dim layoutMenu As ToolStripMenuItem = MenuItem(main, "MenuLayoutToolStripMenuItem")
                        layoutMenu.ShowDropDown()
                        layoutMenu.HideDropDown()
                        ' Each item is clicked once, which toggles the no-title-bar, lock and
                        ' control-box settings of the main window.
                        For Each name As String In {"MenuLayoutNoTitleBarToolStripMenuItem", "MenuLayoutLockToolStripMenuItem", "MenuLayoutControlBoxToolStripMenuItem"}
                            MenuItem(main, name).PerformClick()
                        Next
                        Command(main, "MenuLayoutSettingToolStripMenuItem", New DialogSteps().Add(Of LayoutSettingForm)(
                            Sub(f)
                                Find(Of CheckBox)(f, "chkSnapToGrid").Checked = True
                                Find(Of NumericUpDown)(f, "numGridSize").Value = 16
                                CType(f.AcceptButton, Button).PerformClick()
                            End Sub))
                        MenuItem(main, "MenuLayoutMenuVisibleToolStripMenuItem").PerformClick()
                        Assert.False(main.MainMenuStrip.Visible)
                        Assert.True(main.Locked AndAlso main.NoTitleBar)
                        ' The grid size and snap choice are written to system data when the dialog
                        ' is accepted, before edit mode ends.
                        Assert.Equal({"16", "True"}, {SystemData("PanDA", "MainWnd_GridSize"), SystemData("PanDA", "MainWnd_SnapToGrid")})
                        Command(main, "MenuEndLayoutSettingToolStripMenuItem", New DialogSteps().Add(Of LayoutManagerForm)(Sub(f) Press(Find(Of Control)(f, "btnClose"))))
                        ' The stored settings are split on backslashes. Zero-based field 4 of the
                        ' window setting must read False.
                        Assert.Equal("False", SystemData("PanDA", "Layout0_WindowSetting").Split("\"c)(4))
                        ' Every client-setting field from index 4 onward must be True, and there
                        ' must be exactly two of them.
                        Assert.Equal({"True", "True"}, SystemData("PanDA", "Layout0_ClientSetting").Split("\"c).Skip(4).ToArray())
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub ASlotEightLayoutThatUsesAGalleryIsSavedAndLoadedBack()
        WithNewController(
            Sub(root)
                Directory.CreateDirectory(root & "LayoutGallery")
                ' Each static layout call returns 0 on success. Slot 8 is first saved as a gallery
                ' file and then pointed at that gallery.
                Assert.Equal(0, LayoutSetting.SaveLayoutSettingData(8, root & "LayoutGallery/eight.lod"))
                Assert.Equal(0, LayoutSetting.SetLayoutGallery(8, "eight.lod"))
                ' Slot 8 is saved again with its gallery set, then the gallery is cleared. The
                ' later load can restore the gallery name only from saved.lod itself.
                Assert.Equal(0, LayoutSetting.SaveLayoutSettingData(8, root & "saved.lod"))
                Assert.Equal(0, LayoutSetting.ClearLayoutGallery(8))
                Assert.Equal(0, LayoutSetting.LoadLayoutSettingData(root & "saved.lod", 8))
                Assert.Equal("eight.lod", SystemData("PanDA", "Layout8_Gallery"))
            End Sub)
    End Sub

End Class
