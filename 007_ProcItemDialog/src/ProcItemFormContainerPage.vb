' Hosts a separately built ProcItemForm inside this page. LoadSettings creates the form's class by
' reflection, hides the form's own OK and Cancel buttons and embeds it as a borderless child
' filling pnlBaseArea. When the page closes, ClosingProc passes the page's DialogResult to the
' child and replays a click on the matching hidden button, so the child's own accept or cancel
' handling runs. The page closes only once the child has been disposed; otherwise the close is
' cancelled.
Imports ProcItemTypeDefine
Imports System.Reflection
Public Class ProcItemFormContainerPage

    Private m_title As String
    Private m_posX As Integer
    Private m_posY As Integer
    ''' <summary>
    ''' The embedded form is cleared in ClosingProc once disposed, after which GotFocusProc,
    ''' ClosingProc and AutoScrollState do nothing.
    ''' </summary>
    Private WithEvents m_child As ProcItemForm.ProcItemForm
    ''' <summary>
    ''' These are the child's hidden OK and Cancel buttons, or Nothing when GetButton finds no
    ''' match, in which case closing falls back to m_child.Close.
    ''' </summary>
    Private m_buttonOk As FZ_CustomControl.ImageButton
    Private m_buttonCancel As FZ_CustomControl.ImageButton

    Private m_defaultSize As Size

    Public Sub New()
        m_title = ""
        m_posX = 0
        m_posY = 0
        m_child = Nothing
        m_buttonOk = Nothing
        m_buttonCancel = Nothing
        m_defaultSize = Size.Empty
        InitializeComponent()

    End Sub

    Public Overrides Sub LoadSettings(ByVal unitNo As Integer, ByVal pageInfo As VariableManager.XmlNodeInfo _
    , ByVal paramDef As VariableManager.ParamDefinitionCollection)
        MyBase.LoadSettings(unitNo, pageInfo, paramDef)
        Dim className As String = pageInfo.GetAttribute("className")

        ' The assembly name defaults to the first dot-separated part of the class name; for
        ' example, className "Abc.Def.Form1" loads assembly "Abc". A binaryName attribute
        ' overrides this.
        Dim binaryName As String = Split(className, ".")(0)
        If Not String.IsNullOrEmpty(pageInfo.GetAttribute("binaryName")) Then
            binaryName = pageInfo.GetAttribute("binaryName")
        End If
        m_title = Common.GetText("ProcItemFormTitle")
        Try
            Dim unitKey As String = FZ_FormBase.FZ_FormBase.GetUnitItemIdent(unitNo)
            Dim asm As [Assembly] = System.Reflection.Assembly.Load(binaryName)

            Dim t As Type = asm.[GetType](className)
            ' The class needs a public parameterless constructor and must derive from
            ' ProcItemForm, or the CType below throws.
            Dim instance As Object = Activator.CreateInstance(t, New Object() {})
            m_child = CType(instance, ProcItemForm.ProcItemForm)

            m_buttonOk = GetButton(m_child, "btnOK")
            If m_buttonOk IsNot Nothing Then
                m_buttonOk.Visible = False
            End If

            m_buttonCancel = GetButton(m_child, "btnCancel")
            If m_buttonCancel IsNot Nothing Then
                m_buttonCancel.Visible = False
            End If

            ' The size is captured before docking and border removal, so DefaultFormSize reports
            ' the form's designed client area.
            m_defaultSize = m_child.ClientSize

            m_child.Dock = DockStyle.Fill
            m_child.FormBorderStyle = FormBorderStyle.None
            ' A Form must stop being top-level before it can be added to another control's
            ' Controls collection.
            m_child.TopLevel = False
            m_child.Location = New Point(Me.m_posX, Me.m_posY)
            Me.pnlBaseArea.Controls.Add(m_child)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Overrides Sub GotFocusProc()
        MyBase.GotFocusProc()
        If m_child IsNot Nothing Then
            m_child.Visible = True

        End If
    End Sub

    Public Overrides Sub ClosingProc(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.ClosingProc(e)

        If m_child Is Nothing Then Exit Sub
        ' Copying the result first lets the child's button handlers see whether the page was
        ' accepted.
        m_child.DialogResult = Me.DialogResult
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.Ok_Click(m_child)
        Else
            Me.Cancel_Click(m_child)
        End If

        ' If the child is still alive after the replayed click, the page close is cancelled so the
        ' page stays open with it.
        If m_child.IsDisposed Then
            m_child = Nothing
        Else
            e.Cancel = True
        End If

    End Sub

    Public Overrides ReadOnly Property Title() As String
        Get
            Return m_title
        End Get
    End Property

    Public Overrides WriteOnly Property AutoScrollState() As Boolean
        Set(ByVal Value As Boolean)
            If m_child Is Nothing Then Exit Property
            If Value Then
                ' With scrolling on, the child scrolls whenever its client area is smaller than
                ' 1024 by 694.
                m_child.AutoScrollMinSize = New Size(1024, 694)
            Else
                m_child.AutoScrollMinSize = New Size(0, 0)
            End If
            m_child.AutoScroll = Value
        End Set
    End Property

    Public Overrides ReadOnly Property DefaultFormSize() As System.Drawing.Size
        Get
            Return m_defaultSize
        End Get
    End Property

    Private Function GetButton(ByVal target As ProcItemForm.ProcItemForm, ByVal name As String) As FZ_CustomControl.ImageButton
        ' This holds the last TabControl met at the top level. Only that control's pages are
        ' searched, and only their direct children.
        Dim tabControl As TabControl = Nothing
        For Each comp As Control In target.Controls
            ' Names match case-insensitively, and a control with the right name but another type
            ' is skipped.
            If String.Compare(name, comp.Name, True) = 0 AndAlso TypeOf comp Is FZ_CustomControl.ImageButton Then
                Return CType(comp, FZ_CustomControl.ImageButton)
            End If

            If TypeOf comp Is TabControl Then
                tabControl = CType(comp, TabControl)
            End If

        Next

        If tabControl IsNot Nothing Then
            For Each page As TabPage In tabControl.TabPages
                For Each comp As Control In page.Controls
                    If String.Compare(name, comp.Name, True) = 0 AndAlso TypeOf comp Is FZ_CustomControl.ImageButton Then
                        Return CType(comp, FZ_CustomControl.ImageButton)
                    End If
                Next
            Next
        End If
        Return Nothing
    End Function

    Private Sub Ok_Click(ByVal target As Form)
        If m_buttonOk Is Nothing Then
            m_child.Close()
            Exit Sub
        End If
        ' OnClick is protected on Control, so it is reached by reflection. Invoking it with a
        ' Nothing EventArgs raises the button's Click event, which runs the child's handler as if
        ' the hidden button were pressed.
        Dim clickMethod As MethodInfo = m_buttonOk.GetType().GetMethod("OnClick", BindingFlags.Public Or BindingFlags.NonPublic _
        Or BindingFlags.Instance Or BindingFlags.Static)
        If clickMethod IsNot Nothing Then
            clickMethod.Invoke(m_buttonOk, New Object() {Nothing})
        End If
    End Sub

    Private Sub Cancel_Click(ByVal target As Form)
        ' Without a Cancel button the child is simply closed.
        If m_buttonCancel Is Nothing Then
            m_child.Close()
            Exit Sub
        End If
        Dim clickMethod As MethodInfo = m_buttonCancel.GetType().GetMethod("OnClick", BindingFlags.Public Or BindingFlags.NonPublic _
        Or BindingFlags.Instance Or BindingFlags.Static)
        If clickMethod IsNot Nothing Then
            clickMethod.Invoke(m_buttonCancel, New Object() {Nothing})
        End If
    End Sub

End Class ' ProcItemFormContainerPage
