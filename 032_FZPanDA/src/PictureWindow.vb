''' <summary>
''' Layout window with a picture; its setting is the picture file's path (an empty window without
''' one, or when the file cannot be read).
''' </summary>
Public Class PictureWindow
    Inherits FZ_PanDA_MDIBase

    Private ReadOnly picPicture As New PictureBox()

    Public Sub New()
        MyBase.New()
        picPicture.Name = "picPicture"
        picPicture.Dock = DockStyle.Fill
        picPicture.SizeMode = PictureBoxSizeMode.Zoom
        Me.Controls.Add(picPicture)
        Me.CanTransparentSetting = True
    End Sub

    Public Shared Shadows ReadOnly Property DefaultSetting() As String
        Get
            Return FZ_PanDA_MDIBase.DefaultSetting
        End Get
    End Property

    Protected Overrides Sub SettingDataChange()
        Dim old As Image = picPicture.Image
        picPicture.Image = Nothing
        If old IsNot Nothing Then old.Dispose()
        If Me.SettingData <> "" AndAlso IO.File.Exists(Me.SettingData) Then
            Try
                Using stream As New IO.FileStream(Me.SettingData, IO.FileMode.Open, IO.FileAccess.Read)
                    picPicture.Image = New Bitmap(Image.FromStream(stream))
                End Using
            Catch ex As ArgumentException
            End Try
        End If
    End Sub

End Class
