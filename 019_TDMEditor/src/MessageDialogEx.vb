''' <summary>
''' A message box with a details part: the message, and below a button that shows or hides the
''' detail text (for an exception, its stack trace) in a read-only box.
''' </summary>
Public Class MessageDialogEx
    Inherits Form

    ''' <summary>
    ''' The detail box starts hidden and sits below the detail button, so only the button and the
    ''' message show until the button is clicked.
    ''' </summary>
    Private m_lblMessage As Label
    Private m_picIcon As PictureBox
    Private m_txtDetail As TextBox
    Private WithEvents m_btnDetail As Button
    Private m_pnlButtons As FlowLayoutPanel

    ''' <summary>
    ''' These are client-area heights that the detail button switches between. At 170, the detail
    ''' button (top 88, height 24, so it ends at 112) still fits above the 40-pixel button panel
    ''' docked at the bottom (112 + 40 = 152).
    ''' </summary>
    Private Const COLLAPSED_HEIGHT As Integer = 170
    Private Const EXPANDED_HEIGHT As Integer = 380

    ''' <summary>
    ''' The Using block disposes the dialog once ShowDialog returns. The result is the DialogResult
    ''' of the button that closed the form, or Cancel when the form is closed by its title bar.
    ''' </summary>
    Public Shared Function ShowMessageDialog(ByVal owner As IWin32Window, ByVal message As String, ByVal caption As String, _
                                             ByVal detail As String, ByVal buttons As MessageBoxButtons, _
                                             ByVal icon As MessageBoxIcon) As DialogResult
        Using dialog As New MessageDialogEx(message, caption, detail, buttons, icon)
            Return dialog.ShowDialog(owner)
        End Using
    End Function

    ''' <summary>
    ''' The constructor is private, so the dialog is only reached through ShowMessageDialog.
    ''' </summary>
    Private Sub New(ByVal message As String, ByVal caption As String, ByVal detail As String, _
                    ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon)
        Me.Text = caption
        Me.FormBorderStyle = FormBorderStyle.Sizable
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(460, COLLAPSED_HEIGHT)

        m_picIcon = New PictureBox()
        m_picIcon.Location = New Point(12, 12)
        m_picIcon.Size = New Size(32, 32)
        ' For icons other than Error, Warning, Question and Information, GetIcon returns Nothing
        ' and the picture box stays empty.
        m_picIcon.Image = GetIcon(icon)

        m_lblMessage = New Label()
        m_lblMessage.Location = New Point(56, 12)
        m_lblMessage.Size = New Size(392, 70)
        m_lblMessage.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        m_lblMessage.Text = message

        m_btnDetail = New Button()
        m_btnDetail.Location = New Point(12, 88)
        m_btnDetail.Size = New Size(100, 24)
        m_btnDetail.Text = MessageMgr.GetText("lblShowDetail")
        ' When there is no detail text, the button is hidden, so the detail box can never be
        ' opened.
        m_btnDetail.Visible = Not String.IsNullOrEmpty(detail)

        m_txtDetail = New TextBox()
        m_txtDetail.Location = New Point(12, 118)
        m_txtDetail.Size = New Size(436, 200)
        m_txtDetail.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        m_txtDetail.Multiline = True
        m_txtDetail.ReadOnly = True
        m_txtDetail.ScrollBars = ScrollBars.Both
        m_txtDetail.Text = detail
        m_txtDetail.Visible = False

        m_pnlButtons = New FlowLayoutPanel()
        m_pnlButtons.Dock = DockStyle.Bottom
        ' With RightToLeft flow, the first button added is the rightmost one, which is why
        ' GetResults lists results from the right.
        m_pnlButtons.FlowDirection = FlowDirection.RightToLeft
        m_pnlButtons.Height = 40
        m_pnlButtons.Padding = New Padding(6)
        For Each result As DialogResult In GetResults(buttons)
            Dim button As New Button()
            ' The caption is the enum name, for example "OK" or "Cancel", not a text from
            ' MessageMgr.
            button.Text = result.ToString()
            button.DialogResult = result
            m_pnlButtons.Controls.Add(button)
            ' Only the first button added becomes AcceptButton, so Enter presses the rightmost
            ' button. For YesNo the results are {No, Yes}, so No is added first and becomes the
            ' accept button.
            If Me.AcceptButton Is Nothing Then Me.AcceptButton = button
        Next

        Me.Controls.Add(m_txtDetail)
        Me.Controls.Add(m_btnDetail)
        Me.Controls.Add(m_lblMessage)
        Me.Controls.Add(m_picIcon)
        Me.Controls.Add(m_pnlButtons)
    End Sub

    ''' <summary>The results of the buttons, from the right.</summary>
    Private Shared Function GetResults(ByVal buttons As MessageBoxButtons) As DialogResult()
        ' Any value not listed here, including OK, falls through to a single OK button.
        Select Case buttons
            Case MessageBoxButtons.OKCancel
                Return New DialogResult() {DialogResult.Cancel, DialogResult.OK}
            Case MessageBoxButtons.YesNo
                Return New DialogResult() {DialogResult.No, DialogResult.Yes}
            Case MessageBoxButtons.YesNoCancel
                Return New DialogResult() {DialogResult.Cancel, DialogResult.No, DialogResult.Yes}
            Case MessageBoxButtons.RetryCancel
                Return New DialogResult() {DialogResult.Cancel, DialogResult.Retry}
            Case MessageBoxButtons.AbortRetryIgnore
                Return New DialogResult() {DialogResult.Ignore, DialogResult.Retry, DialogResult.Abort}
        End Select
        Return New DialogResult() {DialogResult.OK}
    End Function

    Private Shared Function GetIcon(ByVal icon As MessageBoxIcon) As Image
        Select Case icon
            Case MessageBoxIcon.Error
                Return SystemIcons.Error.ToBitmap()
            Case MessageBoxIcon.Warning
                Return SystemIcons.Warning.ToBitmap()
            Case MessageBoxIcon.Question
                Return SystemIcons.Question.ToBitmap()
            Case MessageBoxIcon.Information
                Return SystemIcons.Information.ToBitmap()
        End Select
        Return Nothing
    End Function

    Private Sub m_btnDetail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_btnDetail.Click
        ' Each click flips the box's visibility and resizes the client area to match, keeping its
        ' current width.
        m_txtDetail.Visible = Not m_txtDetail.Visible
        Me.ClientSize = New Size(Me.ClientSize.Width, If(m_txtDetail.Visible, EXPANDED_HEIGHT, COLLAPSED_HEIGHT))
    End Sub

End Class
