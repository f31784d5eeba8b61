' Implements a multiline text editor control on TextBoxEx that can paint its own text, selection,
' highlight rules, invisible-character marks, a column ruler and a line-number header into an
' off-screen bitmap. It also adds search/replace, a completion menu and a floating guide label for
' BASIC-style macro text (rem, if/then/else, goto, gosub). Window messages arrive at the WndProc
' override and go to per-message handlers; WM_PAINT builds every layer through PaintScreen only
' while at least one custom layer is switched on, otherwise the base control paints. Lines splits
' the text at CRLF and every 1024 characters, and the split is held fixed while m_IsPainting is
' set, so one paint sees one line array. Key, mouse and text-change events drive the guide logic,
' which keeps m_guideList of names recognised before the caret, prunes it on each caret move and
' shows the rightmost entry in the label given through GuideLabel; that label, FunctionNames and
' RefValue must be assigned before these paths run.
Imports FZ_CustomControl
Imports System.ComponentModel
Imports System.Text.RegularExpressions

''' <summary>
''' The paint code treats each control line as one row of fixed-width character cells sized by
''' m_fontSize, so the shadowing Multiline and WordWrap setters pin those modes instead of taking
''' the value they are given.
''' </summary>
Public Class RichTextEditor
    Inherits FZ_CustomControl.TextBoxEx

    'メニューが初期化されているかどうか
    Private f_InitMenu As Boolean

#Region "(SearchFormを使用する際に必要となる)"

#Region "フィールド定義"

    ''' <summary>検索/置換Form</summary> 
    Private WithEvents form As SearchForm

    ''' <summary>SearchForm表示フラグ</summary>
    Private _showSearchFormFlag As Boolean

#End Region

#Region "イベント定義"

    ''' <summary>SearchFormShow報告</summary> 
    Public Event ShowSearchForm(ByVal show As Boolean)

    ''' <summary>垂直スクロール報告</summary>
    Public Event VScroll(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>水平スクロール報告</summary>
    Public Event HScroll(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>コンテキストメニューアイテムクリック報告</summary>
    Public Event ClickContextMenuItem(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>ソフトキーボードを閉じる報告</summary>
    Public Event SoftKeyBoardClose()

#End Region

#End Region

#Region "フィールド"

    ''' <summary>ダブルバッファリング用のビットマップ</summary>
    Private m_doubleBuffer As Bitmap

    ''' <summary>テキストとコントロールエッジの間の余白</summary>
    Private m_textPadding As Padding

    ''' <summary>フォントサイズ</summary>
    Private m_fontSize As Size

    ''' <summary>タブ幅は、次のタブにジャンプする空白スペースの数を表します</summary>
    Private m_tabWidth As Integer

    ''' <summary>BackgroundColorを描画するためのブラシ</summary>
    Private m_backBrush As SolidBrush

    ''' <summary>レイヤー境界点の設定で選択されたテキスト</summary>
    Private m_beforeSelectionLength As Integer

    ''' <summary>ハイライトデータストレージテーブル</summary>
    Private m_highLightInfo As List(Of HightLight)

    ''' <summary>無視可能文字なデータストレージテーブル</summary>
    Private m_codeCharInfo As List(Of HightLight)

    ''' <summary>カーソルを描画するための画筆</summary>
    Private m_caretPen As Pen

    ''' <summary>前のレイヤーは、表示選択範囲</summary>
    Private m_beforeFirstVisibleLine As Integer

    ''' <summary>クライアントサイズ変数</summary>
    Private m_clientSizeOffset As Integer

    ''' <summary>スケールを表示する必要があります</summary>
    Private m_showRuler As Boolean

    ''' <summary>ヘッダーを表す</summary>
    Private m_showRowHeader As Boolean

    ''' <summary>実線ハイライト外観を示します</summary>
    Private m_showHightInfo As Boolean

    ''' <summary>無視可能文字外観を示します</summary>
    Private m_showInvisibleChar As Boolean

    ''' <summary>フォントサイズが計算済みかどうか</summary>
    Private FontSizeChangeFlg As Boolean
#End Region

    ''' <summary>
    ''' Creates the editor's brushes, pen, lists and menu, with the defaults its properties name
    ''' (tab width 4, row header 30, ruler 10); the designer sets the colours and ruler marks.
    ''' </summary>
    Public Sub New()
        ' The brush starts from the base colour; the BackColor setter disposes and replaces it, so
        ' PaintBackGround and PaintPaddingArea fill with the colour set through that property.
        m_backBrush = New SolidBrush(MyBase.BackColor)
        m_RowHeaderBackBrush = New SolidBrush(Color.Gray)
        m_RulerBackBrush = New SolidBrush(Color.Gray)
        m_RulerForePen = New Pen(Color.Black)
        ' A single tick height of 10 makes every ruler column the full default ruler height;
        ' PaintRuler cycles through this array by column index, so a longer array gives a
        ' repeating pattern of tick heights.
        m_RulerLineHeight = New Integer() {10}
        m_highLightInfo = New List(Of HightLight)
        m_codeCharInfo = New List(Of HightLight)
        m_guideList = New List(Of GuideItem)
        m_GuideInfos = New List(Of GuideInfo)
        ' An empty ContextMenu is ready here, so the completion shortcut in OnKeyDown can clear
        ' and refill it even if IntellisenseMenu is never assigned.
        m_IntellisenseMenu = New ContextMenu
        m_tabWidth = 4
        m_RowHeaderWidth = 30
        m_RulerHeight = 10
        ' Goes straight to the base property; the shadowing Multiline property keeps it True
        ' afterwards.
        MyBase.Multiline = True
    End Sub

#Region "追加フィールド定数"

    ''' <summary>１行の最大文字列数、これを超えると次の行必要</summary>
    Const MAX_CHAR_IN_LINE As Integer = 1024

    ''' <summary>介在をFullTextArrayへ簡単なを取得するための本文、この変数の内容は、安定した（必要な場合にのみ再計算）を格納</summary>
    Private m_AllTextLines() As String

    ''' <summary>リッチテキストボックスが現在描画されているかどうかを示す</summary>
    Private m_IsPainting As Boolean

#End Region

#Region "定規部フィールド"

    ''' <summary>定規部の背景</summary>
    Private m_RulerBackBrush As SolidBrush

    ''' <summary>定規部の線色</summary>
    Private m_RulerForePen As Pen

    ''' <summary>定規部の縦の高さ</summary>
    Private m_RulerHeight As Integer

    ''' <summary>定規部各行の高さ</summary>
    Private m_RulerLineHeight() As Integer

#End Region

#Region "行ヘッダー領域のフィールド"

    ''' <summary>行ヘッダー領域背景色</summary>
    Private m_RowHeaderBackBrush As SolidBrush

    ''' <summary>行ヘッダー領域前景色</summary>
    Private m_RowHeaderForeColor As Color

    ''' <summary>行ヘッダー領域幅（行列）</summary>
    Private m_RowHeaderWidth As Integer

    ''' <summary>行ヘッダー領域幅（行列）</summary>
    Private m_RowHeaderWidthBefore As Integer

    ''' <summary>行数表示オフセット</summary>
    Private m_RowLineNumOffset As Integer

#End Region

#Region "機能メニュー関連フィールド定数"

    ''' <summary>関数リストフィールド定数</summary>
    Private m_FunctionNames() As String

    'コンテキストメニュー関連
    ''' <summary>機能メニュー</summary>
    Private m_IntellisenseMenu As ContextMenu

    ''' <summary>選択中機能文字列</summary>
    Private m_IntellisenseText As String

    ''' <summary>コンテキストメニューアイテムテキスト：機能名称</summary>
    Private m_ContextMenuItemText As String

    ''' <summary>比較対象文字列</summary>
    Private m_CompareString As String

    ''' <summary>参照値変数名</summary>
    Private m_RefValue() As String

    ''' <summary>コンテキストAスウィッチテキスト</summary>
    Private m_CtrlSpTxt As String

    ''' <summary>選択文字</summary>
    Private m_SelectedText As String

    ''' <summary>選択长度</summary>
    Private m_SelectedLength As Integer


    ''' <summary>選択開始地点</summary>
    Private m_SelectedStart As Integer

    ''' <summary>コントロールマウスダウン状態</summary>
    Private m_DownFlg As Boolean
#End Region

#Region "Gide関連フィールド"
    ''' <summary>ガイダンスラベル</summary>
    Private m_LblGuide As Label

    ''' <summary>ガイダンスデータ</summary>
    Private m_currentGuide As GuideItem

    ''' <summary>ガイダンスデータリスト</summary>
    Private m_guideList As List(Of GuideItem)

    ''' <summary>ガイダンス情報リスト</summary>
    Private m_GuideInfos As List(Of GuideInfo)

    ''' <summary>増やす表示される領域ガイダンスラベル</summary>
    Private Const Edge As Integer = 3

    ''' <summary>入力時最後のガイドタグ行№</summary>
    Private m_CurLineNo As Integer

    ''' <summary>入力時最後のガイドタグ位置</summary>
    Private m_CurPosition As Integer
#End Region

#Region "プロパティ"

    ''' <summary>定規レイヤーの表示状態を表す</summary>
    Public Property ShowRuler() As Boolean
        Get
            Return m_showRuler
        End Get
        Set(ByVal value As Boolean)
            ' RulerHeight reads as 0 while the ruler is hidden, so toggling this moves the top
            ' edge of the text area and UpdateTextStyle must recompute it.
            m_showRuler = value
            UpdateTextStyle()
        End Set
    End Property

    ''' <summary>ヘッダーレイヤーの表示状態を表す</summary>
    Public Property ShowRowHeader() As Boolean
        Get
            Return m_showRowHeader
        End Get
        Set(ByVal value As Boolean)
            ' RowHeaderWidth reads as 0 while the header is hidden, so the left edge of the text
            ' area moves when this changes.
            m_showRowHeader = value
            UpdateTextStyle()
        End Set
    End Property


    ''' <summary>外観を表示強調文字列を示す</summary>
    Public Property ShowHightInfo() As Boolean
        Get
            Return m_showHightInfo
        End Get
        Set(ByVal value As Boolean)
            m_showHightInfo = value
            ' Only a repaint is needed: highlight drawing does not change the text area.
            InvalidateEx(False)
        End Set
    End Property

    ''' <summary>外観を表示無視可能文字列を示す</summary>
    Public Property ShowInvisibleChar() As Boolean
        Get
            Return m_showInvisibleChar
        End Get
        Set(ByVal value As Boolean)
            m_showInvisibleChar = value
            InvalidateEx(False)
        End Set
    End Property

    ''' <summary>複数行テキストボックスコントロールであるかどうかを示す</summary>
    <DefaultValue(False)> _
    Public Shadows Property Multiline() As Boolean
        Get
            Return MyBase.MultiLine
        End Get
        Set(ByVal value As Boolean)
            ' The given value is ignored; the control stays multiline.
            MyBase.MultiLine = True
        End Set
    End Property

    ''' <summary>ワードが自動的に折り返しを表す</summary>
    <DefaultValue(False)> _
    Public Shadows Property WordWrap() As Boolean
        Get
            Return MyBase.WordWrap
        End Get
        Set(ByVal value As Boolean)
            ' Any value is ignored and wrapping stays off; the text area is then recomputed.
            MyBase.WordWrap = False
            UpdateTextStyle()
        End Set
    End Property

    ''' <summary>タブ幅を表します。</summary>
    <DefaultValue(4)> _
    Public Property TabWidth() As Integer
        Get
            Return m_tabWidth
        End Get
        Set(ByVal value As Integer)
            ' TabWidth is also the column step ReplaceTabs uses when tabs are expanded for
            ' painting, so the control's tab stops and the painted tabs change together.
            m_tabWidth = value
            UpdateTextStyle()
        End Set
    End Property

    ''' <summary>行ヘッダー領域幅（行列）</summary>
    <DefaultValue(30)> _
    Public Property RowHeaderWidth() As Integer
        Get
            If m_showRowHeader Then
                Dim byRowTextWidth As Integer
                ' Width grows with the digit count of the largest label, which is (line count +
                ' offset) × 10 because labels are printed in steps of ten. E.g. 120 lines with
                ' offset 0 gives 1200, four digits, so 4.5 × an 8-pixel character = 36, and the
                ' larger of that and the configured 30 is returned.
                byRowTextWidth = m_fontSize.Width * (((Lines.Length + RowLineNumOffset) * 10).ToString.Length + 0.5)
                Return Math.Max(m_RowHeaderWidth, byRowTextWidth)
            End If
            ' A hidden header takes no width, which UpdateTextStyle and all the painters rely on
            ' when they add RowHeaderWidth.
            Return 0
        End Get
        Set(ByVal value As Integer)
            m_RowHeaderWidth = value
            ' Keeping the "before" copy equal stops PaintScreen from seeing a width change and
            ' reflowing again on the next paint.
            m_RowHeaderWidthBefore = value
            UpdateTextStyle()
        End Set
    End Property

    ''' <summary>行ヘッダー領域背景色</summary>
    Public Property RowHeaderBackColor() As Color
        Get
            Return m_RowHeaderBackBrush.Color
        End Get
        Set(ByVal value As Color)
            m_RowHeaderBackBrush.Color = value
            InvalidateRowHeader()
        End Set
    End Property

    ''' <summary>行ヘッダー領域前景色</summary>
    Public Property RowHeaderForeColor() As Color
        Get
            Return m_RowHeaderForeColor
        End Get
        Set(ByVal value As Color)
            m_RowHeaderForeColor = value
            InvalidateRowHeader()
        End Set
    End Property

    ''' <summary>行数表示オフセット</summary>
    Public Property RowLineNumOffset() As Integer
        Get
            Return m_RowLineNumOffset
        End Get
        Set(ByVal value As Integer)
            ' Shifts every header label by offset × 10 and also enters the digit count used by
            ' RowHeaderWidth.
            m_RowLineNumOffset = value
            InvalidateRowHeader()
        End Set
    End Property

    ''' <summary>定規縦の高さ</summary>
    <DefaultValue(10)> _
    Public Property RulerHeight() As Integer
        Get
            ' A hidden ruler reports 0 so layout and paint code can add RulerHeight
            ' unconditionally.
            If m_showRuler Then
                Return m_RulerHeight
            End If
            Return 0
        End Get
        Set(ByVal value As Integer)
            m_RulerHeight = value
            UpdateTextStyle()
        End Set
    End Property

    ''' <summary>定規部各行の高さ</summary>
    Public Property RulerLineHeight() As Integer()
        Get
            Return m_RulerLineHeight
        End Get
        Set(ByVal value As Integer())
            m_RulerLineHeight = value
            ' Refresh repaints at once so the new tick pattern shows immediately.
            Me.Refresh()
        End Set
    End Property

    ''' <summary>定規部の背景</summary>
    Public Property RulerBackColor() As Color
        Get
            Return m_RulerBackBrush.Color
        End Get
        Set(ByVal value As Color)
            m_RulerBackBrush.Color = value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>実線ハイライト情報を表します</summary>
    Public ReadOnly Property HighLightInfo() As List(Of HightLight)
        Get
            ' The live list is returned, so callers add or remove HightLight entries directly and
            ' PaintHighlights walks it in order on each paint, switching font and colour only
            ' between entries that differ.
            Return m_highLightInfo
        End Get
    End Property

    ''' <summary>無視可能文字データストレージテーブル</summary>
    Public ReadOnly Property CodeCharInfo() As List(Of HightLight)
        Get
            ' Same live-list rule as HighLightInfo; these entries are drawn after the selection
            ' layer, so they also show over selected text.
            Return m_codeCharInfo
        End Get
    End Property

    ''' <summary>境界線のスタイルを示す</summary>
    <DefaultValue(BorderStyle.FixedSingle)> _
    Public Shadows Property BorderStyle() As BorderStyle
        Get
            Return MyBase.BorderStyle
        End Get
        Set(ByVal value As BorderStyle)
            MyBase.BorderStyle = value
            ' Border thickness changes the client area, so the text area is recomputed.
            UpdateTextStyle()
        End Set
    End Property


    ''' <summary>フォントを表す</summary>
    Public Overloads Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal value As Font)
            MyBase.Font = value
            '表示フォント文字の幅を計算する
            m_fontSize.Height = TextRenderer.MeasureText("0", MyBase.Font).Height
            m_fontSize.Width = (TextRenderer.MeasureText("00", MyBase.Font).Width - TextRenderer.MeasureText("0", MyBase.Font).Width)

            UpdateTextStyle()
        End Set
    End Property

    ''' <summary>背景色を表す</summary>
    Public Overloads Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            MyBase.BackColor = value
            ' The old brush is disposed before it is replaced, so each colour change releases the
            ' previous GDI brush.
            m_backBrush.Dispose()
            m_backBrush = New SolidBrush(Me.BackColor)

            InvalidateEx(False)
        End Set
    End Property

    ''' <summary>リッチテキストボックスの行を表します</summary>
    Public Overloads Function Lines() As String()
        ' While a paint is in progress the cached array is returned untouched, so every Lines call
        ' inside PaintScreen and its helpers sees the same split of the text.
        If Not m_IsPainting Then
            ' Outside painting each call re-splits the whole text, so callers inside loops pay
            ' that cost on every call.
            m_AllTextLines = GetTextRealLines(MyBase.Text)
        End If
        Return m_AllTextLines
    End Function

    ''' <summary>過長の行を強制的なラップ（最大文字数（常数で定義）はよりも大きい）</summary>
    Private Function SplitStrByMaxChar(ByVal str As String) As String()
        Dim lineCount As Integer
        ' Counts full 1024-character chunks; an exact multiple would leave an empty last piece, so
        ' one is subtracted. E.g. 2500 characters gives 2, so pieces of 1024, 1024 and 452; 2048
        ' gives 2 minus 1, so two pieces of 1024.
        lineCount = str.Length \ MAX_CHAR_IN_LINE
        If (str.Length Mod MAX_CHAR_IN_LINE = 0) Then lineCount -= 1
        ' VB array bounds are inclusive, so pieces(lineCount) holds lineCount + 1 elements.
        Dim pieces(lineCount) As String
        For i As Integer = 0 To lineCount
            If (i < lineCount) Then
                pieces(i) = str.Substring(i * MAX_CHAR_IN_LINE, MAX_CHAR_IN_LINE)
            Else
                pieces(i) = str.Substring(i * MAX_CHAR_IN_LINE, str.Length - i * MAX_CHAR_IN_LINE)
            End If
        Next
        Return pieces
    End Function

    ''' <summary>テキストボックスの列簡単な取得</summary>
    Private Function GetTextRealLines(ByVal str As String) As String()
        ' Entries are keyed by their running index so the final copy loop can rebuild them in
        ' order; i ends as the number of rows produced.
        Dim dict As New Dictionary(Of Integer, String)
        Dim i As Integer = 0
        Dim tempLineIndex As Integer = 0
        Dim lineIndex As Integer = 0
        Dim result() As String
        Dim tempStr As String = ""
        Do
            ' Only CRLF separates lines; a lone CR or LF stays inside the row text.
            lineIndex = str.IndexOf(vbCrLf, tempLineIndex)
            ' With no separator left, the rest of the text, possibly empty, becomes the final row,
            ' so a trailing CRLF yields a trailing empty row and an empty text yields one empty
            ' row.
            If (lineIndex = -1) Then
                tempStr = str.Substring(tempLineIndex, str.Length - tempLineIndex)
            Else
                tempStr = str.Substring(tempLineIndex, lineIndex - tempLineIndex)
                ' Skips both separator characters so the next search starts on the following line.
                tempLineIndex = lineIndex + vbCrLf.Length
            End If

            'MAX_CHAR_IN_LINEの取得
            If (tempStr.Length > MAX_CHAR_IN_LINE) Then
                Dim lines() As String
                lines = SplitStrByMaxChar(tempStr)
                For j As Integer = 0 To lines.Length - 1
                    dict.Add(i, lines(j))
                    i += 1
                Next
            Else
                dict.Add(i, tempStr)
                i += 1
            End If
        Loop While (Not (lineIndex = -1))

        'Fill out current result array
        ReDim result(i - 1)
        For j As Integer = 0 To i - 1 Step 1
            result(j) = dict(j)
        Next

        Return result
    End Function

    'コンテキストメニュー設定用プロパティ
    Public Property IntellisenseMenu() As ContextMenu
        Get
            Return m_IntellisenseMenu
        End Get
        Set(ByVal value As ContextMenu)
            m_IntellisenseMenu = value
        End Set
    End Property

    'コンテキストメニューアイテムテキスト取得用プロパティ
    Public Property ContextMenuItemText() As String
        Get
            Return m_ContextMenuItemText
        End Get
        Set(ByVal value As String)
            m_ContextMenuItemText = value
        End Set
    End Property


