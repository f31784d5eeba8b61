' Modal dialog for editing a command's comment text, started with a given value. TextString
' returns the edited text only after OK; otherwise it keeps the initial value. MaxLength passes
' straight through to the edit box.
Imports System
Imports System.Drawing
Imports System.Windows.Forms

''' <summary>コマンドへのコメント設定を行うダイアログ</summary>
Public Partial Class CommentSetDialog
Inherits Form

#Region "コンストラクタ"
    ''' <summary>
''' コンストラクタ
''' </summary>
    ''' <param name="defaultValue">コマンドへ設定する文字列</param>
    Public Sub New(defaultValue As String)
        Me.InitializeComponent()
        ' Storing the initial value here means TextString still returns it after Cancel or when
        ' the form is closed.
        m_txt = defaultValue
Me.skbValue.TextString = defaultValue
End Sub
#End Region


#Region "プロパティの定義"

''' <summary>コマンドへ設定可能な文字数を取得または設定する</summary>
Public Property MaxLength() As Integer
Get
Return Me.skbValue.MaxLength
End Get
Set(value As Integer)
Me.skbValue.MaxLength = value
End Set
End Property

''' <summary>コマンドに設定する文字列を取得する</summary>
    Private m_txt As String = ""
Public ReadOnly Property TextString() As String
Get
Return m_txt
End Get
    End Property
#End Region


#Region "イベントハンドラの定義"

''' <summary>Okボタンがクリックされた時の処理</summary>
Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
' Edited text is copied only on OK; the Cancel handler leaves m_txt untouched.
m_txt = Me.skbValue.TextString
Me.DialogResult = System.Windows.Forms.DialogResult.OK
Me.Close()
End Sub

''' <summary>Cancelボタンがクリックされた時の処理</summary>
Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.Close()
End Sub
#End Region
End Class
