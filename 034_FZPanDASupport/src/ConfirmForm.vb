''' <summary>
''' Builds a confirmation dialog. The constructor sets the title and fills every button caption,
''' either from GetText keys or from fixed English strings. It then hides all buttons and shows only
''' the set chosen by BUTTON_TYPE. On Load the form sizes its message label and itself to the
''' measured text, so Message must be assigned before the form is shown. Each button click stores a
''' DialogResult and closes the form, and the caller reads that result.
''' </summary>
Public Class ConfirmForm

#Region " Window Property"
    ''' <summary>
    ''' Any other integer cast to this type falls into Case Else in the constructor and gets the Yes
    ''' and No buttons.
    ''' </summary>
    Public Enum BUTTON_TYPE
        YES_NO = 0
        OK = 1
        EXECUTE_CANCEL = 2
        OK_CANCEL = 3
        CLOSE = 4
        YES_NO_ALL = 5
        ALL_YES_NO_CANCEL = 6
    End Enum
#End Region

#Region " Member"
    ''' <summary>
    ''' メッセージを取得設定します。
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>Stringを返します。</returns>
    Public Overloads Property Message() As String
        Get
            Return Me.lblMessage.Text
        End Get
        Set(ByVal value As String)
            ' Setting this after Load has run does not resize the label or the form, because
            ' sizing happens only in the Load handler.
            Me.lblMessage.Text = value
        End Set
    End Property
#End Region

#Region " Constructor"
    Public Sub New(ByVal Title As String, ByVal ButtonType As BUTTON_TYPE, Optional ByVal ModeEnglish As Boolean = False)
        Me.InitializeComponent()
        Me.Text = Title

        ' Called whatever ModeEnglish is, and before the GetText lookups below; the English branch
        ' uses fixed strings instead.
        Call Me.OpenTextData("LORLANIA-PanDASupport")

        If ModeEnglish = False Then
            btnYes.Text = Me.GetText("MenuYes")
            btnNo.Text = Me.GetText("MenuNo")
            btnOK.Text = Me.GetText("MenuOK")
            btnExecute.Text = Me.GetText("MenuExecute")
            btnCancel.Text = Me.GetText("MenuCancel")
            btnClose.Text = Me.GetText("MenuClose")
            btnAll.Text = Me.GetText("SaveALL")
        Else
            btnYes.Text = "Yes"
            btnNo.Text = "No"
            btnOK.Text = "OK"
            btnExecute.Text = "Execute"
            btnCancel.Text = "Cancel"
            btnClose.Text = "Close"
            btnAll.Text = "Overwrite all"
        End If

        ' Every button starts hidden so that only the chosen set is shown; sets without explicit
        ' locations keep their designer positions.
        btnYes.Visible = False
        btnNo.Visible = False
        btnOK.Visible = False
        btnExecute.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = False
        btnAll.Visible = False

        Select Case ButtonType
            Case BUTTON_TYPE.YES_NO
                btnYes.Visible = True
                btnNo.Visible = True

            Case BUTTON_TYPE.OK
                btnOK.Visible = True

            Case BUTTON_TYPE.EXECUTE_CANCEL
                btnExecute.Visible = True
                btnCancel.Visible = True

            Case BUTTON_TYPE.OK_CANCEL
                btnOK.Visible = True
                btnCancel.Visible = True
                ' Buttons sit 120 pixels apart, measured from the right edge using the form width
                ' at construction, before Load resizes the form; with a width of 400, OK lands at
                ' x 160 and Cancel at 280.
                btnOK.Location = New Point(Me.Size.Width - 240, 60)
                btnCancel.Location = New Point(Me.Size.Width - 120, 60)

            Case BUTTON_TYPE.CLOSE
                btnClose.Visible = True

            Case BUTTON_TYPE.YES_NO_ALL
                btnYes.Visible = True
                btnNo.Visible = True
                btnAll.Visible = True
                btnAll.Location = New Point(Me.Size.Width - 120, 60)
                btnNo.Location = New Point(Me.Size.Width - 240, 60)
                btnYes.Location = New Point(Me.Size.Width - 360, 60)

            Case BUTTON_TYPE.ALL_YES_NO_CANCEL
                btnYes.Visible = True
                btnNo.Visible = True
                btnAll.Visible = True
                btnCancel.Visible = True
                btnAll.Location = New Point(Me.Size.Width - 120, 60)
                btnNo.Location = New Point(Me.Size.Width - 240, 60)
                btnYes.Location = New Point(Me.Size.Width - 360, 60)
                ' Cancel takes the leftmost slot, 480 pixels in from the right edge, to the left
                ' of Yes, No and All.
                btnCancel.Location = New Point(Me.Size.Width - 480, 60)

            Case Else
                btnYes.Visible = True
                btnNo.Visible = True

        End Select

    End Sub
#End Region

#Region " Method"
    Private Sub ConfirmForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.SuspendLayout()
            Dim g As Graphics = Me.lblMessage.CreateGraphics
            ' The label's own Graphics measures the text in the label's font, so the result
            ' matches what the label draws.
            Dim Size As SizeF = g.MeasureString(Me.lblMessage.Text, Me.lblMessage.Font)
            g.Dispose()
            ' Height gets 15 percent slack and width has a floor of 220; text measuring 180 by 30
            ' becomes a 220 by 34 label (CInt rounds 34.5 to even) and a form 159 high, at least
            ' 260 wide but never narrower than before.
            Size.Height = Size.Height * 1.15
            If Size.Width < 220 Then
                Size.Width = 220
            End If
            Me.lblMessage.Size = New Size(CInt(Size.Width), CInt(Size.Height))

            Me.Size = New Size(Math.Max(CInt(Size.Width) + 40, Me.Width), CInt(Size.Height) + 125)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.ResumeLayout()
        Catch ex As OutOfMemoryException
            Try
                ' Creating the Graphics or measuring can raise OutOfMemoryException; it goes to
                ' the shared handler and the dialog closes, and any error from that recovery is
                ' swallowed so Load does not throw.
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex1 As Exception
            End Try
        End Try
    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecute.Click
        ' Execute reports OK, so callers cannot tell it apart from the OK button.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Close reports Cancel, the same result as the Cancel button.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnAll_Click(sender As System.Object, e As System.EventArgs) Handles btnAll.Click
        ' Only this button reports Ignore, which lets callers recognise the all choice.
        Me.DialogResult = Windows.Forms.DialogResult.Ignore
        Me.Close()
    End Sub

#End Region


End Class
