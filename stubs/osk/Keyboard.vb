' Stand-in for the Windows on-screen keyboard (osk.exe), which is not to be had here: the system
' settings program starts it by name from the application folder. It opens a plain window that
' stands for the keyboard and closes on its button; it types nothing.
Public Class Keyboard
    Inherits Form

    Public Sub New()
        Text = "On-Screen Keyboard"
        Size = New Size(360, 120)
        TopMost = True
        Dim close As New Button With {.Text = "Close", .Dock = DockStyle.Bottom}
        AddHandler close.Click, Sub(sender, e) Me.Close()
        Controls.Add(New Label With {.Text = "On-screen keyboard (stand-in)", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
        Controls.Add(close)
    End Sub

    Public Shared Sub Main()
        Application.Run(New Keyboard())
    End Sub
End Class
