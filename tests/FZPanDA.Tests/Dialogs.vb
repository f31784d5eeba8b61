Imports System.Reflection

''' <summary>
''' Answers the modal dialogs that a command opens, in their order: each step waits until a form of
''' its type shows, then runs on it, posted to the message loop so that a step may open the next
''' dialog (the next step on the same form waits until the step before it is done). A dialog that
''' no step expects is cancelled after a few seconds and noted in Unexpected.
''' </summary>
Friend NotInheritable Class DialogSteps
    Implements IDisposable

    Private ReadOnly steps As New Queue(Of Tuple(Of Type, Action(Of Form)))
    Private ReadOnly poll As New Timer() With {.Interval = 50}
    Private ReadOnly known As New HashSet(Of Form)
    Private ReadOnly busy As New HashSet(Of Form)
    Private waited As Integer = 0
    Public ReadOnly Unexpected As New List(Of String)

    Public Sub New()
        For Each f As Form In Application.OpenForms
            known.Add(f)
        Next
        AddHandler poll.Tick, AddressOf Tick
        poll.Start()
    End Sub

    Public Function Add(Of T As Form)(ByVal body As Action(Of T)) As DialogSteps
        Return Add(GetType(T), Sub(f As Form) body(CType(f, T)))
    End Function

    Public Function Add(ByVal formType As Type, ByVal body As Action(Of Form)) As DialogSteps
        steps.Enqueue(Tuple.Create(formType, body))
        Return Me
    End Function

    ''' <summary>The steps not taken yet, by form type.</summary>
    Public ReadOnly Property Left() As String()
        Get
            Return steps.Select(Function(s) s.Item1.Name).ToArray()
        End Get
    End Property

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim open As Form() = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso Not known.Contains(f)).ToArray()
        If open.Length = 0 Then Return
        Dim top As Form = open(open.Length - 1)
        If busy.Contains(top) Then Return
        If steps.Count > 0 AndAlso steps.Peek().Item1.IsInstanceOfType(top) Then
            Dim s As Tuple(Of Type, Action(Of Form)) = steps.Dequeue()
            busy.Add(top)
            waited = 0
            top.BeginInvoke(Sub()
                                Try
                                    s.Item2.Invoke(top)
                                Catch ex As Exception
                                    Unexpected.Add(top.GetType().Name & ": " & ex.Message)
                                    top.DialogResult = DialogResult.Cancel
                                End Try
                                If top.IsDisposed OrElse top.DialogResult <> DialogResult.None Then known.Add(top)
                                busy.Remove(top)
                            End Sub)
        ElseIf top.Modal Then
            waited += 1
            If waited > 100 Then
                Unexpected.Add(top.GetType().Name & " " & String.Join(" ", top.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
                waited = 0
                top.DialogResult = DialogResult.Cancel
            End If
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        poll.Stop()
        poll.Dispose()
    End Sub
End Class

Friend Module Ui

    ''' <summary>Clicks a button as the user does (its OnClick).</summary>
    Sub Press(ByVal ctrl As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctrl, {EventArgs.Empty})
    End Sub

    ''' <summary>Hands ctrl the window message msg (its point at in the low and high words of lParam), as Mono's message loop does.</summary>
    Sub Deliver(ByVal ctrl As Control, ByVal msg As Integer, ByVal wParam As Integer, Optional ByVal at As Drawing.Point = Nothing)
        GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctrl, {Message.Create(ctrl.Handle, msg, New IntPtr(wParam), New IntPtr(at.Y << 16 Or at.X))})
    End Sub

    ''' <summary>Clicks the button or tool strip button name of form.</summary>
    Sub Press(ByVal form As Form, ByVal name As String)
        Dim found As Control() = form.Controls.Find(name, True)
        If found.Length > 0 Then
            Press(found(0))
            Return
        End If
        Dim controls As New Stack(Of Control)({form})
        While controls.Count > 0
            Dim c As Control = controls.Pop()
            Dim strip As ToolStrip = TryCast(c, ToolStrip)
            If strip IsNot Nothing AndAlso strip.Items.ContainsKey(name) Then
                strip.Items(name).PerformClick()
                Return
            End If
            For Each child As Control In c.Controls
                controls.Push(child)
            Next
        End While
        Throw New ArgumentException(name)
    End Sub

    ''' <summary>Types text into the number box name of form and takes it with Enter.</summary>
    Sub Type(ByVal form As Form, ByVal name As String, ByVal text As String)
        Dim box As TextBox = Find(Of Control)(form, name).Controls.OfType(Of TextBox)().Single()
        box.Text = text
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {New KeyEventArgs(Keys.Enter)})
    End Sub

    ''' <summary>Answers a message or confirmation with result.</summary>
    Function Answer(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    ''' <summary>The main menu's item of that name, at any depth.</summary>
    Function MenuItem(ByVal main As Form, ByVal name As String) As ToolStripMenuItem
        Dim items As New Stack(Of ToolStripItem)(main.MainMenuStrip.Items.Cast(Of ToolStripItem)())
        While items.Count > 0
            Dim item As ToolStripMenuItem = TryCast(items.Pop(), ToolStripMenuItem)
            If item Is Nothing Then Continue While
            If item.Name = name Then Return item
            For Each child As ToolStripItem In item.DropDownItems
                items.Push(child)
            Next
        End While
        Throw New ArgumentException(name)
    End Function

    ''' <summary>Runs body with a controller of its own: an empty data root in a new folder.</summary>
    Sub WithNewController(ByVal body As Action(Of String))
        Dim oldRoot As String = Environment.GetEnvironmentVariable("FZ_DATA_ROOT")
        Dim root As String = Path.Combine(Path.GetTempPath(), "shell" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(root)
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", root)
        Try
            body(root)
        Finally
            Environment.SetEnvironmentVariable("FZ_DATA_ROOT", oldRoot)
            Directory.Delete(root, True)
        End Try
    End Sub

End Module

Friend Module Shell

    ''' <summary>Opens the main window as the program's start does, runs body on it and closes it.</summary>
    Sub WithMainWindow(ByVal body As Action(Of FZ_PanDA.MainWindow))
        Dim main As New FZ_PanDA.MainWindow()
        Try
            main.Show()
            Application.DoEvents()
            body(main)
        Finally
            If Not main.IsDisposed Then main.Close()
            main.Dispose()
        End Try
    End Sub

    ''' <summary>Chooses the main menu command name, answering the dialogs it opens with steps.</summary>
    Sub Command(ByVal main As Form, ByVal name As String, ByVal steps As DialogSteps)
        Using steps
            MenuItem(main, name).PerformClick()
            Assert.Empty(steps.Unexpected.Concat(steps.Left))
        End Using
    End Sub

    ''' <summary>
    ''' Clicks item, which starts a program and waits for it. While it runs, the shell's messages
    ''' ask done; once it answers True, the program is ended as its user would. Answers whether
    ''' that happened (the program is ended anyway after a minute).
    ''' </summary>
    Function ClickWhileItRuns(ByVal item As ToolStripItem, ByVal done As Func(Of Boolean)) As Boolean
        Dim reached As Boolean = False
        Dim check As New Timer() With {.Interval = 100}
        AddHandler check.Tick, Sub()
                                   If Started().Length = 0 OrElse Not done() Then Return
                                   reached = True
                                   check.Stop()
                                   Array.ForEach(Started(), Sub(p) p.Kill())
                               End Sub
        check.Start()
        Using lastly As New Threading.Timer(Sub(state) Array.ForEach(Started(), Sub(p) p.Kill()), Nothing, 60000, Threading.Timeout.Infinite)
            item.PerformClick()
        End Using
        check.Dispose()
        Return reached
    End Function

    ''' <summary>The programs this process started (their parent process, in /proc).</summary>
    Private Function Started() As Diagnostics.Process()
        Dim self As String = Diagnostics.Process.GetCurrentProcess().Id.ToString()
        Return Diagnostics.Process.GetProcesses().Where(
            Function(p)
                Try
                    Return File.ReadAllText("/proc/" & p.Id & "/stat").Split(")"c).Last().Split(" "c)(2) = self
                Catch ex As IOException
                    Return False
                End Try
            End Function).ToArray()
    End Function

    Function SystemData(ByVal section As String, ByVal key As String) As String
        Dim value As String = ""
        FZ_FormBase.FZ_FormBase.GetSystemData(section, key, value)
        Return value
    End Function

End Module
