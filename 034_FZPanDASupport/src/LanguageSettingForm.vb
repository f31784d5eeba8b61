''' <summary>
''' The language of the program's texts (Language_SystemData.Language, the identifiers the text
''' data uses). FlagLanguageChange tells the caller after OK: 0 unchanged, 1 changed (takes effect
''' at the next start), 2 changed and the system is to restart now.
''' </summary>
Public Class LanguageSettingForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Private Shared ReadOnly Languages As String() = {"jpn", "eng", "chs", "cht", "kor"}

    ''' <summary>
    ''' Set only by btnOK_Click when the chosen language differs from the stored one, so it stays 0
    ''' after Cancel or an unchanged choice.
    ''' </summary>
    Public FlagLanguageChange As Integer = 0
    Private ReadOnly setting As New Language_SystemData()
    Private ReadOnly cmbLanguage As New ComboBox()
    Private ReadOnly chkRestart As New CheckBox()
    Private ReadOnly btnOK As New Button()
    Private ReadOnly btnCancel As New Button()

    Public Sub New()
        MyBase.New()
        ' The text data opened here serves the GetText calls below and stays open until
        ' OnFormClosed closes it.
        Me.OpenTextData(IDENT_FZPANDASUPPORT)
        Me.Text = GetText("LanguageSetting")
        Me.ClientSize = New Size(260, 110)
        cmbLanguage.Name = "cmbLanguage"
        cmbLanguage.DropDownStyle = ComboBoxStyle.DropDownList
        cmbLanguage.Items.AddRange(Languages)
        cmbLanguage.SetBounds(12, 12, 236, 24)
        chkRestart.Name = "chkRestart"
        chkRestart.Text = GetText("MenuReboot")
        chkRestart.SetBounds(12, 42, 236, 24)
        btnOK.Text = "OK"
        btnOK.SetBounds(92, 76, 75, 26)
        btnCancel.Text = "Cancel"
        btnCancel.SetBounds(173, 76, 75, 26)
        btnCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {cmbLanguage, chkRestart, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        setting.Load()
        ' A stored "kor" selects index 4, while an identifier missing from the list gives -1,
        ' which Math.Max turns into 0, "jpn".
        cmbLanguage.SelectedIndex = Math.Max(0, Array.IndexOf(Languages, setting.Language))
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' OnLoad always leaves an index selected in the drop-down list, so SelectedItem is set
        ' here.
        Dim language As String = cmbLanguage.SelectedItem.ToString()
        If language <> setting.Language Then
            setting.Language = language
            setting.Save()
            ' When the language is unchanged, the restart box is ignored and the flag stays 0.
            FlagLanguageChange = If(chkRestart.Checked, 2, 1)
        End If
        ' Setting DialogResult closes the modal dialog with OK even when nothing was saved.
        Me.DialogResult = DialogResult.OK
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        Me.CloseTextData()
        MyBase.OnFormClosed(e)
    End Sub

End Class
