''' <summary>
''' Asks the user to confirm a system restart. On load it fixes the border and fills the title, a
''' three-line explanation and both button captions from the FZ-PanDASupport language text. OK runs
''' SystemReset and then closes; Cancel only closes.
''' </summary>
Public Class RestartForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

#Region " Window_Events "

    Private Sub RestartForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' A fixed single border stops the user from resizing the dialog.
            Me.FormBorderStyle = FormBorderStyle.FixedSingle

            ' ラベルの設定
            SetupMenuLabel()

        Catch erro As System.OutOfMemoryException
            ' Only OutOfMemoryException is caught here. The shared handler reports it and the form
            ' closes, and any failure while doing so is swallowed so the Load handler cannot throw
            ' again.
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(erro, True)
                Me.Close()
            Catch ex As Exception
            End Try

        End Try
    End Sub

#End Region

#Region " Button_Click "

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' ＯＫボタン押下
    ''' </summary>
    '''   <param name="sender">イベントソース</param>
    '''   <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' システムリセットを実行
        SystemReset()

        ' The form closes once SystemReset returns, whatever it did, because no result is checked.
        Me.Close()
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' ＣＡＮＣＥＬボタン押下
    ''' </summary>
    '''   <param name="sender">イベントソース</param>
    '''   <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel closes without calling SystemReset.
        Me.Close()
    End Sub

#End Region

#Region " Menu Setup "

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' ラベルの設定
    ''' </summary>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Friend Sub SetupMenuLabel()
        ' ファイルよりデータ ( 言語 ) を取得
        Me.OpenTextData("FZ-PanDASupport")

        ' [ RestartForm ]

        ' タイトル設定
        Me.Text = Me.GetText("RestartTitle")

        ' 説明設定
        lblExplain.Text = Me.GetText("RestartExplain1") + vbCrLf + Me.GetText("RestartExplain2") + vbCrLf + Me.GetText("RestartExplain3")

        ' ＯＫ設定
        btnOK.Text = Me.GetText("MenuOK")

        ' CANCEL設定
        btnCancel.Text = Me.GetText("MenuCancel")
    End Sub

#End Region

End Class
