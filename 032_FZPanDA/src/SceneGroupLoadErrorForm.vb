''' <summary>
''' Shown when the scene group to start with could not be loaded (error InvalidSceneGroupNo): OK
''' goes on with an empty scene group, Retry loads it again later, Abort ends the program.
''' textErrorClear is added to the message when the error output must be cleared as well.
''' </summary>
Public Class SceneGroupLoadErrorForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Public textErrorClear As String = ""
    Private ReadOnly lblMessage As New Label()

    Public Sub New()
        MyBase.New()
        Me.OpenTextData("FZ-PanDA")
        Me.Text = GetText("ErrorTitle")
        Me.ClientSize = New Size(400, 150)
        lblMessage.SetBounds(12, 12, 376, 90)
        Me.Controls.Add(lblMessage)
        Dim x As Integer = 150
        For Each pair As KeyValuePair(Of String, DialogResult) In New Dictionary(Of String, DialogResult) From {
                {"Empty", DialogResult.OK}, {"Reload", DialogResult.Retry}, {"Exit", DialogResult.Abort}}
            Dim button As New Button()
            button.Text = pair.Key
            button.DialogResult = pair.Value
            button.SetBounds(x, 114, 75, 26)
            Me.Controls.Add(button)
            x += 82
        Next
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        lblMessage.Text = GetText("ErrorSceneGroupLoad").Replace(";", ControlChars.NewLine) & ControlChars.NewLine & textErrorClear
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        Me.CloseTextData()
        MyBase.OnFormClosed(e)
    End Sub

End Class
