' Edits a two-dimensional point whose coordinates are held in two unit data items, named by the
' PositionX and PositionY attributes, through the stdMain control. LoadSetting stores the item
' names, applies the decimal digits and X/Y limits and loads the current values. LoadData copies
' unit values into the control while m_isSuspend is set, so the control's ValueChanged handler
' does not write them back. An optional auto button writes 1.0 to the item named by "auto" and
' reloads the point. The image window is attached only while the window has focus.
Imports VariableManager
Imports FZ_FormBase
Public Class PointWindow
    Inherits ToolWindow

    Private m_posX As String = ""
    Private m_posY As String = ""
    Private m_isSuspend As Boolean = False
    Private m_auto As String

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        btnAuto.Text = Common.GetText("AutoSet")
    End Sub

    Public Overloads Overrides Sub LoadSetting(ByVal unitNo As Integer, ByVal info As XmlNodeInfo, ByVal paramDefine As ParamDefinitionCollection)
        MyBase.LoadSetting(unitNo, info, paramDefine)

        m_posX = info.GetAttribute("PositionX")
        m_posY = info.GetAttribute("PositionY")

        ' -1 is passed as the fallback for the digit count and each limit.
        Me.stdMain.DecimalDigits = Common.GetConvertedValueInt(unitNo, info.GetAttribute("DecimalPlaces"), -1)
        Me.stdMain.MaxX = Common.GetConvertedValueDbl(unitNo, info.GetAttribute("MaxX"), -1)
        Me.stdMain.MinX = Common.GetConvertedValueDbl(unitNo, info.GetAttribute("MinX"), -1)
        Me.stdMain.MaxY = Common.GetConvertedValueDbl(unitNo, info.GetAttribute("MaxY"), -1)
        Me.stdMain.MinY = Common.GetConvertedValueDbl(unitNo, info.GetAttribute("MinY"), -1)

        m_auto = info.GetAttribute("auto")
        ' Without an "auto" item name the button stays disabled, so btnAuto_Click never writes to
        ' an empty item.
        If String.IsNullOrEmpty(m_auto) Then Me.btnAuto.Enabled = False

        LoadData()
    End Sub

    Private Sub LoadData()
        Me.m_isSuspend = True
        ' A coordinate that cannot be read shows as 0.0.
        Me.stdMain.PositionX = Me.GetUnitDataDouble(m_posX, 0.0#)
        Me.stdMain.PositionY = Me.GetUnitDataDouble(m_posY, 0.0#)
        Me.m_isSuspend = False
    End Sub

    Public Overrides Sub GotFocusProc()
        MyBase.GotFocusProc()
        Me.LoadData()
        ' Values are reloaded on focus so changes made elsewhere appear before the control is
        ' bound to the image window.
        Me.stdMain.ImageWindow = Me.ImageWindow
    End Sub

    Public Overrides Sub LostFocusProc()
        MyBase.LostFocusProc()
        ' Detaching on focus loss keeps only the focused window linked to the image window.
        Me.stdMain.ImageWindow = Nothing
    End Sub

    Public Overrides Sub ValueUpdatedProc()
        MyBase.ValueUpdatedProc()
        Me.LoadData()
    End Sub

    Public Overrides ReadOnly Property IsReadOnly() As Boolean
        Get
            Dim res As Boolean = Me.ParentPage.EditableParameters.IsReadOnly(Me.m_posX)
            ' The point is read-only when either coordinate is read-only.
            res = res Or Me.ParentPage.EditableParameters.IsReadOnly(Me.m_posY)
            Return res
        End Get
    End Property

    Private Sub stdMain_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stdMain.ValueChanged
        ' Ignores the changes raised while LoadData fills the control.
        If Me.m_isSuspend Then Return

        ' Both coordinates are written on every change, even when only one of them moved.
        FZ_FormBase.FZ_FormBase.SetUnitData(Me.UnitNo, Me.m_posX, Me.stdMain.PositionX)
        FZ_FormBase.FZ_FormBase.SetUnitData(Me.UnitNo, Me.m_posY, Me.stdMain.PositionY)
    End Sub

    Private Sub btnAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuto.Click
        If Me.m_isSuspend Then Return
        FZ_FormBase.FZ_FormBase.SetUnitData(Me.UnitNo, Me.m_auto, 1.0#)

        ' Reload so the control shows the position computed after the auto request.
        Me.LoadData()
    End Sub
End Class
