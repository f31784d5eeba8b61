' Lets the user pick a macro file (.mcr) to load. On load the form sets its localized labels and
' presets the picker to MacroCode.mcr in the folder returned by GetDefaultPath. Each picker change
' updates fileName and its folder filePath. OK closes the form with DialogResult.OK only when both
' the folder and the file exist; otherwise it shows an error and stays open. Cancel just closes
' the form.
Imports FZ_FormBase.FZ_FormBase

Partial Public Class MarcoLoadForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    '------------------------------------------------------------------------------
    ' 定数宣言
    '------------------------------------------------------------------------------
    Private Const DefaultFileName As String = "MacroCode"


    'ファイルデータ
    Public filePath As String = ""
    ''' <summary>
    ''' fileName holds the full path of the chosen file and filePath its folder; the OK check tests
    ''' both.
    ''' </summary>
    Public fileName As String = ""

    '------------------------------------------------------------------------------
    ' メソッド宣言
    '------------------------------------------------------------------------------
    '------------------------------------------------------------------------------
    '
    ' 機能：	フォームの初期化
    '
    '------------------------------------------------------------------------------
    Private Sub FormMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Exceptions during setup are swallowed, so the form still opens with whatever had been
        ' set before the failure.
        Try
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Me.ControlBox = False

            'ラベルを設定する
            SetupMenuLabel()
            'ファイルリストの取得
            dlgLoadSettingFile.RootFolder = GetFzPath(FzPathKind.Data)
            filePath = GetDefaultPath()
            ' GetDefaultPath returns folders that end in a backslash, so the result is
            ' <folder>\MacroCode.mcr.
            fileName = filePath & String.Format("{0}.mcr", DefaultFileName)
            dlgLoadSettingFile.FileName = fileName
        Catch ex As Exception

        End Try
    End Sub
    '------------------------------------------------------------------------------
    ' 機能:	設定ファイルの変更
    '------------------------------------------------------------------------------
    ''' <summary>
    ''' 設定ファイルの変更
    ''' </summary>
    Private Sub dlgSettingFile_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dlgLoadSettingFile.ValueChanged
        fileName = dlgLoadSettingFile.FileName
        ' Keeps everything before the last backslash and drops the backslash itself, so
        ' X\Y\MacroCode.mcr gives X\Y. The string argument acts as a one-character set.
        filePath = fileName.Substring(0, fileName.LastIndexOfAny("\"))
    End Sub

    '------------------------------------------------------------------------------
    '
    ' 機能：	OKボタンクリック
    '
    '------------------------------------------------------------------------------
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Both the folder and the file are checked. A nonzero result counts as True.
        Dim existResult As Integer = IsExistDirectory(filePath)

        '存在するファイルフォルダーが指定されていたか判定
        If existResult <> 0 AndAlso IsExistFile(fileName) <> 0 Then
            ' DialogResultプロパティOKに設定
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            ' DialogResult is set before Close so the caller of ShowDialog sees OK; the error
            ' branch keeps the form open for another choice.
            Me.Close()
        Else
            '選択したフォルダにはmcrファイルがありません。
            FZ_CustomControl.MessageDialog.Show(GetText("LoadMacroError"), GetText("ErrorTitle"))
        End If
    End Sub
    '------------------------------------------------------------------------------
    '
    ' 機能：	Cancelボタンクリック
    '
    '------------------------------------------------------------------------------
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without setting DialogResult to OK.
        Me.Close()
    End Sub
    '--------------------------------------------------------------------------------------
    '　機能：　初期値パス名称を検索する
    '　返値：　初期値パス
    '--------------------------------------------------------------------------------------
    ''' <summary>
    ''' 初期値パス名称を検索する
    ''' </summary>
    Private Function GetDefaultPath() As String
        ' Returns the first usable folder in this order: Data\USBDisk\ if it exists, then the
        ' drive root E:\ if it exists, and otherwise Data\RAMDisk\, which is returned without
        ' checking.
        Dim pathName As String
        Dim existResult As Integer

        pathName = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.Data) & "USBDisk\"

        ' IsExistDirectory returns an Integer, and the If below treats any nonzero value as True.
        existResult = FZ_FormBase.FZ_FormBase.IsExistDirectory(pathName)

        '存在するファイルフォルダーが指定されていたか判定
        If existResult Then
            Return pathName
        ElseIf IsExistDirectory("E:\") Then
            Return "E:\"
        Else
            Return FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.Data) & "RAMDisk\"
        End If
    End Function
    '------------------------------------------------------------------------------
    '
    ' 機能:	ラベル設定関数
    '
    '------------------------------------------------------------------------------
    Private Sub SetupMenuLabel()
        Try
            ' Opens the FZ-MacroUISupport text resource so the GetText calls below find localized
            ' strings by key; any failure leaves the designer texts in place.
            Me.OpenTextData("FZ-MacroUISupport")
            Me.lblLoadFileName.Text = Me.GetText("LoadMacroFileName") 'ファイル名を設定する
            Me.btnOK.Text = Me.GetText("MenuOK")
            Me.btnCancel.Text = Me.GetText("MenuCancel")
            Me.Text = Me.GetText("LoadMacroTitle")
        Catch
        End Try
    End Sub
End Class
