''' <summary>
''' Provides a settings panel that controls communication logging for one IO module, keyed by
''' IoModuleName in the system data read and written through FZ_FormBase. Initial must run first,
''' because every other method uses ownerform and IoModuleName. SetText then loads the localized
''' labels and reads "logEnabled" to show whether recording is running. LoadSetting and SaveSetting
''' move "logAutoEnabled" and "logDirectory" between the system data and the controls. The record
''' button flips "logEnabled" directly, without waiting for SaveSetting.
''' </summary>
Public Class CommunicationLog
  '-- Membaer-属性------------------------------------------------
  Public ownerform As FZ_PanDAForm.FZ_PanDAForm
  Public IoModuleName As String

  '-- Member-クラス定数-------------------------------------------
  '-- Member-イベント---------------------------------------------
#Region "Event"
  '-- 設定変更イベント
  Public Event SettingChanged()
#End Region

  '-- Member-変数-------------------------------------------------
#Region "Val"
  Private textStateStart As String
  Private textStateStop As String
  Private textRecordingStart As String
  Private textRecordingStop As String
  ''' <summary>
  ''' Holds the logging state last read from "logEnabled". The click handler uses it to choose
  ''' whether to write "0" or "1".
  ''' </summary>
  Private blnLogging As Boolean
#End Region

  '-- Subroutine-------------------------------------------------
#Region "Func"
  '******************************************************
  'Purpose : Parameter initial
  '          パラメータの初期化
  'Inputs  : _owner As FZ_PanDAForm..子フォーム
  '          _iomodule As String ..ターゲットモジュール名
  'Outputs : Nothing
  '******************************************************
  Public Sub Initial(ByRef _owner As FZ_PanDAForm.FZ_PanDAForm, ByVal _iomodule As String)
    ownerform = _owner
    IoModuleName = _iomodule

    'Root直下に"FRAMEWORK"フォルダが存在する前提で..
    flbFolderName.RootFolder = SharedClass.GetFolderPath(SharedClass.FOLDERNAME.Root)
  End Sub
  Public Sub SetText()
    '■文字の表示
    pnlCommunicationLog.TitleText = ownerform.GetText("CommunicationLogSetting")
    'Started at boot time
    chkStartedBoot.Text = ownerform.GetText("CommunicationLogStartedBoot")
    'Save in
    pnlOperationSaveIn.TitleText = ownerform.GetText("CommunicationLogSaveDestination")
    'Folder name
    lblFolderName.Text = ownerform.GetText("CommunicationLogSaveFolder")
    pnlLogRecording.Text = ownerform.GetText("CommunicationLogRecording")
    ' These four texts are kept so the click handler can relabel the state and button later.
    ' SetText must therefore run before the first click.
    textStateStart = ownerform.GetText("CommunicationLogRecordingStateStart")
    textStateStop = ownerform.GetText("CommunicationLogRecordingStateStop")
    textRecordingStart = ownerform.GetText("CommunicationLogRecordingStart")
    textRecordingStop = ownerform.GetText("CommunicationLogRecordingStop")

    '■表示内容の更新
    Dim val As String = ""
    Call FZ_FormBase.FZ_FormBase.GetSystemData(IoModuleName, "logEnabled", val)

    ' A missing or "0" value means stopped. Any other value, for example "1", counts as recording.
    If val = "" OrElse val = "0" Then
      blnLogging = False
      lblCurrentState.Text = textStateStop
      btnRecording.Text = textRecordingStart
    Else
      blnLogging = True
      lblCurrentState.Text = textStateStart
      btnRecording.Text = textRecordingStop
    End If
  End Sub
  ''' <summary>
  ''' 設定の保存
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub SaveSetting()
    ' A disabled panel writes nothing, so the stored settings stay unchanged.
    If Not Me.Enabled Then Exit Sub

    '#### レコード変更 ####
    'IOモジュールのシステム設定をセット
    Dim val As String = ""
    '起動時自動記録
    If chkStartedBoot.Checked Then
      val = "1"
    Else
      val = "0"
    End If
    Call FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "logAutoEnabled", val)
    ' A folder name of "?" is not written, so "logDirectory" keeps its previous value.
    If flbFolderName.FolderName <> "?" Then Call FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "logDirectory", flbFolderName.FolderName)
  End Sub
  ''' <summary>
  ''' 設定の読出し
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub LoadSetting()
    '#### レコード変更 ####
    Dim val As String = ""
    'IOモジュールのシステム設定をセット
    '起動時自動記録
    Call FZ_FormBase.FZ_FormBase.GetSystemData(IoModuleName, "logAutoEnabled", val)
    ' Integer.Parse raises FormatException on an empty or non-numeric value. Any nonzero number,
    ' such as "2", checks the box.
    If Integer.Parse(val) = 0 Then
      chkStartedBoot.Checked = False
    Else
      chkStartedBoot.Checked = True
    End If
    '格納先
    Call FZ_FormBase.FZ_FormBase.GetSystemData(IoModuleName, "logDirectory", val)
    ' The same val variable is reused, now holding the directory read back from system data.
    flbFolderName.FolderName = val
  End Sub
  ''' <summary>
  ''' 記録制御(録画中なら中止し、押されていないならスタート)
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub btnRecording_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecording.Click
    '## 現在の状態からターゲットの状態へ
    If blnLogging Then
      'RECの中止
      Call FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "logEnabled", "0")
    Else
      'RECの実行
      Call FZ_FormBase.FZ_FormBase.SetSystemData(IoModuleName, "logEnabled", "1")
    End If

    '## 記録中状態の確認
    Dim val As String = ""
    ' The state is read back rather than taken from the value just written, so the display matches
    ' what the module reports. If the write did not take effect, the labels stay as they were.
    Call FZ_FormBase.FZ_FormBase.GetSystemData(IoModuleName, "logEnabled", val)

    '## 表示の更新
    If val = "" OrElse val = "0" Then
      blnLogging = False
      lblCurrentState.Text = textStateStop
      btnRecording.Text = textRecordingStart
    Else
      blnLogging = True
      lblCurrentState.Text = textStateStart
      btnRecording.Text = textRecordingStop
    End If
  End Sub
#End Region

  '- Event-------------------------------------------------------
#Region "Event"
#Region "Change"
  '######################################################
  'Purpose : Parameter change event
  '          設定の変更
  '######################################################
  Private Sub chkStartedBoot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStartedBoot.CheckedChanged
    ' This also fires when LoadSetting changes Checked in code, as long as the checked state
    ' actually changes.
    RaiseEvent SettingChanged()
  End Sub
  Private Sub flbFolderName_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flbFolderName.ValueChanged
    RaiseEvent SettingChanged()
  End Sub
#End Region
#End Region

End Class
