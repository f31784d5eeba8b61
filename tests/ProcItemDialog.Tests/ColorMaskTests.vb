Imports System.Reflection

''' <summary>
''' The colour extraction and mask units of scene 2 of the stand-in's scene model, set up through
''' the unit setting dialog: the colour extraction and mask editor tool windows of their basic
''' page, and the colour extraction and colour dialogs of the colour unit's parameter page.
''' </summary>
Public Class ColorMaskTests
    Inherits OnScene

    ''' <summary>
    ''' These are unit numbers within the scene selected by MyBase.New(0, 2). Every Datum, SetDatum
    ''' and Edit call in this class uses them.
    ''' </summary>
    Private Const COLOR_UNIT As Integer = 0
    Private Const MASK_UNIT As Integer = 1

    Public Sub New()
        MyBase.New(0, 2)
    End Sub

    ''' <summary>Works the unit's setting dialog.</summary>
    Private Shared Sub EditUnit(ByVal unitNo As Integer, ByVal result As DialogResult, ByVal change As Action(Of ProcItemDialog.ProcItemSettingDialog))
        ' Edit's own form argument f is not used. The dialog handed to change is the first
        ' ProcItemSettingDialog in Application.OpenForms.
        Edit(unitNo, result, Sub(f) change(Application.OpenForms.OfType(Of ProcItemDialog.ProcItemSettingDialog)().First()))
    End Sub

    ''' <summary>Opens the first tool window of the basic page from its menu; the window's form.</summary>
    Private Shared Function ShowToolWindow(ByVal dialog As ProcItemDialog.ProcItemSettingDialog) As Form
        ' The tool window opens from the first item of the basic page's menu. The item's Tag holds
        ' the window's form, so it is read only after PerformClick.
        Dim item As ToolStripItem = FindControl(Of MenuStrip)(dialog.Pages(0)).Items(0)
        item.PerformClick()
        Return DirectCast(item.Tag, Form)
    End Function

    ''' <summary>Clicks the value button of the parameter page's row (the page's handler); the dialog it opens gets the action, then its OK.</summary>
    Private Shared Sub SetParameter(Of T As Form)(ByVal dialog As ProcItemDialog.ProcItemSettingDialog, ByVal row As Integer, ByVal action As Action(Of T))
        ' Tab index 1 shows the parameter page before its dgvInput grid is used. ClickCell opens
        ' the row's value dialog, and the handler clicks its btnOk after the action. Whether the
        ' unit keeps the value is decided by the outer OK or Cancel.
        FindControl(Of TabControl)(dialog).SelectedIndex = 1
        ClickCell(Of T)(DirectCast(Named(dialog, "dgvInput"), DataGridView), "colInputValueSet", row, Sub(shown)
                                                                                                          action(shown)
                                                                                                          Click(Named(shown, "btnOk"))
                                                                                                      End Sub)
    End Sub

    <Fact>
    Public Sub ColorExtractWindowSetsTheRange()
        ' NaN never equals a number, so an assert on shown fails if the handler never ran.
        Dim shown As Double = Double.NaN
        EditUnit(COLOR_UNIT, DialogResult.OK, Sub(d)
                                                      Dim window As Form = ShowToolWindow(d)
                                                      ' The upper hue is read before typing. The first
                                                      ' assert therefore checks what the window loaded
                                                      ' from the unit (359), and the second what OK wrote
                                                      ' (200).
                                                      shown = Named(window, "clrMain").H_Upp
                                                      TypeIn(Named(window, "limH_Upp"), 200)
                                                  End Sub)
        Assert.Equal(359, shown)
        Assert.Equal(200, Datum(COLOR_UNIT, "upperH0"))
        ' The Cancel run types 100, but upperH0 is expected to stay at the 200 written by the OK
        ' run.
        EditUnit(COLOR_UNIT, DialogResult.Cancel, Sub(d) TypeIn(Named(ShowToolWindow(d), "limH_Upp"), 100))
        Assert.Equal(200, Datum(COLOR_UNIT, "upperH0"))
    End Sub

    <Fact>
    Public Sub ColorExtractWindowEnablesARowAtOneClick()
        ' enable1 is cleared first, so reading 1 later shows the click wrote it.
        SetDatum(COLOR_UNIT, "enable1", 0)
        Dim written As Double = Double.NaN
        EditUnit(COLOR_UNIT, DialogResult.OK, Sub(d)
                                                      Dim grid As DataGridView = DirectCast(Named(ShowToolWindow(d), "dgvExtractMulti"), DataGridView)
                                                      ' The click point is the centre of row 1's colEnable
                                                      ' cell, using integer halves of its display
                                                      ' rectangle. Down, click and up are raised in that
                                                      ' order, as a real click raises them.
                                                      Dim box As Drawing.Rectangle = grid.GetCellDisplayRectangle(grid.Columns("colEnable").Index, 1, False)
                                                      For Each name As String In New String() {"OnMouseDown", "OnMouseClick", "OnMouseUp"}
                                                          GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, New Object() {New MouseEventArgs(MouseButtons.Left, 1, box.X + box.Width \ 2, box.Y + box.Height \ 2, 0)})
                                                      Next
                                                      ' Reading the datum while the dialog is still open
                                                      ' shows a single click writes the row's enable to
                                                      ' the unit before OK. enable0 is expected to keep
                                                      ' its 1.
                                                      written = Datum(COLOR_UNIT, "enable1")
                                                  End Sub)
        Assert.Equal(1, written)
        Assert.Equal(1, Datum(COLOR_UNIT, "enable0"))
    End Sub

    <Fact>
    Public Sub MaskEditorWindowMakesAMask()
        Dim seeds As Integer = -1
        EditUnit(MASK_UNIT, DialogResult.OK, Sub(d)
                                                     Click(Named(ShowToolWindow(d), "chkMaskEnabled"))
                                                     Dim image As Control = FindControl(Of FZ_CustomControl.SetupImageWindow)(d.Pages(0))
                                                     For Each name As String In New String() {"OnMouseDown", "OnMouseUp"}
                                                         ' After the mask is enabled, a press at (20, 30) and
                                                         ' a release at (80, 90) on the page's image window
                                                         ' make one drag. After OK the unit is expected to
                                                         ' have isMask 1 and one figure in its seed figure.
                                                         GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(image, New Object() {New MouseEventArgs(MouseButtons.Left, 1, If(name = "OnMouseDown", 20, 80), If(name = "OnMouseDown", 30, 90), 0)})
                                                     Next
                                                 End Sub)
        Assert.Equal(1, Datum(MASK_UNIT, "isMask"))
        Assert.Equal(1, MaskSeeds())
    End Sub

    <Fact>
    Public Sub ColorExtractDialogSetsTheHueRange()
        Dim shown As Double = Double.NaN
        EditUnit(COLOR_UNIT, DialogResult.OK, Sub(d) SetParameter(Of ProcItemDialog.ColorExtractDialog)(d, 1, Sub(f)
                                                                                                                        ' Row 1 of the parameter page opens the
                                                                                                                        ' ColorExtractDialog. Its low hue is read before
                                                                                                                        ' typing and is expected to be 0.
                                                                                                                        shown = Named(f, "colSetting").H_Low
                                                                                                                        TypeIn(Named(f, "limH_Low"), 40)
                                                                                                                    End Sub))
        Assert.Equal(0, shown)
        Assert.Equal(40, Datum(COLOR_UNIT, "lowerH0"))
        ' Typing 50 and then cancelling the setting dialog leaves lowerH0 at 40, even though the
        ' value dialog itself was closed with its btnOk.
        EditUnit(COLOR_UNIT, DialogResult.Cancel, Sub(d) SetParameter(Of ProcItemDialog.ColorExtractDialog)(d, 1, Sub(f) TypeIn(Named(f, "limH_Low"), 50)))
        Assert.Equal(40, Datum(COLOR_UNIT, "lowerH0"))
    End Sub

    <Fact>
    Public Sub ColorDialogSetsTheColor()
        Dim shown As Double = Double.NaN
        EditUnit(COLOR_UNIT, DialogResult.OK, Sub(d) SetParameter(Of ProcItemDialog.ColorDialog)(d, 6, Sub(f)
                                                                                                                ' Row 6 opens the ColorDialog. R is read before 100
                                                                                                                ' is typed and is expected to be 255.
                                                                                                                shown = Named(f, "colSetting").R
                                                                                                                TypeIn(Named(f, "numR"), 100)
                                                                                                            End Sub))
        Assert.Equal(255, shown)
        Assert.Equal(100, Datum(COLOR_UNIT, "colorR"))
        EditUnit(COLOR_UNIT, DialogResult.Cancel, Sub(d) SetParameter(Of ProcItemDialog.ColorDialog)(d, 6, Sub(f) TypeIn(Named(f, "numR"), 50)))
        Assert.Equal(100, Datum(COLOR_UNIT, "colorR"))
    End Sub

    ''' <summary>The figures of the mask unit's seed figure (figure 2).</summary>
    Private Shared Function MaskSeeds() As Integer
        Dim kind As Integer
        Dim figure() As Integer = Nothing
        ' GetUnitFigure fills kind and figure through ByRef arguments for figure 2 of the mask
        ' unit. The count of the list built from that array is what the mask test expects as 1.
        FZ_FormBase.FZ_FormBase.GetUnitFigure(MASK_UNIT, 2, kind, figure)
        Return FZ_CustomControl.FigureManager.CreateFigureList(figure).Count
    End Function

End Class
