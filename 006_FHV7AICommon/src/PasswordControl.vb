' A password entry user control: pressing Enter raises PasswordEntered, and a handler rejects the
' password by setting Cancel, which clears the box and shows the error label. Any other key hides
' the error again. Localised message, error and tooltip texts are read at load time outside the
' designer, and assigning a theme restyles the child controls, the background and the input font.
Imports FZ_FormBase
Imports FZ_CustomControlXP
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class PasswordControl

    Private Sub btnOSK_Click(sender As System.Object, e As System.EventArgs) Handles btnOSK.Click
        Try
            ' A launch failure is only written to the console and the control carries on.
            System.Diagnostics.Process.Start("osk.exe")
        Catch ex As Exception
            Console.WriteLine("オンスクリーンキーボードの起動に失敗しました: " & ex.Message)
        End Try
    End Sub

    Public Property PasswordText() As String
        Get
            Return Me.TextBox1.Text
        End Get
        Set(ByVal value As String)
            Me.TextBox1.Text = value
        End Set
    End Property

    Public Property DispError() As Boolean
        Get
            Return Me.lblError.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.lblError.Visible = value
        End Set
    End Property

    Public Event PasswordEntered As EventHandler(Of CancelEventArgs)

    Private Sub TextBox1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim eventArgs As CancelEventArgs = New CancelEventArgs()
            RaiseEvent PasswordEntered(Me, eventArgs)
            ' The event is raised synchronously, so Cancel reflects every handler once RaiseEvent
            ' returns.
            If eventArgs.Cancel Then
                Me.TextBox1.Text = ""   '入力欄を初期化
                Me.lblError.Visible = True
            End If
        Else
            Me.lblError.Visible = False
        End If

    End Sub

    Private _theme As ThemeComponent

    Public Property Theme() As ThemeComponent
        Get
            Return _theme
        End Get
        Set(ByVal value As ThemeComponent)
            _theme = value
            ' A Nothing theme leaves the current styling in place.
            If _theme IsNot Nothing Then
                lblError.Theme = _theme
                lblMessage.Theme = _theme
                btnOSK.Theme = _theme

                Me.BackColor = _theme.Theme.PanelColor
                Me.TextBox1.Font = _theme.Theme.HeadingFont
            End If
        End Set
    End Property

    Private Sub PasswordControl_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Site is Nothing at run time, so the texts load then; in the designer the lookup is
        ' skipped.
        If (Me.Site Is Nothing OrElse Not Me.Site.DesignMode) Then
            LoadText()
        End If
    End Sub

    Private Sub LoadText()
        Dim strProgId As String
        strProgId = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        Dim hText As IntPtr
        ' The text data handle is keyed by this assembly's name and is closed with CloseTextData
        ' once all lookups are done.
        hText = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)
        Me.lblMessage.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "PasswordRequest")
        Me.lblError.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "PasswordError")
        Me.NToolTip1.SetToolTip(Me.btnOSK, FZ_FormBase.FZ_FormBase.GetText(hText, "LaunchOSK"))
        FZ_FormBase.FZ_FormBase.CloseTextData(hText)
    End Sub


End Class
