' Starts the editor process: it installs handlers for unhandled exceptions, reads the command line
' to pick one of three modes, and runs a main form for that mode through MainFormPresenter. Normal
' mode stops measurement before the form opens and restarts it after the form closes, and
' s_measureStopState records that measurement is stopped. Template and base-system-variable modes
' hold a named mutex while their form runs, so IsExistMutex can find a running instance by name.
' Both exception handlers show the error, restart measurement if the flag is set, and end the
' process.
Imports System.Windows.Forms

Public Module Program
    Public Enum Mode
        Normal = 0
        Template = 1
        BaseSystemVar = 2
    End Enum

    Public Declare Function AllocConsole Lib "kernel32" () As Integer

    Public Declare Sub DisableProcessWindowsGhosting Lib "user32" ()

    ''' <summary>
    ''' Shared between NormalMode and both exception handlers. It is True only after MeasureStop
    ''' succeeded and before MeasureStart, so a crash path knows to restart measurement before
    ''' exiting.
    ''' </summary>
    Public s_measureStopState As Boolean = False

    <STAThread()> _
    Public Sub main(ByVal args() As String)
        Application.EnableVisualStyles()
        ' Stops Windows from replacing an unresponsive window with a ghost window, so the process
        ' keeps its own windows while it is busy.
        DisableProcessWindowsGhosting()

        ''ハンドルされていない例外（メインスレッド）の
        ''ThreadExceptionイベントハンドラの追加
        AddHandler Application.ThreadException, AddressOf Application_ThreadException

        ''ワーカースレッドを含む、すべてのスレッドで発生する
        ''ハンドルされていない例外の
        ''UnhandledExceptionイベントハンドラの追加
        AddHandler AppDomain.CurrentDomain.UnhandledException, _
            AddressOf CurrentDomain_UnhandledException

        ''ThreadExceptionイベントを発生させる
        Application.SetUnhandledExceptionMode( _
            UnhandledExceptionMode.CatchException)

        ' Without a recognised switch these defaults keep Normal mode. filePath, parentCoreRA and
        ' baseScene are read only by the other modes.
        Dim runMode As Mode = Mode.Normal
        Dim isNew As Boolean = False
        Dim baseScene As String = ""

        Dim filePath As String = ""
        Dim parentCoreRA As Integer = 0

        ' Switches match after trimming and ignoring case, anything before the first match is
        ' ignored, and that match ends the scan. Each bound check requires all of the switch's
        ' values: for {"/t", "5", "a.xml"}, Count is 3 and i 0 < 1 passes, but {"/t", "5"} fails
        ' and stays in Normal mode. A non-numeric value after a switch makes CInt throw.
        For i As Integer = 0 To args.Count - 1
            If String.Compare(args(i).Trim, "/t", True) = 0 AndAlso i < args.Count - 2 Then
                runMode = Mode.Template
                parentCoreRA = CInt(args(i + 1))
                filePath = args(i + 2)
                Exit For
            ElseIf String.Compare(args(i).Trim, "/tn", True) = 0 AndAlso i < args.Count - 3 Then
                runMode = Mode.Template
                parentCoreRA = CInt(args(i + 1))
                baseScene = args(i + 2)
                filePath = args(i + 3)
                isNew = True
                Exit For
            ElseIf String.Compare(args(i).Trim, "/sy", True) = 0 AndAlso i < args.Count - 2 Then
                runMode = Mode.BaseSystemVar
                parentCoreRA = CInt(args(i + 1))
                filePath = args(i + 2)
                Exit For
            End If
        Next

        Select Case runMode
            Case Mode.Normal
                NormalMode()
            Case Mode.Template
                TemplateMode(filePath, parentCoreRA, isNew, baseScene)
            Case Mode.BaseSystemVar
                BaseSystemVariableMode(filePath, parentCoreRA)
        End Select
    End Sub

    Private Sub NormalMode()
        Dim editModel As Model = Nothing
        Dim presenter As MainFormPresenter = Nothing

        ' A nonzero result means measurement could not be stopped, so the editor never opens and
        ' the flag stays False.
        Dim ret As Integer = FZ_PanDAForm.FZ_PanDAForm.MeasureStop(0)
        If ret <> 0 Then
            FZ_CustomControl.MessageDialog.Show(MessageMgr.GetText("ErrorFailedExec1"), MessageMgr.GetText("FlowErrorTitle"))
            Return
        End If
        s_measureStopState = True

        editModel = New Model()
        ' Output settings are saved, and output is off while the editor runs. Application.Run
        ' blocks until the main form closes, then the saved settings are put back and measurement
        ' restarts.
        editModel.StoreOutputSetting()
        editModel.SetOutputEnable(False)
        presenter = New MainFormPresenter(editModel, Mode.Normal, Nothing)
        Application.Run(presenter.View)
        editModel.RestoreOutputSetting()

        FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
        s_measureStopState = False
    End Sub

    Private Sub TemplateMode(ByVal filePath As String, ByVal parentCoreRA As Integer, ByVal isNew As Boolean, ByVal baseScene As String)
        Dim createdNew As Boolean
        Dim mutexName As String = "OMRON$$FH$$TdmEditor$$Template"
        ' The mutex is created without taking ownership, because the name alone marks a running
        ' template editor for IsExistMutex. The Finally closes this handle even if loading or the
        ' form throws.
        Dim mutex As New System.Threading.Mutex(False, mutexName, createdNew)

        Try
            ' 設定により各基本システム設定ファイル格納フォルダを設定する
            If parentCoreRA >= 1024 Then
                FZ_FormBase.FZ_FormBase.SetSystemData("InternalSetting", "sceneTemplatePath", Model.GetLocalTemplateDirectory)
                FZ_FormBase.FZ_FormBase.SetSystemData("Macro_SY", "basePath", Model.GetLocalBaseSystemVariableDirectory)
            End If

            Model.SetParentCoreRANo(parentCoreRA)
            Dim editModel As New Model
            ' A new scene is added at the model's current scene number from baseScene. filePath is
            ' not loaded in that case but is still passed to the presenter.
            If isNew Then
                editModel.AddNewScene(editModel.GetSceneNo, baseScene)
            Else
                editModel.LoadTemplateScene(filePath)
            End If

            Dim presenter As New MainFormPresenter(editModel, Mode.Template, filePath)
            Application.Run(presenter.View)
        Finally
            mutex.Close()
        End Try
    End Sub

    Private Sub BaseSystemVariableMode(ByVal filePath As String, ByVal parentCoreRA As Integer)
        Dim createdNew As Boolean
        Dim mutexName As String = "OMRON$$FH$$TdmEditor$$BaseSystemVariable"
        Dim mutex As New System.Threading.Mutex(False, mutexName, createdNew)

        Try
            ' 設定により各基本システム設定ファイル格納フォルダを設定する
            If parentCoreRA >= 1024 Then
                FZ_FormBase.FZ_FormBase.SetSystemData("Macro_SY", "basePath", Model.GetLocalBaseSystemVariableDirectory)
            End If

            Model.SetParentCoreRANo(parentCoreRA)
            Dim editModel As New Model
            editModel.LoadBaseSystemVariables(filePath)

            Dim presenter As New MainFormPresenter(editModel, Mode.BaseSystemVar, filePath)
            Application.Run(presenter.View)

        Finally
            mutex.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when a mutex with this name can be opened. Any failure to open it, including a
    ''' missing name, gives False. The opened handle is closed at once, so the check itself does not
    ''' keep the name alive.
    ''' </summary>
    Public Function IsExistMutex(ByVal mutexName As String) As Boolean
        Try
            Dim mutex As System.Threading.Mutex = System.Threading.Mutex.OpenExisting(mutexName)
            mutex.Close()
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    Private Sub Application_ThreadException( _
        ByVal sender As System.Object, _
        ByVal e As Threading.ThreadExceptionEventArgs)
        ' Runs for exceptions thrown on the UI thread inside a message loop, given CatchException
        ' mode. It never returns to that loop, because the Finally ends the process.
        Try
            '例外を処理できる場合
            MessageDialogEx.ShowMessageDialog(Nothing, _
                e.Exception.Message, _
                "ThreadException", _
                e.Exception.StackTrace, _
                MessageBoxButtons.OK, _
                MessageBoxIcon.Error)

            Using form As New LowMemoryForm()
                form.ShowDialog()
            End Using
            ''リソースの解放など、終了前の処理を行う
        Finally
            ' The flag is cleared before MeasureStart, so a second pass through either handler
            ' does not restart measurement again.
            If s_measureStopState Then
                s_measureStopState = False
                FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
            End If
            ''アプリケーションを終了する
            Application.Exit()
            ' Called inside a modal dialog's loop, Exit leaves Mono's message loops waiting on closed forms.
            Environment.Exit(0)
        End Try
    End Sub

    'ハンドルされていない例外が発生した時に実行
    Private Sub CurrentDomain_UnhandledException( _
        ByVal sender As Object, _
        ByVal e As UnhandledExceptionEventArgs)
        ' This handler ends with exit code 1, where the thread-exception handler ends with 0,
        ' after the same error dialog, LowMemoryForm and measurement restart.
        Try
            '例外オブジェクトを取得
            Dim ex As Exception = CType(e.ExceptionObject, Exception)
            MessageDialogEx.ShowMessageDialog(Nothing, _
            ex.Message, _
            "UnhandledException", _
            ex.StackTrace, _
            MessageBoxButtons.OK, _
            MessageBoxIcon.Error)

            Using form As New LowMemoryForm()
                form.ShowDialog()
            End Using
            ''リソースの解放など、終了前の処理を行う
        Finally
            If s_measureStopState Then
                s_measureStopState = False
                FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
            End If
            ''アプリケーションを終了する
            Environment.Exit(1)
        End Try
    End Sub
End Module
