' Lets the user turn a line brightness display on an image window on or off and pick a position,
' and writes that state into the parent form's unit data. InitControl must run first, because it
' stores the form and window the other methods use and zeroes all five unit data entries. DataLoad
' then records the window size, while the visibility and checkbox handlers keep dispLineBright in
' step with the controls and the position handler keeps lineBrightX and lineBrightY in step.
Imports FZ_CustomControl
Imports ProcItemForm


Public Class LineBrightControl
    Dim imgWnd As FZ_CustomControl.SetupImageWindow = Nothing

    Dim parentForm As ProcItemForm.ProcItemForm = Nothing

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub InitControl(ByRef parentForm As ProcItemForm.ProcItemForm, ByRef window As FZ_CustomControl.SetupImageWindow)

        Me.parentForm = parentForm

        Me.BackColor = Color.FromArgb(230, 230, 225)

        imgWnd = window

        Me.grpLineBright.TitleText = Me.parentForm.GetText("LineBright")
        Me.chkLineBright.Text = Me.parentForm.GetText("DispLineBright")

        Me.parentForm.UnitDataN("dispLineBright") = 0
        Me.parentForm.UnitDataN("lineBrightX") = 0
        Me.parentForm.UnitDataN("lineBrightY") = 0
        Me.parentForm.UnitDataN("windowWidth") = 0
        Me.parentForm.UnitDataN("windowHeight") = 0
    End Sub

    Public Sub DataLoad(ByVal cameraNo As Integer)

        Me.parentForm.UnitDataN("windowWidth") = imgWnd.Width
        Me.parentForm.UnitDataN("windowHeight") = imgWnd.Height

    End Sub

    Public Sub VisibleChanged(ByVal isVisible As Boolean)
        'VisibleChanged=True 且つ 画面表示有効の時 1セット
        If isVisible And Me.stdPosition.Enabled Then
            Me.parentForm.UnitDataN("dispLineBright") = 1
        Else
            Me.parentForm.UnitDataN("dispLineBright") = 0
        End If
    End Sub
    '作業表示チェックボックス
    Private Sub chkLineBright_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLineBright.CheckStateChanged
        Me.stdPosition.Enabled = (Me.chkLineBright.Checked)

        If Me.stdPosition.Enabled Then
            Me.parentForm.UnitDataN("dispLineBright") = 1
            ' stdPosition holds the image window only while it is enabled, and the window is
            ' cleared to Nothing when it is disabled.
            Me.stdPosition.ImageWindow = imgWnd
        Else
            Me.parentForm.UnitDataN("dispLineBright") = 0
            Me.stdPosition.ImageWindow = Nothing
        End If
    End Sub
    'コントロールパラメータ設定変更時
    Private Sub stdPosition_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles stdPosition.ValueChanged
        ' Each change copies both coordinates, so unit data always holds the latest pair.
        Me.parentForm.UnitDataN("lineBrightX") = Me.stdPosition.PositionX
        Me.parentForm.UnitDataN("lineBrightY") = Me.stdPosition.PositionY
    End Sub

End Class
