' Provides a menu item that runs a command through FZ_FormBase.Execute with an application name.
' The caption, application name and command are fixed in the constructor.
Option Strict Off
Option Explicit On 
Imports FZ_FormBase.FZ_FormBase

Public Class MenuItemAddin : Inherits System.Windows.Forms.MenuItem

#Region "フィールド、定数、変数"
'--------------------------------------------------------------------------------------------------------------------
  Dim command As String
  Dim applicationName As String
  Dim nonstop As Boolean
#End Region

  Public Sub New(ByVal _text As String, ByVal _applicationName As String, ByVal _command As String, ByVal _nonstop As Boolean)
    Text = _text
    command = _command
    applicationName = _applicationName
    nonstop = _nonstop
  End Sub

  Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
    ' When nonstop is True the command runs while measurement continues; otherwise measurement is
    ' stopped before Execute and restarted after it returns.
    If nonstop Then
      FZ_FormBase.FZ_FormBase.Execute(applicationName, command)
    Else
      FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
      FZ_FormBase.FZ_FormBase.Execute(applicationName, command)
      FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
    End If
  End Sub

End Class
