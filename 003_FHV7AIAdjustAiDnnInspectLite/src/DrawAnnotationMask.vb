' Implements an annotation-mask editor in which the user paints or erases strokes on an image
' window for one unit, and reports save errors in dialogs. Mouse down on SetupImageWindow1 starts
' a stroke and sends the first position, each move while stateDrug is set sends a point with the
' pen width and draw/erase flag, and mouse up sends an end marker and then saves the edited image.
' The draw/erase buttons and the four width buttons only keep state that the mouse handlers read
' when they build each position string. Localized dialog texts and width captions are loaded in
' the Load event, so they stay empty until then.
Imports FZ_FormBase
Imports FHV7AI_Common

Public Class DrawAnnotationMask

    '描画幅列挙
    Public Enum PenWidth
        ''' <summary>
        ''' Each value is the pen width in pixels, sent unchanged as the third field of every
        ''' position string.
        ''' </summary>
        Width10 = 10
        Width20 = 20
        Width40 = 40
        Width80 = 80
    End Enum

    '描画幅テキスト
    Private textPixel As String = ""
    'エラーダイアログのタイトル
    Private Dialog_ErrorTitle As String = ""
    Private Dialog_ErrorMsg1 As String = ""
    Private Dialog_ErrorMsg2 As String = ""

    ''' <summary>
    ''' The setter stores the unit number on SetupImageWindow1 and redraws it; the same number
    ''' selects the unit for every GetUnitData, SetUnitData and UnitDataN call in this control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' 映像ウィンドウの表示するユニットNoの設定と取得
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property UnitNo() As Integer
        Set(Value As Integer)
            SetupImageWindow1.unitNo = Value
            SetupImageWindow1.Refresh()
        End Set
        Get
            Return SetupImageWindow1.unitNo
        End Get
    End Property


    ''' <summary>
    ''' 映像ウィンドウの表示するサブNoを設定と取得
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SubNo() As Integer
        Set(Value As Integer)
            SetupImageWindow1.subNo = Value
            SetupImageWindow1.Refresh()
        End Set
        Get
            Return SetupImageWindow1.subNo
        End Get
    End Property


    ''' <summary>
    ''' 結果を表示するラベルに表示するメッセージの設定と取得
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property guidanceMessage() As String
        Set(Value As String)
            lblGuidance.Text = Value
        End Set
        Get
            Return lblGuidance.Text
        End Get
    End Property


    Private _theme As ThemeComponent
    ''' <summary>
    ''' The setter copies the theme's background and panel colours to the control and its panels,
    ''' then hands the same component to each button and the guidance label.
    ''' </summary>
    Public Property Theme() As ThemeComponent
        Get
            Return _theme
        End Get
        Set(ByVal value As ThemeComponent)
            Me._theme = value
            Me.BackColor = _theme.Theme.BackColor

            pnlImage.BackColor = _theme.Theme.BackColor
            pnlDrawMode.BackColor = _theme.Theme.PanelColor
            pnlDrawWidth.BackColor = _theme.Theme.PanelColor

            btnDraw.Theme = _theme
            btnErase.Theme = _theme
            btnDrawWidth10.Theme = _theme
            btnDrawWidth20.Theme = _theme
            btnDrawWidth40.Theme = _theme
            btnDrawWidth80.Theme = _theme
            lblGuidance.Theme = _theme
        End Set
    End Property


    '描画する幅
    Private DrawWidth As Integer = PenWidth.Width80

    '描画モードで画像上で描画するタイミングで押されたボタンの状態
    Private stateDrug As Boolean = False

    ''' <summary>
    ''' 描画時の幅の設定と取得
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PenWidthValue() As PenWidth
        Get
            Return DrawWidth
        End Get
        Set(Value As PenWidth)
            SetDrawWidth(Value)
        End Set
    End Property

    ''' <summary>
    ''' 表示するためのフォームのテキストをセットする
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetMessageText()
        ' The handle from OpenTextData must stay open for all the GetText calls below, and it is
        ' released by CloseTextData only after the last one.
        Dim hText As IntPtr = OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, 0)
        Dialog_ErrorTitle = GetText(hText, "Dialog_ErrorTitle")
        Dialog_ErrorMsg1 = GetText(hText, "Dialog_ErrorMsg1")
        Dialog_ErrorMsg2 = GetText(hText, "Dialog_ErrorMsg2")

        ' Width captions are the number followed by the localized unit text, so the width 40
        ' button shows "40" joined to the "Pixel" text.
        textPixel = GetText(hText, "Pixel")
        btnDrawWidth10.Text = "10" + textPixel
        btnDrawWidth20.Text = "20" + textPixel
        btnDrawWidth40.Text = "40" + textPixel
        btnDrawWidth80.Text = "80" + textPixel

        FZ_FormBase.FZ_FormBase.CloseTextData(hText)
    End Sub

    ''' <summary>
    ''' 教示時にアノテーション処理のために描いた画像を保存する
    ''' </summary>
    ''' <returns>ファイル書き込みに失敗した時にはエラーコード0以外の数字を返す</returns>
    ''' <remarks></remarks>
    Private Function SaveEdittedAnootImg(Optional ByVal force As Boolean = False) As Integer

        'アノテーション処理上エラー
        If (CInt(TrainAIExec.UnitDataN(UnitNo, "annotImage2DefArea")) <> 0) Then
            'ダイアログを表示してその内容をログに保存
            FHV7AI_MessageDialog.Show(True, False, False, False, False, Dialog_ErrorTitle, Dialog_ErrorMsg1, Theme, TopLevelControl, New Size())
        End If

        ' The first check only shows a dialog; the save is still attempted, and its value read
        ' from "saveOrgAnnotImage" is the code returned to the caller.
        Dim errCode As Integer = CInt(TrainAIExec.UnitDataN(UnitNo, "saveOrgAnnotImage"))

        '保存処理上エラー
        If (TrainAIExec.UnitDataN(UnitNo, "checkFileWriteError") <> 0) Then
            'ダイアログを表示してその内容をログに保存
            FHV7AI_MessageDialog.Show(True, False, False, False, False, Dialog_ErrorTitle, Dialog_ErrorMsg2, Theme, TopLevelControl, New Size())
        End If

        Return errCode

    End Function

    ''' <summary>
    ''' 描画幅を設定する
    ''' </summary>
    ''' <param name="pnWidth"></param>
    ''' <remarks></remarks>
    Private Sub SetDrawWidth(pnWidth As PenWidth)

        '全部消す
        btnDrawWidth10.State = False
        ' All four buttons are cleared first, so at most one width button is on afterwards.
        btnDrawWidth20.State = False
        btnDrawWidth40.State = False
        btnDrawWidth80.State = False


        ' A value outside the four enum members turns no button on, but the next line still stores
        ' it as DrawWidth.
        Select Case pnWidth
            Case PenWidth.Width10
                btnDrawWidth10.State = True
            Case PenWidth.Width20
                btnDrawWidth20.State = True
            Case PenWidth.Width40
                btnDrawWidth40.State = True
            Case PenWidth.Width80
                btnDrawWidth80.State = True
        End Select

        DrawWidth = pnWidth

    End Sub

    ''' <summary>
    ''' SetMessageText must run here because the error dialog strings and the width captions are
    ''' empty until it does.
    ''' </summary>
    Private Sub DrawAnnotationMask_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '言語テキストのセット
        SetMessageText()
    End Sub


    ''' <summary>
    ''' 書くモードボタンのクリック時の動作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDraw_Click(sender As Object, e As EventArgs) Handles btnDraw.Click
        ' Draw and erase exclusive: MouseMove sends flag 1 while btnDraw is on and flag 0
        ' otherwise.
        btnDraw.State = True
        btnErase.State = False
    End Sub

    ''' <summary>
    ''' 消しゴムボタンのクリック時の動作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnErase_Click(sender As Object, e As EventArgs) Handles btnErase.Click
        btnDraw.State = False
        btnErase.State = True
    End Sub

    ''' <summary>
    ''' 描画幅10ボタンクリック時の動作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDrawWidth10_Click(sender As Object, e As EventArgs) Handles btnDrawWidth10.Click
        SetDrawWidth(PenWidth.Width10)
    End Sub

    ''' <summary>
    ''' 描画幅20ボタンクリック時の動作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDrawWidth20_Click(sender As Object, e As EventArgs) Handles btnDrawWidth20.Click
        SetDrawWidth(PenWidth.Width20)
    End Sub

    ''' <summary>
    ''' 描画幅40ボタンクリック時の動作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDrawWidth40_Click(sender As Object, e As EventArgs) Handles btnDrawWidth40.Click
        SetDrawWidth(PenWidth.Width40)
    End Sub

    ''' <summary>
    ''' 描画幅80ボタンクリック時の動作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDrawWidth80_Click(sender As Object, e As EventArgs) Handles btnDrawWidth80.Click
        SetDrawWidth(PenWidth.Width80)
    End Sub

    ''' <summary>
    ''' 描画ポジションを設定する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetupImageWindow1_MouseDown(sender As Object, e As MouseEventArgs) Handles SetupImageWindow1.MouseDown

        ' Marks that a stroke is in progress; MouseMove and MouseUp act only while this is True.
        stateDrug = True

        '描画ポジションのセット　0,-1,-1ならば描画を行わないXor演算不要
        Dim dResult As Double
        ' The "backupAnnotImage" unit value is read before the stroke's first position is sent.
        FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, "backupAnnotImage", dResult)

        ' The mouse coordinates are passed through GetLawPoint before being sent, so the string
        ' carries its result and not the raw window position.
        Dim p As Point = SetupImageWindow1.GetLawPoint(e.X, e.Y)
        ' The first point of a stroke carries -1 as its fourth field, for example "150,75,80,-1"
        ' at the default width of 80.
        Dim strPos As String = p.X.ToString + "," + p.Y.ToString + "," + DrawWidth.ToString + ",-1"
        dResult = FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "editAnnotImagePos", strPos)

        '映像をリフレッシュする
        SetupImageWindow1.Refresh()
    End Sub

    ''' <summary>
    ''' 描画ポジションを設定する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetupImageWindow1_MouseMove(sender As Object, e As MouseEventArgs) Handles SetupImageWindow1.MouseMove

        If (stateDrug = True) Then
            '描画ポジションのセット　0,-1,-1ならば描画を行わないXor演算不要 
            Dim p As Point = SetupImageWindow1.GetLawPoint(e.X, e.Y)
            Dim strPos As String = ""
            If btnDraw.State = True Then
                ' With draw mode on, width 20 and point (150, 75) the string is "150,75,20,1"; in
                ' erase mode it ends in ",0" instead.
                strPos = p.X.ToString + "," + p.Y.ToString + "," + DrawWidth.ToString + ",1"
            Else
                strPos = p.X.ToString + "," + p.Y.ToString + "," + DrawWidth.ToString + ",0"
            End If
            ' Each move during a drag sends one point and redraws the window, so the stroke
            ' appears as it is painted.
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "editAnnotImagePos", strPos)

            '映像をリフレッシュする
            SetupImageWindow1.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' 描画ポジションを設定する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetupImageWindow1_MouseUp(sender As Object, e As MouseEventArgs) Handles SetupImageWindow1.MouseUp

        If (stateDrug = True) Then
            '描画ポジションのセット　0,-1,-1ならば描画を行わないXor演算不要
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "editAnnotImagePos", "-1,-1,-1,-1")
            SaveEdittedAnootImg()
            ' Cleared after the save, so later moves without a new MouseDown send nothing.
            stateDrug = False
        End If

    End Sub


    ''' <summary>
    ''' 描画ポジションを設定する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetupImageWindow1_MouseLeave(sender As Object, e As EventArgs) Handles SetupImageWindow1.MouseLeave
        ' Leaving the window ends the drag without sending the end marker or saving; a later
        ' MouseUp then does nothing because stateDrug is already False.
        stateDrug = False

    End Sub
End Class
