' Exports the remeasure results for one selected unit and data item to a CSV file picked in a file
' explorer dialog. The handler writes a header block, then six statistic rows whose labels come
' from the list view and whose values come from the form's Max, Min, Div and Mean fields, a blank
' line, and one "index,value" row per entry of rmData. When the form runs remotely, the CSV is
' first written to a local temporary file and then sent with PutFile; locally it is written
' straight to the chosen path.
Option Explicit On

Imports FZ_FormBase
Imports FZ_CustomControl
Imports FZ_PanDAForm

Partial Public Class FZ_AnalyzerForm
  Inherits FZ_PanDAForm.FZ_PanDAForm

  Friend WithEvents cmbUnit As System.Windows.Forms.ComboBox
  Friend WithEvents ListViewData As System.Windows.Forms.ListView
  Friend WithEvents cmbData As System.Windows.Forms.ComboBox

  ''' <summary>
  ''' One entry per remeasured image; its position in the list becomes the index column of the CSV
  ''' rows.
  ''' </summary>
  Private rmData As List(Of ReMeasureData)
  Private MaxData As Double
  Private MinData As Double
  ''' <summary>
  ''' Spread used for the derived limit rows: with MeanData 10 and DivData 0.5, the file gets 11.5
  ''' and 8.5.
  ''' </summary>
  Private DivData As Double
  Private MeanData As Double
  Private remeasureFolder As String

  Private Sub btnCSVSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCSVSave.Click
    Dim unitNo As Integer
    Dim dataNo As Integer
    Dim filename As String
    Dim ix As Integer
    Dim rm As ReMeasureData

    unitNo = cmbUnit.SelectedIndex
    dataNo = cmbData.SelectedIndex
    If dataNo < 0 Then Return
    Using files As New FZ_CustomControl.FileExplorer
      ' The default name is today's month and day, e.g. 0315.csv on 15 March.
      files.SelectedFile = Format(Today, "MMdd") & ".csv"
      files.Filter = GetText("SaveFileFilt")
      files.FilterIndex = 0
      files.RootFolder = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.DataDirectory)
      files.IsImage = False
      files.IsMem = False
      files.IsLocalPC = False
      files.ExSupportFolder = {"RAMDisk"}
      If files.ShowDialog = Windows.Forms.DialogResult.OK Then
        filename = files.SelectedFolder & "\" & files.SelectedFile
        If IsExistFile(filename) Then
          If MessageDialog.Show("""" & filename & """" & GetText("OverwriteMessage1") & vbCrLf & GetText("OverwriteMessage2"), GetText("OverwriteTitle"), System.Windows.Forms.MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
          End If
        End If
        Dim tempfile As String = filename
        If IsRemoteOperation() = FZ_FormBase.RemoteOperation.Remote Then
          tempfile = IO.Path.GetTempFileName()
        End If

        Try
          ' Delete ignores a missing file but throws on a locked or protected one, so such a
          ' target stops the save before anything is written.
          System.IO.File.Delete(tempfile)
        Catch
          MessageDialog.Show("" & GetText("ErrorFileSave") & "", DirectCast(sender, Control).Text)
          Exit Sub
        End Try

        Dim bRet As Integer = 0
        Try
          Using fWriter As New IO.StreamWriter(tempfile, False, System.Text.Encoding.GetEncoding("UTF-8"))
            fWriter.WriteLine(GetText("SceneGroupe") & "," & FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo.ToString)
            fWriter.WriteLine(GetText("Scene") & "," & FZ_PanDAForm.FZ_PanDAForm.GetSceneNo.ToString)
            fWriter.WriteLine(GetText("TargetImage") & "," & remeasureFolder)
            fWriter.WriteLine(GetText("Unit") & "," & cmbUnit.Text)
            fWriter.WriteLine(GetText("DataName") & "," & cmbData.Text)
            ' Labels come from the first six list view rows; with fewer rows, Items(n) throws,
            ' which lands in the Catch below.
            fWriter.WriteLine(ListViewData.Items(0).SubItems(0).Text & "," & MaxData.ToString)
            fWriter.WriteLine(ListViewData.Items(1).SubItems(0).Text & "," & MinData.ToString)
            fWriter.WriteLine(ListViewData.Items(2).SubItems(0).Text & "," & DivData.ToString)
            fWriter.WriteLine(ListViewData.Items(3).SubItems(0).Text & "," & (MeanData + 3 * DivData).ToString)
            fWriter.WriteLine(ListViewData.Items(4).SubItems(0).Text & "," & MeanData.ToString)
            fWriter.WriteLine(ListViewData.Items(5).SubItems(0).Text & "," & (MeanData - 3 * DivData).ToString)
            fWriter.WriteLine("")
            ix = 0
            For Each rm In rmData
              fWriter.WriteLine(ix.ToString & "," & rm.Data(unitNo, dataNo).ToString)
              ix += 1
            Next rm
          End Using
        Catch ex As Exception
          bRet = -1
          MessageDialog.Show("" & GetText("ErrorFileSave") & "", DirectCast(sender, Control).Text)
        End Try

        If IsRemoteOperation() = FZ_FormBase.RemoteOperation.Remote Then
          ' And evaluates both sides, so PutFile still runs after a failed write; bRet only keeps
          ' a second error message from showing.
          If PutFile(tempfile, filename) <> 0 And bRet = 0 Then
            MessageDialog.Show("" & GetText("ErrorFileSave") & "", DirectCast(sender, Control).Text)
          End If
          If System.IO.File.Exists(tempfile) Then System.IO.File.Delete(tempfile)
        End If
      End If
    End Using
  End Sub

  Private Structure histData
    Public OK As Integer
    Public NG As Integer
    Public UC As Integer
    Public Summary As Integer
  End Structure
End Class
