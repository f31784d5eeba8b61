' Keeps, for one unit, the identifiers of parameters that may be edited. They are read from the
' scene-data key "editableData:<unitNo>" when the manager is built and written back to the same
' key by ApplySettings. The stored text holds the keyword allEditable, the keyword allUneditable,
' or a semicolon-separated list of identifier prefixes, and either flag overrides the list.
' IsReadOnly answers for each identifier. The add, remove, flag and Clear members change only
' memory until ApplySettings runs.
Imports VariableManager
Imports FZ_FormBase

Public Class EditableDataManager
    Private m_unitNo As Integer = -1
    Private m_editableIdents As New List(Of String)

    Private m_allEditable As Boolean = False
    Private m_allUneditable As Boolean = False

    Public Sub New(ByVal unitNo As Integer)
        m_unitNo = unitNo

        Dim data As String
        Dim editableData As String = ""
        Dim ret As Integer

        ret = FZ_FormBase.FZ_FormBase.GetSceneData("editableData:" & unitNo.ToString(), editableData)
        ' A nonzero result leaves both flags off and the list empty, so IsReadOnly then reports
        ' every identifier as read-only.
        If ret <> 0 Then Return

        Dim entries() As String = Split(editableData, ";")
        ' Keywords match case-insensitively, so "ALLEDITABLE" also counts.
        If String.Compare(editableData, "allEditable", True) = 0 Then
            m_allEditable = True
            m_allUneditable = False
            Return
        End If

        If String.Compare(editableData, "allUneditable", True) = 0 Then
            m_allEditable = False
            m_allUneditable = True
            Return
        End If

        ' A keyword in any entry wins over identifiers read before it, so "a;allUneditable;b" ends
        ' all-uneditable with an empty list. Empty entries, as in "a;;b", are skipped, and
        ' repeated entries are kept.
        For Each data In entries
            If Not String.IsNullOrEmpty(data) Then
                If String.Compare(data, "allEditable", True) = 0 Then
                    m_allEditable = True
                    m_allUneditable = False
                    m_editableIdents.Clear()
                    Return
                ElseIf String.Compare(data, "allUneditable", True) = 0 Then
                    m_allEditable = False
                    m_allUneditable = True
                    m_editableIdents.Clear()
                    Return
                Else
                    'add paramtype
                    m_editableIdents.Add(data)
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' An identifier is editable when any dotted prefix of it is listed exactly, case-sensitively.
    ''' With "cam.gain" listed, "cam.gain.r" is tried as "cam" and then "cam.gain", which matches,
    ''' so the result is False.
    ''' </summary>
    Public Function IsReadOnly(ByVal ident As String) As Boolean
        If m_allEditable Then Return False
        If m_allUneditable Then Return True

        Dim segments() As String = Split(ident, ".")
        If segments.Length <= 0 Then Return False

        Dim prefix As String = segments(0)
        If m_editableIdents.Contains(prefix) Then Return False

        For i As Integer = 1 To segments.Length - 1
            prefix &= "." & segments(i)

            If m_editableIdents.Contains(prefix) Then Return False
        Next

        Return True
    End Function

    ''' <summary>
    ''' Counts listed identifiers only and ignores both flags.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
        Get
            Return m_editableIdents.Count
        End Get
    End Property

    ''' <summary>
    ''' Ignored while either flag is set, and never adds a duplicate.
    ''' </summary>
    Public Sub AddEditableParameter(ByVal ident As String)
        If m_allEditable Then Return
        If m_allUneditable Then Return
        If Not m_editableIdents.Contains(ident) Then
            m_editableIdents.Add(ident)
        End If
    End Sub

    Public Sub RemoveEditableParameter(ByVal ident As String)
        If m_allEditable Then Return
        If m_allUneditable Then Return
        If m_editableIdents.Contains(ident) Then
            m_editableIdents.Remove(ident)
        End If
    End Sub

    ''' <summary>
    ''' Setting True clears the opposite flag. Setting False leaves that flag and the list as they
    ''' are, so the list applies again once both flags are off.
    ''' </summary>
    Public Property AllEditable() As Boolean
        Get
            Return m_allEditable
        End Get
        Set(ByVal value As Boolean)
            m_allEditable = value
            If value Then
                m_allUneditable = False
            End If
        End Set
    End Property

    Public Property AllUneditable() As Boolean
        Get
            Return m_allUneditable
        End Get
        Set(ByVal value As Boolean)
            m_allUneditable = value
            If value Then
                m_allEditable = False
            End If
        End Set
    End Property

    Public Sub Clear()
        m_allEditable = False
        m_allUneditable = False
        m_editableIdents.Clear()
    End Sub

    Public Sub ApplySettings()
        ' A set flag is saved as its keyword and the list is not written. Otherwise the list is
        ' joined with ";" and the trailing separator is trimmed, so {"a","b.c"} becomes "a;b.c".
        If m_allEditable Then
            FZ_FormBase.FZ_FormBase.SetSceneData("editableData:" & m_unitNo.ToString(), "allEditable")
            Return
        ElseIf m_allUneditable Then
            FZ_FormBase.FZ_FormBase.SetSceneData("editableData:" & m_unitNo.ToString(), "allUneditable")
            Return
        End If

        Dim sb As New System.Text.StringBuilder

        For i As Integer = 0 To m_editableIdents.Count - 1
            sb.Append(m_editableIdents(i))
            sb.Append(";")
        Next

        FZ_FormBase.FZ_FormBase.SetSceneData("editableData:" & m_unitNo.ToString(), sb.ToString().TrimEnd(";"c))
    End Sub

End Class
