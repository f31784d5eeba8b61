Imports System.Reflection

''' <summary>
''' The statistics and DNN items' setting forms worked further than a value change: held buttons
''' and the image lists.
''' </summary>
Public Class NormalFormTests

    ''' <summary>Presses (OnMouseDown) or releases (OnMouseUp) the left button on the control.</summary>
    Private Shared Sub Mouse(ByVal ctrl As Object, ByVal what As String)
        GetType(Control).GetMethod(what, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    ''' <summary>Holding move-down with a step wider than the display range shifts both of its limits, as a click does.</summary>
    <Fact>
    Public Sub StatisticsHeldMoveDownKeepsTheRangeWidth()
        SetDatum(8, "dataNo", 0)
        SetDatum(8, "minVertical0", 0)
        SetDatum(8, "maxVertical0", 10)
        SetDatum(8, "unitVertical0", 20)
        Dim width As Double = Double.NaN
        Edit(8, DialogResult.Cancel, Sub(f)
                                         Dim area As Object = Named(f, "limGraphArea")
                                         Mouse(Named(f, "btnMoveDown"), "OnMouseDown")
                                         WaitUntil(Function() area.LowValue < 0)
                                         Mouse(Named(f, "btnMoveDown"), "OnMouseUp")
                                         width = area.UppValue - area.LowValue
                                     End Sub)
        Assert.Equal(10.0, width)
    End Sub

    ''' <summary>An image of the logging list given a class is the focused row of the labelled list, which shows it.</summary>
    <Fact>
    Public Sub DnnClassifyLabelledImageIsShown()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "dnnclassify-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "labeled"))
        Using bmp As New Drawing.Bitmap(16, 16)
            bmp.Save(Path.Combine(dir, "a.bmp"), Drawing.Imaging.ImageFormat.Bmp)
        End Using
        FZ_FormBase.FZ_FormBase.SetUnitData(6, "imageDirPath", dir)
        SetDatum(6, "useLogFiles", 1)
        Dim focused As String = Nothing
        Edit(6, DialogResult.Cancel, Sub(f)
                                         Named(f, "tcNormal").SelectedIndex = 3
                                         Named(f, "tcNormal").SelectedIndex = 1
                                         Named(f, "listLoggingImages").SelectedIndex = 0
                                         Click(Named(f, "btnCls2"))
                                         focused = DirectCast(Named(f, "ListViewNGImages"), ListView).FocusedItem?.SubItems(2).Text
                                     End Sub)
        Directory.Delete(dir, True)
        Assert.Equal("a.bmp", focused)
    End Sub

End Class
