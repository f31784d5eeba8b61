Namespace Control

    ''' <summary>Shows an assigned variable, with a button that opens the variable-assign dialog.</summary>
    Public Class VariableSet
        Inherits UserControl

        ''' <summary>
        ''' Read-only, so the text changes only through the dialog or the Variable property.
        ''' </summary>
        Private txtVariable As TextBox
        Private WithEvents btnSelect As Button
        ''' <summary>
        ''' "*" offers both the scene and the system variables until a caller narrows the filter.
        ''' </summary>
        Private m_scopeFilter As String = "*"

        Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)

        Public Sub New()
            txtVariable = New TextBox()
            btnSelect = New Button()
            Me.SuspendLayout()
            txtVariable.ReadOnly = True
            txtVariable.Dock = DockStyle.Fill
            btnSelect.Text = "..."
            btnSelect.Dock = DockStyle.Right
            btnSelect.Width = 30
            ' The small font keeps "..." inside the 30-pixel button.
            btnSelect.Font = New Font(FontFamily.GenericSansSerif, 6.0!)
            Me.Controls.Add(txtVariable)
            Me.Controls.Add(btnSelect)
            Me.Size = New Size(160, 20)
            Me.ResumeLayout(False)
        End Sub

        ''' <summary>The scoped variable text; a change raises ValueChanged.</summary>
        Public Property Variable() As String
            Get
                Return txtVariable.Text
            End Get
            Set(ByVal value As String)
                ' Setting the same text raises no ValueChanged, so confirming an unchanged choice
                ' stays silent.
                If txtVariable.Text = value Then Return
                txtVariable.Text = value
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The scopes offered: "*", "SC*" or "SY*".</summary>
        Public Property ScopeFilter() As String
            Get
                Return m_scopeFilter
            End Get
            Set(ByVal value As String)
                ' Takes effect at the next button click, because each click builds a new dialog.
                m_scopeFilter = value
            End Set
        End Property

        Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelect.Click
            ' Using disposes the dialog once its result has been read.
            Using dlg As New VariableAssignForm(Me.Variable, m_scopeFilter)
                If dlg.ShowDialog(Me.FindForm()) = DialogResult.OK Then
                    ' OK writes even "", which clears the assignment; Cancel leaves the text as it
                    ' was.
                    Me.Variable = dlg.AssignedVariable
                End If
            End Using
        End Sub

    End Class

End Namespace
