' Provides a small tool window that sits at the bottom-left of the primary screen above other
' windows, lets the user pick an image file, and runs a measurement on it with TestMeasure. Files
' are chosen through a file-explorer dialog, or stepped back and forth through ImageFileManager,
' which holds the current file that every button handler reads. Each measuring path goes through
' FileMeasure and then OnUpdate, so the path label always matches the manager's current file.
' MessageDialog is a helper that builds a themed modal dialog from a button flag set, used here to
' report a file that no longer exists.
Imports FZ_FormBase.FZ_FormBase
Imports FHV7AI_Common

Public Class MainForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Holds the current file, and the files reached by the previous and next buttons, across all
    ''' button handlers.
    ''' </summary>
    Private m_fileManager As New ImageFileManager()
    Private Message_Filter As String
    'メッセージ
    Private Message_DlgTitle As String
    Private Message_DlgText As String

    ''' <summary>
    ''' 常に最前面
    ''' </summary>
    ''' <param name="hWnd"></param>
    ''' <param name="hWndInsertAfter"></param>
    ''' <param name="X"></param>
    ''' <param name="Y"></param>
    ''' <param name="cx"></param>
    ''' <param name="cy"></param>
    ''' <param name="uFlags"></param>
    ''' <returns></returns>
    <Runtime.InteropServices.DllImport("user32.dll", SetLastError:=True)> _
    Private Shared Function SetWindowPos( _
        ByVal hWnd As IntPtr, _
        ByVal hWndInsertAfter As IntPtr, _
        ByVal X As Integer, _
        ByVal Y As Integer, _
        ByVal cx As Integer, _
        ByVal cy As Integer, _
        ByVal uFlags As UInteger) As Boolean
    End Function
    ''' <summary>
    ''' -1 and -2 are the Win32 special insert-after handles for the topmost and non-topmost z-order
    ''' bands.
    ''' </summary>
    Public HWND_TOPMOST As IntPtr = New IntPtr(-1)
    Public HWND_NOTOPMOST As IntPtr = New IntPtr(-2)
    ''' <summary>
    ''' Combined, these flags make SetWindowPos change only the z-order, leaving size, position and
    ''' focus alone.
    ''' </summary>
    Public Const SWP_NOSIZE As Integer = &H1
    Public Const SWP_NOMOVE As Integer = &H2
    Public Const SWP_NOACTIVATE As Integer = &H10

    ''' <summary>
    ''' SetMessageText runs first so captions are loaded before the theme font is applied.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        SetMessageText()
        ApplyThemeSetting()

        '画面全体を取得（タスクバーを含む）
        Dim screenBounds As System.Drawing.Rectangle = Screen.PrimaryScreen.Bounds

        '明示的に最下部に移動
        Me.Location = New Point(0, screenBounds.Bottom - Me.Height)

        '常に最前面
        Try
            ' Exceptions are swallowed so a failed z-order change does not stop the form from
            ' loading.
            SetWindowPos(Me.Handle, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOSIZE Or SWP_NOMOVE Or SWP_NOACTIVATE)
        Catch

        End Try

    End Sub

    Public Sub SetMessageText()

        ' Every GetText lookup must happen between this open and the CloseTextData call below.
        Dim h = OpenTextData("FHV7AI_SimMeasureTool", 0)

        Me.Text = GetText(h, "Title")
        NToolTip1.SetToolTip(btnMeasure, GetText(h, "btnMeasure"))
        NToolTip1.SetToolTip(btnNext, GetText(h, "btnNext"))
        NToolTip1.SetToolTip(btnPrev, GetText(h, "btnPrev"))
        NToolTip1.SetToolTip(btnSelectFile, GetText(h, "btnSelectFile"))

        ' Used as the description part of the file-explorer filter, so it must be loaded before
        ' any file selection.
        Message_Filter = GetText(h, "loggingImage")

        Message_DlgTitle = GetText(h, "Dlg_ErrorTitle")
        Message_DlgText = GetText(h, "Dlg_ErrorText")

        CloseTextData(h)

    End Sub

    Public Sub ApplyThemeSetting()

        'テーマ情報を取得
        Dim theme = ThemeComponent1.Theme

        'テーマ情報を適用
        Me.Font = theme.BodyFont
        Me.BackColor = theme.BackColor       '画面背景色
        Me.pnlFileSelect.BackColor = theme.PanelColor

    End Sub

    'テーマ変更通知イベント
    Private Sub ThemeComponent1_ThemeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ThemeComponent1.ThemeChanged
        ApplyThemeSetting()
    End Sub

    Private Sub btnSelectFile_Click(sender As Object, e As EventArgs) Handles btnSelectFile.Click

        ' The form leaves the topmost band while the explorer dialog is open so the dialog is not
        ' hidden behind it, and is put back after the Using block.
        Me.TopMost = False
        Try
            SetWindowPos(Me.Handle, HWND_NOTOPMOST, 0, 0, 0, 0, SWP_NOSIZE Or SWP_NOMOVE Or SWP_NOACTIVATE)
        Catch

        End Try

        Using input As New FZ_CustomControl.FileExplorer()

            ' The filter has the form "description|patterns", with the description taken from the
            ' text resource.
            input.Filter = Message_Filter + "|*.ifz;*.[bfz]"
            input.FilterIndex = 0
            input.IsImage = False
            input.IsLocalPC = True
            input.IsMem = True  'mem ram
            input.IsUSBMemory = True
            input.ShowLoggingImage = False
            input.ShowRegisteredImage = False
            input.PreviewEnabled = True
            input.ExSupportFolder = New String() {"RAMDisk"}
            input.ModeOpen = True
            input.RootFolder = GetFzPath(FzPathKind.Root)

            input.ShowInTaskbar = False
            input.MinimizeBox = False
            input.MaximizeBox = False
            input.ControlBox = False
            Dim ret = input.ShowDialog(Me)

            If (ret = Windows.Forms.DialogResult.OK) Then

                '親パスと選択されたファイル名を結合してフルパスにする
                Dim fullPath As String = System.IO.Path.Combine(input.SelectedFolder, input.SelectedFile)

                ' The file is stored in the manager before measuring so that FileMeasure can
                ' remove it if it is missing and OnUpdate shows the result.
                m_fileManager.SetCurrentFile(fullPath)
                FileMeasure(m_fileManager.GetCurrentFile())

                'リーフ更新
                OnUpdate()

            End If

        End Using

        Me.TopMost = True
        Try
            SetWindowPos(Me.Handle, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOSIZE Or SWP_NOMOVE Or SWP_NOACTIVATE)
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Does nothing on Nothing; for a missing file it shows the error dialog, drops the file from
    ''' the manager and refreshes the label; otherwise it records the path and measures.
    ''' </summary>
    Public Sub FileMeasure(ByVal file As FileInfo)

        If (file Is Nothing) Then
            Exit Sub
        End If

        If file.isExist = False Then

            MessageDialog.Show(Me, Message_DlgTitle, Message_DlgText, MessageDialog.Buttons.OK, Me.ThemeComponent1)

            m_fileManager.RemoveFile(file)
            'リーフ更新
            OnUpdate()
            Exit Sub

        End If

        ' The path is stored as global data under this key before TestMeasure is called.
        SetGlobalData("FHV7AI_RemeasurePath", file.Path)

        TestMeasure(file.Path, 0, Nothing)

    End Sub

    ''' <summary>
    ''' リーフ更新
    ''' </summary>
    Public Sub OnUpdate()
        ' The tooltip repeats the path so a path too long for the label can still be read; with no
        ' current file, both are cleared.
        If (m_fileManager.GetCurrentFile() IsNot Nothing) Then

            lblImagePath.Text = m_fileManager.GetCurrentFile().Path
            NToolTip1.SetToolTip(Me.lblImagePath, lblImagePath.Text)

        Else

            lblImagePath.Text = ""
            NToolTip1.SetToolTip(Me.lblImagePath, "")

        End If

    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click

        ' If PopPrevious gives Nothing, FileMeasure returns at once, yet OnUpdate still refreshes
        ' the label.
        FileMeasure(m_fileManager.PopPrevious())

        'リーフ更新
        OnUpdate()

    End Sub

    Private Sub btnMeasure_Click(sender As Object, e As EventArgs) Handles btnMeasure.Click

        FileMeasure(m_fileManager.GetCurrentFile())

        'リーフ更新
        OnUpdate()

    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click

        FileMeasure(m_fileManager.PopNext())

        'リーフ更新
        OnUpdate()

    End Sub
