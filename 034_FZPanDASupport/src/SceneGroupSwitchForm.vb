''' <summary>
''' Switches the current scene group: lists the scene groups that have a title and on OK changes to
''' the one picked; a failed switch is reported and the dialog stays open.
''' </summary>
Public Class SceneGroupSwitchForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Private ReadOnly cmbSceneGroup As New ComboBox()
    Private ReadOnly btnOK As New Button()
    Private ReadOnly btnCancel As New Button()

    Public Sub New()
        MyBase.New()
        Me.OpenTextData(IDENT_FZPANDASUPPORT)
        Me.Text = GetText("SwitchTitle")
        Me.ClientSize = New Size(320, 80)
        cmbSceneGroup.Name = "cmbSceneGroup"
        cmbSceneGroup.DropDownStyle = ComboBoxStyle.DropDownList
        cmbSceneGroup.SetBounds(12, 12, 296, 24)
        btnOK.Text = GetText("MenuOK")
        btnOK.SetBounds(152, 46, 75, 26)
        btnCancel.Text = GetText("MenuCancel")
        btnCancel.SetBounds(233, 46, 75, 26)
        ' Cancel closes the dialog by its DialogResult alone, while OK has none, so only
        ' btnOK_Click decides whether the dialog closes.
        btnCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {cmbSceneGroup, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ' This fills one item per scene group, with an empty item for a group without a title, so
        ' an item's index is its group number.
        FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupTitle(cmbSceneGroup)
        Dim current As Integer = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo()
        ' This guard leaves nothing selected when the current group number lies past the list,
        ' e.g. current 5 with 3 items.
        If current < cmbSceneGroup.Items.Count Then cmbSceneGroup.SelectedIndex = current
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' An empty item stands for an untitled group, so it cannot be picked.
        If cmbSceneGroup.SelectedIndex < 0 OrElse cmbSceneGroup.SelectedItem.ToString() = "" Then Return
        ' A nonzero result is a failed switch. DialogResult then stays unset, so the dialog
        ' remains open for another pick.
        If FZ_PanDAForm.FZ_PanDAForm.ChangeSceneGroup(cmbSceneGroup.SelectedIndex) <> 0 Then
            ShowMsg(GetText("SwitchTitle"), GetText("SwitchError1") & vbCrLf & GetText("SwitchError2"), ConfirmForm.BUTTON_TYPE.OK, False)
            Return
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        ' This releases the text data that the constructor opened with OpenTextData.
        Me.CloseTextData()
        MyBase.OnFormClosed(e)
    End Sub

End Class
