''' <summary>
''' Loads the training images of the unit's image folder (imageDirPath) into the unit: each image
''' file is measured once, with the progress shown; Cancel stops after the current image.
''' </summary>
Public Class LoadForm
    Inherits Form

    Private m_form As NormalForm
    Private m_progress As New ProgressBar()
    Private WithEvents m_cancel As New Button()
    ''' <summary>
    ''' Set only by the Cancel button and read before each image, so the current TestMeasure call
    ''' always finishes before loading stops.
    ''' </summary>
    Private m_stop As Boolean = False

    Public Sub New(ByVal form As NormalForm)
        m_form = form
        Text = form.GetText("LoadForm")
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(360, 80)
        m_progress.SetBounds(10, 10, 340, 24)
        m_cancel.Text = form.GetText("Cancel")
        m_cancel.SetBounds(275, 45, 75, 26)
        Controls.AddRange(New Control() {m_progress, m_cancel})
    End Sub

    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        MyBase.OnShown(e)
        Dim files As New List(Of String)
        Dim dir As String = m_form.UnitDataS("imageDirPath")
        If IO.Directory.Exists(dir) Then
            For Each pattern As String In New String() {"*.ifz", "*.bmp", "*.bfz"}
                files.AddRange(IO.Directory.GetFiles(dir, pattern))
            Next
        End If
        ' Math.Max keeps Maximum at least 1. With a missing or empty folder the loop never runs,
        ' and the dialog closes with OK.
        m_progress.Maximum = Math.Max(1, files.Count)
        For Each file As String In files
            If m_stop Then Exit For
            ' result(100) has 101 elements, and a new array is made for each image.
            Dim result(100) As Integer
            FZ_PanDAForm.FZ_PanDAForm.TestMeasure(file, 1, result)
            m_progress.Value += 1
            ' Pumping messages here is what lets a Cancel click set m_stop between images.
            Application.DoEvents()
        Next
        ' Assigning DialogResult closes the modal dialog as soon as loading ends.
        DialogResult = If(m_stop, DialogResult.Cancel, DialogResult.OK)
    End Sub

    Private Sub m_cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_cancel.Click
        m_stop = True
    End Sub

End Class
