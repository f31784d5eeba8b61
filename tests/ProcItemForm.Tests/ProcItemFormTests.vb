''' <summary>
''' Checks that a processing-item form keeps its values in the same per-unit store that the static
''' FZ_FormBase.GetUnitData reads. The second test shows that a form placed inside a host page takes
''' the page's unit number, fills itself when shown and passes lock requests up to the page. The
''' third test shows that a camera-model box raises no change event when it is initialised, but does
''' raise one when a model is picked while the form is hidden. SettingForm records the timeout it
''' reads in UpdateTargetData, and HostPage records the lock state it is handed. Both tests write
''' unit 1's data themselves before using it, so neither relies on the other having run.
''' </summary>
Public Class ProcItemFormTests

    ''' <summary>A setting form as the processing-item UIs write it: it shows its unit's values in UpdateTargetData.</summary>
    Private Class SettingForm
        Inherits ProcItemForm.ProcItemForm
        ''' <summary>
        ''' -1 means UpdateTargetData has not run yet; only a read from the unit store can replace
        ''' it with a real timeout.
        ''' </summary>
        Public shownTimeout As Double = -1
        Public Overrides Function UpdateTargetData() As Integer
            ' UnitDataN reads through the form's unitNo, so the value comes from whatever unit the
            ' form holds at this point.
            shownTimeout = UnitDataN("timeout")
            Return 0
        End Function
    End Class

    ''' <summary>Stands for the setting page that hosts a form; it knows the unit and takes operation locks.</summary>
    Private Class HostPage
        Inherits UserControl
        Public lockState As Integer = -1
        Public ReadOnly Property UnitNo() As Integer
            Get
                ' Fixed at unit 1, the unit whose timeout the hosted-form test writes before
                ' showing the form.
                Return 1
            End Get
        End Property
        Public Function SetOperationDisabled(ByVal state As Integer) As Integer
            ' Kept so the test can see that a call made on the form arrived here.
            lockState = state
            Return 0
        End Function
    End Class

    <Fact>
    Public Sub TheFormReadsAndWritesUnitDataOfItsOwnUnit()
        Using form As New SettingForm()
            ' Set before any access, so the writes below land under unit 1, where the static reads
            ' look for them.
            form.unitNo = 1
            form.UnitDataN("timeout") = 250
            form.UnitDataS("imageFilePathName") = "a.ifz"

            Dim n As Double = 0
            Dim s As String = ""
            Assert.Equal(0, FZ_FormBase.FZ_FormBase.GetUnitData(1, "timeout", n))
            Assert.Equal(250.0, n)
            Assert.Equal(0, FZ_FormBase.FZ_FormBase.GetUnitData(1, "imageFilePathName", s))
            Assert.Equal("a.ifz", s)
            ' The same values are read back through the form's own accessors, which take no unit
            ' number.
            Assert.Equal(250.0, form.UnitDataN("timeout"))
            Assert.Equal(0, form.GetUnitData("imageFilePathName", s))
            Assert.Equal("a.ifz", s)
        End Using
    End Sub

    <Fact>
    Public Sub AHostedFormTakesItsUnitFromThePageShowsItsValuesAndPassesLocksUp()
        ' Written before the form exists, so a shown timeout of 400 can only come from the shared
        ' store for unit 1.
        FZ_FormBase.FZ_FormBase.SetUnitData(1, "timeout", 400.0)
        Using dialog As New Form(), page As New HostPage(), form As New SettingForm()
            ' A form has to be non-top-level before it can be added as a child control of the
            ' page.
            form.TopLevel = False
            page.Controls.Add(form)
            dialog.Controls.Add(page)
            dialog.Show()
            form.Show()

            ' unitNo is never assigned in this test, so 1 can only have come from HostPage.UnitNo.
            Assert.Equal(1, form.unitNo)
            Assert.Equal(400.0, form.shownTimeout)
            ' 0 is HostPage's return value, and a lockState of 3 shows that the form forwarded the
            ' call instead of handling it itself.
            Assert.Equal(0, form.SetOperationDisabled(3))
            Assert.Equal(3, page.lockState)
        End Using
    End Sub

    ''' <summary>A camera model box of a camera-image form: opening it changes no model, and the model chosen is read while the form is hidden.</summary>
    <Fact>
    Public Sub ACameraModelBoxOpensWithoutAChangeAndGivesTheChosenModelWhileHidden()
        Using form As New SettingForm(), box As New CameraImageSupport.CameraModelSelectBox()
            form.unitNo = 1
            ' The suffix 0 on both keys matches the index 0 passed to InitControl below.
            form.UnitDataS("cameraModelList0") = "ModelA,ModelB,ModelC"
            form.UnitDataS("cameraModel0") = "ModelB"
            form.Controls.Add(box)
            form.Show()
            Dim changes As New List(Of String)
            AddHandler box.CameraModelChanged, Sub(sender, before, after) changes.Add(after.Model)
            ' Initialising the box selects the stored ModelB, and the empty list shows that this
            ' raises no CameraModelChanged.
            box.InitControl(form, 0)
            Assert.Empty(changes)
            Assert.Equal("ModelB", form.UnitDataS("cameraModel0"))
            form.Hide()
            ' Index 2 is the third entry of the list, ModelC; picking it must raise one change and
            ' update SelectedCameraModel while the form is hidden.
            CType(box.Controls.Find("cmbCameraModel", True)(0), ComboBox).SelectedIndex = 2
            Assert.Equal({"ModelC"}, changes.ToArray())
            Assert.Equal("ModelC", box.SelectedCameraModel.Model)
        End Using
    End Sub

End Class
