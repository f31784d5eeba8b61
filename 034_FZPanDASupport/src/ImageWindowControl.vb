' Wraps one native image window of the FZ-PanDA form as three controls: a caption button, a
' measure image panel and an optional zoom combo box. It keeps a local copy of the window's
' layout, unit, magnification, origin, update mode and visibility. Property setters only record
' values and raise the shared _ChangeFlag through ChangeParameter. SetImageWindow lays out the
' three controls and sends the whole record to FZ_PanDAForm only when that flag is set, while
' GetImageWindow and RefreshImageWindow pull the record back and clear it. The native image area
' sits below a 20-pixel caption row holding the button and combo, so every exchange shifts Y and
' height by 20.
Imports System.Drawing

Public Class ImageWindowControl
    ''' <summary>
    ''' Both click events report the window number given to the constructor, so one handler can
    ''' serve several instances.
    ''' </summary>
    Public Event Button_Click(ByVal WindowNo As Integer)
    Public Event Image_Click(ByVal WindowNo As Integer)
    Private WithEvents _btnImage As New FZ_CustomControl.ImageButton
    Private _ButtonImage As ImageList
    Private WithEvents _wndImage As New FZ_CustomControl.MeasureImageWindow
    Private WithEvents cmbMagnification As New System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Public field backing ZoomEnabled; writing it directly skips the re-layout that the property
    ''' setter performs.
    ''' </summary>
    Public zoom_enabled As Boolean = False

    ' ========== 変数定義 ==========
    Private _ChangeFlag As Boolean = False
    Private _ImageMode As FZ_SharedClass.IMG_MODE
    Private _WindowNo As Integer
    Private _LocationX As Integer
    Private _LocationY As Integer
    Private _Width As Integer
    Private _Height As Integer
    Private _UnitNo As Integer
    Private _SubNo As Integer
    Private _Magnification As Double
    Private _OriginX As Integer
    Private _OriginY As Integer
    ''' <summary>
    ''' Native update code mirrored from ImageMode: 3 for Through, 0 for Freeze, 1 for LastNG,
    ''' mapped one way in the ImageMode setter and the other way in GetImageWindow.
    ''' </summary>
    Private _Update As Integer
    Private _Visible As Boolean
    ' ==========
    Dim magnification_List() As Double = {-1, 0.25, 0.5, 1, 2, 4, 8, 16}

    Public Property ZoomEnabled() As Boolean
        Get
            Return zoom_enabled
        End Get
        Set(ByVal value As Boolean)
            zoom_enabled = value
            ' Re-lays out the controls so the zoom combo is shown or hidden at once; this also
            ' sends any pending changes to the native window.
            SetImageWindow()
        End Set
    End Property

    ''' <summary>
    ''' Every overload follows one rule: the dirty flag is set only when the value really differs,
    ''' so writing the same value again causes no native update; the flag is cleared only by
    ''' SetImageWindow or GetImageWindow.
    ''' </summary>
    Private Sub ChangeParameter(ByRef Parameter As Integer, ByVal Value As Integer)
        If Parameter <> Value Then
            _ChangeFlag = True
        End If
        Parameter = Value
    End Sub
    Private Sub ChangeParameter(ByRef Parameter As FZ_SharedClass.IMG_MODE, ByVal Value As FZ_SharedClass.IMG_MODE)
        If Parameter <> Value Then
            _ChangeFlag = True
        End If
        Parameter = Value
    End Sub
    Private Sub ChangeParameter(ByRef Parameter As Double, ByVal Value As Double)
        If Parameter <> Value Then
            _ChangeFlag = True
        End If
        Parameter = Value
    End Sub
    Private Sub ChangeParameter(ByRef Parameter As Boolean, ByVal Value As Boolean)
        If Parameter <> Value Then
            _ChangeFlag = True
        End If
        Parameter = Value
    End Sub

    ''' <summary>
    ''' The ImageList needs at least three images: 0 is the normal button image, 1 the pressed image
    ''' and 2 the normal image used while Active is true.
    ''' </summary>
    Public Sub New(ByVal windowNo As Integer, ByVal parent As System.Windows.Forms.Control, ByVal buttonImage As ImageList)
        _WindowNo = windowNo
        _ButtonImage = buttonImage
        _btnImage.Parent = parent
        _btnImage.ImageEnabledOFF = _ButtonImage.Images(0)
        _btnImage.ImageEnabledON = _ButtonImage.Images(1)

        _wndImage.Parent = parent
        _wndImage.FrameVisible = False
        '倍率コンボボックスの生成
        cmbMagnification.Parent = parent
        cmbMagnification.Visible = True
        cmbMagnification.Font = New System.Drawing.Font("ＭＳ ゴシック", 10, System.Drawing.FontStyle.Regular)
        Dim val As Double
        ' Items are added in the order of magnification_List so SelectedIndex doubles as an index
        ' into that list; -1 becomes the localized AUTO entry and other values a percentage, such
        ' as 0.25 giving 25%.
        For Each val In magnification_List
            If val < 0 Then
                Dim pStrData As IntPtr
                pStrData = FZ_FormBase.FZ_FormBase.OpenTextData("FZ-PanDASupport", 0)
                ' The AUTO text is added only when the text resource opens, and the handle is
                ' closed right after reading it.
                If pStrData <> 0 Then
                    cmbMagnification.Items.Add(FZ_FormBase.FZ_FormBase.GetText(pStrData, "AUTO"))
                    FZ_FormBase.FZ_FormBase.CloseTextData(pStrData)
                End If
            Else
                cmbMagnification.Items.Add((val * 100).ToString & "%")
            End If
        Next
        cmbMagnification.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbMagnification.BringToFront()
        cmbMagnification.Size = New Size(65, 18)
        ' Registers the image panel's window handle for this window number with the native form so
        ' drawing goes into _wndImage; ResetImage repeats this registration.
        FZ_PanDAForm.FZ_PanDAForm.SetImageWindow(_WindowNo, _wndImage.Handle)
    End Sub
    'ウィンドウをコントロールasに変更
    Public Sub ResetImage()
        FZ_PanDAForm.FZ_PanDAForm.SetImageWindow(_WindowNo, _wndImage.Handle)
    End Sub

    Public Property ImageMode() As FZ_SharedClass.IMG_MODE
        Get
            Return _ImageMode
        End Get
        Set(ByVal Value As FZ_SharedClass.IMG_MODE)
            ChangeParameter(_ImageMode, Value)
            ' Only the three listed modes change the update code; any other mode leaves _Update as
            ' it was.
            Select Case _ImageMode
                Case FZ_SharedClass.IMG_MODE.Through
                    ChangeParameter(_Update, 3)
                Case FZ_SharedClass.IMG_MODE.Freeze
                    ChangeParameter(_Update, 0)
                Case FZ_SharedClass.IMG_MODE.LastNG
                    ChangeParameter(_Update, 1)
            End Select
        End Set
    End Property

    Public Property UnitNo() As Integer
        Get
            Return _UnitNo
        End Get
        Set(ByVal Value As Integer)
            ChangeParameter(_UnitNo, Value)
            ' The caption is refreshed only while visible; a hidden control gets it when Visible
            ' turns true. A negative unit gives an empty caption, otherwise unit 2 shows as "2."
            ' followed by its title.
            If Visible Then
                If _UnitNo >= 0 Then
                    _btnImage.Text = String.Format("{0}.{1}", _UnitNo, FZ_FormBase.FZ_FormBase.GetUnitTitle(_UnitNo))
                Else
                    _btnImage.Text = ""
                End If
            End If
        End Set
    End Property

    Public Property SubNo() As Integer
        Get
            Return _SubNo
        End Get
        Set(ByVal Value As Integer)
            ChangeParameter(_SubNo, Value)
        End Set
    End Property

    Public Property LocationX() As Integer
        Get
            Return _LocationX
        End Get
        Set(ByVal Value As Integer)
            ChangeParameter(_LocationX, Value)
        End Set
    End Property

    Public Property LocationY() As Integer
        Get
            Return _LocationY
        End Get
        Set(ByVal Value As Integer)
            ChangeParameter(_LocationY, Value)
        End Set
    End Property

    Public Property Width() As Integer
        Get
            Return _Width
        End Get
        Set(ByVal Value As Integer)
            ChangeParameter(_Width, Value)
        End Set
    End Property

    Public Property Height() As Integer
        Get
            Return _Height
        End Get
        Set(ByVal Value As Integer)
            ChangeParameter(_Height, Value)
        End Set
    End Property

    Public Property Magnification() As Double
        Get
            Return _Magnification
        End Get
        Set(ByVal Value As Double)
            ChangeParameter(_Magnification, Value)
        End Set
    End Property

    Public Property OriginX() As Integer
        Get
            Return _OriginX
        End Get
        Set(ByVal Value As Integer)
            ChangeParameter(_OriginX, Value)
        End Set
    End Property

    Public Property OriginY() As Integer
        Get
            Return _OriginY
        End Get
        Set(ByVal Value As Integer)
            ChangeParameter(_OriginY, Value)
        End Set
    End Property

    Public Property Visible() As Boolean
        Get
            Return _Visible
        End Get
        Set(ByVal Value As Boolean)
            ' The caption is rebuilt only on a hidden-to-visible transition, before the new state
            ' is recorded.
            If Value And Not _Visible Then
                If _UnitNo >= 0 Then
                    _btnImage.Text = String.Format("{0}.{1}", _UnitNo, FZ_FormBase.FZ_FormBase.GetUnitTitle(_UnitNo))
                Else
                    _btnImage.Text = ""
                End If
            End If
            ChangeParameter(_Visible, Value)
        End Set
    End Property
    Private _active As Boolean = False
    ''' <summary>
    ''' Swaps only the normal image between index 2 and 0, and only when the state changes; the
    ''' pressed image set in the constructor is kept.
    ''' </summary>
    Public WriteOnly Property Active() As Boolean
        Set(ByVal value As Boolean)
            If value = True Then
                If _active <> value Then
                    _btnImage.ImageEnabledOFF = _ButtonImage.Images(2)
                End If
            Else
                If _active <> value Then
                    _btnImage.ImageEnabledOFF = _ButtonImage.Images(0)
                End If
            End If
            _active = value
        End Set
    End Property
    Public Function GetImageWindow() As Integer
        Dim visibleValue As Integer
        ' UnitNo and SubNo are passed as properties, so Visual Basic writes the returned values
        ' back through their setters, which may update the caption and set the dirty flag; the
        ' flag is cleared again below.
        Dim ReturnValue As Integer = FZ_PanDAForm.FZ_PanDAForm.GetImageWindow(_WindowNo, _LocationX, _LocationY, _Width, _Height, UnitNo, SubNo, _Magnification, _OriginX, _OriginY, _Update, visibleValue)
        ' Converts the native image rectangle into this control's rectangle by adding the caption
        ' row above it: a native top of 120 and height of 300 are stored as 100 and 320, which
        ' SetImageWindow undoes before sending.
        _LocationY = _LocationY - 20
        _Height = _Height + 20
        ' An update code other than 3, 0 or 1 leaves _ImageMode unchanged.
        Select Case _Update
            Case 3
                _ImageMode = FZ_SharedClass.IMG_MODE.Through
            Case 0
                _ImageMode = FZ_SharedClass.IMG_MODE.Freeze
            Case 1
                _ImageMode = FZ_SharedClass.IMG_MODE.LastNG
        End Select

#Disable Warning BC42016
        _Visible = IIf(visibleValue = 1, True, False)
#Enable Warning BC42016
        ' The image panel's visibility is not set here; RefreshImageWindow does that after calling
        ' this function.
        _btnImage.Visible = Visible
        cmbMagnification.Visible = Visible And zoom_enabled

        ' Local values now match the native window, so nothing is pending.
        _ChangeFlag = False
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Debug aid: reads the raw native values for any window number, without the 20-pixel
    ''' adjustment and without touching this control's fields, and shows them in a message box.
    ''' </summary>
    Public Sub ShowGetImageWindow(ByVal wno As Integer)
        Dim ret As Integer
        Dim rno As Integer
        Dim sno As Integer
        Dim left As Integer
        Dim top As Integer
        Dim wndWidth As Integer
        Dim wndHeight As Integer
        Dim magni As Double
        Dim orgx As Integer
        Dim orgy As Integer
        Dim upd As Integer
        Dim wndVisible As Integer

        ret = FZ_PanDAForm.FZ_PanDAForm.GetImageWindow(wno, left, top, wndWidth, wndHeight, sno, rno, magni, orgx, orgy, upd, wndVisible)

        Dim sWno As String
        Dim sLeft As String
        Dim sTopValue As String
        Dim sWidth As String
        Dim sHeight As String
        Dim sUnitNo As String
        Dim sSubNo As String
        Dim sMagni As String
        Dim sOrgX As String
        Dim sOrgY As String
        Dim sUpdate As String
        Dim sVisible As String

        sWno = "WindowNo: " & wno
        sLeft = "LocationX: " & left
        sTopValue = "LocationY: " & top
        sWidth = "Width: " & wndWidth
        sHeight = "Height: " & wndHeight
        sUnitNo = "UnitNo: " & sno
        sSubNo = "SubNo; " & rno
        sMagni = "Magnification: " & magni
        sOrgX = "OrgX: " & orgx
        sOrgY = "OrgY: " & orgy
        sUpdate = "Update:" & upd
        sVisible = "Visible: " & wndVisible

        MsgBox("GetImageWindow" & vbCrLf & _
            sWno & vbCrLf & _
            sLeft & vbCrLf & sTopValue & vbCrLf & _
            sWidth & vbCrLf & sHeight & vbCrLf & _
            sUnitNo & vbCrLf & sSubNo & vbCrLf & _
            sMagni & vbCrLf & sOrgX & vbCrLf & sOrgY & vbCrLf & _
            sUpdate & vbCrLf & sVisible)
    End Sub

    ''' <summary>
    ''' Debug aid showing the values held in control coordinates, before SetImageWindow moves Y down
    ''' and shrinks the height by 20 for sending.
    ''' </summary>
    Public Sub ShowSetImageWindow()
        Dim sWno As String
        Dim sLeft As String
        Dim sTopValue As String
        Dim sWidth As String
        Dim sHeight As String
        Dim sUnitNo As String
        Dim sSubNo As String
        Dim sMagni As String
        Dim sOrgX As String
        Dim sOrgY As String
        Dim sUpdate As String
        Dim sVisible As String

        sWno = "WindowNo: " & _WindowNo
        sLeft = "LocationX: " & _LocationX
        sTopValue = "LocationY: " & _LocationY
        sWidth = "Width: " & _Width
        sHeight = "Height: " & _Height
        sUnitNo = "UnitNo: " & UnitNo
        sSubNo = "SubNo; " & SubNo
        sMagni = "Magnification: " & _Magnification
        sOrgX = "OrgX: " & _OriginX
        sOrgY = "OrgY: " & _OriginY
        sUpdate = "Update:" & _Update
        sVisible = "Visible: " & Visible

        MsgBox("SetImageWindow" & vbCrLf & _
            sWno & vbCrLf & _
            sLeft & vbCrLf & sTopValue & vbCrLf & _
            sWidth & vbCrLf & sHeight & vbCrLf & _
            sUnitNo & vbCrLf & sSubNo & vbCrLf & _
            sMagni & vbCrLf & sOrgX & vbCrLf & sOrgY & vbCrLf & _
            sUpdate & vbCrLf & sVisible)
    End Sub

    Public Function EraseImageWindow() As Integer
        ' Visible itself flags a change only if the window was shown, so erasing an already hidden
        ' window sends nothing unless other changes are pending.
        Visible = False
        Return SetImageWindow()
    End Function

    ''' <summary>
    ''' Returns the index whose value equals the current magnification exactly; a value not in the
    ''' list, such as 3.0, is replaced by -1 (AUTO) through the property, which sets the dirty flag,
    ''' and index 0 is returned.
    ''' </summary>
    Private Function GeMagnificationIndex() As Integer
        Dim i As Integer

        For i = 0 To magnification_List.Length - 1
            If magnification_List(i) = _Magnification Then
                Return i
            End If
        Next
        Magnification = -1
        Return 0
    End Function
    Public Sub RefreshImageWindow()
        ' Pulls the native state first, so the layout below uses the values the native form
        ' reports.
        GetImageWindow()
        _btnImage.Visible = Visible
        _wndImage.Visible = Visible
        cmbMagnification.Visible = Visible And ZoomEnabled

        If Visible Then
            Dim WidthOffset As Integer = 0
            If cmbMagnification.Visible = True Then
                WidthOffset = cmbMagnification.Width
            Else
                WidthOffset = 0
            End If
            ' Window 0 never syncs its combo. Setting a different SelectedIndex raises
            ' SelectedIndexChanged, which runs CmbMagnification_Change and with it SetImageWindow
            ' and ZoomChanged.
            If _WindowNo > 0 Then cmbMagnification.SelectedIndex = GeMagnificationIndex()
            _btnImage.Location = New Point(_LocationX, _LocationY)
            ' The combo takes the right end of the caption row: with width 300 and a 65-pixel
            ' combo, the button is 235 wide and the combo starts at LocationX + 235; the image
            ' panel fills the area below.
            _btnImage.Size = New Size(_Width - WidthOffset, 20)
            _wndImage.Location = New Point(_LocationX, _LocationY + 20)
            _wndImage.Size = New Size(_Width, _Height - 20)
            cmbMagnification.Location = New Point(_LocationX + Width - WidthOffset, _LocationY)
        End If
        ' Written to the field directly, so a negative unit number becomes 0 without setting the
        ' dirty flag.
        _UnitNo = Math.Max(0, _UnitNo)
    End Sub

    ''' <summary>
    ''' Lays out the controls from the local fields every time but calls the native SetImageWindow
    ''' only when a setter changed something; otherwise the function ends without Return and yields
    ''' 0.
    ''' </summary>
    Public Function SetImageWindow() As Integer
        _btnImage.Visible = Visible
        _wndImage.Visible = Visible
        cmbMagnification.Visible = Visible And ZoomEnabled
        Dim WidthOffset As Integer = 0
        If cmbMagnification.Visible = True Then
            WidthOffset = cmbMagnification.Width
        Else
            WidthOffset = 0
        End If

        ' When the index changes, the SelectedIndexChanged handler re-enters this function and may
        ' already send and clear the pending changes, in which case the send below is skipped.
        If _WindowNo > 0 Then cmbMagnification.SelectedIndex = GeMagnificationIndex()

        If Visible Then
            _btnImage.Location = New Point(_LocationX, _LocationY)
            _btnImage.Size = New Size(_Width - WidthOffset, 20)

            _wndImage.Location = New Point(_LocationX, _LocationY + 20)
            _wndImage.Size = New Size(_Width, _Height - 20)
            cmbMagnification.Location = New Point(_LocationX + Width - WidthOffset, _LocationY)
        End If

        If _ChangeFlag Then
            _ChangeFlag = False
            ' Converts back to native coordinates by moving the top down by the 20-pixel caption
            ' row and shrinking the height by the same amount; visibility is sent as 1 or 0.
            Return FZ_PanDAForm.FZ_PanDAForm.SetImageWindow(_WindowNo, _LocationX, _LocationY + 20, _Width, _Height - 20, UnitNo, SubNo, _Magnification, _OriginX, _OriginY, _Update, IIf(Visible, 1, 0))
        End If
    End Function

    Public Function SetImageWindow(ByVal imageMode As FZ_SharedClass.IMG_MODE) As Integer
        ' Goes through the property so the update code and the dirty flag follow the mode.
        Me.ImageMode = imageMode
        Return SetImageWindow()
    End Function

    Public Function SetImageWindow(ByVal subNo As Integer) As Integer
        Return SetImageWindow(UnitNo, subNo)
    End Function

    Public Function SetImageWindow(ByVal unitNo As Integer, ByVal subNo As Integer) As Integer
        ' A subNo of -1 asks for the nearest camera image unit at or below unitNo; if none is
        ' found, both numbers fall back to the current ones.
        If subNo = -1 Then
            unitNo = SearchCameraUnitNo(unitNo)
            If unitNo = -1 Then
                subNo = Me.SubNo
                unitNo = Me.UnitNo
            End If
        End If
        Me.SubNo = subNo
        Me.UnitNo = unitNo
        Return SetImageWindow()
    End Function

    Public Function SetImageWindow(ByVal rect As Rectangle, ByVal magnification As Double, ByVal originX As Integer, ByVal originY As Integer) As Integer
        ' Comparing a Rectangle with Nothing tests for the default all-zero rectangle, so an empty
        ' rectangle hides the window instead of placing it.
        If rect = Nothing Then
            Return EraseImageWindow()
        Else
            Return SetImageWindow(rect.Left, rect.Top, rect.Width, rect.Height, magnification, originX, originY)
        End If
    End Function

    Public Function SetImageWindow(ByVal locationX As Integer, ByVal locationY As Integer, ByVal width As Integer, ByVal height As Integer, ByVal magnification As Double, ByVal originX As Integer, ByVal originY As Integer) As Integer
        Me.LocationX = locationX
        Me.LocationY = locationY
        Me.Width = width
        Me.Height = height
        Me.Magnification = magnification
        Me.OriginX = originX
        Me.OriginY = originY
        ' Placing a window this way always makes it visible.
        Me.Visible = True
        Return SetImageWindow()
    End Function

    Public Function SetImageWindow(ByVal active As ImageWindowControl) As Integer
        ' With no source window nothing is copied and 0 is returned.
        If active Is Nothing Then
            Return 0
        End If

        ImageMode = active.ImageMode
        UnitNo = active.UnitNo
        SubNo = active.SubNo

        ' A source with zero or negative magnification is in AUTO mode, which is copied here with
        ' the origin reset.
        If active.Magnification <= 0 Then
            ' 自動ZOOM
            Magnification = -1
            OriginX = 0
            OriginY = 0
        Else
            ' Scales magnification and origin by the width ratio so the same image area fits this
            ' window: a source at 2.0, 400 wide, with OriginX -100 gives 1.0 and -50 in a 200-wide
            ' window; origins are kept at or below 0.
            Magnification = (active.Magnification * Width) / active.Width
            Dim newOriginX As Integer = (active.OriginX * Width) / active.Width
            Dim newOriginY As Integer = (active.OriginY * Width) / active.Width
            OriginX = Math.Min(newOriginX, 0)
            OriginY = Math.Min(newOriginY, 0)
        End If

        Return SetImageWindow()
    End Function

    Private Sub btnImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnImage.Click
        RaiseEvent Button_Click(_WindowNo)
    End Sub

    Private Sub wndImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _wndImage.Click
        RaiseEvent Image_Click(_WindowNo)
    End Sub

    Public Function SearchCameraUnitNo(ByVal unitNo As Integer) As Integer

        ' Walks down from the given unit to unit 0 and returns the first whose reported species is
        ' IMAGE_I or IMAGE_D; from 5, if only unit 3 qualifies, 3 is returned. A negative start
        ' skips the loop and gives -1.
        For unitNo = unitNo To 0 Step -1
            Select Case FZ_FormBase.FZ_FormBase.GetUnitInfo(unitNo, FZ_FormBase.FZ_FormBase.UnitInfoKind.UnitCount)
                Case FZ_FormBase.FZ_FormBase.UnitSpecies.IMAGE_I, FZ_FormBase.FZ_FormBase.UnitSpecies.IMAGE_D
                    Return unitNo
            End Select
        Next

        Return -1

    End Function

    Public Event ZoomChanged(ByVal wnd As ImageWindowControl)
    Private drag_flg As Boolean = False
    Private tmpPointX As Integer
    Private tmpPointY As Integer
    Private Sub WindowMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles _wndImage.MouseDown
        ' Dragging pans only with zoom enabled and a fixed magnification; in AUTO mode the press
        ' is ignored.
        If Me.ZoomEnabled And Me.Magnification > 0 Then

            drag_flg = True
            tmpPointX = e.X
            tmpPointY = e.Y
        End If
    End Sub
    Private Sub WindowMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles _wndImage.MouseMove
        If drag_flg Then
            Dim magni As Double = Me.Magnification
            If magni < 0 Then magni = 1.0
            ' Shifts the origin by the mouse movement since the last event, kept at most 0:
            ' OriginX -50 with the mouse moving from x 100 to 90 becomes -60. Each step is sent at
            ' once, and the stored point makes the next move relative.
            OriginX = Math.Min(OriginX - (tmpPointX - e.X), 0)
            OriginY = Math.Min(OriginY - (tmpPointY - e.Y), 0)

            SetImageWindow()

            tmpPointX = e.X
            tmpPointY = e.Y

        End If
    End Sub
    Private Sub WindowMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles _wndImage.MouseUp
        ' Listeners hear of a pan once, on release, not on every move.
        If drag_flg Then
            RaiseEvent ZoomChanged(Me)
        End If
        drag_flg = False

    End Sub

    Private Sub CmbMagnification_Change(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cmbMagnification.SelectedIndexChanged
        ' Image coordinate under the panel centre at the old magnification: width 200, OriginX
        ' -100 and magnification 1 give 200.
        Dim lastx As Integer = ((_wndImage.Width / 2) - OriginX) / Magnification
        Dim lasty As Integer = ((_wndImage.Height / 2) - OriginY) / Magnification

        Magnification = magnification_List(cmbMagnification.SelectedIndex)
        ' AUTO resets the origin to 0, since the native side fits the image itself.
        If Magnification < 0 Then
            OriginX = 0
            OriginY = 0
        Else
            ' Puts that same image point back at the panel centre under the new magnification,
            ' kept at most 0: 200 at magnification 2 gives OriginX = -400 + 100 = -300.
            OriginX = Math.Min((0 - lastx) * Magnification + (_wndImage.Width / 2), 0)
            OriginY = Math.Min((0 - lasty) * Magnification + (_wndImage.Height / 2), 0)
        End If
        SetImageWindow()
        RaiseEvent ZoomChanged(Me)
    End Sub

End Class
