''' <summary>
''' Shows a modal message box sized to its measured text. The private constructor forces callers
''' through shared ShowMessageWindow, which builds the form, shows it topmost and modally, then
''' disposes it; OK closes it and each TimTopMost tick reasserts TopMost.
''' </summary>
Public Class MessageDialog

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

#Region " コンストラクタ "


    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="message">メッセージ本文</param>
    ''' <param name="title">タイトル</param>
    Private Sub New(ByVal message As String, ByVal title As String)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' コントロールボックスを表示しない
        Me.ControlBox = False

        ' 枠を変える
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle

        'Label サイズを自動変更する
        Dim Graphic As Graphics
        Dim AllMinSize As Integer = 100
        Graphic = Me.CreateGraphics
        Dim Size As SizeF = Graphic.MeasureString(message, lblMessage.Font)
        Graphic.Dispose()
        ' Pads the measured height by 10%, e.g. 20 becomes 22.
        Size.Height = Size.Height * 1.1 'フォントの大きさに少し余裕を持たせる
        lblMessage.Size = Size.ToSize 'サイズを変える
        ' Width is at least 120; height adds 90 for margins and the button row. E.g. a 200x30
        ' label gives 220x120, and the button top becomes 70.
        Me.ClientSize = New Size(Math.Max(AllMinSize + 20, lblMessage.Width + 20), lblMessage.Height + 40 + 50)
        btnOK.Top = Me.ClientSize.Height - 50
        'Labelの位置調整
        lblMessage.Location = New Point(9, 20)

        '文字の大きさを変える
        lblMessage.Font = New Font("ＭＳ ゴシック", 10, FontStyle.Regular)
        btnOK.Text = "OK"
        btnOK.Left = Me.Width / 2 - (40)

        lblMessage.Text = message

        If title = "" Then
            title = " "
        End If
        Me.Text = title
    End Sub


#End Region


#Region " 表示 "


    ''' <summary>
    ''' メッセージ表示用のフォームを表示します。
    ''' </summary>
    ''' <param name="message">表示する文字</param>
    Public Shared Sub ShowMessageWindow(ByVal message As String, ByVal title As String)
        ' Using disposes the form after ShowDialog returns, because closing a modal form does not
        ' dispose it.
        Using msgWindow As MessageDialog = New MessageDialog(message, title)
            msgWindow.TopMost = True
            msgWindow.ShowDialog()
        End Using
    End Sub


#End Region

    Private Sub TimTopMost_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimTopMost.Tick
        Me.TopMost = True
    End Sub
End Class
