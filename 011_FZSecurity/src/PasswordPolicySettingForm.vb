''' <summary>
''' Dialog for editing the password policy. On load it reads three stored settings through
''' SecuritySettingForm2 (minimum length, format requirement, validity days) and maps them onto
''' check boxes and value controls, where a negative stored number means the rule is off. On OK it
''' checks the login, encodes the controls into one comma-separated string and saves it under the
''' key passwordPolicy with the logged-in credentials from Config, then checks the login again. The
''' dialog result reports the outcome: OK when saved, Abort when a login check fails, Cancel when
''' dismissed.
''' </summary>
Public Class PasswordPolicySettingForm
    Private username As String
    Private passwd As String

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Labels are filled before the stored values are loaded, and the fixed border stops the dialog
    ''' from being resized.
    ''' </summary>
    Private Sub PasswordPolicySettingForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetText()
        RefreshPasswordExSetting()
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
    End Sub

    ''' <summary>
    ''' Abort is returned if either check fails, so a caller can tell a rejected login from a user
    ''' cancel; a failure after the save still gives Abort even though UpdateSecurityParameter has
    ''' already run.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' ログインチェック
        If False = SecuritySettingForm2.LoginCheck() Then
            Me.DialogResult = Windows.Forms.DialogResult.Abort
            Me.Close()
            Return
        End If

        ' パスワードポリシーの設定を行う
        UpdateSecurityParameter()

        ' ログインチェック
        If False = SecuritySettingForm2.LoginCheck() Then
            Me.DialogResult = Windows.Forms.DialogResult.Abort
            Me.Close()
            Return
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SetText()
        OpenTextData("LORLANIA-Security")
        Me.Text = GetText("PasswordExSetting")
        chkPasswordMinimumLengthEnable.Text = GetText("PasswordMinimumLength")
        chkPasswordFormatEnable.Text = GetText("PasswordFormat")
        chkPasswordValidDaysEnable.Text = GetText("PasswordValidDays")
        lblPasswordDays.Text = GetText("PasswordDays")
    End Sub

    ''' <summary>
    ''' The length input stays usable only while its rule is enabled; the validity days input
    ''' follows the same pattern.
    ''' </summary>
    Private Sub chkPasswordMinimumLengthEnable_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPasswordMinimumLengthEnable.CheckStateChanged
        valPasswordMinimumLength.Enabled = chkPasswordMinimumLengthEnable.Checked
    End Sub

    Private Sub chkPasswordValidDaysEnable_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPasswordValidDaysEnable.CheckStateChanged
        valPasswordValidDays.Enabled = chkPasswordValidDaysEnable.Checked
    End Sub

    Private Sub UpdateSecurityParameter()
        Dim passwordPolicy As String
        Dim keyName As String = "passwordPolicy"
        Dim passwordMinimumLength As Integer
        Dim passwordFormat As Integer
        Dim passwordValidDays As Integer

        ' A disabled rule is written as -1, the same value RefreshPasswordExSetting reads as off;
        ' for example, length 8 checked with format and days unchecked gives "8,0,-1".
        passwordMinimumLength = CInt(IIf(chkPasswordMinimumLengthEnable.Checked, valPasswordMinimumLength.Value, -1).ToString)
        passwordFormat = IIf(chkPasswordFormatEnable.Checked, 1, 0)
        passwordValidDays = IIf(chkPasswordValidDaysEnable.Checked, valPasswordValidDays.Value, -1)

        passwordPolicy = String.Format("{0},{1},{2}", passwordMinimumLength, passwordFormat, passwordValidDays)

        ' ログイン中のユーザーID、パスワードを取得(ログインチェック時に設定している)
        SecuritySettingForm2.LoginCheck()

        SetSecurityParameter(Config.loginUserName, Config.loginPassword, keyName, passwordPolicy)
    End Sub

    Private Sub RefreshPasswordExSetting()
        Dim nPasswordFormat As Integer

        Dim nPasswordMinimumLength As Integer = SecuritySettingForm2.GetSecurityDataInt("passwordMinimumLength", -1)
        chkPasswordMinimumLengthEnable.Checked = nPasswordMinimumLength >= 0
        valPasswordMinimumLength.Value = nPasswordMinimumLength
        valPasswordMinimumLength.Enabled = chkPasswordMinimumLengthEnable.Checked

        nPasswordFormat = SecuritySettingForm2.GetSecurityDataInt("passwordFormat", 0)
        chkPasswordFormatEnable.Checked = (nPasswordFormat = 1)

        Dim nPasswordValidDays As Integer = SecuritySettingForm2.GetSecurityDataInt("passwordValidDays", -1)
        chkPasswordValidDaysEnable.Checked = (nPasswordValidDays >= 0)
        valPasswordValidDays.Enabled = chkPasswordValidDaysEnable.Checked
        ' When the rule is off, the days box shows 30 as a starting value instead of the stored
        ' negative number.
        If valPasswordValidDays.Enabled Then
            valPasswordValidDays.Value = nPasswordValidDays
        Else
            valPasswordValidDays.Value = 30
        End If
    End Sub
End Class
