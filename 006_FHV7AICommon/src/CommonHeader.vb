''' <summary>
''' A header bar control that shows mode, job and program labels and a guidance box, and has four
''' buttons. The host sets these through properties. Each setter stores the value and passes it
''' straight to the matching child control, so the display follows the last value assigned. Button
''' clicks are passed on to the host as events with no arguments. At load time, outside the
''' designer, it reads the tooltips and the job button caption from text data. In the designer it
''' skips both that and the program-name dictionary lookup.
''' </summary>
Public Class CommonHeader
    Private _theme As ThemeComponent

    Public Property Theme As ThemeComponent
        Get
            Return _theme
        End Get
        Set(value As ThemeComponent)
            ' Nothing is also passed on to every child control, but the guidance font is changed
            ' only when a theme is given.
            _theme = value
            '部品にテーマを設定
            Me.btnSystemConfig.Theme = value
            Me.btnSave.Theme = value
            Me.btnHelpDetail.Theme = value
            Me.btnJobSwitch.Theme = value
            Me.lblJob.Theme = value
            Me.lblMode.Theme = value
            Me.lblProgram.Theme = value

            If _theme IsNot Nothing Then
                Me.rtGuidance.Font = _theme.Theme.BodyFont
            End If
        End Set
    End Property

    Private _mode As String
    Public Property Mode As String
        Get
            Return _mode
        End Get
        Set(value As String)
            _mode = value
            Me.lblMode.Text = _mode
        End Set
    End Property

    Private _job As String
    Public Property Job As String
        Get
            Return _job
        End Get
        Set(value As String)
            _job = value
            Me.lblJob.Text = _job

            'ツールチップに全文表示
            Me.NToolTip1.SetToolTip(Me.lblJob, Me.lblJob.Text)
        End Set
    End Property

    Private _program As String
    Public Property Program As String
        Get
            Return _program
        End Get
        Set(value As String)
            _program = value
            ' Null or empty clears the label without any dictionary lookup.
            If String.IsNullOrEmpty(_program) Then
                Me.lblProgram.Text = ""
            Else
                'デザインモード以外の時はプログラム名を辞書から取得
                If Not (Me.Site IsNot Nothing AndAlso Me.Site.DesignMode) Then
                    ' _program is used as a dictionary key, so the getter returns the key, not the
                    ' translated text that is shown.
                    Me.lblProgram.Text = MultiLang.ProgramName(_program)
                Else
                    Me.lblProgram.Text = _program
                End If
            End If
        End Set
    End Property

    Public Sub SetProgramLabel(text As String)
        ' Changes only the shown text and leaves Program holding its earlier key. A later Program
        ' assignment overwrites this text.
        Me.lblProgram.Text = text
    End Sub

    Private _saveEnabled As Boolean
    ''' <summary>
    ''' The String is converted to Boolean on assignment. "True" or "False" in any letter case
    ''' works, and so does numeric text, where any non-zero number means True. Other text throws
    ''' InvalidCastException. The getter returns "True" or "False".
    ''' </summary>
    Public Property SaveEnabled As String
        Get
            Return _saveEnabled
        End Get
        Set(value As String)
            'Trueのときに表示
            _saveEnabled = value
            Me.btnSave.Visible = _saveEnabled
        End Set
    End Property

    Private _systemConfigEnabled As Boolean
    ''' <summary>
    ''' Converts its String value in the same way as SaveEnabled.
    ''' </summary>
    Public Property SystemConfigEnabled As String
        Get
            Return _systemConfigEnabled
        End Get
        Set(value As String)
            'Trueのときに表示
            _systemConfigEnabled = value
            Me.btnSystemConfig.Visible = _systemConfigEnabled
        End Set
    End Property

    Private _jobSwitchEnabled As Boolean
    ''' <summary>
    ''' Converts its String value in the same way as SaveEnabled.
    ''' </summary>
    Public Property JobSwitchEnabled As String
        Get
            Return _jobSwitchEnabled
        End Get
        Set(value As String)
            'Trueのときに表示
            _jobSwitchEnabled = value
            Me.btnJobSwitch.Visible = _jobSwitchEnabled
        End Set
    End Property

    Private _guideText As String
    Public Property GuideText As String
        Get
            Return _guideText
        End Get
        Set(value As String)
            _guideText = value
            ' RTF takes priority. While GuideRtf holds text, a new GuideText is only stored, not
            ' shown.
            If String.IsNullOrEmpty(_guideRtf) Then
                Me.rtGuidance.Text = _guideText
            End If
        End Set
    End Property

    Private _guideRtf As String
    Public Property GuideRtf As String
        Get
            Return _guideRtf
        End Get
        Set(value As String)
            '_guideRtfがString.Emptyでない時、_guideTextの値に関係なく、RTF値を設定
            _guideRtf = value
            ' This replaces the shown text whatever GuideText holds. Setting GuideRtf back to
            ' empty does not bring GuideText back, so assign GuideText again.
            ' An empty value clears the box (Mono's Rtf does not take Nothing).
            If String.IsNullOrEmpty(_guideRtf) Then
                Me.rtGuidance.Clear()
            Else
                Me.rtGuidance.Rtf = _guideRtf
            End If
        End Set
    End Property

    ''' <summary>
    ''' The host subscribes to these events to act on the header buttons. This control does no work
    ''' of its own on a click.
    ''' </summary>
    Public Event JobSwitchClicked()
    Public Event SystemConfigClicked()
    Public Event SaveClicked()
    Public Event HelpClicked()

    Private Sub JobSwitch_Click(sender As Object, e As EventArgs) Handles btnJobSwitch.Click
        RaiseEvent JobSwitchClicked()
    End Sub

    Private Sub SystemConfig_Click(sender As Object, e As EventArgs) Handles btnSystemConfig.Click
        RaiseEvent SystemConfigClicked()
    End Sub

    Private Sub Save_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        RaiseEvent SaveClicked()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelpDetail.Click
        RaiseEvent HelpClicked()
    End Sub

    Private Sub CommonHeader_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'ガイダンス用RichTextBoxでRTF原稿データが追加された時に
        'フォント割り当て不足になるとエラー発生するので２バイト文字を普通の文字に割り当てる指定
        rtGuidance.LanguageOption = RichTextBoxLanguageOptions.DualFont

        'デザインモード以外の時はテキストを辞書から取得
        If Not (Me.Site IsNot Nothing AndAlso Me.Site.DesignMode) Then
            LoadText()
        End If
    End Sub


    ''' <summary>
    ''' テキストをロード
    ''' </summary>
    Private Sub LoadText()
        Dim assemblyName = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        ' The handle is opened on this assembly's text data. Each GetText lookup below uses it,
        ' and CloseTextData releases it afterwards.
        Dim handleId = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, 0)
        Me.NToolTip1.SetToolTip(btnHelpDetail, FZ_FormBase.FZ_FormBase.GetText(handleId, "DetailHelp"))      '詳細ヘルプ
        Me.NToolTip1.SetToolTip(btnSave, FZ_FormBase.FZ_FormBase.GetText(handleId, "SaveExecute"))          '設定保存
        Me.NToolTip1.SetToolTip(btnSystemConfig, FZ_FormBase.FZ_FormBase.GetText(handleId, "SystemConfig")) 'システム設定
        ' A semicolon in the text becomes a line break, so "A;B" shows as two lines on the button.
        Me.btnJobSwitch.Text = FZ_FormBase.FZ_FormBase.GetText(handleId, "JobOperation").Replace(";", vbCrLf)
        FZ_FormBase.FZ_FormBase.CloseTextData(handleId)
    End Sub
End Class
