' Sets up a vision unit's measurement figure on one setup page and refreshes the unit's standard
' image. On load, the unit's stored figure is read, converted and shown, and the selector is
' synced to it. When the user picks a shape, a default centred figure replaces it; picking the
' same shape again asks for confirmation first. The register button writes the figure back to the
' unit and enables the next button only on success. Dialog and label strings come from the
' assembly's text resources and are kept in fields for the handlers to use.
Imports FZ_CustomControl
Imports FZ_FormBase
Imports FZ_PanDAForm
Imports FHV7AI_Common
Imports FHV7AI_Adjust_AiDnnInspectLite.CommonFunctions
Public Class StandardImage_Advanced_Sub1
    Inherits FHV7AI_Common.UserControlCommon
    Public Event CustomEvent(ByVal sender As Object, ByVal e As FHV7AI_Common.CustomEventArgs)

    '検査目的図形
    Private figure As New FZ_CustomControl.FigureList
    'XPジョブによる閲覧、設定ユニット
    Private unPosMeas As Integer = CommonFunctions.GetUnitNoFromLabel("POSMEAS")
    'ユニットファイルパス
    Private stdFilePath As String = CommonFunctions.GetFirstFilePath(PathResolver.GetPath("STD"))

    Private Sub StandardImage_Advanced_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' リソースを設定する
        SetMessageText()

        ' The image window must be bound to the same unit and sub number that GetUnitFigure and
        ' SetUnitFigure use, so the figure lines up with the displayed image.
        SetupImageWindow1.unitNo = unPosMeas
        SetupImageWindow1.subNo = 0

        '次へボタン制御用クラスメンバへのコピー
        Me.NextButton = btnNext

        'メイン観察図形データのセット
        Dim figureKind As Integer
        Dim kind As Integer
        Dim FigPoint(0) As Integer
        ' FigPoint starts with one element and is passed for the call to fill; figureKind is
        ' handed to the selector below.
        FZ_FormBase.FZ_FormBase.GetUnitFigure(unPosMeas, 0, figureKind, FigPoint)
        Dim newPosMeas As Figure = FigureFunc.ConvertFigureData(FigPoint)

        'プレゼンタにメイン観察図形をセットし、Figureの確定
        figure.Clear()
        figure.Add(newPosMeas)
        FigureComponent1.Figure = figure

        ' Events are suppressed so that SelectedFigureChanged does not fire and replace the loaded
        ' figure with a default centred one.
        FigureSelector1.SuppressEvents = True
        FigureSelector1.FigureKind = figureKind
        FigureSelector1.SelectedFigure = newPosMeas.type
        FigureSelector1.SuppressEvents = False

        ' The next button is enabled only when a real figure was stored.
        btnNext.Enabled = newPosMeas.type <> FigureSelector.FigureType.None

        '取得画像表示
        RefreshImage()

    End Sub


    Public Sub ShowPage()
        '取得画像表示
        RefreshImage()

        'ダイアログの非表示ボタン不活性、ページインフォのuc取得
        CType(Me.TopLevelControl, FHV7AI_Common.NDialog).btnCloseEnabled = False
        ' CType requires this control to be hosted in an NDialog; any other top-level control
        ' raises an InvalidCastException.
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Assigned from btnNext during load, so it is Nothing until then.
    ''' </summary>
    Public WithEvents NextButton As FHV7AI_Common.NButton

    Private Sub RefreshImage()

        '標準画像ユニットファイルパス取得
        Dim stdFilePath As String = CommonFunctions.GetFirstFilePath(PathResolver.GetPath("STD"))
        ' One loop and no unit list are passed to TestMeasure; the window is then invalidated so
        ' it repaints with the result.
        Dim loopNum As Integer = 1
        Dim unitNoList As Integer() = Nothing
        ' 取得した画像をSetupImageWindowaに表示する
        FZ_PanDAForm.FZ_PanDAForm.TestMeasure(stdFilePath, loopNum, unitNoList)

        SetupImageWindow1.Invalidate()

    End Sub

    ''' <summary>
    ''' 多言語ファイル読込
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetMessageText()

        ' The handle must stay open until every string is read and is released by CloseTextData at
        ' the end.
        Dim msgData As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, 0)

        ' Dialog strings go through GetTextEx so their {crlf} markers become line breaks, while
        ' label strings keep the marker as literal text.
        MSG_DialogTitle = GetTextEx(msgData, "Dialog_Confirm")
        MSG_DialogMessage = GetTextEx(msgData, "Dialog_ClearFigure")

        StandardImageAdvancedText6 = FZ_FormBase.FZ_FormBase.GetText(msgData, "lblStandardImageAdvanced6")
        StandardImageAdvancedText7 = FZ_FormBase.FZ_FormBase.GetText(msgData, "lblStandardImageAdvanced7")

        StandardImageAdvancedText1 = FZ_FormBase.FZ_FormBase.GetText(msgData, "lblStandardImageAdvanced1")
        StandardImageAdvancedText2 = FZ_FormBase.FZ_FormBase.GetText(msgData, "lblStandardImageAdvanced2")

        ModelRegistText = FZ_FormBase.FZ_FormBase.GetText(msgData, "btnModelRegist")

        WarningText = GetTextEx(msgData, "lblWarning")
        Dialog_ErrorTitle = GetTextEx(msgData, "Dialog_ErrorTitle")

        NLabel1.Text = StandardImageAdvancedText1
        NLabel2.Text = StandardImageAdvancedText2
        NLabel6.Text = StandardImageAdvancedText6
        NLabel7.Text = StandardImageAdvancedText7

        btnModelRegist.Text = ModelRegistText
        btnNext.Text = FZ_FormBase.FZ_FormBase.GetText(msgData, "btnNext")

        FZ_FormBase.FZ_FormBase.CloseTextData(msgData)

    End Sub
    ''' <summary>
    ''' メッセージに改行コードを設定
    ''' </summary>
    ''' <param name="p"></param>
    ''' <param name="textIdent"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetTextEx(ByVal p As IntPtr, ByVal textIdent As String) As String
        ' For example, "Clear{crlf}OK?" becomes "Clear" and "OK?" on two lines.
        Return FZ_FormBase.FZ_FormBase.GetText(p, textIdent).Replace("{crlf}", vbCrLf)
    End Function

