''' <summary>
''' The binarization (unit 0) and shape model (unit 1) units of scene 1 of the stand-in's model,
''' opened through the unit setting dialog: the tool window of their basic page, picked from its
''' menu, shows the unit's data, what is set in it is the unit's after OK, and Cancel puts the unit
''' back. The tests switch to scene 1 and back, as the shell's scene switch does.
''' </summary>
Public Class BinShapeWindowTests
    Inherits OnScene

    Public Sub New()
        MyBase.New(0, 1)
    End Sub

    ''' <summary>Picks the first page's tool window from the page's menu and runs act on it.</summary>
    Private Shared Sub OnToolWindow(Of T As ProcItemDialog.ToolWindow)(ByVal act As Action(Of T))
        Dim dialog As ProcItemDialog.ProcItemSettingDialog = Application.OpenForms.OfType(Of ProcItemDialog.ProcItemSettingDialog)().First()
        Dim item As ToolStripItem = FindControl(Of MenuStrip)(dialog.Pages(0)).Items(0)
        item.PerformClick()
        act(CType(CType(item.Tag, ProcItemDialog.ToolWindowForm).Content, T))
    End Sub

    <Fact>
    Public Sub BinarizationLevelIsTheUnits()
        SetDatum(0, "lowValue", 120)
        Dim shown As Double
        Edit(0, DialogResult.OK, Sub(f) OnToolWindow(Of ProcItemDialog.BinalizationWindow)(Sub(w)
                                                                                                Dim levels As Control = w.Controls.Find("GrayExtractControl1", True)(0)
                                                                                                shown = CType(levels, FZ_CustomControl.GrayExtractControl).LowValue
                                                                                                TypeIn(levels, 100)
                                                                                            End Sub))
        Assert.Equal(120, shown)
        Assert.Equal(100, Datum(0, "lowValue"))
        Edit(0, DialogResult.Cancel, Sub(f) OnToolWindow(Of ProcItemDialog.BinalizationWindow)(Sub(w) TypeIn(w.Controls.Find("GrayExtractControl1", True)(0), 50)))
        Assert.Equal(100, Datum(0, "lowValue"))
    End Sub

    ''' <summary>A circle with a hollow cross width set before it, registered: after OK the unit holds them, and the width shows again in its own field.</summary>
    <Fact>
    Public Sub ShapeModelMadeAndRegisteredIsTheUnits()
        Edit(1, DialogResult.OK, Sub(f) OnToolWindow(Of ProcItemDialog.ShapeModelWindow)(Sub(w)
                                                                                              Click(w.Controls.Find("chkCrossMask", True)(0))
                                                                                              TypeIn(w.Controls.Find("valMaskXLineWidth", True)(0), 7)
                                                                                              CType(w.Controls.Find("tabShape", True)(0), TabControl).SelectedIndex = 1
                                                                                              Click(w.Controls.Find("btnRegist", True)(0))
                                                                                          End Sub))
        Assert.Equal(New Double() {1, 1, 7, 1}, {Datum(1, "modelCreateImage.graphicType"), Datum(1, "modelCreateImage.hollowEnabled"),
                                                 Datum(1, "modelCreateImage.cross.hollow.width.Y"), Datum(1, "modelCreateImage.reregist")})
        Dim shown As Double
        Edit(1, DialogResult.Cancel, Sub(f) OnToolWindow(Of ProcItemDialog.ShapeModelWindow)(Sub(w)
                                                                                                  shown = CType(w.Controls.Find("valMaskXLineWidth", True)(0), FZ_CustomControl.ValueSetControl).Value
                                                                                                  CType(w.Controls.Find("tabShape", True)(0), TabControl).SelectedIndex = 3
                                                                                              End Sub))
        Assert.Equal(7, shown)
        Assert.Equal(1, Datum(1, "modelCreateImage.graphicType"))
    End Sub

    ''' <summary>The shape model window's detail setting lists the parameters of its definition with the unit's values.</summary>
    <Fact>
    Public Sub ShapeModelDetailListsTheUnitsParameters()
        SetDatum(1, "modelCreateImage.offset", 4)
        Dim rows As New List(Of String)
        Edit(1, DialogResult.Cancel, Sub(f) OnToolWindow(Of ProcItemDialog.ShapeModelWindow)(Sub(w)
                                                                                                  OnDialog(Of ProcItemDialog.ParamListDialog)(Sub(d)
                                                                                                                                                  Dim grid As DataGridView = FindControl(Of DataGridView)(d)
                                                                                                                                                  rows.Add(grid.RowCount.ToString())
                                                                                                                                                  rows.Add(CStr(grid.Rows(0).Cells("colParamName").Value))
                                                                                                                                                  rows.Add(CStr(grid.Rows(0).Cells("colValue").Value))
                                                                                                                                                  d.Close()
                                                                                                                                              End Sub)
                                                                                                  CType(w.Controls.Find("MenuStrip1", True)(0), MenuStrip).Items(0).PerformClick()
                                                                                              End Sub))
        Assert.Equal(New String() {"4", "Offset", "4"}, rows.ToArray())
    End Sub

    ''' <summary>A shape model window whose definition has no detail list is left out; the factory does not throw.</summary>
    <Fact>
    Public Sub WindowThatCannotLoadIsLeftOut()
        Dim doc As New Xml.XmlDocument()
        doc.LoadXml("<window type=""ProcItemDialog.ShapeModelWindow"" name=""windowShapeModel"" />")
        Assert.Null(ProcItemDialog.ProcItemWindowFactory.CreateProcItemWindow(1, New VariableManager.XmlNodeInfo(doc.DocumentElement), VariableManager.ParamDefinition.GetUnitParamDefinitions(1)))
    End Sub

End Class
