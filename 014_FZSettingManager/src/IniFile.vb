Imports System.IO
Imports System.Text

''' <summary>
''' A profile (INI) file read whole in the given encoding (a byte order mark wins): ReadString answers
''' from it, WriteString changes it in memory and Flush writes it back. A remote file is fetched
''' and put back through the controller's file transfer.
''' </summary>
Public Class IniFile
    Private ReadOnly fileName As String
    Private ReadOnly fileEncoding As Encoding
    Private ReadOnly isRemote As Boolean
    Private ReadOnly lines As New List(Of String)

    Public Sub New(ByVal fileName As String, ByVal encoding As Encoding, ByVal isRemote As Boolean)
        Me.fileName = fileName
        Me.fileEncoding = encoding
        Me.isRemote = isRemote
        Dim work As String = fileName
        If isRemote Then
            work = Path.GetTempFileName()
            If FZ_FormBase.FZ_FormBase.IsExistFile(fileName) <> 0 Then FZ_FormBase.FZ_FormBase.GetFile(fileName, work)
        End If
        If File.Exists(work) Then lines.AddRange(File.ReadAllLines(work, encoding))
        If isRemote Then File.Delete(work)
    End Sub

    ''' <summary>The value of key in section (names in any case), or def when there is none.</summary>
    Public Function ReadString(ByVal section As String, ByVal key As String, ByVal def As String) As String
        Dim index As Integer = FindKey(section, key)
        If index < 0 Then Return def
        Return lines(index).Substring(lines(index).IndexOf("="c) + 1)
    End Function

    Public Sub WriteString(ByVal section As String, ByVal key As String, ByVal value As String)
        Dim index As Integer = FindKey(section, key)
        If index >= 0 Then
            lines(index) = key & "=" & value
            Return
        End If
        Dim start As Integer = FindSection(section)
        If start < 0 Then
            lines.Add("[" & section & "]")
            lines.Add(key & "=" & value)
            Return
        End If
        Dim last As Integer = start
        For i As Integer = start + 1 To lines.Count - 1
            If lines(i).TrimStart().StartsWith("[") Then Exit For
            If lines(i).Trim() <> "" Then last = i
        Next
        lines.Insert(last + 1, key & "=" & value)
    End Sub

    ''' <summary>Writes the lines back to the file.</summary>
    Public Sub Flush()
        Dim work As String = If(isRemote, Path.GetTempFileName(), fileName)
        File.WriteAllLines(work, lines.ToArray(), fileEncoding)
        If isRemote Then
            FZ_FormBase.FZ_FormBase.PutFile(work, fileName)
            File.Delete(work)
        End If
    End Sub

    Private Function FindSection(ByVal section As String) As Integer
        For i As Integer = 0 To lines.Count - 1
            If String.Equals(lines(i).Trim(), "[" & section & "]", StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    Private Function FindKey(ByVal section As String, ByVal key As String) As Integer
        Dim start As Integer = FindSection(section)
        If start < 0 Then Return -1
        For i As Integer = start + 1 To lines.Count - 1
            If lines(i).TrimStart().StartsWith("[") Then Exit For
            Dim equal As Integer = lines(i).IndexOf("="c)
            If equal > 0 AndAlso String.Equals(lines(i).Substring(0, equal).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function
End Class
