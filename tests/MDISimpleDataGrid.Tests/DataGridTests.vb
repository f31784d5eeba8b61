Imports System.Drawing
Imports FZ_CustomControl
Imports FZ_PanDA
Imports MDI_SimpleDataGrid
Imports Base = FZ_FormBase.FZ_FormBase
Imports PanDA = FZ_PanDAForm.FZ_PanDAForm

''' <summary>The data grid window and its settings dialog as the main window opens them.</summary>
Public Class DataGridTests

    ''' <summary>
    ''' The pair is what AddWindow loads. In the layout test it is also joined with a comma into
    ''' window.Tag, and getLayoutData is then expected to give both parts back.
    ''' </summary>
    Private Const DLL As String = "MDI_SimpleDataGrid.dll"
    Private Const TYPE_NAME As String = "MDI_SimpleDataGrid.SimpleDataGrid"

    ''' <summary>
    ''' Every check of the displayed cells looks the grid up by its designer name. This lets a
    ''' window rebuilt from a saved layout be read the same way as the first one.
    ''' </summary>
    Private Shared Function Grid(ByVal window As Control) As DataGridView
        Return Find(Of DataGridView)(window, "DataGridView1")
    End Function

    ''' <summary>In the settings dialog: a 3 x 1 grid, cell 0 the fixed text "Count" in bold red, centred; cell 1 the variable SC.TOTAL_COUNT& with the format "{0} pcs".</summary>
    Private Shared Sub SetUpTwoCells(ByVal d As SimpleDataGrid_setting)
        ' Cell properties go to whichever cell is current, so CurrentCell is moved before each
        ' cell's text, colour, font, alignment and type are given. Cell (1, 0) is left current at
        ' the end, so the sample preview read afterwards shows that cell.
        Dim cells As DataGridView = Find(Of DataGridView)(d, "dgvMain")
        ' the column count's up button, twice
        Dim columns As ValueSetControl = Find(Of ValueSetControl)(d, "valColumnCount")
        columns.Value = 3
        ' OnValueChanged is called after Value is set, which runs the handler the up button would
        ' run. The first test needs the three columns it checks, and cell (2, 0) must exist for
        ' the paste.
        columns.OnValueChanged(EventArgs.Empty)
        cells.CurrentCell = cells(0, 0)
        Find(Of SoftKeyboard)(d, "skdCellDataText").TextString = "Count"
        ' R of the text colour typed in and entered
        Dim red As TextBox = FindAll(Of TextBox)(Find(Of Control)(Find(Of ColorSetControl)(d, "colorCellForeColor"), "numR"))(0)
        red.Text = "255"
        PressEnter(red)
        Find(Of CheckBoxEx)(d, "cbFontStyleBold").Checked = True
        ' Index 4 is the entry that the first test reads back as
        ' DataGridViewContentAlignment.MiddleCenter.
        Find(Of ComboBox)(d, "cboxCellAlign").SelectedIndex = 4
        cells.CurrentCell = cells(1, 0)
        ' Data type index 1 makes cell 1 a variable cell. With the format "{0} pcs" and the
        ' counter at 0 it shows "0 pcs" in the preview and in the window.
        Find(Of ComboBox)(d, "cboxCellDataType").SelectedIndex = 1
        Find(Of VariableManager.Control.VariableSet)(d, "valCellDataVariable").Variable = "SC.TOTAL_COUNT&"
        Find(Of SoftKeyboard)(d, "skbCellFormat").TextString = "{0} pcs"
    End Sub

    <Fact>
    Public Sub SettingsDialogSetsTheCellsAndVariableCellsFollowTheMeasurement()
        ' Each test runs against an empty FZ_DATA_ROOT folder that is deleted afterwards, so
        ' system data saved in one test is not seen by another.
        InNewDataRoot(
            Sub()
                ' Measurement is stopped before the window opens, so SC.TOTAL_COUNT& stays at the
                ' 0 the preview and first grid check expect until the two explicit Measure calls
                ' below.
                PanDA.MeasureStop()
                Dim window As FZ_PanDA_MDIBase = AddWindow(DLL, TYPE_NAME, "GetDefault")
                Try
                    Dim preview As String = ""
                    Dim copied As String = ""
                    ' cleared starts as "?" rather than "", so the later equality with "" passes
                    ' only if the handler really read the cleared cell.
                    Dim cleared As String = "?"
                    ' The handler is given before ShowSettingForm shows the dialog. It ends with
                    ' btnOK, and the assert on ShowSettingForm's result expects True.
                    OnDialog(Of SimpleDataGrid_setting)(
                        Sub(d)
                            SetUpTwoCells(d)
                            Dim cells As DataGridView = Find(Of DataGridView)(d, "dgvMain")
                            Dim tools As ToolStrip = Find(Of ToolStrip)(d, "ToolStrip1")
                            ' Cell (1, 0), the variable cell, is still current here, so the sample
                            ' cell shows its formatted value.
                            preview = CStr(Find(Of DataGridView)(d, "dgvSampleCell")(0, 0).Value)
                            ' copy cell 0 to cell 2, then clear cell 2
                            cells.CurrentCell = cells(0, 0)
                            tools.Items("btnCopy").PerformClick()
                            cells.CurrentCell = cells(2, 0)
                            tools.Items("btnPaste").PerformClick()
                            copied = CStr(cells(2, 0).Value)
                            ' After Copy from cell 0 and Paste to cell 2, cell 2 holds "Count".
                            ' Clear then empties it again, so the window ends with a third column
                            ' that is empty.
                            tools.Items("btnClear").PerformClick()
                            cleared = CStr(cells(2, 0).Value)
                            Click(Find(Of Button)(d, "btnOK"))
                        End Sub)
                    Assert.True(window.ShowSettingForm())

                    Assert.Equal("0 pcs", preview)
                    Assert.Equal("Count", copied)
                    Assert.Equal("", cleared)
                    Dim shown As DataGridView = Grid(window)
                    Assert.Equal(3, shown.ColumnCount)
                    Assert.Equal("Count", shown(0, 0).Value)
                    ' The colours are compared as ARGB integers because Color equality also
                    ' compares how a colour was made (named or from ARGB), not only its channels.
                    Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb(), shown(0, 0).Style.ForeColor.ToArgb())
                    Assert.True(shown(0, 0).Style.Font.Bold)
                    Assert.Equal(DataGridViewContentAlignment.MiddleCenter, shown(0, 0).Style.Alignment)
                    Assert.Equal("0 pcs", shown(1, 0).Value)

                    ' Two NoWait measurements raise the counter from 0 to 2, and MeasureDispProc
                    ' refreshes the window from the variable. Cell 1 then reads 2 formatted as "2
                    ' pcs".
                    PanDA.Measure(FZ_PanDAForm.FZ_PanDAForm.MeasureWait.NoWait)
                    PanDA.Measure(FZ_PanDAForm.FZ_PanDAForm.MeasureWait.NoWait)
                    window.MeasureDispProc()
                    Assert.Equal("2 pcs", shown(1, 0).Value)
                Finally
                    ' Closing and disposing the host form made by AddWindow also disposes the
                    ' window it holds. Doing it in Finally keeps a failed assert from leaving the
                    ' form open.
                    Shell.Close(window)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsSurviveSavingAndLoadingTheLayout()
        InNewDataRoot(
            Sub()
                Dim window As FZ_PanDA_MDIBase = AddWindow(DLL, TYPE_NAME, "GetDefault")
                Dim saved As String
                Try
                    OnDialog(Of SimpleDataGrid_setting)(
                        Sub(d)
                            SetUpTwoCells(d)
                            Click(Find(Of Button)(d, "btnOK"))
                        End Sub)
                    window.ShowSettingForm()
                    ' AddWindow leaves Tag unset, so the "dll,type" text is given before the
                    ' layout data is made from the window.
                    window.Tag = DLL & "," & TYPE_NAME
                    saved = MainWindow.MakeLayoutSettingData(window)
                Finally
                    Shell.Close(window)
                End Try
                ' The layout text goes through SaveSystemData and LoadSystemData, each expected to
                ' return 0, so the entry read back comes from the saved data rather than from
                ' memory.
                Base.SetSystemData("PanDA", "LayoutSetting3_0", saved)
                Assert.Equal(0, PanDA.SaveSystemData())
                Dim ownFile As String = ""
                Assert.Equal(0, PanDA.LoadSystemData(ownFile))

                Dim asm As String = "", name As String = "", setting As String = ""
                Dim x, y, w, h As Integer
                ' Layout 3, entry 0 is the key written above ("LayoutSetting3_0"). Assembly, type,
                ' bounds and setting come back through ByRef arguments.
                MainWindow.getLayoutData(3, 0, asm, name, x, y, w, h, setting)
                Assert.Equal({DLL, TYPE_NAME}, {asm, name})
                Dim reloaded As FZ_PanDA_MDIBase = AddWindow(asm, name, setting)
                Try
                    ' Without the copy steps, cell 2 was never given text. The reloaded window is
                    ' expected to show "Count", "0 pcs" and an empty third cell.
                    Assert.Equal({"Count", "0 pcs", ""}, Enumerable.Range(0, 3).Select(Function(c) CStr(Grid(reloaded)(c, 0).Value)).ToArray())
                    Assert.True(Grid(reloaded)(0, 0).Style.Font.Bold)
                Finally
                    Shell.Close(reloaded)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub CopyingTheWindowAddsSimpleDataGrid_1()
        InNewDataRoot(
            Sub()
                ' Both entries are written before MainWindow is made, so it opens with one
                ' SimpleDataGrid. Its "\"-separated fields give assembly, type, x 10, y 20, width
                ' 300, height 100 and the default setting, in getLayoutData's order.
                Base.SetSystemData("PanDA", "Layout0_WindowSetting", "0\0\1024\768\True")
                Base.SetSystemData("PanDA", "LayoutSetting0_0", DLL & "\" & TYPE_NAME & "\10\20\300\100\GetDefault")
                Dim main As New MainWindow()
                Try
                    main.Show()
                    Application.DoEvents()
                    PanDA.MeasureStop()
                    Dim window As FZ_PanDA_MDIBase = CType(main.LayoutPanels("SimpleDataGrid"), FZ_PanDA_MDIBase)
                    ' CopyMDIWindow is expected to return 0. The copy is then found under the
                    ' original's name with "_1" appended, and its type's full name ends the same
                    ' way.
                    Assert.Equal(0, window.CopyMDIWindow())

                    Dim copy As FZ_PanDA_MDIBase = CType(main.LayoutPanels("SimpleDataGrid_1"), FZ_PanDA_MDIBase)
                    Assert.Equal("MDI_SimpleDataGrid.SimpleDataGrid_1", copy.GetType().FullName)
                    Assert.True(copy.Visible)
                    ' The copy sits at (40, 50), 30 pixels right of and below the original's (10,
                    ' 20), and carries the same SettingData.
                    Assert.Equal(New Point(40, 50), copy.Location)
                    Assert.Equal(window.SettingData, copy.SettingData)
                Finally
                    main.Close()
                    main.Dispose()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub AWindowWhoseLayoutEntryHasNoSettingsOpensAndIsSetUpThroughItsDialog()
        InNewDataRoot(
            Sub()
                ' AddWindow replaces only "GetDefault", so the empty string reaches SettingData as
                ' is and the window starts with no settings.
                Dim window As FZ_PanDA_MDIBase = AddWindow(DLL, TYPE_NAME, "")
                Try
                    ' rows starts at -1, so the check against 1 also proves the handler ran. Even
                    ' without settings, the dialog's grid has one row.
                    Dim rows As Integer = -1
                    OnDialog(Of SimpleDataGrid_setting)(
                        Sub(d)
                            rows = Find(Of DataGridView)(d, "dgvMain").RowCount
                            SetUpTwoCells(d)
                            Click(Find(Of Button)(d, "btnOK"))
                        End Sub)
                    Assert.True(window.ShowSettingForm())

                    Assert.Equal(1, rows)
                    Assert.Equal(3, Grid(window).ColumnCount)
                    Assert.Equal("Count", Grid(window)(0, 0).Value)
                Finally
                    Shell.Close(window)
                End Try
            End Sub)
    End Sub

End Class
