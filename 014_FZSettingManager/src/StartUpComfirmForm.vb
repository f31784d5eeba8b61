' A dialog whose buttons set DialogResult and close the form: Cancel returns Cancel, Continue
' returns OK, and the save button returns OK only when SaveData reports 0. Caption, button and
' message texts all come from the LORLANIA-SettingManager text data.
Imports System.Windows.Forms
Imports FZ_CustomControl

Public Class StartUpComfirmForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Private Sub StartUpComfirmForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set form parameters(for each form)
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        SetText()
    End Sub

    Private Sub SetText()
        ' Must run before the GetText calls below, which read from this text data.
        Me.OpenTextData("LORLANIA-SettingManager")
        Me.Text = GetText("StartUpTitle")
        btnContinue.Text = GetText("btnContinue1") & vbNewLine & GetText("btnContinue2")
        lblMessage.Text = GetText("MsgStart1") & vbNewLine & vbNewLine & _
                     GetText("MsgStart2") & vbNewLine & vbNewLine & _
                     GetText("MsgStart3") & vbNewLine & vbNewLine & _
                     GetText("MsgStart4")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSaveContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveContinue.Click
        ' A nonzero SaveData result shows an error message; the result becomes Cancel only if that
        ' message is confirmed with OK, and the form closes either way.
        If FZ_PanDAForm.FZ_PanDAForm.SaveData() <> 0 Then
            If FZ_CustomControl.MessageDialog.Show(GetText("SaveDataErr"), GetText("MsgboxErrorTitle"), MessageBoxButtons.OK) = DialogResult.OK Then
                Me.DialogResult = DialogResult.Cancel
            End If
        Else
            Me.DialogResult = DialogResult.OK
        End If

        Me.Close()

    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
