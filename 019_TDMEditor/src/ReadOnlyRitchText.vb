' RichTextBox that keeps the caret hidden and insets its text. After mouse down, focus, either
' scroll and any text change, the base handler runs first and then the user32 HideCaret call
' follows. Setting TextPadding and every resize call UpdateTextArea, which sends the padded client
' rectangle to the control as its formatting rectangle.
#Region "Imports"
Imports System.Runtime.InteropServices
#End Region

Public Class ReadOnlyRitchText
    Inherits System.Windows.Forms.RichTextBox
    'キャレットを表示しない
    Public Function HideCaret() As Boolean
        Return ReadOnlyRitchText.HideCaret(Me.Handle)  'キャレットを非表示に
    End Function

    <DllImport("user32")>
    Private Shared Function HideCaret(ByVal hWnd As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Fields are laid out in Win32 RECT order so the structure can be passed by reference to
    ''' SendMessageRect; setting Width or Height moves only Right or Bottom.
    ''' </summary>
    Private Structure Rect
        Dim Left As Integer
        Dim Top As Integer
        Dim Right As Integer
        Dim Bottom As Integer

        Property Width() As Integer
            Get
                Return Right - Left
            End Get
            Set(ByVal value As Integer)
                Right = Left + value
            End Set
        End Property

        Property Height() As Integer
            Get
                Return Bottom - Top
            End Get
            Set(ByVal value As Integer)
                Bottom = Top + value
            End Set
        End Property
    End Structure

    Private Declare Function SendMessageRect Lib "user32.dll" Alias "SendMessageA" (ByVal window As IntPtr, ByVal msg As Integer, ByVal wParam As IntPtr, ByRef lParam As Rect) As Integer

    Private Const EM_SETRECT As Integer = 179


    Public Overrides Property Font() As System.Drawing.Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal value As System.Drawing.Font)
            ' The RTF is saved before the base font changes and restored after it, then the new
            ' font is applied to all text through a full selection that is collapsed to empty
            ' afterwards.
            Dim keepRTF As String = Me.Rtf
            MyBase.Font = value
            Me.Rtf = keepRTF
            Me.SelectAll()
            Me.SelectionFont = value
            Me.SelectionLength = 0
        End Set
    End Property

    'キャレットを非表示
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseDown(e)
        Me.HideCaret()
    End Sub

    'キャレットを非表示
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)
        Me.HideCaret()
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        Me.UpdateTextArea()
    End Sub

    Protected Overrides Sub OnHScroll(ByVal e As System.EventArgs)
        MyBase.OnHScroll(e)
        Me.HideCaret()
    End Sub

    Protected Overrides Sub OnVScroll(ByVal e As System.EventArgs)
        MyBase.OnVScroll(e)
        Me.HideCaret()
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        Me.HideCaret()
    End Sub

    Private m_textPadding As System.Windows.Forms.Padding

    Public Property TextPadding() As System.Windows.Forms.Padding
        Get
            Return Me.m_textPadding
        End Get
        Set(ByVal value As System.Windows.Forms.Padding)
            Me.m_textPadding = value
            Me.UpdateTextArea()
        End Set
    End Property

    Private Sub UpdateTextArea()

        ' Bottom and Right depend on the client size, which is why OnResize calls this again; e.g.
        ' a 200×100 client with padding 5 on every side gives left 5, top 5, right 195, bottom 95.
        Dim r As New Rect
        r.Top = Me.m_textPadding.Top
        r.Left = Me.m_textPadding.Left
        r.Bottom = Me.ClientRectangle.Height - Me.m_textPadding.Bottom
        r.Right = Me.ClientRectangle.Width - Me.m_textPadding.Right
        SendMessageRect(Me.Handle, EM_SETRECT, IntPtr.Zero, r)
    End Sub
End Class
