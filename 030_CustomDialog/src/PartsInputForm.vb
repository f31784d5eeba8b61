' Shows a dialog that lists parts from a PartAccessAPI built in the constructor and lets the user
' pick one. On load it calls OpenTextData, sets the captions through GetText, then adds one list
' row per returned string. Selecting a row copies its text into _selectPartIdent, which the caller
' reads through PartIdent after OK or Cancel sets DialogResult and closes the form.
Imports FZ_FormBaseXP

Public Class PartsInputForm
    ''' <summary>
    ''' Values are subitem positions: Ident is 0 and ListEnd is 1, so each row has only the Ident
    ''' column.
    ''' </summary>
    Private Enum PartListItemIndex
        Ident '部品をユニークに識別するID
        ListEnd '一覧の終端を表す項目
        Value
    End Enum

#Region "プロパティ"
    Dim _partApi As PartAccessAPI = Nothing
    Dim _partList() As String = {""}
    ''' <summary>
    ''' Empty when no row is selected; OK does not require a selection, so PartIdent can be empty
    ''' after OK.
    ''' </summary>
    Dim _selectPartIdent As String = ""
    Public ReadOnly Property PartIdent As String
        Get
            Return _selectPartIdent
        End Get
    End Property
#End Region

    Public Sub New(ByVal filePath As String, ByVal dialogID As String, ByRef serializer As Serializer)
        Call MyBase.New()

        ' この呼び出しはデザイナーで必要です。
        Call InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _partApi = New PartAccessAPI(filePath, dialogID, serializer)
    End Sub

    Private Sub PartsInputForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without the API there is no list to show, so the dialog ends as Cancel.
        If _partApi Is Nothing Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Exit Sub
        End If

        OpenTextData("CustomDialog")

        '見出し設定
        listItem.Columns(PartListItemIndex.Ident).Text = GetText("ItemData")
        btnOK.Text = GetText("btnOK")
        btnCancel.Text = GetText("btnCancel")

        '部品一覧を取得して表示
        Dim parts() As String
        Dim i As Integer
        Dim objLvItem As System.Windows.Forms.ListViewItem
        Dim j As Integer
        ' A null or empty result leaves the list empty.
        parts = _partApi.GetPartsListString(Nothing)

        listItem.Items.Clear()
        listItem.Columns(PartListItemIndex.Ident).Width = 625

        If Not parts Is Nothing AndAlso parts.Length > 0 Then
            For i = 0 To parts.Length - 1
                objLvItem = New System.Windows.Forms.ListViewItem
                objLvItem.SubItems.Clear()

                ' After Clear the item has no subitems, so this adds "-" until there are ListEnd
                ' (1), creating index 0.
                Do Until objLvItem.SubItems.Count >= CInt(PartListItemIndex.ListEnd)
                    objLvItem.SubItems.Add("-")
                Loop

                ' Only j = 0 matches a case, so subitems 1 to 3 are never accessed.
                For j = 0 To 3
                    Select Case j
                        Case PartListItemIndex.Ident
                            objLvItem.SubItems(j).Text = parts(i)
                    End Select
                Next

                listItem.Items.Add(objLvItem)
            Next
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub listItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listItem.SelectedIndexChanged
        If listItem.SelectedItems.Count > 0 Then
            ' Only the first selected row is used.
            _selectPartIdent = listItem.SelectedItems(0).SubItems(CInt(PartListItemIndex.Ident)).Text
        Else
            _selectPartIdent = ""
        End If
    End Sub
End Class
