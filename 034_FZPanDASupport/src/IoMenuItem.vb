' Provides a menu item that opens the settings dialog for one I/O module, chosen first by a module
' number and then by an identifier string. The constructor stores both values and loads the
' caption from the "FZ-PanDASupport" text data. On click, the module number routes to one of four
' Show methods. Each of these stops measurement, shows its dialog modally, disposes it, and starts
' measurement again.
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
    Using c As New FZ_PanDAForm.FZ_PanDAForm()
      c.OpenTextData("FZ-PanDASupport")
      ' The text key is "Menu" plus the identifier, so "TcpClient" looks up "MenuTcpClient". The
      ' temporary form is disposed by Using once the caption is read.
      Text = c.GetText("Menu" & _ioModuleIdent)
    End Using
  End Sub

  Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
    ' Module numbers other than 0 to 3 make the click do nothing.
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
    Dim dialog As System.Windows.Forms.Form = Nothing
    Select Case ioModuleIdent
      ' Both identifiers open the same EthernetForm.
      Case "UdpNormal", "UdpNormal2"
        dialog = New EthernetForm()
      Case "UdpPlcLink"
        dialog = New EtherPLCLinkForm()
      Case "UdpPlcLinkM"
        dialog = New EtherPLCLinkMForm()
      Case "UdpPlcLinkY"
        dialog = New EtherPLCLinkYForm()
      Case "TcpNormal"
        dialog = New EthernetFormTCP()
      Case "TcpClient"
        dialog = New EthernetFormTcpClient()
    End Select
    ' An unknown ident leaves dialog Nothing, so no dialog opens and measurement is not paused.
    ' ShowDialog is modal, so measurement stays stopped until the dialog closes.
    If dialog IsNot Nothing Then
      FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
      dialog.ShowDialog()
      ' A form shown with ShowDialog is not disposed when it closes, so it is released here before
      ' measurement resumes.
      dialog.Dispose()
      FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
    End If
  End Sub

  Friend Sub ShowSerialWindow()
    Dim dialog As System.Windows.Forms.Form = Nothing
    Select Case ioModuleIdent
      Case "SerialNormal", "SerialNormal2"
        dialog = New SerialForm()
      Case "SerialPlcLink"
        dialog = New SerialPLCLinkForm()
      Case "SerialPlcLinkM"
        dialog = New SerialPLCLinkMForm()
    End Select
    If dialog IsNot Nothing Then
      FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
      dialog.ShowDialog()
      dialog.Dispose()
      FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
    End If
  End Sub

  Friend Sub ShowParallelWindow()
    ' The identifier is ignored here, so every parallel module opens ParallelForm.
    Dim dialog As New ParallelForm()
    FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
    dialog.ShowDialog()
    dialog.Dispose()
    FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
    ' Only the parallel path calls RunOut, after measurement has restarted.
    FZ_FormBase.FZ_FormBase.RunOut(String.Empty, 0)
  End Sub

  Friend Sub ShowEtherCatWindow()
    Dim dialog As System.Windows.Forms.Form = Nothing
    Select Case ioModuleIdent
      Case "EtherCAT"
        dialog = New EtherCatForm()
      Case "EtherNetIP"
        dialog = New EtherNetIPForm()
    End Select
    If dialog IsNot Nothing Then
      FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
      dialog.ShowDialog()
      dialog.Dispose()
      FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
    End If
  End Sub

End Class
