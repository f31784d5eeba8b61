' Edits one figure of a processing unit and keeps the unit's stored data in sync with it.
' LoadSetting reads settings from the XML node, loads the stored figure into figMain and, when a
' "param" child exists, builds a parameter table for the menu dialog. Figure changes from figMain
' are written back through SetUnitFigure; if the write fails, an error dialog is shown and the
' stored figure is reloaded. OnUpdate recomputes the setting state, the message label and the
' window height, and it runs after loading, on focus, after value updates and after each figure
' change.
Imports System.ComponentModel
Imports VariableManager

Public Class FigureWindow

    ''' <summary>
    ''' Bits are combined with Or for SetOperationDisabled. GotFocusProc passes all three (&amp;H7),
    ''' and ClosingProc passes 0.
    ''' </summary>
    <Flags()> _
    Public Enum OPERATION_BUTTON
        OK = &H1
        Cancel = &H2
        [Switch] = &H4
    End Enum

    ''' <summary>
    ''' Selects which parts OnUpdate refreshes, and the bits can be combined.
    ''' </summary>
    <Flags()> _
    Public Enum UPDATE_TYPE
        WindowState = &H1
        Frame = &H2
    End Enum

    ''' <summary>
    ''' True only when the "param" child exists and has at least one child. It decides whether the
    ''' menu is shown and whether the menu height counts in the window height.
    ''' </summary>
    Private m_existModelParam As Boolean = False
    ''' <summary>
    ''' -1 is passed as the fallback when the attribute cannot be converted.
    ''' </summary>
    Private m_figureNo As Integer = -1
    Private m_figureMax As Integer = -1
    ''' <summary>
    ''' Name of the unit data item that ExistModel reads. When it is empty, the model always counts
    ''' as present.
    ''' </summary>
    Private m_checkStatus As String = ""
    Private m_errorMessage As String = ""
    Private m_info As XmlNodeInfo = Nothing
    Private WithEvents m_dataTable As ParamDataTable = Nothing

    Public Overrides Sub LoadSetting(ByVal unitNo As Integer, ByVal info As VariableManager.XmlNodeInfo, ByVal paramDefine As VariableManager.ParamDefinitionCollection)
        MyBase.LoadSetting(unitNo, info, paramDefine)

        'メニュー文字の設定
        Me.menuParam.Text = Common.GetText("ColumnParam")

        m_info = info
        '固有要素の抽出
        Me.m_figureNo = Common.GetConvertedValueInt(unitNo, info.GetAttribute("FigureNo"), -1)
        Me.m_figureMax = Common.GetConvertedValueInt(unitNo, info.GetAttribute("FigureMax"), -1)
        Me.m_checkStatus = info.GetAttribute("checkStatus")
        Dim deleteDisable As String = info.GetAttribute("DeleteDisable")
        ' An empty attribute leaves figMain's setting as it is. CBool throws on text that is
        ' neither a Boolean literal nor a number.
        If Not String.IsNullOrEmpty(deleteDisable) Then
            figMain.DeleteDisable = CBool(deleteDisable)
        End If

        Dim orNotEnabled As String = info.GetAttribute("OrNotEnabled")
        If Not String.IsNullOrEmpty(orNotEnabled) Then
            figMain.OrNotEnabled = CBool(orNotEnabled)
        End If

        Dim lineArrowMode As String = info.GetAttribute("LineArrowMode")
        If Not String.IsNullOrEmpty(lineArrowMode) Then
            figMain.LineArrowMode = CBool(lineArrowMode)
        End If

        '要素の設定
        figMain.FigureMax = m_figureMax
        LoadFigureData(unitNo, m_figureNo)

        'モデルパラメータのセットアップ
        Dim smallInfo As XmlNodeInfo = info.Child("param")
        If smallInfo IsNot Nothing Then
            ' The table is created even when "param" has no children, but the menu then stays
            ' hidden. UserRank is copied here, and SetUserRank keeps it in step afterwards.
            m_dataTable = ParamDataTable.CreateParamDataTable(unitNo, smallInfo, paramDefine, "inputAssignment")
            m_dataTable.UserRank = Me.UserRank

        End If
        If smallInfo IsNot Nothing AndAlso smallInfo.ChildCount > 0 Then
            m_existModelParam = True
        Else
            m_existModelParam = False
        End If

        ' A unit-specific error text overrides the default warning.
        Dim strErr As String = info.GetAttribute("errorText")
        If String.IsNullOrEmpty(strErr) Then
            m_errorMessage = Common.GetText("WarningModel")
        Else
            m_errorMessage = Common.GetUnitText(unitNo, strErr)
        End If

        'フレームおよび表題の更新
        OnUpdate(UPDATE_TYPE.WindowState Or UPDATE_TYPE.Frame)

    End Sub
    ''' <summary>
    ''' The image window is lent to figMain only while this window has focus, and LostFocusProc
    ''' takes it back. OK, Cancel and Switch stay disabled until ClosingProc clears the flags with
    ''' 0.
    ''' </summary>
    Public Overrides Sub GotFocusProc()
        MyBase.GotFocusProc()

        'フレームおよび表題の更新
        OnUpdate(UPDATE_TYPE.WindowState Or UPDATE_TYPE.Frame)

        'イメージウィンドウのセットアップ
        figMain.ImageWindow = Me.ImageWindow
        'ボタン設定調整
        Me.ParentPage.SetOperationDisabled(OPERATION_BUTTON.OK Or OPERATION_BUTTON.Cancel Or OPERATION_BUTTON.Switch)
    End Sub
    Public Overrides Sub LostFocusProc()
        MyBase.LostFocusProc()

        'イメージウィンドウのクリア
        figMain.ImageWindow = Nothing
    End Sub
    Public Overrides Sub ClosingProc(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.ClosingProc(e)
        Me.ParentPage.SetOperationDisabled(0)
    End Sub
    Public Overrides Sub ValueUpdatedProc()
        MyBase.ValueUpdatedProc()

        'フレームおよび表題の更新
        OnUpdate(UPDATE_TYPE.WindowState Or UPDATE_TYPE.Frame)
    End Sub
    Public Overrides Sub SetUserRank(ByVal level As Integer)
        MyBase.SetUserRank(level)
        If m_dataTable IsNot Nothing Then
            m_dataTable.UserRank = level
        End If
    End Sub

    Public Overrides ReadOnly Property IsReadOnly() As Boolean
        Get
            ' The key is "figure" plus the number, so figure 3 gives "figure3" and an
            ' unconvertible number gives "figure-1".
            Return Me.ParentPage.EditableParameters.IsReadOnly(String.Format("figure{0}", m_figureNo))
        End Get
    End Property

    Private Sub OnUpdate(ByVal type As UPDATE_TYPE)
        If (type And UPDATE_TYPE.WindowState) <> 0 Then
            ' A visible top-level control always means Editing. Otherwise the state is Normal or
            ' Error depending on ExistModel.
            If Me.TopLevelControl IsNot Nothing AndAlso Me.TopLevelControl.Visible Then
                State = SettingState.Editing
            Else
                If ExistModel() Then
                    State = SettingState.Normal
                Else
                    State = SettingState.[Error]
                End If
            End If

            ' The error text depends only on ExistModel, so it also shows while editing.
            If Not ExistModel() Then
                lblMessage.Text = m_errorMessage
            Else
                lblMessage.Text = ""
            End If
        End If

        If (type And UPDATE_TYPE.Frame) <> 0 Then
            menuParam.Visible = m_existModelParam
            menuMain.Visible = m_existModelParam

            If m_existModelParam Then
                ' The extra 2 pixels are added in both branches. For example, figMain 200, menu 24
                ' and status 22 give a height of 248.
                Me.Height = figMain.Height + menuMain.Height + stsBottom.Height + 2
            Else
                Me.Height = figMain.Height + stsBottom.Height + 2
            End If

        End If

    End Sub


    Private Sub LoadFigureData(ByVal unitNo As Integer, ByVal figureNo As Integer)
        Dim data(0) As Integer
        Dim figure As Integer
        Dim res As Integer = FZ_FormBase.FZ_FormBase.GetUnitFigure(unitNo, figureNo, figure, data)
        ' On a nonzero result, figMain keeps whatever figure it already shows.
        If res <> 0 Then
            Return
        End If
        figMain.FigureKind = figure
        figMain.SetFigureData(data)

    End Sub

    Private Function ExistModel() As Boolean

        If String.IsNullOrEmpty(m_checkStatus) Then

        Else
            Dim num As Double = 0
            ' The check fails when the read returns nonzero or the value is negative. A value of 0
            ' still counts as present.
            Dim result As Integer = FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, m_checkStatus, num)
            If result <> 0 OrElse num < 0 Then
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs on FigureChanging. ExecuteActions runs whether or not the write succeeds, and on
    ''' failure figMain is reset to the stored figure before e.Result is set to False.
    ''' </summary>
    Private Sub figMain_FigureChanged(ByVal sender As Object, ByVal e As FZ_CustomControl.FigureChangingEventArgs) Handles figMain.FigureChanging
        ExecutePreActions()
        Dim res As Integer = FZ_FormBase.FZ_FormBase.SetUnitFigure(UnitNo, m_figureNo, e.FigureData)
        If res <> 0 Then
            VariableManager.MessageDialog.ShowMessageDialog(Me, _
                                                             Common.GetText("ErrorRegistModel"), _
                                                             Common.GetText("MsgboxTitle"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            LoadFigureData(UnitNo, m_figureNo)
            e.Result = False
        End If
        ExecuteActions()
        e.Handled = True
        OnUpdate(UPDATE_TYPE.WindowState Or UPDATE_TYPE.Frame)
    End Sub

    Private Sub figMain_FigureEndEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles figMain.FigureEndEdit
        FormClose()
    End Sub

    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuParam.Click
        ' menuParam is only visible when m_existModelParam is True, which implies that m_dataTable
        ' was created.
        Using fParam As New ParamListDialog(Me.m_dataTable)
            fParam.Text = Common.GetText("ColumnParam")
            fParam.ShowDialog(Me)
        End Using
        ' Only the state and message are refreshed, because parameter edits do not change the
        ' layout.
        OnUpdate(UPDATE_TYPE.WindowState)
    End Sub

    ''' <summary>
    ''' Uses the same height formula as the Frame branch of OnUpdate, so the window follows figMain
    ''' when it expands or collapses.
    ''' </summary>
    Private Sub figMain_ExpandChaned(ByVal sender As Object, ByVal e As System.EventArgs) Handles figMain.ExpandChaned
        If m_existModelParam Then
            Me.Height = figMain.Height + menuMain.Height + stsBottom.Height + 2
        Else
            Me.Height = figMain.Height + stsBottom.Height + 2
        End If
    End Sub
End Class
