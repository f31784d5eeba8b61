Imports TDM_Editor

Public Class UnitSettingTests
    ''' <summary>
    ''' Depth-first search through child controls in Controls order, returning the first match; the
    ''' parent itself is not checked, and Nothing comes back when there is no match.
    ''' </summary>
    Private Shared Function Named(ByVal parent As Control, ByVal name As String) As Control
        For Each c As Control In parent.Controls
            If c.Name = name Then Return c
            Dim hit As Control = Named(c, name)
            If hit IsNot Nothing Then Return hit
        Next
        Return Nothing
    End Function

    ''' <summary>Opens unit 0's settings, picks a camera in its item's form from inside the window, ends with OK or Cancel.</summary>
    Private Shared Sub Edit(ByVal model As Model, ByVal cameraIndex As Integer, ByVal ok As Boolean)
        ' The presenter is opened on unit 0, as the tests below expect.
        Dim presenter As New UnitPropertyPresenter2(model, 0, Program.Mode.Normal)
        Dim failure As Exception = Nothing
        ' ShowDialog blocks, so a Timer ticking inside the dialog's message loop does the work 300
        ' ms after the dialog opens; the Tick handler stops it first so it runs only once.
        Using timer As New Timer()
            timer.Interval = 300
            AddHandler timer.Tick, Sub()
                                       timer.Stop()
                                       Try
                                           CType(Named(presenter.View, "cmbCameraNo"), ComboBox).SelectedIndex = cameraIndex
                                       Catch ex As Exception
                                           failure = ex
                                       End Try
                                       If ok Then presenter.EndEditUnitOk() Else presenter.EndEditUnitCancel()
                                   End Sub
            timer.Start()
            presenter.ShowDialog(Nothing)
        End Using
        presenter.View.Dispose()
        If failure IsNot Nothing Then Throw New Exception("in the settings", failure)
    End Sub

    <Fact>
    Public Sub TheItemsSettingsWriteTheUnitOnOkAndPutItBackOnCancel()
        Dim model As New Model()
        ' Unit 0 must have an item settings form, or there is no camera box to edit.
        Assert.True(UnitPropertyPresenter2.HasSettings(0))
        Edit(model, 2, True)
        Dim value As Double = -1
        Assert.Equal(0, FZ_FormBase.FZ_FormBase.GetUnitData(0, "cameraNo", value))
        Assert.Equal(2.0, value)
        ' The cancelled edit picks camera 3, but the host must still hold 2 from the edit that was
        ' confirmed with OK.
        Edit(model, 3, False)
        Assert.Equal(0, FZ_FormBase.FZ_FormBase.GetUnitData(0, "cameraNo", value))
        Assert.Equal(2.0, value)
    End Sub

    ''' <summary>Unit 1's settings: its HDR tab opens, and a shutter count raised there with the arrow is kept after OK.</summary>
    <Fact>
    Public Sub TheHdrTabOpensAndItsShutterCountIsKeptAfterOk()
        Dim presenter As New UnitPropertyPresenter2(New Model(), 1, Program.Mode.Normal)
        Dim failure As Exception = Nothing
        ' Errors raised in UI event handlers during the dialog reach Application.ThreadException
        ' and not the test, so they are recorded and asserted afterwards.
        Dim record As Threading.ThreadExceptionEventHandler = Sub(s, e) failure = e.Exception
        AddHandler Application.ThreadException, record
        Using timer As New Timer()
            timer.Interval = 300
            AddHandler timer.Tick, Sub()
                                       timer.Stop()
                                       Dim page As TabPage = CType(Named(presenter.View, "TabPage2"), TabPage)
                                       CType(page.Parent, TabControl).SelectedTab = page
                                       ' Pending messages from the tab change are processed before
                                       ' the page's controls are used.
                                       Application.DoEvents()
                                       CType(Named(page, "chkShutterNum"), CheckBox).Checked = True
                                       ' BtnUp inside valShutterNum is clicked once through the
                                       ' protected OnClick, raising the shutter count by one step.
                                       GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Named(Named(page, "valShutterNum"), "BtnUp"), New Object() {EventArgs.Empty})
                                       presenter.EndEditUnitOk()
                                   End Sub
            timer.Start()
            presenter.ShowDialog(Nothing)
        End Using
        ' Removed so that later tests' UI errors are not written into this test's variable.
        RemoveHandler Application.ThreadException, record
        presenter.View.Dispose()
        Assert.Null(failure)
        Dim value As Double = -1
        Assert.Equal(0, FZ_FormBase.FZ_FormBase.GetUnitData(1, "shutterNum", value))
        Assert.Equal(4.0, value)
    End Sub
End Class
