''' <summary>
''' The variables assigned to a unit's parameters, kept in one unit data (inputAssignment or
''' outputAssignment) as "ident:variable" entries separated by ";". Changes are written by Flush.
''' </summary>
Public Class AssignedVariables

    Private m_unitNo As Integer
    Private m_dataIdent As String
    Private m_entries As New List(Of KeyValuePair(Of String, String))

    Public Sub New(ByVal unitNo As Integer, ByVal dataIdent As String)
        m_unitNo = unitNo
        m_dataIdent = dataIdent
        Dim text As String = ""
        If FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, dataIdent, text) <> 0 Then Return
        For Each entry As String In Split(text, ";")
            Dim pos As Integer = entry.IndexOf(":"c)
            If pos <= 0 Then Continue For
            m_entries.Add(New KeyValuePair(Of String, String)(entry.Substring(0, pos), entry.Substring(pos + 1)))
        Next
    End Sub

    ''' <summary>The variable text assigned to the parameter ident; "" when none is.</summary>
    Public Function GetAssignedVariable(ByVal ident As String) As String
        For Each e As KeyValuePair(Of String, String) In m_entries
            If e.Key = ident Then Return e.Value
        Next
        Return ""
    End Function

    ''' <summary>Assigns (or with "" removes) the variable of a parameter ident, written at once when flush is True.</summary>
    Public Sub SetAssignedVariable(ByVal ident As String, ByVal value As String, ByVal flush As Boolean)
        Dim index As Integer = m_entries.FindIndex(Function(e) e.Key = ident)
        If String.IsNullOrEmpty(value) Then
            If index >= 0 Then m_entries.RemoveAt(index)
        ElseIf index >= 0 Then
            m_entries(index) = New KeyValuePair(Of String, String)(ident, value)
        Else
            m_entries.Add(New KeyValuePair(Of String, String)(ident, value))
        End If
        If flush Then Me.Flush()
    End Sub

    ''' <summary>Writes the assignments to the unit data; True on success.</summary>
    Public Function Flush() As Boolean
        Dim parts As New List(Of String)
        For Each e As KeyValuePair(Of String, String) In m_entries
            parts.Add(e.Key & ":" & e.Value)
        Next
        Return FZ_FormBase.FZ_FormBase.SetUnitData(m_unitNo, m_dataIdent, String.Join(";", parts.ToArray())) = 0
    End Function

End Class
