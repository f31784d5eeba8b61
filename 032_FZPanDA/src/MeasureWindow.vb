''' <summary>
''' Layout window with the time the last measurement took, and the number of measurements since
''' measurement (re)started.
''' </summary>
Public Class MeasureWindow
    Inherits FZ_PanDA_MDIBase

    Private ReadOnly lblTime As New Label()
    Private ReadOnly lblCount As New Label()
    ''' <summary>
    ''' Number of MeasureDispProc calls since the last MeasureInitProc, shown in lblCount.
    ''' </summary>
    Private measureCount As Integer = 0

    Public Sub New()
        MyBase.New()
        Me.BackColor = Color.Black
        lblTime.Name = "lblTime"
        lblCount.Name = "lblCount"
        ' Both labels dock to Top, so the order of this array sets which one ends up above the
        ' other; reordering it swaps them on screen.
        For Each lbl As Label In New Label() {lblCount, lblTime}
            lbl.Dock = DockStyle.Top
            lbl.Height = 40
            lbl.TextAlign = ContentAlignment.MiddleRight
            lbl.Padding = New Padding(0, 0, 8, 0)
            lbl.Font = New Font(FontFamily.GenericSansSerif, 16.0!, FontStyle.Bold)
            lbl.ForeColor = Color.White
            Me.Controls.Add(lbl)
        Next
        ' Called here so the labels show the reset text before the first measurement arrives.
        MeasureInitProc()
    End Sub

    Public Shared Shadows ReadOnly Property DefaultSetting() As String
        Get
            Return FZ_PanDA_MDIBase.DefaultSetting
        End Get
    End Property

    Public Overrides Sub MeasureInitProc()
        measureCount = 0
        lblTime.Text = "-- ms"
        lblCount.Text = "0"
    End Sub

    Public Overrides Sub MeasureDispProc()
        ' The count goes up before it is shown, so the first display after a reset reads 1.
        measureCount += 1
        ' For example, a GetMeasureTime of 12 shows "12 ms".
        lblTime.Text = GetMeasureTime().ToString() & " ms"
        lblCount.Text = measureCount.ToString()
    End Sub

End Class