#Region "プロパティ：機能リスト"
    ''' <summary>機能名称テーブル設定用プロパティ</summary>
    Public Property FunctionNames() As String()
        Get
            Return m_FunctionNames
        End Get
        Set(ByVal value As String())
            m_FunctionNames = value
        End Set
    End Property
#End Region

#Region "プロパティ：変数名称リスト"
    ''' <summary>参照値テーブル設定用プロパティ</summary>
    Public Property RefValue() As String()
        Get
            Return m_RefValue
        End Get
        Set(ByVal value As String())
            m_RefValue = value
        End Set
    End Property
#End Region

    'ガイダンス表示機能
#Region "ガイドラインデータのフィールド"

    ''' <summary>ガイドラインデータ</summary>
    Default Public Property GuideInfos(ByVal index As Integer) As GuideInfo
        Get
            Return DirectCast(m_GuideInfos(index), GuideInfo)
        End Get
        Set(ByVal value As GuideInfo)
            m_GuideInfos(index) = value
        End Set
    End Property

    ''' <summary>ガイドラインデータ追加</summary>
    Public WriteOnly Property GuideInfoAdd() As GuideInfo
        Set(ByVal value As GuideInfo)
            If m_GuideInfos.Contains(value) Then Return
            m_GuideInfos.Add(value)
        End Set
    End Property

#End Region

#Region "コントロール高さとコントロール幅を変更"

#Region "コントロール高さを変更"
    ''' <summary>コントロール高さを変更</summary>
    <DefaultValue(368)> _
    Public Overloads Property Height() As Integer
        Get
            Return MyBase.Height
        End Get
        Set(ByVal value As Integer)
            MyBase.Height = value
            'ダブルバッファサイズも更新
            RefreshDoubleBuffer()
            'テキスト表示領域を更新
            UpdateTextStyle()
        End Set
    End Property
#End Region

#Region "コントロール幅を変更"
    ''' <summary>コントロール幅を変更</summary>
    <DefaultValue(540)> _
    Public Overloads Property Width() As Integer
        Get
            Return MyBase.Width
        End Get
        Set(ByVal value As Integer)
            MyBase.Width = value
            'ダブルバッファサイズも更新
            RefreshDoubleBuffer()
            'テキスト表示領域を更新
            UpdateTextStyle()
        End Set
    End Property
#End Region

#Region "コントロール高さと幅を変更"
    ''' <summary>コントロール高さと幅を変更</summary>
    Public Overloads Property Size() As Size
        Get
            Return MyBase.Size
        End Get
        Set(ByVal value As Size)
            MyBase.Size = value
            'ダブルバッファサイズも更新
            RefreshDoubleBuffer()
            'テキスト表示領域を更新
            UpdateTextStyle()
        End Set
    End Property
#End Region

#End Region

#Region "ガイド表示コントロール"
    ''' <summary>ガイド表示コントロール設定用プロパティ</summary>
    Public WriteOnly Property GuideLabel() As Label
        Set(ByVal value As Label)
            m_LblGuide = value
        End Set
    End Property
#End Region

#Region "SearchForm表示フラグの設定"

    ''' <summary>Form表示フラグの設定</summary>
    Public Property ShowFlag() As Boolean
        Get
            Return _showSearchFormFlag
        End Get
        Set(ByVal value As Boolean)
            _showSearchFormFlag = value
        End Set
    End Property

#End Region


#End Region

#Region "パブリック関数"

    ''' <summary>
    ''' スタイルの再描画
    ''' </summary>
    Private Sub UpdateTextStyle()
        ' The text area starts below the ruler and to the right of the header, each plus padding,
        ' and its size is the client size minus those amounts (and m_clientSizeOffset at the
        ' bottom). E.g. client 540×368, header 30, ruler 10, zero padding and offset gives origin
        ' (30, 10) and size 510×358; the tab width is then passed ×4 to the base tab-stop setter.
        SetTextArea(m_textPadding.Top + Me.RulerHeight, m_textPadding.Left + Me.RowHeaderWidth, ClientSize.Width - RowHeaderWidth - m_textPadding.Left, ClientSize.Height - m_clientSizeOffset - RulerHeight - m_textPadding.Top)
        SetTabStop(m_tabWidth * 4)
    End Sub

    ''' <summary>
    ''' フォントサイズを再計算
    ''' </summary>
    Public Sub ReCalculateFontSize()
        'フォントの大きさにより、テキスト矩形の寸法を計算
        Dim currentFont As Font = Font
        ' PaintScreen calls this on its first paint, so m_fontSize is filled even when the font
        ' came from the designer or WM_SETFONT rather than through the Font setter.
        m_fontSize.Height = TextRenderer.MeasureText("0", currentFont).Height
        m_fontSize.Width = (TextRenderer.MeasureText("00", currentFont).Width - TextRenderer.MeasureText("0", currentFont).Width)
        UpdateTextStyle()
    End Sub

    ''' <summary>
    ''' ペースト要否判断
    ''' </summary>
    Public Function EnterPasteAccessible() As Boolean

        Dim bAbleFlg As Boolean = True
        Dim before As Integer
        before = GetCurrentLineNum()
        '前の行の文字数が１行最大文字数と同じで有り、且つ、現在の行が最終行では無い場合、改行の自動付加を行う。
        If before > 0 AndAlso Me.SelectionStart = GetFirstCharIndexOfCurrentLine() AndAlso Lines()(before - 1).Length = MAX_CHAR_IN_LINE AndAlso Not MyBase.Text.Substring(Me.SelectionStart - vbCrLf.Length, vbCrLf.Length) = vbCrLf Then
            bAbleFlg = False
            Exit Function
        End If
        Return bAbleFlg
    End Function

#End Region

#Region "コントロールのイベント定義"

    ''' <summary>コントロールサイズ変更</summary>
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        ' Both the bitmap and the text area follow the new client size before the next paint uses
        ' them.
        MyBase.OnResize(e)
        'ダブルバッファサイズも更新
        RefreshDoubleBuffer()
        UpdateTextStyle()
    End Sub

    ''' <summary>テキスト変更の安定</summary>
    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        MyBase.OnTextChanged(e)
        ' Guides are re-evaluated against the new text before the repaint; this also runs when
        ' search/replace assigns Text, so replacements re-check guides too.
        ShowGuideOnKeyUp()
        InvalidateEx(False)
    End Sub

    ''' <summary>垂直スクロールバーを移動します場合は、コントロール</summary>
    Protected Overridable Sub OnVScroll(ByVal sender As Object, ByVal e As EventArgs)
        ' Repaint first so the custom layers (ruler offset, header numbers) follow the new scroll
        ' position, then notify listeners.
        InvalidateEx(False)
        RaiseEvent VScroll(sender, e)
    End Sub

    ''' <summary>水平スクロールバーを移動するときの処理</summary>
    Protected Overridable Sub OnHScroll(ByVal sender As Object, ByVal e As EventArgs)
        InvalidateEx(False)
        RaiseEvent HScroll(sender, e)
    End Sub

    ''' <summary>マウスボタンを離した時の処理</summary>
    Protected Overrides Sub OnMouseUp(ByVal mevent As MouseEventArgs)
        MyBase.OnMouseUp(mevent)
        ' A drag ending between the CR and LF of a line break leaves a selection ending in CR; it
        ' is collapsed to a bare caret.
        If Me.SelectedText.EndsWith(vbCr) Then Me.SelectionLength = 0
        ' Repaint only when the selection length differs from the last recorded one, which avoids
        ' redrawing on every mouse event; the mouse move, mouse down and key up handlers use the
        ' same check.
        If Not m_beforeSelectionLength = Me.SelectionLength Then
            m_beforeSelectionLength = Me.SelectionLength
            InvalidateEx(False)
        End If
    End Sub

    ''' <summary>マウスがコントロール上を移動した時の処理</summary>
    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        ' Plain hovering is ignored; only a drag with a button held can change the selection.
        If CInt(e.Button) = MouseButtons.None Then Exit Sub
        If Not m_beforeSelectionLength = Me.SelectionLength Then
            m_beforeSelectionLength = Me.SelectionLength
            InvalidateEx(False)
        End If

    End Sub

    ''' <summary>マウスボタンを押した時の処理</summary>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If Not e.Button = MouseButtons.None Then
            If Not m_beforeSelectionLength = Me.SelectionLength Then
                m_beforeSelectionLength = Me.SelectionLength
                InvalidateEx(False)
            End If
        End If
        'ガイダンス表示
        ShowGuideOnMouseDown()
    End Sub

    ''' <summary>キーコントロールを押し上げる</summary>
    Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs)
        MyBase.OnKeyUp(e)
        'Up Down Left Right Home End PgUp PgDow
        ShowGuideOnKeyUp()
        If Not m_beforeSelectionLength = Me.SelectionLength Then
            m_beforeSelectionLength = Me.SelectionLength
            InvalidateEx(False)
        End If
    End Sub

#Region "#（新）コントロールのキーの動的定義"
    ''' <summary>コンテキストメニュークリックイベントの処理</summary>
    Private Sub item_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim inputString As String
        ' The clicked item's caption is stored in ContextMenuItemText before the event is raised,
        ' so a ClickContextMenuItem handler can read the chosen name from that property.
        inputString = DirectCast(sender, MenuItem).Text
        ContextMenuItemText = inputString
        RaiseEvent ClickContextMenuItem(sender, e)
    End Sub

    ''' <summary>コンテキストフォーカスされたイベント処理</summary>
    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        InvalidateEx(False)
    End Sub

    ''' <summary>コンテキストフォーカスを失った場合の降順処理</summary>
    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        MyBase.OnLostFocus(e)
        InvalidateEx(False)
    End Sub

    ''' <summary>キーコントロールを押す</summary>
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        '検索ダイアログを開くショートカットキー
#Region "SearchForm表示"
        ' Only one search/replace window at a time: _showSearchFormFlag stays True until the
        ' form's SearchFormClose event reports otherwise.
        If Not _showSearchFormFlag Then
            ' Ctrl+F opens the form in search mode seeded with the current selection; Ctrl+R below
            ' does the same in replace mode.
            If e.KeyCode = Keys.F And e.Control = True Then 'ctrl + F
                'SoftKebordClose
                RaiseEvent SoftKeyBoardClose()
                form = New SearchForm(Me, SearchForm.FORM_KIND.SEARCH_FORM, SelectedText)
                form.Owner = Me.Parent
                'ステップに表示する為のプログラム位置変更
                Dim screenRc As Rectangle = Screen.PrimaryScreen.Bounds
                ' The point is 5/16 of the primary screen width and a quarter of the editor
                ' height, both taken as client coordinates and converted to screen; e.g. a
                ' 1024-pixel screen and a 368-pixel editor give client point (320, 92).
                Dim targetLoc As Point = New Point(screenRc.Width * (5 / 16), Height / 4)
                targetLoc = PointToScreen(targetLoc)

                form.Show()
                form.Location = targetLoc

                _showSearchFormFlag = True
            End If
            If e.KeyCode = Keys.R And e.Control = True Then 'ctrl + R
                'SoftKebordClose
                RaiseEvent SoftKeyBoardClose()
                form = New SearchForm(Me, SearchForm.FORM_KIND.RRPLACEMENT_FORM, SelectedText)
                form.Owner = Me.Parent
                'ステップに表示する為のプログラム位置変更
                Dim screenRc As Rectangle = Screen.PrimaryScreen.Bounds
                Dim targetLoc As Point = New Point(screenRc.Width * (5 / 16), Height / 4)
                targetLoc = PointToScreen(targetLoc)

                form.Show()
                form.Location = targetLoc
                _showSearchFormFlag = True
            End If

            ' ShowSearchForm(True) is raised only for a keystroke that opened a form;
            ' _form_SearchFormClose raises the matching False.
            If _showSearchFormFlag Then
                RaiseEvent ShowSearchForm(True)
            End If
        End If
