''' <summary>
''' What the pages, windows and dialogs of this library share: their texts (the text data
''' MSGIDENT, and the unit's own item texts), the values of the definitions converted for a unit,
''' and the result of a dialog.
''' </summary>
Public Class Common

    ''' <summary>The text data of this library.</summary>
    Public Const MSGIDENT As String = "ProcItemDialog"

    Public Enum ExitMode
        OK
        Cancel
    End Enum

    Public Shared Function GetText(ByVal key As String) As String
        Return AppFrameLib.MessageManager.GetText(MSGIDENT, key)
    End Function

    ''' <summary>A text of the named text data.</summary>
    Public Shared Function GetText(ByVal msgIdent As String, ByVal key As String) As String
        Return AppFrameLib.MessageManager.GetText(msgIdent, key)
    End Function

    ''' <summary>A text of the unit's processing item (its own text data).</summary>
    Public Shared Function GetUnitText(ByVal unitNo As Integer, ByVal key As String) As String
        Return AppFrameLib.MessageManager.GetText(FZ_FormBase.FZ_FormBase.GetUnitItemIdent(unitNo), key)
    End Function

    ''' <summary>
    ''' A value of the definitions for the unit: "{0}" takes multiNo (when it is not negative), and
    ''' a value "$ident" is the unit's datum ident.
    ''' </summary>
    Public Shared Function GetConvertedValueString(ByVal unitNo As Integer, ByVal text As String, ByVal multiNo As Integer) As String
        If text Is Nothing Then Return ""
        If multiNo >= 0 Then text = text.Replace("{0}", multiNo.ToString())
        If text.StartsWith("$") Then
            Dim value As String = ""
            FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, text.Substring(1), value)
            Return value
        End If
        Return text
    End Function

    Public Shared Function GetConvertedValueDbl(ByVal unitNo As Integer, ByVal text As String, ByVal multiNo As Integer) As Double
        Return Val(GetConvertedValueString(unitNo, text, multiNo))
    End Function

    Public Shared Function GetConvertedValueInt(ByVal unitNo As Integer, ByVal text As String, ByVal multiNo As Integer) As Integer
        Return CInt(Val(GetConvertedValueString(unitNo, text, multiNo)))
    End Function

    ''' <summary>True while the security setting "auditTrailMode" is 1 (audit trail compliance).</summary>
    Public Shared ReadOnly Property IsAuditTrailMode() As Boolean
        Get
            Dim mode As String = ""
            FZ_FormBase.FZ_FormBase.GetSecurityParameter("", "", "auditTrailMode", mode)
            Return mode.Trim() = "1"
        End Get
    End Property

End Class
