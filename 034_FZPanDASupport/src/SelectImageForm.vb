''' <summary>
''' Lets the user pick an image source: either a file chosen through the embedded file dialog, or
''' one of the logging images counted by GetImageLogInfo. The caller sets FilePath and FileFlg
''' before showing the form. On load the text labels and the logging list are built, and FileFlg
''' picks the starting radio button. Each radio button's CheckedChanged handler enables its own
''' control, disables the other and keeps FileFlg in step. After OK the caller reads FilePath,
''' FileFlg and FileIndex to learn which source was chosen.
''' </summary>
Public Class SelectImageForm

    '****************************************************
    '* Property
    '****************************************************
    Private m_FilePath As String = ""
    Public Property FilePath() As String
        Get
            Return m_FilePath
        End Get
        Set(ByVal Value As String)
            ' Setting the path also seeds the dialog's file name, so the dialog opens showing the
            ' current file.
            dlgFileDialog.FileName = Value
            m_FilePath = Value
        End Set
    End Property

    Private m_FileFlg As Boolean
    ''' <summary>
    ''' True means the logging source and False means a file. Load reads this flag only when logging
    ''' images exist.
    ''' </summary>
    Public Property FileFlg() As Boolean
        Get
            Return m_FileFlg
        End Get
        Set(ByVal Value As Boolean)
            m_FileFlg = Value
        End Set
    End Property

    ''' <summary>
    ''' Read live from the combo box, so after CreateLoggingFileList it is 0 until the user picks
    ''' another entry.
    ''' </summary>
    Public ReadOnly Property FileIndex() As Integer
        Get
            Return cmbLoggingNo.SelectedIndex
        End Get
    End Property

    '****************************************************
    '* Touch Event
    '****************************************************
    Private Sub SelectImageForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            dlgFileDialog.RootFolder = FZ_SharedClass.GetFolderPath(FZ_SharedClass.FOLDERNAME.Root)

            ' 表示言語設定
            SetupMenuLabel()
            ' The list is filled before any radio button is checked, so the combo already has
            ' entries when the logging handler enables it.
            CreateLoggingFileList()

            ' ロギング起動中でない場合、Logging RadioButton(未選択)を使用不可とする
            If GetImageLogInfo(ImageLogInfoKind.diScopeLogging) = 0 Then
                rdoLogging.Enabled = False
            Else
                If m_FileFlg Then
                    rdoLogging.Checked = True
                Else
                    rdoFile.Checked = True
                End If
            End If
        Catch ex As OutOfMemoryException
            Try
                ' Out-of-memory goes to the shared handler and the form closes. Any error raised
                ' while doing that is swallowed.
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex1 As Exception

            End Try
        End Try
    End Sub

    Private Sub rdoFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoFile.CheckedChanged
        If rdoFile.Checked Then
            dlgFileDialog.Enabled = True
            cmbLoggingNo.Enabled = False
            m_FileFlg = False
        End If
    End Sub

    Private Sub rdoLogging_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoLogging.CheckedChanged
        If rdoLogging.Checked Then
            cmbLoggingNo.Enabled = True
            dlgFileDialog.Enabled = False
            m_FileFlg = True
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If rdoFile.Checked Then
            Me.DialogResult = DialogResult.OK
            ' The comparison ignores case, so "C:\A.BMP" against "c:\a.bmp" keeps the caller's
            ' original string.
            If m_FilePath.ToUpper <> dlgFileDialog.FileName.ToUpper Then
                Me.FilePath = dlgFileDialog.FileName
            End If
            m_FileFlg = False
        Else
            ' OK in logging mode leaves FilePath untouched, and the caller reads FileIndex
            ' instead.
            Me.DialogResult = DialogResult.OK
            m_FileFlg = True
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    '****************************************************
    '* ウィンドウ表示文字列設定
    '****************************************************
    Friend Sub SetupMenuLabel()
        ' PanDA テキスト定義ファイル識別子設定               
        OpenTextData("FZ-PanDASupport")

        Me.Text = GetText("SelectImageTitle")
        rdoFile.Text = GetText("SelectImageFile")
        rdoLogging.Text = GetText("SelectImageLogging")
        ' Builds three filter entries: all supported types (.bmp, .ifz, .byr), bitmaps only, and
        ' logging images only.
        dlgFileDialog.Filter = GetText("SelectImageAllFiles") & "|*.bmp;*.ifz;*.byr|" & GetText("SelectImageBitmap") & "|*.bmp|" & GetText("SelectImageFZLoggingImage") & "|*.ifz;*.byr"
        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")

        ' ドロップダウンコンボボックスにする
        cmbLoggingNo.DropDownStyle = ComboBoxStyle.DropDownList
    End Sub

    Friend Sub CreateLoggingFileList()
        cmbLoggingNo.Items.Clear()
        Dim Cnt As Integer = GetImageLogInfo(ImageLogInfoKind.diScopeLogging)

        ' コンボボックスアイテム追加
        If Cnt > 0 Then
            Dim LoggingNo As Integer
            For LoggingNo = 0 To Cnt - 1
                ' With a count of 3 the entries are LoggingList1, then LoggingList2 + "1" +
                ' LoggingList3, then the same with "2", so each combo index equals its logging
                ' number.
                If LoggingNo = 0 Then
                    cmbLoggingNo.Items.Add(GetText("LoggingList1"))
                Else
                    cmbLoggingNo.Items.Add(String.Format("{0}{1}{2}", GetText("LoggingList2"), LoggingNo, GetText("LoggingList3")))
                End If
            Next
        Else
            ' A zero count still adds one placeholder entry, so selecting index 0 afterwards
            ' cannot fail.
            cmbLoggingNo.Items.Add(GetText("LoggingList0"))
        End If

        ' インデックス初期設定
        cmbLoggingNo.SelectedIndex = 0
    End Sub

End Class
