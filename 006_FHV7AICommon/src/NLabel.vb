' A Label whose font and text colour follow an optional ThemeComponent, falling back to fixed
' multi-language fonts and white text when no theme is set. The constructor and the DefaultValue
' attributes agree on AutoSize, TextAlign and BackColor, so the designer leaves those unchanged
' defaults out of generated code. Setting Theme reapplies both font and colour, while setting
' FontSize reapplies only the font, and TextColor takes effect only at the next Theme assignment.
Imports System.ComponentModel
Imports System.Drawing.Design

Public Class NLabel
    Inherits Label


    ''' <summary>
    ''' Small, Medium and Large map to theme fonts or to fixed sizes; Custom matches no case in
    ''' SetFontSize, so the font stays as the designer or caller set it.
    ''' </summary>
    Public Enum FontSizeEnum
        Small
        Medium
        Large
        Custom
        Medium1
        Medium2
    End Enum

    Private _theme As ThemeComponent
    Private _fontSize As FontSizeEnum


    Public Sub New()
        ' Empty means no override, which lets SetColor choose white or the theme's label colour.
        TextColor = Color.Empty
        AutoSize = False
        TextAlign = ContentAlignment.MiddleLeft
        BackColor = Color.Transparent
    End Sub

    <DefaultValue(False)> _
    Public Overrides Property AutoSize() As Boolean
        Get
            Return MyBase.AutoSize
        End Get
        Set(ByVal value As Boolean)
            MyBase.AutoSize = value
        End Set
    End Property

    <DefaultValue(ContentAlignment.MiddleLeft)> _
    Public Overrides Property TextAlign() As System.Drawing.ContentAlignment
        Get
            Return MyBase.TextAlign
        End Get
        Set(ByVal value As System.Drawing.ContentAlignment)
            MyBase.TextAlign = value
        End Set

    End Property

    <DefaultValue(GetType(Color), "Transparent")> _
   Public Overrides Property BackColor() As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            MyBase.BackColor = value
        End Set
    End Property

    Public Property Theme() As ThemeComponent
        Get
            Return _theme
        End Get
        Set(ByVal value As ThemeComponent)
            _theme = value
            SetFontSize()
            SetColor()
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

    Public Property TextColor As Color

    ''' <summary>
    ''' Without a theme, Small, Medium and Large become 11, 15 and 19 points; with one they take the
    ''' theme's body, heading and title fonts.
    ''' </summary>
    Private Sub SetFontSize()
        If _theme Is Nothing Then
            Select Case _fontSize
                Case FontSizeEnum.Small
                    Font = ThemeDefault.MultiLanguagesFont(11, FontStyle.Regular)
                Case FontSizeEnum.Medium
                    Font = ThemeDefault.MultiLanguagesFont(15, FontStyle.Regular)
                Case FontSizeEnum.Large
                    Font = ThemeDefault.MultiLanguagesFont(19, FontStyle.Regular)
            End Select
        Else

            Select Case _fontSize
                Case FontSizeEnum.Small
                    Font = _theme.Theme.BodyFont
                Case FontSizeEnum.Medium
                    Font = _theme.Theme.HeadingFont
                Case FontSizeEnum.Large
                    Font = _theme.Theme.TitleFont
            End Select
        End If
        ' Medium1 and Medium2 lie either side of Medium, with or without a theme.
        Select Case _fontSize
            Case FontSizeEnum.Medium1
                Font = ThemeDefault.MultiLanguagesFont(13, FontStyle.Regular)
            Case FontSizeEnum.Medium2
                Font = ThemeDefault.MultiLanguagesFont(17, FontStyle.Regular)
        End Select
    End Sub

    ''' <summary>
    ''' An explicit TextColor wins over the theme, so TextColor Red with a theme assigned still
    ''' gives red text. BackColor is forced back to transparent on every theme assignment.
    ''' </summary>
    Private Sub SetColor()
        BackColor = Color.Transparent
        If TextColor <> Color.Empty Then
            ForeColor = TextColor
        Else
            If _theme Is Nothing Then ForeColor = Color.White Else ForeColor = _theme.Theme.LabelTextColor
        End If
    End Sub
End Class
