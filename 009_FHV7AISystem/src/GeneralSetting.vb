' Backs a settings form for three system-wide options: the display language, whether the main
' window stays fixed at maximum size, and the program loaded at startup. On load it reads
' localized strings through an opened text-data handle, then fills its labels from values read
' with GetSystemData. Each Setting button builds a modal NDialog at run time, and only an OK
' result writes back with SetSystemData and refreshes the matching label. Language and window-size
' changes set isRestart, which callers read through NeedRestart. The language combo and
' abbrevLanguage are filled together, so a combo index is also an index into abbrevLanguage.
Imports FHV7AI_Common

Public Class GeneralSetting
    ''' <summary>
    ''' Captions for the size toggle and the current-size label. GeneralSetting_Load must load them
    ''' before any refresh or toggle handler reads them, or those labels show empty text.
    ''' </summary>
    Private lblText_FixMaxWindowOn As String = ""
    Private lblText_FixMaxWindowOff As String = ""
    Private text_DialodTitle As String = ""

    'SystemData(最大化サイズ固定)
    Private Const IDENT_PANDA As String = "PanDA"
    ''' <summary>
    ''' Section and key of the maximize flag. The stored value "1" means on, and every other value,
    ''' including an empty one, is treated as off.
    ''' </summary>
    Private Const IDENT_FIXMAXWINDOW As String = "fixMaxWindow"

    ''' <summary>
    ''' Language abbreviations kept parallel to the combo items: abbrevLanguage(i) is the last word
    ''' of the i-th accepted LANGUAGE_STRING entry, so index 1 holds "eng".
    ''' </summary>
    Private abbrevLanguage() As String

    ''' <summary>
    ''' Set to True only after the language or window-size dialog is closed with OK; nothing in this
    ''' class sets it back to False.
    ''' </summary>
    Private isRestart As Boolean = False

    Public ReadOnly Property NeedRestart() As Boolean
        Get
            Return isRestart
        End Get
    End Property
    Private Sub GeneralSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim theme As ThemeBase = SystemTheme.Theme

        '文字列リソースファイルを開く 
        Dim nLang As IntPtr
        ' The handle must stay open for every GetText call below, and CloseTextData releases it
        ' once the strings are read.
        nLang = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0) 'NACT以降の形式

        'Get strings
        Me.lblText_FixMaxWindowOn = FZ_FormBase.FZ_FormBase.GetText(nLang, "lblToggle_ON")
        Me.lblText_FixMaxWindowOff = FZ_FormBase.FZ_FormBase.GetText(nLang, "lblToggle_OFF")
        Me.text_DialodTitle = FZ_FormBase.FZ_FormBase.GetText(nLang, "Confirm")

        lblGeneralSetting.Text = FZ_FormBase.FZ_FormBase.GetText(nLang, "GeneralSetting_lblGeneralSetting")
        lblWindowSize.Text = FZ_FormBase.FZ_FormBase.GetText(nLang, "GeneralSetting_lblWindowSize")
        lblMaxSize.Text = FZ_FormBase.FZ_FormBase.GetText(nLang, "GeneralSetting_lblMaxSize")
        lblDefaultProgram.Text = FZ_FormBase.FZ_FormBase.GetText(nLang, "GeneralSetting_lblDefaultProgram")
        btnSetLanguage.Text = FZ_FormBase.FZ_FormBase.GetText(nLang, "Setting")
        btnSetWindowSize.Text = FZ_FormBase.FZ_FormBase.GetText(nLang, "Setting")
        btn_SelectProgram.Text = FZ_FormBase.FZ_FormBase.GetText(nLang, "Setting")
        noExistStr = FZ_FormBase.FZ_FormBase.GetText(nLang, "GeneralSetting_noExistStr")

        FZ_FormBase.FZ_FormBase.CloseTextData(nLang)

        'SystemDataを作る
        FZ_FormBase.FZ_FormBase.AddSystemData(IDENT_PANDA, IDENT_FIXMAXWINDOW, "0")  '"0"で作成

        '起動時のプログラムを取得
        Me.RefreshLanguageLabel()
        ' These run after the strings above are loaded because they copy
        ' lblText_FixMaxWindowOn/Off and noExistStr into labels.
        Me.RefreshCurrentSizeSettingLabel()
        Me.InitProgramLabel()

        '色の設定
        Me.BackColor = theme.BackColor
        flowPanel.BackColor = theme.PanelColor
        flowPanel.BorderStyle = BorderStyle.None

    End Sub

    ''' <summary>
    ''' コンボボックスのセットアップをする
    ''' </summary>
    ''' <param name="cmbBox">対象コンボボックス</param>
    ''' <remarks></remarks>
    Friend Sub SetupLanguageCombo(ByVal cmbBox As ComboBox)
        '一旦すべてのアイテムを消す
        cmbBox.Items.Clear()

        ' languageNo counts accepted entries starting from 1, so languageNo - 1 is the index that
        ' both the new combo item and its abbreviation receive.
        Dim languageNo As Integer = 1
        ' Starts abbrevLanguage with one empty slot. The first accepted entry overwrites index 0,
        ' and each later ReDim Preserve grows the array by one.
        ReDim Preserve abbrevLanguage(0)
        abbrevLanguage(0) = ""

        'LANGUAGE_STRING の値を使ってコンボボックスに選択肢を追加
        Dim arr() As String = LANGUAGE_STRING.Split(";")  '言語切り替え用コンボボックスの文字列用配列を作成

        ' Each entry is split on spaces. "Simplified Chinese chs" gives three parts: the first two
        ' are joined as "Simplified Chinese " (with a trailing space) for display, and "chs"
        ' becomes the abbreviation. Entries with fewer than two parts are skipped in both lists,
        ' which keeps them aligned.
        For Each itm In arr
            Dim bufStr As String = ""

            'アイテム数分繰り返す
            Dim value As String() = itm.Split(" ") '空白区切りで分割
            If value.Length >= 2 Then
                '日本語のような使われない文字を消す
                For i As Integer = 0 To value.Length - 2
                    bufStr += value(i) & " "
                Next

                'Comboboxに登録
                cmbBox.Items.Add(bufStr)

                '省略名を記録
                ReDim Preserve abbrevLanguage(languageNo - 1)
                abbrevLanguage(languageNo - 1) = value(value.Length - 1)
                languageNo += 1

            End If
        Next itm

        'SystemDataの内容から初期表示の選択状況を決定する
        For i As Integer = 0 To abbrevLanguage.GetUpperBound(0)
            Dim langstr As String = ""
            FZ_FormBase.FZ_FormBase.GetSystemData("Configuration", "language", langstr)
            If langstr.ToUpper.Equals(abbrevLanguage(i).ToUpper) Then
                cmbBox.SelectedIndex = i
                Return
            End If
        Next

    End Sub

    ''' <summary>
    ''' Stores the abbreviation found at the combo's index, so it relies on SetupLanguageCombo
    ''' having filled this same combo and abbrevLanguage together.
    ''' </summary>
    Friend Sub SaveLanguage(ByVal cmbBox As ComboBox)
        Dim selectedLanguage As String = ""

        '言語
        If cmbBox.SelectedIndex < 0 Then
            Return
        End If
        selectedLanguage = abbrevLanguage(cmbBox.SelectedIndex)
        ' Saves only the abbreviation, for example "eng" when English is chosen, never the
        ' displayed name.
        FZ_FormBase.FZ_FormBase.SetSystemData("Configuration", "language", selectedLanguage)

        'FZの動作上必要な設定
        FZ_FormBase.FZ_FormBase.SetSystemData(IDENT_PANDA, "StartupLanguageSet", "2") '現在のスタートアップ言語で保存

    End Sub

    ''' <summary>
    ''' Holds the text shown after the program title. It starts as "---" and keeps its last value
    ''' whenever GetFileList returns no entry.
    ''' </summary>
    Private SelectedFolderName As String = "---"
    Private SelectedFolderDate As String = "---"
    ''' <summary>
    ''' Created once per form and reused by every window-size dialog. Their caption and checked
    ''' state are reset from the stored flag each time the dialog opens.
    ''' </summary>
    Private LabelToggle As New NLabel
    Private Toggle As New NToggleSwitch
    ''' <summary>
    ''' Entries are separated by ";", and each one ends with a space-separated abbreviation; that
    ''' abbreviation is the value stored as the language setting.
    ''' </summary>
    Private Const LANGUAGE_STRING As String = "Japanese jpn;English eng;Simplified Chinese chs;Traditional Chinese cht;German deu;French fra;Italian ita;Spanish esp;Korean kor;Vietnamese vie;Polish pol"
    Private noExistStr As String = ""

    ''' <summary>
    ''' Only an OK result with a selected job number of 0 or more changes the label and the
    ''' initialSceneGroupNo setting. Cancel leaves both unchanged.
    ''' </summary>
    Private Sub btn_SelectProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SelectProgram.Click
        Dim nLang As IntPtr
        nLang = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0) ' NACT以降の形式

        Dim dlg As NDialog = New NDialog With {.btnOKVisible = True, .btnAbortVisible = False, .btnApplyVisible = False, .btnCancelVisible = True, .btnCloseVisible = False, .Theme = SystemTheme}
        dlg.Text = FZ_FormBase.FZ_FormBase.GetText(nLang, "GeneralSetting_lblDefaultProgram")
        dlg.Size = New Size(880, 400)

        Dim jobList As New FHV7AI_Common.JobList
        dlg.pnlMain.Controls.Add(jobList)
        jobList.Theme = SystemTheme
        jobList.Location = New Point(40, 39)
        jobList.Size = New Size(740, 200)

        '品種情報を取得、更新
        jobList.UpdateJobInfo()
        ' All strings are already read, so the handle is released before the modal dialog is
        ' shown.
        FZ_FormBase.FZ_FormBase.CloseTextData(nLang)

        'ダイアログを表示する
        If dlg.ShowDialog(Me.TopLevelControl) = DialogResult.OK Then
            If jobList.SelectedJobNo >= 0 Then

                'プログラムをSystemDataに記録する
                Dim title As String() = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupTitle(jobList.SelectedJobNo).Split(";")
                Dim scene As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.FP_Scene) & "SceneGroup" & jobList.SelectedJobNo.ToString & ".scg"
                Dim lists() As String = {""}
                SelectedFolderName = jobList.SelectedJobNo.ToString

                'Data\IMAGES内のフォルダのサイズを取得
                Dim imageFolderName As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.FP_Data) & "IMAGES"
                ' Size of the job's IMAGES subfolder, summed recursively by GetFolderFileSize; it
                ' is 0 when the folder listing fails.
                Dim FolderSize As Long = GetFolderFileSize(imageFolderName & "\" & jobList.SelectedJobNo.ToString)

                ' lists starts with one empty element. The first entry is split on "\": its second
                ' field is parsed as a byte count and added to FolderSize, and its third field
                ' goes in front of the total. Example: 1200 plus 800 image bytes gives "<field 3>
                ' 2000bytes".
                FZ_FormBase.FZ_FormBase.GetFileList(scene, 1, lists)
                If lists.Count > 0 Then
                    Dim files() As String = lists(0).Split("\")
                    Dim Fsize As String = (Convert.ToInt64(files(1)) + FolderSize).ToString & "bytes"
                    SelectedFolderDate = files(2) + " " + Fsize

                End If

                ' The title text split on ";" needs at least two parts: the first is shown as the
                ' name and the second goes through MultiLang.ProgramName. Otherwise noExistStr is
                ' shown after the number.
                If title.Length <= 1 Then
                    lblPickUpItem_Info.Text = jobList.SelectedJobNo.ToString & "." & noExistStr

                Else
                    lblPickUpItem_Info.Text = jobList.SelectedJobNo.ToString & "." & title(0) & "(" & MultiLang.ProgramName(title(1)) & ") " & SelectedFolderDate

                End If

                'FZの動作上必要な設定
                FZ_FormBase.FZ_FormBase.SetSystemData("Configuration", "initialSceneGroupNo", jobList.SelectedJobNo.ToString)
            End If
        End If
        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' The combo is created fresh and filled by SetupLanguageCombo each time the dialog opens, so
    ''' its selection starts at the stored language.
    ''' </summary>
    Private Sub btnSetLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetLanguage.Click
        Dim nLang As IntPtr

        '文字列リソースファイルを開く 
        nLang = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0) 'NACT以降の形式

        Dim dlg As NDialog = New NDialog With {.btnOKVisible = True, .btnAbortVisible = False, .btnApplyVisible = False, .btnCancelVisible = True, .btnCloseVisible = False, .Theme = SystemTheme, .Size = New Size(480, 300)}
        dlg.Text = "Language"

        Dim NInputFlowPanel As New FlowLayoutPanel With {.Dock = DockStyle.Fill}

        Dim NInputPanel As New Panel With {.Dock = DockStyle.Top, .AutoSize = True}
        Dim NInputLabel As New NLabel With {.Text = "Language", .Theme = SystemTheme, .Location = New Point(10, 20), .Size = New Size(100, 20)}
        NInputPanel.Controls.Add(NInputLabel)

        Dim combo As New ComboBox With {.Location = New Point(110, 20), .Size = New Size(200, 20)}
        combo.DropDownStyle = ComboBoxStyle.DropDownList
        SetupLanguageCombo(combo)
        NInputPanel.Controls.Add(combo)

        ' Semicolons in the localized message become line breaks, so one resource string yields a
        ' multi-line notice.
        Dim NMessagePanel As New NLabel With {.Text = FZ_FormBase.FZ_FormBase.GetText(nLang, "GeneralSetting_RestartConfirmMessage").Replace(";", vbCrLf), .Theme = SystemTheme, .TextAlign = ContentAlignment.TopLeft, .Padding = New Padding(10), .AutoSize = True, .Dock = DockStyle.Fill}

        NInputFlowPanel.Controls.Add(NInputPanel)
        NInputFlowPanel.Controls.Add(NMessagePanel)

        dlg.pnlMain.Controls.Add(NInputFlowPanel)

        FZ_FormBase.FZ_FormBase.CloseTextData(nLang)

        'ダイアログを表示する
        If dlg.ShowDialog(Me.TopLevelControl) = DialogResult.OK Then

            '言語設定を保存する
            Me.SaveLanguage(combo)
            ' Runs after SaveLanguage because it reads back the value just stored. If SaveLanguage
            ' returned early, the label stays as it was.
            Me.RefreshLanguageLabel()

            'リスタートが必要
            isRestart = True


        End If
        dlg.Dispose()

    End Sub

    ''' <summary>
    ''' 言語のラベルを更新する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshLanguageLabel()
        Dim strLabel As String = ""
        Dim langstr As String = ""

        'セットする言語を言語定義から選択する
        FZ_FormBase.FZ_FormBase.GetSystemData("Configuration", "language", langstr)
        ' Unlike SetupLanguageCombo, the stored value must match the abbreviation exactly,
        ' including case. If nothing matches, the label is set to an empty string.
        For Each itm In LANGUAGE_STRING.Split(";")  '言語定義を;で区切る
            Dim value As String() = itm.Split(" ") '空白区切りで分割
            If value.Length >= 2 Then
                If langstr = value(value.Length - 1) Then
                    'hitした
                    For i As Integer = 0 To value.Length - 2
                        strLabel += value(i)
                        ' A space follows each word once the label is longer than two characters,
                        ' so "Simplified Chinese chs" gives "Simplified Chinese " and "Japanese
                        ' jpn" gives "Japanese ".
                        If strLabel.Length - 2 > 0 Then
                            strLabel += " "
                        End If
                    Next

                    Exit For
                End If
            End If
        Next

        lblCurrentLanguage.Text = strLabel
    End Sub

    ''' <summary>
    '''  起動時の検査プログラムラベルのセットアップ
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitProgramLabel()
        Dim idx As Integer
        Dim outString As String = ""

        FZ_FormBase.FZ_FormBase.GetSystemData("Configuration", "initialSceneGroupNo", outString)

        ' A value that doesn't parse leaves idx at 0, and -1 is also mapped to 0. So "" and "-1"
        ' both show program 0, while "3" shows program 3.
        Integer.TryParse(outString, idx)
        If idx = -1 Then
            idx = 0
        End If

        ' Builds the same label as btn_SelectProgram_Click but for the stored number; here the
        ' title branch is taken when the split gives more than one part.
        Dim title As String() = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupTitle(idx).Split(";")
        Dim scene As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.FP_Scene) & "SceneGroup" & idx.ToString & ".scg"
        Dim lists() As String = {""}

        'Data\IMAGES内のフォルダのサイズを取得
        Dim imageFolderName As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.FP_Data) & "IMAGES"
        Dim FolderSize As Long = GetFolderFileSize(imageFolderName & "\" & idx.ToString)

        FZ_FormBase.FZ_FormBase.GetFileList(scene, 1, lists)
        If lists.Count > 0 Then
            Dim files() As String = lists(0).Split("\")
            Dim Fsize As String = (Convert.ToInt64(files(1)) + FolderSize).ToString & "bytes"
            SelectedFolderDate = files(2) + " " + Fsize

        End If

        If title.Length > 1 Then
            lblPickUpItem_Info.Text = idx.ToString & "." & title(0) & "(" & MultiLang.ProgramName(title(1)) & ") " & SelectedFolderDate

        Else
            lblPickUpItem_Info.Text = idx.ToString & "." & noExistStr

        End If

    End Sub

    ''' <summary>
    ''' フォルダサイズ取得
    ''' </summary>
    ''' <param name="folderPath">フォルダパス</param>
    ''' <remarks></remarks>
    Function GetFolderFileSize(folderPath As String) As Long
        Dim folderSize As Long = 0
        Dim retStr As String()

        'フォルダサイズ
        retStr = {}
        ' A nonzero result means the listing failed, and the folder then counts as 0 bytes.
        Dim result As Integer = FZ_FormBase.FZ_FormBase.GetFileList(folderPath & "\*.*", 5, retStr)
        If result <> 0 Then
            Return 0
        End If
        For Each fileEntry In retStr
            Dim files() As String = fileEntry.Split("\")
            ' Field 1 of each file entry is parsed as a byte count; Convert.ToInt64 throws if that
            ' field is not numeric.
            folderSize = folderSize + Convert.ToInt64(files(1))
        Next

        '下層フォルダのサイズ
        retStr = {}
        ' This second listing names subfolders in field 0. If it fails, the function still returns
        ' the file sizes already summed.
        result = FZ_FormBase.FZ_FormBase.GetFileList(folderPath & "\*.*", 10, retStr)
        If result <> 0 Then
            Return folderSize
        End If
        For Each folderEntry In retStr
            Dim parts As String() = folderEntry.Split("\")
            Dim tempFolderPath As String = folderPath & "\" & parts(0)
            ' Goes down one level per call: a folder holding 100 bytes of files and one subfolder
            ' with 50 bytes returns 150.
            folderSize = folderSize + GetFolderFileSize(tempFolderPath)
        Next

        Return folderSize
    End Function

    Private Sub btnSetWindowSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetWindowSize.Click
        Dim nLang As IntPtr

        '文字列リソースファイルを開く 
        nLang = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0) 'NACT以降の形式

        Dim dlg As NDialog = New NDialog With {.btnOKVisible = True, .btnAbortVisible = False, .btnApplyVisible = False, .btnCancelVisible = True, .btnCloseVisible = False, .Theme = SystemTheme, .Size = New Size(480, 300)}
        dlg.Text = FZ_FormBase.FZ_FormBase.GetText(nLang, "GeneralSetting_lblWindowSize")

        Dim NInputFlowPanel As New FlowLayoutPanel With {.Dock = DockStyle.Fill}

        Dim NInputPanel As New Panel With {.Dock = DockStyle.Top, .AutoSize = True}
        Dim NInputLabel As New NLabel With {.Text = FZ_FormBase.FZ_FormBase.GetText(nLang, "GeneralSetting_lblMaxSize"), .Theme = SystemTheme, .Location = New Point(10, 20), .Size = New Size(150, 20)}
        NInputPanel.Controls.Add(NInputLabel)

        Dim maximumFlag As String = ""
        ' The dialog opens with the toggle and its caption matching the stored flag; only the OK
        ' branch writes the new state.
        FZ_FormBase.FZ_FormBase.GetSystemData(IDENT_PANDA, IDENT_FIXMAXWINDOW, maximumFlag)

        '1=ON(常に最大化する)　0=OFF(常に最大化しない)
        If maximumFlag = "1" Then
            LabelToggle.Text = lblText_FixMaxWindowOn
        Else : LabelToggle.Text = lblText_FixMaxWindowOff
        End If

        LabelToggle.Theme = SystemTheme
        LabelToggle.Location = New Point(160, 18)
        LabelToggle.Size = New Size(40, 25)


        NInputPanel.Controls.Add(LabelToggle)

        If maximumFlag = "1" Then
            Toggle.Checked = True
        Else : Toggle.Checked = False

        End If

        Toggle.Theme = SystemTheme
        Toggle.Location = New Point(210, 20)
        Toggle.Size = New Size(45, 25)


        NInputPanel.Controls.Add(Toggle)

        AddHandler Toggle.CheckedChanged, AddressOf ToggleCheckChange

        Dim NMessagePanel As New NLabel With {.Text = FZ_FormBase.FZ_FormBase.GetText(nLang, "GeneralSetting_RestartConfirmMessage").Replace(";", vbCrLf), .Theme = SystemTheme, .TextAlign = ContentAlignment.TopLeft, .Padding = New Padding(10), .AutoSize = True, .Dock = DockStyle.Fill}

        NInputFlowPanel.Controls.Add(NInputPanel)
        NInputFlowPanel.Controls.Add(NMessagePanel)

        dlg.pnlMain.Controls.Add(NInputFlowPanel)

        FZ_FormBase.FZ_FormBase.CloseTextData(nLang)

        'ダイアログを表示する
        If dlg.ShowDialog(Me.TopLevelControl) = DialogResult.OK Then

            'メニューサイズ設定を保存する
            If Toggle.Checked = True Then
                ' The flag is written before ChangeMaximumFlag because that method reads it back
                ' from SystemData to set the layout field.
                FZ_FormBase.FZ_FormBase.SetSystemData(IDENT_PANDA, IDENT_FIXMAXWINDOW, "1")
                lblCurrentSize.Text = lblText_FixMaxWindowOn
            Else
                FZ_FormBase.FZ_FormBase.SetSystemData(IDENT_PANDA, IDENT_FIXMAXWINDOW, "0")
                lblCurrentSize.Text = lblText_FixMaxWindowOff
            End If

            Me.ChangeMaximumFlag()

            ' lblCurrentSize is already set above; this call re-reads the stored flag so the label
            ' shows the value that SetSystemData kept.
            Me.RefreshCurrentSizeSettingLabel()

            'リスタートが必要
            isRestart = True


        End If
        ' Detaching the reused field controls keeps dlg.Dispose from disposing them along with the
        ' dialog, so the next dialog can add them again.
        NInputPanel.Controls.Remove(LabelToggle)
        NInputPanel.Controls.Remove(Toggle)
        dlg.Dispose()

    End Sub

    ''' <summary>
    ''' Keeps the caption in step with the toggle while the dialog is open; it does not write the
    ''' setting.
    ''' </summary>
    Private Sub ToggleCheckChange(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Toggle.Checked = True Then
            LabelToggle.Text = lblText_FixMaxWindowOn
        Else
            LabelToggle.Text = lblText_FixMaxWindowOff

        End If
    End Sub

    ''' <summary>
    ''' サイズ設定を更新する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshCurrentSizeSettingLabel()
        Dim maximumFlag As String = ""

        FZ_FormBase.FZ_FormBase.GetSystemData(IDENT_PANDA, IDENT_FIXMAXWINDOW, maximumFlag)

        If maximumFlag = "1" Then
            lblCurrentSize.Text = lblText_FixMaxWindowOn
        Else
            lblCurrentSize.Text = lblText_FixMaxWindowOff

        End If
    End Sub

    ''' <summary>
    ''' mfz＿DATファイルを書き換える
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ChangeMaximumFlag()
        ' Layout0_WindowSetting is a "\"-separated list whose sixth field (index 5) becomes "True"
        ' or "False" from the maximize flag; the other fields are joined back unchanged. The
        ' stored value needs at least six fields, or assigning value(5) throws
        ' IndexOutOfRangeException.
        Dim layout0 As String = ""
        FZ_FormBase.FZ_FormBase.GetSystemData(IDENT_PANDA, "Layout0_WindowSetting", layout0)
        Dim value As String() = layout0.Split("\")

        Dim WindowfixFlag As String = ""
        FZ_FormBase.FZ_FormBase.GetSystemData(IDENT_PANDA, IDENT_FIXMAXWINDOW, WindowfixFlag)

        If WindowfixFlag = "1" Then
            value(5) = "True"
        Else : value(5) = "False"

        End If

        layout0 = String.Join("\", value)

        FZ_FormBase.FZ_FormBase.SetSystemData(IDENT_PANDA, "Layout0_WindowSetting", layout0)
    End Sub


End Class
