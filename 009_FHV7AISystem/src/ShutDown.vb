''' <summary>
''' Localizes and themes a shutdown screen when it loads, then handles the shutdown button. The
''' click first checks GetSystemInfo for SIM_READ and stops with an error dialog if it returns -1.
''' Otherwise it asks for confirmation and calls SystemReset unless the dialog returns Cancel. The
''' text handle opened on load is used only inside the load handler.
''' </summary>
Public Class ShutDown

    Private Sub ShutDown_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim theme = SystemTheme().Theme
        '========================================================================
        ' Open text data
        '========================================================================
        Dim objText As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)
        '========================================================================
        ' Set display texts
        '========================================================================
        Me.lblShutDown.Text = FZ_FormBase.FZ_FormBase.GetText(objText, "ShutDown_lblShutDown")
        Me.btnShutDown.Text = FZ_FormBase.FZ_FormBase.GetText(objText, "ShutDown_btnShutDown")

        ' The handle is released only after both GetText lookups, so any new label text must be
        ' read before this call.
        FZ_FormBase.FZ_FormBase.CloseTextData(objText)

        Me.BackColor = theme.BackColor
        Me.btnShutDown.BackColor = theme.ButtonColor
        Me.flowPanel.BackColor = theme.PanelColor
        Me.flowPanel.BorderStyle = Windows.Forms.BorderStyle.None
    End Sub

    Private Sub btnShutDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShutDown.Click

        ' A result of -1 aborts the shutdown before any confirmation is shown.
        If FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.SIM_READ) = -1 Then
            MessageDialog.Show(False, False, False, True, False, "Error", "SIMError_Message", SystemTheme(), Me.TopLevelControl, New System.Drawing.Size())
            Exit Sub
        End If
        ' Any result other than Cancel, including OK, leads to the reset.
        If MessageDialog.Show(True, True, False, False, False, "ShutDown_dialogTitle", "ShutDown_dialogMessage", SystemTheme(), Me.TopLevelControl, New System.Drawing.Size(700, 240)) <> DialogResult.Cancel Then
            FZ_PanDAForm.FZ_PanDAForm.SystemReset()
        End If
    End Sub
End Class
