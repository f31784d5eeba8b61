''' <summary>
''' The layout setting of layout edit mode: the grid that the windows' frames snap to (the main
''' window's GridSize and SnapToGrid).
''' </summary>
Public Class LayoutSettingForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Must be set before the form is shown, because OnLoad reads it and the OK handler writes to
    ''' it.
    ''' </summary>
    Public _owner As MainWindow
    Public layoutno As Integer
    Private ReadOnly chkSnapToGrid As New CheckBox()
    Private ReadOnly numGridSize As New NumericUpDown()
    Private ReadOnly btnOK As New Button()
    Private ReadOnly btnCancel As New Button()

    Public Sub New()
        MyBase.New()
        Me.ClientSize = New Size(260, 110)
        chkSnapToGrid.Name = "chkSnapToGrid"
        chkSnapToGrid.Text = "Snap to grid"
        chkSnapToGrid.SetBounds(12, 12, 236, 24)
        numGridSize.Name = "numGridSize"
        numGridSize.SetBounds(12, 42, 80, 24)
        numGridSize.Minimum = 1
        numGridSize.Maximum = 100
        btnOK.Text = "OK"
        btnOK.SetBounds(92, 76, 75, 26)
        btnCancel.Text = "Cancel"
        btnCancel.SetBounds(173, 76, 75, 26)
        ' Only Cancel closes through DialogResult alone; OK has none, so its handler can write the
        ' values before it closes the form.
        btnCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {chkSnapToGrid, numGridSize, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        chkSnapToGrid.Checked = _owner.SnapToGrid
        ' The value is clamped to 1 to 100 because NumericUpDown.Value throws outside its range; a
        ' GridSize of 0 shows as 1 and 250 as 100.
        numGridSize.Value = Math.Max(numGridSize.Minimum, Math.Min(numGridSize.Maximum, _owner.GridSize))
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        _owner.SnapToGrid = chkSnapToGrid.Checked
        _owner.GridSize = CInt(numGridSize.Value)
        ' The layout panel is redrawn so the new grid appears at once.
        _owner.pnlLayout.Invalidate()
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
