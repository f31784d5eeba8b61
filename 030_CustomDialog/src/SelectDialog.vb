' Lets the user pick a dialog definition. The constructor sets the captions of the existing list
' rows from the FormFormat section of DialogSetting.ini, looked up in the CustomDialog text data.
' The Load handler then appends every .dld file found in the default DialogGallery folder and in
' each project's DialogGallery folder. Pressing OK while the list has focus stores the focused
' row's index and text. Callers read these through SelectedDialogKind and SelectedDialogFileName
' after the form closes with OK.
Imports System.IO
Imports FZ_FormBase.FZ_FormBase

Public Class SelectDialog
    Inherits FZ_FormBase.FZ_FormBase

#Region "Fields"
    '選択された種類
    Private m_selectedKind As Integer = -1
    ''' <summary>
    ''' Folder under the rappath_fztemp path that holds the default .dld files.
    ''' </summary>
    Private Const BASE_DIALOG_DIR As String = "DialogGallery\"

    ''' <summary>
    ''' Display text of the row chosen with OK; it stays empty until then.
    ''' </summary>
    Private m_selectedFileName As String = ""
#End Region

#Region "Init"

    '------------------------------------------------------------------------
    ''' <summary>
    ''' 初期処理コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    '------------------------------------------------------------------------
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'テキストデータを開く :DeltaCAD
        OpenTextData("CustomDialog")

        ' GetProfileData fills arrKey and arrVal with the FormFormat entries and reports their
        ' count in iValSize, which bounds the caption loop below.
        Dim iValSize As Integer
        Dim arrVal As New ArrayList
        Dim arrKey As New ArrayList
        Dim strFileName As String
        Dim i As Integer

        '戻り値の初期化
        iValSize = 0

        'ファイル名設定
        strFileName = GetCoreRAPath() & "DialogSetting.ini"

        'INIファイルからデータをキーリストと値リストの配列に格納
        GetProfileData(strFileName, "FormFormat", arrKey, arrVal, iValSize)

        'テキストデータを開く :DeltaCAD
        OpenTextData("CustomDialog")

        'テキストデータから一致するデータを得る
        For i = 0 To iValSize - 1
            ' Each INI value is a text-data key, and the string it looks up replaces the caption
            ' of the row already at the same index, so listType must hold at least iValSize rows
            ' before this loop runs.
            Dim Comment As String = arrVal(i).ToString()

            'iniのデータ欄にあったデータをリストボックスに反映
            Me.listType.Items(i).Text = GetText(Comment)

        Next i

        'タイトルバーの表示
        Me.Text = GetText("DialogSelect")

        'OKボタン
        Me.btnOK.Text = GetText("MenuOK")

        'キャンセルボタン
        Me.btnCancel.Text = GetText("MenuCancel")

        'DeltaCADテキストデータを閉じる
        CloseTextData()

    End Sub

    '------------------------------------------------------------------------
    ''' <summary>
    ''' フォームロード処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    '------------------------------------------------------------------------
    Private Sub SelectDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'サイズ変更の最小サイズの設定
        Me.MinimumSize = Me.Size

        '全てのダイアログファイル名リスト取得
        Dim dlgFileNames() As String = Nothing

        'デフォルトダイアログフォルダ取得
        Dim dialogDir As String = Path.Combine(GetFzPath(FzPathKind.rappath_fztemp), BASE_DIALOG_DIR)

        'デフォルトダイアログファイル一覧取得
        GetFileList(Path.Combine(dialogDir, "*.dld"), 1, dlgFileNames)

        '全案件フォルダ一覧取得
        Dim projOpt As String = GetFzPath(FzPathKind.projopt_)
        ' GetFileList is called with mode 2 here to list the project folders, against mode 1 for
        ' the .dld file lists.
        Dim projectDirs() As String = Nothing
        GetFileList(Path.Combine(projOpt, "*"), 2, projectDirs)

        '全案件のDialogGalleryフォルダ内のファイル一覧取得
        For Each dirName As String In projectDirs
            Dim projName As String
            ' Only the part before the first backslash is kept as the project name, so "P1\sub"
            ' gives "P1".
            projName = dirName.Split("\"c)(0)
            Dim gallleryDir As String = Path.Combine(Path.Combine(projOpt, projName), "DialogGallery")

            Dim subDlgFileNames() As String = Nothing
            Dim filter As String = Path.Combine(gallleryDir, "*.dld")
            GetFileList(filter, 1, subDlgFileNames)

            ' Each project file is tagged as project:DialogGallery:file, for example
            ' P1:DialogGallery:b.dld, while default files carry no prefix.
            Dim subDlgFileNamesWithDarParentFolderId = Array.ConvertAll(subDlgFileNames, _
                Function(str) String.Format("{0}:{1}:{2}", projName, "DialogGallery", str))
            dlgFileNames = dlgFileNames.Concat(subDlgFileNamesWithDarParentFolderId).ToArray
        Next
        '全案件・全サブフォルダのダイアログファイル名リスト取得
        For Each file As String In dlgFileNames
            Dim tmpName As String
            'ファイル名のみを取り出し
            Dim dlgName As String = file
            ' Text before the first backslash is kept, then colons become backslashes, so
            ' P1:DialogGallery:b.dld is shown as P1\DialogGallery\b.dld and a default a.dld is
            ' shown unchanged.
            tmpName = dlgName.Split("\"c)(0)

            'ダイアログファイル名を1つ1つリストに登録する
            listType.Items.Add(New ListViewItem(tmpName.Replace(":", "\")))

        Next

        ' The first row gets focus and selection, so the list opens with a highlighted row.
        Me.listType.Focus()
        Me.listType.Items(0).Focused = True
        Me.listType.Items(0).Selected = True

    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Index of the row chosen with OK, counted over all rows, including those captioned in the
    ''' constructor before the file names were appended; it is -1 if nothing was stored.
    ''' </summary>
    Public ReadOnly Property SelectedDialogKind() As Integer
        Get
            Return m_selectedKind
        End Get
    End Property

    Public ReadOnly Property SelectedDialogFileName() As String
        Get
            Return m_selectedFileName
        End Get
    End Property

#End Region

#Region "Event Handler"

    ''' <summary>
    ''' The selection is stored only when listType holds focus; otherwise DialogResult is left as it
    ''' was. The form closes in every case, and any exception is swallowed.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            'classを選択し
            If listType.Focused Then
                '選択されたclassがあるか?
                If listType.FocusedItem.Index >= 0 Then
                    '選択されたclass番号
                    m_selectedKind = listType.FocusedItem.Index
                    'ファイル名
                    m_selectedFileName = listType.FocusedItem.Text
                    'ダイアログのOKボタン
                    DialogResult = DialogResult.OK
                Else
                    '選択されたclassが存在しない場合ダイアログのキャンセル
                    Me.DialogResult = DialogResult.Cancel

                End If
            End If
            '自分を閉じる
            Me.Close()

        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'ダイアログのキャンセルボタン
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Columns are resized to their header width whenever the form size changes.
    ''' </summary>
    Private Sub SelectDialog_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        listType.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
    End Sub
#End Region

End Class
