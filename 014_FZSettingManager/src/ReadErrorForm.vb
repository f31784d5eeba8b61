' Shows a read-error dialog whose message depends on the failure code the caller stores in type
' before showing it. The caller also fills nameIdent and, for storage errors, driverNameForErr.
' Load sets fonts and a fixed border, then SetText builds the localized message from these fields.
Imports FZ_FormBase

Public Class ReadErrorForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Set this to one of the ERR_ constants before loading; the default 0 matches none, so
    ''' lblMessage keeps its designer text.
    ''' </summary>
    Public type As Integer = 0
    Public nameIdent As String = ""

    Public Const ERR_STORAGE As Integer = -4
    Public Const ERR_INI As Integer = -6
    Public Const ERR_PATH As Integer = -7
    Public Const ERR_COPY As Integer = -8
    Public Const ERR_PROFOLDER As Integer = -10

    ''' <summary>
    ''' Read only by the ERR_STORAGE message.
    ''' </summary>
    Public driverNameForErr As String = ""

    Private Sub ReadErrorForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblMessage.Font = New Font("ＭＳ ゴシック", 10, FontStyle.Regular)
        btnCon.Font = New Font("ＭＳ ゴシック", 10, FontStyle.Regular)
        btnBreakOff.Font = New Font("ＭＳ ゴシック", 10, FontStyle.Regular)

        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        SetText()
    End Sub
    Private Sub SetText()
        'Set language
        OpenTextData("FZ-SettingManager")
        Me.Text = GetText("MsgboxErrorTitle")

        ' Every branch except ERR_PROFOLDER puts nameIdent in double quotes, then a blank line
        ' before the reason text.
        If type = ERR_PATH Then
            lblMessage.Text = GetText("MsgReadErr") + """" + nameIdent + """" + GetText("ReadErr") + vbCrLf + vbCrLf + GetText("ReadPathErr")
        ElseIf type = ERR_COPY Then
            lblMessage.Text = GetText("MsgReadErr") + """" + nameIdent + """" + GetText("ReadErr") + vbCrLf + vbCrLf + GetText("ReadCopyErr")
        ElseIf type = ERR_STORAGE Then
            lblMessage.Text = GetText("MsgReadErr") + """" + nameIdent + """" + GetText("ReadErr") + vbCrLf + vbCrLf + GetText("ERR_STORAGE1") + driverNameForErr + GetText("ERR_STORAGE2")
        ElseIf type = ERR_INI Then
            lblMessage.Text = GetText("MsgReadErr") + """" + nameIdent + """" + GetText("ReadErr") + vbCrLf + vbCrLf + GetText("ERR_INI")
        ElseIf type = ERR_PROFOLDER Then
            lblMessage.Text = GetText("FileNotExisted") + vbCrLf + vbCrLf + GetText("ReadCopyErr")
        End If

    End Sub
    Private Sub btnBreakOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBreakOff.Click
        ' The caller reads Cancel here and OK from btnCon.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnCon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCon.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
