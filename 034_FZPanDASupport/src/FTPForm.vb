Imports FZ_CustomControl.CvsData
Imports FZ_CustomControl.SharedClass
Imports FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm

Public Class FTPForm

    ''' <summary>
    ''' These two fields hold the user name and password that were showing when Anonymous was last
    ''' checked; the else branch of the check box handler writes them back, and they stay empty
    ''' until the box is first checked.
    ''' </summary>
    Private m_User As String = ""       '‚t‚r‚d‚q–¼ˆêŽž‘Þ”ð—p
    Private m_PassWord As String = ""   '’ˆÅ‚“¨ˆêŽž‘Þ”ð—p

    Private Sub FTPForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            '‰æ–ÊƒZƒbƒgƒAƒbƒv
            Call SetupMenuLabel()
            ' Labels are set before data is loaded. Setting the radio buttons and the Anonymous
            ' box inside LoadFTPData raises their change handlers, which set the box limits and
            ' enabled states.
            Call LoadFTPData()
        Catch ex As OutOfMemoryException
            ' Only OutOfMemoryException is caught here. The inner Try discards any failure of the
            ' report or of Close, so nothing further is raised from the Load handler.
            Try
                Call ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch
            End Try
        End Try
    End Sub

    '********************************************************************************
    '‚t‚s‚o—p‚d‚f•ÒW—“ü—ÍOFF
    '********************************************************************************
    Private Sub rdoFTPUnused_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFTPUnused.CheckedChanged

        If (rdoFTPUnused.Checked = True) Then
            ' The minimum must drop to 0 before the value is set to 0, because the use branch
            ' raised it to 1.
            numAdd1.MinValue = 0
            numAdd1.Value = 0
            numAdd2.Value = 0
            numAdd3.Value = 0
            numAdd4.Value = 0
            '‘—M—“ü—Í—“ü—ÍOFF
            Call ChangeEnableControl(False)
        End If

    End Sub

    '********************************************************************************
    '‚t‚s‚o—p‚d‚f•ÒW—“ü—ÍON
    '********************************************************************************
    Private Sub rdoFTPUse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFTPUse.CheckedChanged

        If (rdoFTPUse.Checked = True) Then
            numAdd1.MinValue = 1
            numAdd1.Value = 1
            '‘—M—“ü—Í—“ü—ÍON
            Call ChangeEnableControl(True)
        End If

    End Sub

    '********************************************************************************
    'ˆêŽž“o˜^ˆ—
    '********************************************************************************
    Private Sub chkAnonyMouse_CheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAnonymous.CheckStateChanged
        ' Checking stores the current entries before overwriting them. When a stored user name of
        ' "Anonymous" is loaded, this branch stores "Anonymous" and the loaded password, so
        ' unchecking later restores those values.
        If (chkAnonymous.Checked = True) Then
            '‚t‚r‚d‚q–¼’ˆÅ‚“¨‚ðÝ’è–¼‚æ‚èƒRƒs[ˆÚ‚·
            m_User = skbUserName.TextString
            m_PassWord = skbUserPass.TextString
            '‚t‚r‚d‚q–¼@Anonymous
            skbUserName.TextString = "Anonymous"
            '‚t‚r‚d‚q–¼Enableói”ñEnable
            skbUserName.Enabled = False
            '‚t‚r‚d‚q’ˆÅ
            skbUserPass.TextString = ""
            '‚t‚r‚d‚q’ˆÅEnableói”ñEnable
            skbUserPass.Enabled = False
        Else
            '‚t‚r‚d‚q–¼ˆêŽž‘Þ”ðŒã‚Émember•Ï”‚©‚çÝ’è
            skbUserName.TextString = m_User
            '‚t‚r‚d‚q–¼Enableói”ñEnable
            skbUserName.Enabled = True
            '‚t‚r‚d‚q’ˆÅˆêŽž‘Þ”ðŒã‚Émember•Ï”‚©‚çÝ’è
            skbUserPass.TextString = m_PassWord
            '‚t‚r‚d‚q’ˆÅEnableói”ñEnable
            skbUserPass.Enabled = True
        End If
    End Sub

    '********************************************************************************
    'OK{’ypmŠó‰Ÿƒ{ƒ^ƒ“@’è”
    '********************************************************************************
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click

        'Ý’è’lƒZ[ƒu
        Call SaveFTPData()
        ' The form closes only after SaveFTPData returns.
        Me.Close()

    End Sub

    '********************************************************************************
    'Öƒ{ƒ^ƒV@’è”
    '********************************************************************************
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        ' Edits are dropped here, because SaveFTPData is only called from the OK handler.
        Me.Close()
    End Sub

    '********************************************************************************
    'ŠO•”ƒwƒ‹ƒvŒÄo‚µiƒwƒ‹ƒvƒtƒ@ƒCƒ‹ƒpƒX‚È‚Çj@’è”
    '********************************************************************************
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.Click
        Dim index As String = ""        'ƒwƒ‹ƒvƒtƒ@ƒCƒ‹“à‚ÌŠY“–Žw’èˆÊ’u(ID‚â‚PIndex)
        ' OpenTextData is called before GetText, the same pairing SetupMenuLabel uses, and the
        ' text found under "HelpFTP" is passed to ShowHelp as the help position.
        Call OpenTextData("FZ-PanDASupport")
        index = GetText("HelpFTP")
        FZ_FormBase.FZ_FormBase.ShowHelp(index)
    End Sub

    '******************************************************************
    '‰æ–ÊƒZƒbƒgƒAƒbƒvŽž‰æ–ÊƒRƒ“ƒ|[ƒlƒ“ƒg‚É•¶Žš—ñ‚ð‘ã“ü‚·‚é
    '******************************************************************
    Friend Sub SetupMenuLabel()

        'TEXT‚Ì‚“Žæ“¾
        Call OpenTextData("FZ-PanDASupport")

        '―ETP
        Me.Text = GetText("FTPTitle")
        '‚t‚r‚d‚q–¼@—“ü—˜_—pƒ‰ƒxƒ‹
        rdoFTPUnused.Text = GetText("FTPUnused")
        '‚t‚r‚d‚q–¼@—“ü—˜_—pƒ‰ƒxƒ‹
        rdoFTPUse.Text = GetText("FTPUse")
        '‚t‚r‚d‚q–¼@—“ü—˜_—pƒ‰ƒxƒ‹
        lblAddress.Text = GetText("FTPAddress")
        '‚t‚r‚d‚q–¼@—“ü—˜_—pƒ‰ƒxƒ‹
        lblUserName.Text = GetText("FTPUser")
        '‚t‚r‚d‚q–¼@—“ü—˜_—pƒ‰ƒxƒ‹
        lblUserPass.Text = GetText("FTPPassword")
        '‚t‚r‚d‚q–¼@—“ü—˜_—pƒ‰ƒxƒ‹
        lblFtpPortNo.Text = GetText("FTPPort")
        '‚f‚j@ŒˆŽb
        btnOK.Text = GetText("MenuOK")
        '‚b‚`‚m‚b‚d‚k
        btnCancel.Text = GetText("MenuCancel")
        '‚g‚d‚k‚o@ƒwƒ‹ƒv
        btnHelp.Text = GetText("MenuHelp")

    End Sub

    ''' <summary>
    ''' One instance is shared by LoadFTPData and SaveFTPData for the life of the form, so Save
    ''' writes back through the same object that Load filled.
    ''' </summary>
    Dim sysData As New FTP_SystemData
    '******************************************************************
    '‰æ–ÊƒZƒbƒgƒAƒbƒvŽžFTPƒf[ƒ^Šm”F
    '******************************************************************
    Friend Sub LoadFTPData()
        'DB‚©‚ç“Ç‚Ýž‚Ý
        sysData.Load()
        Dim IPAddress() As String
        If sysData.ftpAddress = "0.0.0.0" Then
            '‚t‚r‚d‚q–¼@—“ü—˜_—pƒ‰ƒxƒ‹
            rdoFTPUnused.Checked = True
        Else
            '‚t‚r‚d‚q–¼@—“ü—˜_—pƒ‰ƒxƒ‹
            rdoFTPUse.Checked = True
            'Ö‚PFIP‚ÌŠe2Œ…‚ð’Šo‚·‚é
            IPAddress = sysData.ftpAddress.Split(New Char() {"."c})
            '”’l“ü—ÍiPƒÊj
            numAdd1.Value = CDbl(IPAddress(0))
            '”’l“ü—ÍiQƒÊj
            numAdd2.Value = CDbl(IPAddress(1))
            '”’l“ü—ÍiRƒÊj
            numAdd3.Value = CDbl(IPAddress(2))
            '”’l“ü—ÍiSƒÊj
            numAdd4.Value = CDbl(IPAddress(3))
        End If

        '‚t‚r‚d‚q–¼@
        skbUserName.TextString = sysData.userName
        '‚t‚r‚d‚q’ˆÅ
        skbUserPass.TextString = sysData.userPassword

        ' The check box is set after the name and password are filled in, so its handler, when it
        ' fires, stores the loaded values.
        If sysData.userName = "Anonymous" Then
            chkAnonymous.Checked = True
        Else
            chkAnonymous.Checked = False
        End If

        '—‚s‚o@
        numFtpPortNo.Value = CDbl(sysData.ftpPortNo)

    End Sub

    '******************************************************************
    'Ý’è’l•Û‘¶i“Æ—§ƒŒƒRƒ“ƒgƒ‰j
    '******************************************************************
    Friend Sub SaveFTPData()

        '‚t‚s‚o—p‚d‚f“ƒŽZbg
        If rdoFTPUnused.Checked Then
            sysData.ftpAddress = "0.0.0.0"
        Else
            sysData.ftpAddress = String.Format("{0}.{1}.{2}.{3}", numAdd1.Measurement, numAdd2.Measurement, numAdd3.Measurement, numAdd4.Measurement)
        End If

        '‚t‚r‚d‚q–¼
        sysData.userName = skbUserName.TextString
        '‚t‚r‚d‚q’ˆÅ
        sysData.userPassword = skbUserPass.TextString
        '‚t‚s‚o‚o‚q‚s
        sysData.ftpPortNo = CStr(numFtpPortNo.Measurement)

        ' The port is stored as a string through CStr, and LoadFTPData reads it back with CDbl.
        sysData.Save()

    End Sub

    '******************************************************************
    'ƒRƒ“ƒgƒ[ƒ‹‚ÌEnableON/OFFØ‚è‘Ö‚¦
    '******************************************************************
    Friend Sub ChangeEnableControl(ByVal enable As Boolean)

        ' The address boxes, the Anonymous box and the port box follow the enable argument
        ' directly. While Anonymous is checked, the user name and password stay disabled even when
        ' enabling, so turning FTP on does not unlock the fixed "Anonymous" entry.
        numAdd1.Enabled = enable
        numAdd2.Enabled = enable
        numAdd3.Enabled = enable
        numAdd4.Enabled = enable
        '‚t‚r‚d‚q–¼ ‚t‚r‚d‚q’ˆÅ
        If (chkAnonymous.Checked = True) Then
            skbUserName.Enabled = False
            skbUserPass.Enabled = False
        Else
            skbUserName.Enabled = enable
            skbUserPass.Enabled = enable
        End If
        '‚`‚m‚n‚m‚x‚l‚n‚t‚r
        chkAnonymous.Enabled = enable
        '‚o‚n‚q‚s
        numFtpPortNo.Enabled = enable
    End Sub

End Class
