''' <summary>
''' Modal chooser for the kind of display to add. The constructor labels each list item and button
''' with text from the parent form's GetText, and OK passes the focused item's text back through
''' parentForm.displayType.
''' </summary>
Public Class SelectDisplay
  Inherits FZ_FormBase.FZ_FormBase

  Private parentForm As NormalForm

  Public Sub New(ByRef form As NormalForm)

    ' この呼び出しは、Windows フォーム デザイナで必要です。
    InitializeComponent()

    ' InitializeComponent() 呼び出しの後で初期化を追加
    Me.parentForm = form
    ' Items are addressed by position, so the designer list must hold at least 14 items in this
    ' order.
    Me.listType.Items.Item(0).Text = parentForm.GetText("RectangleDisp")
    Me.listType.Items.Item(1).Text = parentForm.GetText("LineDisp")
    Me.listType.Items.Item(2).Text = parentForm.GetText("CircumDisp")
    Me.listType.Items.Item(3).Text = parentForm.GetText("EllipseDisp")
    Me.listType.Items.Item(4).Text = parentForm.GetText("ArcDisp")
    Me.listType.Items.Item(5).Text = parentForm.GetText("CursorDisp")

    Me.listType.Items.Item(6).Text = parentForm.GetText("OpTextDisp")
    Me.listType.Items.Item(7).Text = parentForm.GetText("MessureDisp")
    Me.listType.Items.Item(8).Text = parentForm.GetText("ProcItemDisp")
    Me.listType.Items.Item(9).Text = parentForm.GetText("TextDisp")
    Me.listType.Items.Item(10).Text = parentForm.GetText("TimeDisp")
    Me.listType.Items.Item(11).Text = parentForm.GetText("CrossLineDisp")


    Me.Text = parentForm.GetText("DispSelect")
    Me.btnOK.Text = parentForm.GetText("OK")
    Me.btnCancel.Text = parentForm.GetText("Cancel")

    Me.listType.Items.Item(12).Text = parentForm.GetText("UnitString")
    Me.listType.Items.Item(13).Text = parentForm.GetText("ProcUnitDisp")
  End Sub

  Private Sub SelectDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    Me.listType.Focus()
    ' Focusing and selecting the first item gives OK a FocusedItem even when the user never clicks
    ' the list.
    Me.listType.Items(0).Focused = True
    Me.listType.Items(0).Selected = True
  End Sub

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Try
      ' displayType and DialogResult are set only while the list has focus; otherwise the form
      ' closes with DialogResult left as it was.
      If Me.listType.Focused Then
        If Me.listType.FocusedItem.Index >= 0 Then
          ' displayType receives the shown text as returned by GetText, not the item index.
          parentForm.displayType = Me.listType.FocusedItem.Text
          Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
          Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
      End If
      Me.Close()

    Catch ex As Exception

    End Try
  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

End Class
