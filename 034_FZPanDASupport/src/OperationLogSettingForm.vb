' Edits the operation-log settings: whether logging starts automatically and which folder holds
' the log files. On load the form fixes its border, roots the folder picker at the PP_DIR path,
' fills in localized captions, then loads stored values from the "OperationLog" system-data
' section. OK writes the values back through SaveSettingData before closing, and Cancel closes
' without writing anything.
Option Strict Off

Public Class OperationLogSettingForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Private Sub OperationLogForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '境界スタイルを設定
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle

            ' This runs before LoadSettingData assigns the stored folder name to the same picker.
            flbFolderName.RootFolder = GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.PP_DIR)

            '項目名の設定
            Call SetMessageText()

            '初期設定値をロードして設定する
            Call LoadSettingData()
        Catch oe As OutOfMemoryException
            Try
                ' Only out-of-memory is caught here, and the shared handler reports it. Any
                ' failure while reporting or closing is swallowed, and other exceptions leave this
                ' handler.
                Call FZ_CustomControl.SharedClass.ExceptionOutOfMemory(oe, True)
                Me.Close()
            Catch ex As Exception
            End Try
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Call SaveSettingData()

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' OpenTextData must run first so that the GetText lookups below read from the
    ''' "FZ-PanDASupport" text set.
    ''' </summary>
    Private Sub SetMessageText()

        'Text属性値をロードする
        Call OpenTextData("FZ-PanDASupport")

        '間隔→↓
        'フォームの設定
        Me.Text = GetText("OperationLoggingSettingTitle")
        'グループの設定
        pnlOperationLogging.TitleText = GetText("OprLoggingGrpLog")
        'OperationLog自動起動の設定
        chkStartedBoot.Text = GetText("OprLoggingStartup")
        'グループの設定
        pnlOperationSaveIn.TitleText = GetText("OprLoggingGrpFile")
        'ファイル選択の設定
        lblFolderName.Text = GetText("OprLoggingLblFile")

        '間隔→↑
        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
    End Sub

    Friend Sub SaveSettingData()
        '自動起動設定の保存
        Dim strAuto As String = ""
        If chkStartedBoot.Checked = True Then
            ' The flag is stored as "1" or "0", which LoadSettingData reads back as checked or
            ' unchecked.
            strAuto = CStr(1)
        Else
            strAuto = CStr(0)
        End If
        Call SetSystemData("OperationLog", "autoEnabled", strAuto)
        '保存場所設定の保存
        If flbFolderName.FolderName <> "?" Then
            ' "?" counts as no folder chosen, so the previously stored directory is kept.
            Call SetSystemData("OperationLog", "targetDirectory", flbFolderName.FolderName)
        End If

    End Sub

    Friend Sub LoadSettingData()
        Dim data As String = ""

        '自動起動設定の読込み
        Call GetSystemData("OperationLog", "autoEnabled", data)
        Dim autoValue As Integer = 0
        ' Any nonzero integer checks the box. An empty or non-numeric value leaves it unchecked.
        If Not Integer.TryParse(data, autoValue) OrElse autoValue = 0 Then
            chkStartedBoot.Checked = False
        Else
            chkStartedBoot.Checked = True
        End If

        '保存場所設定の読込み
        Call GetSystemData("OperationLog", "targetDirectory", data)
        ' The string read is shown as it is, with no check that the folder exists.
        flbFolderName.FolderName = data
    End Sub

End Class
