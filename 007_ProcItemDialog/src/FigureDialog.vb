' Provides a modal dialog for editing one unit's figure, wrapping a FigureSetControl and a setup
' image view. LoadSettings must run first: it fixes the unit and multi number, passes the
' serializer and node path to DialogFactory.LoadPropertySetting, reads the unit's current figure
' kind and builds the action list from the ActionType, ActionIdent and ActionValue fields. When
' the user edits the figure, the edit is checked against the unit's figure and then the actions
' run. A failed check copies the unit's figure back into the control and shows an error.
' ShowSettingDialog shows the form and then resets the image to frozen display.
Imports AppFrameLib
Imports FZ_CustomControl
Imports FZ_FormBase
Imports ProcItemForm
Imports VariableManager

Public Class FigureDialog
    Inherits ProcItemForm.ProcItemForm
    Implements IProcItemDialog

    ''' <summary>
    ''' Multi number passed to Common.GetConvertedValueInt by the text setters; it stays -1 until
    ''' LoadSettings assigns it.
    ''' </summary>
    Private m_multiNo As Integer = -1
    '共通関数内で値格納
    Private m_actionType As String = ""
    Private m_actionIdent As String = ""
    Private m_actionValue As String = ""
    ''' <summary>
    ''' Nothing until LoadSettings builds it, so figFigureSetting_FigureChanged depends on
    ''' LoadSettings having run first.
    ''' </summary>
    Private m_actions As Action() = Nothing

#Region " プロパティ "
    Public Property FigureNo() As String
        Get
            Return figFigureSetting.DataIdentNum_Figure.ToString()
        End Get
        Set(ByVal Value As String)
            ' The text is converted with the current UnitNo and m_multiNo, so both need to be set
            ' before this setter is used; FigureKind, FigureMax and DisplaySubNo convert the same
            ' way.
            figFigureSetting.DataIdentNum_Figure = Common.GetConvertedValueInt(UnitNo, Value, m_multiNo)
        End Set
    End Property

    Public Property FigureKind() As String
        Get
            Return figFigureSetting.FigureKind.ToString()
        End Get
        Set(ByVal Value As String)
            figFigureSetting.FigureKind = Common.GetConvertedValueInt(UnitNo, Value, m_multiNo)
        End Set
    End Property

    Public Property FigureMax() As String
        Get
            Return figFigureSetting.FigureMax.ToString()
        End Get
        Set(ByVal Value As String)
            figFigureSetting.FigureMax = Common.GetConvertedValueInt(UnitNo, Value, m_multiNo)
        End Set
    End Property
    Public Property DisplaySubNo() As String
        Get
            Return imgSetupImage.subNo.ToString()
        End Get
        Set(ByVal Value As String)
            Dim intValue As Integer = Common.GetConvertedValueInt(UnitNo, Value, m_multiNo)
            imgSetupImage.subNo = intValue
            ' The handler is detached while the spin value is set, so valSubNo_ValueChanged does
            ' not run a second update and refresh; the single Refresh below redraws once.
            RemoveHandler valSubNo.ValueChanged, AddressOf valSubNo_ValueChanged
            valSubNo.Value = intValue
            AddHandler valSubNo.ValueChanged, AddressOf valSubNo_ValueChanged

            imgSetupImage.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Shadows the base unit number so that one assignment reaches the base form, the figure
    ''' control and the image view together.
    ''' </summary>
    Public Shadows Property UnitNo() As Integer
        Get
            Return MyBase.unitNo
        End Get
        Set(ByVal Value As Integer)
            MyBase.unitNo = Value
            figFigureSetting.UnitNo = Value
            imgSetupImage.unitNo = Value
        End Set
    End Property

    Public Property ThroughEnable() As Boolean
        Get
            Return pnlImageTool.Visible
        End Get
        Set(ByVal value As Boolean)
            pnlImageTool.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the form caption as the interface's Title.
    ''' </summary>
    Public Shadows Property Title() As String Implements IProcItemDialog.Title
        Get
            Return MyBase.Text
        End Get

        Set(ByVal Value As String)
            MyBase.Text = Value
        End Set
    End Property

    Public Property CircleMode() As Integer
        Get
            Return figFigureSetting.CircleMode
        End Get
        Set(ByVal Value As Integer)
            figFigureSetting.CircleMode = Value
        End Set
    End Property

    Public Property LineArrowMode() As Boolean
        Get
            Return figFigureSetting.LineArrowMode
        End Get
        Set(ByVal value As Boolean)
            figFigureSetting.LineArrowMode = value
        End Set
    End Property

    Public Property NotOnlyFigureEnabled() As Boolean
        Get
            Return figFigureSetting.NotOnlyFigureEnabled
        End Get
        Set(ByVal value As Boolean)
            figFigureSetting.NotOnlyFigureEnabled = value
        End Set
    End Property

    Public Property OrNotEnabled() As Boolean
        Get
            Return figFigureSetting.OrNotEnabled
        End Get
        Set(ByVal value As Boolean)
            figFigureSetting.OrNotEnabled = value
        End Set
    End Property

    Public Property DeleteDisable() As Boolean
        Get
            Return figFigureSetting.DeleteDisable
        End Get
        Set(ByVal value As Boolean)
            figFigureSetting.DeleteDisable = value
        End Set
    End Property

    Public Property ActionType() As String
        Get
            Return m_actionType
        End Get
        Set(ByVal value As String)
            m_actionType = value
        End Set
    End Property

    Public Property ActionIdent() As String
        Get
            Return m_actionIdent
        End Get
        Set(ByVal value As String)
            m_actionIdent = value
        End Set
    End Property

    Public Property ActionValue() As String
        Get
            Return m_actionValue
        End Get
        Set(ByVal value As String)
            m_actionValue = value
        End Set
    End Property

#End Region

#Region " イベント "
    ''' <summary>
    ''' Keeps the image view on the sub number chosen in the spin control and redraws it.
    ''' </summary>
    Private Sub valSubNo_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles valSubNo.ValueChanged
        imgSetupImage.subNo = CInt(valSubNo.Value)
        imgSetupImage.Refresh()

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub figFigureSetting_FigureChanged(ByVal sender As Object, ByVal e As EventArgs) Handles figFigureSetting.FigureChanged
        Dim result As Boolean
        result = CheckFigureRegister(CInt(FigureNo), figFigureSetting)

        For Each act As Action In m_actions
            ' Uses And rather than AndAlso, so every action still executes after an earlier
            ' failure; the result is False if the check or any action fails.
            result = result And act.ActionExecute()
        Next

        If result = False Then
            FZ_CustomControl.MessageDialog.Show(Me, AppFrameLib.MessageManager.GetText(Common.MSGIDENT, "MessageErrorFigureChange"), False)
        End If

    End Sub

    Private Sub btnChangeThrough_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChangeThrough.Click
        ' Toggles between live (through) and frozen image display; the button text follows the new
        ' state, DispThrough text while throughDisp is True and DispFreeze text otherwise.
        imgSetupImage.throughDisp = Not imgSetupImage.throughDisp
        If imgSetupImage.throughDisp = True Then
            btnChangeThrough.Text = AppFrameLib.MessageManager.GetText(Common.MSGIDENT, "DispThrough")
        Else
            btnChangeThrough.Text = AppFrameLib.MessageManager.GetText(Common.MSGIDENT, "DispFreeze")
        End If
    End Sub

