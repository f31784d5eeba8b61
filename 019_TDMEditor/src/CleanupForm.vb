' A modal confirmation dialog that shows a message and, in a collapsible detail area, a tree of
' units, each listing its mismatched variable names. The shared functions build the form, run it
' with ShowDialog and return the DialogResult that a button handler set before closing. The
' constructor fills the tree. In two-button mode it also moves the buttons and makes No the Escape
' button. The expand button flips m_expand through SetExpandState, which also resizes the form.
Imports System.Windows
Imports System.Windows.Forms.VisualStyles

Public Class CleanupForm
    ''サイズ変更のつかみハンドルを描画するために必要
    Private m_expand As Boolean = False
    Private m_sizeGripRenderer As VisualStyleRenderer = Nothing

#Region "公開シェア関数"
    Public Shared Function ShowYesNoDialog(ByVal owner As IWin32Window, _
                                            ByVal info As Model.VariableMissmatchInfo, _
                                            ByVal message As String) As DialogResult
        Dim dr As DialogResult = DialogResult.No
        ' Using disposes the form after ShowDialog returns, because closing a modal form hides it
        ' but does not dispose it.
        Using dialog As New CleanupForm(message, info, False)
            dr = dialog.ShowDialog(owner)
        End Using
        Return dr
    End Function
    Public Shared Function ShowYesNoCancelDialog(ByVal owner As IWin32Window, _
                                            ByVal info As Model.VariableMissmatchInfo, _
                                            ByVal message As String) As DialogResult
        Dim dr As DialogResult = DialogResult.Cancel
        Using dialog As New CleanupForm(message, info, True)
            dr = dialog.ShowDialog(owner)
        End Using
        Return dr
    End Function
#End Region

    Private Sub New(ByVal message As String, ByVal info As Model.VariableMissmatchInfo, useCancel As Boolean)

        ' The controls must exist before anything below sets their text, position or visibility.
        ' The form starts collapsed.
        Me.InitializeComponent()
        Me.SetExpandState(False)
        Me.SetMessageText()

        Me.lblMessage.Text = message

        ' Units and UnitNames are read as parallel arrays: index i of each describes the same
        ' unit, so UnitNames needs at least as many entries as Units. A unit with an empty
        ' mismatch list still gets a node, just with no children.
        Dim unitList() As Integer = info.Units
        Dim unitNameList() As String = info.UnitNames
        Dim deleteList() As String
        For i As Integer = 0 To unitList.Length - 1
            Dim nodeUnit As New TreeNode(unitNameList(i))
            deleteList = info.GetMissmatchVarList(unitList(i))
            For Each var As String In deleteList
                nodeUnit.Nodes.Add(var)
            Next
            Me.treeDeletedVariables.Nodes.Add(nodeUnit)
        Next

        Me.btnCancel.Visible = useCancel
        ' With two buttons, Yes takes No's slot and No takes Cancel's (Yes moves from x 192 to
        ' 280, No from 280 to 368), so the pair stays right-aligned, and Escape presses No.
        If Not useCancel Then
            btnYes.Location = btnNo.Location
            btnNo.Location = btnCancel.Location
            Me.CancelButton = btnNo
        End If
    End Sub

    Private Sub SetMessageText()
        Me.Text = MessageMgr.GetText("FlowWarnTitle")

        Me.lblDetail.Text = MessageMgr.GetText("lblShowDetail")
        Me.btnYes.Text = MessageMgr.GetText("MenuYes")
        Me.btnNo.Text = MessageMgr.GetText("MenuNo")
        Me.btnCancel.Text = MessageMgr.GetText("MenuCancel")
    End Sub

    ''' <summary>
    ''' 詳細表示の開閉状態を管理する。
    ''' </summary>
    ''' <param name="expand">詳細表示を開く場合はTrue</param>
    Private Sub SetExpandState(ByVal expand As Boolean)
        ' Expanded uses image 0, shows the tree and sets height 318. Collapsed uses image 1, hides
        ' the tree and sets height 150, so opening adds 168 pixels for the tree.
        Me.m_expand = expand
        If Me.m_expand Then
            Me.btnExpand.ImageIndex = 0
            Me.treeDeletedVariables.Visible = True
            Me.Height = 318
        Else
            Me.btnExpand.ImageIndex = 1
            Me.treeDeletedVariables.Visible = False
            Me.Height = 150
        End If
    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        ' btnYes has no designer DialogResult. btnNo's designer value Cancel is replaced in its
        ' handler, so Escape, which clicks btnNo when there is no Cancel button, returns No.
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        ' On a modal form, setting DialogResult ends ShowDialog with that value, so the shared
        ' function that opened the dialog returns No.
        Me.DialogResult = System.Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpand.Click
        Me.SetExpandState(Not Me.m_expand)
    End Sub

    Private Sub CleanupForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus starts on No, so the button a key press lands on when the dialog opens is No
        ' rather than Yes.
        Me.btnNo.Focus()
    End Sub
End Class
