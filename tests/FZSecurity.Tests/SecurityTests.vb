Imports System.Reflection
Imports FZ_CustomControl
Imports FZ_Security

''' <summary>
''' The security settings program as a user works it: the main window logs in on its first timer
''' tick (the login dialog), then the account list's buttons open the account and policy dialogs.
''' Each test keeps its accounts in a data root of its own.
''' </summary>
Public Class SecurityTests
    Implements IDisposable

    ''' <summary>
    ''' Read when the instance is built, before the constructor changes the variable, so Dispose can
    ''' put it back; if the variable was unset this is Nothing, and setting Nothing in Dispose
    ''' removes the variable again.
    ''' </summary>
    Private ReadOnly oldRoot As String = Environment.GetEnvironmentVariable("FZ_DATA_ROOT")
    ''' <summary>
    ''' A fresh 32-hex-digit folder name for each test instance, so no two tests share account
    ''' files.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "sec" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(root)
        ' Points the program at the empty folder before any account exists, so the administrator
        ' made next lands there.
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", root)
        ' an administrator: from now on the program has to log in
        Assert.Equal(0, FZ_FormBase.FZ_FormBase.SetUserAccount("", "", "admin", 0, "adminpw"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Logging out comes first, while the data root still names the test folder; only then does
        ' the root go back and the folder get deleted with everything under it.
        FZ_FormBase.FZ_FormBase.UserLogout()
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", oldRoot)
        Directory.Delete(root, True)
    End Sub

    <Fact>
    Public Sub AUserAddedFromTheAccountListIsListedWithItsGroup()
        Using form As SecuritySettingForm2 = OpenLoggedIn()
            ' The handler is set up before the Add button is clicked, so it is in place when the
            ' account dialog appears.
            OnDialog(Of UserSettingForm)(Sub(d)
                                             Find(Of SoftKeyboard2)(d, "skbUserNameText").TextString = "op1"
                                             ' Index 2 of the group box is what the list later
                                             ' shows as UG2.
                                             Find(Of ComboBoxEx)(d, "cmbUserGroupId").SelectedIndex = 2
                                             Find(Of SoftKeyboard2)(d, "skbPassword").TextString = "op1pass"
                                             Find(Of SoftKeyboard2)(d, "skbConfirmPassword").TextString = "op1pass"
                                             Click(Find(Of ImageButton)(d, "btnOK"))
                                         End Sub)
            Click(Find(Of ImageButton)(form, "btnAddUser"))

            Assert.Contains("op1 UG2", Listed(form))
            ' A login that returns 0 with the typed password shows the account was stored with it,
            ' not only listed.
            Assert.Equal(0, FZ_FormBase.FZ_FormBase.UserLogin("op1", "op1pass"))
        End Using
    End Sub

    <Fact>
    Public Sub APasswordShorterThanThePolicyIsRefusedWithThePolicyError()
        Using form As SecuritySettingForm2 = OpenLoggedIn()
            OnDialog(Of PasswordPolicySettingForm)(Sub(d)
                                                       ' Turns the minimum-length rule on at 8 characters;
                                                       ' the six-character "short1" used below falls under
                                                       ' it.
                                                       Find(Of CheckBoxEx)(d, "chkPasswordMinimumLengthEnable").Checked = True
                                                       Find(Of ValueSetControl)(d, "valPasswordMinimumLength").Value = 8
                                                       Click(Find(Of ImageButton)(d, "btnOK"))
                                                   End Sub)
            Click(Find(Of ImageButton)(form, "btnPasswordPolicy"))

            Dim policyError As Boolean = False
            OnDialog(Of UserSettingForm)(Sub(d)
                                             Find(Of SoftKeyboard2)(d, "skbUserNameText").TextString = "op2"
                                             Find(Of SoftKeyboard2)(d, "skbPassword").TextString = "short1"
                                             Find(Of SoftKeyboard2)(d, "skbConfirmPassword").TextString = "short1"
                                             ' Set up inside the account dialog's handler and
                                             ' before its OK, so the message raised by the refused
                                             ' password gets answered; while it is open the
                                             ' dialog's policy label is read, then the message is
                                             ' closed.
                                             OnDialog(Of MessageDialog)(Sub(m)
                                                                            policyError = Find(Of LabelEx)(d, "LabelPasswordPolicyErrror").Visible
                                                                            m.Close()
                                                                        End Sub)
                                             Click(Find(Of ImageButton)(d, "btnOK"))
                                             ' After the refusal the account dialog is still open,
                                             ' so Cancel closes it without adding an account.
                                             Click(Find(Of ImageButton)(d, "btnCancel"))
                                         End Sub)
            Click(Find(Of ImageButton)(form, "btnAddUser"))

            Assert.True(policyError)
            ' No row for op2 with group UG0 may appear.
            Assert.DoesNotContain("op2 UG0", Listed(form))
        End Using
    End Sub

    ''' <summary>Shows the main window and logs in as the administrator when its login dialog asks.</summary>
    Private Function OpenLoggedIn() As SecuritySettingForm2
        ' Set up before the form is shown, because the login dialog only appears on the form's
        ' first timer tick.
        OnDialog(Of LoginDialog)(Sub(d)
                                     Find(Of TextBox)(d, "txtUser").Text = "admin"
                                     Find(Of TextBox)(d, "txtPass").Text = "adminpw"
                                     Click(Find(Of ImageButton)(d, "btnOK"))
                                 End Sub)
        Dim form As New SecuritySettingForm2()
        form.Show()
        ' Pumps messages for up to 10 seconds until the list holds a row, that is, until the tick
        ' has logged in and filled the list; if time runs out, the assertion below fails.
        Dim until As DateTime = DateTime.Now.AddSeconds(10)
        While Listed(form).Count = 0 AndAlso DateTime.Now < until
            Application.DoEvents()
        End While
        ' The administrator made in the constructor with group 0 shows as "admin UG0".
        Assert.Contains("admin UG0", Listed(form))
        Return form
    End Function

    Private Function Listed(ByVal form As Form) As List(Of String)
        ' Each row becomes its name and its second column joined by a space, as "admin UG0"; a row
        ' without a second column throws here.
        Return Find(Of ListView)(form, "lvUserAccount").Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & " " & i.SubItems(1).Text).ToList()
    End Function

    Private Sub Click(ByVal ctrl As Control)
        ' Calling the protected OnClick raises the Click event directly, so no mouse input or
        ' focus is needed.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, New Object() {EventArgs.Empty})
    End Sub

End Class
