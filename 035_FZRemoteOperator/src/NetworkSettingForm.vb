''' <summary>
''' Dialog that changes a controller's IP address, subnet mask and gateway by running
''' SearchRemoteFZ.exe with the SetIP command.
''' </summary>
Public Class NetworkSettingForm

    ''' <summary>
    ''' Holds the information of the controller to be configured, including its IP address and other details.
    ''' Expected format: "1.2.3.4 (Line1,3 non-chamber)", "1.2.3.4,5.6.7.8 (Line2 with chamber)", or "1.2.3.4" if no additional information is provided.
    ''' </summary>
    Dim targetControllerInformation As String

    ''' <summary>
    ''' The specific IP address of the target controller to be configured, used in the configuration process.
    ''' </summary>
    Dim targetControllerIpAddress As String

    ''' <summary>
    ''' The worker thread responsible for executing the search command in a separate thread.
    ''' </summary>
    Dim workerThread As Threading.Thread

    ''' <summary>
    ''' A flag indicating whether the operation has been canceled. (true or false)
    ''' </summary>
    Dim bCancel As Boolean = False

    ''' <summary>
    ''' Represents the external process spawned to apply the network settings of the controller.
    ''' </summary>
    Dim proc As System.Diagnostics.Process

    ''' <summary>
    ''' Gets or sets the information of the target controller being configured. 
    ''' Example format: "1.2.3.4 (Line1,3 non-chamber)", "1.2.3.4,5.6.7.8 (Line2 with chamber)", or "1.2.3.4" if no additional information is provided.
    ''' </summary>
    Public Property ControllerInformation() As String
        Get
            Return targetControllerInformation
        End Get
        Set(ByVal value As String)
            targetControllerInformation = value
            Dim idx = value.IndexOf(" (Line")
            If idx < 0 Then
                targetControllerIpAddress = value
                Return
            End If
            targetControllerIpAddress = value.Substring(0, idx)
        End Set
    End Property

    ''' <summary>
    ''' Handles the Click event of the OK button.
    ''' </summary>
    ''' <remarks>
    ''' This method retrieves the input values from the IP address, subnet mask, and default gateway fields.
    ''' It then calls the <see cref="ExecSearchRemoteFZSetIP" /> method to apply the new network settings for the target controller.
    ''' If the operation is successful, the <see cref="DialogResult" /> is set to DialogResult.OK, and the form is closed.
    ''' </remarks>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim newIPAddress = txtIpAddress.IPAddress(1)
        Dim newSubnetMask = txtSubnetMask.IPAddress(0)
        Dim newDefaultGateway = txtDefaultGateway.IPAddress(2)
        ' This runs on the UI thread and blocks it until the helper exits.
        Dim ret = ExecSearchRemoteFZSetIP(targetControllerIpAddress, newIPAddress, newSubnetMask, newDefaultGateway)
        ' On failure the form stays open so the values can be corrected.
        If ret = False Then
            'Cancel to close
            Return
        End If

        'Close the setting form if successful
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles the Click event of the Cancel button.
    ''' Cancels the configuration process and closes the form with DialogResult.Cancel.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        bCancel = True
        ' The helper is killed and awaited, so it has ended before the form closes.
        If proc IsNot Nothing AndAlso Not proc.HasExited Then
            proc.Kill()
            proc.WaitForExit()
        End If
        Me.DialogResult = DialogResult.Cancel
        'Close the form
        Me.Close()
    End Sub

    ''' <summary>
    ''' Applies the new network settings for the specified controller.
    ''' </summary>
    ''' <param name="targetIPAddress">The IP address of the controller to be updated.</param>
    ''' <param name="changedIPAddress">The new IP address to be assigned.</param>
    ''' <param name="changedSubnetMask">The new subnet mask to be assigned.</param>
    ''' <param name="changedDefaultGateway">The new default gateway to be assigned.</param>
    ''' <returns>
    ''' Returns False if any input is invalid, if the external program is missing, or if the operation fails; otherwise, returns True on success.
    ''' </returns>
    ''' <remarks>
    ''' Launches an external process to update the controller settings with the provided parameters.
    ''' </remarks>
    Private Function ExecSearchRemoteFZSetIP(ByVal targetIPAddress As String, ByVal changedIPAddress As String, ByVal changedSubnetMask As String, ByVal changedDefaultGateway As String) As Boolean
        Try
            If String.IsNullOrEmpty(targetIPAddress) Or String.IsNullOrEmpty(changedIPAddress) _
                Or String.IsNullOrEmpty(changedSubnetMask) Or String.IsNullOrEmpty(changedDefaultGateway) _
                Then
                MessageBox.Show("Some inputs are invalid. Please correct them." + vbCrLf + "Possible reasons include:" + vbCrLf + "- One or more values are outside the valid range." + vbCrLf + "- Some required fields are left empty.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            'Specify the DOS program and parameters
            Dim psi As New System.Diagnostics.ProcessStartInfo
            ' The helper is looked up in the application directory, not the working directory.
            psi.FileName = My.Application.Info.DirectoryPath.ToString + "\" + "SearchRemoteFZ.exe"
            psi.RedirectStandardInput = False       'Redirect standard input
            psi.UseShellExecute = False                  'Not to use the shell
            psi.CreateNoWindow = True               'Do not create a new window
            ' Arguments are separated by spaces in the order command, target, new IP, mask,
            ' gateway.
            psi.Arguments = String.Format("{0} {1} {2} {3} {4}", ListForm.SearchRemoteFZCommand.SetIP, targetIPAddress, changedIPAddress, changedSubnetMask, changedDefaultGateway)

            'Launch the DOS program
            If Not System.IO.File.Exists(psi.FileName) Then
                ' A missing helper returns False without any message.
                Return False
            End If
            proc = System.Diagnostics.Process.Start(psi)

            ' Process.Start can return Nothing, hence the check before waiting.
            If proc Is Nothing = False AndAlso Not proc.HasExited Then
                proc.WaitForExit()
            End If
            ' True means the helper was started and has ended.
            Return True
        Catch ex As Exception
            ' Exceptions are written to the console and shown to the user, and the caller sees False.
            Console.WriteLine(ex.Message)
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If proc IsNot Nothing Then
                proc.Dispose()
                proc = Nothing
            End If
        End Try

        Return False
    End Function
End Class
