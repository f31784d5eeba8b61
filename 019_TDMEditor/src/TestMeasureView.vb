' Shows a test-measurement window whose controls mirror state held by a TestMeasurePresenter and
' send user actions back to it. OnUpdate takes a bit mask and redraws only the groups whose flags
' are set: the base layout and result text, the image window's display settings, and the progress
' status. Each control event handler returns at once while IsSuspend is true, and otherwise calls
' one presenter member. Mouse events on imgMain become zoom, zoom-reset and pan requests, and a
' user close only hides the window.
Imports FZ_CustomControl
Imports FZ_FormBase

Public Class TestMeasureView
    Inherits AppFrameLib.PanDAView

    Dim isProcessing As Boolean = False

    Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        SetMessageText()
        ' Application_Idle clears isProcessing each time the application's message loop goes idle.
        AddHandler Application.Idle, AddressOf Me.Application_Idle
    End Sub

    ''' <summary>
    ''' テキストの設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetMessageText()
        Me.Text = MessageMgr.GetText("TestMeasureWindow")
        lblSubNo.Text = MessageMgr.GetText("DisplaySubNo")
        rdoCamera.Text = MessageMgr.GetText("RemeasureCamera")
        rdoLatestImage.Text = MessageMgr.GetText("LatestMeasureImage")
        rdoFile.Text = MessageMgr.GetText("RemeasureFile")
        btnImageRegist.Text = MessageMgr.GetText("BtnRegisterImage")
        lblResultWindowTitle.Text = MessageMgr.GetText("LblResultWindowTitle")
    End Sub

    Private ReadOnly Property Presenter As TestMeasurePresenter
        Get
            ' Casts the base class's m_presenter to the concrete presenter type, so DirectCast
            ' throws InvalidCastException if a presenter of another type was assigned.
            Return DirectCast(Me.m_presenter, TestMeasurePresenter)
        End Get
    End Property

    ''' <summary>
    ''' プログレスバー領域の更新
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateRegion()
        ' Does nothing until both the presenter and the status strip exist.
        If Me.Presenter Is Nothing Then Return
        If Me.stripState Is Nothing Then Return

        ' The size comes from the progress bar, and the location is replaced by a screen point
        ' offset by its left and top margins. For example, a strip at (0, 400) with margins (1, 2)
        ' gives the screen point of client (1, 402).
        Dim newReg As New Rectangle(Me.stripState.Location, Me.toolProgress.Size)
        newReg.Location = Me.PointToScreen(New Point(Me.stripState.Location.X + Me.toolProgress.Margin.Left, Me.stripState.Location.Y + Me.toolProgress.Margin.Top))
        Me.Presenter.ProgressRegion = newReg
    End Sub

