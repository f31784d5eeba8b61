' Builds one settings page of a unit as a menu of tool windows plus an image view, and lets only
' one tool window be open at a time. LoadSettings fills the display selector from DispSubNo, then
' CreateToolWindows walks the page's child nodes. Each window from ProcItemWindowFactory is
' wrapped in a ToolWindowForm and cross-linked with its menu item through their Tag properties.
' Menu clicks and close buttons go through ShowTool, which asks the open window to close, hides
' the others and refreshes icons and state. Focus, value, rank and closing calls from the host are
' passed on to every window, and m_isSuspend mutes the combo's change event while code moves the
' selection.
Option Strict On
Imports Microsoft.Win32
Imports System.ComponentModel

Public Class BasicPage

    ''' <summary>
    ''' Every form created by AddToolWindow, in the order the nodes are visited; emptied only by
    ''' CreateToolWindows.
    ''' </summary>
    Private m_toolWindows As New List(Of ToolWindowForm)
    ''' <summary>
    ''' The single open tool window, or Nothing when none is open; only ShowTool changes it.
    ''' </summary>
    Private m_selectedTool As ToolWindowForm = Nothing
    ''' <summary>
    ''' Kept so windows created later by AddToolWindow get the rank last passed to SetUserRank.
    ''' </summary>
    Private m_userRank As Integer = 0              '使用者のランク
    Private m_pageInfo As VariableManager.XmlNodeInfo = Nothing
    Private m_paramDef As VariableManager.ParamDefinitionCollection = Nothing
    Private m_unitNo As Integer = -1
    Private m_title As String = ""
    Private m_subNo() As DispSubNo = Nothing
    ''' <summary>
    ''' True while code changes the combo selection, so cmbImageSubNo_SelectedIndexChanged ignores
    ''' those changes.
    ''' </summary>
    Private m_isSuspend As Boolean = False

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    Public Overrides ReadOnly Property Title() As String
        Get
            Return m_title
        End Get
    End Property
    ''' <summary>
    ''' A window in Editing decides the result at once; otherwise any window in Error makes the page
    ''' Error, else Normal. E.g. states Error then Editing give Editing, and Normal then Error give
    ''' Error.
    ''' </summary>
    Public Overrides ReadOnly Property State() As SettingState
        Get
            Dim ret As SettingState = SettingState.Normal
            For Each f In m_toolWindows
                If (CType(f.Content, ToolWindow)).State = SettingState.Editing Then Return SettingState.Editing
                If (CType(f.Content, ToolWindow)).State = SettingState.Error Then ret = SettingState.Error
            Next
            Return ret
        End Get
    End Property
    ''' <summary>
    ''' Setting selects the matching combo entry (the last match if several share the number, no
    ''' change if none match) but always passes the value to the image window. The only caller here,
    ''' ShowTool, sets it with m_isSuspend True so the combo handler does not repeat the work.
    ''' </summary>
    Public Overrides Property DisplaySubNo() As Integer
        Get
            Return CType(cmbImageSubNo.SelectedItem, DispSubNo).SubNo
        End Get
        Set(ByVal value As Integer)
            For Each f In m_subNo
                If f.SubNo = value Then
                    cmbImageSubNo.SelectedItem = f
                End If
            Next
            imgMain.SetupImageWindow.subNo = value
        End Set
    End Property
    Public Overrides ReadOnly Property SupportReadOnlyViewMode() As Boolean
        Get
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Only forms linked to a menu item are updated; a read-only window's menu item stays visible
    ''' only while read-only parameters are shown (value Or Not IsReadOnly).
    ''' </summary>
    Public Overrides Property ShowReadOnlyParameters() As Boolean
        Get
            Return MyBase.ShowReadOnlyParameters
        End Get
        Set(ByVal value As Boolean)
            MyBase.ShowReadOnlyParameters = value
            For Each f In m_toolWindows
                If Not f.Tag Is Nothing AndAlso TypeOf (f.Tag) Is ToolStripMenuItem Then
                    f.ShowReadOnlyParameters = value
                    CType(f.Tag, ToolStripMenuItem).Visible = (value Or Not f.IsReadOnly)
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Order matters: the subNo array and combo must exist before the image window takes
    ''' m_subNo(0), and m_pageInfo must be set before CreateToolWindows, which takes its loop count
    ''' from it. CreateSubNoArray never returns an empty array, so index 0 exists. Ends with no
    ''' window open and read-only windows' menu items hidden.
    ''' </summary>
    Public Overrides Sub LoadSettings(ByVal unitNo As Integer, _
                                      ByVal pageInfo As VariableManager.XmlNodeInfo, _
                                      ByVal paramDef As VariableManager.ParamDefinitionCollection)
        MyBase.LoadSettings(unitNo, pageInfo, paramDef)
        m_isSuspend = True
        m_pageInfo = pageInfo
        m_paramDef = paramDef
        m_unitNo = unitNo
        m_title = Common.GetUnitText(unitNo, pageInfo.GetAttribute("name"))
        lblDispSubNo.Text = Common.GetText("DispSet")

        m_subNo = DispSubNo.CreateSubNoArray(unitNo, pageInfo.GetAttribute("dispSubNo"))
        cmbImageSubNo.ComboBox.DataSource = m_subNo
        cmbImageSubNo.ComboBox.BindingContext = Me.BindingContext
        ' Raises SelectedIndexChanged, which m_isSuspend mutes here.
        cmbImageSubNo.SelectedIndex = 0

        imgMain.SetupImageWindow.unitNo = unitNo
        imgMain.SetupImageWindow.subNo = m_subNo(0).SubNo
        CreateToolWindows(unitNo, pageInfo, paramDef)
        ShowTool(Nothing)
        ShowReadOnlyParameters = False
        m_isSuspend = False

    End Sub
    ''' <summary>
    ''' Re-shows the open window that LostFocusProc hid when the page lost focus.
    ''' </summary>
    Public Overrides Sub GotFocusProc()
        MyBase.GotFocusProc()
        If Not m_selectedTool Is Nothing AndAlso Not m_selectedTool.Visible Then
            m_selectedTool.Show(TopLevelControl)
        End If
    End Sub
    Public Overrides Sub LostFocusProc()
        MyBase.LostFocusProc()
        If Not m_selectedTool Is Nothing Then
            m_selectedTool.Hide()
        End If
    End Sub
    Public Overrides Sub ValueUpdatedProc()
        MyBase.ValueUpdatedProc()
        For Each f In m_toolWindows
            CType(f.Content, ToolWindow).ValueUpdatedProc()
        Next
        imgMain.SetupImageWindow.Invalidate()
    End Sub
    ''' <summary>
    ''' Skipped when the dialog is being cancelled. Otherwise each window gets its own
    ''' CancelEventArgs, so one refusal does not pre-set the next, and any refusal cancels the whole
    ''' close.
    ''' </summary>
    Public Overrides Sub ClosingProc(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.ClosingProc(e)
        If DialogResult = DialogResult.Cancel Then Exit Sub
        Dim eSub As CancelEventArgs
        For Each f In m_toolWindows
            eSub = New CancelEventArgs()
            CType(f.Content, ToolWindow).ClosingProc(eSub)
            e.Cancel = e.Cancel Or eSub.Cancel
        Next
    End Sub
    Public Overrides Sub SetUserRank(ByVal level As Integer)
        m_userRank = level
        For Each f In m_toolWindows
            CType(f.Content, ToolWindow).SetUserRank(level)
        Next
    End Sub
    ''' <summary>
    ''' Discards the previous forms and menu items before rebuilding.
    ''' </summary>
    Public Sub CreateToolWindows(ByVal unitNo As Integer, ByVal pageInfo As VariableManager.XmlNodeInfo, _
                        ByVal paramDefs As VariableManager.ParamDefinitionCollection)
        '１ユニット設定１ページのウインドウを全部作る
        m_isSuspend = True
        m_toolWindows.Clear()
        menuMain.Items.Clear()
        For i = 0 To m_pageInfo.ChildCount - 1
            AddToolWindow(unitNo, pageInfo.Child(i), paramDefs, menuMain.Items)
        Next
        m_isSuspend = False
    End Sub

    ''' <summary>
    ''' Recursive: a group node becomes a submenu whose children are added to its DropDownItems
    ''' before it joins target, so groups can nest. A leaf becomes a window only if the factory
    ''' returns one that is Visible; otherwise it gets neither a menu item nor a form.
    ''' </summary>
    Public Sub AddToolWindow(ByVal unitNo As Integer, ByVal info As VariableManager.XmlNodeInfo, ByVal paramDefine As VariableManager.ParamDefinitionCollection, ByVal target As ToolStripItemCollection)
        '１ウィンドウ分のくくり
        If ProcItemWindowFactory.IsGroupMenu(info) Then
            Dim tsmi As New ToolStripMenuItem(ProcItemWindowFactory.GetGroupMenuTitle(unitNo, info), Nothing)
            For i = 0 To info.ChildCount - 1
                AddToolWindow(unitNo, info.Child(i), paramDefine, tsmi.DropDownItems)
            Next
            target.Add(tsmi)
        Else
            Dim ret As ToolWindow = ProcItemWindowFactory.CreateProcItemWindow(unitNo, info, paramDefine)
            If Not ret Is Nothing AndAlso ret.Visible Then
                Dim dialog As New ToolWindowForm(ret.UnitNo, ret)
                dialog.Text = ret.Title
                AddHandler dialog.CloseButtonClicked, AddressOf window_CloseButtonClicked
                ret.ParentPage = Me
                ret.ImageWindow = imgMain.SetupImageWindow
                ret.SetUserRank(m_userRank)
                ret.Location = New Point(0, 0)
                Dim mi As New ToolStripMenuItem(ret.Title, Nothing, _
                                                            AddressOf MenuItem_Click)
                ' The two Tags point at each other: MenuItem_Click reads the form from the item,
                ' while ShowTool and ShowReadOnlyParameters read the item from the form.
                mi.Tag = dialog
                dialog.Tag = mi
                target.Add(mi)
                m_toolWindows.Add(dialog)
            End If
        End If
    End Sub

    ''' <summary>
    ''' While a window is open, a request for another window returns at once, so a menu click does
    ''' nothing until the open one is closed. Passing Nothing runs the open window's ClosingProc and
    ''' stops if it cancels. Then every other form is hidden and told it lost focus, and the chosen
    ''' one is shown, owned by the top-level control. With none open, the display selector returns
    ''' to its first entry. Menu icons become Images(0) for the open window, Images(1) for windows
    ''' in Error, and none otherwise.
    ''' </summary>
    Public Sub ShowTool(ByVal window As ToolWindowForm)
        m_isSuspend = True
        If Not m_selectedTool Is Nothing AndAlso Not window Is Nothing Then
            m_isSuspend = False
            Exit Sub
        ElseIf Not m_selectedTool Is Nothing AndAlso m_selectedTool Is window Then
            '変更なしの時は、タブが複製される
        Else
            Dim eSub As CancelEventArgs
            If Not m_selectedTool Is Nothing Then
                eSub = New CancelEventArgs()
                CType(m_selectedTool.Content, ToolWindow).ClosingProc(eSub)
                If eSub.Cancel Then
                    m_isSuspend = False
                    Exit Sub
                End If
            End If
        End If
        m_selectedTool = window
        For Each item In m_toolWindows
            If Not m_selectedTool Is item Then
                item.Hide()
                CType(item.Content, ToolWindow).IsSelected = False
                CType(item.Content, ToolWindow).LostFocusProc()
            End If
        Next
        If Not m_selectedTool Is Nothing Then
            CType(m_selectedTool.Content, ToolWindow).IsSelected = True
            CType(m_selectedTool.Content, ToolWindow).GotFocusProc()
            If Not m_selectedTool.Visible Then
                m_selectedTool.Show(TopLevelControl)
            End If
        Else
            ' m_subNo is Nothing until LoadSettings has run.
            If Not m_subNo Is Nothing AndAlso m_subNo.Length > 0 Then
                DisplaySubNo = m_subNo(0).SubNo
            End If
        End If
        For Each item In m_toolWindows
            With CType(item.Tag, ToolStripMenuItem)
                If m_selectedTool Is item Then
                    .Image = imgMeunIcons.Images(0)
                Else
                    If CType(item.Content, ToolWindow).State = SettingState.Error Then
                        .Image = imgMeunIcons.Images(1)
                    Else
                        .Image = Nothing
                    End If
                End If
            End With
        Next
        ' Refreshes every window and the image, then reports the possibly changed State.
        ValueUpdatedProc()
        OnStateChanged()
        m_isSuspend = False
    End Sub

    Private Sub MenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim win As ToolWindowForm = CType(item.Tag, ToolWindowForm)
        ShowTool(win)
    End Sub
    ''' <summary>
    ''' Any form's close button closes the open window, running its ClosingProc through ShowTool.
    ''' </summary>
    Public Sub window_CloseButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim window As ToolWindowForm = CType(sender, ToolWindowForm)
        ShowTool(Nothing)
    End Sub

    ''' <summary>
    ''' Entries with SubNo -1 leave the image alone and call ShowTool with the open window. That
    ''' does nothing while a window is open; with none open it snaps the selection back to the first
    ''' entry.
    ''' </summary>
    Private Sub cmbImageSubNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbImageSubNo.SelectedIndexChanged
        If m_isSuspend Then Exit Sub
        Dim dsn As DispSubNo = CType(cmbImageSubNo.SelectedItem, DispSubNo)
        If dsn.SubNo <> -1 Then
            imgMain.SetupImageWindow.subNo = dsn.SubNo
            imgMain.SetupImageWindow.Invalidate()
        Else
            Me.ShowTool(m_selectedTool)
        End If
    End Sub

End Class

''' <summary>
''' One entry of the display selector, parsed from text of the form number:key.
''' </summary>
Public Class DispSubNo
    Private m_subNo As Integer
    Private m_text As String

    ''' <summary>
    ''' Needs a colon with an integer before it, or Split and CInt fail. A non-negative number looks
    ''' its key up as unit text, a negative one as common text; e.g. 2:Foo gives SubNo 2 and the
    ''' text GetUnitText(unitNo, Foo).
    ''' </summary>
    Public Sub New(ByVal unitNo As Integer, ByVal text As String)
        Dim str() = Split(text, ":")
        m_subNo = CInt(str(0))
        Dim title As String = str(1)
        If m_subNo >= 0 Then
            m_text = Common.GetUnitText(unitNo, title)
        Else
            m_text = Common.GetText(title)
        End If
    End Sub
    ''' <summary>
    ''' Text shown for this entry in the bound combo.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return m_text
    End Function
    ''' <summary>
    ''' Entries are separated by semicolons; e.g. 0:A;-1:B gives two entries with SubNo 0 and -1. An
    ''' empty or null setting yields the single entry 0:AutoSet, so callers can always index 0.
    ''' </summary>
    Public Shared Function CreateSubNoArray(ByVal unitNo As Integer, ByVal settingText As String) As DispSubNo()
        Dim ret As New List(Of DispSubNo)
        If Not String.IsNullOrEmpty(settingText) Then
            Dim subNo() As String = Split(settingText, ";")
            For Each t In subNo
                ret.Add(New DispSubNo(unitNo, t))
            Next
        End If
        If ret.Count = 0 Then ret.Add(New DispSubNo(unitNo, "0:AutoSet"))
        Return ret.ToArray
    End Function
    Public ReadOnly Property SubNo As Integer
        Get
            Return m_subNo
        End Get
    End Property
End Class
