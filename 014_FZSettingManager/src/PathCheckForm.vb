' Confirmation dialog about the line number in curLineNo, with three outcomes passed back through
' DialogResult: Abort from the cancel button, Ignore from the continue button, and OK only after a
' nested ScgDataSave dialog reports success. The caller must set curLineNo before showing the
' form, because the load handler builds the message from it.
Option Strict Off
Option Explicit On
Imports FZ_FormBase

Public Class PathCheckForm
    '初期値
    Public editPath As String = ""
    Public configPath As String = ""
    Public curLineNo As String = ""
    Public curPath As String = ""

#Region "フォームロード"
    Private Sub PathCheckForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle

        'テキスト設定
        Call SetText()

    End Sub
#End Region

#Region "テキスト設定"
    Private Sub SetText()

        'テキストのセットアップ
        MyBase.OpenTextData("FZ-SettingManager")

        'キャプション設定
        Me.Text = MyBase.GetText("StartUpTitle")

        Dim outMessage1 As String = ""
        Dim outMessage3 As String = ""

        ' With curLineNo "12", the label reads the MsgConfirm1 text, then 12, then the MsgConfirm2
        ' text, a line break, and then the MsgConfirm3 text.
        outMessage1 = MyBase.GetText("MsgConfirm1") & Me.curLineNo & MyBase.GetText("MsgConfirm2") & vbNewLine
        outMessage3 = MyBase.GetText("MsgConfirm3")

        Me.lblMessage.Text = outMessage1 & outMessage3

    End Sub

#End Region

#Region "中断ボタンクリック"
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Abort
        Me.Close()
    End Sub
#End Region

#Region "変更ボタンクリック"
    Private Sub btnSaveContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveContinue.Click
        Try
            Dim file As String
            Dim path As String = ""
            file = Me.editPath

            Using data As New ScgDataSave
            ' CInt fails on a non-numeric curLineNo; the empty Catch swallows that and the dialog
            ' stays open with no result set.
            data.curLineNo = CInt(Me.curLineNo)
            data.ShowDialog()

            ' When formRet is False this form stays open, so the user can still pick another
            ' button.
            If data.formRet = True Then

                Me.DialogResult = DialogResult.OK
                data.Dispose()
                Me.Close()
            End If
            End Using

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "無視ボタンクリック"
    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Me.DialogResult = DialogResult.Ignore
        Me.Close()

    End Sub
#End Region

End Class
