''' <summary>
''' Layout window with the total judge of the last measurement: OK, NG, or "--" before one.
''' </summary>
Public Class JudgeWindow
    Inherits FZ_PanDA_MDIBase

    Private ReadOnly lblJudge As New Label()

    Public Sub New()
        MyBase.New()
        lblJudge.Name = "lblJudge"
        lblJudge.Dock = DockStyle.Fill
        lblJudge.TextAlign = ContentAlignment.MiddleCenter
        lblJudge.Font = New Font(FontFamily.GenericSansSerif, 28.0!, FontStyle.Bold)
        lblJudge.BackColor = Color.Black
        Me.Controls.Add(lblJudge)
        ' Called once here so the window shows "--" instead of an empty label until the first
        ' MeasureInitProc or MeasureDispProc.
        ShowJudge()
    End Sub

    Public Shared Shadows ReadOnly Property DefaultSetting() As String
        Get
            Return FZ_PanDA_MDIBase.DefaultSetting
        End Get
    End Property

    Public Overrides Sub MeasureInitProc()
        ShowJudge()
    End Sub

    Public Overrides Sub MeasureDispProc()
        ShowJudge()
    End Sub

    Private Sub ShowJudge()
        ' Any value other than 0 or 1, a negative one included, shows a red "NG"; for example 2 or
        ' -1 both give "NG".
        Select Case GetTotalJudge()
            Case 0
                lblJudge.Text = "--"
                lblJudge.ForeColor = Color.White
            Case 1
                lblJudge.Text = "OK"
                lblJudge.ForeColor = Color.Lime
            Case Else
                lblJudge.Text = "NG"
                lblJudge.ForeColor = Color.Red
        End Select
    End Sub

End Class
