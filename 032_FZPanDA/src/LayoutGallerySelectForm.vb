''' <summary>
''' Lists the layout files (.lod) of the layout gallery folder; GalleryPath is the file picked, by
''' name, as LayoutSetting.SetLayoutGallery takes it.
''' </summary>
Public Class LayoutGallerySelectForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Private ReadOnly lstGallery As New ListBox()
    Private ReadOnly btnOK As New Button()
    Private ReadOnly btnCancel As New Button()

    Public Sub New()
        MyBase.New()
        ' The text data opened here backs GetText and is closed in OnFormClosed, so each instance
        ' pairs one open with one close.
        Me.OpenTextData("FZ-PanDA")
        Me.Text = GetText("LayoutSetGallery")
        Me.ClientSize = New Size(316, 262)
        lstGallery.Name = "lstGallery"
        lstGallery.SetBounds(8, 8, 300, 210)
        btnOK.Text = "OK"
        btnOK.SetBounds(148, 228, 75, 26)
        ' Both buttons close the dialog through their DialogResult, with no click handlers.
        btnOK.DialogResult = DialogResult.OK
        btnCancel.Text = "Cancel"
        btnCancel.SetBounds(233, 228, 75, 26)
        btnCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {lstGallery, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        ' A double click goes through the OK button, so it closes with OK even when nothing is
        ' selected, and GalleryPath is then "".
        AddHandler lstGallery.DoubleClick, Sub(sender, e) btnOK.PerformClick()
    End Sub

    Public ReadOnly Property GalleryPath() As String
        Get
            ' Only the file name is returned, without the folder; "" means no choice.
            Return If(lstGallery.SelectedItem Is Nothing, "", lstGallery.SelectedItem.ToString())
        End Get
    End Property

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Dim folder As String = IO.Path.Combine(GetFzPath(FzPathKind.FZ_PRIV), "LayoutGallery")
        ' A missing folder leaves the list empty; the files are listed in the order GetFiles
        ' returns them, unsorted.
        If IO.Directory.Exists(folder) Then
            For Each file As String In IO.Directory.GetFiles(folder, "*.lod")
                lstGallery.Items.Add(IO.Path.GetFileName(file))
            Next
        End If
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        Me.CloseTextData()
        MyBase.OnFormClosed(e)
    End Sub

End Class
