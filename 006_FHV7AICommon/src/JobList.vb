''' <summary>
''' Shows each scene group slot as a row of a list view and tracks which row the user picks. On load
''' it reads localized header and placeholder texts. UpdateJobInfo then rebuilds the rows from each
''' slot's title string, its scene group file entry and the size of its image folder, which
''' GetFolderFileSize totals recursively. A selection change stores the row's number in
''' SelectedJobNo, repaints the highlight and raises SelectedJobChanged. UpdateJobInfo detaches that
''' handler while it refills the list. Setting Theme or FontSize reapplies the font, and setting
''' Theme also reapplies the colours.
''' </summary>
Public Class JobList
    ''' <summary>
    ''' When True, UpdateJobInfo lists only slots whose title has fewer than three fields, as
    ''' placeholder rows. When False, it lists only slots with at least three fields.
    ''' </summary>
    Private m_ShowUnusedJob As Boolean = False

    ''' <summary>
    ''' Job number of the chosen row, compared with each slot number on rebuild. The start value -1
    ''' matches no slot, so no row begins highlighted.
    ''' </summary>
    Private m_SelectedJobNo As Integer = -1

    ''' <summary>
    ''' Placeholder texts filled by LoadText. They stay empty in the designer, where LoadText is
    ''' skipped.
    ''' </summary>
    Private textJobNotSet As String = ""
    Private textJobNameEmpty As String = ""

    Public Enum FontSizeEnum
        Small
        Medium
        Large
        Custom
    End Enum

    Public Property ShowUnusedJob() As Boolean
        Get
            Return m_ShowUnusedJob
        End Get
        Set(ByVal value As Boolean)
            m_ShowUnusedJob = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this changes the highlighted row only at the next UpdateJobInfo.
    ''' </summary>
    Public Property SelectedJobNo() As Integer
        Get
            Return m_SelectedJobNo
        End Get
        Set(ByVal value As Integer)
            m_SelectedJobNo = value
        End Set
    End Property

    Private Sub JobList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' --- Resolve text for publish
        If Me.Site Is Nothing OrElse Not Me.Site.DesignMode Then
            ' Skipping this in the designer keeps the headers and placeholders from being
            ' overwritten there.
            LoadText()
        End If

        Call UpdateJobInfo()

        ' The handler is attached again by now, so selecting the first row can go through
        ' lvJobList_SelectedIndexChanged and replace SelectedJobNo with that row's number.
        If lvJobList.Items.Count > 0 Then
            lvJobList.Items(0).Selected = True
        End If

        lvJobList.Select()
    End Sub

    ''' <summary>
    ''' Opens the text table named after this assembly, copies each column header and both
    ''' placeholder strings out of it, then closes the handle. Every GetText call must come before
    ''' CloseTextData.
    ''' </summary>
    Private Sub LoadText()
        Dim myAssy = System.Reflection.Assembly.GetExecutingAssembly()
        Dim myName = myAssy.GetName()
        Dim myRootns = myName.Name

        Dim handle = FZ_FormBase.FZ_FormBase.OpenTextData(myRootns, 0)

        lvHeaderID.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "JobNo")
        lvHeaderJobName.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "JobName")
        lvHeaderProgram.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "JobType")
        lvHeaderFileSize.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "JobSize")
        lvHeaderFileDate.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "JobDate")
        textJobNotSet = FZ_FormBase.FZ_FormBase.GetText(handle, "JobNotSet")
        textJobNameEmpty = FZ_FormBase.FZ_FormBase.GetText(handle, "JobNameEmpty")

        FZ_FormBase.FZ_FormBase.CloseTextData(handle)
    End Sub

    Public Sub UpdateJobInfo()

        ' Detaching the handler keeps the preselected row below from raising SelectedJobChanged or
        ' resetting colours while the list is refilled. It is attached again at the end.
        RemoveHandler lvJobList.SelectedIndexChanged, AddressOf lvJobList_SelectedIndexChanged

        lvJobList.Items.Clear()

        ' --- Get Maximum Number of SceneGroupMenus
        Dim sceneGroupCount As Integer = 32
        ' If the count cannot be read, the 32 set above is used.
        Try
            sceneGroupCount = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupCount
        Catch
        End Try

        Dim imageFolder As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.FzMainPath) + "IMAGES"

        For count As Integer = 0 To sceneGroupCount - 1

            ' The slot title is split on semicolons: field 0 is the job name and field 1 the
            ' program identifier. Fewer than three fields marks the slot as unset.
            Dim items As String() = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupTitle(count).Split(";"c)
            If (items.Length >= 3) And (m_ShowUnusedJob = False) Then

                ' --- SceneGroupPathを取得する
                Dim sceneGroupPath As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.FzProgramPath) & "SceneGroup" & count.ToString() + ".scg"

                ' Listing for this slot's .scg file. Only its first entry is read, as
                ' backslash-separated name, size and date fields.
                Dim sceneGroupFileList As String() = {""}
                FZ_FormBase.FZ_FormBase.GetFileList(sceneGroupPath, 1, sceneGroupFileList)

                If sceneGroupFileList.Count > 0 Then
                    ' --- getting folder size from the "IMAGES" folder.
                    Dim correctFolderSize = GetFolderFileSize(imageFolder & "\" & count.ToString)

                    Dim fileProperty As String() = sceneGroupFileList(0).Split(New Char() {"\"c})
                    Dim item As ListViewItem = New ListViewItem
                    item.Text = count.ToString
                    ' Tag holds the slot number as an Integer so the selection handler can read it
                    ' back from any row.
                    item.Tag = count
                    ' A blank job name shows the localized empty-name text instead.
                    item.SubItems.Add(CStr(IIf(String.IsNullOrEmpty(items(0)), textJobNameEmpty, items(0))))

                    ' Uses the localized program title when one exists, otherwise the raw
                    ' identifier.
                    Dim pgName = MultiLang.ProgramName(items(1))
                    If Not String.IsNullOrEmpty(pgName) Then
                        item.SubItems.Add(pgName)
                    Else
                        item.SubItems.Add(items(1))
                    End If
                    ' The size column is the .scg entry's size plus the IMAGES subfolder total,
                    ' e.g. 1024 + 2048 shows 3072. The date column is the entry's third field.
                    item.SubItems.Add((Convert.ToInt64(fileProperty(1)) + correctFolderSize).ToString())
                    item.SubItems.Add(fileProperty(2))

                    ' The highlight is painted by hand here because the handler that normally
                    ' paints it is detached during the rebuild.
                    If count = m_SelectedJobNo Then
                        item.Selected = True
                        item.BackColor = SystemColors.Highlight
                    Else
                        item.BackColor = lvJobList.BackColor
                    End If

                    lvJobList.Items.Add(item)
                End If
            Else
                ' Placeholder rows carry only the number and the not-set text, with no program,
                ' size or date.
                If (items.Length < 3) And (m_ShowUnusedJob = True) Then
                    Dim item As ListViewItem = New ListViewItem
                    item.Text = count.ToString
                    item.Tag = count
                    item.SubItems.Add(textJobNotSet)
                    lvJobList.Items.Add(item)
                End If
            End If
        Next

        lvJobList.Update()

        AddHandler lvJobList.SelectedIndexChanged, AddressOf lvJobList_SelectedIndexChanged
    End Sub

    ' --- getting the EXACT folder size
    Public Function GetFolderFileSize(ByVal folderPath As String) As Long
        ' Adds the sizes of the files directly in folderPath, then recurses into each subfolder.
        ' For example, files of 100 and 200 bytes plus a subfolder holding 50 give 350. A failed
        ' file listing returns 0, and a failed folder listing returns only the file total found so
        ' far.
        Dim currentFileSize As Long = 0

        ' --- getting file size inside current folder

        Dim fileList As String() = {}
        If FZ_FormBase.FZ_FormBase.GetFileList(folderPath & "\" & "*.*", 5, fileList) <> 0 Then
            Return 0
        Else
            For Each i In fileList
                Dim fileProperty As String() = i.Split(New Char() {"\"c})
                ' Field 1 of each backslash-separated file entry is its size.
                currentFileSize += Convert.ToInt64(fileProperty(1))
            Next

        End If

        ' --- checking inside directories
        Dim folderList As String() = {}
        If FZ_FormBase.FZ_FormBase.GetFileList(folderPath & "\" & "*.*", 10, folderList) <> 0 Then
            Return currentFileSize
        Else
            For Each i In folderList
                Dim fileProperty As String() = i.Split(New Char() {"\"c})
                ' Field 0 of each folder entry is its name, appended to build the child path.
                Dim subDirectory As String = folderPath & "\" & fileProperty(0)

                currentFileSize += GetFolderFileSize(subDirectory)

            Next
            Return currentFileSize

        End If

    End Function

    ''' <summary>
    ''' Raised only from lvJobList_SelectedIndexChanged, after SelectedJobNo has been updated.
    ''' </summary>
    Public Event SelectedJobChanged()

    Private Sub lvJobList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' When no row is selected nothing happens, so clearing the selection keeps the previous
        ' SelectedJobNo.
        If lvJobList.SelectedItems.Count > 0 Then

            ' The highlight is painted by hand, so every row is reset to the list background
            ' before the chosen one is coloured.
            For Each item As ListViewItem In lvJobList.Items
                item.BackColor = lvJobList.BackColor
            Next

            m_SelectedJobNo = CType(lvJobList.SelectedItems(0).Tag, System.Int32)
            lvJobList.SelectedItems(0).BackColor = SystemColors.Highlight

            RaiseEvent SelectedJobChanged()
        End If
    End Sub

