Imports System.ComponentModel

''' <summary>
''' The setting dialog of a unit, opened by SetupUnit: the unit's own form, or the setting pages
''' its UI definition names, a tab each, with OK and Cancel. The page shown gets GotFocusProc and
''' the page left LostFocusProc; on closing each page gets the result and its ClosingProc, which may
''' keep the dialog open. A page, or the form in it, disables OK, Cancel and the tab change through
''' SetOperationDisabled. The unit's data and figures are kept when the dialog opens and are put
''' back when it ends other than with OK.
''' </summary>
Public Class ProcItemSettingDialog
    Inherits Form

    ''' <summary>The rank the pages get (SetUserRank): every setting, as a tool window's own default.</summary>
    Public Const USER_RANK As Integer = 99

    Private m_unitNo As Integer
    Private WithEvents m_tabs As New TabControl()
    Private WithEvents m_ownForm As ProcItemSettingForm = Nothing
    Private m_buttons As New FlowLayoutPanel()
    Private m_ok As New Button()
    Private m_cancel As New Button()
    Private m_pages As New List(Of ProcItemSettingPage)
    Private m_current As ProcItemSettingPage = Nothing
    Private m_operationDisabled As Integer = 0
    Private m_data As New List(Of String)
    Private m_figures As New Dictionary(Of Integer, Integer())

    ''' <summary>Shows the unit's setting dialog; 0 once it has been shown and closed, -1 when the unit has none.</summary>
    Public Shared Function SetupUnit(ByVal unitNo As Integer) As Integer
        Using dialog As New ProcItemSettingDialog(unitNo)
            If dialog.m_ownForm Is Nothing AndAlso dialog.m_pages.Count = 0 Then Return -1
            dialog.ShowDialog()
        End Using
        Return 0
    End Function

    Public Sub New(ByVal unitNo As Integer)
        m_unitNo = unitNo
        Text = String.Format("{0}. {1}", unitNo, FZ_FormBase.FZ_FormBase.GetUnitTitle(unitNo))
        StartPosition = FormStartPosition.CenterScreen
        Size = New Size(1060, 800)
        m_ok.Text = Common.GetText("MenuOK")
        m_ok.DialogResult = DialogResult.OK
        m_cancel.Text = Common.GetText("MenuCancel")
        m_cancel.DialogResult = DialogResult.Cancel
        m_buttons.Dock = DockStyle.Bottom
        m_buttons.FlowDirection = FlowDirection.RightToLeft
        m_buttons.AutoSize = True
        m_buttons.Controls.AddRange(New Control() {m_cancel, m_ok})
        m_tabs.Dock = DockStyle.Fill
        Controls.Add(m_tabs)
        Controls.Add(m_buttons)
        KeepUnit(m_unitNo, m_data, m_figures)

        If ProcItemUiFactory.IsSupportProcItemOwnForm(unitNo) Then
            m_ownForm = ProcItemUiFactory.CreateProcItemOwnForm(unitNo)
            If m_ownForm Is Nothing Then Return
            m_buttons.Visible = False
            m_tabs.TabPages.Add(Text)
            m_ownForm.Dock = DockStyle.Fill
            m_tabs.TabPages(0).Controls.Add(m_ownForm)
        ElseIf ProcItemUiFactory.IsSupprtProcItemPage(unitNo) Then
            Dim uiInfo As VariableManager.XmlNodeInfo = ProcItemUiFactory.CreateProcItemUiInfo(unitNo)
            For i As Integer = 0 To uiInfo.ChildCount - 1
                Dim page As ProcItemSettingPage = ProcItemUiFactory.CreateProcItemSettingPage(uiInfo.Child(i), unitNo)
                If page Is Nothing Then Continue For
                page.SetUserRank(USER_RANK)
                page.Dock = DockStyle.Fill
                m_tabs.TabPages.Add(page.Title)
                m_tabs.TabPages(m_tabs.TabPages.Count - 1).Controls.Add(page)
                m_pages.Add(page)
            Next
        End If
    End Sub

    ''' <summary>The pages of the dialog, in tab order.</summary>
    Public ReadOnly Property Pages() As List(Of ProcItemSettingPage)
        Get
            Return m_pages
        End Get
    End Property

    ''' <summary>Disables the buttons whose bits (AppFrameLib.ButtonOperationTypes) are set; 0.</summary>
    Public Function SetOperationDisabled(ByVal operation As Integer) As Integer
        m_operationDisabled = operation
        m_ok.Enabled = (operation And AppFrameLib.ButtonOperationTypes.UnitPropertyOk) = 0
        m_cancel.Enabled = (operation And AppFrameLib.ButtonOperationTypes.UnitPropertyCancel) = 0
        Return 0
    End Function

    Public Function GetOperationDisabled() As Integer
        Return m_operationDisabled
    End Function

    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        MyBase.OnShown(e)
        ShowPage()
    End Sub

    Private Sub m_tabs_Selecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) Handles m_tabs.Selecting
        If (m_operationDisabled And AppFrameLib.ButtonOperationTypes.UnitPropertySwitchTab) <> 0 Then e.Cancel = True
    End Sub

    Private Sub m_tabs_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles m_tabs.SelectedIndexChanged
        ShowPage()
    End Sub

    ''' <summary>Tells the page left and the page shown.</summary>
    Private Sub ShowPage()
        Dim index As Integer = m_tabs.SelectedIndex
        Dim page As ProcItemSettingPage = If(index >= 0 AndAlso index < m_pages.Count, m_pages(index), Nothing)
        If page Is m_current Then Return
        If m_current IsNot Nothing Then m_current.LostFocusProc()
        m_current = page
        If page IsNot Nothing Then page.GotFocusProc()
    End Sub

    Private Sub m_ownForm_Ok(ByVal sender As Object, ByVal e As EventArgs) Handles m_ownForm.Ok
        DialogResult = DialogResult.OK
    End Sub

    Private Sub m_ownForm_Cancel(ByVal sender As Object, ByVal e As EventArgs) Handles m_ownForm.Cancel
        DialogResult = DialogResult.Cancel
    End Sub

    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        For Each page As ProcItemSettingPage In m_pages
            page.DialogResult = DialogResult
            page.ClosingProc(e)
        Next
        MyBase.OnFormClosing(e)
        If Not e.Cancel AndAlso DialogResult <> DialogResult.OK Then RestoreUnit(m_unitNo, m_data, m_figures)
    End Sub

    ''' <summary>Keeps the unit's data (by number; Nothing for a number that holds none, which RestoreUnit gives back as no value, NaN) and figures.</summary>
    Public Shared Sub KeepUnit(ByVal unitNo As Integer, ByVal data As List(Of String), ByVal figures As Dictionary(Of Integer, Integer()))
        Dim count As Integer = FZ_FormBase.FZ_FormBase.GetUnitInfo(unitNo, FZ_FormBase.FZ_FormBase.UnitInfoKind.SetupDataSize)
        For dataNo As Integer = 0 To count - 1
            Dim value As String = ""
            If FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, dataNo, value) <> 0 Then value = Nothing
            data.Add(value)
        Next
        count = FZ_FormBase.FZ_FormBase.GetUnitInfo(unitNo, FZ_FormBase.FZ_FormBase.UnitInfoKind.FigureDataCount)
        For figureNo As Integer = 0 To count - 1
            Dim kind As Integer
            Dim figure() As Integer = Nothing
            If FZ_FormBase.FZ_FormBase.GetUnitFigure(unitNo, figureNo, kind, figure) = 0 AndAlso figure IsNot Nothing Then figures(figureNo) = figure
        Next
    End Sub

    ''' <summary>Puts the kept data and figures back; a figure made since is cleared (an empty figure list).</summary>
    Public Shared Sub RestoreUnit(ByVal unitNo As Integer, ByVal data As List(Of String), ByVal figures As Dictionary(Of Integer, Integer()))
        For dataNo As Integer = 0 To data.Count - 1
            If data(dataNo) Is Nothing Then FZ_FormBase.FZ_FormBase.SetUnitData(unitNo, dataNo, Double.NaN) Else FZ_FormBase.FZ_FormBase.SetUnitData(unitNo, dataNo, data(dataNo))
        Next
        For figureNo As Integer = 0 To FZ_FormBase.FZ_FormBase.GetUnitInfo(unitNo, FZ_FormBase.FZ_FormBase.UnitInfoKind.FigureDataCount) - 1
            Dim kind As Integer
            Dim figure() As Integer = Nothing
            If figures.ContainsKey(figureNo) Then
                FZ_FormBase.FZ_FormBase.SetUnitFigure(unitNo, figureNo, figures(figureNo))
            ElseIf FZ_FormBase.FZ_FormBase.GetUnitFigure(unitNo, figureNo, kind, figure) = 0 AndAlso figure IsNot Nothing Then
                FZ_FormBase.FZ_FormBase.SetUnitFigure(unitNo, figureNo, New Integer() {4})
            End If
        Next
    End Sub

End Class
