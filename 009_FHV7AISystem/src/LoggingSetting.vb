' Loads localized labels for an image-logging settings page, shows the stored logging mode (0, 1
' or 2) on a toggle switch and two radio buttons, and writes the mode and a logging directory back
' whenever the user changes them. The bLoadPage flag stays False while Load sets up the controls,
' so the change handlers it triggers do not write anything back. ChangeLoggingMode works out the
' mode number and then calls SetLoggingDirectory. CustomRadioButton paints its own glyph and text
' while disabled, so the text color can be chosen.
Imports FHV7AI_Common

Public Class LoggingSetting

    '===================================================================================================
    ' 定数宣言
    '===================================================================================================

    'ﾛｷﾞﾝｸﾞDirectory名設定
    Private lblText_LoggingOn As String = ""
    ''' <summary>
    ''' Filled in Load from the text resource and shown on lblToggle; they stay empty until Load has
    ''' run.
    ''' </summary>
    Private lblText_LoggingOff As String = ""

    ''' <summary>
    ''' Parts of the logging path; with scene group number 3, SetLoggingDirectory builds
    ''' "E:\LOGGING\3\RUN".
    ''' </summary>
    Private Const EDRIVE As String = "E:\"
    Private Const LOGGING_DIRECTORY As String = "LOGGING"
    Private Const RUN_DIRECTORY As String = "RUN"
    ''' <summary>
    ''' Section name and key names passed to GetSystemData and SetSystemData.
    ''' </summary>
    Private Const IDENT_LOGGING As String = "Logging"
    Private Const IDENT_LOGGINGMODE As String = "imageLogging"
    Private Const IDENT_LOGGINGDIRECTORY As String = "imageLoggingDirectory"

    '===================================================================================================
    ' 変数宣言
    '===================================================================================================

    Private bLoadPage As Boolean = False


    ''' <summary>
    ''' ページがロードされた時に実行される処理
    ''' </summary>
    Private Sub LoggingSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim theme As ThemeBase
        theme = SystemTheme.Theme



        'XMLファイルのオープン
        Dim textHandle As IntPtr
        ' The handle is used for every GetText call below and is closed only after the last one.
        textHandle = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)
        'メッセージIDに対するテキストを取得
        lblText_LoggingOn = FZ_FormBase.FZ_FormBase.GetText(textHandle, "lblToggle_ON")
        lblText_LoggingOff = FZ_FormBase.FZ_FormBase.GetText(textHandle, "lblToggle_OFF")

        lblImageLoggingSetting.Text = FZ_FormBase.FZ_FormBase.GetText(textHandle, "LoggingSetting_lblImageLoggingSetting")
        lblImageLogging.Text = FZ_FormBase.FZ_FormBase.GetText(textHandle, "LoggingSetting_lblImageLogging")
        lblLoggingCondition.Text = FZ_FormBase.FZ_FormBase.GetText(textHandle, "LoggingSetting_lblLoggingCondition")

        rdoImgSaveAll.Text = FZ_FormBase.FZ_FormBase.GetText(textHandle, "LoggingSetting_rdoImgSaveAll")
        rdoImgCaseNG.Text = FZ_FormBase.FZ_FormBase.GetText(textHandle, "LoggingSetting_rdoImgCaseNG")

        FZ_FormBase.FZ_FormBase.CloseTextData(textHandle)
        '----ロギング有無状態表示----

        Dim LoggingMode As Integer = 0

        ' The stored mode means 0 for off, 1 for NG images only and 2 for all images, as the
        ' Select Case below maps it.
        FZ_FormBase.FZ_FormBase.GetSystemData(IDENT_LOGGING, IDENT_LOGGINGMODE, LoggingMode)

        ' A value other than 0, 1 or 2 matches no Case, so the controls keep their designer
        ' defaults.
        Select Case LoggingMode
            Case 0
                ' Setting Checked here raises CheckedChanged, but bLoadPage is still False, so
                ' nothing is written back.
                ToggleSwitch1.Checked = False
            Case 1
                ToggleSwitch1.Checked = True
                rdoImgCaseNG.Checked = True
            Case 2
                ToggleSwitch1.Checked = True
                rdoImgSaveAll.Checked = True
        End Select

        If ToggleSwitch1.Checked Then
            lblToggle.Text = lblText_LoggingOn
        Else
            lblToggle.Text = lblText_LoggingOff
        End If


        Me.BackColor = theme.BackColor

        flowPanel.BackColor = theme.PanelColor
        flowPanel.BorderStyle = BorderStyle.None

        ' Set only after the controls have been filled, which turns on writing from the change
        ' handlers.
        bLoadPage = True

        '初期表示のToggle内容
        If ToggleSwitch1.Checked Then
            lblToggle.Text = lblText_LoggingOn
            ' Panel2 is enabled only while logging is on, so the condition radio buttons can be
            ' changed only then.
            Panel2.Enabled = True
        Else
            lblToggle.Text = lblText_LoggingOff
            Panel2.Enabled = False
        End If


    End Sub

    Private Sub ToggleSwitch1_CheckedChanged(sender As Object, e As EventArgs) Handles ToggleSwitch1.CheckedChanged

        ' Ignores the changes that Load itself makes.
        If bLoadPage Then
            If ToggleSwitch1.Checked Then
                lblToggle.Text = lblText_LoggingOn
                Panel2.Enabled = True
            Else
                lblToggle.Text = lblText_LoggingOff
                Panel2.Enabled = False
            End If
            ' Turning the toggle on or off stores the mode at once.
            ChangeLoggingMode()

        End If

    End Sub
    Private Sub ChangeLoggingMode()

        ' Mode 2 for all images and mode 1 for NG only; the toggle off, or on with neither radio
        ' checked, stores 0.
        If rdoImgSaveAll.Checked And ToggleSwitch1.Checked Then
            FZ_FormBase.FZ_FormBase.SetSystemData(IDENT_LOGGING, IDENT_LOGGINGMODE, 2)
        ElseIf rdoImgCaseNG.Checked And ToggleSwitch1.Checked Then
            FZ_FormBase.FZ_FormBase.SetSystemData(IDENT_LOGGING, IDENT_LOGGINGMODE, 1)
        Else
            FZ_FormBase.FZ_FormBase.SetSystemData(IDENT_LOGGING, IDENT_LOGGINGMODE, 0)

        End If
        ' The directory depends only on the toggle, not on which radio button is checked.
        SetLoggingDirectory(If(ToggleSwitch1.Checked, 1, 0))
    End Sub

    Private Sub SetLoggingDirectory(ByVal mode As Integer)
        Dim loggingDirectory As String = ""
        ' When mode is 0 the key is set to an empty string, which clears the directory.
        If mode <> 0 Then
            Dim runNoDir As String
            ' The scene group number becomes a folder name, with RUN under it.
            runNoDir = System.IO.Path.Combine(FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo().ToString(), RUN_DIRECTORY)
            loggingDirectory = System.IO.Path.Combine(System.IO.Path.Combine(EDRIVE, LOGGING_DIRECTORY), runNoDir)
        End If

        FZ_FormBase.FZ_FormBase.SetSystemData(IDENT_LOGGING, IDENT_LOGGINGDIRECTORY, loggingDirectory)
    End Sub

    Private Sub rdoImgSaveAll_CheckedChanged(sender As Object, e As EventArgs) Handles rdoImgSaveAll.CheckedChanged
        Console.WriteLine("rdoImgSaveAll_CheckedChanged")
        ' CheckedChanged fires both when rdoImgSaveAll becomes checked and when it becomes
        ' unchecked, so this handler runs whenever its state flips.
        If bLoadPage Then
            ChangeLoggingMode()
        End If
    End Sub
