''' <summary>
''' Layout window with a fixed text. Its setting reads "size,foreColor,backColor,text": the font
''' size in points, each colour as nine digits RRRGGGBBB, then the text (commas allowed), e.g.
''' "0018,000000000,192192192,Layout error".
''' </summary>
Public Class LabelWindow
    Inherits FZ_PanDA_MDIBase

    Private ReadOnly lblText As New Label()

    Public Sub New()
        MyBase.New()
        lblText.Name = "lblText"
        lblText.Dock = DockStyle.Fill
        lblText.TextAlign = ContentAlignment.MiddleCenter
        Me.Controls.Add(lblText)
        Me.SettingData = DefaultSetting
    End Sub

    Public Shared Shadows ReadOnly Property DefaultSetting() As String
        Get
            Return "0012,000000000,255255255,Label"
        End Get
    End Property

    Protected Overrides Sub SettingDataChange()
        Dim fields As String() = Me.SettingData.Split(New Char() {","c}, 4)
        If fields.Length < 4 Then Return
        lblText.Font = New Font(FontFamily.GenericSansSerif, Math.Max(1, CInt(fields(0))))
        lblText.ForeColor = ToColor(fields(1))
        lblText.BackColor = ToColor(fields(2))
        Me.BackColor = lblText.BackColor
        lblText.Text = fields(3)
        Me.Transparent = Me.Transparent
    End Sub

    Private Shared Function ToColor(ByVal rgb As String) As Color
        Return Color.FromArgb(CInt(rgb.Substring(0, 3)), CInt(rgb.Substring(3, 3)), CInt(rgb.Substring(6, 3)))
    End Function

End Class
