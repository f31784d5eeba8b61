' A Windows Forms button whose font and colours come from an optional ThemeComponent, or from
' fixed defaults when none is set. The Theme, FontSize and State setters funnel into SetFontSize
' and SetColor, which recompute the whole appearance from the private fields each time. Mouse and
' enabled-state handlers briefly override the back colour and then call SetColor again to restore
' it. NormalColor and NormalTextColor are only read by SetColor, so changing them shows nothing
' until one of those triggers runs.
Option Explicit On
Imports System.Windows.Forms

Public Class NButton : Inherits Button

    Private _theme As ThemeComponent
    Private _fontSize As FontSizeEnum
    Private _NormalColor As Color = Color.Empty
    Private _NormalTextColor As Color = Color.Empty
    Private _state As Boolean = False

    ''' <summary>
    ''' The three values set here match the DefaultValue attributes on the overridden properties
    ''' below, so the designer treats them as defaults and does not serialize them.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.AutoSize = False
        Me.TextAlign = ContentAlignment.MiddleCenter
        Me.BackColor = Color.LightGray

    End Sub

    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property AutoSize() As Boolean
        Get
            Return MyBase.AutoSize
        End Get
        Set(ByVal value As Boolean)
            MyBase.AutoSize = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(ContentAlignment.MiddleCenter)> _
    Public Overrides Property TextAlign() As ContentAlignment
        Get
            Return MyBase.TextAlign
        End Get
        Set(ByVal value As ContentAlignment)
            MyBase.TextAlign = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(GetType(Color), "LightGray")> _
    Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            MyBase.BackColor = value
        End Set
    End Property


    ''' <summary>
    ''' SetColor runs first so that a disabled button fades the correct base colour. If it ran
    ''' after, the half-alpha colour would be overwritten. Re-enabling calls SetColor, which
    ''' restores a fully opaque colour.
    ''' </summary>
    Protected Overrides Sub OnEnabledChanged(ByVal e As System.EventArgs)
        MyBase.OnEnabledChanged(e)
        SetColor()
        If Me.Enabled = False Then
            ' Keeps the RGB of the colour SetColor just chose and sets alpha to 128. For example,
            ' LightGray becomes a translucent grey.
            Me.BackColor = Color.FromArgb(128, Me.BackColor)
            Me.FlatStyle = FlatStyle.Flat
            Me.FlatAppearance.BorderSize = 1
        Else
            Me.FlatStyle = FlatStyle.Standard
        End If

    End Sub

    ''' <summary>
    ''' Assigning a theme, including Nothing, reapplies both font and colours, so switching theme
    ''' needs no other call.
    ''' </summary>
    Public Property Theme() As ThemeComponent
        Get
            Return _theme
        End Get
        Set(ByVal Value As ThemeComponent)
            _theme = Value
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
    ''' <summary>
    ''' Empty means "use the default or theme button colour". A non-empty value is used whenever
    ''' State is False.
    ''' </summary>
    Public Property NormalColor() As Color
        Get
            Return _NormalColor
        End Get
        Set(ByVal Value As Color)
            _NormalColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Only honoured when NormalColor is also set. Otherwise SetColor keeps the default or theme
    ''' text colour.
    ''' </summary>
    Public Property NormalTextColor() As Color
        Get
            Return _NormalTextColor
        End Get
        Set(ByVal value As Color)
            _NormalTextColor = value
        End Set
    End Property

    ''' <summary>
    ''' True selects the highlight colour (Orange, or the theme's SelectedColor), which takes
    ''' priority over NormalColor.
    ''' </summary>
    Public Property State() As Boolean
        Get
            Return _state
        End Get
        Set(ByVal Value As Boolean)
            _state = Value
            SetColor()
        End Set
    End Property
    ''' <summary>
    ''' Hidden from the property grid because SetColor assigns ForeColor on every call, so a
    ''' designer-set value would not last.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Shadows Property ForeColor() As System.Drawing.Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal value As System.Drawing.Color)

            MyBase.ForeColor = value
        End Set
    End Property

    ''' <summary>
    ''' With no theme, the three base sizes map to 11, 15 and 19 point default fonts. With a theme,
    ''' they map to the body, heading and title fonts. Custom matches no case, so the current Font
    ''' is left as it is.
    ''' </summary>
    Private Sub SetFontSize()
        If _theme Is Nothing Then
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
                    Me.Font = _theme.Theme.BodyFont
                Case FontSizeEnum.Medium
                    Me.Font = _theme.Theme.HeadingFont
                Case FontSizeEnum.Large
                    Me.Font = _theme.Theme.TitleFont
            End Select
        End If
        ' Medium1 and Medium2 lie either side of Medium, with or without a theme.
        Select Case _fontSize
            Case FontSizeEnum.Medium1
                Me.Font = ThemeDefault.MultiLanguagesFont(13, FontStyle.Regular)
            Case FontSizeEnum.Medium2
                Me.Font = ThemeDefault.MultiLanguagesFont(17, FontStyle.Regular)
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds text and back colour entirely from _theme, _state and the two Normal colours. Any
    ''' temporary colour, such as the pressed DarkGray, is discarded.
    ''' </summary>
    Private Sub SetColor()
        If _theme Is Nothing Then
            Me.ForeColor = Color.Black
            If _state Then
                Me.BackColor = Color.Orange
            Else
                If NormalColor = Color.Empty Then
                    Me.BackColor = Color.LightGray
                Else
                    Me.BackColor = NormalColor
                    If NormalTextColor <> Color.Empty Then
                        Me.ForeColor = NormalTextColor
                    End If
                End If

            End If
        Else
            Me.ForeColor = _theme.Theme.ButtonTextColor
            If _state Then
                Me.BackColor = _theme.Theme.SelectedColor
            Else
                If NormalColor = Color.Empty Then
                    Me.BackColor = _theme.Theme.ButtonColor
                Else
                    Me.BackColor = NormalColor
                    If NormalTextColor <> Color.Empty Then
                        Me.ForeColor = NormalTextColor
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gives visual press feedback on enabled buttons only. OnMouseUp undoes it through SetColor.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal mevent As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseDown(mevent)
        If Me.Enabled = True Then
            Me.BackColor = Color.DarkGray
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal mevent As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseUp(mevent)
        If Me.Enabled = True Then
            SetColor()
        End If
    End Sub


    ''' <summary>
    ''' Custom is the value that makes SetFontSize leave the font alone.
    ''' </summary>
    Public Enum FontSizeEnum
        Small
        Medium
        Large
        Custom
        Medium1
        Medium2
    End Enum

End Class
