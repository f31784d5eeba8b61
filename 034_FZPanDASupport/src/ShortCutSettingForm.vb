''' <summary>
''' Lets the user pick which functions appear as shortcuts and in what order, using two list boxes
''' that hold display names only. On load it builds parallel ID and name arrays for every available
''' function, reads the saved selection from the "PanDA" system data into the chosen list, and then
''' fills the source list with every name not already chosen. Add and Delete move names between the
''' lists, and DspFuncSrcList rebuilds the source list after each move so the two lists never share
''' a name. Up and Down reorder the chosen list, and SetButtonEnabled recomputes which buttons apply
''' after each change. OK maps the chosen names back to IDs and saves them; Cancel closes without
''' saving.
''' </summary>
Public Class ShortCutSettingForm

    ''' <summary>
    ''' Number of available functions; it bounds every loop over m_FuncID and m_FuncName.
    ''' </summary>
    Private m_FuncCount As Integer
    ''' <summary>
    ''' Parallel to m_FuncName: the same index gives a function's ID and its display name.
    ''' </summary>
    Private m_FuncID() As String
    Private m_FuncName() As String

    ''' <summary>
    ''' Count of shortcuts read from saved data at load. Entries whose ID is no longer available are
    ''' dropped, so the chosen list can end up shorter than this.
    ''' </summary>
    Private m_SCCount As Integer

    Private FUNC_HEADER() As String

    Private Sub ShortCutSettingForm_Load(ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles Me.Load

        ' Out-of-memory goes to the shared handler. Any other failure is shown as a message, and
        ' the form closes in both cases.
        Try
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            SetupMenuLabel()

            OpenTextData("LORLANIA-PanDASupport")
            GetShortCutData()

            ' Selecting in lstFuncAdded raises its SelectedIndexChanged handler, which sets the
            ' button states.
            If lstFuncSrc.Items.Count > 0 Then
                lstFuncSrc.SelectedIndex = 0
            End If
            If lstFuncAdded.Items.Count > 0 Then
                lstFuncAdded.SelectedIndex = 0
            End If

        Catch ex As System.OutOfMemoryException
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex1 As Exception

            End Try
        Catch ex As Exception
            ' The text data is reopened because the failure may have happened before or after the
            ' earlier OpenTextData call.
            OpenTextData("LORLANIA-PanDASupport")
            Dim m_Title As String = GetText("ErrorTitle")
            Dim m_Message As String = ex.Message
            ShowMsg(m_Title, m_Message, _
                    ConfirmForm.BUTTON_TYPE.OK, False)
            Me.Close()
        End Try

    End Sub


    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Saving happens only here, so Cancel and closing the window leave the stored shortcuts
        ' unchanged.
        SetShortCutData()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        OpenTextData("LORLANIA-PanDASupport")
        Dim m_FileName As String = GetText("HelpShortcut")
        ShowHelp(m_FileName)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Dim m_Index As Integer
        Dim m_Name As String
        Dim m_TmpIndex As Integer

        If lstFuncSrc.Items.Count < 1 Then
            Exit Sub
        End If
        If lstFuncSrc.SelectedIndex < 0 Then
            Exit Sub
        End If

        m_Name = lstFuncSrc.SelectedItem.ToString
        m_TmpIndex = lstFuncSrc.SelectedIndex


        ' The name is appended at the end of the chosen list, and the rebuild then drops it from
        ' the source list.
        lstFuncAdded.Items.Add(lstFuncSrc.SelectedItem)
        DspFuncSrcList()

        lstFuncSrc.Focus()

        ' This keeps the source selection at the same position, clamped to the new last item.
        ' Adding the last of 5 items moves index 4 to 3; if the list becomes empty, Count - 1
        ' gives -1, which clears the selection.
        If m_TmpIndex > (lstFuncSrc.Items.Count - 1) Then
            m_TmpIndex = (lstFuncSrc.Items.Count - 1)
        End If
        lstFuncSrc.SelectedIndex = m_TmpIndex

        m_Index = lstFuncAdded.Items.Count - 1
        lstFuncAdded.SelectedIndex = m_Index

        SetButtonEnabled()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim m_Name As String
        Dim m_Index As Integer
        Dim m_Index1 As Integer
        Dim m_TmpIndex As Integer

        If lstFuncAdded.Items.Count < 1 Then
            Exit Sub
        End If
        If lstFuncAdded.SelectedIndex < 0 Then
            Exit Sub
        End If

        m_Name = lstFuncAdded.SelectedItem.ToString
        m_TmpIndex = lstFuncAdded.SelectedIndex

        m_Index1 = lstFuncSrc.SelectedIndex
        If (m_Index1 < 1) Then m_Index1 = (lstFuncAdded.Items.Count - 1)


        ' After removal the rebuild puts the name back in its master-list position rather than at
        ' the end of the source list.
        lstFuncAdded.Items.RemoveAt(lstFuncAdded.SelectedIndex)
        DspFuncSrcList()

        lstFuncAdded.Focus()
        ' This clamps the selection like btnAdd does. Removing index 2 of 3 items selects index 1,
        ' and removing the only item gives -1.
        If m_TmpIndex > (lstFuncAdded.Items.Count - 1) Then
            m_TmpIndex = (lstFuncAdded.Items.Count - 1)
        End If
        lstFuncAdded.SelectedIndex = m_TmpIndex

        ' The source selection moves to the name that was just returned.
        For m_Index = 0 To lstFuncSrc.Items.Count - 1
            If lstFuncSrc.Items(m_Index) = m_Name Then
                lstFuncSrc.SelectedIndex = m_Index
                Exit For
            End If
        Next

        SetButtonEnabled()
    End Sub


    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUp.Click
        Dim m_Index As Integer
        Dim m_Name As String

        If lstFuncAdded.Items.Count < 1 Then
            Exit Sub
        End If
        If lstFuncAdded.SelectedIndex < 0 Then
            Exit Sub
        End If

        m_Index = lstFuncAdded.SelectedIndex

        m_Name = lstFuncAdded.SelectedItem

        ' A copy is inserted one place above, which pushes the original to m_Index + 1, where it
        ' is removed. For index 2 the copy goes in at 1 and the original at 3 is deleted. This
        ' needs Up to be disabled at index 0, where the insert position would be -1.
        lstFuncAdded.Items.Insert(m_Index - 1, m_Name)
        lstFuncAdded.Items.RemoveAt(m_Index + 1)
        lstFuncAdded.SelectedIndex = m_Index - 1

        SetButtonEnabled()

    End Sub
    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Dim m_Index As Integer
        Dim m_Name As String

        If lstFuncAdded.Items.Count < 1 Then
            Exit Sub
        End If
        If lstFuncAdded.SelectedIndex < 0 Then
            Exit Sub
        End If

        m_Index = lstFuncAdded.SelectedIndex

        m_Name = lstFuncAdded.SelectedItem

        ' The copy is inserted after the next item, and the original, still at m_Index, is then
        ' removed. For [A,B,C] at index 1 this gives A,B,C,B and then A,C,B, with index 2
        ' selected. Down is disabled on the last item.
        lstFuncAdded.Items.Insert(m_Index + 2, m_Name)
        lstFuncAdded.Items.RemoveAt(m_Index)
        lstFuncAdded.SelectedIndex = m_Index + 1

        SetButtonEnabled()

    End Sub

    Private Sub lstFuncAdded_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFuncAdded.SelectedIndexChanged
        SetButtonEnabled()
    End Sub

    Friend Sub SetupMenuLabel()

        OpenTextData("LORLANIA-PanDASupport")

        Me.Text = GetText("ShortCutTitle")
        lblFncList.Text = GetText("ShortCutFncList")
        lblAddedList.Text = GetText("ShortCutAddedList")

        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
        btnHelp.Text = GetText("MenuHelp")

        ' The Add and Delete captions are fixed arrows rather than text resources. Up and Down get
        ' no caption text.
        btnAdd.Text = ">>"
        btnDelete.Text = "<<"
        btnUp.Text = ""
        btnDown.Text = ""

    End Sub

    Friend Sub GetShortCutData()
        Dim m_Index As Integer
        Dim m_Index1 As Integer
        Dim m_Count As Integer
        Dim m_ID As String

        m_FuncCount = GetShortcutCount()

        ' The upper bound is m_FuncCount, so each array has one slot more than the loops use.
        ReDim m_FuncName(m_FuncCount)
        ReDim m_FuncID(m_FuncCount)

        OpenTextData("LORLANIA-PanDASupport")
        For m_Index = 0 To (m_FuncCount - 1)
            m_FuncID(m_Index) = GetShortcutID(m_Index)
            ' The display name is looked up by using the function's ID as the text key.
            m_FuncName(m_Index) = GetText(m_FuncID(m_Index))
        Next

        m_SCCount = 0
        m_ID = ""
        GetSystemData("PanDA", "SHORTCUT_COUNT", m_ID)
        ' Val turns a non-numeric stored value into 0, which means no shortcuts are loaded.
        If m_ID <> "" Then m_SCCount = Val(m_ID)

        lstFuncAdded.Items.Clear()
        For m_Index = 0 To (m_SCCount - 1)
            ' Keys are SHORTCUT_FUNC0, SHORTCUT_FUNC1, and so on. Each stored ID is matched
            ' against the available IDs, and an unmatched ID adds nothing.
            GetSystemData("PanDA", "SHORTCUT_FUNC" + Format(m_Index, ""), m_ID)
            For m_Index1 = 0 To (m_FuncCount - 1)
                If m_ID = m_FuncID(m_Index1) Then
                    lstFuncAdded.Items.Add(m_FuncName(m_Index1))
                    Exit For
                End If
            Next
        Next

        DspFuncSrcList()
    End Sub

    ''' <summary>
    ''' The source list is rebuilt in master order from every available name that is not already in
    ''' the chosen list. Chosen names are matched by text, so two functions with the same display
    ''' name are both excluded.
    ''' </summary>
    Friend Sub DspFuncSrcList()
        Dim m_Name As String
        Dim m_Find As Boolean
        Dim m_Index As Integer
        Dim m_Index1 As Integer

        lstFuncSrc.Items.Clear()

        If m_FuncCount < 1 Then
            Exit Sub
        End If

        For m_Index = 0 To (m_FuncCount - 1)
            m_Name = m_FuncName(m_Index)
            m_Find = False
            For m_Index1 = 0 To (lstFuncAdded.Items.Count - 1)
                If m_Name = lstFuncAdded.Items(m_Index1) Then
                    m_Find = True
                    Exit For
                End If
            Next
            If m_Find = False Then
                lstFuncSrc.Items.Add(m_Name)
            End If
        Next
    End Sub

    Friend Sub SetShortCutData()
        Dim m_Index As Integer
        Dim m_Index1 As Integer

        ' The key index is the position in the chosen list, so the order is saved. Each name maps
        ' to the ID of the first function with that name.
        For m_Index = 0 To lstFuncAdded.Items.Count - 1
            For m_Index1 = 0 To (m_FuncCount - 1)
                If lstFuncAdded.Items(m_Index) = m_FuncName(m_Index1) Then
                    SetSystemData("PanDA", "SHORTCUT_FUNC" + Format(m_Index, ""), GetShortcutID(m_Index1))
                    Exit For
                End If
            Next
        Next

        ' The count is written after the entries. Loading reads only this many entries, so
        ' leftover higher-numbered entries from an earlier, longer list are ignored.
        SetSystemData("PanDA", "SHORTCUT_COUNT", Format(lstFuncAdded.Items.Count, ""))
    End Sub

    Friend Sub SetButtonEnabled()
        ' Add needs a selected source item, and Delete needs a selected chosen item.
        If (lstFuncSrc.Items.Count < 1) Or (lstFuncSrc.SelectedIndex < 0) Then
            btnAdd.Enabled = False
        Else
            btnAdd.Enabled = True
        End If

        If (lstFuncAdded.Items.Count < 1) Or (lstFuncAdded.SelectedIndex < 0) Then
            btnDelete.Enabled = False
        Else
            btnDelete.Enabled = True
        End If

        btnUp.Enabled = False
        btnDown.Enabled = False

        ' Reordering needs at least two chosen items and a selection. Down needs an item below and
        ' Up needs one above, so with 3 items at index 2 only Up is enabled.
        If lstFuncAdded.Items.Count < 2 Then
            Exit Sub
        End If
        If lstFuncAdded.SelectedIndex < 0 Then
            Exit Sub
        End If

        If lstFuncAdded.Items.Count > (lstFuncAdded.SelectedIndex + 1) Then
            btnDown.Enabled = True
        End If
        If lstFuncAdded.SelectedIndex > 0 Then
            btnUp.Enabled = True
        End If

    End Sub


    ''' <summary>
    ''' Returns the first index whose name equals m_Name, or -1 if none does.
    ''' </summary>
    Friend Function GetItemIndex(ByVal m_Name As String) As Integer
        Dim m_Index As Integer
        GetItemIndex = -1

        For m_Index = 0 To (m_FuncCount - 1)
            If m_FuncName(m_Index) = m_Name Then
                GetItemIndex = m_Index
                Exit For
            End If
        Next
    End Function
End Class
