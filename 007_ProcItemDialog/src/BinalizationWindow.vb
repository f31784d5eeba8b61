' Edits the upper and lower gray levels of a binarization unit, plus optional colour inversion and
' an automatic setting. LoadSetting reads from the XML node which unit-data identifiers to use.
' ReloadValues then copies the stored values into the controls while m_isSuspend blocks the change
' handlers. Each user change writes one identifier back with SetUnitData and calls ImageUpdate.
' The auto button and the checkbox also reload, so the controls show what the unit now holds.
Imports ProcItemTypeDefine
Public Class BinalizationWindow

    ''' <summary>
    ''' These are unit-data identifiers taken from node attributes; an empty colour-invert or auto
    ''' identifier leaves its control disabled.
    ''' </summary>
    Private m_ident_upp As String = ""
    Private m_ident_low As String = ""
    Private m_ident_colorInvert As String = ""
    Private m_auto As String = ""

    ''' <summary>
    ''' True while ReloadValues pushes stored values into the controls, so the handlers below do not
    ''' write them back or redraw the image.
    ''' </summary>
    Private m_isSuspend As Boolean = False

    Public Sub New()
        InitializeComponent()
        btnAuto.Text = Common.GetText("AutoSet")
        chkColorInvert.Text = Common.GetText("Areainv")
    End Sub

    Public Overrides Sub LoadSetting(ByVal unitNo As Integer, ByVal info As VariableManager.XmlNodeInfo, ByVal paramDefine As VariableManager.ParamDefinitionCollection)
        MyBase.LoadSetting(unitNo, info, paramDefine)
        ' -1 is passed as the fallback for the converted MaxLevel.
        GrayExtractControl1.MaxLevel = Common.GetConvertedValueInt(unitNo, info.GetAttribute("MaxLevel"), -1)

        m_ident_upp = info.GetAttribute("UppValue")
        m_ident_low = info.GetAttribute("LowValue")
        m_ident_colorInvert = info.GetAttribute("colorInvert")
        If String.IsNullOrEmpty(m_ident_colorInvert) Then
            chkColorInvert.Enabled = False
        End If
        m_auto = info.GetAttribute("auto")
        If String.IsNullOrEmpty(m_auto) Then
            btnAuto.Enabled = False
        End If

        ReloadValues()
    End Sub
    Private Sub ReloadValues()
        ' サスペンド開始
        m_isSuspend = True
        ' The checkbox is refreshed only when an identifier exists.
        If Not String.IsNullOrEmpty(m_ident_colorInvert) Then
            chkColorInvert.Checked = GetUnitDataBool(m_ident_colorInvert, False)
        End If
        GrayExtractControl1.UppValue = GetUnitDataDouble(m_ident_upp, 0.0R)
        GrayExtractControl1.LowValue = GetUnitDataDouble(m_ident_low, 0.0R)
        ' サスペンド終了
        m_isSuspend = False
    End Sub

    Public Overrides Sub GotFocusProc()
        MyBase.GotFocusProc()
        ReloadValues()
    End Sub

    Public Overrides Sub LostFocusProc()
        MyBase.LostFocusProc()
    End Sub

    Public Overrides Sub ValueUpdatedProc()
        MyBase.ValueUpdatedProc()
        ReloadValues()
    End Sub

    Public Overrides ReadOnly Property IsReadOnly() As Boolean
        Get
            ' The window counts as read-only when any one of the three identifiers is read-only.
            Dim readOnlyState As Boolean = ParentPage.EditableParameters.IsReadOnly(m_ident_upp)
            readOnlyState = readOnlyState Or ParentPage.EditableParameters.IsReadOnly(m_ident_low)
            readOnlyState = readOnlyState Or ParentPage.EditableParameters.IsReadOnly(m_ident_colorInvert)
            Return readOnlyState
        End Get
    End Property

    Private Sub GrayExtractControl1_ValueChangedLow(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrayExtractControl1.ValueChangedLow
        If m_isSuspend Then Exit Sub
        FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, m_ident_low, GrayExtractControl1.LowValue)
        ImageUpdate()
    End Sub

    Private Sub GrayExtractControl1_ValueChangedUpp(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrayExtractControl1.ValueChangedUpp
        If m_isSuspend Then Exit Sub
        FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, m_ident_upp, GrayExtractControl1.UppValue)
        ImageUpdate()
    End Sub

    Private Sub btnAuto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAuto.Click
        If m_isSuspend Then Exit Sub
        ' Writing 1.0 to the auto identifier triggers the automatic setting, and ReloadValues then
        ' reads back the upper and lower values before the image is redrawn.
        FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, m_auto, 1.0R)
        ReloadValues()
        ImageUpdate()
    End Sub

    Private Sub chkColorInvert_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkColorInvert.CheckedChanged
        If m_isSuspend Then Exit Sub
        ' The setting is stored as 1.0 or 0.0, which ReloadValues reads back as a Boolean.
        If chkColorInvert.Checked Then
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, m_ident_colorInvert, 1.0R)
        Else
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, m_ident_colorInvert, 0.0R)
        End If
        ReloadValues()
        ImageUpdate()
    End Sub
End Class ' BinalizationWindow
