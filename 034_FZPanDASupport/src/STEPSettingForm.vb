' Lets the user pick a digital filter setting stored as the "Trigger" section's "digitalFilter"
' system datum. On load the stored number is matched against the FiltValue table to choose a combo
' index. OK writes back the FiltValue entry for the selected index and closes. Cancel closes
' without writing. FiltValue order must therefore match the order of the combo's items.
Imports FZ_FormBase
Imports FZ_FormBase.FZ_FormBase
Imports System.Collections
Imports FZ_CustomControl


Public Class STEPSettingForm

    ''' <summary>
    ''' Pairs a stored filter number with the text shown for it; SetDigitalFilterItem binds Display
    ''' as the shown text and Value as the selected value.
    ''' </summary>
    Private Class DigitalFilter
        Private m_iValue As Integer
        Private m_strDisplay As String
        Public Sub New(ByVal iValue As Integer, ByVal strDisplay As String)
            m_iValue = iValue
            m_strDisplay = strDisplay
        End Sub
        Public ReadOnly Property Value() As Integer
            Get
                Return m_iValue
            End Get
        End Property
        Public ReadOnly Property Display() As String
            Get
                Return m_strDisplay
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Maps combo index to stored filter number for both Load and Save. The bound 5 gives six
    ''' slots, but only indexes 0 to 4 are filled, and the sixth stays 0.
    ''' </summary>
    Dim FiltValue(5) As Integer

    Private Sub STEPSettingForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strErr As String
        Dim strErrTitle As String
        Try
            FiltValue(0) = 5
            FiltValue(1) = 11
            FiltValue(2) = 18
            FiltValue(3) = 24
            FiltValue(4) = 30

            'フォームのスタイルを直す
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            'フォームのコントロールにテキストを設定する
            SetupMenuLabel()

            cmbDigitalFilter.Enabled = True

            Dim digitelfilter As Integer = FZ_SharedClass.GetSystemDataInt("Trigger", "digitalFilter", 5)
            ' A stored 0 is treated like the default 5. A stored number not in the table, such as
            ' 20, matches no entry and leaves the selection as it was.
            If digitelfilter = 0 Then digitelfilter = 5
            For cnt As Integer = 0 To 4
                If digitelfilter = FiltValue(cnt) Then
                    cmbDigitalFilter.SelectedIndex = cnt
                    Exit For
                End If
            Next

        Catch ex As OutOfMemoryException
            ' Any exception raised while reporting out-of-memory or closing is swallowed, so Load
            ' never rethrows from this branch.
            Try
                SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch

            End Try
        Catch ex As Exception
            ' Other failures show a localized error with an OK button, and the form stays open.
            OpenTextData("FZ-PanDASupport")
            strErrTitle = GetText("ErrorTitle")                 'エラーメッセージタイトル
            strErr = GetText("ErrorMemory1") & ControlChars.CrLf & GetText("ErrorMemory2")
            FZ_SharedClass.ShowMsg(strErrTitle, strErr, ConfirmForm.BUTTON_TYPE.OK, False)
        End Try
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim strFile As String

        ' ヘルプファイルの取得
        OpenTextData("FZ-PanDASupport")
        strFile = GetText("HelpSTEPSetting")
        FZ_FormBase.FZ_FormBase.ShowHelp(strFile)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        '設定項目保存
        SaveCameraSettingData()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Friend Sub SetupMenuLabel()
        OpenTextData("FZ-PanDASupport")
        Me.Text = GetText("STEPTitle")
        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
        btnHelp.Text = GetText("MenuHelp")
        lblFilter.Text = GetText("STEPLabel")

        ' DropDownList blocks typed text, so SelectedIndex is always an item index or -1.
        cmbDigitalFilter.DropDownStyle = ComboBoxStyle.DropDownList

    End Sub

    Friend Sub SetDigitalFilterItem()
        Dim FilterList As New ArrayList
        FilterList.Add(New DigitalFilter(5, "100"))
        FilterList.Add(New DigitalFilter(11, "200"))
        FilterList.Add(New DigitalFilter(18, "300"))
        FilterList.Add(New DigitalFilter(24, "400"))
        FilterList.Add(New DigitalFilter(30, "500"))

        cmbDigitalFilter.DataSource = FilterList
        cmbDigitalFilter.DisplayMember = "Display"
        cmbDigitalFilter.ValueMember = "Value"
        ' 5 equals the Value of the first item, so the "100" entry is preselected.
        cmbDigitalFilter.SelectedValue = 5

    End Sub

    Friend Sub SaveCameraSettingData()
        ' With no selection (-1) nothing is written. Index 2, for example, stores "18".
        If cmbDigitalFilter.SelectedIndex >= 0 Then
            FZ_FormBase.FZ_FormBase.SetSystemData("Trigger", "digitalFilter", FiltValue(cmbDigitalFilter.SelectedIndex).ToString)
        End If
    End Sub


End Class