#End Region

        ' And binds tighter than Or here, so the condition reads (menu not Nothing And Ctrl+Space)
        ' Or Alt+Right; Alt+Right enters this block without the menu check.
        If Not (m_IntellisenseMenu.Equals(Nothing)) And (e.KeyCode = Keys.Space And e.Control = True) _
            Or (e.KeyCode = Keys.Right And e.Alt = True) Then
            ' クリックしたときに、カーソル位置の変数、機能なら、メニューを表示する為の処理は、ここに実装します。
            ' 処理ファンクション start
            ''''''' カーソル位置の変数、機能セット。
            Dim strTextBaseTemp As String
            ' Works on a fresh split of the whole text rather than the Lines cache.
            strTextBaseTemp = MyBase.Text
            ''''''' カーソル位置の行数
            Dim aryTextLinesNew As String() = GetTextRealLines(strTextBaseTemp)
            ''''''' カーソル位置のX座標を求める
            Dim curlineNumNew As Integer
            ' The control's own line number of the caret line is used as the index into
            ' aryTextLinesNew.
            curlineNumNew = GetLineFromCharIndex(GetFirstCharIndexOfCurrentLine)
            Dim nLinefirstCharIndex As Integer
            nLinefirstCharIndex = GetFirstCharIndexOfCurrentLine()
            Dim endCharIndex As Integer
            endCharIndex = MyBase.SelectionStart + MyBase.SelectionLength
            Dim menuShowPos As New Point(0, 0)
            '機能リストの最初の文字の位置を取得する
            Dim firstIndex As Integer = 0
            '機能リストの最後の文字の位置を取得する
            Dim lastIndex As Integer = aryTextLinesNew(curlineNumNew).Length
            'コンテキストメニュー関連
            '比較対象文字列設定
            m_CompareString = ""
            ' A non-empty selection is used as the prefix directly, upper-cased for
            ' case-insensitive matching.
            If (MyBase.SelectedText <> "") Then
                m_CompareString = MyBase.SelectedText.ToUpper
            Else
                ' Otherwise the word around the caret is cut out; commas, parentheses and tabs
                ' become spaces first so they bound the word like spaces.
                Dim lineText As String = Replace(aryTextLinesNew(curlineNumNew), ",", " ")

                lineText = Replace(lineText, "(", " ")
                lineText = Replace(lineText, ")", " ")
                lineText = Replace(lineText, Chr(9), " ")

                '比較対象候補：関数（セミコロンが含まない文字列）を取得する
                '機能リストの最初の文字の位置を取得する
                For n As Integer = 0 To (MyBase.SelectionStart - nLinefirstCharIndex) - 1
                    ' Scans left from the caret to the nearest space; firstIndex becomes the
                    ' column just after it, or stays 0 when the word starts the line. E.g. for "x
                    ' = SIN(a" with the caret after "SI" (column 6), the space at column 3 gives
                    ' firstIndex 4.
                    If (lineText.Substring((MyBase.SelectionStart - nLinefirstCharIndex) - 1 - n, 1) = " ") Then
                        firstIndex = (MyBase.SelectionStart - nLinefirstCharIndex) - n
                        Exit For
                    End If
                Next
                '機能リストの最後の文字の位置を取得する
                For i As Integer = (MyBase.SelectionStart - nLinefirstCharIndex) To aryTextLinesNew(curlineNumNew).Length - 1
                    ' Scans right from the caret to the next space; lastIndex stays at the line
                    ' length when there is none. In the same example the former "(" at column 7
                    ' gives lastIndex 7, so the prefix is "SIN".
                    If (lineText.Substring(i, 1) = " ") Then
                        lastIndex = i
                        Exit For
                    End If
                Next
                '空セミコロン
                If lastIndex > firstIndex Then
                    m_CompareString = lineText.Substring(firstIndex, lastIndex - firstIndex).ToUpper
                Else
                    m_CompareString = ""
                End If
            End If
            'このノード情報のインデント要求
            Dim charPoint As Point
            ' The menu anchors at the character just before the caret or the selection end.
            charPoint = GetPositionFromCharIndex(MyBase.SelectionStart + MyBase.SelectionLength - 1)
            menuShowPos = New Point(charPoint.X, GetPositionFromCharIndex(MyBase.SelectionStart + MyBase.SelectionLength - 1).Y)
            ' Adding Location here and subtracting it again at Show leaves the point in this
            ' control's client coordinates.
            menuShowPos.X = menuShowPos.X + Me.Location.X
            menuShowPos.Y = menuShowPos.Y + Me.Location.Y
            ''''''''マウスズムを移して機能位置を与える。
            '機能セットに語句がある場合、コンテキストメニュー表示
            '機能名称テーブル（自励関数名称テーブル＋設定値の関数名称リスト）を作成する
            m_IntellisenseMenu.MenuItems.Clear()
            Dim candidates As New List(Of String)
            ' FunctionNames and RefValue must both be assigned before this shortcut is used; each
            ' is scanned in turn and entries whose leading characters equal the prefix, ignoring
            ' case, are collected.
            For n As Integer = 0 To FunctionNames.Length - 1
                ' VB's <> treats Nothing and an empty string as equal, so empty entries are
                ' skipped as well.
                If FunctionNames(n) <> Nothing Then
                    Dim FirstIStrFC As String
                    '候補名称とドキュメントウィンドウの入力値を比較、一致するものをコンテキストメニューに登録
                    If FunctionNames(n).Length > m_CompareString.Length Then
                        FirstIStrFC = FunctionNames(n).Substring(0, m_CompareString.Length).ToUpper
                    Else
                        FirstIStrFC = FunctionNames(n).ToUpper
                    End If
                    If m_CompareString.CompareTo(FirstIStrFC) = 0 Then
                        candidates.Add(FunctionNames(n))
                    End If
                End If
            Next
            For n As Integer = 0 To m_RefValue.Length - 1
                If m_RefValue(n) <> Nothing Then
                    Dim FirstIStr As String
                    '候補名称とドキュメントウィンドウの入力値を比較、一致するものをコンテキストメニューに登録
                    If m_RefValue(n).Length > m_CompareString.Length Then
                        FirstIStr = m_RefValue(n).Substring(0, m_CompareString.Length).ToUpper
                    Else
                        FirstIStr = m_RefValue(n).ToUpper
                    End If
                    If m_CompareString.CompareTo(FirstIStr) = 0 Then
                        candidates.Add(m_RefValue(n))
                    End If
                End If
            Next
            ' Both sources are merged and sorted alphabetically, so functions and variables are
            ' interleaved in the menu and duplicates are kept.
            candidates.Sort()
            For n As Integer = 0 To candidates.Count - 1
                Dim mItem As MenuItem
                mItem = New MenuItem()
                AddHandler mItem.Click, AddressOf item_Click
                mItem.Checked = False
                mItem.Text = candidates(n)
                m_IntellisenseMenu.MenuItems.Add(mItem)
            Next
            '機能検索時、候補を存在する場合、候補メニューを表示する。
            If m_IntellisenseMenu.MenuItems.Count > 0 Then
                If Not (m_CompareString = "") And (MyBase.SelectedText = "") Then
                    ' 要件： 選択範囲の始まり
                    MyBase.SelectionStart = GetFirstCharIndexOfCurrentLine() + firstIndex
                    ' 要件： 選択範囲の長さ
                    MyBase.SelectionLength = lastIndex - firstIndex
                End If
                'コンテキストメニュー表示
                m_IntellisenseMenu.Show(Me, New Point(menuShowPos.X - Me.Location.X, menuShowPos.Y - Me.Location.Y))
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The form's reported flag replaces _showSearchFormFlag, re-enabling Ctrl+F/Ctrl+R when it is
    ''' False; listeners always receive ShowSearchForm(False).
    ''' </summary>
    Private Sub _form_SearchFormClose(ByRef showFlag As Boolean) Handles form.SearchFormClose
        _showSearchFormFlag = showFlag
        RaiseEvent ShowSearchForm(False)
    End Sub

#End Region

