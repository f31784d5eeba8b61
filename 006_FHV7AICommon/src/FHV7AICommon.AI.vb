Option Explicit On
Imports System.Windows.Forms

''' <summary>
''' Brightness level selector of the adjust program's image step: one button per level 0 to 6 and
''' a cross-line toggle. A click on a level button sets level and raises LevelChanged; the toggle
''' flips DispCrossLine and raises DispCrossLineChanged. Setting either property from code raises
''' nothing.
''' </summary>
Public Class SelectBrightness
    Inherits UserControl

    ''' <summary>
    ''' Raised only after a click has already set level and the button states, so a handler reads
    ''' the new value.
    ''' </summary>
    Public Event LevelChanged()
    Public Event DispCrossLineChanged()

    Private Const LEVEL_COUNT As Integer = 7
    ''' <summary>
    ''' Indexes 0 to 6 match the level values and each button's Tag.
    ''' </summary>
    Private ReadOnly levelButtons(LEVEL_COUNT - 1) As NButton
    Private WithEvents btnCrossLine As New NButton
    Private _level As Integer
    Private _dispCrossLine As Boolean

    Public Sub New()
        ' One column more than there are levels, for the cross-line toggle; each of the 8 columns
        ' gets 100 / 8 = 12.5 percent.
        Dim panel As New TableLayoutPanel With {.Dock = DockStyle.Fill, .RowCount = 1, .ColumnCount = LEVEL_COUNT + 1}
        For i As Integer = 0 To LEVEL_COUNT
            panel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F / (LEVEL_COUNT + 1)))
        Next
        For i As Integer = 0 To LEVEL_COUNT - 1
            ' The caption is the level plus one (level 0 shows "1"); Tag holds the level itself,
            ' which LevelButton_Click reads back.
            Dim b As New NButton With {.Text = (i + 1).ToString(), .Dock = DockStyle.Fill, .Tag = i}
            AddHandler b.Click, AddressOf LevelButton_Click
            levelButtons(i) = b
            panel.Controls.Add(b, i, 0)
        Next
        btnCrossLine.Text = "+"
        btnCrossLine.Dock = DockStyle.Fill
        panel.Controls.Add(btnCrossLine, LEVEL_COUNT, 0)
        Controls.Add(panel)
    End Sub

    Public Property level As Integer
        Get
            Return _level
        End Get
        Set(value As Integer)
            ' Only the button whose index equals value is put on; a value outside 0 to 6 is kept
            ' but leaves every button off.
            _level = value
            For i As Integer = 0 To LEVEL_COUNT - 1
                levelButtons(i).State = (i = value)
            Next
        End Set
    End Property

    Public Property DispCrossLine As Boolean
        Get
            Return _dispCrossLine
        End Get
        Set(value As Boolean)
            _dispCrossLine = value
            btnCrossLine.State = value
        End Set
    End Property

    Public Property CrosslineEnabled As Boolean
        Get
            Return btnCrossLine.Visible
        End Get
        Set(value As Boolean)
            ' Hiding the toggle leaves its column empty and keeps DispCrossLine as it was.
            btnCrossLine.Visible = value
        End Set
    End Property

    Private Sub LevelButton_Click(sender As Object, e As EventArgs)
        ' Goes through the property so the highlighted button changes before LevelChanged is
        ' raised.
        level = CInt(DirectCast(sender, NButton).Tag)
        RaiseEvent LevelChanged()
    End Sub

    Private Sub btnCrossLine_Click(sender As Object, e As EventArgs) Handles btnCrossLine.Click
        DispCrossLine = Not DispCrossLine
        RaiseEvent DispCrossLineChanged()
    End Sub
End Class
