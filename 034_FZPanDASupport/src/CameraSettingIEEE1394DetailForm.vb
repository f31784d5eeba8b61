' Shows a camera selection dialog: on load it labels the form from the text resource, fills
' ListView1 with camera ID, maker and type from GetCameraList, and preselects the first row. The
' selection handler and the load step share selectedIndex, which SaveCameraDetailData reads when
' OK is pressed to copy that row's ID into SelectedID. Cancel closes without touching the ID.
Imports FZ_PanDAForm
Imports FZ_FormBase
Imports ConfirmForm.ConfirmForm

''' <summary>
''' カメラIEEE1394個別設定Form
''' </summary>
''' <remarks></remarks>
Public Class CameraSettingIEEE1394DetailForm
    Inherits FZ_PanDAForm.FZ_PanDAForm
    Private ID As String
    ''' <summary>
    ''' Index of the chosen row; -1 means none, which happens only when the list came back empty.
    ''' </summary>
    Private selectedIndex As Integer = -1

    ''' <summary>
    ''' Returns Nothing until OK has been pressed, since only SaveCameraDetailData assigns ID.
    ''' </summary>
    Public ReadOnly Property SelectedID() As String
        Get
            Return ID
        End Get
    End Property
#Region "初期処理"
    ''' <summary>
    ''' Form Load処理
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Private Sub CameraSettingIEEE1394DetailForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            '表示文字列設定
            SetupMenuLabel()
            ' These start as empty arrays; GetCameraList fills them and count, and the loop reads
            ' only the first count entries.
            Dim nArray(-1) As String
            Dim bArray(-1) As String
            Dim mArray(-1) As String
            Dim count As Integer
            GetCameraList(count, nArray, bArray, mArray)
            'ListView1に現在の情報を表示
            For i As Integer = 0 To count - 1
                Dim sitems(2) As String
                sitems(0) = nArray(i)
                sitems(1) = bArray(i)
                sitems(2) = mArray(i)
                Dim item As New ListViewItem(sitems)
                ListView1.Items.Add(item)
            Next
            If count > 0 Then
                ' 先頭項目をアクティブに
                ListView1.Items(0).Selected = True
                ' Set directly because the handler below ignores selection changes made while the
                ' list is not focused, so OK with no click returns the first camera.
                selectedIndex = 0
            End If
        Catch ex As OutOfMemoryException
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex)
                Me.Close()
            Catch exp As Exception
            End Try
        Catch ex As Exception
            ShowMsg(GetText("ErrorTitle"), GetText("ErrorMemory1") & vbCrLf & GetText("ErrorMemory2"), ConfirmForm.BUTTON_TYPE.OK)
        End Try
    End Sub
#End Region

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'カメラ情報を更新
        SaveCameraDetailData()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.Focused AndAlso ListView1.SelectedIndices.Count > 0 Then
            ' Takes the focused item's index, so only user interaction updates the choice.
            selectedIndex = ListView1.FocusedItem.Index
        End If
    End Sub

#Region "表示文字列設定"
    ''' <summary>
    ''' 表示文字列設定
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub SetupMenuLabel()
        '表示文字列設定
        OpenTextData("FZ-PanDASupport")
        'フォームタイトル
        Me.Text = GetText("CameraIEEE1394DetailTitle")
        ListView1.Columns.Item(0).Text = GetText("CameraIEEE1394CameraID")
        ListView1.Columns.Item(1).Text = GetText("CameraIEEE1394Maker")
        ListView1.Columns.Item(2).Text = GetText("CameraIEEE1394CameraType")

        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
    End Sub
#End Region
#Region "データ処理"
    ''' <summary>
    ''' カメラ情報更新
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub SaveCameraDetailData()
        If selectedIndex >= 0 Then
            ID = ListView1.Items(selectedIndex).Text
        Else
            ' With no cameras listed, the returned ID is "0".
            ID = "0"
        End If
    End Sub

#End Region

End Class
