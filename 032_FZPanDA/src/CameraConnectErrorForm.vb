' Shows a camera connection error message and, on certain systems, an expandable per-channel error
' table. Load reads the text data, shows the detail button only for some system-info values,
' starts the window 100 pixels shorter than its designed height and fills the table from camera
' error data. The detail button switches between the two stored sizes. FormClosed releases the
' text data that Load opened.
Partial Public Class CameraConnectErrorForm
    Inherits FZ_FormBase.FZ_FormBase

    ''' <summary>
    ''' Copied into the label only during Load, so the caller must set it before the form is shown.
    ''' </summary>
    Public ErrorMessage As String = ""
    Private bExpansion As Boolean = False   '★拡大状態
    Private sizeShrink As Size              '★縮小時のサイズ
    Private sizeExpansion As Size           '★拡大時のサイズ

    ''' <summary>
    ''' 【OK】ボタンクリック時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' エラーメッセージウィンドウロード時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CameraConnectErrorForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If IsShowDetailButton() Then
                btnErrorDetail.Visible = True
            Else
                btnErrorDetail.Visible = False
            End If

            ' Must come before GetText; the matching CloseTextData runs in FormClosed.
            Me.OpenTextData("FZ-PanDA")

            btnErrorDetail.Text = Me.GetText("Detail")

            '拡大時/縮小時のウィンドウサイズを取得
            sizeExpansion = Me.Size()
            ' The designed size is the expanded one; for example, 400x300 shrinks to 400x200.
            sizeShrink = sizeExpansion + New Size(0, -100)
            bExpansion = False
            Me.Size = sizeShrink
            btnErrorDetail.Icon = My.Resources.Expansion


            '異常詳細用のヘッダ設定
            dgvErrorDetail.Rows.Add()
            dgvErrorDetail.Rows.Add()
            dgvErrorDetail.Rows.Add()
            dgvErrorDetail.Rows(0).Cells(0).Value = "CLK"
            dgvErrorDetail.Rows(1).Cells(0).Value = "LVAL/DVAL"
            dgvErrorDetail.Rows(2).Cells(0).Value = "DMA"

            Call RefreshDetail()

            lblErrorMessage.Text = ErrorMessage
        Catch ex As OutOfMemoryException
            ' Only OutOfMemoryException is handled; it frees cached memory and closes the form.
            Try
                'キャッシュと未使用メモリを開放
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex1 As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' 対象機種による【詳細】ボタンの有無設定
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function IsShowDetailButton() As Boolean
        Dim nSystemInfo As Integer = GetSystemInfo(SystemInfoKind.DetailError)
        ' The button is shown for &H100, &H101 or &H102 and hidden for any other value.
        Return (nSystemInfo = &H100 Or nSystemInfo = &H101 Or nSystemInfo = &H102)
    End Function


    ''' <summary>
    ''' エラーメッセージウィンドウクローズ時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CameraConnectErrorForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.CloseTextData()
    End Sub


    ''' <summary>
    ''' 【詳細】ボタンのクリック時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnErrorDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErrorDetail.Click
        ' The form starts collapsed, so the first click expands it.
        bExpansion = Not bExpansion

        If bExpansion Then
            Me.Size = sizeExpansion
            btnErrorDetail.Icon = My.Resources.Shrink
        Else
            Me.Size = sizeShrink
            btnErrorDetail.Icon = My.Resources.Expansion
        End If
    End Sub

    ''' <summary>
    ''' エラー詳細の更新
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshDetail()
        Dim strCamData As String = ""

        ' Fills strCamData in place.
        GetSystemData("CameraInfo", "cameraError", strCamData)

        Dim strList() As String
        Dim nClk(7) As Integer
        Dim nLvalDval(7) As Integer
        Dim nDMA(7) As Integer

        ' Entries are separated by semicolons, such as "2:0,1F,3", which gives channel 2 a CLK of
        ' 0, an LVAL/DVAL of 31 and a DMA of 3.
        For Each strItem As String In strCamData.Split(";")
            Dim nChNo As Integer
            Dim strItems As String() = strItem.Split(":")

            If Integer.TryParse(strItems(0), nChNo) Then
                strList = strItems(1).Split(",")
                If strList.Length > 1 Then
                    nClk(nChNo) = Convert.ToInt32(strList(0))
                    ' LVAL/DVAL is read as hexadecimal, while CLK and DMA are decimal.
                    nLvalDval(nChNo) = Convert.ToInt32(strList(1), 16)
                    ' A missing third value marks DMA as -1, which displays as "--".
                    If strList.Length > 2 Then nDMA(nChNo) = Convert.ToInt32(strList(2)) Else nDMA(nChNo) = -1
                Else
                    ' An entry with a single value marks all three fields as -1 for that channel.
                    nClk(nChNo) = -1
                    nLvalDval(nChNo) = -1
                    nDMA(nChNo) = -1
                End If
            End If
        Next

        ' Column 0 holds the row headers, so channel ch goes in column ch+1. Channels that never
        ' appear in the data keep 0 and show "○".
        For ch As Integer = 0 To 7
            Dim col As Integer = ch + 1
            dgvErrorDetail.Rows(0).Cells(col).Value = DisplayData(nClk(ch))
            dgvErrorDetail.Rows(1).Cells(col).Value = DisplayData(nLvalDval(ch))
            dgvErrorDetail.Rows(2).Cells(col).Value = DisplayData(nDMA(ch))
        Next
        dgvErrorDetail.ClearSelection()
    End Sub

    Private Function DisplayData(ByVal data As Integer) As String
        Dim strValue As String = "--"
        ' A value of 0 shows "○", any positive value shows "×", and a negative value keeps "--".
        Select Case data
            Case 0
                strValue = "○"
            Case Is > 0
                strValue = "×"
        End Select

        Return strValue
    End Function
End Class
