Namespace FHV_LensSettingControl

    ''' <summary>
    ''' The lens of a camera: zoom, focus and iris (unit data "zoom", "focus", "iris" and the camera
    ''' number), each on a slider within the range the camera's "_lens" datum gives
    ''' ("value,min,max,step" for zoom, focus and iris, separated by "/").
    ''' </summary>
    Public Class FHV_LensSettingControl
        Inherits UserControl

        Private ReadOnly m_idents() As String = {"zoom", "focus", "iris"}
        Private m_sliders(2) As FZ_CustomControl.SliderSet
        Private m_titles(2) As Label
        Private m_form As ProcItemForm.ProcItemForm

        Public Sub New()
            For i As Integer = 0 To 2
                m_titles(i) = New Label()
                m_titles(i).SetBounds(10, 10 + i * 70, 200, 20)
                m_sliders(i) = New FZ_CustomControl.SliderSet()
                m_sliders(i).SetBounds(10, 32 + i * 70, 340, 36)
                Controls.Add(m_titles(i))
                Controls.Add(m_sliders(i))
            Next
        End Sub

        Public Sub InitControl(ByVal form As ProcItemForm.ProcItemForm, ByVal unitNo As Integer)
            m_form = form
            For i As Integer = 0 To 2
                m_titles(i).Text = form.GetText(m_idents(i))
                m_sliders(i).UnitNo = unitNo
            Next
        End Sub

        ''' <summary>Shows the camera's lens values; itemIdent is the item whose lens it is.</summary>
        Public Sub DataLoad(ByVal cameraNo As Integer, ByVal itemIdent As String)
            Dim ranges() As String = m_form.UnitDataS("_lens" & cameraNo).Split("/"c)
            For i As Integer = 0 To 2
                Dim range() As String = If(i < ranges.Length, ranges(i), "").Split(","c)
                m_sliders(i).DataIdent = ""
                If range.Length >= 4 Then
                    m_sliders(i).MinValue = Val(range(1))
                    m_sliders(i).MaxValue = Val(range(2))
                    m_sliders(i).SmallChange = Val(range(3))
                End If
                m_sliders(i).Enabled = range.Length >= 4
                m_sliders(i).Measurement = m_form.UnitDataN(m_idents(i) & cameraNo)
                m_sliders(i).DataIdent = m_idents(i) & cameraNo
            Next
        End Sub

    End Class

End Namespace
