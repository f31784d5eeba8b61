' Shows a figure-type chooser whose title and the Rectangle, Circle and Polygon button tooltips
' are read, when the control loads at run time, from text data keyed by this assembly's name.
Imports System.Reflection
Public Class SelectFigureType

    Private Sub TableLayoutPanel1_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel1.Paint

    End Sub

    Private Sub SelectFigureType_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Site is Nothing for controls created outside a designer, so the text loads at run time
        ' and is skipped only in design mode.
        If Me.Site Is Nothing OrElse Not Me.Site.DesignMode Then
            LoadText()
        End If
    End Sub
    Private Sub LoadText()
        Dim name As String
        name = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        Dim hText = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, 0)
        lbTitle.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "FigureType")
        NToolTip1.SetToolTip(btnRect, FZ_FormBase.FZ_FormBase.GetText(hText, "Rectangle"))
        NToolTip1.SetToolTip(btnCircle, FZ_FormBase.FZ_FormBase.GetText(hText, "Circle"))
        NToolTip1.SetToolTip(btnPolygon, FZ_FormBase.FZ_FormBase.GetText(hText, "Polygon"))
        FZ_FormBase.FZ_FormBase.CloseTextData(hText)
    End Sub

End Class
