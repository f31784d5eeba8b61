' Shows the OK or NG result of a judgement for one image file and lets the user choose how
' processing goes on. The constructor fills the labels from the text data. For a file name
' starting with "!", it shows the name without that mark and disables moving. Each of the three
' buttons closes the form and leaves two flags, MoveImage and ProcContinue, for the caller to read
' afterwards; only the move button checks its target first.
Imports FZ_SharedClass
Imports FZ_CustomControl

Public Class JudgeMonitorForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Full path of the image; a leading "!" marks one that cannot be moved.
    ''' </summary>
    Public ImageFile As String
    Private move_image As Boolean = False
    Private cont_proc As Boolean = False

    Public ReadOnly Property MoveImage() As Boolean
        Get
            Return move_image
        End Get
    End Property

    Public ReadOnly Property ProcContinue() As Boolean
        Get
            Return cont_proc
        End Get
    End Property

    Public Property MovePath() As String
        Get
            Return FolderBrowser1.FolderName
        End Get
        Set(ByVal Value As String)
            FolderBrowser1.FolderName = Value
        End Set
    End Property

    ''' <summary>
    ''' Target path: folder C:\Out and ImageFile D:\In\a.bmp give C:\Out\a.bmp.
    ''' </summary>
    Public ReadOnly Property MoveFileName() As String
        Get
            Return FolderBrowser1.FolderName & "\" & GetFileName(ImageFile)
        End Get
    End Property

    Public Sub New(ByVal filename As String, ByVal jg As Integer)
        MyBase.New()
        '
        'この呼び出しは Windows フォーム デザイナで必要です。
        '
        InitializeComponent()
        '
        OpenTextData(IDENT_FZMAIN)
        ImageFile = filename
        ' Only 1 (OK) and -1 (NG) set the message; any other value leaves the label as designed.
        Select Case jg
            Case 1
                ｌblResultMsg.Text = GetText("JudgeMonitor1") & "OK" & GetText("JudgeMonitor2")
            Case -1
                ｌblResultMsg.Text = GetText("JudgeMonitor1") & "NG" & GetText("JudgeMonitor2")
        End Select
        '
        FolderBrowser1.RootFolder = GetFolderPath(FOLDERNAME.Root)
        btnAdjust.Text = GetText("JudgeMonitorBtn0")
        btnMoveImage.Text = GetText("JudgeMonitorBtn1")
        btnVoid.Text = GetText("JudgeMonitorBtn2")
        LabelEx3.Text = GetText("JudgeMonitorMoveImageTo")
        Me.Text = GetText("JudgeMonitorTitle")

        If ImageFile.Substring(0, 1) = "!" Then
            Me.lblFileName.Text = ImageFile.Substring(1)
            Me.btnMoveImage.Enabled = False
            Me.FolderBrowser1.FolderName = ""
            Me.FolderBrowser1.Enabled = False
            Me.LabelEx3.Enabled = False
        Else
            Me.lblFileName.Text = GetFileName(ImageFile)
        End If
    End Sub

    ''' <summary>
    ''' Adjust closes with both flags False, so nothing is moved and processing does not continue.
    ''' </summary>
    Private Sub ImageButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdjust.Click
        Close()
        move_image = False
        cont_proc = False
    End Sub

    Private Sub ImageButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveImage.Click
        OpenTextData(IDENT_FZMAIN)
        ' A target equal to the source shows an error and keeps the form open with the flags
        ' unchanged.
        If MoveFileName = ImageFile Then
            MessageDialog.Show(GetText("JudgeMonitorMoveErr0"), GetText("JudgeMonitorBtn1"))
            Exit Sub
        End If
        If System.IO.File.Exists(MoveFileName) Then
            ' Answering No to the overwrite question also keeps the form open.
            If MessageDialog.Show(GetText("JudgeMonitorOverwriteConfirm1") & vbCrLf & GetText("JudgeMonitorOverwriteConfirm2"), _
                    GetText("JudgeMonitorBtn1"), MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        End If
        move_image = True
        cont_proc = True
        Close()
    End Sub

    ''' <summary>
    ''' Returns the text after the last backslash, or the whole string if it has none.
    ''' </summary>
    Private Function GetFileName(ByVal FullPath As String) As String
        Dim parts() As String = FullPath.Split("\".ToCharArray())

        Try
            Return parts(parts.Length - 1)
        Catch
        End Try

        Return ""
    End Function

    Private Sub JudgeMonitorForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

        Catch emem As OutOfMemoryException
            Try
                SharedClass.ExceptionOutOfMemory(emem, True)
                Close()
            Catch ex As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Void moves nothing but lets processing continue.
    ''' </summary>
    Private Sub ImageButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoid.Click
        move_image = False
        cont_proc = True
        Close()
    End Sub

End Class
