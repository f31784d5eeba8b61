''' <summary>
''' A dialog for turning password protection on or off and choosing which of four guarded operations
''' it covers, with the choices kept as flag bits in a Password_SystemData instance. Load reads that
''' instance into the radio buttons and check boxes and remembers the stored password string. OK
''' writes the controls back into the same instance and saves it. Cancel puts the remembered
''' password string back and saves. The change-password button runs a separate dialog and then
''' reloads the shared instance so that it holds what that dialog stored.
''' </summary>
Public Class PasswordSettingForm

    ''' <summary>
    ''' This is the password string as read at load. Cancel writes it back and saves, so any
    ''' password reloaded after the change dialog is replaced by this value.
    ''' </summary>
    Dim password As String              ''前回のUserパスワード
    ''' <summary>
    ''' One instance is shared by load, OK, Cancel and the reload after a password change, so each
    ''' of them sees the others' writes.
    ''' </summary>
    Dim sysData As New Password_SystemData

    Private Sub PasswordSettingForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ''フォームの境界線を変更できないように変更する
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            Call SetupMenuLabel()                                   ''表示用文字列設定
            Call LoadPasswordSettingData()                          ''機能設定データの呼び出し

        Catch ex As OutOfMemoryException                            '' メモリー不足エラー
            ' The inner Try swallows any failure from the shared handler or from closing, so the
            ' out-of-memory path cannot raise a second exception out of Load.
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch
            End Try
        Catch ex As Exception
            ' Any other failure shows its message and closes the form, so OK cannot store what was
            ' not loaded.
            OpenTextData("FZ-PanDASupport")
            Dim msg_title As String = GetText("ErrorTitle")
            Dim msg_text As String = ex.Message
            Call FZ_SharedClass.ShowMsg(msg_title, msg_text, ConfirmForm.BUTTON_TYPE.OK, False)
            Me.Close()
        End Try

    End Sub


    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' This copies the controls into sysData and persists them. The password string is not
        ' touched, so it stays as last loaded.
        Call SavePasswordSettingData()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Only the password string is restored. The flags in sysData keep whatever was last
        ' loaded, because only SavePasswordSettingData changes them.
        sysData.passwordString = password
        sysData.Save()
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        OpenTextData("FZ-PanDASupport")
        Dim helpString As String = GetText("HelpPassword")
        FZ_FormBase.FZ_FormBase.ShowHelp(helpString)                ''指定文字列で、ヘルプ表示を行う
    End Sub

    ''パスワード無しRadioボタンクリック
    Private Sub rdoPasswordNoUsed_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoPasswordNoUsed.CheckedChanged

        ' CheckedChanged also fires when the button is unchecked. That case is ignored because the
        ' paired radio button's handler runs for the newly checked one.
        If rdoPasswordNoUsed.Checked = True Then
            chkAdjustmentSettingChange.Enabled = False
            chkSimpleAdjustment.Enabled = False
            chkDisplayLayoutChange.Enabled = False
            chkToolBoxDisplay.Enabled = False
            btnPasswordChange.Enabled = False
        End If

    End Sub

    ''パスワード有りRadioボタンクリック
    Private Sub rdoPasswordUsed_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoPasswordUsed.CheckedChanged

        If rdoPasswordUsed.Checked = True Then
            chkAdjustmentSettingChange.Enabled = True
            chkSimpleAdjustment.Enabled = True
            chkDisplayLayoutChange.Enabled = True
            chkToolBoxDisplay.Enabled = True
            btnPasswordChange.Enabled = True
        End If

    End Sub

    ''Passwordの変更
    Private Sub btnPasswordChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPasswordChange.Click

        Dim PasswordChange As New PasswordChangeForm
        PasswordChange.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        PasswordChange.Dispose()

        ''パスワードの再取り込み
        sysData.Load()

    End Sub

    '================================================================================
    ''' <summary>
    ''' 表示用文字列設定
    ''' </summary>
    '================================================================================
    Friend Sub SetupMenuLabel()

        OpenTextData("FZ-PanDASupport")

        Me.Text = GetText("PasswordSettingTitle")
        rdoPasswordNoUsed.Text = GetText("PasswordNoUsed")
        rdoPasswordUsed.Text = GetText("PasswordUsed")
        chkAdjustmentSettingChange.Text = GetText("PasswordAdjustmentSettingChange")
        chkSimpleAdjustment.Text = GetText("PasswordSimpleAdjustment")
        chkDisplayLayoutChange.Text = GetText("PasswordDisplayLayoutChange")
        chkToolBoxDisplay.Text = GetText("PasswordToolBoxDisplay")
        btnPasswordChange.Text = GetText("PasswordChange")

        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
        btnHelp.Text = GetText("MenuHelp")

    End Sub

    ''//////////////////////////////////////////////////////////
    ''PasswordSettingデータの呼び出し
    ''/////////////////////////////////////////////////////////
    Friend Sub LoadPasswordSettingData()

        sysData.Load()

        ' Setting Checked here also raises the radio handlers, which repeat the same Enabled
        ' changes.
        If sysData.passwordUsed = True Then                                 ''パスワード機能有
            rdoPasswordUsed.Checked = True
            rdoPasswordNoUsed.Checked = False
            chkAdjustmentSettingChange.Enabled = True
            chkSimpleAdjustment.Enabled = True
            chkDisplayLayoutChange.Enabled = True
            chkToolBoxDisplay.Enabled = True
            btnPasswordChange.Enabled = True
        Else
            rdoPasswordUsed.Checked = False
            rdoPasswordNoUsed.Checked = True
            chkAdjustmentSettingChange.Enabled = False
            chkSimpleAdjustment.Enabled = False
            chkDisplayLayoutChange.Enabled = False
            chkToolBoxDisplay.Enabled = False
            btnPasswordChange.Enabled = False
        End If

        ''チェックボックスデータの設定
        If (sysData.passwordBit And PASSWORD_BIT.SwitchAdjust) = PASSWORD_BIT.SwitchAdjust Then
            chkAdjustmentSettingChange.Checked = True
        Else
            chkAdjustmentSettingChange.Checked = False
        End If

        ' Each flag is tested by masking. With passwordBit 5 and a flag value of 4, 5 And 4 = 4
        ' equals the flag, so the box is checked.
        If (sysData.passwordBit And PASSWORD_BIT.NonStopAdjust) = PASSWORD_BIT.NonStopAdjust Then
            chkSimpleAdjustment.Checked = True
        Else
            chkSimpleAdjustment.Checked = False
        End If

        If (sysData.passwordBit And PASSWORD_BIT.ChangeLayout) = PASSWORD_BIT.ChangeLayout Then
            chkDisplayLayoutChange.Checked = True
        Else
            chkDisplayLayoutChange.Checked = False
        End If

        If (sysData.passwordBit And PASSWORD_BIT.ToolBox) = PASSWORD_BIT.ToolBox Then
            chkToolBoxDisplay.Checked = True
        Else
            chkToolBoxDisplay.Checked = False
        End If

        ' The password is kept for Cancel. It is captured only here, so a later reload does not
        ' change it.
        password = sysData.passwordString

    End Sub

    ''' <summary>
    ''' Writes the radio choice and the four check boxes into sysData and saves. Bits are set with
    ''' Or and cleared with fixed masks, so bits set by other code survive within the low 16.
    ''' </summary>
    Friend Sub SavePasswordSettingData()

        ''認証機能データの設定
        If rdoPasswordUsed.Checked = True Then
            sysData.passwordUsed = True
        Else
            sysData.passwordUsed = False
        End If

        ''チェックボックスデータの設定
        If chkAdjustmentSettingChange.Checked = True Then
            ' Or sets the flag and keeps every other bit.
            sysData.passwordBit = sysData.passwordBit Or PASSWORD_BIT.SwitchAdjust
        Else
            ' The fixed mask &HFFFE clears bit 0 and keeps bits 1 to 15, so a value of 5 becomes
            ' 4. The masks below clear bits 1, 2 and 3 in the same way.
            sysData.passwordBit = sysData.passwordBit And &HFFFE
        End If

        If chkSimpleAdjustment.Checked = True Then
            sysData.passwordBit = sysData.passwordBit Or PASSWORD_BIT.NonStopAdjust
        Else
            sysData.passwordBit = sysData.passwordBit And &HFFFD
        End If

        If chkDisplayLayoutChange.Checked = True Then
            sysData.passwordBit = sysData.passwordBit Or PASSWORD_BIT.ChangeLayout
        Else
            sysData.passwordBit = sysData.passwordBit And &HFFFB
        End If

        If chkToolBoxDisplay.Checked = True Then
            sysData.passwordBit = sysData.passwordBit Or PASSWORD_BIT.ToolBox
        Else
            sysData.passwordBit = sysData.passwordBit And &HFFF7
        End If

        ' This writes every field of sysData, including the password string last loaded or
        ' reloaded.
        sysData.Save()

    End Sub

End Class