#Region "CustomizeUserControl"

    Private _theme As ThemeComponent
    Public Property Theme() As ThemeComponent
        Get
            Return _theme
        End Get
        Set(ByVal value As ThemeComponent)
            ' Setting a theme reapplies both font and colours from it.
            _theme = value
            ' --- Theme反映
            SetFontSize()
            SetColor()
        End Set
    End Property

    Private _fontSize As FontSizeEnum
    Public Property FontSize() As FontSizeEnum
        Get
            Return _fontSize
        End Get
        Set(ByVal value As FontSizeEnum)
            ' Changing the size reapplies only the font, using the current theme if there is one.
            _fontSize = value
            ' --- Theme反映
            SetFontSize()
        End Set
    End Property

    Private _TextColor As Color = System.Drawing.Color.Empty
    Public Property TextColor() As Color
        Get
            Return _TextColor
        End Get
        Set(ByVal value As Color)
            _TextColor = value
        End Set
    End Property

    Private Sub SetFontSize()
        ' ---- Themeを使わない（標準フォント）
        If _theme Is Nothing Then
            ' Without a theme, Small, Medium and Large map to 11, 15 and 19. Custom matches no
            ' case and leaves Font unchanged.
            Select Case _fontSize
                Case FontSizeEnum.Small
                    Me.Font = ThemeDefault.MultiLanguagesFont(11.0, FontStyle.Regular)
                Case FontSizeEnum.Medium
                    Me.Font = ThemeDefault.MultiLanguagesFont(15.0, FontStyle.Regular)
                Case FontSizeEnum.Large
                    Me.Font = ThemeDefault.MultiLanguagesFont(19.0, FontStyle.Regular)
            End Select
            ' ---- Themeを使用する
        Else
            ' With a theme, the three sizes take its body, heading and title fonts. Custom again
            ' changes nothing.
            Select Case _fontSize
                Case FontSizeEnum.Small
                    Me.Font = _theme.Theme.BodyFont
                Case FontSizeEnum.Medium
                    Me.Font = _theme.Theme.HeadingFont
                Case FontSizeEnum.Large
                    Me.Font = _theme.Theme.TitleFont

            End Select
        End If
    End Sub

    Private Sub SetColor()
        ' With no theme, the list gets white text over the control's own back colour.
        If _theme Is Nothing Then
            Me.lvJobList.ForeColor = System.Drawing.Color.White
            Me.lvJobList.BackColor = Me.BackColor
            Exit Sub
        End If
        ' Option Theme使用時
        Me.lvJobList.ForeColor = _theme.Theme.LabelTextColor
        Me.lvJobList.BackColor = _theme.Theme.PanelColor

    End Sub
#End Region
End Class