#Region "Observer Implementation"
    Public Overrides Sub OnUpdate(sender As Object, type As Integer)
        ' One RefreshManager is shared by the three sub-updates so each can queue controls for
        ' invalidation.
        Dim refreshMgr As New RefreshManager

        ' Several flags may be set in one call, and the groups then run in the fixed order base,
        ' setup display, progress.
        If (type And RefreshType.TestMeasureBase) <> 0 Then OnUpdate_Base(refreshMgr)
        If (type And RefreshType.TestMeasureSetupDisp) <> 0 Then OnUpdate_SetupDisp(refreshMgr)
        If (type And RefreshType.TestMeasureProgress) <> 0 Then OnUpdate_ProgressBar(refreshMgr)
    End Sub
    Public Sub OnUpdate_Base(refreshMgr As RefreshManager)
        ' Modes other than Normal and Template leave the background colour unchanged.
        Select Case Presenter.Mode
            Case Program.Mode.Normal
                pnlResultWindow.BackColor = ViewCommon.COLOR_TITLE_NORMAL
            Case Program.Mode.Template
                pnlResultWindow.BackColor = ViewCommon.COLOR_TITLE_TEMPLATE
        End Select

        '背景部分のサイズ
        Me.pnlResultWindow.Height = Me.Presenter.ToolStripImageSize.Height + 6
        Me.btnChangeLocation.Width = Me.Presenter.ToolStripImageSize.Width + 4

        'オプション
        Me.chkContMeasure.Checked = Me.Presenter.ThroughMode
        Me.imgMain.throughDisp = Me.Presenter.ThroughMode
        If Me.Presenter.ThroughMode = True Then
            Me.chkContMeasure.Image = My.Resources.Through4
        Else
            Me.chkContMeasure.Image = My.Resources.Through3
        End If

        '計測モード
        Select Case Me.Presenter.MeasureMode
            ' Only File mode enables the previous, next and select navigation and the target
            ' label, and only Camera mode enables continuous measurement.
            Case MeasureManager.MeasureType.Camera
                Me.rdoCamera.Checked = True
                Me.btnNext.Enabled = False
                Me.btnPrev.Enabled = False
                Me.lblTargetImage.Enabled = False
                Me.btnSelect.Enabled = False
                Me.chkContMeasure.Enabled = True
            Case MeasureManager.MeasureType.File
                Me.rdoFile.Checked = True
                Me.btnNext.Enabled = True
                Me.btnPrev.Enabled = True
                Me.lblTargetImage.Enabled = True
                Me.btnSelect.Enabled = True
                Me.chkContMeasure.Enabled = False
            Case MeasureManager.MeasureType.LatestImage
                Me.rdoLatestImage.Checked = True
                Me.btnNext.Enabled = False
                Me.btnPrev.Enabled = False
                Me.lblTargetImage.Enabled = False
                Me.btnSelect.Enabled = False
                Me.chkContMeasure.Enabled = False
        End Select

        '表示対象画像
        Me.lblTargetImage.Text = Me.Presenter.CurrentImage

        '右or下
        If Me.Presenter.ResultPanelPosition = DockStyle.Right Then
            Me.btnChangeLocation.BackgroundImage = My.Resources.DockLeft
            Me.pnlResultText.Location = Point.Add(Me.pnlButtonArea.Location, New Size(Me.pnlButtonArea.Width + Me.pnlResultText.Margin.Left, 0))
        ElseIf Me.Presenter.ResultPanelPosition = DockStyle.Bottom Then
            Me.btnChangeLocation.BackgroundImage = My.Resources.DockUp
            Me.pnlResultText.Location = Point.Add(Me.pnlButtonArea.Location, New Size(0, Me.pnlButtonArea.Height + Me.pnlResultText.Margin.Top))
        End If
        ' The size fills the rest of Panel2's client area, less the right or bottom margin, plus
        ' one pixel. For example, a width of 400, X of 60 and right margin of 3 gives 400-3-60+1 =
        ' 338.
        Me.pnlResultText.Width = Me.SplitContainer1.Panel2.ClientRectangle.Width - Me.pnlResultText.Margin.Right - Me.pnlResultText.Location.X + 1
        Me.pnlResultText.Height = Me.SplitContainer1.Panel2.ClientRectangle.Height - Me.pnlResultText.Margin.Bottom - Me.pnlResultText.Location.Y + 1

        'ResultText
        Win32Control.BeginControlUpdate(Me.txtResult)
        Me.txtResult.SuspendLayout()
        Me.txtResult.Text = ""
        For Each line As MeasureDispTLine In Me.Presenter.ResultText
            Dim buf As String = line.message
            If line.newLine Then
                buf &= vbCrLf
            End If
            ' SelectionColor set before AppendText colours the appended text. A judge of -1 is
            ' red, any positive value is black, and 0 or other negatives are gray; newLine adds a
            ' CRLF after the message.
            If line.judge = -1 Then
                Me.txtResult.SelectionColor = Color.Red
            ElseIf line.judge > 0 Then
                Me.txtResult.SelectionColor = Color.Black
            Else
                Me.txtResult.SelectionColor = Color.Gray
            End If
            Me.txtResult.AppendText(buf)
        Next line
        Me.txtResult.ResumeLayout()
        Win32Control.EndControlUpdate(Me.txtResult)
        refreshMgr.Invalidate(Me.txtResult)
    End Sub

    Public Sub OnUpdate_SetupDisp(refreshMgr As RefreshManager)
        ' The sub-number is read once so the image window, numeric box and combo box all get the
        ' same value.
        Dim cSubNo As Integer = Me.Presenter.DisplaySubNo

        'イメージウィンドウの設定をする。
        Me.imgMain.BeginUpdate()
        Me.imgMain.unitNo = Me.Presenter.SelectedUnit
        Me.imgMain.subNo = cSubNo
        Me.imgMain.magnification = Me.Presenter.DisplayMagnification
        Me.imgMain.origin = Me.Presenter.DisplayOrigin
        Me.imgMain.EndUpdate()

        Me.valSubNo.Value = cSubNo

        ' Rebinding the list and then selecting the presenter's item can raise
        ' cmbSubNo_SelectedIndexChanged, which checks IsSuspend first.
        Me.cmbSubNo.DataSource = Me.Presenter.DisplaySubNoList
        Me.cmbSubNo.SelectedItem = Me.Presenter.DisplaySubNoItem

        'イメージウィンドウの再描画をする。
        refreshMgr.Invalidate(Me.imgMain)
    End Sub

    Public Sub OnUpdate_ProgressBar(refreshMgr As RefreshManager)
        If Me.Presenter.IsProcessing Then
            Me.toolStatus.Text = MessageMgr.GetText("StatusMeasure")
        Else
            Me.toolStatus.Text = ""
        End If
        ' Ends by recomputing the progress bar's screen rectangle and passing it to the presenter.
        UpdateRegion()
    End Sub
