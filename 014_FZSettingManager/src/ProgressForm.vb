' Progress window whose message depends on mode. SAVE shows the save texts, and any other value,
' including the default 0, shows the read texts. ProgressMove closes the window once the bar is
' full.
Option Strict Off
Option Explicit On
Imports FZ_FormBase

Public Class ProgressForm

#Region "定数　メンバー"

    Public Const SAVE As Integer = 1
    Public Const READ As Integer = 2

    '初期値
    Public mode As Integer = 0
    Public nameIdent As String = ""

#End Region

#Region "フォームロード"
    Private Sub ProgressForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        Me.Text = MyBase.GetText("Progress")
        If Me.mode = SAVE Then
            Me.lblMessage.Text = MyBase.GetText("SaveProgress1") & vbNewLine & MyBase.GetText("SaveProgress2")
        Else
            Me.lblMessage.Text = MyBase.GetText("ReadProgress1") & vbNewLine & MyBase.GetText("ReadProgress2")
        End If

        ' Forces an immediate repaint so the message shows without waiting for normal painting.
        Me.Refresh()
    End Sub
#End Region

#Region "進行状況バー移動"
    Public Sub ProgressMove()
        ' Nothing here advances the bar. The caller sets prgProgress.Value and calls this method,
        ' which closes the window once the value reaches Maximum.
        If Me.prgProgress.Value >= Me.prgProgress.Maximum Then
            Me.Close()
        End If
    End Sub
#End Region

End Class
