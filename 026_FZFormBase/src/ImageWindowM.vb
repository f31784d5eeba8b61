''' <summary>
''' Shows a black 640x480 surface whose drawing is left wholly to native code: at run time each
''' paint passes the window handle to RefreshImageWindow and background erasing is suppressed, while
''' in the designer only the background is drawn.
''' </summary>
Public Class ImageWindowM
    Private Declare Unicode Function RefreshImageWindow Lib "FZ-VBSupport.dll" Alias "RefreshImageWindow" (ByVal handle As IntPtr) As Integer
  
    Public Sub New()
        MyBase.New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加してください。
        Me.BackColor = Color.Black
        Size = New Size(640, 480)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        If ((Me.Site Is Nothing) OrElse (Not Me.Site.DesignMode)) Then
            RefreshImageWindow(Me.Handle)
        Else
            MyBase.OnPaintBackground(e)
        End If
    End Sub

    ' do nothing to reduce flicker with the through-displaying
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' do nothing
    End Sub

End Class
