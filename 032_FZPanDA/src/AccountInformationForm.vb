' Shows the logged-in user's name and user group in a dialog and reports whether the user closed
' it or asked to log out. Both buttons close with DialogResult.OK, so callers must read Result to
' tell them apart. Text resources are opened in the constructor and released when the form closes.
Option Explicit On
Option Strict On

Imports System.Windows.Forms
Imports FZ_FormBase


Public Class AccountInformationForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Public Enum AccountInformationResult
        OK
        Logout
    End Enum

    ''' <summary>
    ''' Stays OK, the zero value, if the form closes without either button being pressed.
    ''' </summary>
    Private _result As AccountInformationResult

    Public ReadOnly Property Result() As AccountInformationResult
        Get
            Return _result
        End Get
    End Property

    Private Sub AccountInformationForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Dim userName As String = ""
            ' GetUserLoginInfo fills userName by reference and returns the group number, so group
            ' 3 shows as "UG3".
            Dim userGroup As Integer = FZ_FormBase.FZ_FormBase.GetUserLoginInfo(userName)
            lblUserNameText.Text = userName
            lblUserGroupText.Text = "UG" & userGroup.ToString
        Catch oe As OutOfMemoryException
            ' The out-of-memory report and close are wrapped so a second failure cannot escape the
            ' Load handler.
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(oe, True)
                Me.Close()
            Catch
            End Try
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        _result = AccountInformationResult.OK
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnLogout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogout.Click
        _result = AccountInformationResult.Logout
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Public Sub New()
        InitializeComponent()
        ' The text data opened here stays available to GetText until FormClosed releases it.
        Me.OpenTextData("LORLANIA-PanDA")
        Me.Text = GetText("AccountInformationTitle")
    End Sub

    Private Sub AccountInformationForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.CloseTextData()
    End Sub
End Class