#Region "重写维机制メッセージ"

    ''' <summary>
    ''' ウィンドウメッセージを処理する :
    ''' 実行効率を向上させるために、メッセージごとの処理メソッドを呼び出す。
    ''' </summary>
    Public Overrides Function WndProc(ByVal hwnd As IntPtr, ByVal msg As System.UInt32, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer
        ' handled records whether a handler has already let the base procedure process the
        ' message, or deliberately swallowed it; only while it stays False is the message
        ' forwarded once at the end.
        Dim result As Integer = 0
        Dim handled As Boolean = False

        Select Case msg
            Case Win32.WM_PAINT
                result = Me.WndProcPaint(hwnd, msg, wParam, lParam, handled)
            Case Win32.WM_HSCROLL
                result = WndProcHScroll(hwnd, msg, wParam, lParam, handled)

            Case Win32.WM_VSCROLL
                result = WndProcVScroll(hwnd, msg, wParam, lParam, handled)

            Case Win32.WM_MOUSEWHEEL
                result = WndProcWheel(hwnd, msg, wParam, lParam, handled)

            Case Win32.WM_SETFONT
                result = WndProcSETFONT(hwnd, msg, wParam, lParam, handled)

            Case Win32.WM_LBUTTONDOWN
                result = WndProcLBUTTONDOWN(hwnd, msg, wParam, lParam, handled)

            Case Win32.WM_LBUTTONUP
                result = WndProcLBUTTONUP(hwnd, msg, wParam, lParam, handled)

            Case Win32.WM_PASTE
                result = WndProcPASTE(hwnd, msg, wParam, lParam, handled)

            Case Win32.WM_MOUSEMOVE
                result = WndProcMOUSEMOVE(hwnd, msg, wParam, lParam, handled)

            Case Win32.WM_ERASEBKGND
                ' Background erase is suppressed while the custom paint path is active, because
                ' WndProcPaint covers the whole client area from the bitmap and a separate erase
                ' would show between frames.
                If (Me.m_showHightInfo) OrElse (Me.m_showInvisibleChar) OrElse (Me.m_showRowHeader) OrElse (Me.m_showRuler) Then
                    handled = True
                End If

            Case Win32.WM_CONTEXTMENU
                ' Resets the once-per-menu flag so the next WM_MENUSELECT runs InitMenu again,
                ' then posts a Down-arrow key-down to this window; the message itself still goes
                ' on to the base procedure.
                f_InitMenu = False
                'WM_KEYDOWN（VK_DOWN）を送信する
                Win32.PostMessage(hwnd, Win32.WM_KEYDOWN, Win32.VK_DOWN, 0)

            Case Win32.WM_MENUSELECT
                ' フォローCtrlTypeでメニューの出るタイミングでメニュー制御を行う.
                ' ただし, 同じWM_INITMENUが複数回遷移する場合があり（原因は不明）
                ' 処理をメニューが最初にOPENされる時に２度目以降をキャンセルする
                ' ことで対応する. 
                ' メニュー制御
                If Not f_InitMenu Then
                    InitMenu(lParam)
                    f_InitMenu = True
                End If
        End Select

        If Not handled Then
            ' Messages that no handler fully processed reach the base window procedure exactly
            ' once, and its result replaces any value the handler returned, such as the -1 from
            ' WndProcPASTE or WndProcPaint.
            result = MyBase.WndProc(hwnd, msg, wParam, lParam)
        End If

        Return result
    End Function

    Private Sub InitMenu(ByVal hMenu As IntPtr)
        Dim MenuCnt As Integer
        ' Walks the menu by position and disables and greys each item whose ID has the &H8000 bit
        ' set; other items keep their state, and a count of 0 or less skips the loop.
        MenuCnt = Win32.GetMenuItemCount(hMenu)
        For Idx As Integer = 0 To MenuCnt - 1
            If (Win32.GetMenuItemID(hMenu, Idx) And &H8000) <> 0 Then
                Win32.EnableMenuItem(hMenu, Idx, Win32.MF_DISABLED Or Win32.MF_GRAYED Or Win32.MF_BYPOSITION)
            End If
        Next
    End Sub

    ''' <summary>
    ''' マウスが動いた時のメッセージを処理をする
    ''' </summary>
    Protected Function WndProcMOUSEMOVE(ByVal hwnd As IntPtr, ByVal msg As System.UInt32, ByVal wParam As IntPtr, ByVal lParam As IntPtr, ByRef handled As Boolean) As Integer
        Dim result As Integer
        ' The base procedure runs first on every platform, and handled is set afterwards so
        ' WndProc does not forward the message a second time.
        result = MyBase.WndProc(hwnd, msg, wParam, lParam)

        ' On Windows CE the managed mouse-move path is driven here: coordinates come from lParam
        ' (x in the low word, y in the high word) and the button from wParam, with the left button
        ' taking precedence when both button bits are set.
        If System.Environment.OSVersion.Platform = PlatformID.WinCE Then
            'WinCEの場合、OnMouseMoveをコールする
            Dim x, y As Integer

            ' ポインタの位置情報をセットする
            x = lParam.ToInt32 And &HFFFF
            y = (lParam.ToInt32() >> 16) And &HFFFF

            ' マウスのボタン情報をセットする
            Dim buttons As MouseButtons
            buttons = MouseButtons.None
            If (wParam.ToInt32 And &H1) = &H1 Then 'MK_LBUTTON
                buttons = MouseButtons.Left
            ElseIf (wParam.ToInt32 And &H2) = &H2 Then 'MK_RBUTTON
                buttons = MouseButtons.Right
            Else
                buttons = MouseButtons.None
            End If

            ' OnMouseMove イベントを発生させる
            OnMouseMove(New MouseEventArgs(buttons, Nothing, x, y, Nothing))
        End If
        handled = True
        Return result
    End Function


    ''' <summary>
    ''' マウスの左ボタンリリースメッセージを処理をする
    ''' </summary>
    Protected Function WndProcLBUTTONUP(ByVal hwnd As IntPtr, ByVal msg As System.UInt32, ByVal wParam As IntPtr, ByVal lParam As IntPtr, ByRef handled As Boolean) As Integer
        Dim result As Integer
        result = MyBase.WndProc(hwnd, msg, wParam, lParam)

        ' The synthesized event always reports the left button with one click; OnMouseUp then
        ' collapses a CR-ending selection and repaints if the length changed.
        If System.Environment.OSVersion.Platform = PlatformID.WinCE Then
            'WinCEの場合、OnMouseUpをコールする
            Dim x, y As Integer

            ' ポインタの位置情報をセットする
            x = lParam.ToInt32 And &HFFFF
            y = (lParam.ToInt32() >> 16) And &HFFFF

            ' OnMouseUp イベントを発生させる
            OnMouseUp(New MouseEventArgs(MouseButtons.Left, 1, x, y, Nothing))
        End If
        handled = True
        Return result
    End Function

    ''' <summary>
    ''' マウスの左ボタンダウンメッセージを処理をする
    ''' </summary>
    Protected Function WndProcLBUTTONDOWN(ByVal hwnd As IntPtr, ByVal msg As System.UInt32, ByVal wParam As IntPtr, ByVal lParam As IntPtr, ByRef handled As Boolean) As Integer
        Dim result As Integer
        result = MyBase.WndProc(hwnd, msg, wParam, lParam)

        ' The synthesized down event lets OnMouseDown repaint on a selection change and run the
        ' mouse-down guide check, as on other platforms.
        If System.Environment.OSVersion.Platform = PlatformID.WinCE Then
            'WinCEの場合、OnMouseDownをコールする
            Dim x, y As Integer

            ' ポインタの位置情報をセットする
            x = lParam.ToInt32 And &HFFFF
            y = (lParam.ToInt32() >> 16) And &HFFFF

            ' OnMouseDown イベントを発生させる
            OnMouseDown(New MouseEventArgs(MouseButtons.Left, 1, x, y, Nothing))
        End If
        handled = True
        Return result
    End Function

    ''' <summary>
    ''' ペーストメッセージの処理をする
    ''' </summary>
    Protected Function WndProcPASTE(ByVal hwnd As IntPtr, ByVal msg As System.UInt32, ByVal wParam As IntPtr, ByVal lParam As IntPtr, ByRef handled As Boolean) As Integer

        ' handled = True swallows the paste when EnterPasteAccessible refuses; otherwise WndProc
        ' forwards it and the base result replaces the -1.
        If EnterPasteAccessible() Then
            handled = False
        Else
            handled = True
        End If
        Return -1
    End Function

    ''' <summary>
    ''' フォント設定時にフォントサイズを再計算する
    ''' </summary>
    Protected Function WndProcSETFONT(ByVal hwnd As IntPtr, ByVal msg As System.UInt32, ByVal wParam As IntPtr, ByVal lParam As IntPtr, ByRef handled As Boolean) As Integer
        Dim result As Integer
        ' The base procedure applies the font first, so the recomputed text area matches it.
        result = MyBase.WndProc(hwnd, msg, wParam, lParam)
        UpdateTextStyle()
        handled = True
        Return result
    End Function

    ''' <summary>
    ''' ペイント時にdoubleBufferに描画してから、描画バッファを描画する
    ''' </summary>
    Protected Function WndProcPaint(ByVal hwnd As IntPtr, ByVal msg As System.UInt32, ByVal wParam As IntPtr, ByVal lParam As IntPtr, ByRef handled As Boolean) As Integer

        ' Custom painting is used only when some layer is on; with all four flags off, handled
        ' stays False and the base control paints itself.
        If (Me.m_showHightInfo) OrElse (Me.m_showInvisibleChar) OrElse (Me.m_showRowHeader) OrElse (Me.m_showRuler) Then
            ' The whole frame is composed in the bitmap first, so the screen receives it in one
            ' copy rather than layer by layer.
            Dim bufferGraphics As Graphics = Graphics.FromImage(Me.m_doubleBuffer)
            Me.PaintScreen(bufferGraphics)
            bufferGraphics.Dispose()
            Dim ps As New Win32.PAINTSTRUCT

            Dim hdc As IntPtr
            ' The copy happens between the base BeginPaint and EndPaint calls, and the whole
            ' bitmap is drawn at the origin whatever part of the window was invalid.
            hdc = BeginPaint(hwnd)
            Dim g As Graphics
            g = Graphics.FromHdc(hdc)

            g.DrawImage(Me.m_doubleBuffer, 0, 0)
            g.Dispose()

            Call EndPaint(hwnd)
            handled = True
        Else
            handled = False
        End If
        Return -1
    End Function

    ''' <summary>
    ''' 垂直スクロールの処理
    ''' </summary>
    Protected Function WndProcVScroll(ByVal hwnd As IntPtr, ByVal msg As System.UInt32, ByVal wParam As IntPtr, ByVal lParam As IntPtr, ByRef handled As Boolean) As Integer
        Dim result As Integer
        result = MyBase.WndProc(hwnd, msg, wParam, lParam)
        ' Base scrolling runs first, so OnVScroll repaints against the new first visible line.
        OnVScroll(Me, New EventArgs)
        ' m_CurPosition becomes non-zero once SearchReserveName records a guide; scrolling then
        ' clears every guide, because the label's stored pixel location no longer lines up with
        ' the moved text.
        handled = True
        '滚轮时,　スクロール処理 start
        If m_CurPosition > 0 Then
            'ガイドラベルが表示されている場合、ガイドを消す
            'マウスのスクロール中マウスがガイドラインサーチコントロールに従うため、ガイドライン項目をクリアする。
            RemoveGuide(1)
        End If
        Return result
    End Function

    ''' <summary>
    ''' 水平スクロールの処理
    ''' </summary>
    Protected Function WndProcHScroll(ByVal hwnd As IntPtr, ByVal msg As System.UInt32, ByVal wParam As IntPtr, ByVal lParam As IntPtr, ByRef handled As Boolean) As Integer
        Dim result As Integer
        result = MyBase.WndProc(hwnd, msg, wParam, lParam)
        ' Horizontal scrolling repaints and notifies, but leaves the guide list alone.
        OnHScroll(Me, New EventArgs)
        handled = True
        Return result
    End Function

    ''' <summary>
    ''' ホイールの処理
    ''' </summary>
    Protected Function WndProcWheel(ByVal hwnd As IntPtr, ByVal msg As System.UInt32, ByVal wParam As IntPtr, ByVal lParam As IntPtr, ByRef handled As Boolean) As Integer
        Dim result As Integer
        result = MyBase.WndProc(hwnd, msg, wParam, lParam)
        ' The wheel is treated like a vertical scroll: the same VScroll event and the same guide
        ' clearing follow the base processing.
        OnVScroll(Me, New EventArgs)
        handled = True
        '滚轮时,　スクロール処理 start
        If m_CurPosition > 0 Then
            'ガイドラベルが表示されている場合、ガイドを消す
            'マウスのスクロール中マウスがガイドラインサーチコントロールに従うため、ガイドライン項目をクリアする。
            RemoveGuide(1)
        End If
        Return result
    End Function

#End Region

#Region "プロテクト関数コントロール内部で定義される"

    ''' <summary>
    ''' 自分を描画する
    ''' </summary>
    Protected Sub PaintScreen(ByVal g As Graphics)
        ' Re-entrant calls return at once; the same flag keeps the Lines cache fixed for the whole
        ' paint.
        If Me.m_IsPainting Then
            Return
        End If
        ' Reading Lines here, before m_IsPainting is raised, refreshes m_AllTextLines once; every
        ' later Lines call in this paint reuses that array.
        Dim LineCount = Me.Lines.Length

        'Render text's background and set m_isPainting True
        m_IsPainting = True

        'ヘッダー領域幅が変更された場合は、再計算
        If Me.RowHeaderWidth <> Me.m_RowHeaderWidthBefore Then
            ' RowHeaderWidth grows with the line count, so when enough lines are added to need
            ' another digit the text area is shifted before drawing; e.g. going from 99 to 100
            ' lines (labels up to 990, then 1000) adds one digit of width.
            Me.m_RowHeaderWidthBefore = Me.RowHeaderWidth
            UpdateTextStyle()
        End If

        '文字数付きのフォントは、計算されたフォントの大きさをされているかどうかを検出する
        If Not (Me.FontSizeChangeFlg) Then
            ' The first paint measures the font once, covering a font set by the designer or by
            ' WM_SETFONT before any Font setter call.
            Me.ReCalculateFontSize()
            Me.FontSizeChangeFlg = True
        End If

        '背を描画する
        Me.PaintBackGround(g, MyBase.ClientRectangle)
        'テキストを描画する
        Me.PaintText(g)
        '実線ハイライトを描画する
        If (Me.m_showHightInfo) Then Me.PaintHighlights(g, Me.HighLightInfo)
        '選択行の背景を描く
        Me.PaintSelectedText(g)
        '無視可能文字を描画する
        If (Me.m_showInvisibleChar) Then Me.PaintHighlights(g, Me.CodeCharInfo)
        '定規レイヤーを描画する
        If (Me.m_showRuler) Then Me.PaintRuler(g)
        'ヘッダーレイヤーを描画する
        If (Me.m_showRowHeader) Then Me.PaintRowHeader(g)
        'テキスト境界へのコンテンツを描画する
        Me.PaintPaddingArea(g, MyBase.ClientRectangle)
        '境界線を描画する
        Me.PaintRichEditorBorder(g, MyBase.ClientRectangle)

        ' The layers above were drawn back to front: background, text, highlights, selection,
        ' invisible characters, ruler, header, padding strips and border, so the ruler and header
        ' cover any text scrolled under them. Clearing the flag lets the next paint and any Lines
        ' call outside painting re-split the text.
        m_IsPainting = False
    End Sub

    ''' <summary>
    ''' 境界余白を描画する
    ''' </summary>
    Private Sub PaintPaddingArea(ByVal g As Graphics, ByVal rect As Rectangle)
        ' Fills one strip along the top padding and one along the left padding, starting just
        ' inside the header and ruler, so text the painters drew into the padding is covered; the
        ' strips run the full client width and height.
        g.FillRectangle(Me.m_backBrush, Me.RowHeaderWidth + 1, Me.RulerHeight + 1, rect.Width, m_textPadding.Top + 1)
        g.FillRectangle(Me.m_backBrush, Me.RowHeaderWidth + 1, Me.RulerHeight + 1, m_textPadding.Left + 1, rect.Height)
    End Sub

    ''' <summary>
    ''' 全体コントロールの境界を描画する
    ''' </summary>
    Private Sub PaintRichEditorBorder(ByVal g As Graphics, ByVal rect As Rectangle)
        Using borderPen As New Pen(Color.Black, 1)
            ' Width and height are reduced by 1 because a GDI+ rectangle outline covers one pixel
            ' beyond the given size, which would fall outside the client area.
            g.DrawRectangle(borderPen, rect.Left, rect.Top, rect.Width - 1, rect.Height - 1)
        End Using
    End Sub

    ''' <summary>
    ''' 背景を描く
    ''' </summary>
    Private Sub PaintBackGround(ByVal g As Graphics, ByVal rect As Rectangle)
        g.FillRectangle(Me.m_backBrush, rect)
    End Sub

    ''' <summary>
    ''' 行ヘッダー領域と行数を描画する
    ''' </summary>
    Private Sub PaintRowHeader(ByVal g As Graphics)
        ' Fills the header column to the full height and draws the separator at its right edge
        ' from the ruler's baseline down.
        g.FillRectangle(Me.m_RowHeaderBackBrush, 0, 0, Me.RowHeaderWidth, Me.ClientSize.Height - Me.m_clientSizeOffset)
        g.DrawLine(Me.m_RulerForePen, Me.RowHeaderWidth, Me.RulerHeight, Me.RowHeaderWidth, Me.ClientSize.Height - Me.m_clientSizeOffset)

        '最初の表示領域の行の行列、テキスト行数を計算する
        Dim firstRow = GetFirstVisibleLine()

        '最初の左上隅（ピクセル）の位置を計算する
        Dim firstPoint = GetPositionFromCharIndex(GetFirstCharIndexFromLine(firstRow))
        ' An empty point (0,0) is replaced by a fallback Y just below the ruler and top padding;
        ' only Y is used for the labels.
        If (firstPoint.IsEmpty) Then firstPoint.Y = Me.m_textPadding.Top + Me.RulerHeight + 2

        '行数を描く
        Dim rowCount = (Me.ClientSize.Height - Me.m_clientSizeOffset - Me.m_textPadding.Vertical - RulerHeight) \ Me.m_fontSize.Height

        ' While the HDC is held, the Graphics object must not be used; the old font is restored
        ' and the HDC released at the end of the method.
        Dim hdc As IntPtr = g.GetHdc()
        Dim oldFontHdc As Integer = TextRenderer.SetFont(hdc, Me.Font)
        TextRenderer.SetColor(hdc, Me.m_RowHeaderForeColor)
        ' rowCount is the number of whole font-height rows below the ruler; e.g. (368 − 10) \ 16 =
        ' 22 labels with no padding or offset.
        For i As Integer = 0 To rowCount - 1
            ' Each label is (screen row + first visible line + offset) × 10, so with firstRow 5
            ' and offset 0 the top label reads 50; rows step down by one font height from the
            ' first line's Y.
            TextRenderer.DrawText(hdc, ((i + firstRow + Me.m_RowLineNumOffset) * 10).ToString(), New Point(2, (Me.m_fontSize.Height * i) + firstPoint.Y), Me.RowHeaderBackColor)
        Next
        TextRenderer.ReleaseFont(oldFontHdc)
        g.ReleaseHdc(hdc)

        InvalidateRowHeader()
    End Sub
    ''' <summary>
    ''' 定規レイヤーを描画する
    ''' </summary>
    Private Sub PaintRuler(ByVal g As Graphics)
        g.FillRectangle(Me.m_RulerBackBrush, 0, 0, Me.ClientSize.Width, Me.RulerHeight)
        g.DrawLine(Me.m_RulerForePen, Me.RowHeaderWidth, Me.RulerHeight, Me.ClientSize.Width, Me.RulerHeight)

        '最初の表示領域の行の行列、テキストオフセットを計算する
        Dim firstRow = GetFirstVisibleLine()
        ' 最初の左上隅（ピクセル）の位置を計算する
        Dim firstPoint As Point = Me.GetPositionFromCharIndex(Me.GetFirstCharIndexFromLine(firstRow))
        Dim firstOffset = 0
        ' firstOffset is how many character columns are scrolled off to the left: (left padding +
        ' header width − X of the first visible character) \ character width. E.g. header 30,
        ' padding 0, X = −50, width 8 gives 80 \ 8 = 10; unscrolled text gives a negative value,
        ' clamped to 0 below.
        If (Not firstPoint.IsEmpty) Then firstOffset = (Me.m_textPadding.Left + Me.RowHeaderWidth - firstPoint.X) \ Me.m_fontSize.Width
        If (firstOffset < 0) Then
            firstOffset = 0
        End If

        '文字数を描く
        Dim colCount = (Me.ClientSize.Width - Me.m_textPadding.Horizontal - Me.RowHeaderWidth) \ Me.m_fontSize.Width

        '定規線と数字を描く
        Dim FirstX As Integer = Me.RowHeaderWidth + Me.m_textPadding.Left
        For i As Integer = 0 To colCount - 1
            ' Tick i sits at visible column i and takes its height from m_RulerLineHeight at
            ' (firstOffset + i) mod the array length, so the pattern stays tied to text columns
            ' while scrolling; e.g. heights {10,4,4,4,4} with offset 10 start again at index 0.
            g.DrawLine(Me.m_RulerForePen, FirstX + i * Me.m_fontSize.Width, Me.RulerHeight - Me.m_RulerLineHeight((firstOffset + i) Mod Me.m_RulerLineHeight.Length), FirstX + i * Me.m_fontSize.Width, Me.RulerHeight)
        Next

        Me.InvalidateRouler()
    End Sub

    ''' <summary>
    ''' 選択範囲の背景を描画する
    ''' </summary>
    Private Sub PaintSelectedText(ByVal g As Graphics)
        If Me.Text = "" Then Exit Sub

        'すべてのテキストを取得する
        Dim visibleText = GetVisibleText()
        Dim visibleLines = GetTextRealLines(visibleText)

        ' CRLF is appended back onto each visible row so its length covers the line break, making
        ' the row end offsets line up with the control's character indexes.
        For i As Integer = 0 To visibleLines.Length - 1 Step 1
            visibleLines(i) = visibleLines(i) + vbCrLf
        Next

        '表示領域内の最初の行を取得する
        Dim firstRow = GetFirstVisibleLine()
        If (Me.SelectionLength <> 0) Then
            Dim begin As Integer = Me.SelectionStart
            ' last is inclusive: the index of the final selected character.
            Dim last As Integer = Me.SelectionStart + Me.SelectionLength - 1
            Dim hdc As IntPtr = g.GetHdc()
            Dim oldFontHdc As Integer = TextRenderer.SetFont(hdc, Me.Font)
            TextRenderer.SetColor(hdc, SystemColors.HighlightText)
            For i As Integer = 0 To visibleLines.Length - 1 Step 1
                Dim lineIndex = firstRow + i
                Dim offset = GetFirstCharIndexFromLine(lineIndex)
                ' Each row's range [offset, endOffset], line break included, is intersected with
                ' the selection, and only a non-empty overlap is redrawn. E.g. row "abc" at offset
                ' 0 spans 0..4; a selection from 2 of length 5 (2..6) gives 2..4 on this row,
                ' drawn as "c" plus two spaces, and 5..6 on the next row.
                Dim endOffset As Integer = offset + visibleLines(i).Length - 1
                Dim realOffset = Math.Max(begin, offset)
                Dim realEndOffset = Math.Min(last, endOffset)
                If (realOffset <= realEndOffset) Then
                    Dim realPos = GetPositionFromCharIndex(realOffset)
                    ' A selected line break is shown as two spaces so the highlight extends past
                    ' the end of the line.
                    Dim realText = Replace(Me.Text.Substring(realOffset, realEndOffset - realOffset + 1), vbCrLf, "  ")
                    ' Tabs are expanded from the byte column of the overlap's start, so the
                    ' redrawn run lines up with the tab stops PaintText used.
                    realText = ReplaceTabs(realText, GetLineIndexByte(realOffset))
                    ' SystemColors.Highlight goes where PaintText passes BackColor, so the
                    ' selected run is drawn over the plain text with the highlight colours.
                    TextRenderer.DrawText(hdc, realText, realPos, SystemColors.Highlight)
                End If
            Next
            TextRenderer.ReleaseFont(oldFontHdc)
            g.ReleaseHdc(hdc)
        End If
    End Sub

    ''' <summary>
    ''' テキストを描く
    ''' </summary>
    Private Sub PaintText(ByVal g As Graphics)
        If Me.Text = "" Then Exit Sub

        'すべてのテキストを取得する
        Dim visibleText = GetVisibleText()
        Dim visibleLines = GetTextRealLines(visibleText)

        '表示領域内の最初の行を取得する
        Dim firstRow As Integer = GetFirstVisibleLine()

        Dim hdc As IntPtr = g.GetHdc()
        Dim oldFontHdc As Integer = TextRenderer.SetFont(hdc, Me.Font)
        TextRenderer.SetColor(hdc, MyBase.ForeColor)

        For i As Integer = 0 To visibleLines.Length - 1
            Dim firstPoint As Point = GetPositionFromCharIndex(GetFirstCharIndexFromLine(i + firstRow))
            ' Each row is drawn at the pixel position the control reports for its first character,
            ' so the scroll position and text-area origin come from the control; tabs are expanded
            ' from column 0 of the row.
            TextRenderer.DrawText(hdc, ReplaceTabs(visibleLines(i), 0), firstPoint, BackColor)
        Next
        TextRenderer.ReleaseFont(oldFontHdc)
        g.ReleaseHdc(hdc)
    End Sub

    ''' <summary>
    ''' 指定された文字列を描画するためのDoubleBuffer
    ''' </summary>
    Private Sub PaintHighlights(ByVal g As Graphics, ByVal highlights As List(Of HightLight))
        ' Draws each entry's matches over the text already painted, in list order, so a later
        ' entry overwrites an earlier one where they overlap; state starts as regular white text.
        Dim currentColor As Color
        currentColor = Color.White

        Dim currentState As Boolean
        currentState = False
        '画筆の作成
        Dim hdc As IntPtr
        hdc = g.GetHdc()
        Dim oldFontHdc As IntPtr
        Dim highlightFont As Font = New Font(Me.Font.Name, Me.Font.Size, FontStyle.Regular)
        oldFontHdc = TextRenderer.SetFont(hdc, highlightFont)
        TextRenderer.SetColor(hdc, currentColor)
        ' Matches are searched only in the visible text; firstCharIndex turns a position in that
        ' substring back into a control character index for positioning.
        If (Me.Text <> "") And Not (m_highLightInfo Is Nothing) Then
            Dim firstCharIndex As Integer = GetFirstCharIndexFromLine(GetFirstVisibleLine)
            Dim visibleText = GetVisibleText()
            Dim drawString As String = ""
            For i As Integer = 0 To highlights.Count - 1 Step 1

                Dim pHighLight = highlights.Item(i)

                ' Strikeout entries need a separate font; on a change the previous font selection
                ' is released, the previous Font disposed and the new one selected, so at most one
                ' extra Font is alive.
                If currentState <> pHighLight.strikeout Then
                    Dim newFont As Font = Nothing
                    currentState = pHighLight.strikeout
                    If currentState Then
                        newFont = New Font(Me.Font.Name, Me.Font.Size, FontStyle.Strikeout)
                    Else
                        newFont = New Font(Me.Font.Name, Me.Font.Size, FontStyle.Regular)
                    End If
                    TextRenderer.ReleaseFont(oldFontHdc)
                    highlightFont.Dispose()
                    highlightFont = newFont
                    oldFontHdc = TextRenderer.SetFont(hdc, newFont)
                End If

                If currentColor <> pHighLight.color Then
                    currentColor = pHighLight.color
                    TextRenderer.SetColor(hdc, currentColor)
                End If

                Dim foundIndex As Integer
                Dim searchStart As Integer
                Dim pos As Point

                If pHighLight.isRegex Then
                    '正規表現
                    Dim matches As MatchCollection = Regex.Matches(visibleText, pHighLight.target, pHighLight.options)
                    For Each m As Match In matches
                        pos = GetPositionFromCharIndex(firstCharIndex + m.Index)
                        If pHighLight.replaceText = "" Then
                            drawString = ReplaceTabs(m.Value, GetLineIndexByte(firstCharIndex + m.Index))
                        Else
                            drawString = ReplaceTabs(pHighLight.replaceText, GetLineIndexByte(firstCharIndex + m.Index))
                        End If
                        If Not drawString.IndexOf(vbCr) = -1 Then
                            drawString = drawString.Replace(vbCr, "")
                        End If
                        If Not drawString.IndexOf(vbCrLf) = -1 Then
                            drawString = drawString.Replace(vbCrLf, "")
                        End If
                        TextRenderer.DrawText(hdc, drawString, pos, BackColor)
                    Next
                Else
                    ' Plain entries use a case-insensitive, current-culture search that resumes
                    ' after each match, so matches never overlap; e.g. target "aa" in "aaaa" is
                    ' drawn at 0 and 2.
                    searchStart = 0
                    foundIndex = visibleText.IndexOf(pHighLight.target, searchStart, StringComparison.CurrentCultureIgnoreCase)
                    While foundIndex >= 0
                        pos = GetPositionFromCharIndex(firstCharIndex + foundIndex)
                        If pHighLight.replaceText = "" Then
                            drawString = ReplaceTabs(visibleText.Substring(foundIndex, pHighLight.target.Length), GetLineIndexByte(firstCharIndex + foundIndex))
                        Else
                            drawString = ReplaceTabs(pHighLight.replaceText, GetLineIndexByte(firstCharIndex + foundIndex))
                        End If
                        TextRenderer.DrawText(hdc, drawString, pos)
                        searchStart = foundIndex + pHighLight.target.Length
                        foundIndex = visibleText.IndexOf(pHighLight.target, searchStart, StringComparison.CurrentCultureIgnoreCase)
                    End While
                End If
            Next
        End If
        TextRenderer.ReleaseFont(oldFontHdc)
        highlightFont.Dispose()
        g.ReleaseHdc(hdc)
    End Sub

    ''' <summary>
    ''' 現在のRichTextBoxControlの表示範囲内のテキストを取得する
    ''' </summary>
    Private Function GetVisibleText() As String
        Dim lineCount As Integer = Me.Lines.Length
        Dim len As Integer
        Dim result As String
        '最初の行を取得する
        Dim firstRow As Integer = GetFirstVisibleLine()
        '最初の行列インデックスを取得する
        Dim firstChar As Integer = GetFirstCharIndexFromLine(firstRow)

        '表示の行数文字数を表す
        '最初の領域は、現在表示されてラインを取得する
        '最後の表示領域のラインを取得する。
        Dim cont As Integer = (Me.ClientSize.Height - Me.m_clientSizeOffset - Me.m_textPadding.Vertical - RulerHeight) \ Me.m_fontSize.Height
        ' lastRow is the last row that fits, by the same row count as the header, clamped to the
        ' last text line.
        Dim lastRow As Integer = Math.Min(firstRow + cont - 1, lineCount - 1)
        '最後の表示領域境界文字列数を表す指標のために正規化
        '行に表示された境界文字列の総数
        len = 0
        ' When rows follow lastRow, the end index reaches the LF of its CRLF, so the result ends
        ' with a line break; otherwise it ends at the last character of the text.
        If lineCount > lastRow + 1 Then
            len = GetFirstCharIndexFromLine(lastRow) + Me.Lines(lastRow).Length + 1
        Else
            len = GetFirstCharIndexFromLine(lastRow) + Me.Lines(lastRow).Length - 1
        End If
        ' E.g. "ab" CRLF "cd" with one visible row: len = 0 + 2 + 1 = 3 and Substring(0, 4) gives
        ' "ab" plus CRLF; with both rows visible len = 4 + 2 − 1 = 5 and the whole text is
        ' returned.
        result = MyBase.Text.Substring(firstChar, len - firstChar + 1)
        Return result
    End Function

#End Region

#Region "プロテクト関数コントロール内部を隠す/拡張子"

    Public Overridable Function GetFirstCharIndexOfCurrentLine() As Integer
        ' Passes −1 to the base line-index lookup; the rest of the class uses the result as the
        ' index of the first character on the caret's line.
        Return GetFirstCharIndexFromLine(-1)
    End Function

    ''' <summary>
    ''' 指定した文字のインデックス値からバイト数を返す
    ''' </summary>
    Private Function GetLineIndexByte(ByVal index As Integer) As Integer
        Dim lineCount As Integer = Me.Lines.Length
        Dim lineText = ""

        'インデックス値で指定された指標の行とインデックスを取得し、すべてのテキストを取得する
        Dim row As Integer = GetLineFromCharIndex(index)
        Dim firstChar As Integer = GetFirstCharIndexFromLine(row)

        ' Returns the display column of index within its line in Shift_JIS bytes after tab
        ' expansion: the text before index is cut from the cached row, tabs are expanded from
        ' column 0, then it is measured. E.g. "a", tab, "b" with TabWidth 4: the prefix before "b"
        ' becomes "a" plus 3 spaces, so 4.
        lineText = Me.Lines(row).Substring(0, index - firstChar)
        lineText = ReplaceTabs(lineText, 0)
        Return LenByte(lineText)
    End Function

    ''' <summary>
    ''' バイト長計算
    ''' </summary>
    Private Function LenByte(ByVal str As String) As Integer
        ' Code page 932 (Shift_JIS) counts single-byte characters as 1 and double-byte ones such
        ' as kana and kanji as 2, so a full-width character takes two columns in the tab and
        ' column calculations.
        Return System.Text.Encoding.GetEncoding(932).GetByteCount(str)
    End Function

    ''' <summary>
    ''' タブキー表示を置き換え
    ''' </summary>
    Private Function ReplaceTabs(ByVal source As String, ByVal offset As Integer) As String
        Dim index = source.IndexOf(vbTab)
        Do While (index <> -1)
            ' Spaces needed to reach the next multiple of TabWidth, in bytes counted from offset.
            ' E.g. TabWidth 4 and offset 0: "ab" before the tab gives 4 − 2 = 2 spaces, "あ" (2
            ' bytes) gives 2, and text already on a stop (0 or 4 bytes) gives a full 4.
            Dim currentText = source.Substring(0, index)

            '配置スペースの数を取得するために計算された量のタブ
            Dim tabSpaceCount As Integer = Me.TabWidth - (LenByte(currentText) + offset) Mod Me.TabWidth

            Dim spaceString = ""

            For i As Integer = 0 To tabSpaceCount - 1
                spaceString = spaceString & " "
            Next

            ' Each tab is replaced in place and the search restarts from the beginning, so later
            ' tabs are measured against the already expanded text before them.
            source = source.Remove(index, 1)
            source = source.Insert(index, spaceString)

            index = source.IndexOf(vbTab)
        Loop

        Return source
    End Function

    ''' <summary>
    ''' 現在のインデックス値を含む指標の行ヘッダーを返す
    ''' </summary>
    Public Function GetCurrentLineNum() As Integer
        Return GetLineFromCharIndex(GetFirstCharIndexOfCurrentLine())
    End Function

    ''' <summary>
    ''' 指定された範囲は、制御の作成を無効にする
    ''' </summary>
    Private Sub InvalidateLine(ByVal index As Integer, ByVal length As Integer)
        ' Invalidates a band centred on the line holding index: length lines above, the line
        ' itself and length lines below; e.g. length 2 with 16-pixel lines gives an 80-pixel band
        ' starting 32 pixels above that line.
        Dim startY As Integer = GetPositionFromCharIndex(index).Y - Me.m_fontSize.Height * length
        MyBase.Invalidate(New Rectangle(0, startY, Me.ClientSize.Width, Me.m_fontSize.Height * (length * 2 + 1)))
    End Sub

    ''' <summary>
    ''' 行ヘッダーコントロールを無効にする
    ''' </summary>
    Private Sub InvalidateRowHeader()
        ' Uses the control's outer height, so the whole header column is covered.
        MyBase.Invalidate(New Rectangle(0, 0, Me.RowHeaderWidth, Me.Height))
    End Sub

    ''' <summary>
    ''' 定規レイヤーコントロールを無効にする
    ''' </summary>
    Private Sub InvalidateRouler()
        MyBase.Invalidate(New Rectangle(0, 0, Me.Width, Me.RulerHeight))
    End Sub

    ''' <summary>
    ''' ダブルバッファコントロールを更新
    ''' </summary>
    Private Sub RefreshDoubleBuffer()
        If m_doubleBuffer IsNot Nothing Then
            m_doubleBuffer.Dispose()
        End If
        ' The bitmap matches the control's outer size and is copied at (0,0) by WndProcPaint; the
        ' previous bitmap is disposed on each resize.
        m_doubleBuffer = New Bitmap(Me.Width, Me.Height)
    End Sub

#Region "タブジャンプ処理関数"


    ''' <summary>
    ''' Findboxを上検索する行う。
    ''' checkCaseを見る。
    ''' </summary>
    Friend Function ExeSearchPrev(ByVal findStirng As String, ByVal isOption As Boolean) As Boolean
        Dim begin As Integer
        Dim last As Integer

        begin = Me.SelectionStart
        ' isOption True means a case-sensitive search; False compares upper-cased copies of both
        ' strings.
        If (Not isOption) Then
            ' When the current selection already is a match, starting one character earlier makes
            ' the backward search skip it. E.g. "abcabc" with "abc" selected at 3: begin 2, and
            ' LastIndexOf finds 0.
            If (Me.SelectedText.ToUpper = findStirng.ToUpper) Then
                begin -= 1
            End If
        Else
            If (Me.SelectedText = findStirng) Then
                begin -= 1
            End If
        End If

        '検索する際に、フォームのすべての文字列の不具合、検索失敗

        If (begin < 0) Then
            ' A matching selection at the very start of the text has nothing before it.
            Return False
        End If

        'Goto対応の為、大文字小文字を区別する条件を追加
        If (Not isOption) Then
            ' LastIndexOf with a start index searches backward from begin, so the nearest earlier
            ' match is found.
            last = Me.Text.ToUpper.LastIndexOf(findStirng.ToUpper(), begin)
        Else
            last = Me.Text.LastIndexOf(findStirng, begin)
        End If

        If (last > -1) Then
            ' A match is selected, scrolled into view and repainted; no match leaves the selection
            ' unchanged and returns False.
            Me.Select(last, findStirng.Length)
            Me.ScrollToCaret()
        Else
            Return False
        End If

        Me.InvalidateEx(False)
        Return True
    End Function

    ''' <summary>
    ''' Findboxを下検索する行う。
    ''' checkCaseを見る。
    ''' </summary>
    Friend Function ExeSearchNext(ByVal findStirng As String, ByVal isOption As Boolean) As Boolean
        Dim begin As Integer
        Dim last As Integer

        begin = Me.SelectionStart
        If (Not isOption) Then
            ' Skips the current match by starting one character after its start; e.g. "abcabc"
            ' with "abc" selected at 0 searches from 1 and finds 3.
            If (Me.SelectedText.ToUpper = findStirng.ToUpper) Then
                begin += 1
            End If
        Else
            If (Me.SelectedText = findStirng) Then
                begin += 1
            End If
        End If

        'Goto対応の為、大文字小文字を区別する条件を追加
        If (Not isOption) Then
            last = Me.Text.ToUpper.IndexOf(findStirng.ToUpper(), begin)
        Else
            last = Me.Text.IndexOf(findStirng, begin)
        End If

        If (last > -1) Then  '検索文字が存在
            Me.Select(last, findStirng.Length)  '選択
            Me.ScrollToCaret()  '確保区域
        Else
            Return False
        End If

        Me.InvalidateEx(False)
        Return True
    End Function

    ''' <summary>
    ''' 置換を行う
    ''' </summary>
    Friend Function ExeReplacementNext(ByVal findStirng As String, ByVal replaceStirng As String, ByVal isOption As Boolean) As Boolean
        Dim BEGIN As Integer
        Dim Last As Integer

        BEGIN = Me.SelectionStart

        ' The search starts at the selection start, so an already selected match is the one
        ' replaced.
        If (Not isOption) Then
            'Goto対応の為、大文字小文字を区別する条件を追加
            Last = Me.Text.ToUpper.IndexOf(findStirng.ToUpper(), BEGIN)
        Else
            Last = Me.Text.IndexOf(findStirng, BEGIN)
        End If

        If (Last > -1) Then  '検索文字が存在
            ' The text is rebuilt from the part before the match, the replacement and the part
            ' after, and assigned as a whole, which also raises OnTextChanged.
            Dim Before As String = Me.Text.Substring(0, Last)   '検索文字より前
            Dim After As String = Me.Text.Substring(Last + findStirng.Length, Me.Text.Length - Last - findStirng.Length)     '検索文字より後
            Me.Text = Before + replaceStirng + After    '置換
            Me.Select(Last, replaceStirng.Length)  '選択
            ' The caret moves past the replacement, so the follow-up search starts after the
            ' inserted text.
            Me.SelectionStart = Me.SelectionStart + replaceStirng.Length
            ' A False result means no further match after this one, not that nothing was replaced;
            ' the caret is left just after the replacement. E.g. "a-a" replacing "a" with "bb"
            ' from 0 gives "bb-a" and selects the "a" at 3; a second call gives "bb-bb" and
            ' returns False.
            Dim r As Boolean = ExeSearchNext(findStirng, isOption)
            If Not r Then
                Me.Select(Last, 0)
                Me.SelectionStart = Me.SelectionStart + replaceStirng.Length
                Return False
            End If
        Else
            Return False
        End If

        Me.InvalidateEx(False)
        Return True
    End Function

    ''' <summary>
    ''' すべての置換を行う
    ''' </summary>
    Friend Sub ExeReplacementAll(ByVal findStirng As String, ByVal replaceStirng As String, ByVal isOption As Boolean)
        Dim BEGIN As Integer = 0
        Dim LAST As Integer

        'Goto対応の為、大文字小文字を区別する条件を追加
        If (Not isOption) Then
            ' Replaces every occurrence from the start of the text, resuming each search just
            ' after the inserted text so a replacement containing the search string is not
            ' replaced again. E.g. "aXa" with "a" → "aa": "aaXa", then the tail "Xa" from 2 gives
            ' 3 → "aaXaa", then nothing remains.
            LAST = Me.Text.ToUpper.IndexOf(findStirng.ToUpper(), BEGIN)
        Else
            LAST = Me.Text.IndexOf(findStirng, BEGIN)
        End If

        While (LAST > -1)   '検索文字が存在
            Dim Before As String = Me.Text.Substring(0, LAST)   '検索文字より前
            Dim After As String = Me.Text.Substring(LAST + findStirng.Length, Me.Text.Length - LAST - findStirng.Length)     '検索文字より後
            ' Each replacement assigns Text, so OnTextChanged, with its guide check and repaint,
            ' runs once per occurrence.
            Me.Text = Before + replaceStirng + After    '置換
            Me.SelectionStart = LAST + replaceStirng.Length
            Me.SelectionLength = 0
            'Goto対応の為、大文字小文字を区別する条件を追加
            If (Not isOption) Then
                ' The search runs on the tail after the caret, so a found index is relative to
                ' that tail and SelectionStart is added back; BEGIN stays 0, so each search starts
                ' at the tail's beginning.
                LAST = Me.Text.Substring(Me.SelectionStart).ToUpper.IndexOf(findStirng.ToUpper(), BEGIN)
            Else
                LAST = Me.Text.Substring(Me.SelectionStart).IndexOf(findStirng, BEGIN)
            End If
            If (LAST <> -1) Then
                LAST = LAST + Me.SelectionStart
            End If
        End While
        Me.InvalidateEx(False)
    End Sub

#End Region

#Region "ガイドラインの表示及び削除"
    ''' <summary>
    ''' キー操作で入力文字の最後の文字に応じて、Gide処理を行う。
    '''  1.Keeydownで入力した最後の文字が対象となる項目と判定した場合
    '''   a.直前に登録されている項目に該当する場合、そのGide文を表示する。
    '''   b.エンターキーであった場合、直前に登録しているGideの表示を消し、その一つ前のGide文を表示をする。
    '''   c.直前に登録されているGideと異なる場合は、新規Gideとして一覧に追加し、表示を行う。
    '''  2.対象項目でない場合は、Gideを消す。
    ''' </summary>
    Private Sub ShowGuideOnKeyUp()
        'キーを押下した後に実行される、KeyDownイベントで入力された文字列を判定する。
        'ページで入力されているキー情報を取得する.
        Dim selectPos As Integer
        ' Guides are evaluated only with a bare caret that has at least one character before it.
        selectPos = Me.SelectionStart
        '選択中の場合は終了
        If Me.SelectionLength > 0 Then
            Return
        End If
        If (selectPos = 0) Then
            Return
        End If
        Dim currentChr As Char
        currentChr = MyBase.Text(selectPos - 1)
        ' A line feed just before the caret, i.e. the caret at the start of a line such as after
        ' Enter, drops every guide.
        If (currentChr = vbLf) Then
            '入力キャリッジリターンガイドタグ。
            RemoveGuide(1)
        Else
            '改行すだけで無く、選択中の処理が選択されているキーごと
            selectPos = Me.SelectionStart
            ' Stale guides are pruned and the survivor shown before the typed character is
            ' examined, so the label matches the current text even when no new guide starts.
            If (selectPos = 0) Then
                Return
            End If
            'ガイドの位置は履行するガイドが必要です。
            CheckGuide(selectPos)
            'ガイドラベルの表示処理を行う。
            DisplayGuide()

            ' A colon ends the current statement: unless the caret is inside a comment or string,
            ' all guides are cleared; CheckComment has already removed guides before the last
            ' colon on the line.
            If (currentChr = ":") Then
                'CurrentGuideに定義されているラインからのカーソル位置のコメントをチェックする.
                If CheckComment(selectPos) = False Then
                    'Guideを選択している行にGuideを定義する。
                    'コメント援助でないGuideは、ガイドを表示する必要があります
                    RemoveGuide(1)
                End If
            Else
                'コメントガイドを行った。ガイドは実行しないでください。
                If Not CheckComment(selectPos) Then
                    'コメント以外の場合
                    'Guideの位置指定は、コマンド以外の関数名やコマンドや変数の確認を行う.
                    DispCurrentGuide(currentChr)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' キー操作でカーソル移動を行った後に、Gide処理を行う。
    '''  1.表示可能条件であれば、Gideの表示を行う。
    '''  2.Gideがある場合画面に認識にしかすることができる。
    '''   a.Gide条件に該当した（Gideがある）場合、Gide表示処理を行う。
    '''   b.Gide条件に該当しない（Gideがない）場合、Gide表示をさせない。
    '''  3.すでに表示を行っている場合は、引き続き表示処理を行う。
    ''' </summary>
    Private Sub ShowGuideOnMouseDown()
        'カーソルが移動した場合、処理を行う。
        'ガイドの位置は履行けれますか？
        Dim selectPos As Integer
        ' Unlike the key path, a click does not clear guides for a line feed or colon: unless
        ' CheckComment reports a comment or string, it prunes, shows the survivor and tries to
        ' start a guide from the character before the caret.
        selectPos = Me.SelectionStart
        If (selectPos = 0) Then
            Return
        End If
        'テキストが存在する場合のみ処理を行う.
        If (MyBase.Text.Length > 0) Then

            'CurrentGuideに定義されているラインからのカーソル位置のコメントをチェックする.
            '選択行にコメントが存在する場合やめる。
            If CheckComment(selectPos) Then
            Else
                '●ガイドの位置は履行するガイドが必要です。
                CheckGuide(selectPos)
                'ガイドラベルの表示処理を行う。
                DisplayGuide()
                Dim currentChr As Char
                ' selectPos is at least 1 here, so the index is valid.
                currentChr = MyBase.Text(selectPos - 1)

                'Guideの位置指定は、コマンド以外の関数名やコマンドや変数の確認を行う.
                DispCurrentGuide(currentChr)
            End If
        End If
    End Sub

    ''' <summary>
    ''' 現在のカーソルの位置に応じてGideを表示するかを判定する
    ''' </summary>
    ''' <param name="currentChr">入力最後の文字</param>
    Private Sub DispCurrentGuide(ByVal currentChr As Char)
        '現在の選択位置を行う。
        Dim selectPos As Integer
        ' Three cases: a class-3 guide is dropped once the caret has moved past the position where
        ' it was created; a class-2 guide is closed when ")" completes its call and CheckFunc
        ' finds it; otherwise the text before the caret is searched for a new guide name. The
        ' class numbers come from GuideInfo.GuideMainClass.
        selectPos = Me.SelectionStart
        Dim nowstr As String = ""

        'ガイドラインデータリストよりもカーソル位置が大きい場合、Guideをました表示する
        '（対象項目が多数の場合、表示位置がずれるため）

        If m_currentGuide.MainClass = 3 And m_currentGuide.FuncPos < selectPos Then
            '現在のガイドを削除し、更新します。
            'changeによるガイドの再表示
            '※この処理では、ガイドを全て削除するのではなくガイドリスト最後のガイドのみを削除することに注意。
            RemoveGuide(0)
            '現在のガイドを表示する
            DisplayGuide()
        End If

        '現在のカーソルの位置に応じてGideを表示するかを判定する
        'ガイドタグキャリッジリターン（左）サーチ
        If (m_currentGuide.MainClass = 2) And (currentChr = ")") Then
            'ファンクションの入ったガイドが表示されている場合、ガイドを削除する
            If CheckFunc() Then
                '最後のガイドを消す
                'ガイドステップの複数のGideに対応しました。しかし、この比較が行われた対象の関数は、
                RemoveGuide(0)
                'ガイドラインを表示する。
                DisplayGuide()
            End If
        Else
            ' InverseInput fills nowstr with the tail of the text before the caret, lower-cased
            ' and reversed, which SearchReserveName matches reversed names against.
            InverseInput(MyBase.Text, nowstr, selectPos)
            'ガイドラインを表示する条件がある場合は、ガイドを表示
            If SearchReserveName(nowstr, selectPos) Then
                DisplayGuide()
            End If
        End If

    End Sub

    ''' <summary>
    ''' ガイドの作成を行う。
    ''' </summary>
    ''' <param name="guide">表示ガイド</param>
    Private Sub CreateGuide(ByVal guide As GuideInfo)
        ' selectPos is the caret just after the recognised name; it becomes FuncPos, so FuncPos −
        ' FuncSize is where the name starts.
        Dim selectPos As Integer
        selectPos = Me.SelectionStart

        '行の指定に応じて魚TextBoxControlの長さを取得する
        '前の行のラインは、第三のガイドコントロールに該当する。
        '取得したテキストボックスの幅計算
        Dim textSize As Integer = Me.Width * 2 / 3
        'ガイドのタイトル幅を取得する。
        Dim guideTitleWidth As Integer = 0
        ' A temporary Control supplies a Graphics for text measurement; both are disposed once the
        ' label is sized.
        Dim c As Control = New System.Windows.Forms.Control
        Dim pGraphics As Graphics = c.CreateGraphics()
        Dim nSpaceY As Integer = 0
        Dim nSpaceX As Integer = 0
        'ガイドのタイトル高さ
        Dim guideTitleHeight As Integer

        Try
            'テキスト領域全体
            m_LblGuide.Text = guide.GuideInstName
            'ガイドタイトル表示フォントの幅計算
            guideTitleWidth = pGraphics.MeasureString(m_LblGuide.Text, m_LblGuide.Font).Width + 3
            guideTitleHeight = pGraphics.MeasureString(m_LblGuide.Text, m_LblGuide.Font).Height
            'タイトル行数を行う計算剰余切り上げ
            nSpaceX = Me.m_fontSize.Width
            nSpaceY = Me.m_fontSize.Height
            ' Titles wider than two thirds of the editor wrap: the height is multiplied by the
            ' number of lines needed, rounded up, and the width clamped. E.g. limit 360 (540 ×
            ' 2/3) and a title of 800 give 800 mod 360 ≠ 0, so Int(2.22) + 1 = 3 lines at width
            ' 360.
            If guideTitleWidth > textSize Then
                'ガイドタイトル幅が表示領域より大幅拡大表示する場合は、高さ計算
                If guideTitleWidth Mod textSize <> 0 Then
                    guideTitleHeight = guideTitleHeight * (Int(guideTitleWidth / textSize) + 1)
                Else
                    guideTitleHeight = guideTitleHeight * Int(guideTitleWidth / textSize)
                End If
                'ガイドタイトル幅計算
                guideTitleWidth = Me.Width * 2 / 3
            End If
            '大きさはオートファイル
            m_LblGuide.Size = New Size(guideTitleWidth, guideTitleHeight)
        Catch ex As Exception
            pGraphics.Dispose()
        End Try
        pGraphics.Dispose()
        c.Dispose()

        'このノード情報のインデント要求
        Dim charPoint As Point
        charPoint = GetPositionFromCharIndex(selectPos - 1)
        Dim menuShowPos As New Point(charPoint.X, GetPositionFromCharIndex(selectPos - 1).Y)

        ' The label goes one character right of the character before the caret; if that would
        ' cross a point 20 pixels short of the right edge, it moves to end at that character
        ' instead, clamped at 0.
        If (menuShowPos.X + m_LblGuide.Width) > Me.Width - 20 Then
            menuShowPos.X = menuShowPos.X - m_LblGuide.Width
            If menuShowPos.X < 0 Then
                menuShowPos.X = 0
            End If
        Else
            menuShowPos.X = menuShowPos.X + nSpaceX
        End If

        ' Vertically it goes one line below the character, or above its row when it would pass a
        ' point 20 pixels short of the bottom.
        If (menuShowPos.Y + nSpaceY + m_LblGuide.Height) > Me.Height - 20 Then
            menuShowPos.Y = menuShowPos.Y - m_LblGuide.Height
        Else
            menuShowPos.Y = menuShowPos.Y + nSpaceY
        End If
        ' Adding the editor's Location puts the stored point in the coordinates of the editor's
        ' parent.
        menuShowPos.X = menuShowPos.X + Me.Location.X
        menuShowPos.Y = menuShowPos.Y + Me.Location.Y


        Try
            '位置を算出し、ガイドラインの作成を行う
            m_currentGuide.GuideLocation = menuShowPos
            ' The current guide takes the label's geometry and text, FuncPos/FuncSize locate the
            ' name for later CheckGuide validation, and the item is appended, so the list grows in
            ' creation order.
            m_currentGuide.GuideSize = m_LblGuide.Size
            m_currentGuide.GuideText = m_LblGuide.Text
            m_currentGuide.FuncName = guide.GuideName
            m_currentGuide.FuncPos = selectPos
            m_currentGuide.FuncSize = guide.GuideName.Length
            m_currentGuide.VisualFlg = True
            m_currentGuide.MainClass = guide.GuideMainClass
            '現在選択しているものをガイドラインに追加します。
            m_guideList.Add(m_currentGuide)

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' ガイドの削除を行う。
    ''' </summary>
    ''' <param name="clAllFlg">クリアフラグ(１の場合全てのクリア)</param>
    Private Sub RemoveGuide(ByVal clAllFlg As Integer)
        Dim arrCount As Integer = 0
        Dim selectPos As Integer
        selectPos = Me.SelectionStart

        'ガイドの削除
        If m_LblGuide.Visible Then
            m_LblGuide.Visible = False
        End If

        If m_guideList Is Nothing Then
            Return
        End If


        ' clAllFlg 1 empties the list and resets the recorded line and position, so the scroll
        ' handlers stop clearing until a new guide is recorded; 0 pops only the newest entry and
        ' makes the rightmost remaining one current; other values only hide the label.
        If clAllFlg = 1 Then
            '一覧クリア
            '    前の行に選択アイテムがありません
            m_guideList.Clear()
            m_currentGuide.VisualFlg = False
            m_currentGuide.MainClass = 0
            m_CurLineNo = 0
            m_CurPosition = 0

        ElseIf clAllFlg = 0 Then
            '行一覧クリア
            '一覧のキー数を取得する
            arrCount = m_guideList.Count
            If arrCount > 0 Then
                m_guideList.RemoveAt(arrCount - 1)
            End If
            '一覧の件数を再取得する
            arrCount = m_guideList.Count
            If arrCount > 0 Then
                'カーソルの場所によってをサーチ、
                '最後のカーソルより後ろにライン最後のラインにずれている。
                m_currentGuide = m_guideList(GetRightGideNo(arrCount) - 1)
            Else
                '一覧がない場合、フラグoff
                m_currentGuide.VisualFlg = False
                m_currentGuide.MainClass = 0
            End If
            ' m_CurPosition follows the new current guide; when the list has become empty it keeps
            ' the FuncPos of the guide that was current before.
            m_CurPosition = m_currentGuide.FuncPos
        End If

    End Sub

    ''' <summary>
    ''' 文字アンド表の位置情報④有効なガイドを取得する
    ''' </summary>
    Private Function GetRightGideNo(ByVal guideNo As Integer) As Integer
        '選択位置までの
        Dim nCnt As Integer = guideNo
        ' Returns the 1-based index of the entry with the largest FuncPos, scanning from the end
        ' so the later entry wins a tie. E.g. FuncPos [5, 20, 12] with guideNo 3 returns 2, and
        ' the caller uses index 1 (FuncPos 20); if every FuncPos is 0, guideNo itself is returned.
        Dim adjNo As Integer = guideNo
        Dim maxPos As Integer = 0
        'テキスト比較Guideサーチ
        Do While nCnt > 0
            Dim pItem As GuideItem = m_guideList.Item(nCnt - 1)
            '次のテキストが現在選択している相違まで拡張します各ガイドの行末の開始位置調整。
            If pItem.FuncPos > maxPos Then
                maxPos = pItem.FuncPos
                adjNo = nCnt
            End If
            nCnt = nCnt - 1
        Loop
        Return adjNo
    End Function

    ''' <summary>
    ''' ガイドの表示
    ''' </summary>
    Private Sub DisplayGuide()
        'ガイドの位置に応じて、ガイドラインの表示を行う.
        If m_currentGuide.VisualFlg Then

            ' The label copies the current guide's stored geometry and text; Visible is set only
            ' when it actually changes.
            m_LblGuide.Location = m_currentGuide.GuideLocation
            m_LblGuide.Size = m_currentGuide.GuideSize
            m_LblGuide.Text = m_currentGuide.GuideText
            If Not m_LblGuide.Visible Then
                m_LblGuide.Visible = True
            End If
        Else
            If m_LblGuide.Visible Then
                m_LblGuide.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' ガイド表示の作成
    ''' </summary>
    ''' <param name="curPos">現在のカーソルの位置</param>
    Private Sub CheckGuide(ByVal curPos As Integer)
        'ガイドラインデータリストよりもカーソル位置が大きい場合、Guideをました表示する
        '（対象項目が多数の場合、表示位置がずれるため）
        Dim nCnt As Integer = 0
        Dim funcPos As Integer = 0
        Dim funcLen As Integer = 0
        Dim beginPos As Integer = 0
        Dim visualFlg As Boolean = True

        'Guideのガイド対象行の行末の位置を修正する
        nCnt = m_guideList.Count
        ' Walks from the newest entry back, so RemoveAt does not shift entries still to be
        ' visited; an entry survives only if its name is still at the same place and correctly
        ' delimited.
        Do While nCnt > 0
            visualFlg = True
            Dim pItem As GuideItem = m_guideList.Item(nCnt - 1)
            '開始位置の取得
            beginPos = pItem.FuncPos - pItem.FuncSize
            ' beginPos is where the name starts: e.g. "print" recorded with FuncPos 12 gives
            ' beginPos 7, and characters 7..11 are compared.
            funcPos = pItem.FuncPos
            funcLen = pItem.FuncSize
            'ファンクションポジションが選択位置より大きい場合、また開始位置は 0より小さい場合
            If funcPos > Me.TextLength Then
                ' When the text has been shortened past the recorded end, only the remaining
                ' characters are compared; none left drops the entry, and a shorter remainder
                ' fails the comparison below.
                funcLen = Me.TextLength - beginPos
                If funcLen < 1 Then
                    funcLen = 0
                End If
            End If

            '代わりにガイドラインリスト内容がゼロ長さです場合
            If funcLen = 0 Then
                ' Zero length, or a caret before the start of the name, drops the entry.
                visualFlg = False
                '選択位置が開始位置より小さい場合
            ElseIf curPos < beginPos Then
                visualFlg = False
            Else
                'ガイドラインリスト内容は、テキスト内容と異なる、その先を確認します。
                If (String.Compare(MyBase.Text.Substring(beginPos, funcLen).ToLower, pItem.FuncName.ToLower) = 0) Then
                    '次の行に現在のカーソルの位置は、区分することです。
                    If Me.TextLength > pItem.FuncPos Then
                        ' Class 4 entries need the word after the name to be numeric: text from
                        ' the name's end to the next space or comma when that lies before the
                        ' caret, or to the caret when neither follows; any other case leaves it
                        ' empty, which is not numeric. Other classes need the character right
                        ' after the name to be a delimiter for their class.
                        If pItem.MainClass = 4 Then
                            Dim wordStr As String = ""
                            Dim pos As Integer = MyBase.Text.IndexOf(" ", pItem.FuncPos)
                            If pos < 0 Then
                                pos = MyBase.Text.IndexOf(",", pItem.FuncPos)
                            Else
                                Dim pos1 As Integer = MyBase.Text.IndexOf(",", pItem.FuncPos)
                                If pos1 > 0 And pos > pos1 Then
                                    pos = pos1
                                End If
                            End If
                            If pos < 0 And curPos > pItem.FuncPos Then
                                wordStr = MyBase.Text.Substring(pItem.FuncPos, curPos - pItem.FuncPos)
                            ElseIf pos > pItem.FuncPos And pos < curPos Then
                                wordStr = MyBase.Text.Substring(pItem.FuncPos, pos - pItem.FuncPos)
                            End If
                            If Not IsNumeric(wordStr) Then
                                visualFlg = False
                            End If
                        Else
                            If Not CheckDivision(pItem.FuncName, pItem.MainClass, MyBase.Text.Chars(pItem.FuncPos)) Then
                                visualFlg = False
                            End If
                        End If
                    End If

                    ' A name that does not start the text also needs a delimiter immediately
                    ' before it, so a name inside a longer word does not count.
                    If beginPos > 0 Then
                        '文字列の前は，区別する必要があります。
                        If Not CheckDivision(pItem.FuncName, pItem.MainClass, MyBase.Text.Chars(beginPos - 1)) Then
                            visualFlg = False
                        End If
                    End If

                Else
                    visualFlg = False
                End If
            End If
            '可視フラグをオフにした場合は、一覧を削除する
            If Not visualFlg Then
                m_guideList.RemoveAt(nCnt - 1)
            End If
            nCnt = nCnt - 1
        Loop

        '件数取得
        nCnt = m_guideList.Count
        ' The current guide becomes the surviving entry with the largest FuncPos.
        If nCnt > 0 Then
            'カーソルの場所によってをサーチ
            '最後のカーソルより後ろにライン最後のラインにずれている。
            m_currentGuide = m_guideList(GetRightGideNo(nCnt) - 1)
        Else
            '一覧がない場合、フラグoff
            m_currentGuide.VisualFlg = False
            m_currentGuide.MainClass = 0
        End If

    End Sub

    ''' <summary>
    ''' 命令セットガイダンスを提供するかどうかを確認
    ''' </summary>
    ''' <param name="selectPos">選択位置</param>
    ''' <param name="itemCnt">必要な項目の数</param>
    ''' <returns>判定の制御結果</returns>
    Private Function CheckCommand(ByVal selectPos As Integer, ByVal itemCnt As Integer) As Boolean
        Dim beginPos As Integer = GetFirstCharIndexOfCurrentLine()
        Dim listCnt As Integer = 0
        Dim result As Boolean = False
        Dim continueFlg As Boolean = False
        Dim arrterms As New ArrayList
        Dim arrCnt As Integer = 0
        Dim minPos As Integer = 0
        Dim strWork As String = ""
        Dim selectLine As Integer = 0

        'カーソル位置からrem構文かチェックする。
        If (selectPos >= 3) Then
            ' A caret right after "rem", in any case, never starts a command guide.
            strWork = MyBase.Text.Substring(selectPos - 3, 3).ToLower
            If (String.Compare(strWork, "rem") = 0) Then
                Return False
            End If
        End If

        'ガイドラインを選択するのに十分な単語数，それはされるかどうか静かdetermine。
        If (selectPos - beginPos) > 0 Then
            ' The current line up to the caret is split into segments; selectLine receives the
            ' statement count, so only segments of the caret's statement, the last one, are
            ' examined below.
            strWork = MyBase.Text.Substring(beginPos, selectPos - beginPos)
            'DivideSelectLine関数を呼び出すには、テキスト文字列の処分をする.
            'ラインセグメントに関する情報は，この変数arrtermsに格納します。
            selectLine = DivideLine(strWork, arrterms)
            '単語数の行レイヤー
            arrCnt = arrterms.Count

            'この行にif + thenコマンドガイドガイダンスが存在するか否かをチェックするための処理ロジックを，if + thenコマンドガイドがガイダンスであること，
            'コメントこのif + thenコマンド文単位の判定，これは，単に，フロントクオーテ構文判定の各フラグコマンドガイダンスを提供することはできません。
            'DivideSelectLine関数により，表示ガイダンスインデックスの概要，各パラメータの設定に基づいS方向の命令セットに応じて表示するかどうかの判断を決定し、
            'これは最も重要なまたはガイドラインデータ表示条件命令セット，それはアイテムの行単位の数に設定する必要がありますサイズ等がこの状態になれば日付は表示を行いません
            For Each seg As Segment In arrterms
                '選択の行に表示され始めるでしょう，すべてを含む単語から単語の文字分割後列はコントロールの選択単語を表します。
                'テキストでカーソル位置の行は，カーソルの位置を超える行の語より大きい。
                If seg.segLineNo = selectLine Then
                    'より大きい最小位置に，現在選択されている行のライン最初の単語の行頭位置と，ライン最初の単語が行頭からカーソルまでの位置が大きくなる。
                    If minPos > seg.segSelectPos Then
                        minPos = seg.segSelectPos
                    End If
                    'if + thenコマンドの場合
                    If (String.Compare(seg.segStr, "if") = 0) And (arrCnt > 1) Then
                        'すぐカーソル位置表示のif + thenコマンドガイダンス
                        '位置は必ず語でなければならないかどうかchk
                        'このラインaにif + thenコマンドがあることを主張し，カーソル位置は，後にif単語
                        continueFlg = True
                        ' An "if" that is not the last segment marks the statement as an
                        ' if-condition and sets the result to True; a later "then", "else" or
                        ' "endif" in the same statement sets it back to False.
                        result = True
                    ElseIf (String.Compare(seg.segStr, "then") = 0) Then
                        'thenコマンドの場合
                        If continueFlg Then
                            '現在選択されている行にif + thenコマンドが必要な場合
                            'これは，thenコマンドがいることを明します。
                            'この単語が表われることがif + thenコマンドガイダンスを呼び出しことはありません。
                            result = False
                        End If
                    ElseIf (String.Compare(seg.segStr, "else") = 0) Then
                        'elseコマンドの場合
                        If continueFlg Then
                            '現在の単語がコントロールの要件を選択された行であることを意味する条件式処理の
                            '次の行は特殊なif + then条件付き助言プレフィックスで
                            '句よりも大きい位置is正しかったし，この作品の行末の単位は、前者/あなたがthen/else句の後に見つけられた可能性がある場合
                            'これは，これが要件である。
                            result = False
                        End If
                    ElseIf (String.Compare(seg.segStr, "endif") = 0) Then
                        If continueFlg Then
                            result = False
                        End If
                    ElseIf arrCnt > itemCnt Then
                        'guideList命令セットガイダンス情報の一覧，単語は命令を求めることができる一致したと判断した場合
                        For Each pInfo As GuideInfo In m_GuideInfos
                            ' Otherwise a command name (class 1 or 4) counts when more than
                            ' itemCnt segments remain from it to the caret. E.g. segments print,
                            ' a, b with itemCnt 2: at "print" arrCnt is 3 > 2, so True.
                            If (String.Compare(seg.segStr, pInfo.GuideName) = 0) Then
                                If (pInfo.GuideMainClass = 1 Or pInfo.GuideMainClass = 4) Then
                                    'チェック結果trueを設定で終了します。
                                    result = True
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                End If
                'ライン句ごとに，現在選択されている行は，ガイドラインを選択していることchk
                arrCnt = arrCnt - 1
            Next
        End If

        '代わりにガイドラインリスト情報の一覧，現在選択されている行のコマンド句単位の語は，選択した位置よりも小さいです。
        '情報はガイドラインリストから削除します，そして，ラインコントロールの選択された単語は、行頭位置とほぼ一致している必要があります。
        listCnt = m_guideList.Count
        Do While listCnt > 0
            Dim Item As GuideItem = m_guideList.Item(listCnt - 1)
            If Item.FuncPos < minPos Then
                m_guideList.RemoveAt(listCnt - 1)
            End If
            listCnt = listCnt - 1
        Loop
        ' True makes SearchReserveName skip creating the guide for this command and return False.
        Return result
    End Function

    ''' <summary>
    ''' コメント行内のカーソルの位置を確認
    ''' </summary>
    ''' <param name="selectPos">選択位置</param>
    ''' <returns>判定結果</returns>
    Private Function CheckComment(ByVal selectPos As Integer) As Boolean
        ' Returns True when the caret is in a comment (after an unquoted apostrophe or rem) or
        ' inside an unclosed string on its line; False lets guides be evaluated. It also clears
        ' guides on a line change and prunes guides before the last colon.
        Dim nCnt As Integer
        Dim checkFlg As Boolean
        Dim selectLine As Integer
        Dim word As String = ""
        Dim checkChr As Char = Nothing
        checkFlg = True
        Dim nColonPos As Integer = 0

        '最初の行にカーソルの位置が表示されている場合、行のいずれかの位置を定義し、
        '最初からカーソルの位置が検索条件を満たしているかどうか
        selectLine = GetLineFromCharIndex(GetFirstCharIndexOfCurrentLine())
        ' Scanning starts at the first character of the caret's line.
        nCnt = GetFirstCharIndexFromLine(GetLineFromCharIndex(selectPos))

        ' Moving to another line hides the label and drops every guide, so guides never carry
        ' across lines.
        If (m_CurLineNo <> selectLine) Then
            'ガイドラインを表スタイルを非表示
            If (m_LblGuide.Visible) Then
                m_LblGuide.Visible = False
            End If
            'ガイドラインをクリア
            RemoveGuide(1)
        End If

        Do While nCnt < selectPos
            'とはいえ、ガイドを選択するための条件に達した場合、検索行を行う
            checkChr = MyBase.Text(nCnt)
            ' A double quote toggles checkFlg; while it is False the scan is inside a string
            ' literal, where apostrophe, colon and rem have no effect.
            If checkChr = """" Then
                If checkFlg Then
                    '現在の状態がダブルクオーテーションの中でなければfalse
                    checkFlg = False
                Else
                    'ダブルクオーテーション内のガイド、引き続き実行行う有り
                    checkFlg = True
                End If
            ElseIf checkChr = "'" Then
                ' An apostrophe outside a string starts a comment, so the caret is in a comment.
                If checkFlg Then
                    'コメント内Guideがないので，結果は、戻り値でtrueを設定する
                    Return True
                End If
            ElseIf checkChr = ":" Then
                ' The last colon outside a string is remembered; guides created before it belong
                ' to an earlier statement and are removed after the scan.
                If checkFlg Then
                    '行内に複数のコマンドがある場合に，次の行にこの値を格納ガイドラインは、すべての削除です
                    '複数コマンドがある場合に選択された次の行の処理，ガイドライン当コマンドを選択します。
                    nColonPos = nCnt
                End If
            Else
                ' The three-character window must end before the caret; e.g. caret 10 on a line
                ' starting at 0 allows windows starting up to 7.
                If selectPos - nCnt > 2 Then
                    '選択したキーと3文字、remの後に先行するスペースのコマンドから何も表記テストしていないために発生するバグ
                    word = MyBase.Text.Substring(nCnt, 3)
                    If String.Compare(word.ToLower, "rem") = 0 Then
                        If checkFlg Then
                            'Guideがないので，結果は、戻り値でtrueを設定する
                            Return True
                        End If
                    End If
                End If
            End If

            nCnt = nCnt + 1
        Loop

        '複数のコマンド行内にガイドが複数ある場合は、コマンドにガイドを最後に選択した位置にすべてのガイドを削除する
        '「:」スペースの後に複数のガイダンスは，ガイドラインのデータリストの確実なクリアがあり，同時に、ガイドラインコマンドと、処理を呼び出します。
        If nColonPos > 0 Then
            ' Removing from the end keeps the indexes of entries not yet visited valid.
            nCnt = m_guideList.Count
            Do While nCnt > 0
                Dim Item As GuideItem = m_guideList.Item(nCnt - 1)
                If Item.FuncPos < nColonPos Then
                    m_guideList.RemoveAt(nCnt - 1)
                End If
                nCnt = nCnt - 1
            Loop

        End If

        'ガイドラインがコメント行の一部である場合、結果は、戻り値で最終trueを設定する
        If Not checkFlg Then
            ' Ending inside an open string counts as a comment too, so no guide starts in string
            ' text.
            Return True
        End If

        Return False
    End Function

    '文字列構文は切り離しの文字を表します。
    'args 分割文字列
    'retrun 文字列全体を選択することを条件に処理する。
    Private Function CheckDivision(ByVal name As String, ByVal mainClass As Integer, ByVal checkChr As Char) As Boolean
        ' Decides whether checkChr may sit next to a guide name. Command classes (1 and 4) accept
        ' only space, colon or line feed; other classes also accept brackets, arithmetic and
        ' comparison operators, comma, semicolon, quote and equals.
        Dim selectPos As Integer
        selectPos = Me.SelectionStart

        '現在の選択位置は，選択された分割ビット文字比較
        If (mainClass = 1 Or mainClass = 4) Then
            '機能開発と教育の表言語
            If (checkChr = " " Or checkChr = ":" Or checkChr = vbLf) Then
                '戻り値true要件分割部分を設定する
                Return True
            Else
                Return False
            End If
        Else
            'それだけでカーソル位置の文字列に応じて異なる命令を行い、まずスペースを検索するかどうか
            If (checkChr = " " Or checkChr = "(" Or checkChr = ")" Or checkChr = "+" Or checkChr = "-" Or checkChr = "/" Or checkChr = "," Or checkChr = ";" Or _
                    checkChr = ":" Or checkChr = """" Or checkChr = "=" Or checkChr = "<" Or checkChr = ">" Or checkChr = vbLf) Then
                '戻り値true要件分割部分を設定する
                Return True
            ElseIf checkChr = "*" Then
                '現在の選択位置がスマッジコマンドガイダンススペースを置く。
                'ラベル名閉じる場合，あるいは否コマンドそれはちょうどはない
                Dim label As String = ""
                ' "*" counts as a delimiter only when the word before the caret is not goto or
                ' gosub; after those it is read as part of a label name.
                Dim retFlg As Boolean = False
                label = "*" + name
                retFlg = CheckLabel(label)
                If Not retFlg Then
                    '戻り値true要件分割部分を設定する
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        End If
    End Function

    ''' <summary>
    ''' 現在のカーソル位置ブラケットFUNCのチェックが存在します。
    ''' </summary>
    Private Function CheckFunc() As Boolean
        Dim result As Boolean
        Dim selectPos As Integer
        selectPos = Me.SelectionStart
        ' counter starts at 1 for the ")" at selectPos − 1; the scan begins one further left, "("
        ' decrements and ")" increments, so reaching 0 means the matching "(" has been found. The
        ' scan stops at the start of the line.
        Dim cnt As Integer = 1
        Dim counter As Integer = 1
        Dim str As String = ""
        Dim n As Integer = 0

        'カーソル位置から括弧元のカウント計算

        Do While (cnt < selectPos)
            Dim checkChr = MyBase.Text(selectPos - cnt - 1)

            If (checkChr = "(") Then
                'カーソル位置までの「(」の計算
                counter = counter - 1
            ElseIf (checkChr = ")") Then
                'カーソル位置からの「)」のカウンフブレーキ。
                counter = counter + 1
            ElseIf (checkChr = vbLf) Then
                Exit Do
            End If

            ' インデックスが追加されてしまい、関数の開始位置より文字数が多いため、関数のすべてを取得できない
            ' 不具合対応。半角スペース後ろのインデックスを取得し、実際のインデックスを求める。
            InverseInput(MyBase.Text, str, selectPos - cnt - 1)
            ' n counts the spaces directly before the current position (the leading spaces of the
            ' reversed tail), so "sin (a)" can still match a guide recorded right after "sin".
            n = str.Length
            str = str.TrimStart(" ")
            n -= str.Length


            '括弧は、すべてのカウントをカーソル前ゼロに等しいの場合
            '意味カーソルは、現在のカーソル位置を参照ガイドにスペースの後に選択されている
            'ブラケットペア、関数のネストの深さの設定では、複数のブラケットペア
            If counter = 0 Then
                ' The matching "(" at position p belongs to the guide whose FuncPos is p − n, i.e.
                ' the caret position when the name was recognised. E.g. "x = sin (a)": "(" at 8
                ' with one space before it gives guide FuncPos 7.
                For Each item As GuideItem In m_guideList
                    If item.FuncPos = selectPos - cnt - 1 - n Then
                        item.VisualFlg = False
                        result = True
                        Return result
                    End If
                Next
            End If

            cnt = cnt + 1
        Loop

        ' No matching "(" on the line, or no guide at it: nothing is closed.
        Return False
    End Function

    ''' <summary>
    ''' 現在のカーソル位置に先行する単語は，ラインコントロールの語を取得し、
    '''  goto位置が正しくgosub
    ''' </summary>
    ''' <param name="label"></param>
    Private Function CheckLabel(ByVal label As String) As Boolean
        ' Walks left from the caret over the current line: letters and digits extend a word, a "*"
        ' after a word discards it, and a space ends the word, which must be goto or gosub for
        ' True; a comma after a word or any other character gives False. E.g. "goto *abc" with the
        ' caret after "abc": "abc" is dropped at "*", and "goto" is read at the line start, so
        ' True.
        Dim selectPos As Integer
        selectPos = Me.SelectionStart
        Dim checkChr As Char = Nothing
        Dim nCnt As Integer = 0
        Dim word As String = ""

        'カーソルの位置から単語の位置が文字列前の過程で，処理行の開始に行われない時点を取得します。
        Do While selectPos > 0
            checkChr = MyBase.Text(selectPos - 1)
            If checkChr = vbLf Then
                Exit Do
            End If

            If (Char.IsDigit(checkChr) Or Char.IsLetter(checkChr)) Then
                nCnt = nCnt + 1
            ElseIf nCnt > 0 And checkChr = "*" Then
                nCnt = 0
            ElseIf checkChr = " " Then
                'スペースが存在する必要があり，単語が取得されます。
                If nCnt > 0 Then
                    'コマンド取得
                    word = MyBase.Text.Substring(selectPos, nCnt)

                    'if条件文で，gotoコマンドタゴスマッジコマンド行の表示を処理directlyで使用されている
                    'チェックされたコマンドがgotoまたはgosubでない場合，argsはRETURNのFALSEイメージ
                    If String.Compare(word.ToLower, "goto") = 0 Then
                        Return True
                    ElseIf String.Compare(word.ToLower, "gosub") = 0 Then
                        Return True
                    Else
                        'ガイダンスは，条件を通過することができない処理のgoto/gosub生コマンドで表示されます。
                        Return False
                    End If
                End If

            ElseIf checkChr = "," Then
                If nCnt > 0 Then
                    Return False
                End If
            Else
                Return False
            End If

            selectPos = selectPos - 1
        Loop

        '直前に取得スペース単語が見つからない場合、あなたが開始位置に達し、処理行
        If nCnt = 0 Then
            ' Reaching the line start without a word, e.g. a line that is only "*abc", also
            ' returns True.
            Return True
        End If

        'コマンドの取得
        word = MyBase.Text.Substring(selectPos, nCnt)

        'if条件文で，gotoコマンドタゴスマッジコマンド行の表示を処理directlyで使用されている
        'チェックされたコマンドがgotoまたはgosubでない場合，argsはRETURNのFALSEイメージ
        If String.Compare(word.ToLower, "goto") = 0 Then
            Return True
        ElseIf String.Compare(word.ToLower, "gosub") = 0 Then
            Return True
        Else
            Return False
        End If

    End Function

#End Region

#Region "Guide文を表示する"
    ''' <summary>
    ''' ラインの単語は，コマンド行内のコマンド句を区切ります。
    '''  行ごとのコマンドの繰り返しに対応するvectantそのコマンドステップそのコマンドのステップは首くぐられる、ですコメント文がOK
    'args ①の内部テキスト選択行，戻り行文字列の第一
    'retrun 選択ライン上のラインの文字列は、切断数を次フレーズました。
    '         追加行コード：#定数コマンド文の数
    ''' </summary>
    Private Function DivideLine(ByVal subStr As String, ByRef lineList As ArrayList) As Integer
        ' Splits subStr into lower-cased segments: spaces and ; , = < > + - / * ( ) end a word,
        ' ":" ends a word and starts a new statement number, and an apostrophe or a completed
        ' "rem" word stops the scan. E.g. "if a=1 then x:rem " gives if, a, 1, then, x in
        ' statement 1 and rem in statement 2, returning 2.
        Dim nCnt As Integer = 0
        Dim char1 As Char
        Dim beginPos = 0
        Dim endPos = subStr.Length
        Dim stringFlg As Boolean = False
        Dim colonPos As Integer = 0
        Dim lineNo As Integer = 1

        '単語これらの文字列行で区切った命令の行を取得する
        '文字数ではないため、比率は、かかる。
        Do While nCnt < endPos
            char1 = subStr.Chars(nCnt)
            Dim pSeg As New Segment
            If Not stringFlg Then
                If char1 = " " Or char1 = ";" Or char1 = "," Or char1 = "=" Or char1 = "<" Or char1 = ">" Or char1 = "+" Or char1 = "-" Or char1 = "/" Or char1 = "*" Or char1 = "(" Or char1 = ")" Then
                    pSeg.segStr = subStr.Substring(beginPos, nCnt - beginPos).ToLower
                    If pSeg.segStr.Length > 0 Then
                        pSeg.segLineNo = lineNo
                        pSeg.segSelectPos = beginPos
                        lineList.Add(pSeg)
                        'コメント中のガイダンス表示を除外
                        'REM以降の文字が選択されていた場合、指定された行を抜ける。
                        If (String.Compare(pSeg.segStr, "rem") = 0) Then
                            Exit Do
                        End If
                    End If
                    beginPos = nCnt + 1
                ElseIf char1 = ":" Then
                    '一つの行に複数のコマンドを記述している場合は、１行としてカウントする。
                    pSeg.segStr = subStr.Substring(beginPos, nCnt - beginPos).ToLower
                    If pSeg.segStr.Length > 0 Then
                        pSeg.segLineNo = lineNo
                        pSeg.segSelectPos = beginPos
                        lineList.Add(pSeg)
                        'コメント中のガイダンス表示を除外
                        'REM以降の文字が選択されていた場合、指定された行を抜ける。
                        If (String.Compare(pSeg.segStr, "rem") = 0) Then
                            Exit Do
                        End If
                    End If
                    beginPos = nCnt + 1
                    lineNo += 1
                ElseIf char1 = """" Then
                    stringFlg = True
                    colonPos = nCnt
                ElseIf char1 = "'" Then
                    Exit Do
                End If
            Else
                If char1 = """" Then
                    ' A quoted run becomes one segment of type 4 that starts at the opening quote
                    ' and includes it, but not the closing quote.
                    pSeg.segStr = subStr.Substring(colonPos, nCnt - colonPos).ToLower
                    pSeg.segLineNo = lineNo
                    pSeg.segSelectPos = colonPos
                    pSeg.segType = 4
                    lineList.Add(pSeg)
                    beginPos = nCnt + 1
                    colonPos = 0
                    stringFlg = False
                End If
            End If

            nCnt = nCnt + 1
        Loop
        '行末まで処理した場合、残りの単語を追加する
        If nCnt = endPos Then
            Dim pSeg2 As New Segment
            pSeg2.segStr = subStr.Substring(beginPos, nCnt - beginPos).ToLower
            If pSeg2.segStr.Length > 0 Then
                pSeg2.segLineNo = lineNo
                pSeg2.segSelectPos = beginPos
                lineList.Add(pSeg2)
            End If
        End If
        ' lineNo is the statement count: 1 plus the colons found outside strings before any exit.
        Return lineNo

    End Function

    ''' <summary>
    ''' 反転処理を実行する
    ''' </summary>
    ''' <param name="inputStr">テキスト全体</param>
    ''' <param name="outputStr">テキストは逆転後列</param>
    ''' <param name="selectPos">選択位置</param>
    Private Sub InverseInput(ByVal inputStr As String, ByRef outputStr As String, ByVal selectPos As Integer)
        'ガイドラインの関数の最長リストを取得する。
        'ガイドラインの長さを超えるカーソル位置に戻る。
        'この距離の正しい取得が確認された場合のみ，ガイドラインの表示を行う。
        Dim tempStr As String = ""

        '単語行の最後の行の語の最大長は、関数名の一覧です。等の長さだけ行の選択後方シフト位置。
        Dim maxLen As Integer = 0
        Dim inputLen As Integer = 0
        For Each item As GuideInfo In m_GuideInfos
            If maxLen < item.GuideName.Length Then
                maxLen = item.GuideName.Length
            End If
        Next

        ' Takes the maxLen + 1 characters before selectPos, maxLen being the longest GuideName, so
        ' the tail holds any name plus the one character before it for the delimiter check; near
        ' the text start it takes everything before selectPos. E.g. longest name 6 and caret 20
        ' give characters 13–19; caret 4 gives characters 0–3.
        Dim begin As Integer = selectPos - maxLen - 1


        inputLen = maxLen + 1
        If begin < 0 Then
            begin = 0
            inputLen = selectPos
        End If

        'カーソル位置から取得可能ないくつかの要件最長の関数名の長さに基づいて単語，取得
        tempStr = inputStr.Substring(begin, inputLen)
        '大文字小文字を区別しない
        '   取得した単語反転文字列化
        Call Reverse(tempStr.ToLower, outputStr)
    End Sub

    ''' <summary>
    ''' 反転文字列を取得する
    ''' </summary>
    ''' <param name="inputStr">元の文字列</param>
    ''' <param name="revStr">反転した文字列</param>
    Private Sub Reverse(ByVal inputStr As String, ByRef revStr As String)
        Dim inverseLine() As Char = inputStr.ToCharArray
        Array.Reverse(inverseLine)
        revStr = New String(inverseLine)
    End Sub

    ''' <summary>
    ''' 予約名称のサーチを行う
    ''' </summary>
    ''' <param name="revStr">反転されている文字列</param>
    ''' <param name="selectPos">選択位置</param>
    ''' <remarks>戻り値にガイドが必要な場合true必要ない場合に、falseが返る。</remarks>
    Private Function SearchReserveName(ByVal revStr As String, ByVal selectPos As Integer) As Boolean
        Dim result As Boolean = False
        Dim cnt As Integer = 0
        Dim selectLine As Integer = GetLineFromCharIndex(GetFirstCharIndexOfCurrentLine())

        'ガイドラインは選択を行うことが必要条件を満たし、関数集インデックスの順に逆の順序で（ものに起因するデータ構造の）関数名の比較を行う、
        For Each item As GuideInfo In m_GuideInfos
            ' A name matches when the text before the caret ends with it, i.e. its reversed
            ' lower-case form is a prefix of revStr. E.g. "x = abs" with the caret at 7: revStr is
            ' "sba = x", reversed "abs" is "sba", and the character after that prefix (a space)
            ' must pass CheckDivision.
            Dim revName As String = ""
            Call Reverse(item.GuideName.ToLower, revName)
            'が反転した文字列較関数の長さが有効になる関数の対象である場合，多くの場合，たとえば有効な選手のための部分一致．
            If revName.Length <= revStr.Length And revName.Length > 0 Then
                If String.Compare(revName, 0, revStr, 0, revName.Length) = 0 Then
                    '（反転）比較されている関数は、より長い長さ関数名称文字列または完全一致に反転
                    If revStr.Length = revName.Length Then
                        result = True
                    ElseIf revStr.Length > revName.Length Then
                        'CheckDivision関数を呼び出すことは、区切りがガイドがある位置いるかどうか刑ある割りの区別を設定する。
                        If CheckDivision(item.GuideName, item.GuideMainClass, revStr.Chars(revName.Length)) Then
                            result = True
                        End If
                    End If

                    '正規表現は選択した場合
                    If result Then
                        ' The first matching entry wins: the caret's line and position are
                        ' recorded, and a command can still be vetoed by CheckCommand, in which
                        ' case False is returned without trying later entries.
                        m_CurLineNo = selectLine
                        m_CurPosition = selectPos
                        'コントロールがキーワードの選択行がその場合，処理ができる機能と相違
                        If (item.GuideMainClass = 1 Or item.GuideMainClass = 4) Then
                            If CheckCommand(selectPos, item.GuideItemCount) Then
                                'guide情報をリスト表示
                                Return False
                            End If
                        End If
                        'ガイドラインのデータ一覧の計算操作
                        cnt = m_guideList.Count
                        ' A guide is created when the list is empty or the caret is beyond the
                        ' newest entry; if the newest entry lies after the caret, the list is
                        ' reset first; at the same position nothing new is added, but True is
                        ' still returned so the existing guide is shown.
                        If cnt = 0 Then
                            'ガイドラインリストのデータ単位。
                            CreateGuide(item)
                        ElseIf cnt > 0 Then
                            '（リストの表記位置がカーソルの位置が大きくなかったが、そのカーソルの位置は、最後の位置と異なる場合）
                            Dim preguide As GuideItem = m_guideList.Item(cnt - 1)
                            If preguide.FuncPos < selectPos Then
                                CreateGuide(item)
                            ElseIf preguide.FuncPos > selectPos Then
                                'クリア処理では，リスト項目は、すべてのガイドライン情報にそこに含まれる削除
                                RemoveGuide(1)
                                CreateGuide(item)
                            End If
                        End If
                        Return True
                    End If
                End If
            End If
        Next
        Return False
    End Function
#End Region

#End Region

End Class