#Region "図形入力エリアイベントハンドラー"


    Private Sub FigureSelector1_SelectedFigureChanged(sender As Object, e As System.EventArgs) Handles FigureSelector1.SelectedFigureChanged
        ' The figure is cleared first, so choosing None leaves an empty list and nothing is drawn.
        figure.Clear()

        '選択切り替えなのでセレクトされた図形を登録
        Select Case FigureSelector1.SelectedFigure
            Case FigureSelector.FigureType.Rectangle
                figure.Add(FigureFunc.CreateBoxAtCenter(SetupImageWindow1, FigureFunc.DrawPosition.CenterWindow, DRAW_MODE.FIXED, Color.Aqua, 3))
            Case FigureSelector.FigureType.Ellipse
                figure.Add(FigureFunc.CreateEllipseAtCenter(SetupImageWindow1, FigureFunc.DrawPosition.CenterWindow, DRAW_MODE.FIXED, Color.Aqua, 3))
            Case FigureSelector.FigureType.Polygon
                figure.Add(FigureFunc.CreatePolygonAtCenter(SetupImageWindow1, FigureFunc.DrawPosition.CenterWindow, DRAW_MODE.FIXED, Color.Aqua, 3))
            Case FigureSelector.FigureType.None
                '登録しない
        End Select

        ' Reassigning the list makes the component pick up the change; the next button state is
        ' not changed here.
        FigureComponent1.Figure = figure

        '表示更新
        SetupImageWindow1.Invalidate()
    End Sub

    Private Sub FigureSelector1_ReselectFigure(sender As Object, e As System.EventArgs) Handles FigureSelector1.ReselectFigure

        ' Only OK replaces the current figure; on cancel, the user's edited figure stays as it is.
        If FHV7AI_MessageDialog.Show(True, True, False, False, False, MSG_DialogTitle, MSG_DialogMessage, MyBase.Theme, TopLevelControl, Nothing) = Windows.Forms.DialogResult.OK Then

            figure.Clear()

            '同じ図形がクリックされたときは、名寄せ図形を表示する
            Select Case FigureSelector1.SelectedFigure
                Case FigureSelector.FigureType.Rectangle
                    figure.Add(FigureFunc.CreateBoxAtCenter(SetupImageWindow1, FigureFunc.DrawPosition.CenterWindow, DRAW_MODE.FIXED, Color.Aqua, 3))
                Case FigureSelector.FigureType.Ellipse
                    figure.Add(FigureFunc.CreateEllipseAtCenter(SetupImageWindow1, FigureFunc.DrawPosition.CenterWindow, DRAW_MODE.FIXED, Color.Aqua, 3))
                Case FigureSelector.FigureType.Polygon
                    figure.Add(FigureFunc.CreatePolygonAtCenter(SetupImageWindow1, FigureFunc.DrawPosition.CenterWindow, DRAW_MODE.FIXED, Color.Aqua, 3))
                Case FigureSelector.FigureType.None
                    '登録しない
            End Select

            FigureComponent1.Figure = figure

            '表示更新
            SetupImageWindow1.Invalidate()

        End If

    End Sub
#End Region

    '登録ボタン押下
    Private Sub btnModelRegist_Click(sender As System.Object, e As System.EventArgs) Handles btnModelRegist.Click

        '検査図形を設定
        Dim result As Boolean = (FigureComponent1.SetUnitFigure(unPosMeas, 0))
        ' After every register attempt, whether it succeeds or not, autoReference is reset to 0.0.
        FZ_FormBase.FZ_FormBase.SetUnitData(unPosMeas, "autoReference", 0.0)

        ' The next button follows the write result, so the user can only go on after a successful
        ' write; the image is refreshed in either case.
        btnNext.Enabled = result
        RefreshImage()

        If Not result Then
            FHV7AI_MessageDialog.Show(True, False, False, False, False, Dialog_ErrorTitle, WarningText, Theme, TopLevelControl, Nothing)
        End If

    End Sub

    Private Sub SetupImageWindow1_DisplayUpdate(sender As Object, e As System.EventArgs) Handles SetupImageWindow1.DisplayUpdate

        ' Blocks the UI thread for 20 ms on each display update.
        Threading.Thread.Sleep(20)
    End Sub


    ''' <summary>
    ''' These fields are filled by SetMessageText during load and read later by the reselect and
    ''' register handlers.
    ''' </summary>
    Private MSG_DialogTitle As String
    Private MSG_DialogMessage As String

    Private StandardImageAdvancedText6 As String
    Private StandardImageAdvancedText7 As String

    Private StandardImageAdvancedText1 As String
    Private StandardImageAdvancedText2 As String

    Private ModelRegistText As String

    Private WarningText As String

    'helpbox用
    Private Dialog_ErrorTitle As String

End Class