#End Region

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        btnClose.Text = AppFrameLib.MessageManager.GetText(Common.MSGIDENT, "MenuClose")
        lblSubNo.Text = AppFrameLib.MessageManager.GetText(Common.MSGIDENT, "DisplaySubNo")
        btnChangeThrough.Text = AppFrameLib.MessageManager.GetText(Common.MSGIDENT, "DispFreeze")

    End Sub

    Public Sub LoadSettings(ByVal serializer As AppFrameLib.Serializer, ByVal nodePath As String, ByVal unitNo As Integer, ByVal dataIdent As String, ByVal multiNo As Integer) Implements IProcItemDialog.LoadSettings
        ' UnitNo and m_multiNo are set before the property load because the text setters convert
        ' values with them.
        Me.UnitNo = unitNo
        m_multiNo = multiNo

        DialogFactory.LoadPropertySetting(Me, serializer, nodePath)

        Dim figure(0) As Integer
        Dim kind As Integer
        ' Reads the kind the unit already holds for the loaded figure number and overrides any
        ' loaded FigureKind with it; the figure array filled here is not used afterwards.
        GetUnitFigure(figFigureSetting.DataIdentNum_Figure, kind, figure)
        figFigureSetting.FigureKind = kind

        '共通関数内で値格納
        m_actions = Action.CreateActionList(unitNo, m_actionType, m_actionIdent, m_actionValue)
    End Sub

    Public Function ShowSettingDialog(ByVal owner As IWin32Window) As DialogResult Implements IProcItemDialog.ShowSettingDialog
        Dim ans As DialogResult = Me.ShowDialog(owner)
        ' Resets to frozen display after the dialog closes, so the next showing starts in the same
        ' state and with the same button text that the constructor sets up.
        imgSetupImage.throughDisp = False
        btnChangeThrough.Text = AppFrameLib.MessageManager.GetText(Common.MSGIDENT, "DispFreeze")

        Return ans
    End Function

    ''' <summary>
    ''' Returns True only when the control's figure data matches the unit's figure for this number;
    ''' otherwise it copies the unit's kind and data back into the control and returns False.
    ''' </summary>
    Private Function CheckFigureRegister(ByVal figureNo As Integer, ByVal figsetTarget As FigureSetControl) As Boolean

        Dim allowRegister As Boolean = True

        Dim figureData As Integer() = New Integer(0) {}
		figsetTarget.GetFigureData(figureData)

		Dim unitFigure As Integer() = New Integer(0) {}
		Dim figureKind As Integer
		GetUnitFigure(figureNo, figureKind, unitFigure)

		' Only the low 16 bits of the first element count. The point counts are compared before
		' any data, and unequal counts reject the edit at once.
		Dim figureQuantity As Integer = figureData(0) And &HFFFF '図形点数
		Dim figureMax As Integer = unitFigure(0) And &HFFFF '登録可能な図形点数


		If figureQuantity = figureMax Then
			' The number of elements compared is figureMax / 4 rounded up. For example, figureMax
			' 5 gives Math.Ceiling(1.25) = 2, so elements 0 and 1 are compared, while figureMax 0
			' compares nothing and passes.
			Dim figureCount As Integer = CInt(Math.Ceiling(figureMax / 4))
			For i As Integer = 0 To figureCount - 1
				If figureData(i) <> unitFigure(i) Then
					allowRegister = False
					Exit For
				End If
			Next
		Else
			allowRegister = False
		End If

		If allowRegister = False Then
			' Restores the control to the unit's kind and data, so the display matches what the
			' unit holds after a rejected edit.
			figsetTarget.FigureKind = figureKind
			figsetTarget.SetFigureData(unitFigure)
		End If

		Return allowRegister

	End Function

End Class
