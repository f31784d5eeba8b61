' Turns the file explorer control into a modal settings dialog that stores one file path in unit
' data. LoadSettings must run first. It records the unit number, data identifier and instance
' number, and reads the message file identifier. It then applies the other properties from the
' settings node. ShowSettingDialog splits the stored path into a folder and a file name and
' preselects them. It shows the dialog, and only on OK joins the chosen folder and file and writes
' the result back under the same unit number and identifier. The shared path helpers split and
' join on backslashes only.
Imports FZ_CustomControl
Imports FZ_FormBase
Imports System.Windows.Forms
Imports AppFrameLib

Public Class FileDialog
  Inherits FZ_CustomControl.FileExplorer
  Implements IProcItemDialog
  '================================================================
  ' [機能]コンストラクタ
  ' [引数]なし
  ' [戻値]なし
  ' [備考]
  '================================================================
  Public Sub New()
    ' The explorer shows local PC, memory and USB sources plus quick access, with image mode and
    ' preview off. The title-bar buttons are removed and the form is kept off the taskbar.
    MyBase.New()
    Me.IsImage = False
    Me.IsLocalPC = True
    Me.IsMem = True
    Me.IsUSBMemory = True
    Me.ShowStandardImage = False
    Me.ShowLoggingImage = False
    Me.ShowQuickAccess = True
    Me.PreviewEnabled = False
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

    Dim buf As Object = Nothing
    ' FilterMessage looks up its text in m_msgFileIdent, so this identifier has to be stored
    ' before that property is assigned.
    serializer.GetValue(nodePath, "MessageFileIdent", GetType(String), buf)
    m_msgFileIdent = CStr(buf)

    ' Applies the remaining settings from the same node to this form's properties.
    DialogFactory.LoadPropertySetting(Me, serializer, nodePath)
  End Sub

  '================================================================
  ' [機能]設定ダイアログの表示
  ' [引数]owner:親ウィンドウ
  ' [戻値]DialogResult:OK/Cancel
  ' [備考]
  '================================================================
  Public Function ShowSettingDialog(owner As System.Windows.Forms.IWin32Window) As System.Windows.Forms.DialogResult Implements IProcItemDialog.ShowSettingDialog
    ' The stored path is pushed into SelectedFolder and SelectedFile before the dialog opens, so
    ' the previous choice appears preselected.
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
      ' A numeric value is treated as an index resolved through GetFzPath, so "3" becomes
      ' GetFzPath(3). Any other text is used as the root path as given.
      If (IsNumeric(value) = True) Then
        dirpath = GetFzPath(CInt(value))
      End If
      RootFolder = dirpath
    End Set
  End Property

  Public WriteOnly Property FilterMessage() As String
    Set(ByVal value As String)
      ' The value is a message key, not the filter text itself. The filter index is reset so the
      ' first entry of the new filter is selected.
      Me.Filter = AppFrameLib.MessageManager.GetText(Me.m_msgFileIdent, value)
      FilterIndex = 0
    End Set
  End Property

  ''' <summary>
  ''' Chooses which selected folder SaveParameter joins with the file name: the quick-access one or
  ''' the normal one.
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
    Dim value As String
    Dim res As Integer
    Dim dirpath As String = "" ''フォルダパス
    Dim filePath As String = "" ''ファイルパス

    ''設定保存用ファイルパス取得
    res = GetUnitData(m_unitNo, m_dataIdent, dirpath)
    ' A nonzero result from GetUnitData is treated as no stored path, so both the folder and the
    ' file preselection end up empty.
    If res <> 0 Then
      dirpath = ""
    End If

    value = ""

    ' Each split falls back to an empty string if it throws, so a bad stored value never stops the
    ' dialog from opening.
    Try
      value = GetFileName(dirpath)
    Catch ex As System.Exception
    End Try

    filePath = ""

    Try
      ' For a stored value "C:\data\a.txt" the folder becomes "C:\data" and the file "a.txt".
      filePath = GetDirectoryName(dirpath)
    Catch ex As System.Exception
    End Try

    Me.SelectedFolder = filePath
    Me.SelectedFile = value
  End Sub

  '================================================================
  ' [機能]パラメータの保存を行う
  ' [引数]なし
  ' [戻値]なし
  ' [備考]
  '================================================================
  Private Sub SaveParameter()
    ''パス結合コンバータ
    Dim dirpath As String = ""

    ' The folder comes from SelectedFolderQuickAccess or SelectedFolder depending on
    ' IsQuickAccess. Either way it is joined with SelectedFile and written back under the same
    ' unit number and identifier that LoadParameter read.
    If m_isQuickAccess = True Then
      dirpath = FileDialog.PathCombine(Me.SelectedFolderQuickAccess, _
                                       Me.SelectedFile)

    Else
      dirpath = FileDialog.PathCombine(Me.SelectedFolder, _
                                       Me.SelectedFile)
    End If

    ''値を保存
    FZ_FormBase.FZ_FormBase.SetUnitData(m_unitNo, m_dataIdent, dirpath)
  End Sub

  '================================================================
  ' [機能]パスの結合を行う
  ' [引数]path1:フォルダパス path2:ファイル名
  ' [戻値]結合したパス
  ' [備考]
  '================================================================
  Public Shared Function PathCombine(path1 As String, path2 As String) As String
    ' All trailing backslashes of the folder and all leading ones of the file are removed, so
    ' exactly one separator joins them. "C:\data\" and "\a.txt" give "C:\data\a.txt", while an
    ' empty file name gives "C:\data\".
    path1 = path1.TrimEnd("\")
    path2 = path2.TrimStart("\")
    Return (path1 & ("\" & path2))

  End Function

  '================================================================
  ' [機能]Pathからフォルダ名を取得する
  ' [引数]path:パス
  ' [戻値]フォルダ名
  ' [備考]
  '================================================================
  Public Shared Function GetDirectoryName(ByVal path As String) As String
    If String.IsNullOrEmpty(path) Then
      Return ""
    End If
    ' Every segment except the last is rejoined, so "C:\data\a.txt" gives "C:\data". A path
    ' without a backslash gives "", and "C:\data\" gives "C:\data".
    Dim segments As String() = Split(path, "\")
    Dim value As String = ""

    For i As Integer = 0 To segments.Length - 2
      value = value & segments(i) & "\"
    Next

    Return value.TrimEnd("\")
  End Function

  Public Shared Function GetFileName(ByVal path As String) As String
    If String.IsNullOrEmpty(path) Then
      Return ""
    End If
    ' The text after the last backslash is returned, so "C:\data\a.txt" gives "a.txt" and a path
    ' ending in a backslash gives "".
    Dim segments As String() = Split(path, "\")
    Return segments.Last
  End Function

#End Region

End Class
