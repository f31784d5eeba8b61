''' <summary>
''' The test measurement window (TestMeasureView): measures the scene on the camera image, the
''' latest image, an image file or a registered image, without output, shows the selected unit's
''' image and each unit's judge and time, and hands the result to the model for the flow diagram.
''' </summary>
Public Class TestMeasurePresenter
    Inherits PresenterBase

    ''' <summary>
    ''' Period in milliseconds of the continuous-measurement timer. The tick handler skips any tick
    ''' that finds m_isProcessing still set.
    ''' </summary>
    Private Const THROUGH_INTERVAL As Integer = 500

    Private m_view As TestMeasureView
    Private m_mode As Program.Mode
    Private m_measure As New MeasureManager()
    Private WithEvents m_throughTimer As Timer
    ''' <summary>
    ''' This is kept true only while the measure type is Camera. The ThroughMode setter stores false
    ''' otherwise and keeps the timer's Enabled equal to this value.
    ''' </summary>
    Private m_throughMode As Boolean = False
    Private m_resultPosition As DockStyle = DockStyle.Right
    Private m_resultText As New List(Of MeasureDispTLine)
    ''' <summary>
    ''' The sub number of the image shown for the selected unit. It is reset to the first entry of
    ''' m_subNoList whenever the model's selected unit changes.
    ''' </summary>
    Private m_subNo As Integer = 0
    Private m_subNoList As List(Of DispSubNoDefine)
    ''' <summary>
    ''' Zoom factor of the image. Any value of 0 or less means fit to window; in that mode ImageDrag
    ''' does nothing and Zoom treats the old rate as 1.
    ''' </summary>
    Private m_magnification As Double = -1
    Private m_origin As Point = Point.Empty
    ''' <summary>
    ''' Set for the span of Measure or UnitMeasure, and cleared in their Finally blocks even if
    ''' measuring throws. The timer tick reads it, and it is exposed as IsProcessing.
    ''' </summary>
    Private m_isProcessing As Boolean = False
    Private m_progressRegion As Rectangle = Rectangle.Empty

    ''' <summary>
    ''' Subscribes to the model's unit selection, which Close undoes. The first UpdateView asks for
    ''' all three test-measure refresh kinds so the window opens fully drawn.
    ''' </summary>
    Public Sub New(ByVal model As Model, ByVal mode As Program.Mode)
        MyBase.New(model)
        m_mode = mode
        m_subNoList = DispSubNoDefine.CreateList(model.SelectedUnit)
        m_throughTimer = New Timer()
        m_throughTimer.Interval = THROUGH_INTERVAL
        AddHandler m_model.SelectedUnitChanged, AddressOf Model_SelectedUnitChanged
        m_view = New TestMeasureView()
        SetView(m_view)
        UpdateView(RefreshType.TestMeasureBase Or RefreshType.TestMeasureSetupDisp Or RefreshType.TestMeasureProgress)
    End Sub

    Public ReadOnly Property View() As TestMeasureView
        Get
            Return m_view
        End Get
    End Property

    ''' <summary>Shows the window beside the owner (closing it only hides it).</summary>
    Public Sub Show(ByVal owner As IWin32Window)
        ' A window that is already visible is only brought to the front; Show(owner) runs only for
        ' a hidden one.
        If m_view.Visible Then
            m_view.Activate()
        Else
            m_view.Show(owner)
        End If
    End Sub

    ''' <summary>Stops continuous measurement and closes the window for good.</summary>
    Public Sub Close()
        ' The timer is stopped first so no tick calls Measure into the view disposed below. The
        ' model handler is removed so a later unit change no longer reaches this presenter.
        m_throughTimer.Enabled = False
        RemoveHandler m_model.SelectedUnitChanged, AddressOf Model_SelectedUnitChanged
        m_view.Dispose()
    End Sub

    Public ReadOnly Property Mode() As Program.Mode
        Get
            Return m_mode
        End Get
    End Property

#Region "Image source"
    Public Property MeasureMode() As MeasureManager.MeasureType
        Get
            Return m_measure.Type
        End Get
        Set(ByVal value As MeasureManager.MeasureType)
            m_measure.Type = value
            ' Only the camera can run continuously, so leaving Camera switches continuous
            ' measurement off. The ThroughMode setter would store false here anyway.
            If value <> MeasureManager.MeasureType.Camera Then ThroughMode = False
            UpdateView(RefreshType.TestMeasureBase)
        End Set
    End Property

    ''' <summary>The image the next measurement takes, as text.</summary>
    Public ReadOnly Property CurrentImage() As String
        Get
            Return m_measure.GetCurrentMeasureInfo().ToString()
        End Get
    End Property

    ''' <summary>Chooses the image to measure: an image file (one in the registered images folder counts as a registered image) or a logged image.</summary>
    Public Sub ShowSelectForm()
        Using dialog As New FZ_PanDASupport.SelectImageForm()
            ' FileFlg true corresponds to SelectedFileKind 1. Only when FileFlg is false is the
            ' dialog preset with the folder and file chosen before.
            dialog.FileFlg = (m_measure.SelectedFileKind = 1)
            If m_measure.SelectedFile <> "" AndAlso Not dialog.FileFlg Then dialog.FilePath = IO.Path.Combine(m_measure.SelectedFolder, m_measure.SelectedFile)
            If dialog.ShowDialog(m_view) <> DialogResult.OK Then Return
            ' After OK, FileFlg false means a path came back, which goes through SelectImageFile.
            ' FileFlg true means a logged-image index, after which continuous measurement is
            ' stopped here directly.
            If Not dialog.FileFlg Then
                If dialog.FilePath <> "" Then SelectImageFile(FZ_FormBase.FZ_FormBase.GetAbsolutePath(dialog.FilePath))
                Return
            End If
            m_measure.SetLoggingImageIndex(dialog.FileIndex)
            ThroughMode = False
        End Using
    End Sub

    Public Sub SelectImageFile(ByVal filePath As String)
        Dim dir As String = IO.Path.GetDirectoryName(IO.Path.GetFullPath(filePath))
        Dim regDir As String = RegisteredImage.GetRegisteredImageDir()
        ' The directory is compared without regard to case against the registered folder, with
        ' that folder's trailing separator trimmed, because GetDirectoryName gives none. So a
        ' folder set as ...\Reg\ still matches files in it. An empty folder setting sends every
        ' file to SetMeasureFile.
        If Not String.IsNullOrEmpty(regDir) AndAlso String.Compare(dir, IO.Path.GetFullPath(regDir).TrimEnd(IO.Path.DirectorySeparatorChar), True) = 0 Then
            m_measure.SetRegisteredImageFile(filePath)
        Else
            m_measure.SetMeasureFile(filePath)
        End If
        ThroughMode = False
        UpdateView(RefreshType.TestMeasureBase)
    End Sub

    ''' <summary>The file before the present one, measured.</summary>
    Public Sub Previous()
        ' The manager's file position moves first, and then the image is measured at once, so each
        ' step shows a fresh result.
        m_measure.Previous()
        Measure()
    End Sub

    ''' <summary>The file after the present one, measured.</summary>
    Public Sub [Next]()
        m_measure.Next()
        Measure()
    End Sub

    ''' <summary>Saves the present image among the registered images under a name the user gives.</summary>
    Public Sub RegisterImage()
        Dim info As IMeasure = m_measure.GetCurrentMeasureInfo()
        If Not info.CanRegister Then
            ShowMessage("MessageErrorRegisterImage", MessageBoxIcon.Error)
            Return
        End If
        ' The name offered by default is the current time as yyyyMMdd_HHmmss. Cancelling, or an
        ' empty or blank answer, ends without registering.
        Dim form As IInitialValueSetForm = New ValueSetForm(MessageMgr.GetText("BtnRegisterImage"), DateTime.Now.ToString("yyyyMMdd_HHmmss"))
        If form.ShowDialog() <> DialogResult.OK OrElse form.InitialValue.Trim() = "" Then Return
        Dim name As String = form.InitialValue.Trim()
        ' An existing name is replaced only after the user answers Yes. A false return from
        ' ImageRegist is reported with the same message as an image that can't be registered.
        If info.IsExistRegisteredImage(name) Then
            If VariableManager.MessageDialog.ShowMessageDialog(m_view, MessageMgr.GetText("MessageOverwrite"), MessageMgr.GetText("FlowWarnTitle"), _
                                                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return
        End If
        If Not info.ImageRegist(name) Then ShowMessage("MessageErrorRegisterImage", MessageBoxIcon.Error)
    End Sub
#End Region

#Region "Measurement"
    ''' <summary>Measures the scene on the present image.</summary>
    Public Sub Measure()
        ' The flag and the progress refresh come before the measurement, which runs on this
        ' thread. The Finally clears the flag and redraws all three areas even when measuring
        ' throws.
        m_isProcessing = True
        UpdateView(RefreshType.TestMeasureProgress)
        Try
            SetResult(m_measure.GetCurrentMeasureInfo().Measure())
        Finally
            m_isProcessing = False
            UpdateView(RefreshType.TestMeasureBase Or RefreshType.TestMeasureSetupDisp Or RefreshType.TestMeasureProgress)
        End Try
    End Sub

    ''' <summary>Runs the selected unit alone again on the image measured last, and takes its judge and time.</summary>
    Public Sub UnitMeasure()
        Dim unitNo As Integer = m_model.SelectedUnit
        ' A selected unit outside 0 to unit count - 1, such as none selected, leaves the result
        ' untouched.
        If unitNo < 0 OrElse unitNo >= m_model.GetUnitCount() Then Return
        m_isProcessing = True
        UpdateView(RefreshType.TestMeasureProgress)
        Try
            ' The stopwatch spans only ExecuteMeasureProc, so the time recorded is this unit's own
            ' run.
            Dim clock As Stopwatch = Stopwatch.StartNew()
            FZ_FormBase.FZ_FormBase.ExecuteMeasureProc(unitNo)
            Dim time As Integer = CInt(clock.ElapsedMilliseconds)
            Dim result As TestMeasureResult = m_model.MeasureResult
            ' When the model's last result already holds this unit, that result's time and judge
            ' for the unit are updated and the other units' entries are kept. Otherwise a new
            ' result is built from the unit number and the measured time, and it replaces the old
            ' one.
            If result IsNot Nothing AndAlso result.ContainsUnit(unitNo) Then
                result.SetMeasureTime(unitNo, time)
                result.RefreshUnitJudge(unitNo)
            Else
                result = New TestMeasureResult(New Integer() {1, unitNo, 0, 0, time})
            End If
            SetResult(result)
        Finally
            m_isProcessing = False
            UpdateView(RefreshType.TestMeasureBase Or RefreshType.TestMeasureSetupDisp Or RefreshType.TestMeasureProgress)
        End Try
    End Sub

    ''' <summary>Continuous measurement of the camera image (one measurement after another).</summary>
    Public Property ThroughMode() As Boolean
        Get
            Return m_throughMode
        End Get
        Set(ByVal value As Boolean)
            ' Asking for true outside camera mode stores false. The timer follows the stored
            ' value, so it never runs outside camera mode.
            m_throughMode = value AndAlso m_measure.Type = MeasureManager.MeasureType.Camera
            m_throughTimer.Enabled = m_throughMode
            UpdateView(RefreshType.TestMeasureBase)
        End Set
    End Property

    Private Sub m_throughTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_throughTimer.Tick
        ' A tick that finds a measurement still running is dropped, not queued.
        If m_isProcessing Then Return
        Measure()
    End Sub

    Public ReadOnly Property IsProcessing() As Boolean
        Get
            Return m_isProcessing
        End Get
    End Property

    ''' <summary>The screen area of the window's progress bar.</summary>
    Public Property ProgressRegion() As Rectangle
        Get
            Return m_progressRegion
        End Get
        Set(ByVal value As Rectangle)
            m_progressRegion = value
        End Set
    End Property

    Public Sub UpdateRegion()
        m_view.UpdateRegion()
    End Sub

    ''' <summary>
    ''' Builds two lines per unit in unit order: its number and title, then its judge and time
    ''' indented; units the result lacks are skipped. Example: unit 0 OK 12 ms and unit 2 NG 30 ms
    ''' give the header "NG  42 ms", since one NG makes the total NG. A unit judged 0 leaves the
    ''' total OK.
    ''' </summary>
    Private Sub SetResult(ByVal result As TestMeasureResult)
        m_resultText.Clear()
        Dim total As Integer = 0
        Dim totalJudge As Integer = 1
        For unitNo As Integer = 0 To m_model.GetUnitCount() - 1
            If Not result.ContainsUnit(unitNo) Then Continue For
            Dim judge As Integer = result.GetUnitJudge(unitNo)
            Dim time As Integer = result.GetMeasureTime(unitNo)
            total += time
            If judge < 0 Then totalJudge = -1
            m_resultText.Add(New MeasureDispTLine(String.Format("{0}.{1}", unitNo, m_model.GetUnitTitle(unitNo)), False, judge))
            m_resultText.Add(New MeasureDispTLine(String.Format("  {0}  {1} ms", JudgeText(judge), time), True, judge))
        Next
        ' The total line is inserted at the top only after the loop, once the summed time and
        ' combined judge are known. With no units contained it reads "OK  0 ms".
        m_resultText.Insert(0, New MeasureDispTLine(String.Format("{0}  {1} ms", JudgeText(totalJudge), total), True, totalJudge))
        ' The model receives this result object, and UnitMeasure later reads it back through
        ' MeasureResult.
        m_model.SetMeasureResult(result)
    End Sub

    ''' <summary>"OK" for a judge above 0, "NG" for -1, "-" for a unit that gave none.</summary>
    Public Shared Function JudgeText(ByVal judge As Integer) As String
        If judge > 0 Then Return "OK"
        ' Any other value below 1, such as 0 or -2, falls through to "-".
        If judge = -1 Then Return "NG"
        Return "-"
    End Function

    ''' <summary>The result text: the total, then each unit's judge and time.</summary>
    Public ReadOnly Property ResultText() As List(Of MeasureDispTLine)
        Get
            Return m_resultText
        End Get
    End Property

    Public ReadOnly Property ResultPanelPosition() As DockStyle
        Get
            Return m_resultPosition
        End Get
    End Property

    Public Sub ChangeResultPanelPosition()
        ' Toggles between the two docking places; any value other than Right becomes Right.
        m_resultPosition = If(m_resultPosition = DockStyle.Right, DockStyle.Bottom, DockStyle.Right)
        UpdateView(RefreshType.TestMeasureBase)
    End Sub

    Public ReadOnly Property ToolStripImageSize() As Size
        Get
            Return New Size(16, 16)
        End Get
    End Property
#End Region

#Region "Image display"
    ''' <summary>The unit whose image the window shows: the selected unit.</summary>
    Public ReadOnly Property SelectedUnit() As Integer
        Get
            Return m_model.SelectedUnit
        End Get
    End Property

    Private Sub Model_SelectedUnitChanged(ByVal sender As Object, ByVal e As EventArgs)
        m_subNoList = DispSubNoDefine.CreateList(m_model.SelectedUnit)
        ' The shown sub number restarts at the new unit's first list entry, so it names an entry
        ' of the new list.
        m_subNo = m_subNoList(0).SubNo
        UpdateView(RefreshType.TestMeasureSetupDisp)
    End Sub

    Public Property DisplaySubNo() As Integer
        Get
            Return m_subNo
        End Get
        Set(ByVal value As Integer)
            ' Setting the same number again skips the redraw.
            If m_subNo = value Then Return
            m_subNo = value
            UpdateView(RefreshType.TestMeasureSetupDisp)
        End Set
    End Property

    Public ReadOnly Property DisplaySubNoList() As List(Of DispSubNoDefine)
        Get
            Return m_subNoList
        End Get
    End Property

    Public ReadOnly Property DisplaySubNoItem() As DispSubNoDefine
        Get
            For Each item As DispSubNoDefine In m_subNoList
                If item.SubNo = m_subNo Then Return item
            Next
            ' Returns Nothing when m_subNo matches no entry of the list.
            Return Nothing
        End Get
    End Property

    ''' <summary>The image's zoom; -1 fits the image to the window.</summary>
    Public ReadOnly Property DisplayMagnification() As Double
        Get
            Return m_magnification
        End Get
    End Property

    ''' <summary>The image point shown at the window's top left corner.</summary>
    Public ReadOnly Property DisplayOrigin() As Point
        Get
            Return m_origin
        End Get
    End Property

    ''' <summary>Zooms from oldRate to rate, keeping the image point under the cursor in place.</summary>
    Public Sub Zoom(ByVal rate As Double, ByVal oldRate As Double, ByVal location As Point)
        ' Fit mode (-1) or zero counts as 1 so the divisions below stay defined.
        If oldRate <= 0 Then oldRate = 1
        ' The image point under the cursor is origin + location / oldRate, and the new origin
        ' places that point under the cursor again at the new rate. Example: origin (100,50),
        ' cursor (200,100), oldRate 1 and rate 2 give point (300,150) and new origin (200,100).
        Dim x As Double = m_origin.X + location.X / oldRate
        Dim y As Double = m_origin.Y + location.Y / oldRate
        m_origin = New Point(CInt(x - location.X / rate), CInt(y - location.Y / rate))
        m_magnification = rate
        UpdateView(RefreshType.TestMeasureSetupDisp)
    End Sub

    Public Sub ResetZoom()
        ' Returns to fit mode with the origin at the image's corner.
        m_magnification = -1
        m_origin = Point.Empty
        UpdateView(RefreshType.TestMeasureSetupDisp)
    End Sub

    ''' <summary>Moves the image by the mouse's move (in window pixels).</summary>
    Public Sub ImageDrag(ByVal offset As Size)
        ' Dragging does nothing in fit mode.
        If m_magnification <= 0 Then Return
        ' Window pixels are divided by the zoom to get image pixels, and subtracted because moving
        ' the mouse right brings the image's left side into view. At zoom 2, a move of (40,-20)
        ' shifts the origin by (-20,+10).
        m_origin = New Point(CInt(m_origin.X - offset.Width / m_magnification), CInt(m_origin.Y - offset.Height / m_magnification))
        UpdateView(RefreshType.TestMeasureSetupDisp)
    End Sub
#End Region

    Private Sub ShowMessage(ByVal key As String, ByVal icon As MessageBoxIcon)
        ' Every message of this window is titled with the text for the key TestMeasureWindow.
        VariableManager.MessageDialog.ShowMessageDialog(m_view, MessageMgr.GetText(key), MessageMgr.GetText("TestMeasureWindow"), MessageBoxButtons.OK, icon)
    End Sub

End Class
