Imports System.Reflection

''' <summary>
''' Works a unit's setting dialog as a user does: the dialog SetupUnit shows is opened modally, the
''' form of its first page is changed from a timer that ticks inside the dialog's message loop, and
''' the dialog's own OK or Cancel button ends it.
''' </summary>
Friend Module SettingDialog

    Sub Edit(ByVal unitNo As Integer, ByVal result As DialogResult, ByVal change As Action(Of Form))
        Dim failure As Exception = Nothing
        Using dialog As New ProcItemDialog.ProcItemSettingDialog(unitNo)
            Dim timer As New Timer()
            timer.Interval = 300
            AddHandler timer.Tick, Sub()
                                       timer.Stop()
                                       Try
                                           change(FindControl(Of ProcItemForm.ProcItemForm)(dialog))
                                       Catch ex As Exception
                                           failure = ex
                                       End Try
                                       FindControl(Of Button)(dialog, Function(b) b.DialogResult = result AndAlso TypeOf b.Parent Is FlowLayoutPanel).PerformClick()
                                   End Sub
            timer.Start()
            dialog.ShowDialog()
            timer.Dispose()
        End Using
        If failure IsNot Nothing Then Throw New Exception("in the dialog", failure)
    End Sub

    Function FindControl(Of T As Control)(ByVal parent As Control, Optional ByVal match As Func(Of T, Boolean) = Nothing) As T
        For Each c As Control In parent.Controls
            Dim hit As T = TryCast(c, T)
            If hit IsNot Nothing AndAlso (match Is Nothing OrElse match(hit)) Then Return hit
            hit = FindControl(c, match)
            If hit IsNot Nothing Then Return hit
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Clicks the grid's cell (its content click, as a "..." button is clicked) while act works the
    ''' dialog of type T it opens; an exception in act closes that dialog and is thrown here.
    ''' </summary>
    Sub ClickCell(Of T As Form)(ByVal grid As DataGridView, ByVal column As String, ByVal row As Integer, ByVal act As Action(Of T))
        Dim failure As Exception = Nothing
        OnDialog(Of T)(Sub(d)
                           Try
                               act(d)
                           Catch ex As Exception
                               failure = ex
                               d.Close()
                           End Try
                       End Sub)
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, New Object() {New DataGridViewCellEventArgs(grid.Columns(column).Index, row)})
        If failure IsNot Nothing Then Throw failure
    End Sub

    ''' <summary>The form's control of the name (late bound, as the forms' own types are not referenced).</summary>
    Function Named(ByVal form As Form, ByVal name As String) As Object
        Return form.Controls.Find(name, True)(0)
    End Function

    Sub Click(ByVal ctrl As Object)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Types a number into the control's entry box and presses Enter.</summary>
    Sub TypeIn(ByVal ctrl As Control, ByVal value As Double)
        Dim box As TextBox = FindControl(Of TextBox)(ctrl)
        box.Text = value.ToString(Globalization.CultureInfo.InvariantCulture)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, New Object() {New KeyEventArgs(Keys.Enter)})
    End Sub

    Function Datum(ByVal unitNo As Integer, ByVal ident As String) As Double
        Dim value As Double = Double.NaN
        FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, ident, value)
        Return value
    End Function

    Sub SetDatum(ByVal unitNo As Integer, ByVal ident As String, ByVal value As Double)
        FZ_FormBase.FZ_FormBase.SetUnitData(unitNo, ident, value)
    End Sub

    ''' <summary>Closes the next message box shown and gives its text.</summary>
    Function OnMessageBox() As Func(Of String)
        Dim text As String = Nothing
        Dim timer As New Timer()
        timer.Interval = 200
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                                           timer.Stop()
                                           Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                           text = CStr(field.GetValue(f))
                                           f.Close()
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return Function() text
    End Function

End Module

''' <summary>
''' A test class whose tests run on a scene group and scene of the stand-in's model other than the
''' first, switched to as the shell's scene (group) switch does; scene group 0, scene 0 again afterwards.
''' </summary>
Public MustInherit Class OnScene
    Implements IDisposable

    Private Declare Unicode Function ChangeSceneGroup Lib "FZ-VBSupport.dll" (ByVal sceneGroupNo As Integer) As Integer
    Private Declare Unicode Function ChangeScene Lib "FZ-VBSupport.dll" (ByVal sceneNo As Integer) As Integer

    Protected Sub New(ByVal sceneGroupNo As Integer, ByVal sceneNo As Integer)
        ChangeSceneGroup(sceneGroupNo)
        ChangeScene(sceneNo)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ChangeSceneGroup(0)
    End Sub

End Class