End Class


Public Class MessageDialog

    ''' <summary>
    ''' Returns DialogResult.None without showing anything when theme or owner is Nothing.
    ''' </summary>
    Public Shared Function Show(ByVal owner As IWin32Window _
                                , ByVal title As String _
                                , ByVal msg As String _
                                , ByVal buttons As Buttons _
                                , ByVal theme As ThemeComponent _
                                , Optional ByVal size As Size = Nothing) As DialogResult

        'テーマがnullの場合はNoneを返却する
        If (theme Is Nothing) Then
            Return DialogResult.None
        End If

        'owner指定なしの場合はNoneを返却する
        If (owner Is Nothing) Then
            Return DialogResult.None
        End If

        Dim dlg As New FHV7AI_Common.NDialog()

        'ボタン設定
        dlg.btnOKVisible = ((buttons And Buttons.OK) = Buttons.OK)
        dlg.btnAbortVisible = ((buttons And Buttons.Abort) = Buttons.Abort)
        dlg.btnApplyVisible = ((buttons And Buttons.Apply) = Buttons.Apply)
        dlg.btnCancelVisible = ((buttons And Buttons.Cancel) = Buttons.Cancel)
        dlg.btnCloseVisible = ((buttons And Buttons.Close) = Buttons.Close)

        'テーマ設定
        dlg.Theme = theme

        'タイトル設定
        dlg.Text = title


        'サイズ設定
        If (size = Nothing) Then
            dlg.Size = New Size(500, 240)
        Else
            dlg.Size = size
        End If

        '「NLabel」を生成
        Dim lbl As New FHV7AI_Common.NLabel()

        'メインパネルに「NLabel」を追加
        dlg.pnlMain.Controls.Add(lbl)
        lbl.Dock = DockStyle.Fill

        'テーマ設定
        lbl.Theme = theme

        'フォントサイズ設定
        lbl.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium2

        'テキスト設定
        lbl.Text = msg.Replace("{crlf}", vbNewLine)

        'ダイアログ表示
        Try
            ' Finally disposes the dialog after the modal result is taken, on both normal return
            ' and exception.
            Return dlg.ShowDialog(owner)
        Finally
            dlg.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Power-of-two values let several buttons be combined with Or into one argument.
    ''' </summary>
    <Flags()>
    Public Enum Buttons
        OK = 1
        Apply = 2
        Cancel = 4
        Close = 8
        Abort = 16
    End Enum

End Class
