''' <summary>
''' Checks the unit's training image files (allImageFileName) against its image folder: lists
''' those the folder lacks, and lets the user choose the folder that holds them (FolderBrowser1).
''' </summary>
Public Class FileCheckForm
    Inherits Form

    Private m_form As NormalForm
    Private m_missing As New ListBox()
    Public WithEvents FolderBrowser1 As New FZ_CustomControl.FolderBrowser()

    Public Sub New(ByVal form As NormalForm)
        m_form = form
        Text = form.GetText("btnCheckFiles")
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(420, 330)
        m_missing.SetBounds(10, 10, 400, 200)
        FolderBrowser1.SetBounds(10, 220, 400, 60)
        FolderBrowser1.FolderName = form.UnitDataS("imageDirPath")
        Dim ok As New Button()
        ok.Text = form.GetText("OK")
        ok.DialogResult = DialogResult.OK
        ok.SetBounds(250, 295, 75, 26)
        Dim cancel As New Button()
        cancel.Text = form.GetText("Cancel")
        cancel.DialogResult = DialogResult.Cancel
        cancel.SetBounds(335, 295, 75, 26)
        Controls.AddRange(New Control() {m_missing, FolderBrowser1, ok, cancel})
        ListMissing()
    End Sub

    ''' <summary>The training images that the chosen folder lacks.</summary>
    Private Sub ListMissing()
        m_missing.Items.Clear()
        For Each name As String In m_form.UnitDataS("allImageFileName").Split("|"c)
            If name <> "" AndAlso Not IO.File.Exists(IO.Path.Combine(FolderBrowser1.FolderName, IO.Path.GetFileName(name))) Then
                m_missing.Items.Add(name)
            End If
        Next
    End Sub

    Private Sub FolderBrowser1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FolderBrowser1.ValueChanged
        ListMissing()
    End Sub

End Class
