''' <summary>
''' Composite title bar: Title reads and writes the label text, a click on the button is re-raised
''' as ButtonClick with this control as sender, and TitleBackColor paints the control background and
''' both the focused and unfocused button colors alike, so the button blends into the bar.
''' </summary>
Public Class PopupPanelTitle
    ''' <summary>ボタンが押された時に発生するイベント</summary>
    Public Event ButtonClick As System.EventHandler(Of System.EventArgs)

    ''' <summary>タイトル</summary>
    ''' <value></value>
    Public Property Title() As String
        Get
            Return Me.lblTitle.Text
        End Get
        Set(ByVal value As String)
            Me.lblTitle.Text = value
        End Set
    End Property

    Private Sub btnTitle_Click(sender As System.Object, e As System.EventArgs) Handles btnTitle.Click
        RaiseEvent ButtonClick(Me, e)
    End Sub

    ''' <summary>タイトルの背景色</summary>
    ''' <value></value>
    Public Property TitleBackColor() As System.Drawing.Color
        Get
            Return Me.BackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.BackColor = value
            Me.btnTitle.FocusedBackColor = value
            Me.btnTitle.NoFocusedBackColor = value
        End Set
    End Property

End Class
