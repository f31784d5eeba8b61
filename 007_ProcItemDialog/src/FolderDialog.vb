' Turns the folder explorer control into a modal settings dialog that stores one folder path in
' unit data. LoadSettings must run first to record the unit number, data identifier and instance
' number, then it applies the remaining properties from the settings node. ShowSettingDialog
' preselects the stored folder and shows the dialog. Only on OK does it write back either the
' quick-access selection or the normal one, as chosen by IsQuickAccess. Unlike the file dialog,
' the stored value is used whole, with no splitting into folder and file name.
Imports FZ_CustomControl
Imports FZ_FormBase
Imports System.Windows.Forms
Imports AppFrameLib

''' <summary>
''' 説明 : FolderDialog
''' 
''' 説明詳細 :
''' <para>フォルダ選択ダイアログ</para>
''' </summary>
Public Class FolderDialog
  Inherits FZ_CustomControl.FolderExplorer
  Implements IProcItemDialog
  '================================================================
  ' [機能]コンストラクタ
  ' [引数]なし
  ' [戻値]なし
  ' [備考]
  '================================================================
  Public Sub New()
    ' The explorer shows local PC and USB sources. The title-bar buttons are removed and the form
    ' is kept off the taskbar.
    MyBase.New()
    Me.IsLocalPC = True
    Me.IsUSBMemory = True
    Me.ShowInTaskbar = False
    Me.MinimizeBox = False
    Me.MaximizeBox = False
    Me.ControlBox = False
    SetMessageText()
  End Sub

  '================================================================
  ' [機能]Settingファイルからの設定を行う
  ' [引数]
  '" [戻値]なし
  ' [備考]
  '================================================================
  Public Sub LoadSettings(serializer As AppFrameLib.Serializer, _
                          nodePath As String, _
                          unitNo As Integer, _
                          dataIdent As String, _
                          multiNo As Integer) _
                          Implements IProcItemDialog.LoadSettings
    m_unitNo = unitNo
    m_dataIdent = dataIdent
    m_multiNo = multiNo

    ' The unit number and data identifier are stored above first, because ShowSettingDialog later
    ' reads and writes unit data with them.
    DialogFactory.LoadPropertySetting(Me, serializer, nodePath)
  End Sub

  '================================================================
  ' [機能]設定ダイアログの表示
  ' [引数]owner:親ウィンドウ
  ' [戻値]DialogResult:OK/Cancel
  ' [備考]
  '================================================================
  Public Function ShowSettingDialog(owner As System.Windows.Forms.IWin32Window) As System.Windows.Forms.DialogResult Implements IProcItemDialog.ShowSettingDialog
    ' The stored folder is set as the selection before the dialog opens.
    LoadParameter()
    Dim exitMode As Common.ExitMode = Common.ExitMode.Cancel
    Dim res As DialogResult = Me.ShowDialog(owner)
    ' Cancel or any other result leaves the stored unit data untouched.
    If res = System.Windows.Forms.DialogResult.OK Then
      SaveParameter()
      exitMode = Common.ExitMode.OK
    End If
    Return res
  End Function

#Region "メンバー変数定義"
  Private m_multiNo As Integer = -1       ' インスタンス毎の固有番号(未設定値:-1)
  Private m_unitNo As Integer             ' 機能部番号
  Private m_dataIdent As String           ' ユニットデータ識別名
  Private m_messageIdent As String = ""   ' 表示メッセージ用識別名
  Private m_msgFileIdent As String = ""   ' メッセージファイル識別名
  Private m_isQuickAccess As Boolean = False
#End Region

#Region "プロパティ作成"
  Public Property Title() As String Implements IProcItemDialog.Title
    Get
      Return ""
    End Get
    Set(value As String)
    End Set
  End Property

  Public WriteOnly Property ExSupportFolderList() As String
    Set(value As String)
      ' The value is a colon-separated list, so "A:B" becomes the array {"A", "B"}.
      ExSupportFolder = Split(value, ":")
    End Set
  End Property

  Public WriteOnly Property RootFolderIdent As String
    Set(ByVal value As String)
      Dim dirpath As String = value
      ' A numeric value is resolved through GetFzPath, so "3" becomes GetFzPath(3). Any other text
      ' is used as the root path as given.
      If (IsNumeric(value) = True) Then
        dirpath = GetFzPath(CInt(value))
      End If
      RootFolder = dirpath
    End Set
  End Property

  ''' <summary>
  ''' Chooses whether SaveParameter stores SelectedFolderQuickAccess or SelectedFolder.
  ''' </summary>
  Public Property IsQuickAccess As Boolean
    Set(value As Boolean)
      m_isQuickAccess = value
    End Set
    Get
      Return m_isQuickAccess
    End Get
  End Property

#End Region

#Region "private関数"
  '================================================================
  ' [機能]設定メッセージ
  ' [引数]なし
  ' [戻値]なし
  ' [備考]
  '================================================================
  Private Sub SetMessageText()
  End Sub

  '================================================================
  ' [機能]パラメータの読込を行う
  ' [引数]なし
  ' [戻値]なし
  ' [備考]
  '================================================================
  Private Sub LoadParameter()
    Dim res As Integer
    Dim value As String = ""
    res = GetUnitData(m_unitNo, m_dataIdent, value)
    ' A nonzero result from GetUnitData is treated as no stored folder, so the selection is
    ' cleared instead of showing a partial value.
    If res <> 0 Then
      value = ""
    End If
    Me.SelectedFolder = value
  End Sub

  '================================================================
  ' [機能]パラメータの保存を行う
  ' [引数]なし
  ' [戻値]なし
  ' [備考]
  '================================================================
  Private Sub SaveParameter()
    ' Whichever folder is chosen is written back under the same unit number and identifier that
    ' LoadParameter read.
    If m_isQuickAccess Then
      SetUnitData(m_unitNo, m_dataIdent, Me.SelectedFolderQuickAccess)
    Else
      SetUnitData(m_unitNo, m_dataIdent, Me.SelectedFolder)
    End If

  End Sub

#End Region

End Class