End Class


''' <summary>
''' 非活性時に文字色を変更できるようにし、非活性時に表示されるフォーカス枠を表示しないラジオボタン
''' </summary>
Public Class CustomRadioButton
    Inherits System.Windows.Forms.RadioButton

    ''' <summary>
    ''' 非活性時に表示する文字色
    ''' </summary>
    Private _disabledForeColor As System.Drawing.Color = System.Drawing.SystemColors.GrayText
    ''' <summary>
    ''' These attributes place the property in the Appearance group of the designer's property grid.
    ''' </summary>
    <System.ComponentModel.Category("Appearance"), System.ComponentModel.Description("非活性時に表示する文字色")> _
    Public Property DisabledForeColor() As System.Drawing.Color
        Get
            Return Me._disabledForeColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me._disabledForeColor = value
            ' Repaints at once, so the new color shows without waiting for another redraw.
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' 有効なら基本クラスをコール。無効なら独自処理。
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal pevent As System.Windows.Forms.PaintEventArgs)
        ' Only the disabled state is painted by hand, so the standard grayed text is replaced by
        ' _disabledForeColor.
        If Me.Enabled Then
            ' 有効なら基本クラスをコール
            MyBase.OnPaint(pevent)
            Return
        End If

        ' 背景を塗りつぶす
        pevent.Graphics.Clear(Me.BackColor)

        'ラジオボタンを描画する
        Dim glyphSize As New System.Drawing.Size(14, 14)
        ' Centers the 14-pixel glyph vertically; for a height of 20, (20 - 14) \ 2 = 3 by integer
        ' division.
        Dim glyphLocation As New System.Drawing.Point(0, (Me.Height - glyphSize.Height) \ 2)
        Dim glyphRectangle As New System.Drawing.Rectangle(glyphLocation, glyphSize)
        ' Uses themed disabled glyphs when visual styles are active, and classic ControlPaint
        ' drawing otherwise.
        If System.Windows.Forms.Application.RenderWithVisualStyles AndAlso System.Windows.Forms.VisualStyles.VisualStyleRenderer.IsSupported Then
            'テーマが有効なら、VisualStyleRendererを使用して描画する
            Dim element As System.Windows.Forms.VisualStyles.VisualStyleElement = If(Me.Checked, System.Windows.Forms.VisualStyles.VisualStyleElement.Button.RadioButton.CheckedDisabled, System.Windows.Forms.VisualStyles.VisualStyleElement.Button.RadioButton.UncheckedDisabled)
            Dim renderer As New System.Windows.Forms.VisualStyles.VisualStyleRenderer(element)
            renderer.DrawBackground(pevent.Graphics, glyphRectangle)
        Else
            'ボタンの外観がクラシックスタイルの場合
            Dim state As System.Windows.Forms.ButtonState = If(Me.Checked, System.Windows.Forms.ButtonState.Checked, System.Windows.Forms.ButtonState.Normal) Or System.Windows.Forms.ButtonState.Inactive
            System.Windows.Forms.ControlPaint.DrawRadioButton(pevent.Graphics, glyphRectangle, state)
        End If

        'Textを描画する
        Dim textRectangle As New System.Drawing.Rectangle(glyphRectangle.Right + 2, 0, Me.Width - glyphRectangle.Right - 2, Me.Height)
        'テキストを描画する
        System.Windows.Forms.TextRenderer.DrawText(pevent.Graphics, Me.Text, Me.Font, textRectangle, Me._disabledForeColor, System.Windows.Forms.TextFormatFlags.VerticalCenter)
    End Sub
End Class
