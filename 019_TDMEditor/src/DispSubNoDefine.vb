''' <summary>
''' One image of a unit that the test measurement can show: its sub number and its name. The
''' names come from the "dispSubNo" attribute of the unit's setting pages ("0:Name;1:Name"), as
''' the unit's own setting pages list them.
''' </summary>
Public Class DispSubNoDefine
    Private m_subNo As Integer
    Private m_text As String

    Public Sub New(ByVal subNo As Integer, ByVal text As String)
        m_subNo = subNo
        m_text = text
    End Sub

    Public ReadOnly Property SubNo() As Integer
        Get
            Return m_subNo
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return m_text
    End Function

    ''' <summary>The images the unit's setting pages name; sub number 0 when they name none.</summary>
    Public Shared Function CreateList(ByVal unitNo As Integer) As List(Of DispSubNoDefine)
        Dim list As New List(Of DispSubNoDefine)
        If unitNo >= 0 Then
            Dim ident As String = ""
            If FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, "uiIdent", ident) <> 0 Then
                ident = FZ_FormBase.FZ_FormBase.GetUnitItemIdent(unitNo)
            End If
            Dim uiInfo As VariableManager.XmlNodeInfo = Nothing
            If VariableManager.UiDefinitions.IsDefined(ident, "TDM") Then
                uiInfo = VariableManager.UiDefinitions.GetDefine(ident, "TDM", "SETTINGUI")
            End If
            If uiInfo IsNot Nothing Then
                For i As Integer = 0 To uiInfo.ChildCount - 1
                    Dim setting As String = uiInfo.Child(i).GetAttribute("dispSubNo")
                    If String.IsNullOrEmpty(setting) Then Continue For
                    For Each entry As String In Split(setting, ";")
                        Dim pair() As String = Split(entry, ":")
                        If pair.Length < 2 OrElse Not IsNumeric(pair(0)) Then Continue For
                        list.Add(New DispSubNoDefine(CInt(pair(0)), pair(1)))
                    Next
                    Exit For
                Next
            End If
        End If
        If list.Count = 0 Then list.Add(New DispSubNoDefine(0, "0"))
        Return list
    End Function
End Class
