Imports ProcItemDialog

''' <summary>
''' A unit's settings as its processing item defines them (007's ProcItemUiFactory): either the
''' item's own setting form (ProcItemSettingFormView), or its setting pages, one a tab, in
''' UnitPropertyView2. The pages and the form write the unit's data; OK and Cancel end the edit
''' as they tell.
''' </summary>
Public Class UnitPropertyPresenter2
    Inherits PresenterBase

    ''' <summary>The window size the user last gave each item's settings.</summary>
    Private Shared s_sizes As New Dictionary(Of String, Size)

    Private m_view As AppFrameLib.ProcItemView
    Private m_mode As Program.Mode
    Private m_unitNo As Integer
    Private m_pages As New List(Of ProcItemSettingPage)
    Private m_selectedPage As Integer = 0
    Private m_showReadOnly As Boolean = False
    Private m_autoScroll As Boolean = True
    Private m_operationDisable As Integer = 0
    Private m_links As New Dictionary(Of String, String)
    Private m_ending As Boolean = False
    Private m_keptData As New List(Of String)
    Private m_keptFigures As New Dictionary(Of Integer, Integer())

    ''' <summary>The settings of the unit: its own form when its item has one, else its pages.</summary>
    Public Sub New(ByVal model As Model, ByVal unitNo As Integer, ByVal mode As Program.Mode)
        MyBase.New(model)
        m_unitNo = unitNo
        m_mode = mode
        ProcItemSettingDialog.KeepUnit(m_unitNo, m_keptData, m_keptFigures)
        If ProcItemUiFactory.IsSupportProcItemOwnForm(unitNo) Then
            m_view = New ProcItemSettingFormView()
        Else
            Dim uiInfo As VariableManager.XmlNodeInfo = ProcItemUiFactory.CreateProcItemUiInfo(unitNo)
            If uiInfo IsNot Nothing Then
                For i As Integer = 0 To uiInfo.ChildCount - 1
                    Dim page As ProcItemSettingPage = ProcItemUiFactory.CreateProcItemSettingPage(uiInfo.Child(i), unitNo)
                    If page Is Nothing Then Continue For
                    page.TemplateMode = (mode = Program.Mode.Template)
                    page.ShowReadOnlyParameters = m_showReadOnly
                    page.AutoScrollState = m_autoScroll
                    m_pages.Add(page)
                Next
            End If
            m_view = New UnitPropertyView2()
        End If
        SetView(m_view)
        AddHandler m_view.FormClosing, AddressOf View_FormClosing
        If TypeOf m_view Is UnitPropertyView2 AndAlso m_pages.Count = 0 Then
            ' No page of the item could be made: told as for an own form that cannot be made.
            VariableManager.MessageDialog.ShowMessageDialog(Nothing, MessageMgr.GetText("ErrorTitle"), MessageMgr.GetText("ErrorTitle"), _
                                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            m_ending = True
            Return
        End If
        AddHandler m_view.Load, AddressOf View_Load
    End Sub

    ''' <summary>
    ''' The pages (or the own form) are put in the window as it opens: a page's form made before
    ''' the modal window opens would count as another window, which the modal window disables.
    ''' </summary>
    Private Sub View_Load(ByVal sender As Object, ByVal e As EventArgs)
        UpdateView(AppFrameLib.ViewUpdateType.ViewInit Or AppFrameLib.ViewUpdateType.ViewUpdate Or AppFrameLib.ViewUpdateType.ValueUpdate)
    End Sub

    ''' <summary>True when the unit's item defines its settings (an own form or pages).</summary>
    Public Shared Function HasSettings(ByVal unitNo As Integer) As Boolean
        Return ProcItemUiFactory.IsSupportProcItemOwnForm(unitNo) OrElse ProcItemUiFactory.IsSupprtProcItemPage(unitNo)
    End Function

    Public ReadOnly Property View() As AppFrameLib.ProcItemView
        Get
            Return m_view
        End Get
    End Property

    Public Function ShowDialog(ByVal owner As IWin32Window) As DialogResult
        ' The own form's view ends at once (Cancel) when the item has no form to show.
        If m_ending OrElse m_view.IsDisposed Then Return DialogResult.Cancel
        Return m_view.ShowDialog(owner)
    End Function

#Region "Unit"
    Public ReadOnly Property SetupUnitNo() As Integer
        Get
            Return m_unitNo
        End Get
    End Property

    Public ReadOnly Property SetupUnitTitle() As String
        Get
            Return m_model.GetUnitTitle(m_unitNo)
        End Get
    End Property

    Public ReadOnly Property IsTemplate() As Boolean
        Get
            Return m_mode = Program.Mode.Template
        End Get
    End Property

    ''' <summary>In a template, the pages show which parameters the template leaves editable (or hide it again).</summary>
    Public Sub ShowEditableSetting()
        For Each page As ProcItemSettingPage In m_pages
            page.TemplateMode = Not page.TemplateMode
        Next
        UpdateView(AppFrameLib.ViewUpdateType.ValueUpdate)
    End Sub
#End Region

#Region "Pages"
    Public ReadOnly Property PageCount() As Integer
        Get
            Return m_pages.Count
        End Get
    End Property

    Public Function GetPageName(ByVal index As Integer) As String
        If index < 0 OrElse index >= m_pages.Count Then Return ""
        Return m_pages(index).Title
    End Function

    Public Function GetPageContent(ByVal index As Integer) As UserControl
        Return m_pages(index)
    End Function

    Public Property SelectedPageIndex() As Integer
        Get
            Return m_selectedPage
        End Get
        Set(ByVal value As Integer)
            If value < 0 OrElse value >= m_pages.Count Then Return
            If value <> m_selectedPage Then m_pages(m_selectedPage).LostFocusProc()
            m_selectedPage = value
            m_pages(m_selectedPage).GotFocusProc()
            UpdateView(AppFrameLib.ViewUpdateType.ViewUpdate)
        End Set
    End Property

    Private ReadOnly Property SelectedPage() As ProcItemSettingPage
        Get
            If m_selectedPage < 0 OrElse m_selectedPage >= m_pages.Count Then Return Nothing
            Return m_pages(m_selectedPage)
        End Get
    End Property

    ''' <summary>True while a page is in the middle of an edit (the tabs stay put then).</summary>
    Public ReadOnly Property IsEditing() As Boolean
        Get
            For Each page As ProcItemSettingPage In m_pages
                If page.State = SettingState.Editing Then Return True
            Next
            Return False
        End Get
    End Property

    ''' <summary>The tabs sit on top and are hidden: the pages are switched with the switch button.</summary>
    Public ReadOnly Property TabAlignment() As TabAlignment
        Get
            Return TabAlignment.Top
        End Get
    End Property

    Public ReadOnly Property IsFixedPage() As Boolean
        Get
            Return SelectedPage IsNot Nothing AndAlso SelectedPage.IsFixedSize
        End Get
    End Property

    Public Function GetFixedFormSize() As Size
        If SelectedPage Is Nothing Then Return Size.Empty
        Return SelectedPage.DefaultFormSize
    End Function

    Public Function GetDefaultFormSize() As Size
        If SelectedPage Is Nothing Then Return Size.Empty
        Return SelectedPage.DefaultFormSize
    End Function

    ''' <summary>The width the user last gave this item's settings; 0 when none.</summary>
    Public ReadOnly Property Width() As Integer
        Get
            Dim size As Size
            If s_sizes.TryGetValue(FZ_FormBase.FZ_FormBase.GetUnitItemIdent(m_unitNo), size) Then Return size.Width
            Return 0
        End Get
    End Property

    Public ReadOnly Property Height() As Integer
        Get
            Dim size As Size
            If s_sizes.TryGetValue(FZ_FormBase.FZ_FormBase.GetUnitItemIdent(m_unitNo), size) Then Return size.Height
            Return 0
        End Get
    End Property

    Public ReadOnly Property SupportReadOnlyViewMode() As Boolean
        Get
            For Each page As ProcItemSettingPage In m_pages
                If page.SupportReadOnlyViewMode Then Return True
            Next
            Return False
        End Get
    End Property

    Public Property ShowReadOnlyParameters() As Boolean
        Get
            Return m_showReadOnly
        End Get
        Set(ByVal value As Boolean)
            m_showReadOnly = value
            For Each page As ProcItemSettingPage In m_pages
                page.ShowReadOnlyParameters = value
            Next
            UpdateView(AppFrameLib.ViewUpdateType.ViewUpdate Or AppFrameLib.ViewUpdateType.ValueUpdate)
        End Set
    End Property

    Public Property AutoScroll() As Boolean
        Get
            Return m_autoScroll
        End Get
        Set(ByVal value As Boolean)
            m_autoScroll = value
            For Each page As ProcItemSettingPage In m_pages
                page.AutoScrollState = value
            Next
            UpdateView(AppFrameLib.ViewUpdateType.ViewUpdate)
        End Set
    End Property

    ''' <summary>The buttons (ButtonOperationTypes) a page has disabled.</summary>
    Public Property OperationDisable() As Integer
        Get
            Return m_operationDisable
        End Get
        Set(ByVal value As Integer)
            m_operationDisable = value
            UpdateView(AppFrameLib.ViewUpdateType.ViewUpdate)
        End Set
    End Property

    ''' <summary>Tells the pages (or the own form) that the unit's values changed.</summary>
    Public Sub ValueUpdate()
        For Each page As ProcItemSettingPage In m_pages
            page.ValueUpdatedProc()
        Next
    End Sub

    ''' <summary>A page wrote the unit's data: every page shows the values anew. 0 is success.</summary>
    Public Function UpdateTargetData() As Integer
        UpdateView(AppFrameLib.ViewUpdateType.ValueUpdate)
        Return 0
    End Function
#End Region

#Region "Parameter links"
    ''' <summary>Goes to the page that lists the parameter (or the one it is linked to) and selects it; 0 when found.</summary>
    Public Function JumpToParameterList(ByVal ident As String) As Integer
        Dim target As String = LinkedIdent(ident)
        For i As Integer = 0 To m_pages.Count - 1
            If m_pages(i).ContainParameter(target) Then
                SelectedPageIndex = i
                m_pages(i).SelectParameter(target)
                Return 0
            End If
        Next
        Return -1
    End Function

    ''' <summary>Links the parameter before to the parameter after, for the jumps and names; 0 is success.</summary>
    Public Function AddParameterLink(ByVal before As String, ByVal after As String) As Integer
        If String.IsNullOrEmpty(before) Then Return -1
        m_links(before) = after
        Return 0
    End Function

    ''' <summary>The parameter's name on the page that lists it; "" when no page does.</summary>
    Public Function GetParameterName(ByVal ident As String) As String
        Dim target As String = LinkedIdent(ident)
        For Each page As ProcItemSettingPage In m_pages
            If page.ContainParameter(target) Then Return page.GetParameterName(target)
        Next
        Return ""
    End Function

    Private Function LinkedIdent(ByVal ident As String) As String
        Dim target As String = Nothing
        If m_links.TryGetValue(ident, target) Then Return target
        Return ident
    End Function
#End Region

#Region "OK and Cancel"
    Public Sub EndEditUnitOk()
        EndEdit(DialogResult.OK)
    End Sub

    Public Sub EndEditUnitCancel()
        EndEdit(DialogResult.Cancel)
    End Sub

    Private Sub EndEdit(ByVal result As DialogResult)
        m_ending = True
        m_view.DialogResult = result
    End Sub

    ''' <summary>
    ''' The window has no close button: only OK and Cancel end it. Closing, the pages are told the
    ''' result (ClosingProc) and may keep the window open.
    ''' </summary>
    Private Sub View_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        If Not m_ending Then
            e.Cancel = (e.CloseReason = CloseReason.UserClosing)
            Return
        End If
        e.Cancel = False
        For Each page As ProcItemSettingPage In m_pages
            page.DialogResult = m_view.DialogResult
            page.ClosingProc(e)
        Next
        If e.Cancel Then
            m_ending = False
            Return
        End If
        s_sizes(FZ_FormBase.FZ_FormBase.GetUnitItemIdent(m_unitNo)) = m_view.Size
        If m_view.DialogResult <> DialogResult.OK Then ProcItemSettingDialog.RestoreUnit(m_unitNo, m_keptData, m_keptFigures)
        m_model.NotifyUnitDataChanged()
    End Sub

#End Region

End Class
