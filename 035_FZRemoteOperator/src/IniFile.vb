' Reads and writes settings in a Windows INI file through the Kernel32 private-profile functions,
' for one file path fixed when the object is built. String values are read and written through the
' Unicode entry points, while key and section name lists go through the ANSI entry points into
' byte buffers. Those buffers are then decoded and split on null characters into arrays.
Imports System
Imports System.Runtime.InteropServices
Imports System.Text

Public Class IniFile
    ''' <summary>
    ''' Holds the file path handed to every profile call, set by the constructor.
    ''' </summary>
    Public ini As String

    <System.Runtime.InteropServices.DllImportAttribute _
        ("Kernel32.dll", CharSet:=System.Runtime.InteropServices.CharSet.Unicode, _
         EntryPoint:="GetPrivateProfileStringW")> _
    Private Shared Function GetPrivateProfileStringW( _
    ByVal lpAppName As String, _
    ByVal lpKeyName As String, _
    ByVal lpDefault As String, _
    ByVal lpReturnedString As System.Text.StringBuilder, _
    ByVal nSize As Integer, _
    ByVal lpFileName As String _
    ) As Integer
    End Function

    ''' <summary>
    ''' The ANSI byte-array form is used for name lists because the result holds embedded nulls,
    ''' which a StringBuilder result would cut off at the first one.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute _
        ("Kernel32.dll", CharSet:=System.Runtime.InteropServices.CharSet.Ansi, _
         EntryPoint:="GetPrivateProfileStringA")> _
    Private Shared Function GetPrivateProfileStringByByteArray( _
         ByVal lpAppName As String, _
         ByVal lpKeyName As String, _
             ByVal lpDefault As String, _
             ByVal lpReturnedString() As Byte, _
             ByVal nSize As Integer, _
             ByVal lpFileName As String) As Integer
    End Function

    <System.Runtime.InteropServices.DllImportAttribute _
     ("Kernel32.dll", CharSet:=System.Runtime.InteropServices.CharSet.Ansi, _
     EntryPoint:="GetPrivateProfileSectionNamesA")> _
    Private Shared Function GetPrivateProfileSectionNamesA( _
    ByVal lpReturnedBuffer() As Byte, _
    ByVal nSize As Integer, _
    ByVal lpFileName As String _
    ) As Integer
    End Function

    <System.Runtime.InteropServices.DllImportAttribute _
         ("Kernel32.dll", CharSet:=System.Runtime.InteropServices.CharSet.Unicode, _
         EntryPoint:="WritePrivateProfileStringW")> _
    Private Shared Function WritePrivateProfileStringW( _
    ByVal lpAppName As String, _
    ByVal lpKeyName As String, _
    ByVal lpString As String, _
    ByVal lpFileName As String _
    ) As Integer
    End Function

    '
    ' コンストラクタ
    '
    Public Sub New(ByVal Filepath As String)
        ini = Filepath
    End Sub

    '
    ' key から 文字列値を読み込む
    '
    Public Function GetValue(ByVal Section As String, ByVal Entry As String) As String
        Dim RetVal As New System.Text.StringBuilder(1024)

        ' An empty default makes a missing section or key come back as an empty string, and values
        ' longer than the 1024-character capacity come back shortened.
        GetPrivateProfileStringW(Section, Entry, "", RetVal, RetVal.Capacity, ini)

        GetValue = RetVal.ToString
    End Function

    '
    ' 文字列をkeyに書き込む
    '
    Public Sub SetStrValue(ByVal Section As String, ByVal Entry As String, ByVal Value As String)
        WritePrivateProfileStringW(Section, Entry, Value, ini)
    End Sub

    Public Function GetKeyList(Section As String) As String()
        Dim arr() As String = {}
        ' A VB array bound of 1024 gives 1025 bytes, so longer name lists are cut off.
        Dim buf(1024) As Byte
        Dim ret As Integer

        ' Passing Nothing as the key asks for every key name in the section, each one ending in a
        ' null.
        ret = GetPrivateProfileStringByByteArray(Section, Nothing, "", buf, buf.Length, ini)

        If ret > 0 Then
            Dim sv As String
            ' ret leaves out the final terminator, and ret - 1 drops the last name's null too. For
            ' keys a and b, the buffer holds a, null, b, null, null, so ret is 4 and the three
            ' bytes split into {a, b}.
            sv = System.Text.Encoding.Default.GetString(buf, 0, ret - 1)
            arr = sv.Split(New Char() {vbNullChar})
        End If

        GetKeyList = arr
    End Function

    Public Function GetSectionList(ByRef strSection() As String) As Long
        Dim sv As String
        Dim buf(1024) As Byte

        Dim ret As Integer

        ret = GetPrivateProfileSectionNamesA(buf, buf.Length, ini)
        If ret > 0 Then
            sv = System.Text.Encoding.Default.GetString(buf, 0, ret - 1)
            strSection = sv.Split(New Char() {vbNullChar})
        Else
            strSection = New String() {}
        End If

        ' An empty array has UBound -1, so an empty or missing file gives a count of 0.
        GetSectionList = UBound(strSection) + 1
    End Function

End Class
