' Shows a dialog for picking whether an item is editable and returns the choice through
' DialogResult. The constructor stores the previous state, and Load uses it to preselect one of
' the two radio buttons. Load also fills in all captions from the "FZ-MacroUISupport" text data.
' OK yields DialogResult.OK when Editable is checked and Retry otherwise, and Cancel yields
' Cancel, so the caller reads all three outcomes from ShowDialog.
Imports FZ_FormBase.FZ_FormBase

Public Class SetEditableState
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Private ParentProcItem As FZ_PanDAForm.FZ_PanDAForm = Nothing
    Private _unitNo As Integer = 0
    
    Private retVal As Integer = 0
    Private _preEditableState As Boolean = False

    Public Sub New(ByVal ParentForm As FZ_PanDAForm.FZ_PanDAForm, ByVal unitNo As Integer, ByVal EditableState As Boolean)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        Me.InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        ParentProcItem = ParentForm
        _unitNo = unitNo
        ' Stored here because the radio buttons are set in Load, after construction.
        _preEditableState = EditableState

    End Sub
    Private Sub SetEditableState_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '前回の状態を画面に表示
        If _preEditableState = True Then
            rdoEditable.Checked = True
            rdonotEditable.Checked = False
        Else
            rdoEditable.Checked = False
            rdonotEditable.Checked = True
        End If

        Dim ptr As IntPtr
        ' The handle stays open for every GetText lookup below and is released by CloseTextData,
        ' so any new caption lookups must come before that call.
        ptr = OpenTextData("FZ-MacroUISupport", 0)
        btnOK.Text = GetText(ptr, "MenuOK")
        btnCancel.Text = FZ_FormBase.FZ_FormBase.GetText(ptr, "MenuCancel")
        GroupBox1.Text = FZ_FormBase.FZ_FormBase.GetText(ptr, "EditableSetting")
        rdoEditable.Text = FZ_FormBase.FZ_FormBase.GetText(ptr, "allEditable")
        rdonotEditable.Text = FZ_FormBase.FZ_FormBase.GetText(ptr, "allUnEditable")
        Me.Text = FZ_FormBase.FZ_FormBase.GetText(ptr, "EditEditableState")
        CloseTextData(ptr)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If rdoEditable.Checked = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        ElseIf rdoEditable.Checked = False Then
            Me.DialogResult = Windows.Forms.DialogResult.Retry
        End If
        Me.Close()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
