''' <summary>
''' Drives a native image display for a unit and sub number. The unit, sub number, magnification and
''' origin are stored here, and all four go to SetupDisp together whenever the unit, sub-number or
''' magnification setter, Redraw, EndUpdate, a paint or a resize runs. While throughDisp is on, a
''' timer passes the handle to SetupDispThrough on every tick; switching it off calls
''' SetupDispThrough with a zero handle and then ImageUpdate. BeginUpdate and EndUpdate bracket a
''' batch of changes so SetupDisp runs once at the end, and no native call is made in the designer.
''' </summary>
Public Class ImageWindowS
    Private Declare Unicode Function SetupDisp Lib "FZ-VBSupport.dll" Alias "SetupDisp" (ByVal handle As IntPtr, ByVal unitNo As Integer, ByVal subNo As Integer, ByRef magnification As Double, ByVal originX As Integer, ByVal originY As Integer) As Integer
    Private Declare Unicode Function SetupDispThrough Lib "FZ-VBSupport.dll" Alias "SetupDispThrough" (ByVal handle As IntPtr, ByVal unitNo As Integer) As Integer
    Private Declare Unicode Function ImageUpdate Lib "FZ-VBSupport.dll" Alias "ImageUpdate" () As Integer

    Private _unitNo As Integer
    Private _subNo As Integer
    Private _magnification As Double
    ''' <summary>
    ''' Magnification as handed to SetupDisp, which takes it ByRef. GetMagnification reads this
    ''' copy, while _magnification keeps the value the caller set.
    ''' </summary>
    Private _magnification2 As Double
    Private _origin As Point
    Private _throughDisp As Boolean
    ''' <summary>
    ''' Public flag that only OnPaint and OnResize consult; the setters, Redraw and the timer ignore
    ''' it.
    ''' </summary>
    Public redrawDisabled As Boolean
    ''' <summary>
    ''' Set by BeginUpdate and cleared by EndUpdate; while it is set, no path in this class makes a
    ''' native call.
    ''' </summary>
    Private redrawDisabled2 As Boolean

    Public Property unitNo() As Integer
        Get
            Return _unitNo
        End Get
        Set(ByVal value As Integer)
            _unitNo = value
            ' Until the window exists the values wait for its first paint: a handle made before
            ' the form's own (the designer sets these first) leaves the window unshown under Mono.
            If redrawDisabled2 = False AndAlso IsHandleCreated Then
                If (Me.Site Is Nothing) OrElse (Not Me.Site.DesignMode) Then
                    _magnification2 = _magnification
                    SetupDisp(Me.Handle, _unitNo, _subNo, _magnification2, _origin.X, _origin.Y)
                End If
            End If
        End Set
    End Property

    Public Property subNo() As Integer
        Get
            Return _subNo
        End Get
        Set(ByVal value As Integer)
            _subNo = value
            If redrawDisabled2 = False AndAlso IsHandleCreated Then
                If (Me.Site Is Nothing) OrElse (Not Me.Site.DesignMode) Then
                    _magnification2 = _magnification
                    SetupDisp(Me.Handle, _unitNo, _subNo, _magnification2, _origin.X, _origin.Y)
                End If
            End If
        End Set
    End Property

    Public Property magnification() As Double
        Get
            Return _magnification
        End Get
        Set(ByVal value As Double)
            _magnification = value
            If redrawDisabled2 = False AndAlso IsHandleCreated Then
                If (Me.Site Is Nothing) OrElse (Not Me.Site.DesignMode) Then
                    _magnification2 = _magnification
                    SetupDisp(Me.Handle, _unitNo, _subNo, _magnification2, _origin.X, _origin.Y)
                End If
            End If
        End Set
    End Property

    Public Property origin() As Point
        Get
            Return _origin
        End Get
        Set(ByVal value As Point)
            ' Only stored; the new origin reaches SetupDisp on the next setter, Redraw, paint or
            ' resize.
            _origin = value
        End Set
    End Property

    Public Property throughDisp() As Boolean
        Get
            Return _throughDisp
        End Get
        Set(ByVal value As Boolean)
            If redrawDisabled2 = False Then
                If (Me.Site Is Nothing) OrElse (Not Me.Site.DesignMode) Then
                    ' Only a true-to-false change makes native calls; setting true just enables
                    ' the timer, and setting false twice does nothing further.
                    If _throughDisp = True AndAlso value = False Then
                        SetupDispThrough(System.IntPtr.Zero, _unitNo)
                        ImageUpdate()
                    End If
                End If
            End If

            _throughDisp = value
            Timer1.Enabled = _throughDisp
        End Set
    End Property

    Public Sub Redraw()
        If redrawDisabled2 = False Then
            If (Me.Site Is Nothing) OrElse (Not Me.Site.DesignMode) Then
                _magnification2 = _magnification
                ' Unlike the setters, this doesn't wait for IsHandleCreated; reading Me.Handle
                ' creates the handle if it doesn't exist yet.
                SetupDisp(Me.Handle, _unitNo, _subNo, _magnification2, _origin.X, _origin.Y)
            End If
        End If
    End Sub

    Public Function GetMagnification() As Double
        ' Example: before any SetupDisp call _magnification2 is 0, so this returns 1; after
        ' magnification = 2.5 and a setup that leaves it at 2.5, it returns 2.5.
        If _magnification2 > 0 Then
            Return _magnification2
        Else
            Return 1
        End If
    End Function

    Public Sub BeginUpdate()
        redrawDisabled2 = True
    End Sub

    Public Sub EndUpdate()
        redrawDisabled2 = False
        ' Changes made between BeginUpdate and EndUpdate are applied here in one SetupDisp call.
        Redraw()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        If redrawDisabled = False And redrawDisabled2 = False Then
            If (Me.Site Is Nothing) OrElse (Not Me.Site.DesignMode) Then
                _magnification2 = _magnification
                SetupDisp(Me.Handle, _unitNo, _subNo, _magnification2, _origin.X, _origin.Y)
            Else
                MyBase.OnPaintBackground(e)
            End If
        End If
    End Sub

    ' do nothing to reduce flicker with the through-displaying
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' do nothing
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        If redrawDisabled = False And redrawDisabled2 = False AndAlso IsHandleCreated Then
            If (Me.Site Is Nothing) OrElse (Not Me.Site.DesignMode) Then
                _magnification2 = _magnification
                SetupDisp(Me.Handle, _unitNo, _subNo, _magnification2, _origin.X, _origin.Y)
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If redrawDisabled2 = False Then
            Try
                If (Me.Site Is Nothing) OrElse (Not Me.Site.DesignMode) Then
                    ' Exceptions from the native call are swallowed, so a failing tick never
                    ' leaves the handler and the next tick tries again.
                    SetupDispThrough(Me.Handle, _unitNo)
                End If
            Catch ex As Exception
                ' do nothing
            End Try
        End If
    End Sub

End Class
