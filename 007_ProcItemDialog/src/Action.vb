''' <summary>
''' An action a dialog runs on a change: it sets a datum of the unit to a value. A dialog's
''' actions come from its ActionType, ActionIdent and ActionValue settings, ";"-lists of the same
''' length (an action each; the type "SetUnitData" or empty is the only kind).
''' </summary>
Public Class Action

    Private m_unitNo As Integer
    Private m_ident As String
    Private m_value As String

    Public Sub New(ByVal unitNo As Integer, ByVal ident As String, ByVal value As String)
        m_unitNo = unitNo
        m_ident = ident
        m_value = value
    End Sub

    Public Shared Function CreateActionList(ByVal unitNo As Integer, ByVal actionType As String, ByVal actionIdent As String, ByVal actionValue As String) As Action()
        Dim list As New List(Of Action)
        Dim types() As String = Split(actionType & "", ";")
        Dim idents() As String = Split(actionIdent & "", ";")
        Dim values() As String = Split(actionValue & "", ";")
        For i As Integer = 0 To idents.Length - 1
            If idents(i) = "" Then Continue For
            If i < types.Length AndAlso types(i) <> "" AndAlso String.Compare(types(i), "SetUnitData", True) <> 0 Then Continue For
            list.Add(New Action(unitNo, idents(i), If(i < values.Length, values(i), "")))
        Next
        Return list.ToArray()
    End Function

    ''' <summary>Runs the action; False when the unit refuses it.</summary>
    Public Function ActionExecute() As Boolean
        If IsNumeric(m_value) Then Return FZ_FormBase.FZ_FormBase.SetUnitData(m_unitNo, m_ident, CDbl(m_value)) = 0
        Return FZ_FormBase.FZ_FormBase.SetUnitData(m_unitNo, m_ident, m_value) = 0
    End Function

End Class
