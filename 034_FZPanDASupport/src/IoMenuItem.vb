Option Strict Off
Option Explicit On 
Imports FZ_FormBase.FZ_FormBase

Public Class IoMenuItem : Inherits System.Windows.Forms.MenuItem

#Region "フィールド、定数、変数"
'--------------------------------------------------------------------------------------------------------------------
  Dim ioModuleNo As Integer
  Dim ioModuleIdent As String
#End Region

  Public Sub New(ByVal _ioModuleNo As Integer, ByVal _ioModuleIdent As String)
    ioModuleNo = _ioModuleNo
    ioModuleIdent = _ioModuleIdent
    ' This form is created only to read the caption text and is disposed at once. The key is
    ' "Menu" plus the ident, e.g. "MenuTcpClient".
    Using c As New FZ_PanDAForm.FZ_PanDAForm()
      c.OpenTextData("FZ-PanDASupport")
      Text = c.GetText("Menu" & _ioModuleIdent)
    End Using
  End Sub

  Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
    ' Any value other than 0 to 3 makes the click do nothing.
    Select Case ioModuleNo
      Case 0
        ShowParallelWindow()
      Case 1
        ShowSerialWindow()
      Case 2
        ShowEthernetWindow()
      Case 3
        ShowEtherCatWindow()
    End Select
  End Sub

  Friend Sub ShowEthernetWindow()
    Dim c As System.Windows.Forms.Form = Nothing
    Select Case ioModuleIdent
      Case "UdpNormal", "UdpNormal2"
        c = New EthernetForm()
      Case "UdpPlcLink"
        c = New EtherPLCLinkForm()
      Case "UdpPlcLinkM"
        c = New EtherPLCLinkMForm()
      Case "UdpPlcLinkY"
        c = New EtherPLCLinkYForm()
      Case "TcpNormal"
        c = New EthernetFormTCP()
      Case "TcpClient"
        c = New EthernetFormTcpClient()
    End Select
    ' An unknown ident leaves c Nothing, so no dialog opens and measurement is not paused.
    ' ShowDialog is modal, so measurement stays stopped until the dialog closes.
    If c IsNot Nothing Then
      FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
      c.ShowDialog()
      c.Dispose()
      FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
    End If
  End Sub

  Friend Sub ShowSerialWindow()
    Dim c As System.Windows.Forms.Form = Nothing
    Select Case ioModuleIdent
      Case "SerialNormal", "SerialNormal2"
        c = New SerialForm()
      Case "SerialPlcLink"
        c = New SerialPLCLinkForm()
      Case "SerialPlcLinkM"
        c = New SerialPLCLinkMForm()
    End Select
    If c IsNot Nothing Then
      FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
      c.ShowDialog()
      c.Dispose()
      FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
    End If
  End Sub

  ''' <summary>
  ''' Unlike the other dialogs, this one opens for every ident, and RunOut is called after
  ''' measurement restarts.
  ''' </summary>
  Friend Sub ShowParallelWindow()
    Dim c As New ParallelForm()
    FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
    c.ShowDialog()
    c.Dispose()
    FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
    FZ_FormBase.FZ_FormBase.RunOut(String.Empty, 0)
  End Sub

  Friend Sub ShowEtherCatWindow()
    Dim c As System.Windows.Forms.Form = Nothing
    Select Case ioModuleIdent
      Case "EtherCAT"
        c = New EtherCatForm()
      Case "EtherNetIP"
        c = New EtherNetIPForm()
    End Select
    If c IsNot Nothing Then
      FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
      c.ShowDialog()
      c.Dispose()
      FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
    End If
  End Sub

End Class
