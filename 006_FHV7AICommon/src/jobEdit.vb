' Shows the controller's scene groups as numbered "jobs" in a list view and lets the user select
' one, with Create, Copy, Delete and Rename buttons that only raise events for the host to handle.
' UpdateJobInfo rebuilds one row per scene group number from the title, scene file and image
' folder data. Set slots get five cells and unset slots get two, and the other members tell them
' apart by that SubItems count. The selection handler stores the chosen job number, repaints the
' highlight and calls UpdateButtonState, which enables buttons from the slot state and the current
' scene group. Theme and FontSize reapply fonts and colors when set.
Imports NControl.FZ_CustomThemeXP
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm
Partial Public Class jobEdit

    ''' <summary>
    ''' -1 means no job chosen yet. The value is used directly as an index into lvJobList.Items, so
    ''' it depends on row i holding job number i. Reading SelectedJobName or SelectedJobEmpty before
    ''' a valid job is selected indexes row -1.
    ''' </summary>
    Private m_SelectedJobNo As Integer = -1
    Public Property SelectedJobNo As Integer
        Get
            Return m_SelectedJobNo
        End Get
        Set(ByVal value As Integer)
            m_SelectedJobNo = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the raw name stored in the name cell's Tag, not the displayed text, so a set job
    ''' with a blank name gives "" rather than textJobNameEmpty. An unset slot has only its number
    ''' and the "not set" cell (two in SubItems), so it also gives "".
    ''' </summary>
    Public ReadOnly Property SelectedJobName As String
        Get
            If lvJobList.Items(m_SelectedJobNo).SubItems.Count < 3 Then
                Return ""
            End If
            Return Me.lvJobList.Items(m_SelectedJobNo).SubItems(1).Tag.ToString
        End Get
    End Property

    Public ReadOnly Property SelectedJobEmpty As Boolean
        Get
            If lvJobList.Items(m_SelectedJobNo).SubItems.Count < 3 Then
                Return True

            End If
            Return False

        End Get
    End Property


    ''' <summary>
    ''' LoadText reads the captions only at run time; in the designer the control keeps its designer
    ''' text. The list is filled before UpdateButtonState, which indexes its rows.
    ''' </summary>
    Private Sub JobList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Me.Site Is Nothing OrElse Not Me.Site.DesignMode Then
            LoadText()
        End If

        UpdateJobInfo()
        UpdateButtonState()

        lvJobList.Select()
    End Sub

    Dim textJobNotSet As String = ""
    Dim textJobNameEmpty As String = ""
    Dim textJobCurrentNo As String = ""

    ''' <summary>
    ''' Every caption, header and tooltip is read through one handle opened for this assembly's
    ''' name. The handle is closed only after the last GetText call.
    ''' </summary>
    Private Sub LoadText()
        Dim AsmName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        Dim hTextFile As IntPtr = OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)
        Me.lvHeaderID.Text = GetText(hTextFile, "JobNo")
        Me.lvHeaderJobName.Text = GetText(hTextFile, "JobName")
        Me.lvHeaderProgram.Text = GetText(hTextFile, "JobType")
        Me.lvHeaderFileSize.Text = GetText(hTextFile, "JobSize")
        Me.lvHeaderFileDate.Text = GetText(hTextFile, "JobDate")

        textJobNotSet = GetText(hTextFile, "JobNotSet")
        textJobNameEmpty = GetText(hTextFile, "JobNameEmpty")
        textJobCurrentNo = GetText(hTextFile, "JobCurrentNo")

        NToolTip1.SetToolTip(btnCreate, GetText(hTextFile, "JobCreate"))
        NToolTip1.SetToolTip(btnCopy, GetText(hTextFile, "JobCopy"))
        NToolTip1.SetToolTip(btnDelete, GetText(hTextFile, "JobDelete"))
        NToolTip1.SetToolTip(btnRename, GetText(hTextFile, "JobRename"))
        CloseTextData(hTextFile)
    End Sub

    ''' <summary>
    ''' A set job has five cells, so "&gt; 3" here and "&lt; 3" elsewhere both split set from unset.
    ''' For example, selecting set job 4 while job 4 is current enables Copy (if a free slot exists)
    ''' and Rename, but leaves Delete off.
    ''' </summary>
    Public Sub UpdateButtonState()
        '現在のシーングループNo取得
        Dim curjobNo As Integer = GetSceneGroupNo()
        Me.lblCurrentJob.Text = textJobCurrentNo & curjobNo.ToString

        If lvJobList.SelectedItems.Count > 0 Then
            If lvJobList.Items(m_SelectedJobNo).SubItems.Count > 3 Then
                btnCreate.Enabled = False
                ' Copying needs somewhere to go, so Copy is enabled only when at least one unset
                ' slot exists.
                btnCopy.Enabled = ExistEmptyJob()
                btnDelete.Enabled = True
                btnRename.Enabled = True
            Else
                btnCreate.Enabled = True
                btnCopy.Enabled = False
                btnDelete.Enabled = False
                btnRename.Enabled = False
            End If

            If curjobNo = m_SelectedJobNo Then
                btnDelete.Enabled = False
            End If
        Else
            btnCreate.Enabled = False
            btnCopy.Enabled = False
            btnDelete.Enabled = False
            btnRename.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' True if any row has fewer than three cells, which are the unset slots added by
    ''' UpdateJobInfo.
    ''' </summary>
    Public Function ExistEmptyJob() As Boolean
        Dim bRet As Boolean = False
        For Each item As ListViewItem In Me.lvJobList.Items
            If item.SubItems.Count < 3 Then
                bRet = True
            End If
        Next
        Return bRet
    End Function

    ''' <summary>
    ''' The handler is detached while rows are cleared and re-added, including the row marked
    ''' Selected, so the rebuild raises no SelectedJobChanged. It is reattached at the end.
    ''' </summary>
    Public Sub UpdateJobInfo()
        RemoveHandler lvJobList.SelectedIndexChanged, AddressOf lvJobList_SelectedIndexChanged

        lvJobList.Items.Clear()
        ' 32 is kept as the slot count if GetSceneGroupCount throws.
        Dim jobcount As Integer = 32
        Try
            jobcount = GetSceneGroupCount()
        Catch ex As Exception
        End Try

        Dim pathImages As String = GetFzPath(FzPathKind.Images) & "IMAGES"
        For i As Integer = 0 To jobcount - 1

            ' A title with at least three ";"-separated fields counts as a set job: field 0 is the
            ' name and field 1 is the program type. Anything shorter shows the "not set" row.
            Dim sceneGroupobj() = GetSceneGroupTitle(i).Split(";")
            If sceneGroupobj.Length >= 3 Then
                Dim fullpath As String = GetFzPath(FzPathKind.Scene) & "SceneGroup" & i.ToString & ".scg"
                Dim fullFiles() As String = {""}
                GetFileList(fullpath, 1, fullFiles)

                If fullFiles.Count > 0 Then
                    Dim fileSize As Long = GetFolderFileSize(pathImages & "\" & i.ToString)
                    ' The first listed entry is split on "\", with field 1 read as the file size
                    ' and field 2 shown as the date.
                    Dim sp() As String = fullFiles(0).Split("\")
                    Dim lvi As New ListViewItem
                    lvi.Text = i.ToString
                    lvi.Tag = i

                    Dim subItem As New ListViewItem.ListViewSubItem
                    ' The display text falls back to textJobNameEmpty, while the Tag keeps the raw
                    ' name for SelectedJobName.
                    subItem.Text = IIf(String.IsNullOrEmpty(sceneGroupobj(0)), textJobNameEmpty, sceneGroupobj(0))
                    subItem.Tag = sceneGroupobj(0)
                    lvi.SubItems.Add(subItem)

                    ' A program name translated by MultiLang is preferred; the raw title field is
                    ' shown when it returns nothing.
                    Dim multiText As String = MultiLang.ProgramName(sceneGroupobj(1))
                    If Not String.IsNullOrEmpty(multiText) Then
                        lvi.SubItems.Add(multiText)
                    Else
                        lvi.SubItems.Add(sceneGroupobj(1))
                    End If

                    ' The size column is the scene group file plus everything under IMAGES\<job
                    ' number>. For example, a size field of 1200 and a 3000-byte image folder show
                    ' 4200.
                    lvi.SubItems.Add((Convert.ToInt64(sp(1)) + fileSize).ToString)
                    lvi.SubItems.Add(sp(2))

                    ' The highlight is painted by hand through BackColor as well as Selected. Each
                    ' row copies the list's BackColor at build time, so a later theme change
                    ' reaches the rows only on the next rebuild.
                    If i = m_SelectedJobNo Then
                        lvi.Selected = True
                        lvi.BackColor = System.Drawing.SystemColors.Highlight
                    Else
                        lvi.BackColor = Me.lvJobList.BackColor
                    End If

                    Me.lvJobList.Items.Add(lvi)
                End If
            Else
                Dim lvi As New ListViewItem
                lvi.Text = i.ToString
                lvi.Tag = i
                lvi.SubItems.Add(textJobNotSet)
                If i = m_SelectedJobNo Then
                    lvi.Selected = True
                    lvi.BackColor = System.Drawing.SystemColors.Highlight
                Else
                    lvi.BackColor = Me.lvJobList.BackColor
                End If

                Me.lvJobList.Items.Add(lvi)
            End If
        Next

        lvJobList.Update()

        Dim curjobNo As Integer = GetSceneGroupNo()
        Me.lblCurrentJob.Text = textJobCurrentNo & curjobNo.ToString

        AddHandler lvJobList.SelectedIndexChanged, AddressOf lvJobList_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Sums sizes recursively. Entries listed with mode 5 are split on "\" with field 1 as a byte
    ''' count. Entries listed with mode 10 give a subfolder name in field 0, and each subfolder is
    ''' summed the same way. If the first listing returns nonzero, the folder counts as 0 bytes.
    ''' </summary>
    Public Function GetFolderFileSize(ByVal folderPath As String) As Long
        Dim fileSize As Long = 0
        Dim files(-1) As String
        If GetFileList(folderPath & "\*.*", 5, files) = 0 Then
            For Each f As String In files
                Dim sp() As String = f.Split("\")
                fileSize = fileSize + Convert.ToInt64(sp(1))
            Next
            Dim folders(-1) As String
            If GetFileList(folderPath & "\*.*", 10, folders) = 0 Then
                Dim subfolderPath As String
                For Each f As String In folders
                    subfolderPath = folderPath & "\" & f.Split("\")(0)
                    fileSize = fileSize + GetFolderFileSize(subfolderPath)
                Next
            End If
            Return fileSize

        End If
        Return 0
    End Function

    Public Event SelectedJobChanged As EventHandler

    ''' <summary>
    ''' Clearing the selection changes nothing, so m_SelectedJobNo keeps the last chosen job. The
    ''' previous row is un-highlighted first and the bounds check skips the initial -1. The new
    ''' number comes from the row's Tag and is then used as its row index.
    ''' </summary>
    Private Sub lvJobList_SelectedIndexChanged(sender As Object, e As EventArgs)
        If lvJobList.SelectedItems.Count > 0 Then
            If m_SelectedJobNo >= 0 AndAlso m_SelectedJobNo < lvJobList.Items.Count Then
                lvJobList.Items(m_SelectedJobNo).BackColor = Me.lvJobList.BackColor
            End If
            m_SelectedJobNo = CInt(lvJobList.SelectedItems(0).Tag)
            lvJobList.Items(m_SelectedJobNo).BackColor = System.Drawing.SystemColors.Highlight
            UpdateButtonState()
            RaiseEvent SelectedJobChanged(Me, EventArgs.Empty)
        End If
    End Sub


    Private _theme As ThemeComponent
    ''' <summary>
    ''' Setting a theme passes it to the buttons and the label and reapplies fonts and list colors
    ''' at once. Assigning Nothing returns to the default fonts and white list text.
    ''' </summary>
    Public Property Theme() As ThemeComponent
        Get
            Return _theme
        End Get
        Set(ByVal value As ThemeComponent)
            _theme = value
            Me.btnCreate.Theme = _theme
            Me.btnCopy.Theme = _theme
            Me.btnDelete.Theme = _theme
            Me.btnRename.Theme = _theme
            Me.lblCurrentJob.Theme = _theme
            SetFontSize()
            SetColor()
        End Set
    End Property

    Public Enum FontSizeEnum
        ''' <summary>
        ''' 小
        ''' </summary>
        Small = 0
        ''' <summary>
        ''' 中
        ''' </summary>
        Medium = 1
        ''' <summary>
        ''' 大
        ''' </summary>
        Large = 2
        ''' <summary>
        ''' カスタム
        ''' </summary>
        Custom = 3
    End Enum

    Private _fontSize As FontSizeEnum
    Public Property FontSize() As FontSizeEnum
        Get
            Return _fontSize
        End Get
        Set(ByVal value As FontSizeEnum)
            _fontSize = value
            SetFontSize()
        End Set
    End Property
    Public Property TextColor As Color = Color.Empty


    ''' <summary>
    ''' ラベルのフォントを設定する
    ''' </summary>
    Private Sub SetFontSize()
        ' Without a theme the sizes are fixed at 11, 15 and 19 points. With a theme they map to
        ' its body, heading and title fonts. Custom leaves the current font untouched in both
        ' branches.
        If _theme Is Nothing Then
            Select Case _fontSize
                Case FontSizeEnum.Small
                    Me.Font = ThemeDefault.MultiLanguagesFont(11, FontStyle.Regular)
                Case FontSizeEnum.Medium
                    Me.Font = ThemeDefault.MultiLanguagesFont(15, FontStyle.Regular)
                Case FontSizeEnum.Large
                    Me.Font = ThemeDefault.MultiLanguagesFont(19, FontStyle.Regular)
                Case FontSizeEnum.Custom
            End Select
        Else
            Select Case _fontSize
                Case FontSizeEnum.Small
                    Me.Font = _theme.Theme.BodyFont

                Case FontSizeEnum.Medium
                    Me.Font = _theme.Theme.HeadingFont

                Case FontSizeEnum.Large
                    Me.Font = _theme.Theme.TitleFont

                Case FontSizeEnum.Custom
            End Select
        End If
    End Sub


    ''' <summary>
    ''' ラベル表示の色を設定する
    ''' </summary>
    Private Sub SetColor()
        ' Without a theme only the text color changes, and the list keeps whatever back color it
        ' already has.
        If _theme Is Nothing Then
            Me.lvJobList.ForeColor = Color.White
        Else
            Me.lvJobList.ForeColor = _theme.Theme.LabelTextColor
            Me.lvJobList.BackColor = _theme.Theme.PanelColor
        End If
    End Sub

    Public Event DeleteClicked As EventHandler
    ''' <summary>
    ''' The buttons do no work here. The host reacts to these events and can read SelectedJobNo,
    ''' SelectedJobName or SelectedJobEmpty, then call UpdateJobInfo to refresh the rows.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        RaiseEvent DeleteClicked(Me, EventArgs.Empty)
    End Sub

    Public Event CopyClicked As EventHandler
    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        RaiseEvent CopyClicked(Me, EventArgs.Empty)
    End Sub
    Public Event CreateClicked As EventHandler
    Private Sub btnCreate_Click(sender As Object, e As EventArgs) Handles btnCreate.Click
        RaiseEvent CreateClicked(Me, EventArgs.Empty)
    End Sub

    Public Event RenameClicked As EventHandler
    Private Sub btnRename_Click(sender As Object, e As EventArgs) Handles btnRename.Click
        RaiseEvent RenameClicked(Me, EventArgs.Empty)
    End Sub
End Class
