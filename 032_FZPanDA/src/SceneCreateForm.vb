''' <summary>
''' Shown when the current scene cannot be measured (error FailedExec): the user picks the scene to
''' go on with (SceneNo); with isInit that scene is cleared first, so it starts as a new scene.
''' textErrorClear is added to the message when the error output must be cleared as well.
''' </summary>
Public Class SceneCreateForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Public textErrorClear As String = ""
    Public isInit As Boolean = False
    Private ReadOnly lblMessage As New Label()
    Private ReadOnly cmbScene As New ComboBox()
    Private ReadOnly btnOK As New Button()
    Private ReadOnly btnCancel As New Button()

    Public Sub New()
        MyBase.New()
        Me.OpenTextData("FZ-PanDA")
        Me.Text = GetText("ErrorTitle")
        Me.ClientSize = New Size(400, 170)
        lblMessage.SetBounds(12, 12, 376, 70)
        cmbScene.Name = "cmbScene"
        cmbScene.DropDownStyle = ComboBoxStyle.DropDownList
        cmbScene.SetBounds(12, 96, 376, 24)
        btnOK.Text = "OK"
        btnOK.SetBounds(232, 134, 75, 26)
        btnCancel.Text = "Cancel"
        btnCancel.SetBounds(313, 134, 75, 26)
        btnCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {lblMessage, cmbScene, btnOK, btnCancel})
        Me.CancelButton = btnCancel
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

    ''' <summary>The scene picked.</summary>
    Public ReadOnly Property SceneNo() As Integer
        Get
            Return cmbScene.SelectedIndex
        End Get
    End Property

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        lblMessage.Text = GetText("ErrorFailedExec8").Replace(";", ControlChars.NewLine) & ControlChars.NewLine & textErrorClear
        GetSceneTitle(cmbScene)
        If cmbScene.Items.Count > 0 Then cmbScene.SelectedIndex = Math.Max(0, Math.Min(GetSceneNo(), cmbScene.Items.Count - 1))
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        If SceneNo < 0 Then Return
        If isInit Then ClearScene(SceneNo)
        Me.DialogResult = DialogResult.OK
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        Me.CloseTextData()
        MyBase.OnFormClosed(e)
    End Sub

End Class
