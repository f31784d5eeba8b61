Public Class SettingForm
    Private CIniFile As IniFile
    Private Const INI_FILE_NAME As String = "FZ-RemoteOperator.ini"
    Private IniFileNamePath As String = ""

    ''' <summary>
    ''' ‰Šú‰»ˆ—
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SettingForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The INI file sits in the program's own folder.
        IniFileNamePath = My.Application.Info.DirectoryPath.ToString + "\" + INI_FILE_NAME

        'INIƒtƒ@ƒCƒ‹‚Ì‰Šú‰»
        CIniFile = New IniFile(IniFileNamePath)

        '‚Å‘O‰ñg—p‚µ‚½İ’è‚ğ“Ç‚İ‚İ
        LoadSetting()
    End Sub

    ''' <summary>
    ''' OK—p‚ÌƒNƒŠƒbƒN
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'İ’è‚ğ‘‚«–ß‚·
        SaveSetting()

        '‰æ–Ê‚ğ•Â‚¶‚é
        Me.Close()
    End Sub

    ''' <summary>
    ''' ƒLƒƒƒ“ƒZƒ‹—p‚ÌƒNƒŠƒbƒN‚Ì“®ì
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        '‰æ–Ê‚ğ•Â‚¶‚é
        Me.Close()
    End Sub

    ''' <summary>
    ''' İ’è‚ğ‘‚«–ß‚·
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SaveSetting()
        ' “`‘—‰æ‘œƒTƒCƒY
        CIniFile.SetStrValue("FZ-RemoteClient", "dispImageTransferSize", numTransSizeX.Value.ToString + "x1")
    End Sub

    ''' <summary>
    ''' İ’è‚ğ“Ç‚İ‚Ş
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadSetting()
        ' “`‘—‰æ‘œƒTƒCƒY
        Dim size As String
        Dim front() As String
        ' Section and key must match SaveSetting, or saved widths are never read back.
        size = CIniFile.GetValue("FZ-RemoteClient", "dispImageTransferSize")
        Try
            ' Values are saved as "<width>x1", so "640x1" splits to "640"; only the text before
            ' the first x or X is used as the width.
            front = size.Split("xX".ToCharArray)

            numTransSizeX.Value = Integer.Parse(front(0))
        Catch ex As Exception
            ' Reached on any parse failure or overflow, or on a width outside the control's 0 to
            ' 999999 range, since setting Value out of range throws.
            numTransSizeX.Value = 320

        End Try

    End Sub

End Class
