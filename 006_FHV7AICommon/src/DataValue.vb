Imports System.ComponentModel

''' <summary>
''' One row of a result list: a title on the left (indented by TitlePadding) and its value on the
''' right, in the value's own colour. Both take the row's font; the text is white as on NLabel
''' without a theme.
''' </summary>
Public Class DataValue
    Inherits UserControl

    Private ReadOnly lblTitle As NLabel
    Private ReadOnly lblValue As NLabel

    Public Sub New()
        lblTitle = New NLabel()
        lblTitle.FontSize = NLabel.FontSizeEnum.Custom
        lblTitle.Dock = DockStyle.Fill
        lblTitle.ForeColor = Color.White
        lblValue = New NLabel()
        lblValue.FontSize = NLabel.FontSizeEnum.Custom
        lblValue.Dock = DockStyle.Right
        lblValue.TextAlign = ContentAlignment.MiddleRight
        lblValue.Padding = New Padding(0, 0, 20, 0)
        Me.Controls.Add(lblTitle)
        Me.Controls.Add(lblValue)
        Me.BackColor = Color.Transparent
        Me.Size = New Size(300, 38)
        ValueForeColor = Color.White
    End Sub

    <DefaultValue("")> _
    Public Property Title() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal value As String)
            lblTitle.Text = value
        End Set
    End Property

    <DefaultValue("")> _
    Public Property Value() As String
        Get
            Return lblValue.Text
        End Get
        Set(ByVal value As String)
            lblValue.Text = value
        End Set
    End Property

    Public Property ValueForeColor() As Color
        Get
            Return lblValue.ForeColor
        End Get
        Set(ByVal value As Color)
            lblValue.ForeColor = value
        End Set
    End Property

    Public Property TitlePadding() As Padding
        Get
            Return lblTitle.Padding
        End Get
        Set(ByVal value As Padding)
            lblTitle.Padding = value
        End Set
    End Property

    ''' <summary>The value takes the right half of the row.</summary>
    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
        MyBase.OnSizeChanged(e)
        If lblValue IsNot Nothing Then lblValue.Width = Me.Width \ 2
    End Sub

End Class
