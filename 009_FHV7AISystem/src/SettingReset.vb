' Provides a settings page that wipes sensor data and restarts the system. On load it fills its
' labels from the application's text data and colours them with the system theme. When the reset
' button is confirmed, it deletes files under the CF path, the remote Security folder and the
' picture IMAGES folder. It also deletes the LOGGING folder unless the intermittent mode value is
' -1. It then shows a restart notice, calls SystemReset, sets process exit code 100, raises
' NotSave and closes the main form, in that order.
Imports FHV7AI_Common
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm

Public Class SettingReset

    Private Const EXITCODE_RESET As Integer = 100       ' センサ初期化用の終了コード
    Private bNotSave As Boolean = False                 ' 初期化が実行された場合はSetAllData関数に入らない様にする為Trueを設定 
    Public ReadOnly Property NotSave() As Boolean   ' 読込専用プロパティ
        Get
            Return bNotSave ' バックグラウンドのメンバー値を返します
        End Get
    End Property

    ' =============================================================================
    '
    '       機能　: ロード時の処理
    '      引数　: Object, EventArgs
    '      戻り値: 無し
    '
    ' =============================================================================
    Private Sub SettingReset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Theme As ThemeBase = SystemTheme.Theme ' システムテーマを取得する
        Dim TextDB As IntPtr
        ' The executing assembly's name selects which text data set OpenTextData opens, so each
        ' label key is looked up in this application's own table.
        Dim Assm As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly
        Dim AppName As String = Assm.GetName.Name

        '文字を設定する
        TextDB = OpenTextData(AppName, 0)
        lblSensorInitialization.Text = GetText(TextDB, "SettingReset_lblSensorInitialization")
        btnSystemReset.Text = GetText(TextDB, "SettingReset_btnSystemReset")
        lblCaution_Title.Text = GetText(TextDB, "SettingReset_lblCaution_Title")
        lblCaution_SettingData.Text = GetText(TextDB, "SettingReset_lblCaution_SettingData")
        lblCaution_IMAGES1.Text = GetText(TextDB, "SettingReset_lblCaution_IMAGES1")
        lblCaution_IMAGES2.Text = GetText(TextDB, "SettingReset_lblCaution_IMAGES2")
        lblCaution_Logging.Text = GetText(TextDB, "SettingReset_lblCaution_Logging")
        ' Every GetText call has to come before this close, because they all read through the same
        ' handle.
        CloseTextData(TextDB)

        Me.BackColor = Theme.BackColor

        btnSystemReset.BackColor = Theme.ButtonColor

        flowPanel.BackColor = Theme.PanelColor
        flowPanel.BorderStyle = BorderStyle.None
    End Sub

    ' =============================================================================
    '
    '       機能　: センサ初期化実行ボタン押下時の処理
    '      引数　: sender (I)   イベントソース
    '              e      (I)   収集データ
    '      戻り値: 無し
    '
    ' =============================================================================
    Private Sub btnSystemReset_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles btnSystemReset.Click

        ' Every step below runs only when the dialog returns OK. Cancelling leaves the files, the
        ' exit code and NotSave untouched.
        If (MessageDialog.Show(True, _
                               True, _
                               False, _
                               False, _
                               False, _
                               "Confirm", _
                               "SettingReset_msgInitialize", _
                               SystemTheme, _
                               TopLevelControl, _
                               Nothing) = Windows.Forms.DialogResult.OK) Then

            Dim Path As String
            ' CF参照フォルダ
            Path = GetFzPath(FzPathKind.CF)
            ' 格納先未設定時は正常に処理が完了する
            If Path <> "" AndAlso Path.EndsWith("\") Then
                ' Drops one trailing backslash before the folder goes to RemoveFile, so "D:\CF\"
                ' becomes "D:\CF". An empty path skips this trim.
                Path = Path.Substring(0, Path.Length - 1)
            End If
            RemoveFile(Path)
            ' SDメモリカード上のリモートパス
            Path = System.IO.Path.Combine(GetFzPath(FzPathKind.Remote), "Security")
            If Path <> "" AndAlso Path.EndsWith("\") Then
                Path = Path.Substring(0, Path.Length - 1)
            End If
            RemoveFile(Path)

            ' 削除対象フォルダ
            Dim strFolder(1) As String
            ' CFカード上の画像データフォルダパス
            strFolder(0) = System.IO.Path.Combine(GetFzPath(FzPathKind.Picture), "IMAGES")
            strFolder(1) = System.IO.Path.Combine(GetFzPath(FzPathKind.Picture), "LOGGING")
            ' ファイル削除
            RemoveFile(strFolder(0))
            ' 間欠運転以外の場合のみ、削除
            Dim intIntermittent As Int32 = GetSystemInfo(SystemInfoKind.GetIntermittenMeasuringMode)
            ' A mode value of -1 keeps the LOGGING folder. Any other value deletes it along with
            ' IMAGES.
            If intIntermittent <> -1 Then
                RemoveFile(strFolder(1))
            End If
            ' 初期化処理を知らせる
            MessageDialog.Show(True, False, False, False, False, "Confirm", "SettingReset_RestartMessage", SystemTheme, TopLevelControl, Nothing)
            ' システムをリセットする
            SystemReset()
            '終了コードに初期化専用コードを設定
            Environment.ExitCode = EXITCODE_RESET

            ' Set before MainForm.Close so that code reacting to the close can read NotSave as
            ' True and skip saving the settings that were just wiped.
            bNotSave = True
            MainForm.Close()
        End If

    End Sub
End Class
