''' <summary>
''' Lists the window types a layout can take: the built-in windows of this program and the
''' windows (FZ_PanDA_MDIBase types) of the dlls in the application folder. AddWindowName is the
''' one picked, as "dll:Namespace.Type" (no dll for a built-in window).
''' </summary>
Public Class AddMDIWindowForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Private ReadOnly lstWindow As New ListBox()
    Private ReadOnly btnOK As New Button()
    Private ReadOnly btnCancel As New Button()

    Public Sub New()
        MyBase.New()
        Me.OpenTextData("FZ-PanDA")
        Me.Text = GetText("MenuAddMDIWindow")
        Me.ClientSize = New Size(396, 312)
        lstWindow.Name = "lstWindow"
        lstWindow.SetBounds(8, 8, 380, 260)
        btnOK.Text = "OK"
        btnOK.SetBounds(228, 278, 75, 26)
        btnOK.DialogResult = DialogResult.OK
        btnCancel.Text = "Cancel"
        btnCancel.SetBounds(313, 278, 75, 26)
        btnCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {lstWindow, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        AddHandler lstWindow.DoubleClick, Sub(sender, e) btnOK.PerformClick()
    End Sub

    Public ReadOnly Property AddWindowName() As String
        Get
            Return If(lstWindow.SelectedItem Is Nothing, "", lstWindow.SelectedItem.ToString())
        End Get
    End Property

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        AddWindows("", GetType(FZ_PanDA_MDIBase).Assembly)
        For Each file As String In IO.Directory.GetFiles(GetCoreRAPath(), "*.dll")
            Try
                AddWindows(IO.Path.GetFileName(file), Reflection.Assembly.LoadFrom(file))
            Catch ex As Exception
                ' not a .NET assembly, or one whose types cannot be loaded here
            End Try
        Next
    End Sub

    Private Sub AddWindows(ByVal dllName As String, ByVal asm As Reflection.Assembly)
        For Each windowType As Type In asm.GetExportedTypes()
            If windowType.IsSubclassOf(GetType(FZ_PanDA_MDIBase)) AndAlso Not windowType.IsAbstract Then
                lstWindow.Items.Add(dllName & ":" & windowType.FullName)
            End If
        Next
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        Me.CloseTextData()
        MyBase.OnFormClosed(e)
    End Sub

End Class
