' Holds a unit's hide-mode bit set. It is read as a number from the scene-data key
' "hideMode:<unitNo>" when the manager is built and written back as a decimal string by
' ApplySettings. Bit 1 is HideInFlow, bit 2 is HideSettingUI and bit 4 is DisallowExpand.
Imports VariableManager
Imports FZ_FormBase

Public Class HideModeManager
    Private m_unitNo As Integer = -1
    Private m_hideMode As Integer = 0

    Public Sub New(ByVal unitNo As Integer)
        m_unitNo = unitNo

        Dim data As String = ""
        Dim ret As Integer

        ret = FZ_FormBase.FZ_FormBase.GetSceneData("hideMode:" & unitNo.ToString(), data)
        ' A nonzero result or non-numeric text leaves the mode at 0, with all flags off.
        If ret <> 0 Then Return

        If IsNumeric(data) Then
            m_hideMode = CType(data, Integer)
        End If
    End Sub

    Public Sub ApplySettings()
        FZ_FormBase.FZ_FormBase.SetSceneData("hideMode:" & m_unitNo.ToString(), m_hideMode.ToString())
    End Sub

    Public Sub Clear()
        m_hideMode = 0
    End Sub

    Public Property HideInFlow() As Boolean
        Get
            ' For a mode of 5, this property and DisallowExpand read True, and HideSettingUI reads
            ' False.
            Return (m_hideMode And 1) <> 0
        End Get
        Set(ByVal value As Boolean)
            If value Then
                m_hideMode = m_hideMode Or 1
            Else
                ' Clears only this bit, and any other bits loaded from scene data are kept.
                m_hideMode = m_hideMode And Not 1
            End If
        End Set
    End Property

    Public Property HideSettingUI() As Boolean
        Get
            Return (m_hideMode And 2) <> 0
        End Get
        Set(ByVal value As Boolean)
            If value Then
                m_hideMode = m_hideMode Or 2
            Else
                m_hideMode = m_hideMode And Not 2
            End If
        End Set
    End Property

    Public Property DisallowExpand() As Boolean
        Get
            Return (m_hideMode And 4) <> 0
        End Get
        Set(ByVal value As Boolean)
            If value Then
                m_hideMode = m_hideMode Or 4
            Else
                m_hideMode = m_hideMode And Not 4
            End If
        End Set
    End Property

End Class
