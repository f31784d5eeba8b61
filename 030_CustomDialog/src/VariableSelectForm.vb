' A dialog for choosing a variable from the list a VariableManager builds on the given context,
' plus an optional array element, and returning the choice as text. The constructor parses the
' incoming assignment text and fills the list with a leading "delete" row followed by each
' variable. It highlights every row whose identifier matches the parsed one, ignoring case. The
' SelectedVar and ArrayElem setters both rewrite the preview label, so list clicks and element
' edits keep it current. Callers read AssignedVariable or ScopedAssignedVariable after the dialog
' closes.
Imports FZ_PanDAForm
Imports FZ_CustomControl
Imports VariableManager
Imports AppFrameLib
Imports System.Windows.Forms

Public Class VariableSelectForm
    Inherits FZ_PanDAForm.FZ_PanDAForm
    ''' <summary>
    ''' Element text passed to DataText and ScopedDataText when the result is built. It is empty
    ''' unless parsed from the assignment or typed into skbArrayElement.
    ''' </summary>
    Dim m_arrayElem As String = ""
    Dim m_selectedVar As Variable = Nothing

    Public Sub New(ByVal title As String, ByVal assignedVariable As String, ByVal context As IVariableAPI)
        InitializeComponent()
        Me.Text = title

        Try
            ' Any parse exception is treated as no assignment, so nothing is preselected and the
            ' label shows the delete text.
            SelectedVar = Variable.Parse(context, assignedVariable)
        Catch ex As Exception
            SelectedVar = Nothing
        End Try

        If Not SelectedVar Is Nothing Then
            ' ArrayElem is set after SelectedVar because the SelectedVar setter ran while the
            ' element was still empty. This second setter call rewrites the label with the element
            ' included.
            ArrayElem = SelectedVar.Type.GetVarElemTextFromIdent(assignedVariable)
            skbArrayElement.TextString = m_arrayElem
        End If

        ' This row gets no Tag, so selecting it clears SelectedVar and both result properties then
        ' return "".
        lstVariable.Items.Add( _
            New ListViewItem( _
                MessageManager.GetText("FZ-Flow", "VariableAssignDelete")))

        With New VariableManager.VariableManager(context)
            Dim variables() As Variable = .Variables

            For Each var As Variable In variables
                Dim item As ListViewItem = New ListViewItem( _
                    New String() {var.ScopedIdentWithSize, var.ScopeDisplayName, _
                        var.Type.DisplayName, _
                        MessageManager.ConvertToLocalizedText(var.Comment)})
                item.Tag = var
                lstVariable.Items.Add(item)

                ' The parsed variable is replaced by the list's own instance. If several
                ' identifiers match, each one is highlighted but the last becomes SelectedVar.
                If Not SelectedVar Is Nothing AndAlso _
                        0 = String.Compare(var.Ident, SelectedVar.Ident, True) Then
                    SelectedVar = var
                    item.Selected = True
                    item.BackColor = System.Drawing.SystemColors.Highlight
                    item.ForeColor = System.Drawing.SystemColors.HighlightText
                End If
            Next
        End With

        Call SetMessageText()
    End Sub

    Private Sub SetMessageText()
        colVariable.Text = MessageManager.GetText("FZ-Flow", "VarName")
        colScope.Text = MessageManager.GetText("FZ-Flow", "VariableAssignScope")
        colType.Text = MessageManager.GetText("FZ-Flow", "VarType")
        colComment.Text = MessageManager.GetText("FZ-Flow", "VarComment")

        lblArrayElement.Text = MessageManager.GetText("FZ-Flow", "VariableAssignElement")
        btnOk.Text = MessageManager.GetText("FZ-Flow", "MenuOK")
        btnCancel.Text = MessageManager.GetText("FZ-Flow", "MenuCancel")
    End Sub

    ''' <summary>
    ''' Unscoped result: the chosen variable's DataText for the current element, or "" when nothing
    ''' or the delete row is chosen.
    ''' </summary>
    Public ReadOnly Property AssignedVariable() As String
        Get
            If Not m_selectedVar Is Nothing Then
                Return m_selectedVar.DataText(m_arrayElem)
            End If

            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Same as AssignedVariable but built with ScopedDataText.
    ''' </summary>
    Public ReadOnly Property ScopedAssignedVariable() As String
        Get
            If Not m_selectedVar Is Nothing Then
                Return m_selectedVar.ScopedDataText(m_arrayElem)
            End If

            Return ""
        End Get
    End Property

    Private Property SelectedVar() As Variable
        Get
            Return m_selectedVar
        End Get
        Set(ByVal value As Variable)
            m_selectedVar = value

            ' The label shows the scoped form with the current element, or the delete text when
            ' the value is Nothing.
            If Not value Is Nothing Then
                lblAssignText.Text = String.Format( _
                    MessageManager.GetText("FZ-Flow", "VariableAssignSetting"), _
                    m_selectedVar.ScopedDataText(m_arrayElem))
            Else
                lblAssignText.Text = String.Format( _
                    MessageManager.GetText("FZ-Flow", "VariableAssignSetting"), _
                    MessageManager.GetText("FZ-Flow", "VariableAssignDelete"))
            End If

        End Set
    End Property

    Private Property ArrayElem() As String
        Get
            Return m_arrayElem
        End Get
        Set(ByVal value As String)
            m_arrayElem = value

            If Not m_selectedVar Is Nothing Then
                lblAssignText.Text = String.Format( _
                    MessageManager.GetText("FZ-Flow", "VariableAssignSetting"), _
                    m_selectedVar.ScopedDataText(m_arrayElem))
            Else
                lblAssignText.Text = String.Format( _
                    MessageManager.GetText("FZ-Flow", "VariableAssignSetting"), _
                    MessageManager.GetText("FZ-Flow", "VariableAssignDelete"))
            End If

        End Set
    End Property

    Private Sub lstVariable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstVariable.SelectedIndexChanged
        ' The event can fire with no row selected; returning early keeps the previous variable and
        ' row colors.
        If lstVariable.SelectedIndices.Count <= 0 Then
            Return
        End If

        ' All rows are repainted black on white because the constructor's highlight on the initial
        ' match is a manual color that selection changes do not clear.
        For i As Integer = 0 To lstVariable.Items.Count - 1
            lstVariable.Items(i).ForeColor = Color.Black
            lstVariable.Items(i).BackColor = Color.White
        Next

        Dim item As ListViewItem = lstVariable.Items(lstVariable.SelectedIndices(0))
        item.BackColor = System.Drawing.SystemColors.Highlight
        item.ForeColor = System.Drawing.SystemColors.HighlightText
        ' Only the delete row lacks a Variable tag, so choosing it maps to Nothing.
        If TypeOf (item.Tag) Is Variable Then
            SelectedVar = CType(item.Tag, Variable)
        Else
            SelectedVar = Nothing
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub skbArrayElement_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles skbArrayElement.ValueChanged
        ' Each edit of the element control goes through the ArrayElem setter, so the preview label
        ' follows the typed element.
        ArrayElem = skbArrayElement.TextString
    End Sub
End Class
