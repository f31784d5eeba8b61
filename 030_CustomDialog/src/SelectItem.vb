' Lets the user pick a control kind. The constructor clears the list and fills it with texts from
' the CustomDialog text data, one for each value in the ControlList section of DialogSetting.ini.
' The Load handler focuses the first row. OK stores the focused row's index, which callers read
' through SelectedItemKind after the dialog closes with OK.
Imports System.Collections
Imports System.Windows.Forms
Imports FZ_CustomControl

Public Class SelectItem
    Inherits FZ_FormBase.FZ_FormBase

#Region "Fields"

    ''' <summary>
    ''' 選択されたアイテム
    ''' </summary>
    ''' <remarks></remarks>
    Private m_selectedKind As Integer = -1

#End Region

#Region "Init"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' GetProfileData fills arrVal with the ControlList values and sets iValSize to their
        ' count; an empty section runs the loop zero times and leaves the cleared list empty.
        Dim iValSize As Integer
        Dim arrVal As New ArrayList
        Dim arrKey As New ArrayList
        Dim strFileName As String
        Dim i As Integer

        '戻り値の初期化
        iValSize = 0

        'DialogSetting.iniからコントロールリストdataを取得し,アイテムの配列に格納
        strFileName = GetCoreRAPath() & "DialogSetting.ini"

        GetProfileData(strFileName, "ControlList", arrKey, arrVal, iValSize)

        listType.Items.Clear()

        'テキストデータを開く :テキストデータから一致するデータを得る
        OpenTextData("CustomDialog")
        ' Rows are added in INI order, so a row's index equals its entry's position in the
        ' ControlList section, and that index is what SelectedItemKind returns.
        For i = 0 To iValSize - 1
            Dim Comment As String = arrVal(i).ToString()
            'iniのデータ欄にあったデータをリストボックスに反映
            Me.listType.Items.Add(GetText(Comment))
        Next i

        'タイトルバーの表示
        Me.Text = GetText("ItemSelect")

        'OKボタン
        Me.btnOK.Text = GetText("MenuOK")

        'キャンセルボタン
        Me.btnCancel.Text = GetText("MenuCancel")

        'DeltaCADテキストデータを閉じる
        CloseTextData()

    End Sub

#End Region

#Region "Event Handler"

    ''' <summary>
    ''' ロード処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SelectItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The first row is focused and selected, so the dialog opens with a highlighted row.
        Me.listType.Focus()
        Me.listType.Items(0).Focused = True
        Me.listType.Items(0).Selected = True

    End Sub

    ''' <summary>
    ''' OKボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The index is stored only while listType holds focus. The form closes either way and
            ' exceptions are swallowed, so m_selectedKind stays -1 if nothing was stored.
            If listType.Focused Then
                '選択されたアイテムがあるか?
                If listType.FocusedItem.Index >= 0 Then
                    '選択されたアイテム番号
                    m_selectedKind = listType.FocusedItem.Index
                    '選択されたアイテムがある場合ダイアログのOKボタン
                    DialogResult = DialogResult.OK
                Else
                    '選択されたアイテムが存在しない場合ダイアログのキャンセル
                    Me.DialogResult = DialogResult.Cancel
                End If
            End If
            '自分を閉じる
            Me.Close()

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' キャンセルボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'ダイアログのキャンセルボタン
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' 選択されたアイテムを取得します
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property SelectedItemKind() As Integer
        Get
            ' Returns -1 until OK records a row index.
            Return m_selectedKind
        End Get
    End Property

#End Region

End Class
