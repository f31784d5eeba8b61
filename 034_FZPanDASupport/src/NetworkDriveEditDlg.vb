''' <summary>
''' Dialog for editing a network share's name, folder, user name and password. Each property reads
''' and writes its text box directly, so a caller sets the values before showing the dialog and
''' reads them back after an OK result. On load it disables the share-name box and fills every
''' caption from text looked up by key. OK closes the dialog with DialogResult.OK only when none of
''' the four boxes contains a slash; otherwise it shows the loaded error text and the dialog stays
''' open.
''' </summary>
Public Class NetworkDriveEditDlg
    ''' <summary>
    ''' Filled during Load and shown by the OK handler when validation fails.
    ''' </summary>
    Dim errmessage As String

    ''' <summary>
    ''' The properties hold no state of their own; the values live only in the text boxes.
    ''' </summary>
    Public Property ShareName As String
        Set(value As String)
            txtShareName.TextString = value
        End Set
        Get
            Return txtShareName.TextString
        End Get
    End Property
    Public Property ShareFolder As String
        Set(value As String)
            txtShareFolder.TextString = value
        End Set
        Get
            Return txtShareFolder.TextString
        End Get
    End Property
    Public Property UserName As String
        Set(value As String)
            txtUserName.TextString = value
        End Set
        Get
            Return txtUserName.TextString
        End Get
    End Property
    Public Property Password As String
        Set(value As String)
            txtPassword.TextString = value
        End Set
        Get
            Return txtPassword.TextString
        End Get
    End Property

    ''' <summary>
    ''' All four fields are checked even after one fails, and a single flag collects the outcome, so
    ''' a folder of "a/b" rejects the whole dialog even when the other fields have no slash.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim result As Boolean = True

        ' IndexOf returns -1 when the character is absent, so >= 0 catches a slash at any
        ' position, including the first.
        If txtShareName.TextString.IndexOf("/") >= 0 Then
            result = False
        End If
        If txtShareFolder.TextString.IndexOf("/") >= 0 Then
            result = False
        End If
        If txtUserName.TextString.IndexOf("/") >= 0 Then
            result = False
        End If
        If txtPassword.TextString.IndexOf("/") >= 0 Then
            result = False
        End If

        If result = False Then
            FZ_CustomControl.MessageDialog.Show(errmessage, Me.Text, MessageBoxButtons.OK)
        Else
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub NetworkDriveEditDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The user cannot type a share name, so only a caller's ShareName assignment changes
            ' it.
            txtShareName.Enabled = False
            ' Set form contorl
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.OpenTextData("LORLANIA-PanDASupport")
            Me.Text = Me.GetText("NetworkDriveSettingTitle")
            lblShareName.Text = Me.GetText("NetworkDriveSettingName")
            lblShareFolder.Text = Me.GetText("NetworkDriveSettingFolder2")
            lblUserName.Text = Me.GetText("NetworkDriveSettingUser")
            lblPassword.Text = Me.GetText("NetworkDriveSettingPassword")
            btnOK.Text = Me.GetText("MenuOK")
            btnCancel.Text = Me.GetText("MenuCancel")

            errmessage = Me.GetText("NetworkDriveSettingErr1")

            txtShareName.Caption = Me.lblShareName.Text
            ' The folder box takes its caption from a different key than its label.
            txtShareFolder.Caption = Me.GetText("NetworkDriveSettingFolder")
            txtUserName.Caption = Me.lblUserName.Text
            txtPassword.Caption = Me.lblPassword.Text
        Catch ex As System.OutOfMemoryException
            ' An out-of-memory error during loading goes to the shared handler and the dialog is
            ' closed, and any exception raised while doing so is swallowed.
            Try
                Call FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch
            End Try
        End Try
    End Sub
End Class