#End Region

    Private Sub rdoCamera_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoCamera.CheckedChanged, _
                                                                                          rdoFile.CheckedChanged, _
                                                                                             rdoLatestImage.CheckedChanged
        If Me.IsSuspend Then Exit Sub

        ' Select Case True picks the first radio button whose Checked is True. The handler also
        ' runs for the button being unchecked, and then sends the mode of whichever button reads
        ' checked.
        Dim state As Boolean = True
        Select Case state
            Case Me.rdoCamera.Checked
                Me.Presenter.MeasureMode = MeasureManager.MeasureType.Camera
            Case Me.rdoFile.Checked
                Me.Presenter.MeasureMode = MeasureManager.MeasureType.File
            Case Me.rdoLatestImage.Checked
                Me.Presenter.MeasureMode = MeasureManager.MeasureType.LatestImage
        End Select
    End Sub

    '各種ボタン等の押下
    Private Sub btnMeasure_Click(sender As System.Object, e As System.EventArgs) Handles btnMeasure.Click
        If Me.IsSuspend Then Exit Sub

        Me.Presenter.Measure()
    End Sub
    Private Sub chkContMeasure_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkContMeasure.CheckedChanged
        If Me.IsSuspend Then Exit Sub

        Me.Presenter.ThroughMode = Me.chkContMeasure.Checked
    End Sub
    Private Sub btnPrev_Click(sender As System.Object, e As System.EventArgs) Handles btnPrev.Click
        If Me.IsSuspend Then Exit Sub

        Me.Presenter.Previous()
    End Sub
    Private Sub btnNext_Click(sender As System.Object, e As System.EventArgs) Handles btnNext.Click
        If Me.IsSuspend Then Exit Sub

        Me.Presenter.Next()
    End Sub
    Private Sub btnSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnSelect.Click
        If Me.IsSuspend Then Exit Sub

        Me.Presenter.ShowSelectForm()
    End Sub
    Private Sub btnImageRegist_Click(sender As System.Object, e As System.EventArgs) Handles btnImageRegist.Click
        If Me.IsSuspend Then Exit Sub

        Me.Presenter.RegisterImage()
    End Sub
    Private Sub btnChangeLocation_Click(sender As System.Object, e As System.EventArgs) Handles btnChangeLocation.Click
        If Me.IsSuspend Then Exit Sub

        Me.Presenter.ChangeResultPanelPosition()
    End Sub
    Private Sub valSubNo_ValueChanged(sender As System.Object, e As System.EventArgs) Handles valSubNo.ValueChanged
        If Me.IsSuspend Then Exit Sub

        ' CInt rounds the decimal value to the nearest integer, with halves going to the even
        ' number.
        Me.Presenter.DisplaySubNo = CInt(Me.valSubNo.Value)
    End Sub
    Private Sub cmbSubNo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbSubNo.SelectedIndexChanged
        If Me.IsSuspend Then Exit Sub

        ' An empty or rebinding list gives no selected item, so nothing is sent. Any item that is
        ' not a DispSubNoDefine would make DirectCast throw.
        If Me.cmbSubNo.SelectedItem Is Nothing Then Exit Sub

        Me.Presenter.DisplaySubNo = DirectCast(Me.cmbSubNo.SelectedItem, DispSubNoDefine).SubNo
    End Sub
    Private Sub btnUnitMeasure_Click(sender As System.Object, e As System.EventArgs) Handles btnUnitMeasure.Click
        If Me.IsSuspend Then Exit Sub

        Me.Presenter.UnitMeasure()
    End Sub

    ''' <summary>
    ''' アプリケーションがアイドル状態になったとき、呼び出されるイベント関数。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Application_Idle(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.isProcessing = False
    End Sub

    Private Sub TestMeasureView_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only closes made by the user are cancelled and turned into Hide, so the form and its
        ' state survive for reuse; closes from code or shutdown go ahead.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub TestMeasureView_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Me.IsSuspend Then Exit Sub

        ' Shown, Move and Resize all ask the presenter to refresh the region, because the progress
        ' bar's screen rectangle follows the window's position and size.
        Me.Presenter.UpdateRegion()
    End Sub

    Private Sub TestMeasureView_Move(sender As Object, e As EventArgs) Handles Me.Move
        If Me.IsSuspend Then Exit Sub

        Me.Presenter.UpdateRegion()
    End Sub

    Private Sub TestMeasureView_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.IsSuspend Then Exit Sub

        Me.Presenter.UpdateRegion()
    End Sub

#Region "Image Drag"
    ''' <summary>
    ''' 画像ドラッグ用
    ''' </summary>
    ''' <remarks></remarks>
    Dim m_drag As Boolean = False
    ''' <summary>
    ''' Holds the last mouse position seen during a drag, in imgMain client coordinates.
    ''' </summary>
    Dim m_startPoint As Point = Point.Empty
#End Region

    Private Sub imgMain_MouseWheel(sender As Object, e As MouseEventArgs) Handles imgMain.MouseWheel
        Dim rate As Double
        Dim oldRate As Double = Me.imgMain.GetMagnification
        rate = oldRate

        ' Each upward wheel step multiplies the rate by 1.1, and any other delta, zero included,
        ' multiplies it by 0.9. The result is then clamped to 0.01–16, so 15.0 stepping up gives
        ' 16.5, which becomes 16.
        If e.Delta > 0 Then
            rate = oldRate * 1.1
        Else
            rate = oldRate * 0.9
        End If

        If rate < 0.01 Then rate = 0.01
        If rate > 16.0 Then rate = 16.0

        ' The new rate, the old rate and the cursor location all go to the presenter.
        Me.Presenter.Zoom(rate, oldRate, e.Location)
    End Sub

    Private Sub imgMain_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles imgMain.MouseDoubleClick
        Me.Presenter.ResetZoom()
    End Sub

    Private Sub imgMain_MouseDown(sender As Object, e As MouseEventArgs) Handles imgMain.MouseDown
        ' Any mouse button starts a drag.
        m_drag = True
        m_startPoint = e.Location
    End Sub

    Private Sub imgMain_MouseUp(sender As Object, e As MouseEventArgs) Handles imgMain.MouseUp
        m_drag = False
    End Sub

    Private Sub imgMain_MouseMove(sender As Object, e As MouseEventArgs) Handles imgMain.MouseMove
        If Not m_drag Then Exit Sub

        ' Each move sends only the offset since the previous move and then resets the start point,
        ' so panning builds up step by step. For example, moving from (10,10) to (13,8) sends
        ' (3,-2).
        Me.Presenter.ImageDrag(New Size(e.Location.X - m_startPoint.X, e.Location.Y - m_startPoint.Y))
        m_startPoint = e.Location
    End Sub
End Class
