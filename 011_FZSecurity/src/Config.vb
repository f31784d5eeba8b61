' Holds the logged-in user name and password, which the settings forms use when they write
' security parameters. It also checks user names and passwords against allowed character sets with
' regular expressions.
Imports System.Text.RegularExpressions

Public Module Config
    Friend loginUserName As String = ""
    Friend loginPassword As String = ""

    '========================================================
    '  PASSWORD入力規約
    '========================================================
#Region "PASSWORD入力規約"

    ' ##########################################
    '   ユーザー名正規表現チェック
    ' ##########################################
#Region "ユーザー名正規表現チェック"

    Function IsValidUserName(ByVal targetString As String) As Boolean
        ' The string must be one or more letters, digits or the listed symbols, so an empty string
        ' returns False.
        Dim regex As New Regex("^[a-zA-Z0-9!#$%&~?@._/*\-+]+$")
        If regex.IsMatch(targetString) Then
            Return True
        End If
        Return False
    End Function

#End Region

    ' ##########################################
    '   パスワード正規表現チェック
    ' ##########################################
#Region "パスワード正規表現チェック"

    Function IsValidPassword(ByVal targetString As String) As Boolean
        ' Same character set as user names, with '=' also allowed.
        Dim regex As New Regex("^[a-zA-Z0-9!#$%&~?@._/*\-+=]+$")
        If regex.IsMatch(targetString) Then
            Return True
        End If
        Return False
    End Function

#End Region

#End Region

End Module
