' Loads stored logging settings into the form's radio buttons, check boxes and folder fields, lets
' the user edit them, and writes them back when OK is pressed. One Logging_SystemData instance
' carries the values: SetLoggingData calls its Load and turns the string codes "0", "1" and "2"
' into control states, and SaveLoggingData turns the controls back into the same codes before
' calling Save. Choosing memory storage for images disables the image folder, prefix and switch
' controls. On WinCE, a folder name without a leading backslash gets one added.
Imports FZ_CustomControl
Imports FZ_PanDAForm
Imports FZ_FormBase

Public Class LoggingSettingForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Shared by SetLoggingData and SaveLoggingData. A field whose stored code matches no control
    ''' is left as loaded and is saved back unchanged.
    ''' </summary>
    Private sysData As Logging_SystemData = New Logging_SystemData


    ''' <summary>
    ''' Root folders and label texts are set before SetLoggingData fills in folder names and
    ''' choices. Out-of-memory errors go to the shared handler, and any other error shows its
    ''' message; the form closes in both cases.
    ''' </summary>
    Private Sub LoggingSettingForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.fldImagePath.RootFolder = FZ_SharedClass.GetFolderPath(FZ_SharedClass.FOLDERNAME.Root)
            Me.fldDataPath.RootFolder = FZ_SharedClass.GetFolderPath(FZ_SharedClass.FOLDERNAME.Root)
            Call SetupMenuLabel()

            Call SetLoggingData()

        Catch ex As OutOfMemoryException
            ' The nested Try means a failure while closing after an out-of-memory error is
            ' ignored.
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch

            End Try

        Catch ex As Exception 'その他のエラーをキャッチ
            ' Other errors show the error text and close the form.
            Dim strMsg As String
            Dim strMsgTitle As String
            ' OpenTextData runs before GetText so that the title is read from the
            ' "FZ-PanDASupport" text data.
            OpenTextData("FZ-PanDASupport")
            strMsgTitle = GetText("ErrorTitle")
            strMsg = ex.Message
            FZ_SharedClass.ShowMsg(strMsgTitle, strMsg, ConfirmForm.BUTTON_TYPE.OK, False)
            Try
                Me.Close()
            Catch

            End Try
            Exit Sub
        End Try

    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click


        ' Saving runs before Close, while the controls still hold the user's choices.
        Call SaveLoggingData()
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Try
            Me.Close()
        Catch ex As OutOfMemoryException
            FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex)
            Exit Sub
        End Try

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        OpenTextData("FZ-PanDASupport")
        ' The help file name is not fixed in code; it comes from the text data under
        ' "HelpLoggingSetting".
        Dim strFile As String = GetText("HelpLoggingSetting")
        Call FZ_FormBase.FZ_FormBase.ShowHelp(strFile)
    End Sub

    ''' <summary>
    ''' The image and data panels reuse the same text keys, so their matching options always carry
    ''' the same wording.
    ''' </summary>
    Friend Sub SetupMenuLabel()

        OpenTextData("FZ-PanDASupport")
        Me.Text = GetText("LoggingSettingTitle")
        Me.pnlImgLogging.TitleText = GetText("LoggingSettingImage")
        Me.rdoImgNotSave.Text = GetText("LoggingSettingNotSave")
        Me.rdoImgSaveAll.Text = GetText("LoggingSettingSaveALL")
        Me.rdoImgCaseNG.Text = GetText("LoggingSettingSaveCaseNG")
        Me.pnlDataLogging.TitleText = GetText("LoggingSettingData")
        Me.rdoDataNotSave.Text = GetText("LoggingSettingNotSave")
        Me.rdoDataSaveAll.Text = GetText("LoggingSettingSaveALL")
        Me.rdoDataCaseNG.Text = GetText("LoggingSettingSaveCaseNG")
        Me.lblImageFolder.Text = GetText("LoggingSettingSaveFolder")
        Me.lblDataFolder.Text = GetText("LoggingSettingSaveFolder")
        Me.lblImagePrefix.Text = GetText("LoggingSettingSavePrefix")
        Me.chkSwitchJudge.Text = GetText("LoggingSettingSaveSwitchJudge")
        Me.chkSwitchScn.Text = GetText("LoggingSettingSaveSwitchScene")


        Me.pnlMeasureMode.TitleText = GetText("LoggingSettingMode")
        Me.rdoLoggingPriority.Text = GetText("LoggingSettingLogging")
        Me.rdoMeasurePriority.Text = GetText("LoggingSettingMeasure")

        Me.pnlImgSaveIn.TitleText = GetText("LoggingSettingSaveDestination")
        Me.pnlDataSaveIn.TitleText = GetText("LoggingSettingSaveDestination")
        Me.rdoSaveMem.Text = GetText("LoggingSettingSaveMem")
        Me.rdoSaveFile.Text = GetText("LoggingSettingSaveFile")

        Me.btnOK.Text = GetText("MenuOK")
        Me.btnCancel.Text = GetText("MenuCancel")
        Me.btnHelp.Text = GetText("MenuHelp")

    End Sub

    ''' <summary>
    ''' Fills every control from the freshly loaded settings. A code other than "0", "1" or "2"
    ''' leaves that group's radio buttons as they were.
    ''' </summary>
    Friend Sub SetLoggingData()

        sysData.Load()


        '画像ロギングのデータ有無
        If sysData.imageLogging = "0" Then
            rdoImgNotSave.Checked = True
        ElseIf sysData.imageLogging = "1" Then
            rdoImgCaseNG.Checked = True
        ElseIf sysData.imageLogging = "2" Then
            rdoImgSaveAll.Checked = True
        End If

        '画像ロギングの保存先
        If sysData.imageLoggingDirectory = "" Or sysData.imageLoggingDirectory = Nothing Then
            ' An empty or Nothing image directory means memory storage; any stored path selects
            ' file storage.
            rdoSaveMem.Checked = True
        Else
            rdoSaveFile.Checked = True
        End If

        '保存先Pathの設定
        If sysData.imageLoggingDirectory = "" Then
            ' With no stored folder, the stored sub-folder is shown if there is one; otherwise
            ' WinCE shows the RAMDisk folder and other platforms show "?".
            If sysData.imageLoggingDirectorySub <> "" Then
                Me.fldImagePath.FolderName = sysData.imageLoggingDirectorySub
            ElseIf System.Environment.OSVersion.Platform <> PlatformID.WinCE Then
                Me.fldImagePath.FolderName = "?"
            Else
                Me.fldImagePath.FolderName = FZ_SharedClass.GetFolderPath(FZ_SharedClass.FOLDERNAME.RAMDisk)
            End If
        Else
            ' A stored directory is shown as is and takes priority over the sub-folder value.
            Me.fldImagePath.FolderName = sysData.imageLoggingDirectory
        End If

        '接頭語の設定
        Me.skbImagePrefix.TextString = sysData.imageLoggingHeader

        'Judge変更の設定
        If sysData.imageLoggingJudge = 0 Then
            ' Any non-zero value checks the box. For example, a stored 2 shows as checked and is
            ' saved back as 1.
            Me.chkSwitchJudge.Checked = False
        Else
            Me.chkSwitchJudge.Checked = True
        End If

        'Scene変更のチェック
        If sysData.imageLoggingScene = 0 Then
            Me.chkSwitchScn.Checked = False
        Else
            Me.chkSwitchScn.Checked = True
        End If

        'Logging Mode
        If sysData.imageLoggingPriority = "0" Then
            ' Priority code "0" selects logging priority and "1" selects measurement priority.
            rdoLoggingPriority.Checked = True
        ElseIf sysData.imageLoggingPriority = "1" Then
            rdoMeasurePriority.Checked = True
        End If

        'データロギングの保存先
        Me.fldDataPath.FolderName = sysData.dataLoggingDirectory

        'データロギングのデータ有無
        If sysData.dataLogging = "0" Then
            ' Data logging uses the same codes as image logging: "0" not saved, "1" NG cases only,
            ' "2" all.
            rdoDataNotSave.Checked = True
        ElseIf sysData.dataLogging = "1" Then
            rdoDataCaseNG.Checked = True
        ElseIf sysData.dataLogging = "2" Then
            rdoDataSaveAll.Checked = True
        End If


    End Sub

    ''' <summary>
    ''' Reverses SetLoggingData, mapping each control back to its stored code, then writes
    ''' everything with one Save at the end.
    ''' </summary>
    Friend Sub SaveLoggingData()


        '画像ロギングのデータ有無
        If rdoImgNotSave.Checked Then
            sysData.imageLogging = "0"
        ElseIf rdoImgCaseNG.Checked Then
            sysData.imageLogging = "1"
        ElseIf rdoImgSaveAll.Checked Then
            sysData.imageLogging = "2"
        End If

        '画像ロギングの保存先
        If rdoSaveMem.Checked = True Then
            ' Memory storage clears the directory but keeps the shown folder as the sub-folder.
            ' For example, if memory is chosen with "\Log" shown, the directory becomes "" and the
            ' sub-folder "\Log"; on the next load memory stays selected and the field shows "\Log"
            ' again.
            sysData.imageLoggingDirectory = ""
            sysData.imageLoggingDirectorySub = Me.fldImagePath.FolderName

        Else
            ' If file storage is chosen with an empty folder field, both stored image directories
            ' stay unchanged.
            If Me.fldImagePath.FolderName <> "" Then
                sysData.imageLoggingDirectory = Me.fldImagePath.FolderName
                sysData.imageLoggingDirectorySub = Me.fldImagePath.FolderName
            End If
        End If

        '接頭語の設定 
        sysData.imageLoggingHeader = Me.skbImagePrefix.TextString

        'Judge変更の設定
        If Me.chkSwitchJudge.Checked = True Then
            sysData.imageLoggingJudge = 1
        Else
            sysData.imageLoggingJudge = 0
        End If

        'Scene変更のチェック
        If Me.chkSwitchScn.Checked = True Then
            sysData.imageLoggingScene = 1
        Else
            sysData.imageLoggingScene = 0
        End If

        'Logging Mode
        If rdoLoggingPriority.Checked = True Then
            sysData.imageLoggingPriority = "0"
        ElseIf rdoMeasurePriority.Checked = True Then
            sysData.imageLoggingPriority = "1"
        End If

        'データロギングのデータ有無
        If rdoDataNotSave.Checked Then
            sysData.dataLogging = "0"
        ElseIf rdoDataCaseNG.Checked Then
            sysData.dataLogging = "1"
        ElseIf rdoDataSaveAll.Checked Then
            sysData.dataLogging = "2"
        End If

        ' An empty data folder field keeps the previously stored data directory.
        If Me.fldDataPath.FolderName <> "" Then
            sysData.dataLoggingDirectory = Me.fldDataPath.FolderName
        End If


        sysData.Save()


    End Sub

    Private Sub fldDataPath_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fldDataPath.ValueChanged

        Dim strFolderpath As String

        strFolderpath = Me.fldDataPath.FolderName

        ' On WinCE a relative name is made rooted; for example "Log" becomes "\Log". If this
        ' assignment raises ValueChanged again, the leading backslash now present stops any
        ' further change.
        If System.Environment.OSVersion.Platform = PlatformID.WinCE AndAlso Not String.IsNullOrEmpty(strFolderpath) AndAlso Not strFolderpath.Chars(0) = "\" Then
            Me.fldDataPath.FolderName = "\" & strFolderpath
        End If
    End Sub

    Private Sub fldImagePath_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fldImagePath.ValueChanged

        Dim strFolderpath As String

        strFolderpath = Me.fldImagePath.FolderName

        ' Same rooting rule as for the data folder, applied to the image folder field.
        If System.Environment.OSVersion.Platform = PlatformID.WinCE AndAlso Not String.IsNullOrEmpty(strFolderpath) AndAlso Not strFolderpath.Chars(0) = "\" Then
            Me.fldImagePath.FolderName = "\" & strFolderpath
        End If

    End Sub

    Private Sub rdoSaveMem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSaveMem.CheckedChanged

        ' Both radio handlers call the same routine, because a button losing its check also raises
        ' CheckedChanged, so the enabled states follow either change.
        Call ChangeEnabledImgFileDialog()
    End Sub

    Private Sub rdoSaveFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSaveFile.CheckedChanged

        Call ChangeEnabledImgFileDialog()

    End Sub

    ''' <summary>
    ''' Only the enabled state changes here; the values stay in the controls and SaveLoggingData
    ''' still reads them.
    ''' </summary>
    Private Sub ChangeEnabledImgFileDialog()

        If rdoSaveMem.Checked = True Then
            Me.fldImagePath.Enabled = False
            Me.skbImagePrefix.Enabled = False
            Me.chkSwitchScn.Enabled = False
            Me.chkSwitchJudge.Enabled = False
            Me.lblImageFolder.Enabled = False
            Me.lblImagePrefix.Enabled = False
        Else
            Me.fldImagePath.Enabled = True
            Me.skbImagePrefix.Enabled = True
            Me.chkSwitchScn.Enabled = True
            Me.chkSwitchJudge.Enabled = True
            Me.lblImageFolder.Enabled = True
            Me.lblImagePrefix.Enabled = True
        End If
    End Sub
End Class
