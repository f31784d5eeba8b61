Imports System.Reflection

''' <summary>
''' Drives the library's forms as a user does: a click or a key runs the control's own OnClick or
''' OnKeyDown, and a modal dialog is worked from a timer that ticks inside its message loop.
''' </summary>
Friend Module Ui
    Sub Click(ByVal ctrl As Control)
        Raise(ctrl, "OnClick", EventArgs.Empty)
    End Sub

    Sub PressKey(ByVal ctrl As Control, ByVal key As Keys)
        Raise(ctrl, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    Sub Raise(ByVal ctrl As Control, ByVal method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, New Object() {e})
    End Sub

    ''' <summary>A field of a form or control that has no name to find it by.</summary>
    Function Field(Of T)(ByVal obj As Object, ByVal name As String) As T
        Return CType(obj.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(obj), T)
    End Function

    ''' <summary>Shows the controls on a form (their Load starts the change events).</summary>
    Function Host(ByVal ParamArray controls As Control()) As Form
        Dim form As New Form()
        form.Controls.AddRange(controls)
        form.Show()
        Application.DoEvents()
        Return form
    End Function
End Module
