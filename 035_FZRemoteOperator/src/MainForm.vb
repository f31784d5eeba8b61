Imports System.IO

''' <summary>
''' Launcher form. Recent entries are kept in an INI file next to the executable, and the viewer is
''' started with the IP address, line number and image transfer size as arguments.
''' </summary>
Public Class MainForm

    'Constant for the remote client
    Const REMOTE_CLIENT As String = "FZ-RemoteClient.exe"

    Dim CIniFile As IniFile
    Const INI_FILE_NAME As String = "FZ-RemoteOperator.ini"
    Dim IniFileNamePath As String = ""

    'Constant for the limit in the maximum amount of IP address
    Const MAX_IP_ADDRESS As Integer = 32

    'The list that stores IP Address
    Dim IPAddressRecentList As New ArrayList
    'Default line No. If not specified
    Const DefaultLineNo As String = "0"

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Create the path for the ini-file
        IniFileNamePath = My.Application.Info.DirectoryPath.ToString + "\" + INI_FILE_NAME

        CIniFile = New IniFile(IniFileNamePath)


        'Load the saved IP-address
        LoadIPAddress()
    End Sub

    'When the start button is clicked
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' Both buttons are disabled first, so a second Enter cannot start a second viewer. The
        ' form closes on every path, so the buttons are never enabled again.
        btnStart.Enabled = False
        btnCancel.Enabled = False

        Try

            'Extract the IP address and the line number
            Dim strIpAddress As String = ""
            Dim strLineNo As String = ""
            If cmbIPAddress.Text.IndexOf(":") < 0 Then
                strIpAddress = cmbIPAddress.Text
                strLineNo = DefaultLineNo
            Else
                strIpAddress = cmbIPAddress.Text.Substring(0, cmbIPAddress.Text.IndexOf(":"))
                strLineNo = cmbIPAddress.Text.Substring(cmbIPAddress.Text.IndexOf(":") + 1)
                If strLineNo.IndexOf(" ") > 0 Then
                    strLineNo = strLineNo.Substring(0, strLineNo.IndexOf(" "))
                End If
            End If

            'Get information for starting the client application
            'Get the drawing size of the captured image
            Dim strDispImageTransferSize As String = CIniFile.GetValue("FZ-RemoteClient", "dispImageTransferSize")


            'Save the IP address
            SaveIPAddress(strIpAddress, strLineNo)

            'Setup the information for starting the client application
            Dim proc As New Process()
            proc.StartInfo.FileName = REMOTE_CLIENT
            proc.StartInfo.Arguments = strIpAddress + " " + strLineNo + " " + strDispImageTransferSize
            ' Redirecting output requires UseShellExecute to be False.
            proc.StartInfo.RedirectStandardOutput = True
            proc.StartInfo.UseShellExecute = False
            proc.StartInfo.CreateNoWindow = True

            'Start the client application
            proc.Start()

            'Exit the current form when the client application is started
            Me.Close()

        Catch ex As Exception
            ' Every failure, including a failed start or a failed INI access, ends here and closes
            ' the form.
            MsgBox("Error!" + vbCrLf + "The file exist?:" + My.Application.Info.DirectoryPath.ToString + "\" + REMOTE_CLIENT)
            Me.Close()
        End Try

    End Sub

    'When the cancel button is clicked, the current form is closed
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnListSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListSelect.Click
        'Displays a form that lists all controllers on the network
        Dim frm As New ListForm()
        frm.Owner = Me
        frm.ShowInTaskbar = False
        frm.ShowDialog()
        frm.Dispose()

    End Sub

    Private Sub Commons_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbIPAddress.KeyDown, btnCancel.KeyDown, btnStart.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' PerformClick does nothing while Start is disabled, so Enter on an empty box starts
            ' nothing.
            Me.btnStart.PerformClick()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.btnCancel.PerformClick()
        End If
    End Sub

    Private Sub InputArea_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIPAddress.TextChanged
        ' Any text enables Start, including text made only of spaces.
        If cmbIPAddress.Text.Length > 0 Then
            btnStart.Enabled = True
        Else
            btnStart.Enabled = False
        End If

    End Sub

    'Save the IP addresses
    Private Sub SaveIPAddress(ByVal strIPAddress As String, ByVal strLineNo As String)
        'If the file doesn't exist, create it.
        If File.Exists(IniFileNamePath) = False _
        Then
            ' Creates an empty UTF-16 file before the first INI write.
            Dim writer As New StreamWriter(IniFileNamePath, True, System.Text.Encoding.Unicode)
            writer.Close()
        End If

        'Save the IP address
        CIniFile.SetStrValue("Recent", "ipAddress0", strIPAddress + ":" + strLineNo)

        'Add the IP address to the rearmost and remove the old IP address
        'Exclude duplicate IP addresses
        Dim number As Integer = 1
        For i As Integer = 0 To IPAddressRecentList.Count - 1
            Dim s = IPAddressRecentList(i)
            If s.IndexOf(":") < 0 Then
                s = s & ":" & DefaultLineNo
            End If
            If Trim(strIPAddress + ":" + strLineNo) <> Trim(s) Then
                CIniFile.SetStrValue("Recent", "ipAddress" + number.ToString(), s)
                number += 1
                ' Slot 0 holds the current entry, so stopping when number reaches 32 keeps slots 0
                ' to 31, which is MAX_IP_ADDRESS entries.
                If number = MAX_IP_ADDRESS Then
                    Exit Sub
                End If
            End If

        Next

    End Sub

    'Load the saved IP addresses
    Private Sub LoadIPAddress()

        'If the file doesn't exist, exit the procedure
        If File.Exists(IniFileNamePath) = False Then
            Exit Sub
        End If

        Dim i As Integer
        ' Blank slots are skipped, so gaps in the file do not show up in the list.
        For i = 0 To MAX_IP_ADDRESS - 1
            'Get the saved IP addresses and add them to the list
            Dim strRecentEntry As String = CIniFile.GetValue("Recent", "ipAddress" + i.ToString())

            If Trim(strRecentEntry).Length > 0 Then
                IPAddressRecentList.Add(strRecentEntry)
                cmbIPAddress.Items.Add(strRecentEntry)
            End If
        Next

    End Sub

    Private Sub btnSetting_Click(sender As Object, e As EventArgs) Handles btnSetting.Click
        ' Using disposes the dialog, because ShowDialog does not dispose it on close.
        Using frm As New SettingForm
            frm.ShowDialog()
        End Using
    End Sub

End Class
