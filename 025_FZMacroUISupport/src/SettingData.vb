' Reads one key from a section of an INI-style file and holds a single lazily created, shared
' Serializer for the "MacroReference" section.
Imports System
Imports System.Windows
Imports FZ_FormBase.FZ_FormBase

Public Class SettingData


    Public Shared Function GetIniValue(ByVal file As String, ByVal section As String, ByVal key As String) As String

        Dim KeyStack As New ArrayList
        Dim DataStack As New ArrayList
        Dim ReqLen As Integer = 0
        Dim strVal As String = ""

        If System.IO.File.Exists(file) = True Then
            ' GetProfileData fills KeyStack and DataStack as parallel lists with ReqLen entries,
            ' so index i pairs a key with its value.
            GetProfileData(file, section, KeyStack, DataStack, ReqLen)


            ' The first matching key wins; a missing file or unmatched key returns an empty
            ' string.
            For i As Integer = 0 To ReqLen - 1

                Dim strKey As String = CType(KeyStack(i), String)

                If strKey = key Then
                    strVal = CType(DataStack(i), String)
                    Exit For
                End If

            Next

        End If


        Return strVal

    End Function


    Public Shared ReadOnly Property Serializer(Optional ByVal file As String = "") As Serializer
        Get
            ' The file argument matters only on first access; later calls return the same instance
            ' whatever file is passed.
            If _serializer Is Nothing Then
                _serializer = New Serializer(file, "MacroReference")
            End If
            Return _serializer
        End Get
    End Property

    Private Shared _serializer As Serializer = Nothing

End Class
