' A dialog for editing two parallel lists, item names and data numbers, which the caller passes in
' and reads back as pipe-delimited strings in itemList and dataNoList. Load splits those strings
' into two ListViews. Selecting a row copies its text into the matching input control. A change in
' that control then edits, removes or appends a row. changeFlg mutes both change handlers while
' the form writes into the inputs itself. OK joins the rows back by index, but only when both
' lists have the same count and every data number is numeric.
Imports FZ_CustomControl

Public Class ItemSettingForm

    Private Const DELIMITER As String = "|"

    Private subForm As CustomDesignForm
    ''' <summary>
    ''' Caller sets this before showing the dialog, for example "A|B|C". OK overwrites it with the
    ''' edited rows, and Cancel leaves it as it was.
    ''' </summary>
    Public itemList As String = ""
    Public dataNoList As String = ""

    ''' <summary>
    ''' True only while the form itself sets txtItems or txtDataNo, so their ValueChanged handlers
    ''' return at once instead of treating the write as user input.
    ''' </summary>
    Private changeFlg As Boolean = False

    '--------------------------------------------------------
    ' 機能      : コンストラクタ
    ' 返り値    : なし
    ' 機能説明  : 表示文字列を設定する
    ' 備考      : 
    '--------------------------------------------------------
    Public Sub New(ByRef form As CustomDesignForm)

        ' Windows フォーム デザイナをサポートするために必要です。
        InitializeComponent()
        subForm = form
        ' Must run before the GetText lookups below and the ones in the error messages later.
        form.OpenTextData("CustomDialog")
        Me.Text = form.GetText("ItemSetting")
        lblItemName.Text = form.GetText("ItemData") & " :"
        lblDataNo.Text = form.GetText("DataNo") & " :"
        btnOK.Text = form.GetText("MenuOK")
        btnCancel.Text = form.GetText("MenuCancel")
    End Sub

    '--------------------------------------------------------
    ' 機能      : データを入力
    ' 返り値    : なし
    ' 機能説明  : データを入力する
    ' 備考      : 
    '--------------------------------------------------------
    Private Sub ItemSettingForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim itemStr As String()
        Dim dataNoStr As String()
        Dim item As ListViewItem
        Dim i As Integer

        ' Clearing first keeps a repeated Load from adding the same rows twice.
        listDisplayer.Items.Clear()
        listValue.Items.Clear()

        If itemList IsNot Nothing Then
            ' Empty segments are dropped by the check below, so "A||B" gives two rows. Dropping a
            ' segment in only one string shifts the pairing between the two lists.
            itemStr = itemList.Split(DELIMITER)
            If itemStr.Length > 0 Then
                For i = 0 To itemStr.Length - 1
                    If Not itemStr(i) Is Nothing And Not itemStr(i) = "" Then
                        item = New ListViewItem(itemStr(i))
                        ' Adds an empty second column so each row has the same shape as rows added
                        ' from the input controls.
                        item.SubItems.Add("")
                        listDisplayer.Items.Add(item)
                    End If
                Next
            End If
        End If

        ' Same parsing as for items, so row i here is meant to pair with row i of listDisplayer.
        If dataNoList IsNot Nothing Then
            dataNoStr = dataNoList.Split(DELIMITER)
            If dataNoStr.Length > 0 Then
                For i = 0 To dataNoStr.Length - 1
                    If Not dataNoStr(i) Is Nothing And Not dataNoStr(i) = "" Then
                        item = New ListViewItem(dataNoStr(i))
                        item.SubItems.Add("")
                        listValue.Items.Add(item)
                    End If
                Next
            End If
        End If
    End Sub

    '--------------------------------------------------------
    ' 機能      : 値を反映ボタンクリック時の処理
    ' 返り値    : なし
    ' 機能説明  : 入力値を反映する
    ' 備考      : 
    '--------------------------------------------------------
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim itemNum As Integer
        Dim dataNoNum As Integer
        Dim i As Integer
        Dim itemStr As String = ""
        Dim dataNoStr As String = ""

        itemNum = listDisplayer.Items.Count
        dataNoNum = listValue.Items.Count

        ' Pairs are formed by row index, so unequal counts cannot be joined.
        If itemNum = dataNoNum Then
            For i = 0 To itemNum - 1
                ' The first non-numeric data number stops the whole save, leaving itemList and
                ' dataNoList untouched.
                If Not IsNumeric(listValue.Items(i).Text) Then
                    FZ_CustomControl.MessageDialog.Show(Me, subForm.GetText("ItemDataError"), subForm.GetText("ItemSetting"), False)
                    Exit Sub
                End If
                itemStr += listDisplayer.Items(i).Text
                dataNoStr += listValue.Items(i).Text
                ' The separator goes only between entries. For example, rows A,B with 1,2 give
                ' "A|B" and "1|2", with no trailing "|".
                If i < itemNum - 1 Then
                    itemStr += "|"
                    dataNoStr += "|"
                End If
            Next
            ' The public fields are written only after every row has passed the check, so a
            ' rejected save never leaves half-updated output.
            Me.itemList = itemStr
            Me.dataNoList = dataNoStr
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            ' On a count mismatch the dialog stays open so the user can add or remove rows.
            FZ_CustomControl.MessageDialog.Show(Me, subForm.GetText("ItemNumError"), subForm.GetText("ItemSetting"), False)
        End If
    End Sub

    '--------------------------------------------------------
    ' 機能      : キャンセルボタンクリック時の処理
    ' 返り値    : なし
    ' 機能説明  : ダイアログを閉じる
    ' 備考      : 
    '--------------------------------------------------------
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    '--------------------------------------------------------
    ' 機能      : アイテム内容キーボード値変更時の処理
    ' 返り値    : なし
    ' 機能説明  : 入力値を反映する
    ' 備考      : 
    '--------------------------------------------------------
    Private Sub txtItems_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItems.ValueChanged
        Dim index As Integer
        Dim item As ListViewItem

        If changeFlg Then
            Exit Sub
        End If

        index = 0
        ' A nonzero count counts as True. With a selection, non-empty text replaces the selected
        ' row and empty text deletes it.
        If listDisplayer.SelectedIndices.Count() Then
            index = listDisplayer.SelectedIndices(0)
            If Not txtItems.TextString Is Nothing And Not txtItems.TextString = "" Then
                listDisplayer.Items(index).Text = txtItems.TextString
            Else
                listDisplayer.Items.RemoveAt(index)
            End If
        Else
            ' With no selection, non-empty text is appended as a new row.
            If Not txtItems.TextString Is Nothing And Not txtItems.TextString = "" Then
                item = New ListViewItem(txtItems.TextString)
                item.SubItems.Add("")
                listDisplayer.Items.Add(item)
            End If
            ' The input is cleared for the next entry. The flag stops this clear from re-entering
            ' the handler.
            changeFlg = True
            txtItems.TextString = ""
            changeFlg = False
        End If
    End Sub

    '--------------------------------------------------------
    ' 機能      : データ番号キーボード値変更時の処理
    ' 返り値    : なし
    ' 機能説明  : 入力値を反映する
    ' 備考      : 
    '--------------------------------------------------------
    Private Sub txtDataNo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDataNo.ValueChanged
        Dim index As Integer
        Dim item As ListViewItem

        If changeFlg Then
            Exit Sub
        End If

        index = 0
        ' Non-empty, non-numeric input is rejected before the list changes. Empty input passes so
        ' it can still delete the selected row.
        If Not txtDataNo.TextString = "" And Not IsNumeric(txtDataNo.TextString) Then
            FZ_CustomControl.MessageDialog.Show(Me, subForm.GetText("ItemDataError"), subForm.GetText("ItemSetting"), False)
            Exit Sub
        End If
        ' Same edit, remove or append rules as for items, applied to the data-number list.
        If listValue.SelectedIndices.Count() Then
            index = listValue.SelectedIndices(0)
            If Not txtDataNo.TextString Is Nothing And Not txtDataNo.TextString = "" Then
                listValue.Items(index).Text = txtDataNo.TextString
            Else
                listValue.Items.RemoveAt(index)
            End If
        Else
            If Not txtDataNo.TextString Is Nothing And Not txtDataNo.TextString = "" Then
                item = New ListViewItem(txtDataNo.TextString)
                item.SubItems.Add("")
                listValue.Items.Add(item)
            End If
            changeFlg = True
            txtDataNo.TextString = ""
            changeFlg = False
        End If
    End Sub

    '--------------------------------------------------------
    ' 機能      : アイテムリスト選択変更時の処理
    ' 返り値    : なし
    ' 機能説明  : キーボードに値を反映
    ' 備考      : 
    '--------------------------------------------------------
    Private Sub listDisplayer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listDisplayer.SelectedIndexChanged
        Dim index As Integer

        If listDisplayer.SelectedIndices.Count > 0 Then
            index = listDisplayer.SelectedIndices(0)
            ' Setting the input under the flag shows the row text without the ValueChanged handler
            ' writing it back. If it wrote back, an empty text would remove the row.
            changeFlg = True
            txtItems.TextString = listDisplayer.Items(index).Text
            changeFlg = False
        Else
            ' When the selection is gone, the input is cleared under the flag so the clear is not
            ' read as an edit.
            changeFlg = True
            txtItems.TextString = ""
            changeFlg = False
        End If
    End Sub

    '--------------------------------------------------------
    ' 機能      : データ番号リスト選択変更時の処理
    ' 返り値    : なし
    ' 機能説明  : キーボードに値を反映
    ' 備考      : 
    '--------------------------------------------------------
    Private Sub listValue_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listValue.SelectedIndexChanged
        Dim index As Integer

        If listValue.SelectedIndices.Count > 0 Then
            index = listValue.SelectedIndices(0)
            ' Mirrors the item list: the selected data number is shown in the input without
            ' triggering validation or list edits.
            changeFlg = True
            txtDataNo.TextString = listValue.Items(index).Text
            changeFlg = False
        Else
            ' Clearing the input after deselection must not reach the handler. If it did, the
            ' empty value would be treated as an edit.
            changeFlg = True
            txtDataNo.TextString = ""
            changeFlg = False
        End If
    End Sub
End Class
