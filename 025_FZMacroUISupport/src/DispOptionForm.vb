' A small dialog that switches four display options of a RichTextEditor supplied by the caller.
' The caller sets TextMacro, and optionally Location, before the form loads. On load the form
' moves to the stored point, copies the editor's current flags into the four check boxes, and
' fills its captions from a text resource. Each check box click writes its state straight back to
' the editor, so changes take effect while the dialog is still open.
Imports FZ_FormBase
''' <summary>
''' ディスプレー表示オプションフォームクラス
''' </summary>
Public Class DispOptionForm
    ''' <summary>表示場所</summary>
    Private _loc As Point
    ''' <summary>テキストマクロエディター</summary>
    Private _txtMacro As RichTextEditor
    ''' <summary>
    ''' 表示場所（座標）を設定
    ''' </summary>
    Public Property Location() As Point
        Get
            Return _loc
        End Get
        Set(ByVal value As Point)
            ' Only stores the point; the form is moved to it in Load, so setting it after the form
            ' is shown does not move the form.
            _loc = value
        End Set
    End Property
    ''' <summary>
    ''' テキストマクロエディターの設定
    ''' </summary>
    Public WriteOnly Property TextMacro() As RichTextEditor
        Set(ByVal value As RichTextEditor)
            ' Must be set before the form is shown, because Load and every check box handler read
            ' or write this editor.
            _txtMacro = value
        End Set
    End Property
    ''' <summary>
    ''' ルーラーを表示するチェックが押された時の処理
    ''' </summary>
    ''' <param name="sender">Objectデータ型</param>
    ''' <param name="e">EventArgsデータ型</param>
    Private Sub ckbRuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbRuler.Click
        ' Copies the box's current state to the editor at once rather than on close.
        _txtMacro.ShowRuler = ckbRuler.Checked
    End Sub
    ''' <summary>
    ''' 行番号を表示するチェックが押された時の処理
    ''' </summary>
    ''' <param name="sender">Objectデータ型</param>
    ''' <param name="e">EventArgsデータ型</param>
    Private Sub ckbRowHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbRowHeader.Click
        _txtMacro.ShowRowHeader = ckbRowHeader.Checked
    End Sub
    ''' <summary>
    ''' 強調色表示するチェックが押された時の処理
    ''' </summary>
    ''' <param name="sender">Objectデータ型</param>
    ''' <param name="e">EventArgsデータ型</param>
    Private Sub ckbHightInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbHightInfo.Click
        _txtMacro.ShowHightInfo = ckbHightInfo.Checked
    End Sub
    ''' <summary>
    ''' 不可視文字表示するチェックが押された時の処理
    ''' </summary>
    ''' <param name="sender">Objectデータ型</param>
    ''' <param name="e">EventArgsデータ型</param>
    Private Sub ckbInvisibleChar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbInvisibleChar.Click
        _txtMacro.ShowInvisibleChar = ckbInvisibleChar.Checked
    End Sub
    ''' <summary>
    ''' 該当フォームを読み込んでいる時の処理
    ''' </summary>
    ''' <param name="sender">Objectデータ型 </param>
    ''' <param name="e">EventArgsデータ型 </param>
    Private Sub DispOptionForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        MyBase.Location = _loc
        ' The editor's Boolean flag becomes Checked for True and Unchecked for False, so the boxes
        ' start out matching the editor.
        ckbRuler.CheckState = IIf(_txtMacro.ShowRuler, CheckState.Checked, CheckState.Unchecked)
        ckbRowHeader.CheckState = IIf(_txtMacro.ShowRowHeader, CheckState.Checked, CheckState.Unchecked)
        ckbHightInfo.CheckState = IIf(_txtMacro.ShowHightInfo, CheckState.Checked, CheckState.Unchecked)
        ckbInvisibleChar.CheckState = IIf(_txtMacro.ShowInvisibleChar, CheckState.Checked, CheckState.Unchecked)

        ' Captions are set last, after the position and check states are in place.
        SetMessageText()
    End Sub
    ''' <summary>
    ''' メッセージテキストを設定
    ''' </summary>
    Private Sub SetMessageText()
        Dim hData As IntPtr
        ' Opens one text resource handle that all the GetText lookups below share.
        hData = FZ_FormBase.FZ_FormBase.OpenTextData("LORLANIA-MacroUISupport", 0)
        Me.Text = FZ_FormBase.FZ_FormBase.GetText(hData, "DispOption")
        ' The window title and the group caption both use the "DispOption" key, so they always
        ' show the same text.
        grpDispOption.TitleText = FZ_FormBase.FZ_FormBase.GetText(hData, "DispOption")
        btnClose.Text = FZ_FormBase.FZ_FormBase.GetText(hData, "btnClose")
        ckbHightInfo.Text = FZ_FormBase.FZ_FormBase.GetText(hData, "ShowHightInfo")
        ckbInvisibleChar.Text = FZ_FormBase.FZ_FormBase.GetText(hData, "ShowInvisibleChar")
        ckbRowHeader.Text = FZ_FormBase.FZ_FormBase.GetText(hData, "ShowRowHeader")
        ckbRuler.Text = FZ_FormBase.FZ_FormBase.GetText(hData, "ShowRuler")
        ' Releases the handle opened above once every caption has been read.
        FZ_FormBase.FZ_FormBase.CloseTextData(hData)
    End Sub
    ''' <summary>
    ''' ボタン（閉じる）が押されたときの処理
    ''' </summary>
    ''' <param name="sender">Objectデータ型</param>
    ''' <param name="e">EventArgsデータ型</param>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
