' A results dialog that shows active-learning messages and history graphs, taking every caption
' and data value from the NormalForm passed to its constructor. Loading translates the control
' texts, copies the stored message into the text box and fills the histogram-type list. The two
' history radio buttons redraw PictureBox1 through Graph.DrawHistory, reading the stored history
' data.
Imports System.Drawing.Bitmap
Imports System.Drawing.Graphics
Imports System.Drawing.Color
Imports System.Drawing.Brushes
Imports System.Drawing.Pen
Imports System.Drawing.Drawing2D

Imports DnnClassify_UI.NormalForm

Public Class EvalResultForm
    ''' <summary>
    ''' Set once in the constructor. Load, setMessage and the radio handlers all read texts and unit
    ''' data through it, so the form cannot work without one.
    ''' </summary>
    Dim normForm As NormalForm
    Public Sub New(ByRef form As NormalForm)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        normForm = form
    End Sub

    Private Sub EvalResultForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setMessage()
        rdoScoreHistgram.Checked = True

        Dim loadResult As Integer = normForm.UnitDataN("activeLearnLoadResult")

        Dim msg As String = vbCrLf
        ' The stored message uses "|" as its line separator, and replacing it with CRLF shows each
        ' segment on its own line.
        TextBoxMessage.Text = normForm.UnitDataS("activeLearnMessage").Replace("|", msg)

        cmbHistType.Items.Add(normForm.GetText("histgramType0"))
        cmbHistType.Items.Add(normForm.GetText("histgramType1"))
        cmbHistType.SelectedIndex = 0

    End Sub

    Private Sub btnCansel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' On a form shown with ShowDialog, setting DialogResult closes it and returns Cancel to
        ' the caller.
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoScoreHistgram.CheckedChanged
        If rdoScoreHistgram.Checked Then
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoLearnHistory.CheckedChanged
        If rdoLearnHistory.Checked Then
            ' Both history graphs draw without reading the histogram type, so the type list is
            ' disabled while one of them is shown.
            cmbHistType.Enabled = False
            ' No ActiveLearnProc is passed, so DrawHistory reads the series from NormalForm unit
            ' data. Type 0 selects the false-positive history and type 1 selects the accuracy
            ' history.
            DrawHistory(Me.PictureBox1, normForm, 0)
        End If
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoLearnHistory2.CheckedChanged
        If rdoLearnHistory2.Checked Then
            cmbHistType.Enabled = False
            DrawHistory(Me.PictureBox1, normForm, 1)
        End If
    End Sub

    Private Sub cmbHistType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHistType.SelectedIndexChanged
    End Sub

    Private Sub setMessage()
        Me.Text = normForm.GetText("EvalResultForm")
        rdoScoreHistgram.Text = normForm.GetText("rdoScoreHistgram")
        rdoLearnHistory.Text = normForm.GetText("rdoLearnHistory")
        rdoLearnHistory2.Text = normForm.GetText("rdoLearnHistory2")
        btnClose.Text = normForm.GetText("btnClose")
    End Sub
End Class
