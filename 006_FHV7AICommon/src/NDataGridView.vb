' A DataGridView preset as a plain, headerless, borderless list that users cannot edit in
' structure or resize. An optional ThemeComponent supplies its cell colours and font. The Theme
' and FontSize setters both end in SetFontSize, which decides whether the font lives on the
' control or on DefaultCellStyle.
Option Explicit On
Imports System.Windows.Forms

Public Class NDataGridView
    Inherits DataGridView

    Private _theme As ThemeComponent
    Private _fontSize As FontSizeEnum

    Public Sub New()
        Me.AllowUserToAddRows = False
        Me.AllowUserToDeleteRows = False
        Me.AllowUserToResizeColumns = False
        Me.AllowUserToResizeRows = False
        Me.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Me.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        Me.BorderStyle = BorderStyle.None
        Me.CellBorderStyle = DataGridViewCellBorderStyle.None
        Me.ColumnHeadersVisible = False
        Me.RowHeadersVisible = False
    End Sub

    ''' <summary>
    ''' Selection colours are set equal to the normal colours, so selected cells look unselected.
    ''' Setting Nothing leaves the previously applied colours in place and only redoes the font.
    ''' </summary>
    Public Property Theme() As ThemeComponent
        Get
            Return _theme
        End Get
        Set(ByVal value As ThemeComponent)
            _theme = value
            If _theme IsNot Nothing Then
                Me.DefaultCellStyle.ForeColor = _theme.Theme.LabelTextColor
                Me.DefaultCellStyle.SelectionForeColor = _theme.Theme.LabelTextColor

                Me.DefaultCellStyle.BackColor = _theme.Theme.PanelColor
                Me.DefaultCellStyle.SelectionBackColor = _theme.Theme.PanelColor
            End If

            SetFontSize()
        End Set
    End Property
    Public Property FontSize() As FontSizeEnum
        Get
            Return _fontSize
        End Get
        Set(ByVal value As FontSizeEnum)
            _fontSize = value
            SetFontSize()
        End Set
    End Property
    ''' <summary>
    ''' Without a theme, the cell-style font is cleared so cells inherit the control's Font. For
    ''' example, Medium gives 15 point text in every cell. With a theme, only DefaultCellStyle.Font
    ''' changes and the control Font is untouched. Custom never changes either font, which keeps a
    ''' font set by hand.
    ''' </summary>
    Private Sub SetFontSize()
        If _theme Is Nothing Then
            If _fontSize <> FontSizeEnum.Custom Then Me.DefaultCellStyle.Font = Nothing
            Select Case _fontSize
                Case FontSizeEnum.Small
                    Me.Font = ThemeDefault.MultiLanguagesFont(11, FontStyle.Regular)
                Case FontSizeEnum.Medium
                    Me.Font = ThemeDefault.MultiLanguagesFont(15, FontStyle.Regular)
                Case FontSizeEnum.Large
                    Me.Font = ThemeDefault.MultiLanguagesFont(19, FontStyle.Regular)
            End Select
        Else
            Select Case _fontSize
                Case FontSizeEnum.Small
                    Me.DefaultCellStyle.Font = _theme.Theme.BodyFont
                Case FontSizeEnum.Medium
                    Me.DefaultCellStyle.Font = _theme.Theme.HeadingFont
                Case FontSizeEnum.Large
                    Me.DefaultCellStyle.Font = _theme.Theme.TitleFont
            End Select
        End If
    End Sub

    ''' <summary>
    ''' This is a separate nested enum from NButton.FontSizeEnum and has no Medium1 or Medium2.
    ''' </summary>
    Public Enum FontSizeEnum
        Small
        Medium
        Large
        Custom
    End Enum
End Class
