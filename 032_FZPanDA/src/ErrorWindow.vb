''' <summary>
''' Layout window with the errors the host reported, as far as their display setting shows them in
''' the layout: the newest first, each with its time of day and kind.
''' </summary>
Public Class ErrorWindow
    Inherits FZ_PanDA_MDIBase

    Private Const MaxLines As Integer = 100
    Private ReadOnly lstError As New ListBox()

    Public Sub New()
        MyBase.New()
        lstError.Name = "lstError"
        lstError.Dock = DockStyle.Fill
        lstError.BackColor = Color.Black
        lstError.ForeColor = Color.Red
        Me.Controls.Add(lstError)
    End Sub

    Public Shared Shadows ReadOnly Property DefaultSetting() As String
        Get
            Return FZ_PanDA_MDIBase.DefaultSetting
        End Get
    End Property

    Public Overrides Sub ErrorProc(ByVal kind As FZ_PanDAForm.ErrorProc.ErrorKind)
        lstError.Items.Insert(0, String.Format("{0:HH:mm:ss}  {1}", Date.Now, kind))
        If lstError.Items.Count > MaxLines Then lstError.Items.RemoveAt(MaxLines)
    End Sub

End Class
