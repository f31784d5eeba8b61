' Provides a themed modal dialog with five standard buttons (OK, Abort, Apply, Cancel, Close)
' whose look follows an optional ThemeComponent and a font-size choice. Assigning Theme or
' FontSize immediately reapplies the form font, and Theme also recolors the two panels and passes
' the theme to every button. Each button click raises a cancelable event, and every button except
' Apply then sets DialogResult and closes the dialog unless a handler cancels. The two show
' methods place a half-transparent black mat over the owner's client area for the duration of the
' modal loop. Button captions are resolved once, on Load, from the caller's text properties or the
' text data.
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class NDialog
    ''' <summary>
    ''' Custom matches no case in SetFontSize, so choosing it leaves the current Font as it is.
    ''' </summary>
    Public Enum FontSizeEnum
        Small = 0
        Medium
        Large
        Custom
    End Enum
    Private _theme As ThemeComponent
    Public Property Theme() As ThemeComponent
        Get
            Return _theme
        End Get
        Set(value As ThemeComponent)
            ' Setting Nothing is allowed: SetFontSize and SetColor then fall back to the default
            ' fonts and fixed dark grays.
            _theme = value
            SetFontSize()
            SetColor()

            btnAbort.Theme = _theme
            btnApply.Theme = _theme
            btnCancel.Theme = _theme
            btnOK.Theme = _theme
            btnClose.Theme = _theme
        End Set
    End Property

    Private _fontSize As FontSizeEnum
    Public Property FontSize() As FontSizeEnum
        Get
            Return _fontSize
        End Get
        Set(value As FontSizeEnum)
            ' Both setters read only the stored fields, so Theme and FontSize can be assigned in
            ' either order with the same final font.
            _fontSize = value
            SetFontSize()
        End Set
    End Property

    Public Property TextColor As Color = Color.Empty

    ''' <summary>
    ''' Without a theme, Small, Medium and Large map to regular multi-language fonts of size 11, 15
    ''' and 19. With a theme they map to the body, heading and title fonts.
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

    End Sub

    Private Sub SetColor()
        If _theme Is Nothing Then
            ' The frame gets the darker gray (32,32,32), and the main panel gets the lighter one
            ' (64,64,64).
            Me.pnlFrame.BackColor = Color.FromArgb(32, 32, 32)
            Me.pnlMain.BackColor = Color.FromArgb(64, 64, 64)
        Else
            Me.pnlFrame.BackColor = _theme.Theme.BackColor
            Me.pnlMain.BackColor = _theme.Theme.PanelColor

        End If
    End Sub

    ' ローカライズはビジネス層で実行する
    Public Property btnOKText As String = ""
    ''' <summary>
    ''' An empty string means LoadText uses the looked-up default caption. These values are read
    ''' only during Load, so they must be set before the dialog is shown.
    ''' </summary>
    Public Property btnAbortText As String = ""
    Public Property btnApplyText As String = ""
    Public Property btnCancelText As String = ""
    Public Property btnCloseText As String = ""

    ''' <summary>
    ''' The Visible and Enabled properties keep no state of their own and read or write the button
    ''' directly.
    ''' </summary>
    Public Property btnOKVisible As Boolean
        Get
            Return btnOK.Visible
        End Get
        Set(value As Boolean)
            btnOK.Visible = value
        End Set
    End Property
    Public Property btnAbortVisible As Boolean
        Get
            Return btnAbort.Visible
        End Get
        Set(value As Boolean)
            btnAbort.Visible = value
        End Set
    End Property
    Public Property btnApplyVisible As Boolean
        Get
            Return btnApply.Visible
        End Get
        Set(value As Boolean)
            btnApply.Visible = value
        End Set
    End Property
    Public Property btnCancelVisible As Boolean
        Get
            Return btnCancel.Visible
        End Get
        Set(value As Boolean)
            btnCancel.Visible = value
        End Set
    End Property
    Public Property btnCloseVisible As Boolean
        Get
            Return btnClose.Visible
        End Get
        Set(value As Boolean)
            btnClose.Visible = value
        End Set
    End Property
    Public Property btnOKEnabled As Boolean
        Get
            Return btnOK.Enabled
        End Get
        Set(value As Boolean)
            btnOK.Enabled = value
        End Set
    End Property
    Public Property btnAbortEnabled As Boolean
        Get
            Return btnAbort.Enabled
        End Get
        Set(value As Boolean)
            btnAbort.Enabled = value
        End Set
    End Property
    Public Property btnApplyEnabled As Boolean
        Get
            Return btnApply.Enabled
        End Get
        Set(value As Boolean)
            btnApply.Enabled = value
        End Set
    End Property
    Public Property btnCancelEnabled As Boolean
        Get
            Return btnCancel.Enabled
        End Get
        Set(value As Boolean)
            btnCancel.Enabled = value
        End Set
    End Property
    Public Property btnCloseEnabled As Boolean
        Get
            Return btnClose.Enabled
        End Get
        Set(value As Boolean)
            btnClose.Enabled = value
        End Set
    End Property

    Public Event CloseClicked As EventHandler(Of CancelEventArgs)

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Dim args = New CancelEventArgs
        ' A handler sets args.Cancel to True to keep the dialog open, for example when validation
        ' fails.
        RaiseEvent CloseClicked(Me, args)
        If args.Cancel = False Then
            DialogResult = System.Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub

    Public Event CancelClicked As EventHandler(Of CancelEventArgs)

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Dim args = New CancelEventArgs
        RaiseEvent CancelClicked(Me, args)
        If args.Cancel = False Then
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Close()
        End If
    End Sub

    Public Event ApplyClicked As EventHandler(Of CancelEventArgs)

    ''' <summary>
    ''' Apply only raises its event. The dialog stays open whatever the handlers do with Cancel.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Dim args = New CancelEventArgs
        RaiseEvent ApplyClicked(Me, args)
    End Sub

    Public Event AbortClicked As EventHandler(Of CancelEventArgs)

    Private Sub btnAbort_Click(sender As Object, e As EventArgs) Handles btnAbort.Click
        Dim args = New CancelEventArgs
        RaiseEvent AbortClicked(Me, args)
        If args.Cancel = False Then
            ' Abort closes with the same OK result as OK and Close, so callers can tell these
            ' three apart only through their events.
            DialogResult = System.Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub

    Public Event OKClicked As EventHandler(Of CancelEventArgs)

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim args = New CancelEventArgs
        RaiseEvent OKClicked(Me, args)
        If args.Cancel = False Then
            DialogResult = System.Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub
    ' モーダル表示時に背後を半透明の黒い膜で覆うためのマット
    Public Overloads Function ShowDialog(owner As IWin32Window) As DialogResult
        ' The owner must be a Form; any other IWin32Window makes DirectCast throw before the mat
        ' is created.
        Dim ownerForm As Form = DirectCast(owner, Form)
        ' マットとなるフォームを作成する
        Dim transparentForm As New Form With {
            .FormBorderStyle = FormBorderStyle.None,
            .ShowInTaskbar = False,
            .StartPosition = FormStartPosition.Manual,
            .BackColor = Color.Black,
            .Opacity = 0.5,
            .Size = ownerForm.ClientSize,
            .Location = ownerForm.PointToScreen(Point.Empty),
            .Owner = ownerForm
        }
        ' The mat covers the owner's client area at its screen position. It is owned by the owner
        ' so it stays above it, and it is shown before the modal loop starts so it is visible
        ' behind the dialog.
        transparentForm.Show()
        Dim result As DialogResult = MyBase.ShowDialog(ownerForm)
        ' The mat is closed only after the modal loop returns, whichever button ended it.
        transparentForm.Close()
        Return result
    End Function

    ''' <summary>
    ''' Same mat behavior as the ShowDialog overload, but it takes a Form directly, so no cast is
    ''' needed.
    ''' </summary>
    Public Function ShowFocusedDialog(owner As Form) As DialogResult
        Dim transparentForm As New Form With {
            .FormBorderStyle = FormBorderStyle.None,
            .ShowInTaskbar = False,
            .StartPosition = FormStartPosition.Manual,
            .BackColor = Color.Black,
            .Opacity = 0.5,
            .Size = owner.ClientSize,
            .Location = owner.PointToScreen(Point.Empty),
            .Owner = owner
        }
        transparentForm.Show()
        ' The base ShowDialog is called so that only this one mat covers the owner.
        Dim result As DialogResult = MyBase.ShowDialog(owner)
        transparentForm.Close()
        Return result
    End Function

    Private Sub NDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Captions are loaded only at run time. A Site in design mode skips the lookup, so the
        ' designer does not open text data.
        If Me.Site Is Nothing OrElse Me.Site.DesignMode = False Then
            LoadText()
        End If
    End Sub

    Private Sub LoadText()
        Dim assm As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        ' The text data is opened by the executing assembly's name with 0 as the second argument.
        ' The handle is used for the five lookups and then released by CloseTextData.
        Dim hText As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)
        ' A non-empty caller-supplied caption wins. Otherwise the caption comes from the text data
        ' under the key "OK", and the same pattern applies to each button below.
        Me.btnOK.Text = If(String.IsNullOrEmpty(btnOKText), FZ_FormBase.FZ_FormBase.GetText(hText, "OK"), btnOKText)
        Me.btnAbort.Text = If(String.IsNullOrEmpty(btnAbortText), FZ_FormBase.FZ_FormBase.GetText(hText, "Abort"), btnAbortText)
        Me.btnApply.Text = If(String.IsNullOrEmpty(btnApplyText), FZ_FormBase.FZ_FormBase.GetText(hText, "Apply"), btnApplyText)
        Me.btnCancel.Text = If(String.IsNullOrEmpty(btnCancelText), FZ_FormBase.FZ_FormBase.GetText(hText, "Cancel"), btnCancelText)
        Me.btnClose.Text = If(String.IsNullOrEmpty(btnCloseText), FZ_FormBase.FZ_FormBase.GetText(hText, "Close"), btnCloseText)
        FZ_FormBase.FZ_FormBase.CloseTextData(hText)
    End Sub
End Class
