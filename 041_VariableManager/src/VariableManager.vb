''' <summary>
''' The variables defined in one scope. The definitions are kept in the scope's own data under
''' "VariableList", one CSV entry (ident,size,comment) each, separated by ";", so they go with the
''' scene or the system settings. The values are the scope's data named by the idents.
''' </summary>
Public Class VariableManager

    Friend Const LIST_IDENT As String = "VariableList"

    Private m_api As IVariableAPI

    Public Sub New(ByVal api As IVariableAPI)
        m_api = api
    End Sub

    Public Shared Function GetSceneVariableManager() As VariableManager
        Return New VariableManager(New SceneVariableAPI())
    End Function

    Public Shared Function GetSystemVariableManager() As VariableManager
        Return New VariableManager(New SystemVariableAPI())
    End Function

    Public ReadOnly Property ScopeIdent() As String
        Get
            Return m_api.ScopeIdent
        End Get
    End Property

    ''' <summary>The defined variables, read anew from the host.</summary>
    Public ReadOnly Property Variables() As Variable()
        Get
            Dim list As New List(Of Variable)
            Dim text As String = ""
            If m_api.GetData(LIST_IDENT, text) <> 0 Then Return list.ToArray()
            For Each entry As String In CsvText.SplitEntries(text)
                Dim f() As String = CsvText.Split(entry)
                If f.Length = 0 OrElse f(0).Trim() = "" Then Continue For
                Dim size As Integer = 0
                If f.Length > 1 AndAlso IsNumeric(f(1)) Then size = CInt(f(1))
                list.Add(New Variable(m_api, f(0).Trim(), size, If(f.Length > 2, f(2), "")))
            Next
            Return list.ToArray()
        End Get
    End Property

    ''' <summary>True when the variable of a strict name ("SC.A&amp;", or "A&amp;") is defined here.</summary>
    Public Function IsExistStrictName(ByVal name As String) As Boolean
        Dim ident As String = name
        If Variable.GetScopeIndet(name) <> "" Then
            If Variable.GetScopeIndet(name) <> m_api.ScopeIdent Then Return False
            ident = Variable.RemoveScopeIdent(name)
        End If
        Return Find(ident.Trim()) IsNot Nothing
    End Function

    Private Function Find(ByVal ident As String) As Variable
        For Each var As Variable In Variables
            If String.Compare(var.Ident, ident, True) = 0 Then Return var
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes the definitions and values to a CSV file: "ident,size,comment,value" a variable;
    ''' an array writes its definition, then "ident(n),,,value" for each element.
    ''' </summary>
    Public Function ExportToCsv(ByVal path As String, ByVal append As Boolean) As Boolean
        Try
            Using w As New System.IO.StreamWriter(path, append, System.Text.Encoding.UTF8)
                For Each var As Variable In Variables
                    If var.Size > 0 Then
                        w.WriteLine(CsvText.Join(New String() {var.Ident, var.Size.ToString(), var.Comment, ""}))
                        For i As Integer = 0 To var.Size - 1
                            w.WriteLine(CsvText.Join(New String() {var.DataText(i.ToString()), "", "", ReadValue(var.DataText(i.ToString()))}))
                        Next
                    Else
                        w.WriteLine(CsvText.Join(New String() {var.Ident, "0", var.Comment, ReadValue(var.Ident)}))
                    End If
                Next
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads a file written by ExportToCsv: its variables are defined (added to or replacing the
    ''' definitions of the same ident) and get their values.
    ''' </summary>
    Public Function ImportFromCsv(ByVal path As String) As Boolean
        Try
            Dim defs As New List(Of Variable)(Variables)
            Dim values As New List(Of String())
            For Each line As String In System.IO.File.ReadAllLines(path, System.Text.Encoding.UTF8)
                Dim f() As String = CsvText.Split(line)
                If f.Length = 0 OrElse f(0).Trim() = "" Then Continue For
                Dim ident As String = f(0).Trim()
                If f.Length > 3 Then values.Add(New String() {ident, f(3)})
                If ident.Contains("(") Then Continue For
                Dim size As Integer = 0
                If f.Length > 1 AndAlso IsNumeric(f(1)) Then size = CInt(f(1))
                defs.RemoveAll(Function(v) String.Compare(v.Ident, ident, True) = 0)
                defs.Add(New Variable(m_api, ident, size, If(f.Length > 2, f(2), "")))
            Next
            Dim lines As New List(Of String)
            For Each var As Variable In defs
                lines.Add(var.DefinitionText())
            Next
            If m_api.SetData(LIST_IDENT, String.Join(";", lines.ToArray())) <> 0 Then Return False
            For Each v() As String In values
                If m_api.SetData(v(0), v(1)) <> 0 Then Return False
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function ReadValue(ByVal ident As String) As String
        Dim value As String = ""
        If m_api.GetData(ident, value) <> 0 Then Return ""
        Return value
    End Function

End Class

''' <summary>Fields of one CSV line: comma separated, quoted when they hold a separator or a quote.</summary>
Friend Class CsvText

    Public Shared Function Join(ByVal fields() As String) As String
        Dim parts As New List(Of String)
        For Each f As String In fields
            f = If(f, "")
            If f.IndexOfAny(New Char() {","c, ";"c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
                f = """" & f.Replace("""", """""") & """"
            End If
            parts.Add(f)
        Next
        Return String.Join(",", parts.ToArray())
    End Function

    ''' <summary>The ";"-separated entries of a text, quotes kept; a ";" inside quotes stays in its entry.</summary>
    Public Shared Function SplitEntries(ByVal text As String) As String()
        Dim entries As New List(Of String)
        Dim start As Integer = 0
        Dim quoted As Boolean = False
        For i As Integer = 0 To text.Length - 1
            If text(i) = """"c Then
                quoted = Not quoted
            ElseIf text(i) = ";"c AndAlso Not quoted Then
                entries.Add(text.Substring(start, i - start))
                start = i + 1
            End If
        Next
        entries.Add(text.Substring(start))
        Return entries.ToArray()
    End Function

    Public Shared Function Split(ByVal line As String) As String()
        Dim fields As New List(Of String)
        If String.IsNullOrEmpty(line) Then Return fields.ToArray()
        Dim sb As New System.Text.StringBuilder()
        Dim quoted As Boolean = False
        Dim i As Integer = 0
        While i < line.Length
            Dim c As Char = line(i)
            If quoted Then
                If c = """"c AndAlso i + 1 < line.Length AndAlso line(i + 1) = """"c Then
                    sb.Append(c)
                    i += 1
                ElseIf c = """"c Then
                    quoted = False
                Else
                    sb.Append(c)
                End If
            ElseIf c = """"c Then
                quoted = True
            ElseIf c = ","c Then
                fields.Add(sb.ToString())
                sb.Length = 0
            Else
                sb.Append(c)
            End If
            i += 1
        End While
        fields.Add(sb.ToString())
        Return fields.ToArray()
    End Function
End Class
