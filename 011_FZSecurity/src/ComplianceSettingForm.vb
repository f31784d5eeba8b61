' A dialog for choosing the compliance mode, stored as the security value "auditTrailMode" (1
' means the Part11 option, anything else means None). The constructor reads the stored value to
' preselect a radio button and leaves OK disabled until the user changes the selection. OK asks
' for confirmation, then writes the choice with the login credentials held in Config. Only if that
' write succeeds does it clear setting data and reset the system before closing with OK. Captions
' are loaded from the "FZ-Security" text data when the form loads.
Imports FZ_FormBase

Public Class ComplianceSettingForm
    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
        RefreshAuditTrailMode()
        ' Preselecting a radio button in RefreshAuditTrailMode fires CheckedChanged, which enables
        ' OK, so OK must be disabled after that call.
        Me.btnOK.Enabled = False
        MyBase.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    '########################################
    '  OK Button Click
    '########################################
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Answering No leaves the dialog open and writes nothing; semicolons in the notice text
        ' become line breaks.
        If FZ_CustomControl.MessageDialog.Show(MyBase.GetText("ComplianceModeChangeNotice").Replace(";", vbCrLf), Me.Text, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim rc As Integer = SetAuditTrailMode()
        ' Any nonzero code, including -1 from a failed login check, keeps the dialog open and
        ' skips the reset.
        If rc <> 0 Then Exit Sub
        ' The reset follows a successful write, so the new mode applies from a cleared state.
        InitializeController() 'コントロール初期化
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    '########################################
    '  Cancel Button Click
    '########################################
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    '*************************
    '  文字列設定 
    '*************************
    Private Sub SetText()
        'テキスト取得
        MyBase.OpenTextData("FZ-Security")
        Me.Text = MyBase.GetText("ComplianceTab")
        Me.lblAuditTrailModeNotice.Text = MyBase.GetText("ComplianceNotice").Replace(";", vbCrLf)
        Me.btnOK.Text = MyBase.GetText("OK")
        Me.btnCancel.Text = MyBase.GetText("Cancel")
        Me.rdComplianceModeNone.Text = MyBase.GetText("ComplianceModeNone")
        Me.rdComplianceModePart11.Text = MyBase.GetText("ComplianceModePart11")
    End Sub

    '########################################
    '  ラジオボタン変更
    '########################################
    Private Sub rdAuditTrailModeEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdComplianceModeNone.CheckedChanged, rdComplianceModePart11.CheckedChanged
        Me.btnOK.Enabled = True
    End Sub

    '########################################
    '  オーディットトレイルモード変更'
    '########################################
    Private Sub RefreshAuditTrailMode()
        Dim complianceMode As Integer = SecuritySettingForm2.GetSecurityDataInt("auditTrailMode", 0)
        ' Only a stored 1 selects Part11; 0 or any other value selects None.
        If (1 = complianceMode) Then
            Me.rdComplianceModePart11.Checked = True
        Else
            Me.rdComplianceModeNone.Checked = True
        End If
    End Sub

    '########################################
    '  オーディットトレイルモード変更'
    '########################################
    Private Function SetAuditTrailMode() As Integer
        ' Without a valid login the method returns -1 and writes nothing.
        If SecuritySettingForm2.LoginCheck = False Then Return -1
        Dim rc As Integer

        Dim name As String = "auditTrailMode"
        ' Part11 checked gives "1", otherwise "0", matching the values RefreshAuditTrailMode reads
        ' back.
        Dim arg As String = CInt(IIf(Me.rdComplianceModePart11.Checked, 1, 0)).ToString

        rc = FZ_FormBase.FZ_FormBase.SetSecurityParameter(Config.loginUserName, Config.loginPassword, name, arg)
        Return rc
    End Function

    '########################################
    '  初期化
    '########################################
    Private Sub InitializeController()
        FZ_PanDAForm.FZ_PanDAForm.ClearSettingData()
        FZ_PanDAForm.FZ_PanDAForm.SystemReset()
    End Sub

    '*************************
    '  Form_Load
    '*************************
    Private Sub ComplianceSettingForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetText()
    End Sub
End Class
