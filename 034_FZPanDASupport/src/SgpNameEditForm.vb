''' <summary>Renames the current scene group (its title).</summary>
Public Class SgpNameEditForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Private ReadOnly txtName As New TextBox()
    Private ReadOnly btnOK As New Button()
    Private ReadOnly btnCancel As New Button()

    Public Sub New()
        MyBase.New()
        Me.OpenTextData(IDENT_FZPANDASUPPORT)
        Me.Text = GetText("SceneGroupName")
        Me.ClientSize = New Size(320, 80)
        txtName.Name = "txtName"
        txtName.SetBounds(12, 12, 296, 24)
        ' OK has no DialogResult of its own, so the dialog closes only after btnOK_Click has
        ' written the title.
        btnOK.Text = GetText("MenuOK")
        btnOK.SetBounds(152, 46, 75, 26)
        btnCancel.Text = GetText("MenuCancel")
        btnCancel.SetBounds(233, 46, 75, 26)
        btnCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {txtName, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ' Shows the current group's title as it stands when the dialog opens; an untitled group
        ' shows an empty box.
        txtName.Text = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupTitle(FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo())
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Writes the text as is, an empty one included, to the group that is current at the moment
        ' OK is pressed.
        FZ_PanDAForm.FZ_PanDAForm.SetSceneGroupTitle(FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo(), txtName.Text)
        Me.DialogResult = DialogResult.OK
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        ' This pairs with the OpenTextData call in the constructor.
        Me.CloseTextData()
        MyBase.OnFormClosed(e)
    End Sub

End Class
