' Edits a calculation expression stored in unit data. LoadSettings records which unit and data
' identifier to use and applies a maximum length read from the serializer. ShowSettingDialog then
' copies the stored expression into CalculateStr, shows the dialog modally, and writes
' CalculateStr back only when the user confirms with OK. LoadSettings must run first, because both
' transfers use the unit number and identifier it stores.
Imports FZ_CustomControl

Public Class CalculationDialog
    Inherits CalcDialog
    Implements IProcItemDialog

    Private m_multiNo As Integer = -1
    Private m_unitNo As Integer
    Private m_dataIdent As String

    Public Sub New()
        MyBase.New()
        Call SetMessageText()

    End Sub

    Public Sub LoadSettings(ByVal serializer As AppFrameLib.Serializer, ByVal nodePath As String, ByVal unitNo As Integer, ByVal dataIdent As String, ByVal multiNo As Integer) Implements IProcItemDialog.LoadSettings
        ' ----------------------------------------------------------------
        ' begin to settings.
        ' ----------------------------------------------------------------
        m_unitNo = unitNo
        m_dataIdent = dataIdent
        m_multiNo = multiNo
        Dim val As Object = Nothing
        serializer.GetValue(nodePath, "MaxLength", GetType(Integer), val)
        ' If the serializer leaves val as Nothing, CInt turns it into 0.
        Me.MaxLength = CInt(val)

    End Sub

    Public Function ShowSettingDialog(ByVal owner As System.Windows.Forms.IWin32Window) As System.Windows.Forms.DialogResult Implements IProcItemDialog.ShowSettingDialog
        Call LoadParameter()

        Dim mode As Common.ExitMode = Common.ExitMode.Cancel
        Dim dResult As System.Windows.Forms.DialogResult = Me.ShowDialog(owner)
        If dResult = System.Windows.Forms.DialogResult.OK Then
            Call SaveParameter()
            mode = Common.ExitMode.OK
        End If
        ' Cancel or any other result leaves the stored unit data unchanged, and the raw dialog
        ' result is returned to the caller.
        Return dResult
    End Function

    Private Sub SetMessageText()

    End Sub
    Private Sub LoadParameter()
        Dim data As String = ""
        Call FZ_FormBase.FZ_FormBase.GetUnitData(m_unitNo, m_dataIdent, data)
        CalculateStr = data
    End Sub
    Private Sub SaveParameter()
        Call FZ_FormBase.FZ_FormBase.SetUnitData(m_unitNo, m_dataIdent, CalculateStr)
    End Sub

    ''' <summary>
    ''' Reads always return an empty string, and assignments are discarded.
    ''' </summary>
    Public Property Title As String Implements IProcItemDialog.Title
        Get
            Return ""
        End Get
        Set(value As String)

        End Set
    End Property
End Class
