' Embeds two sub-pages in the measurement panel and ties one integer setting to the edit toggle,
' the panel's enabled state, the parent dialog's close button and the scene data item "POSCOMP&&".
' Writing PosCompSetting refreshes the controls and then stores the value, and flipping the toggle
' writes back through the same property. The load handler creates both sub-pages and wires their
' next and return buttons, which swap the pages and lock the toggle while page two is shown.
Imports FHV7AI_Common
Imports FZ_CustomControl

Public Class StandardImage_Advanced
    Inherits FHV7AI_Common.UserControlCommon

    Public Delegate Sub CustomEventEventHandler(ByVal sender As Object, e As CustomEventArgs)

    Public Event CustomEvent As CustomEventEventHandler


    Private figure As New FigureList()
    Private _posCompSetting As Integer
    Private unPosMeas As Integer = CommonFunctions.GetUnitNoFromLabel("POSMEAS")
    Private stdFilePath As String = CommonFunctions.GetFirstFilePath(PathResolver.GetPath("STD"))

    Public Property PosCompSetting As Integer
        Get
            Return _posCompSetting
        End Get
        Set(value As Integer)
            _posCompSetting = value
            Call UpdateCheckBoxState()
            FZ_FormBase.FZ_FormBase.SetSceneData("POSCOMP&&", _posCompSetting)
        End Set
    End Property

    Private Sub UpdateCheckBoxState()
        ' Only the value 1 checks the toggle, which also enables the panel and disables the
        ' dialog's close button; 0, or a value such as 2, leaves the toggle unchecked.
        Me.tglEdit.Checked = _posCompSetting = 1
        Me.pnlMeasurementArea.Enabled = tglEdit.Checked
        CType(Me.TopLevelControl, NDialog).btnCloseEnabled = Not tglEdit.Checked
    End Sub

    Private Sub chkEdit_CheckedChanged(sender As Object, e As EventArgs) Handles tglEdit.CheckedChanged
        ' Setting Checked inside UpdateCheckBoxState raises this handler again; when the toggle
        ' already matches the setting it returns at once, so the property setter is not
        ' re-entered.
        If tglEdit.Checked = (_posCompSetting = 1) Then Return
        PosCompSetting = If(tglEdit.Checked, 1, 0)
    End Sub

    Friend m_Advanced_Sub1 As StandardImage_Advanced_Sub1
    Friend m_Advanced_Sub2 As StandardImage_Advanced_Sub2

    Private Sub StandardImage_Advanced_Load(sender As Object, e As EventArgs) Handles Me.Load
        m_Advanced_Sub1 = New StandardImage_Advanced_Sub1
        m_Advanced_Sub2 = New StandardImage_Advanced_Sub2

        Me.pnlMeasurementArea.Controls.Add(m_Advanced_Sub1)
        m_Advanced_Sub1.Dock = DockStyle.Fill
        m_Advanced_Sub1.Theme = Theme
        AddHandler m_Advanced_Sub1.NextButton.Click, AddressOf NextButton_Click

        Me.pnlMeasurementArea.Controls.Add(m_Advanced_Sub2)
        m_Advanced_Sub2.Dock = DockStyle.Fill
        m_Advanced_Sub2.Theme = Theme
        AddHandler m_Advanced_Sub2.ReturnButton.Click, AddressOf ReturnButton_Click
    End Sub

    Private Sub NextButton_Click(sender As Object, e As EventArgs)
        m_Advanced_Sub2.ShowPage()
        tglEdit.Enabled = False
    End Sub

    Private Sub ReturnButton_Click(sender As Object, e As EventArgs)
        m_Advanced_Sub2.ClosePage()
        m_Advanced_Sub1.ShowPage()
        tglEdit.Enabled = True
    End Sub


End Class
