' A titled text-entry control that exposes its inner text box's text and length limit and its
' title label's text as properties, and styles itself from an optional theme. Setting Theme or
' FontSize recomputes the control's font, and setting Theme also recolors the title. Without a
' theme, fixed point sizes and a white title are used. A button launches the system on-screen
' keyboard.
Imports System.Windows.Forms
Imports FHV7AI_Common

Public Class TextEditor
    Public Enum FontSizeEnum
        Small
        Medium
        Large
        Custom
    End Enum

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property TextString As String
        Get
            Return txtMain.Text
        End Get
        Set(value As String)
            txtMain.Text = value
        End Set
    End Property
    Public Property LabelString As String
        Get
            Return lblTitle.Text
        End Get
        Set(value As String)
            lblTitle.Text = value
        End Set
    End Property
    Public Property MaxLength As Integer
        Get
            Return txtMain.MaxLength
        End Get
        Set(value As Integer)
            txtMain.MaxLength = value
        End Set
    End Property

#Region "1. テーマ"
    ''' <summary>テーマコンポーネント</summary>
    Private _theme As ThemeComponent
    Public Property Theme As ThemeComponent
        Get
            Return _theme
        End Get
        Set(value As ThemeComponent)
            _theme = Value
            ' _theme must be assigned first, because SetFontSize and SetColor read it to choose
            ' between theme values and built-in defaults.
            SetFontSize()
            SetColor()
        End Set
    End Property
#End Region


#Region "2. フォントサイズ"

    ''' <summary>
    ''' Starts as Small, the enum's zero value, but no font is applied until FontSize or Theme is
    ''' set.
    ''' </summary>
    Private _fontSize As FontSizeEnum
    Public Property FontSize As FontSizeEnum
        Get
            Return _fontSize
        End Get
        Set(value As FontSizeEnum)
            _fontSize = value
            SetFontSize()
        End Set
    End Property

    Private Sub SetFontSize()
        If _theme Is Nothing Then
            ' Custom matches no case in either branch, so the control keeps whatever font it
            ' already had.
            Select Case _fontSize
                Case FontSizeEnum.Small
                    Font = ThemeDefault.MultiLanguagesFont(11, System.Drawing.FontStyle.Regular)
                Case FontSizeEnum.Medium
                    Font = ThemeDefault.MultiLanguagesFont(15, System.Drawing.FontStyle.Regular)
                Case FontSizeEnum.Large
                    Font = ThemeDefault.MultiLanguagesFont(19, System.Drawing.FontStyle.Regular)
            End Select
        Else
            Select Case _fontSize
                Case FontSizeEnum.Small
                    ' With a theme, Small maps to the body font, Medium to the heading font and
                    ' Large to the title font.
                    Font = _theme.Theme.BodyFont
                Case FontSizeEnum.Medium
                    Font = _theme.Theme.HeadingFont
                Case FontSizeEnum.Large
                    Font = _theme.Theme.TitleFont
            End Select
        End If
    End Sub

#End Region

    Private Sub SetColor()
        If _theme Is Nothing Then
            ' Only the text color is reset here, so a back color from an earlier theme stays after
            ' Theme is set to Nothing.
            lblTitle.ForeColor = System.Drawing.Color.White
        Else
            lblTitle.ForeColor = _theme.Theme.LabelTextColor
            lblTitle.BackColor = _theme.Theme.PanelColor
        End If

    End Sub

    ' OSKボタンのクリックイベントハンドラ
    Private Sub btnOSK_Click(sender As Object, e As EventArgs) Handles btnOSK.Click
        ' OSK.exeを起動
        Try
            ' A failed launch is only written to the console; the user sees no message.
            System.Diagnostics.Process.Start("osk.exe")
        Catch ex As Exception
            ' 例外が発生した場合、エラーメッセージを表示
            Console.WriteLine("Failed to start OSK.exe: " & ex.Message)
        End Try
    End Sub
End Class
