''' <summary>
''' Layout window with a running text record of the measurements since measurement (re)started:
''' one line per measurement with its time of day, total judge and measure time, the newest last.
''' </summary>
Public Class TextWindow
    Inherits FZ_PanDA_MDIBase

    Private Const MaxLines As Integer = 100
    Private ReadOnly txtRecord As New TextBox()

    Public Sub New()
        MyBase.New()
        txtRecord.Name = "txtRecord"
        txtRecord.Dock = DockStyle.Fill
        txtRecord.Multiline = True
        txtRecord.ReadOnly = True
        txtRecord.ScrollBars = ScrollBars.Vertical
        txtRecord.BackColor = Color.Black
        txtRecord.ForeColor = Color.White
        txtRecord.Font = New Font(FontFamily.GenericMonospace, 9.0!)
        Me.Controls.Add(txtRecord)
    End Sub

    Public Shared Shadows ReadOnly Property DefaultSetting() As String
        Get
            Return FZ_PanDA_MDIBase.DefaultSetting
        End Get
    End Property

    ' Mono's TextBox fails when its text is replaced under a selection of more lines (the user's
    ' Ctrl+A, or one made upwards, which Mono keeps at SelectionLength = 0): the selection is
    ' dropped first, and the caret put at its end.
    Public Overrides Sub MeasureInitProc()
        txtRecord.SelectionLength = 0
        txtRecord.SelectionStart += txtRecord.SelectionLength
        txtRecord.Clear()
    End Sub

    Public Overrides Sub MeasureDispProc()
        Dim judge As String
        Select Case GetTotalJudge()
            Case 0
                judge = "--"
            Case 1
                judge = "OK"
            Case Else
                judge = "NG"
        End Select
        Dim lines As New List(Of String)(txtRecord.Lines)
        lines.Add(String.Format("{0:HH:mm:ss.fff}  {1,-2}  {2} ms", Date.Now, judge, GetMeasureTime()))
        If lines.Count > MaxLines Then lines.RemoveRange(0, lines.Count - MaxLines)
        txtRecord.SelectionLength = 0
        txtRecord.SelectionStart += txtRecord.SelectionLength
        txtRecord.Lines = lines.ToArray()
        txtRecord.SelectionStart = txtRecord.TextLength
        txtRecord.ScrollToCaret()
    End Sub

End Class
