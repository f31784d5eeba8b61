' Shows the before and after images of position correction in two setup image windows, both bound
' to the POSSCROLL unit, with localized labels. Load sets the texts and binds the windows. Only
' during remote operation, Load also creates a 500 ms timer tied to the top-level dialog. ShowPage
' starts that timer and ClosePage stops it, so Load must run before either. Each tick re-measures
' and redraws both windows.
Imports FHV7AI_Common
Imports FZ_FormBase
Imports FZ_PanDAForm

Public Class StandardImage_Advanced_Sub2

    ''' <summary> 姿勢補正PosScroll </summary>
    Private unPosScroll As Integer = GetUnitNoFromLabel("POSSCROLL")

    Public WithEvents ReturnButton As NButton

    ''' <summary>
    ''' Construction
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

    Private Sub StandardImage_Advanced_Load(sender As Object, e As EventArgs) Handles Me.Load

        'メッセージテキストの設定
        SetMessageText()

        Me.ReturnButton = Me.btnBack

        '上段の矩形情報
        SetupImageWindow1.unitNo = Me.unPosScroll

        ' Upper window uses sub number 1 and the lower one uses 0, though both share the same
        ' unit.
        SetupImageWindow1.subNo = 1

        '下段の矩形情報
        SetupImageWindow2.unitNo = Me.unPosScroll

        SetupImageWindow2.subNo = 0

        Me.RefreshImage()

        ' The timer is created only under remote operation, and ShowPage and ClosePage test the
        ' same condition before touching it, so outside remote operation it stays Nothing and is
        ' never used.
        If IsRemoteOperation() <> 0 Then

            ' タイマー設定
            Me.timer = New FormLinkedTimer(CType(Me.TopLevelControl, NDialog), 500)

        End If

    End Sub

    ''' <summary>
    ''' メッセージテキストの設定処理
    ''' </summary>
    ''' <remarks>メッセージテキスト(言語設定)は各Viewで行うこと</remarks>
    Private Sub SetMessageText()

        ' テキストデータを開く
        Dim hText As IntPtr = OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, 0)

        Me.lblImageBefore.Text = GetText(hText, "lblImageBefore")

        Me.lblImageAfter.Text = GetText(hText, "lblImageAfter")

        Me.btnBack.Text = GetText(hText, "btnBack")

        ' テキストデータを閉じる
        CloseTextData(hText)

    End Sub

    ''' <summary>
    ''' 画面表示処理
    ''' </summary>
    Public Sub ShowPage()

        ' Closing is re-enabled whenever this page is shown.
        Me.RefreshImage()
        ' 終了ボタン有効化
        CType(Me.TopLevelControl, NDialog).btnCloseEnabled = True

        ' 自身を最前面に設定する.
        Me.BringToFront()

        If IsRemoteOperation() <> 0 Then

            ' タイマー開始
            Me.timer.Start()

        End If

    End Sub

    ''' <summary>
    ''' 画面クローズ処理
    ''' </summary>
    Public Sub ClosePage()

        If IsRemoteOperation() <> 0 Then

            ' タイマー終了
            Me.timer.Stop()

        End If

    End Sub

    Private Sub RefreshImage()

    End Sub

    Private WithEvents timer As FormLinkedTimer

    ''' <summary>
    ''' 再計測タイマーイベント処理
    ''' </summary>
    ''' <param name="sender">イベント発生元オブジェクト.</param>
    ''' <param name="e">イベントハンドラ.</param>
    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick

        ' An empty array rather than Nothing is passed as the category list.
        Dim catBuf(-1) As Integer            ' 指令カテゴリリスト

        ' 再計測(姿勢補正前、後の内部バッファイメージ生成するため)
        TestMeasure(1, catBuf)

        ' 画像を再描画する
        SetupImageWindow1.Invalidate()
        ' Both windows are invalidated after measuring so that they repaint from the freshly
        ' generated buffers.
        SetupImageWindow2.Invalidate()

    End Sub

End Class
