''' <summary>
''' Layout window with the measurement flow of the current scene: one line per unit with its
''' number, title and the judge of the last measurement; a double click opens the unit's settings.
''' </summary>
Public Class FlowWindow
    Inherits FZ_PanDA_MDIBase

    Private ReadOnly lstFlow As New ListView()

    Public Sub New()
        MyBase.New()
        lstFlow.Name = "lstFlow"
        lstFlow.Dock = DockStyle.Fill
        lstFlow.View = View.Details
        lstFlow.FullRowSelect = True
        lstFlow.HeaderStyle = ColumnHeaderStyle.None
        lstFlow.BackColor = Color.Black
        lstFlow.ForeColor = Color.White
        lstFlow.Columns.Add("Unit", 140)
        lstFlow.Columns.Add("Judge", 50)
        Me.Controls.Add(lstFlow)
        AddHandler lstFlow.DoubleClick, AddressOf lstFlow_DoubleClick
    End Sub

    ''' <summary>A double click on a unit opens its settings in the unit setting dialog.</summary>
    Private Sub lstFlow_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        If lstFlow.SelectedItems.Count = 0 Then Return
        FZ_PanDAForm.FZ_PanDAForm.SetupUnit(lstFlow.SelectedItems(0).Index, 0)
        ShowFlow()
    End Sub

    Public Shared Shadows ReadOnly Property DefaultSetting() As String
        Get
            Return FZ_PanDA_MDIBase.DefaultSetting
        End Get
    End Property

    Public Overrides Sub LayoutChangeProc()
        ShowFlow()
    End Sub

    Public Overrides Sub SceneChangeProc(ByVal emptyScene As Boolean)
        ShowFlow()
    End Sub

    Public Overrides Sub MeasureInitProc()
        ShowFlow()
    End Sub

    Public Overrides Sub MeasureDispProc()
        If lstFlow.Items.Count <> GetUnitCount() Then ShowFlow()
        For Each item As ListViewItem In lstFlow.Items
            ShowJudge(item)
        Next
    End Sub

    ''' <summary>Lists the units of the current scene.</summary>
    Private Sub ShowFlow()
        lstFlow.BeginUpdate()
        lstFlow.Items.Clear()
        For unitNo As Integer = 0 To GetUnitCount() - 1
            Dim item As ListViewItem = lstFlow.Items.Add(String.Format("{0}.{1}", unitNo, GetUnitTitle(unitNo)))
            item.UseItemStyleForSubItems = False
            item.SubItems.Add("")
            ShowJudge(item)
        Next
        lstFlow.EndUpdate()
    End Sub

    Private Sub ShowJudge(ByVal item As ListViewItem)
        Dim judge As ListViewItem.ListViewSubItem = item.SubItems(1)
        Select Case GetUnitJudge(item.Index)
            Case 0
                judge.Text = "--"
                judge.ForeColor = Color.White
            Case 1
                judge.Text = "OK"
                judge.ForeColor = Color.Lime
            Case Else
                judge.Text = "NG"
                judge.ForeColor = Color.Red
        End Select
        judge.BackColor = lstFlow.BackColor
    End Sub

End Class
