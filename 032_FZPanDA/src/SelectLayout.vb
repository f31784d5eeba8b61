''' <summary>Lets the user pick one of the layouts (LayoutNo), each shown with its number and title.</summary>
Public Class SelectLayout
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Private ReadOnly lstLayout As New ListBox()
    Private ReadOnly btnOK As New Button()
    Private ReadOnly btnCancel As New Button()

    Public Sub New()
        MyBase.New()
        Me.OpenTextData("FZ-PanDA")
        Me.Text = GetText("MenuLayoutChange")
        Me.ClientSize = New Size(296, 212)
        lstLayout.Name = "lstLayout"
        lstLayout.SetBounds(8, 8, 280, 160)
        ' Adds one item per layout, in layout order, so an item's index equals its layout number.
        ' For example, with LayoutMax 3 the items are "0.Title" to "2.Title".
        For i As Integer = 0 To MainWindow.LayoutMax - 1
            lstLayout.Items.Add(String.Format("{0}.{1}", i, FZ_SharedClass.LayoutProperty(i).Title))
        Next
        btnOK.Text = "OK"
        btnOK.SetBounds(128, 178, 75, 26)
        ' A DialogResult on the button closes the form with OK without a click handler.
        btnOK.DialogResult = DialogResult.OK
        btnCancel.Text = "Cancel"
        btnCancel.SetBounds(213, 178, 75, 26)
        btnCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {lstLayout, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        ' Double-clicking an item acts like OK: PerformClick closes the form through the button's
        ' DialogResult.
        AddHandler lstLayout.DoubleClick, Sub(sender, e) btnOK.PerformClick()
    End Sub

    ''' <summary>
    ''' Maps directly to the list index: it is -1 when nothing is selected, and setting a value
    ''' outside 0 to LayoutMax-1 throws.
    ''' </summary>
    Public Property LayoutNo() As Integer
        Get
            Return lstLayout.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            lstLayout.SelectedIndex = value
        End Set
    End Property

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        ' Releases the text data opened in the constructor.
        Me.CloseTextData()
        MyBase.OnFormClosed(e)
    End Sub

End Class
