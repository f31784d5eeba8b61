' Shared helpers that gate access to layouts and functions and read typed values from the system
' data store. The access checks ask FZ_FormBase whether a name is allowed and show the login
' dialog only on an NG result. The readers fetch a raw string by section and key and fall back to
' a default supplied by the caller.
#Region "Imports"

Imports System
Imports System.Drawing
Imports System.Windows.Forms

Imports FZ_CustomControl
Imports FZ_PanDAForm

#End Region

Public Class Security
    Public Shared Function CheckAccessLayout(ByVal layoutName As String) As Boolean
        If FZ_FormBase.FZ_FormBase.CheckAccessControl(layoutName) = Config.CheckAccessControlResult.NG Then
            Dim result As DialogResult = LoginDialog.Show(layoutName)

            ' Only Cancel denies access, so any other result from the login prompt counts as
            ' granted.
            If result = DialogResult.Cancel Then
                Return False
            End If
        End If

        Return True
    End Function

    Public Shared Function CheckAccessFunction(ByVal functionName As String) As Boolean
        If FZ_FormBase.FZ_FormBase.CheckAccessControl(functionName) = Config.CheckAccessControlResult.NG Then
            Dim result As DialogResult = LoginDialog.Show(functionName)

            If result = DialogResult.Cancel Then
                Return False
            End If
        End If

        Return True
    End Function

    Public Shared Function GetSystemDataStr(ByVal section As String, ByVal key As String, ByVal def As String) As String
        Dim val As String = ""
        FZ_FormBase.FZ_FormBase.GetSystemData(section, key, val)

        ' An empty value is treated as missing and gives def.
        If val <> "" Then
            Return val
        End If

        Return def
    End Function

    Public Shared Function GetSystemDataInt(ByVal section As String, ByVal key As String, ByVal def As Integer) As Integer
        Dim result As Integer
        Dim val As String = ""
        FZ_FormBase.FZ_FormBase.GetSystemData(section, key, val)

        ' An empty or non-numeric value makes Parse throw, so def is returned; "abc" with def 0
        ' gives 0.
        Try
            result = Integer.Parse(val)
        Catch
            Return def
        End Try

        Return result
    End Function

    Public Shared Function GetSystemDataBool(ByVal section As String, ByVal key As String, ByVal def As Boolean) As Boolean
        Dim result As Boolean
        Dim val As String = ""
        FZ_FormBase.FZ_FormBase.GetSystemData(section, key, val)

        ' Boolean.Parse accepts only True or False text, so "1" or an empty value gives def.
        Try
            result = Boolean.Parse(val)
        Catch
            Return def
        End Try

        Return result
    End Function
End Class
