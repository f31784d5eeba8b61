''' <summary>
''' Shown after an error the editor cannot recover from (in the first place, memory running
''' out): tells that the editor closes now and that measurement goes on; OK closes it.
''' </summary>
Public Class LowMemoryForm
    Inherits Form

    Private m_picIcon As PictureBox
    Private m_lblMessage As Label
    Private m_btnOk As Button

    Public Sub New()
        Me.Text = MessageMgr.GetText("FlowErrorTitle")
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = True
        Me.TopMost = True
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(400, 130)

        m_picIcon = New PictureBox()
        m_picIcon.Location = New Point(12, 12)
        m_picIcon.Size = New Size(48, 48)
        m_picIcon.SizeMode = PictureBoxSizeMode.Zoom
        m_picIcon.Image = My.Resources.memError

        m_lblMessage = New Label()
        m_lblMessage.Location = New Point(72, 12)
        m_lblMessage.Size = New Size(316, 70)
        m_lblMessage.Text = MessageMgr.GetText("MessageLowMemory")

        m_btnOk = New Button()
        m_btnOk.Text = MessageMgr.GetText("MenuOK")
        m_btnOk.DialogResult = DialogResult.OK
        m_btnOk.Location = New Point(308, 94)
        m_btnOk.Size = New Size(80, 26)

        Me.AcceptButton = m_btnOk
        Me.Controls.Add(m_picIcon)
        Me.Controls.Add(m_lblMessage)
        Me.Controls.Add(m_btnOk)
    End Sub

End Class
