' Entry point of the custom dialog program. Main reads switches from the command line and shows a
' dialog picker when no start request is given. Otherwise it locates the XML settings, checks
' access, and runs the selected dialog. Dialogs run in a loop: after each one closes, the public
' DialogId_To_Switch and CallingDialog_TopMost decide whether another dialog follows and whether
' it stays on top. The text data opened first is closed before each Exit Sub and at the end, and
' each dialog gets a new macro controller that is disposed after it closes.
Imports System.Windows.Forms
Imports System.IO
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm

Module Program
    Private Const CMDARGS_DIALOG As String = "DialogStart"
    Private Const CMDARGS_ID As String = "ID="
    Private Const CMDARGS_MODELESS As String = "Modeless"
    Private Const CMDARGS_NOMESURESTOP As String = "NoMeasureStop"
    Private Const CMDARGS_GALLERY As String = "GallaryFilePath="

    ''' <summary>
    ''' Main disposes and clears this after each dialog, so InitMacro creates a new one for the
    ''' next.
    ''' </summary>
    Public mcrCtrl As MacroControl = Nothing
    ''' <summary>
    ''' Cleared before each dialog. A non-empty value after the dialog closes names the next dialog
    ''' to show, and an empty value ends the loop.
    ''' </summary>
    Public DialogId_To_Switch As String
    Public CallingDialog_TopMost As Boolean

    <STAThread()> _
    Sub Main(ByVal cmdArgs() As String)
        ' テキストデータのオープン（必須）
        Dim textHandle As IntPtr = OpenTextData("CustomDialog", 0)

        Dim dlgSerializer As Serializer
        Dim dtSetMode As DataSetMode = DataSetMode.MeasureStop
        Dim dlgStartFlag As Boolean = False
        Dim dlgID As String = ""
        Dim dlgType As DialogType = DialogType.Modal

        Dim GallaryFileFlag As Boolean = False
        Dim GallaryFilePath As String = ""

        ' 呼び出し元からのコマンドライン引数を取得する
        For Each arg As String In cmdArgs
            ' Matching is by substring and ignores case, and the checks run in this order, so one
            ' argument sets at most one option; both "dialogstart" and "xDialogStartx" set the
            ' start flag.
            If arg.IndexOf(CMDARGS_DIALOG, StringComparison.OrdinalIgnoreCase) >= 0 Then
                ' ダイアログ起動要求が付加されていれば、ダイアログを表示する
                dlgStartFlag = True
            ElseIf arg.IndexOf(CMDARGS_ID, StringComparison.OrdinalIgnoreCase) >= 0 Then
                ' 呼出し元で表示を指定するダイアログＩＤの取得(CustomDialog.exe ID=<ダイアログＩＤ>)
                Dim subArg() As String = Split(arg, "=")
                ' Only an exact key=value pair is accepted: "ID=5" gives 5, while "ID=a=b" splits
                ' into three parts and leaves dlgID unchanged.
                If subArg.Length = 2 Then
                    dlgID = subArg(1)
                End If
            ElseIf arg.IndexOf(CMDARGS_MODELESS, StringComparison.OrdinalIgnoreCase) >= 0 Then
                ' モードレス表示を指定
                dlgType = DialogType.Modeless
            ElseIf arg.IndexOf(CMDARGS_NOMESURESTOP, StringComparison.OrdinalIgnoreCase) >= 0 Then
                ' 測定中でも表示
                dtSetMode = DataSetMode.NoMeasureStop
            ElseIf arg.IndexOf(CMDARGS_GALLERY, StringComparison.OrdinalIgnoreCase) >= 0 Then
                Dim subArg() As String = Split(arg, "=")
                If subArg.Length = 2 Then
                    GallaryFilePath = subArg(1)
                End If

                ' 指定されたファイルが存在すれば、そのファイルを設定ファイルとして使用する
                If IsExistFile(GallaryFilePath) <> 0 Then
                    GallaryFileFlag = True
                End If
            End If
        Next

        '-- ここまでコマンドパラメータの分析、以降はダイアログ表示処理
        If Not dlgStartFlag Then
            ' XML定義ファイル内のダイアログ定義をスキャンしてダイアログ選択ウィンドウを表示する
            Dim CustomDlg As New CustomListForm
            ' Without a start request, only the picker window is shown, and the program ends once
            ' it closes.
            If CustomDlg.err_Flag = False Then
                Application.Run(CustomDlg)
            End If
            CustomDlg.Dispose()

            CloseTextData(textHandle)
            Exit Sub
        End If

        ' The default settings are CustomDialog.xml in the config folder.
        Dim xmlPath As String = GetFzPath(FzPathKind.Config) & "CustomDialog.xml"
        If GallaryFileFlag = True Then
            xmlPath = GallaryFilePath
        End If
        If IsExistFile(xmlPath) = 0 Then
            MessageDialog.ShowMessageWindow(GetText(textHandle, "ErrorXML"), GetText(textHandle, "ErrorTitle"))
            CloseTextData(textHandle)
            Exit Sub
        End If

        'アクセス権限をチェック
        Dim AccessCtrl As Boolean = Security.CheckAccessFunction("\\" + "CustomDialogStart")
        If AccessCtrl = False Then
            CloseTextData(textHandle)
            Exit Sub
        End If

        ' ダイアログ設定ファイルを読み込む(シリアライザを初期化)
        dlgSerializer = New Serializer(xmlPath, "CustomDialog", True)


        ' An ID given on the command line takes precedence; otherwise the selected dialog recorded
        ' in the settings is used.
        If dlgID = "" Then
            '呼び元で表示を指定するダイアログIDを取得する
            dlgSerializer.GetValue("DialogSetting.SelectedDialog", "DialogID", GetType(String), dlgID)
        End If

        ' The first dialog is never top-most; later ones take CallingDialog_TopMost from the
        ' dialog that chained to them.
        Dim TopFlag As Boolean = False

        Do
            ' Leaves the loop without showing anything when Common.IsSameDialogID returns true for
            ' dlgID.
            If Common.IsSameDialogID(dlgID) Then
                Exit Do
            End If
            Dim intMode As Integer

            ' 選択されたダイアログの要素が存在するかチェックする
            If Not dlgSerializer.ElementExist("Dialog_" & dlgID) Then
                MessageDialog.ShowMessageWindow(GetText(textHandle, "ErrorDialog1") & vbCrLf & GetText(textHandle, "ErrorDialog2"), GetText(textHandle, "ErrorTitle"))
                CloseTextData(textHandle)
                Exit Sub
            End If

            ' DialogMode 1 marks a gallery dialog whose layout file must exist before the dialog
            ' is shown.
            dlgSerializer.GetValue("Dialog_" & dlgID, "DialogMode", GetType(Integer), intMode)

            ' ギャラリーモードならFileの存在確認
            If intMode = 1 Then
                ' ギャラリーモード
                Dim xmlFilePath As String = ""
                Dim xmlFileName As String = ""
                ' ギャラリーダイアログ設定ファイル名を取得する

                dlgSerializer.GetValue("Dialog_" & dlgID, "DialogFileName", GetType(String), xmlFileName)
                ' A bare name such as "a.xml" resolves to DialogGallery\a.xml under the dialog
                ' folder; a name containing a backslash is combined with the FzPathKind.Any path
                ' instead.
                If xmlFileName.IndexOf("\") = -1 Then
                    xmlFilePath = IO.Path.Combine(IO.Path.Combine(GetFzPath(FzPathKind.Dialog), "DialogGallery"), xmlFileName)
                Else
                    xmlFilePath = IO.Path.Combine(GetFzPath(FzPathKind.Any), xmlFileName)
                End If
                If IsExistFile(xmlFilePath) = 0 Then
                    MessageDialog.ShowMessageWindow(GetText(textHandle, "ErrorDialog3").Replace(";", vbCrLf), GetText(textHandle, "ErrorTitle"))
                    CloseTextData(textHandle)
                    ' Records -1 as this dialog's DialogResult before quitting.
                    SetDialogData(dlgID, "DialogResult", -1)
                    Exit Sub
                End If
            End If

            '--- ここからダイアログ表示処理

            DialogId_To_Switch = ""
            CallingDialog_TopMost = False
            Dim TransitionNo As Integer = GetSceneNo()
            Dim TargetNo As Integer
            dlgSerializer.GetValue("Dialog_" & dlgID, "DisplayTargetSceneNo", GetType(Integer), TargetNo)

            ' A negative DisplayTargetSceneNo means the scene that is current at this point.
            If TargetNo < 0 Then
                TargetNo = GetSceneNo()
            End If
            ' Only modal dialogs switch scenes. The starting scene is kept in TransitionNo so it
            ' can be restored after the dialog closes.
            If dlgType = DialogType.Modal AndAlso TargetNo >= 0 AndAlso TransitionNo <> TargetNo Then
                '呼び元と表示対象のシーンが異なる場合、表示するシーンに遷移する
                ChangeScene(TargetNo)
            End If

            ' MacroCtrl関連の初期化
            InitMacro(dlgSerializer, dlgID)

            '--- ここからダイアログ表示処理
            Dim cform As Form = Common.CreateDialog(xmlPath, dlgID, dlgType, dtSetMode, Nothing)
            If cform IsNot Nothing Then
                cform.TopMost = TopFlag
                Application.Run(cform)
            End If

            ' MacroCtrl関連の廃棄処理
            If mcrCtrl IsNot Nothing Then
                mcrCtrl.Dispose()
                mcrCtrl = Nothing
            End If

            ' Returns to the caller's scene only if the scene actually changed during the dialog.
            If dlgType = DialogType.Modal AndAlso TransitionNo <> GetSceneNo() Then
                '呼び元へシーン遷移する
                ChangeScene(TransitionNo)
            End If
            dlgID = DialogId_To_Switch
            TopFlag = CallingDialog_TopMost
        Loop While Not String.IsNullOrEmpty(DialogId_To_Switch)
        CloseTextData(textHandle)
    End Sub

    ''' <summary>
    ''' Reads the dialog's macro file name from its section and loads that file from the
    ''' MacroProgram folder under the config path into the shared controller, creating the
    ''' controller if none exists.
    ''' </summary>
    Private Sub InitMacro(ByVal Serializer As Serializer, ByVal dialogID As String)

        Dim subPath As String

        ' マクロモード取得
        Dim intMacroMode As Integer = 0
        Serializer.GetValue("Dialog_" & dialogID, "MacroMode", GetType(Integer), intMacroMode)

        'マクロファイル名取得
        Dim strMacroFileName As String = ""
        Serializer.GetValue("Dialog_" & dialogID, "MacroFileName", GetType(String), strMacroFileName)

        ' MacroCtrl関連の初期化
        If mcrCtrl Is Nothing Then
            mcrCtrl = New MacroControl()
        End If
        subPath = GetFzPath(FzPathKind.Config) & "MacroProgram\" & strMacroFileName

        '--- マクロ用にダイアログ内容を設定
        mcrCtrl.LoadProgram(subPath, dialogID)
    End Sub

End Module
