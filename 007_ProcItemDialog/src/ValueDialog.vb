''' <summary>A dialog that sets the value of a parameter row of a grid.</summary>
Public Interface IValueDialog
    Inherits IDisposable
    Function ShowValueDialog(ByVal owner As IWin32Window) As DialogResult
End Interface

''' <summary>Makes the value dialog of a parameter row.</summary>
Public Class ValueDialogFactory
    ''' <summary>The dialog of a parameter row: its setting dialog where its definition names one, else the row's value; Nothing for a group.</summary>
    Public Shared Function CreateValueDialog(ByVal row As VariableManager.ParamDataRow) As IValueDialog
        If row Is Nothing OrElse row.Definition Is Nothing Then Return Nothing
        If row.Definition.XmlPath <> "" Then
            Dim dialog As IProcItemDialog = DialogFactory.CreateSettingDialog(row.Definition.XmlPath, row.Definition.SettingNode, row.UnitNo, row.Definition.Ident, row.Definition.MultiNo)
            If dialog IsNot Nothing Then
                dialog.Title = row.Text
                Return New SettingValueDialog(dialog)
            End If
        End If
        Return New ValueDialog(row)
    End Function

    ''' <summary>A parameter's setting dialog, which writes the unit's data itself on OK.</summary>
    Private Class SettingValueDialog
        Implements IValueDialog

        Private m_dialog As IProcItemDialog

        Public Sub New(ByVal dialog As IProcItemDialog)
            m_dialog = dialog
        End Sub

        Public Function ShowValueDialog(ByVal owner As IWin32Window) As DialogResult Implements IValueDialog.ShowValueDialog
            Return m_dialog.ShowSettingDialog(owner)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If TypeOf m_dialog Is IDisposable Then DirectCast(m_dialog, IDisposable).Dispose()
        End Sub
    End Class
End Class

''' <summary>The row's value in a text box; OK writes it to the unit.</summary>
Public Class ValueDialog
    Inherits Form
    Implements IValueDialog

    Private m_row As VariableManager.ParamDataRow
    Private m_text As New TextBox()

    Public Sub New(ByVal row As VariableManager.ParamDataRow)
        m_row = row
        Text = row.Text
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False
        MaximizeBox = False
        ClientSize = New Size(320, 70)
        m_text.SetBounds(10, 10, 300, 20)
        m_text.Text = row.Value
        Dim ok As New Button()
        ok.Text = Common.GetText("MenuOK")
        ok.DialogResult = DialogResult.OK
        ok.SetBounds(150, 40, 75, 24)
        Dim cancel As New Button()
        cancel.Text = Common.GetText("MenuCancel")
        cancel.DialogResult = DialogResult.Cancel
        cancel.SetBounds(235, 40, 75, 24)
        Controls.AddRange(New Control() {m_text, ok, cancel})
        AcceptButton = ok
        CancelButton = cancel
    End Sub

    Public Function ShowValueDialog(ByVal owner As IWin32Window) As DialogResult Implements IValueDialog.ShowValueDialog
        Dim result As DialogResult = ShowDialog(owner)
        If result = DialogResult.OK Then m_row.Value = m_text.Text
        Return result
    End Function

End Class
