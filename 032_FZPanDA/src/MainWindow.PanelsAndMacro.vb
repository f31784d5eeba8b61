' Provides the main window's nested add-in menu item, layout and display panels, and wrappers for
' the macro program. Clicking an add-in menu item runs an application found under GetCoreRAPath
' and then calls CheckUwfOverlayAvailable. Unless the item is marked nonstop, measurement is
' stopped before the run and started again afterwards. The layout panel reads SnapToGrid,
' _layoutmode and GridSize from the MainWindow that hosts it. The macro wrappers turn exceptions
' into -1 or an empty array.
Imports FZ_PanDASupport.FZ_SharedClass
Imports FZ_SharedClass.SharedData
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_CustomControl


Partial Public Class MainWindow
    Inherits FZ_PanDAForm.FZ_PanDAForm

#Region "Control color setting"
    Public Enum ALIGNMENT_PATERN
        ALIGNMENT_2x1
        ALIGNMENT_3x1
        ALIGNMENT_2x2
    End Enum
#End Region

#Region "Menu bar"
    ''' <summary>
    ''' Add menu item class for AddIn menu
    ''' </summary>
    Public Class MenuItemAddin
        Inherits ToolStripMenuItem

        ''' <summary>
        ''' Passed to Execute as the command text, together with the application path.
        ''' </summary>
        Private command As String
        Private applicationName As String
        ''' <summary>
        ''' Selects whether OnClick launches directly or stops measurement first and restarts it
        ''' afterwards.
        ''' </summary>
        Private nonstop As Boolean

        ''' <summary>
        ''' Initialize
        ''' </summary>
        ''' <param name="_text">Name of AddIn function</param>
        ''' <param name="_applicationName">Application name</param>
        ''' <param name="_command">AddIn command text</param>
        ''' <param name="_nonstop">True: Continuous AddIn, False: AddIn </param>
        Public Sub New(ByVal _text As String, ByVal _applicationName As String, ByVal _command As String, ByVal _nonstop As Boolean)
            MyBase.New()

            Me.Text = _text
            Me.command = _command
            Me.applicationName = _applicationName
            ' The control name comes from the application name, so two items for the same
            ' application get the same Name; the other constructor lets the caller choose it.
            Me.Name = "Menu" + _applicationName
            Me.nonstop = _nonstop
        End Sub

        ''' <summary>
        ''' Initialize
        ''' </summary>
        ''' <param name="_name">Control name</param>
        ''' <param name="_text">Display name of AddIn menu</param>
        ''' <param name="_applicationName">Application name</param>
        ''' <param name="_command">AddIn command text</param>
        ''' <param name="_nonstop">True: Continuous AddIn, False: AddIn </param>
        Public Sub New(ByVal _name As String, ByVal _text As String, ByVal _applicationName As String, ByVal _command As String, ByVal _nonstop As Boolean)
            MyBase.New()

            Me.Text = _text
            Me.command = _command
            Me.applicationName = _applicationName
            Me.Name = "Menu" + _name
            Me.nonstop = _nonstop
        End Sub

        ''' <summary>
        ''' On click AddIn Menu
        ''' </summary>
        Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
            ' Nonstop items launch without touching measurement; the other branches depend on the
            ' result of MeasureStop.
            If Me.nonstop Then
                'Non stop
                Execute(System.IO.Path.Combine(GetCoreRAPath(), Me.applicationName), Me.command)
                CheckUwfOverlayAvailable()
            ElseIf MeasureStop() Then
                'Stop is failed
                Dim _data As IntPtr = OpenTextData("FZ-PanDA", 0)
                MessageDialog.Show(GetText(_data, "RemoteEdit"))
                CloseTextData(_data)
                Return
            Else
                'Stop is succeeded
                Execute(System.IO.Path.Combine(GetCoreRAPath(), Me.applicationName), Me.command)
                CheckUwfOverlayAvailable()
                ' Runs only on the branch where this method itself stopped measurement, after the
                ' launch and overlay check.
                MeasureStart()
            End If

        End Sub

    End Class
#End Region

#Region " Load display panel "

    Public Class LayoutPanel
        Inherits Panel

#Region " On paint "

        ''' <summary>
        ''' On paint events
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)

            ' Skips drawing in the designer, before the top-level control is converted to
            ' MainWindow below.
            If DesignMode() Then Return

            ' The panel must be hosted inside a MainWindow, because the grid settings are read
            ' from it.
            Dim mc As MainWindow = TopLevelControl

            If mc.SnapToGrid AndAlso mc._layoutmode = True Then
                ' Lines start at 0 and include the far edge: with width 100 and GridSize 20,
                ' vertical lines are drawn at x = 0, 20, 40, 60, 80 and 100.
                e.Graphics.Clear(BackColor)
                Dim pen As New Pen(Color.White)
                pen.DashStyle = Drawing2D.DashStyle.Dot

                For x As Integer = 0 To ClientRectangle.Width Step mc.GridSize
                    e.Graphics.DrawLine(pen, x, 0, x, ClientRectangle.Height())
                Next
                For y As Integer = 0 To ClientRectangle.Height Step mc.GridSize
                    e.Graphics.DrawLine(pen, 0, y, ClientRectangle.Width, y)
                Next
                pen.Dispose()
            End If
        End Sub

#End Region

#Region "Size support"

        ''' <summary>
        ''' Initialize
        ''' </summary>
        Public Sub New()
            ' Double buffering avoids flicker when the whole grid is repainted.
            DoubleBuffered = True
        End Sub

        ''' <summary>
        ''' On resize events
        ''' </summary>
        Protected Overrides Sub OnResize(ByVal eventargs As EventArgs)
            MyBase.OnResize(eventargs)
            ' The grid spans the entire client area, so all of it is redrawn at the new size.
            Invalidate()
        End Sub
#End Region

    End Class

    Public Class DisplayPanel
        Inherits Panel

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Overridden: Suppresses automatic scrolling when focus changes.
        ''' </summary>
        Protected Overrides Function ScrollToControl( _
            ByVal activeControl As System.Windows.Forms.Control _
        ) As System.Drawing.Point
            ' Returning the current scroll position, negated in the AutoScrollPosition convention,
            ' keeps the view still instead of scrolling to the focused control.
            Return New Point(-HorizontalScroll.Value, -VerticalScroll.Value)
        End Function
    End Class

#End Region

#Region "Macro program extension functions"

    Public Function Macro_LoadProgram(ByVal fileName As String) As Integer
        ' A relative name such as "a.txt" resolves to the install path's MacroProgram\a.txt; the
        ' loader's result is returned unchanged.
        Dim path As String = System.IO.Path.Combine(GetFzPath(FzPathKind.InstallPath), "MacroProgram\" & fileName)
        Return MacroProgram.LoadProgram(path)
    End Function

    Public Function Macro_GetSubroutineList(ByRef subroutineList() As String, Optional ByVal _option As Integer = 0) As Integer
        Try
            ' Returns the library's result, or -1 if it throws.
            Macro_GetSubroutineList = MacroProgram.GetSubroutineList(subroutineList, _option)
        Catch
            Macro_GetSubroutineList = -1
        End Try
    End Function

    Public Function Macro_SubroutineList(Optional ByVal _option As Integer = 0) As String()
        ' Starts from an empty array so callers get an empty array rather than Nothing when the
        ' lookup throws; the library fills it through the ByRef argument and its return value is
        ' discarded.
        Macro_SubroutineList = New String() {}
        Try
            MacroProgram.GetSubroutineList(Macro_SubroutineList, _option)
        Catch
        End Try
    End Function
#End Region

End Class
