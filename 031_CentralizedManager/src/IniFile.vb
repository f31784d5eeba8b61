Imports System.IO
Imports System.Text

''' <summary>
''' The settings file of the program (CentralizedManager.ini, Version.ini): [section] lines and
''' key=value lines. The unit list lives in the section [Entry] as one key per unit,
''' IPAddress1=addr:line, IPAddress2=..., in list order. SaveIPAddress writes the keys of the
''' entries it is given and leaves later keys alone (the list's delete trims those lines itself).
''' A file with a byte order mark is read in that encoding, one without as UTF-8; a new file is
''' written in the encoding given here and an existing one keeps its own.
''' </summary>
Public Class IniFile
    Private Const ENTRY_SECTION As String = "Entry"
    Private Const ENTRY_KEY As String = "IPAddress"

    Private ReadOnly m_path As String
    Private ReadOnly m_encoding As Encoding

    Public Sub New(ByVal path As String, ByVal encoding As Encoding)
        m_path = path
        m_encoding = encoding
    End Sub

    ''' <summary>The value of the key, or defaultValue when the file, section or key is missing.</summary>
    Public Function GetString(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
        Dim fileEncoding As Encoding = Nothing
        Dim lines As List(Of String) = ReadLines(fileEncoding)
        Dim index As Integer = FindKey(lines, section, key)
        If index < 0 Then Return defaultValue
        Return lines(index).Substring(lines(index).IndexOf("="c) + 1).Trim()
    End Function

    ''' <summary>True when the file holds the section.</summary>
    Public Function ChkSection(ByVal section As String) As Boolean
        Dim fileEncoding As Encoding = Nothing
        Return FindSection(ReadLines(fileEncoding), section) >= 0
    End Function

    ''' <summary>Adds the [Entry] values ("addr:line") to the list in key order.</summary>
    Public Sub ReadIPAddress(ByVal list As ArrayList)
        Dim fileEncoding As Encoding = Nothing
        Dim lines As List(Of String) = ReadLines(fileEncoding)
        Dim i As Integer = FindSection(lines, ENTRY_SECTION)
        If i < 0 Then Return
        For i = i + 1 To lines.Count - 1
            Dim line As String = lines(i).Trim()
            If line.StartsWith("[") Then Exit For
            Dim pos As Integer = line.IndexOf("="c)
            If pos > 0 AndAlso line.Substring(pos + 1).Trim() <> "" Then
                list.Add(line.Substring(pos + 1).Trim())
            End If
        Next
    End Sub

    ''' <summary>Writes entry i of the list as key IPAddress(i+1) of [Entry]; creates the file and section.</summary>
    Public Sub SaveIPAddress(ByVal list As ArrayList)
        Dim fileEncoding As Encoding = m_encoding
        Dim lines As List(Of String) = ReadLines(fileEncoding)
        If FindSection(lines, ENTRY_SECTION) < 0 Then lines.Add("[" & ENTRY_SECTION & "]")
        For i As Integer = 0 To list.Count - 1
            Dim key As String = ENTRY_KEY & (i + 1).ToString()
            Dim text As String = key & "=" & list(i).ToString()
            Dim index As Integer = FindKey(lines, ENTRY_SECTION, key)
            If index >= 0 Then
                lines(index) = text
            Else
                lines.Insert(SectionEnd(lines, ENTRY_SECTION), text)
            End If
        Next
        File.WriteAllLines(m_path, lines.ToArray(), fileEncoding)
    End Sub

    ''' <summary>The file's lines (none when it is missing); fileEncoding becomes the file's own.</summary>
    Private Function ReadLines(ByRef fileEncoding As Encoding) As List(Of String)
        Dim lines As New List(Of String)
        If Not File.Exists(m_path) Then Return lines
        Using reader As New StreamReader(m_path, New UTF8Encoding(False), True)
            Dim line As String = reader.ReadLine()
            Do While line IsNot Nothing
                lines.Add(line)
                line = reader.ReadLine()
            Loop
            fileEncoding = reader.CurrentEncoding
        End Using
        Return lines
    End Function

    Private Shared Function FindSection(ByVal lines As List(Of String), ByVal section As String) As Integer
        For i As Integer = 0 To lines.Count - 1
            If String.Compare(lines(i).Trim(), "[" & section & "]", True) = 0 Then Return i
        Next
        Return -1
    End Function

    ''' <summary>The index after the section's last key=value line.</summary>
    Private Shared Function SectionEnd(ByVal lines As List(Of String), ByVal section As String) As Integer
        Dim last As Integer = FindSection(lines, section)
        For i As Integer = last + 1 To lines.Count - 1
            If lines(i).Trim().StartsWith("[") Then Exit For
            If lines(i).Contains("=") Then last = i
        Next
        Return last + 1
    End Function

    Private Shared Function FindKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String) As Integer
        Dim start As Integer = FindSection(lines, section)
        If start < 0 Then Return -1
        For i As Integer = start + 1 To lines.Count - 1
            Dim line As String = lines(i).Trim()
            If line.StartsWith("[") Then Exit For
            Dim pos As Integer = line.IndexOf("="c)
            If pos > 0 AndAlso String.Compare(line.Substring(0, pos).Trim(), key, True) = 0 Then Return i
        Next
        Return -1
    End Function
End Class
