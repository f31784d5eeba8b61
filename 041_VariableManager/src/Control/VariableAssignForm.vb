Namespace Control

    ''' <summary>The variable-assign dialog as the callers hold it.</summary>
    Public Interface IVariableAssign
        Inherits IDisposable
        ''' <summary>
        ''' VariableAssignForm implements this through a private method that forwards to
        ''' Form.ShowDialog, so a caller holding only the interface still gets the modal result.
        ''' </summary>
        Function ShowDialog(ByVal owner As IWin32Window) As DialogResult
        ''' <summary>The scoped variable text chosen; "" removes the assignment.</summary>
        ReadOnly Property AssignedVariable() As String
    End Interface

    ''' <summary>Makes the variable-assign dialog (also found by name through reflection).</summary>
    Public Class VariableFormFactory
        ''' <summary>
        ''' Always builds the plain VariableAssignForm, so every variable of the matching scopes is
        ''' offered; value is the current assignment, which the dialog preselects.
        ''' </summary>
        Public Shared Function CreateVariableAssignForm(ByVal value As String, ByVal scopeFilter As String) As IVariableAssign
            Return New VariableAssignForm(value, scopeFilter)
        End Function
    End Class

    ''' <summary>
    ''' Lists the defined variables of the scopes that scopeFilter matches ("*", "SC*", "SY*"),
    ''' the first row removing the assignment, and returns the one chosen with the element typed.
    ''' </summary>
    Public Class VariableAssignForm
        Inherits Form
        Implements IVariableAssign

        ''' <summary>
        ''' Row 0 is the untagged "(none)" row; every other row carries its Variable in Tag.
        ''' </summary>
        Private WithEvents lstVariable As ListView
        Private WithEvents txtElement As TextBox
        Private lblElement As Label
        Private lblAssign As Label
        Private tsButtons As ToolStrip
        Private WithEvents btnOk As ToolStripButton
        Private WithEvents btnCancel As ToolStripButton
        ''' <summary>
        ''' Nothing means no assignment, and then AssignedVariable returns "".
        ''' </summary>
        Private m_selected As Variable = Nothing

        Public Sub New(ByVal assignedVariable As String, ByVal scopeFilter As String)
            InitializeComponent()
            ' Any exception while parsing the text or reading its element leaves no variable
            ' selected, so the dialog opens on no assignment.
            Try
                m_selected = Variable.Parse(assignedVariable)
                txtElement.Text = m_selected.Type.GetVarElemTextFromIdent(assignedVariable)
            Catch ex As Exception
                m_selected = Nothing
            End Try

            ' This row has no Tag, so choosing it sets m_selected to Nothing through the TryCast
            ' in the selection handler.
            lstVariable.Items.Add(New ListViewItem("(none)"))
            For Each api As IVariableAPI In New IVariableAPI() {New SceneVariableAPI(), New SystemVariableAPI()}
                ' Like matches the scope pattern: with "*" both APIs are read, with "SC*" only an
                ' API whose ScopeIdent begins with SC.
                If Not (api.ScopeIdent Like scopeFilter) Then Continue For
                For Each var As Variable In New VariableManager(api).Variables
                    ' Overridable filter; FigureAssignForm keeps only array variables here.
                    If Not IsListed(var) Then Continue For
                    ' Sub-items follow the four columns made in InitializeComponent: Variable,
                    ' Scope, Type, Comment.
                    Dim item As New ListViewItem(New String() {var.ScopedIdentWithSize, var.ScopeDisplayName, var.Type.DisplayName, var.Comment})
                    item.Tag = var
                    lstVariable.Items.Add(item)
                    ' The case-insensitive match preselects the current variable. With no match no
                    ' row is selected, but m_selected keeps the parsed variable, so its assignment
                    ' is still returned.
                    If m_selected IsNot Nothing AndAlso String.Compare(var.ScopedIdent, m_selected.ScopedIdent, True) = 0 Then
                        item.Selected = True
                    End If
                Next
            Next
            ' Shows the starting assignment text before any selection or element edit happens.
            UpdateAssignText()
        End Sub

        ''' <summary>Whether the dialog offers the variable.</summary>
        Protected Overridable Function IsListed(ByVal var As Variable) As Boolean
            ' The base dialog offers every variable of the scanned scopes.
            Return True
        End Function

        Public ReadOnly Property AssignedVariable() As String Implements IVariableAssign.AssignedVariable
            Get
                ' "" tells the caller to remove the assignment.
                If m_selected Is Nothing Then Return ""
                ' The trimmed element text is joined to the variable by ScopedDataText, so
                ' surrounding spaces never reach the result.
                Return m_selected.ScopedDataText(txtElement.Text.Trim())
            End Get
        End Property

        Public Property ToolStripImageSize() As Size
            Get
                Return tsButtons.ImageScalingSize
            End Get
            Set(ByVal value As Size)
                tsButtons.ImageScalingSize = value
            End Set
        End Property

        Private Function ShowAssignDialog(ByVal owner As IWin32Window) As DialogResult Implements IVariableAssign.ShowDialog
            ' Me.ShowDialog is the Form method, not this one, because the interface member is
            ' implemented under a different name.
            Return Me.ShowDialog(owner)
        End Function

        Private Sub UpdateAssignText()
            ' Shows the same text that AssignedVariable returns, or "(none)" when nothing is
            ' chosen.
            lblAssign.Text = "= " & If(m_selected Is Nothing, "(none)", AssignedVariable)
        End Sub

        Private Sub lstVariable_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstVariable.SelectedIndexChanged
            ' When the selection is cleared the previous choice is kept, because the handler
            ' returns before m_selected changes.
            If lstVariable.SelectedItems.Count = 0 Then Return
            ' TryCast gives Nothing for the untagged "(none)" row.
            m_selected = TryCast(lstVariable.SelectedItems(0).Tag, Variable)
            UpdateAssignText()
        End Sub

        Private Sub lstVariable_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstVariable.DoubleClick
            ' A double-click accepts the row it selected, just as OK does.
            btnOk_Click(sender, e)
        End Sub

        Private Sub txtElement_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtElement.TextChanged
            UpdateAssignText()
        End Sub

        Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End Sub

        Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Sub

        Private Sub InitializeComponent()
            lstVariable = New ListView()
            txtElement = New TextBox()
            lblElement = New Label()
            lblAssign = New Label()
            tsButtons = New ToolStrip()
            btnOk = New ToolStripButton("OK")
            btnCancel = New ToolStripButton("Cancel")
            Dim pnlBottom As New Panel()
            Me.SuspendLayout()
            lstVariable.View = View.Details
            lstVariable.FullRowSelect = True
            lstVariable.HideSelection = False
            lstVariable.MultiSelect = False
            lstVariable.Dock = DockStyle.Fill
            lstVariable.Columns.Add("Variable", 160)
            lstVariable.Columns.Add("Scope", 70)
            lstVariable.Columns.Add("Type", 70)
            lstVariable.Columns.Add("Comment", 200)
            pnlBottom.Dock = DockStyle.Bottom
            pnlBottom.Height = 30
            lblElement.Text = "Element"
            lblElement.SetBounds(6, 7, 60, 18)
            txtElement.SetBounds(70, 4, 80, 20)
            lblAssign.SetBounds(160, 7, 340, 18)
            lblAssign.UseMnemonic = False
            pnlBottom.Controls.AddRange(New System.Windows.Forms.Control() {lblElement, txtElement, lblAssign})
            tsButtons.Dock = DockStyle.Bottom
            tsButtons.GripStyle = ToolStripGripStyle.Hidden
            btnOk.DisplayStyle = ToolStripItemDisplayStyle.Text
            btnCancel.DisplayStyle = ToolStripItemDisplayStyle.Text
            tsButtons.Items.AddRange(New ToolStripItem() {btnOk, btnCancel})
            Me.Controls.Add(lstVariable)
            Me.Controls.Add(pnlBottom)
            Me.Controls.Add(tsButtons)
            Me.ClientSize = New Size(520, 320)
            Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
            Me.StartPosition = FormStartPosition.CenterParent
            Me.ShowInTaskbar = False
            Me.Text = "Variable"
            Me.ResumeLayout(False)
        End Sub

    End Class

    ''' <summary>The assign dialog of a figure parameter: it offers the array variables, which hold figures.</summary>
    Public Class FigureAssignForm
        Inherits VariableAssignForm

        Public Sub New(ByVal assignedVariable As String, ByVal figureType As String, ByVal scopeFilter As String)
            ' Only the list filter differs from the base dialog.
            MyBase.New(assignedVariable, scopeFilter)
        End Sub

        Protected Overrides Function IsListed(ByVal var As Variable) As Boolean
            ' Size above 0 keeps only array variables, which are the ones that hold figures.
            Return var.Size > 0
        End Function

    End Class

End Namespace
