''' <summary>
''' Example of FZ_PanDASupport: shows one of its setting dialogs, chosen by name, on the host's
''' system data, as a program of the controller would. FZ_PanDASupportExample.exe [Name [argument...]]
''' opens the dialog Name (arguments go to its constructor, e.g. "ChangeImageModeForm 1"); without a
''' name it lists the dialogs and opens the one picked, until the list is closed. A dialog closed with
''' OK is saved into the controller's data.
''' </summary>
Public Module Example

    Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        FZ_PanDASupport.SystemDataManager.Instance.SetDefaultPanDASetting()
        Dim library As Reflection.Assembly = GetType(FZ_PanDASupport.SystemDataManager).Assembly
        If args.Length > 0 Then
            Open(library.GetType("FZ_PanDASupport." & args(0), True, True), args.Skip(1).ToArray())
            Return
        End If
        Dim name As String = Pick(library)
        While name <> ""
            Open(library.GetType("FZ_PanDASupport." & name, True), New String() {})
            name = Pick(library)
        End While
    End Sub

    ''' <summary>The dialog's constructor that takes as many arguments as given, each converted from its text.</summary>
    Private Sub Open(ByVal dialog As Type, ByVal arguments As String())
        Dim ctor As Reflection.ConstructorInfo = dialog.GetConstructors().First(Function(c) c.GetParameters().Length = arguments.Length)
        Dim values As Object() = ctor.GetParameters().Select(Function(p, i) ComponentModel.TypeDescriptor.GetConverter(p.ParameterType).ConvertFromString(arguments(i))).ToArray()
        Using form As Form = CType(ctor.Invoke(values), Form)
            ' Closed with OK (most of them close with no result): saved as the shell's Save data saves
            Dim ok As Boolean = False
            For Each button As Control In form.Controls.Find("btnOK", True)
                AddHandler button.Click, Sub() ok = True
            Next
            If form.ShowDialog() = DialogResult.OK OrElse ok Then FZ_PanDASupport.SaveLoad.SaveSettingToFlash()
        End Using
    End Sub

    ''' <summary>The name of the dialog picked from the library's dialogs, "" when the list is closed.</summary>
    Private Function Pick(ByVal library As Reflection.Assembly) As String
        Using picker As New Form(), list As New ListBox()
            picker.Text = "FZ_PanDASupport"
            picker.ClientSize = New Drawing.Size(300, 420)
            list.Dock = DockStyle.Fill
            list.Items.AddRange(library.GetExportedTypes().Where(Function(t) t.IsSubclassOf(GetType(Form)) AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing).Select(Function(t) t.Name).OrderBy(Function(n) n).ToArray())
            AddHandler list.DoubleClick, Sub(sender, e) picker.DialogResult = DialogResult.OK
            picker.Controls.Add(list)
            If picker.ShowDialog() <> DialogResult.OK OrElse list.SelectedItem Is Nothing Then Return ""
            Return list.SelectedItem.ToString()
        End Using
    End Function

End Module
