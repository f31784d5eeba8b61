Imports FHV7AI_Common
Imports FZ_FormBase
Imports FZ_PanDAForm
Public Class SoftwareUpdate
    ''' <summary>
    ''' Fills the three captions from the text resource named after this assembly, picks which
    ''' version parts the version label shows, then applies the shared theme's colors to the form,
    ''' button and panel.
    ''' </summary>
    Private Sub SoftwareUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim theme As ThemeBase = SystemTheme.Theme
        Dim textData As System.IntPtr
        ' The handle opened here is closed right after the three lookups, so every GetText call
        ' has to stay between this open and the close below.
        textData = FZ_FormBase.FZ_FormBase.OpenTextData(Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)
        lblSoftwareUpDate.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "SoftwareUpdate_lblSoftwareUpDate")
        lblCurrentVer.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "SoftwareUpdate_lblCurrentVer")
        btnSoftwareUpdate.Text = FZ_FormBase.FZ_FormBase.GetText(textData, "SoftwareUpdate_btnSoftwareUpdate")
        FZ_FormBase.FZ_FormBase.CloseTextData(textData)
        ' The click handler tests the same -1 value, so the version label and whether the update
        ' may start follow one condition: at -1 the preview, number and update-date parts are
        ' shown, otherwise the actual and two custom parts, each joined by a space.
        If FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.VirtualErr) = -1 Then
            lblCurrentVer_Value.Text = FZ_PanDAForm.FZ_PanDAForm.GetApplicationVersion(FZ_PanDAForm.FZ_PanDAForm.FileVersionType_Index.FullPreview) + " " + FZ_PanDAForm.FZ_PanDAForm.GetApplicationVersion(FZ_PanDAForm.FZ_PanDAForm.FileVersionType_Index.VerNo) + " " + FZ_PanDAForm.FZ_PanDAForm.GetApplicationVersion(FZ_PanDAForm.FZ_PanDAForm.FileVersionType_Index.VerUpDate)
        Else
            lblCurrentVer_Value.Text = FZ_PanDAForm.FZ_PanDAForm.GetApplicationVersion(FZ_PanDAForm.FZ_PanDAForm.FileVersionType_Index.FullActual) + " " + FZ_PanDAForm.FZ_PanDAForm.GetApplicationVersion(FZ_PanDAForm.FZ_PanDAForm.FileVersionType_Index.FullCustom1) + " " + FZ_PanDAForm.FZ_PanDAForm.GetApplicationVersion(FZ_PanDAForm.FZ_PanDAForm.FileVersionType_Index.FullCustom2)
        End If
        Me.BackColor = theme.BackColor
        btnSoftwareUpdate.BackColor = theme.ButtonColor
        flowPanel.BackColor = theme.PanelColor
        flowPanel.BorderStyle = BorderStyle.None
    End Sub

    Private Sub btnSoftwareUpdate_Click(sender As Object, e As EventArgs) Handles btnSoftwareUpdate.Click
        If FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.VirtualErr) = -1 Then
            ' At -1 only an error message is shown and no file dialog or update is started.
            MessageDialog.Show(False, False, False, True, False, "Error", "SIMError_Message", SystemTheme, Me.TopLevelControl)
        Else
            Dim resultDialog As DialogResult = MessageDialog.Show(True, True, False, False, False, "Confirm", "SoftwareUpdate_Verup_Message", SystemTheme, Me.TopLevelControl, New Size(700, 240))
            ' Only OK from the confirmation dialog reaches VersionUp; any other result leaves
            ' everything as it was.
            If resultDialog = Windows.Forms.DialogResult.OK Then VersionUp()

        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick the update tool, checks its version resource, and only then launches it
    ''' with the application folder as its argument.
    ''' </summary>
    Private Sub VersionUp()
        Dim filePathVerup As String = ""

        Dim openFileDialog1 As New OpenFileDialog()
        ' IntPtr.Size is 4 in a 32-bit process and 8 in a 64-bit one, so the filter offers only
        ' the tool build matching this process.
        If IntPtr.Size = 4 Then
            openFileDialog1.Filter = "Remote Verup|RemoteVerup_x86.exe"
        Else
            openFileDialog1.Filter = "Remote Verup|RemoteVerup_x64.exe"
        End If

        If openFileDialog1.ShowDialog(Me) = DialogResult.OK Then
            'フルパス
            filePathVerup = openFileDialog1.FileName
            If IsValidAssemblyInformation(filePathVerup) = False Then
                ' A failed check shows an error and returns without running the picked file.
                MessageDialog.Show(False, False, False, True, False, "SoftwareUpdate_VerupError_Title", "SoftwareUpdate_VerupError_Message", SystemTheme, Me.TopLevelControl)
                Return
            End If
            ' The startup path is wrapped in double quotes so that a folder containing spaces
            ' reaches the tool as a single argument.
            FZ_FormBase.FZ_FormBase.Execute(filePathVerup, """" & Application.StartupPath & """")
        Else
            Return
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the company name, file description and comments fields all equal
    ''' fixed strings; any exception, such as a missing or unreadable file, yields False instead of
    ''' propagating.
    ''' </summary>
    Private Function IsValidAssemblyInformation(filePathVerup As String) As Boolean
        Try
            Dim fgetVi As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(filePathVerup)
            If fgetVi.CompanyName = "OMRON" AndAlso
            fgetVi.FileDescription = "FH/FHV_Remote_Firmware_Upgrade_Tool" AndAlso
            fgetVi.Comments = "FH/FHV_Remote_Firmware_Upgrade_Tool" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
