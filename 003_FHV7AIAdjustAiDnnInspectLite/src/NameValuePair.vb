' A user control that shows a name label and a value label inside a panel, with font, text colors
' and placement that follow an optional theme. Each setting lives in a field, and its setter
' recomputes the look from the current combination, so properties can be assigned in any order.
' Setting Theme reapplies both font and colors, FontSize reapplies only the font, and the two
' color properties reapply only the colors. Explicit text colors override the theme, and with no
' theme the control falls back to fixed font sizes and white text.
Imports System.ComponentModel
Imports FHV7AI_Common.ThemeDefault
Imports FHV7AI_Common


Public Class NameValuePair

    Private _textAlign As ContentAlignment = ContentAlignment.MiddleLeft
    Private _theme As ThemeComponent
    Private _fontSize As FontSizeEnum
    ''' <summary>
    ''' Color.Empty marks "not set", so SetColor uses the theme's label color or white instead.
    ''' </summary>
    Private _NameTextColor As Color = Color.Empty
    Private _ValueTextColor As Color = Color.Empty

    Public Sub New()
        InitializeComponent()
        InitializeDefaults()
    End Sub

    Private Sub InitializeDefaults()
        AutoSize = False
        ' This goes through the property setter so UpdateAnchor also places the panel at
        ' construction.
        TextAlign = ContentAlignment.MiddleLeft
        BackColor = Color.Transparent
        ' Setting Font and BackColor to Nothing resets them to ambient values, so the labels
        ' inherit this control's Font and background; that is why SetFontSize assigns only the
        ' control's Font.
        lblName.Font = Nothing
        lblValue.Font = Nothing
        lblName.BackColor = Nothing
        lblValue.BackColor = Nothing
    End Sub

    Public Enum FontSizeEnum
        Small
        Medium
        Large
        Custom
    End Enum


    <DefaultValue(ContentAlignment.MiddleLeft)>
    Public Property TextAlign As ContentAlignment
        Get
            Return _textAlign
        End Get
        Set(value As ContentAlignment)
            _textAlign = value
            UpdateAnchor()
        End Set
    End Property

    Private Sub UpdateAnchor()
        ' Each alignment anchors the panel to the matching edges, e.g. TopRight keeps it pinned to
        ' the top and right edges when the control is resized, while the center cases leave that
        ' axis unanchored.
        Select Case _textAlign
            Case ContentAlignment.BottomCenter
                pnlNameValuePair.Anchor = AnchorStyles.Bottom
            Case ContentAlignment.BottomLeft
                pnlNameValuePair.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
            Case ContentAlignment.BottomRight
                pnlNameValuePair.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
            Case ContentAlignment.MiddleCenter
                pnlNameValuePair.Anchor = AnchorStyles.None
            Case ContentAlignment.MiddleLeft
                pnlNameValuePair.Anchor = AnchorStyles.Left
            Case ContentAlignment.MiddleRight
                pnlNameValuePair.Anchor = AnchorStyles.Right
            Case ContentAlignment.TopCenter
                pnlNameValuePair.Anchor = AnchorStyles.Top
            Case ContentAlignment.TopLeft
                pnlNameValuePair.Anchor = AnchorStyles.Top Or AnchorStyles.Left
            Case ContentAlignment.TopRight
                pnlNameValuePair.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        End Select
    End Sub

    <DefaultValue(GetType(Color), "Transparent")>
    Public Overrides Property BackColor As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(value As Color)
            MyBase.BackColor = value
        End Set
    End Property

    <Browsable(False)>
    <EditorBrowsable(EditorBrowsableState.Never)>
    Public Shadows Property AutoSizeMode As AutoSizeMode
        Get
            Return MyBase.AutoSizeMode
        End Get
        Set(value As AutoSizeMode)
            ' The incoming value is ignored and GrowAndShrink is always applied; the property is
            ' also hidden from the designer and IntelliSense.
            MyBase.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        End Set
    End Property


    Public Property Theme As ThemeComponent
        Get
            Return _theme
        End Get
        Set(value As ThemeComponent)
            _theme = value
            ' Both are reapplied because the theme supplies fonts and the fallback label color.
            SetFontSize()
            SetColor()
        End Set
    End Property

    Public Property FontSize As FontSizeEnum
        Get
            Return _fontSize
        End Get
        Set(value As FontSizeEnum)
            _fontSize = value
            SetFontSize()
        End Set
    End Property

    Public Property NameText As String
        Get
            Return lblName.Text
        End Get
        Set(value As String)
            lblName.Text = value
        End Set
    End Property

    <DefaultValue(GetType(Color), "Empty")>
    Public Property NameTextColor As Color
        Get
            Return _NameTextColor
        End Get
        Set(value As Color)
            _NameTextColor = value
            SetColor()
        End Set
    End Property

    Public Property ValueText As String
        Get
            Return lblValue.Text
        End Get
        Set(value As String)
            lblValue.Text = value
        End Set
    End Property

    <DefaultValue(GetType(Color), "Empty")>
    Public Property ValueTextColor As Color
        Get
            Return _ValueTextColor
        End Get
        Set(value As Color)
            _ValueTextColor = value
            SetColor()
        End Set
    End Property

    Private Sub SetFontSize()
        ' Without a theme, Small, Medium and Large map to sizes 11, 15 and 19. Custom matches no
        ' case here or below, so the Font already set is left unchanged.
        If _theme Is Nothing Then
            Select Case _fontSize
                Case FontSizeEnum.Small
                    Font = FHV7AI_Common.ThemeDefault.MultiLanguagesFont(11, FontStyle.Regular)
                Case FontSizeEnum.Medium
                    Font = FHV7AI_Common.ThemeDefault.MultiLanguagesFont(15, FontStyle.Regular)
                Case FontSizeEnum.Large
                    Font = FHV7AI_Common.ThemeDefault.MultiLanguagesFont(19, FontStyle.Regular)
            End Select
        Else
            ' With a theme, Small, Medium and Large map to its body, heading and title fonts.
            Select Case _fontSize
                Case FontSizeEnum.Small
                    Font = _theme.Theme.BodyFont
                Case FontSizeEnum.Medium
                    Font = _theme.Theme.HeadingFont
                Case FontSizeEnum.Large
                    Font = _theme.Theme.TitleFont
            End Select
        End If
    End Sub

    Private Sub SetColor()
        ' Background is forced back to transparent every time colors are applied.
        BackColor = Color.Transparent
        ' For example, NameTextColor Red with no theme gives a red name and a white value.
        If _NameTextColor <> Color.Empty Then
            lblName.ForeColor = _NameTextColor
        Else
            If _theme Is Nothing Then
                lblName.ForeColor = Color.White
            Else
                lblName.ForeColor = _theme.Theme.LabelTextColor
            End If
        End If
        If _ValueTextColor <> Color.Empty Then
            lblValue.ForeColor = _ValueTextColor
        Else
            If _theme Is Nothing Then
                lblValue.ForeColor = Color.White
            Else
                lblValue.ForeColor = _theme.Theme.LabelTextColor
            End If
        End If
        ' Invalidating the labels makes them repaint with the new colors.
        lblName.Invalidate()
        lblValue.Invalidate()
    End Sub
End Class
