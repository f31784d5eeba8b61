' Shows a modal dialog for editing one X/Y position belonging to a unit, and previews that
' position on a setup image. ShowSettingDialog first calls LoadData, which reads X and Y into the
' position control and keeps a copy of them. While the dialog is open, every edit is written
' straight back to the unit data. OK writes the final values, and any other result writes the kept
' copy back through Restore. LoadSettings has to run before the dialog is shown, because the unit
' and multi numbers it sets are used by every converting property setter.
Imports System.Windows.Forms
Imports AppFrameLib
Imports FZ_FormBase
Imports FZ_CustomControl

Public Class PointDialog
    Inherits FZ_FormBase.FZ_FormBase
    Implements IProcItemDialog

    ''' <summary>
    ''' These stay -1 until LoadSettings assigns them. All Common.GetConvertedValue calls in the
    ''' setters below pass both numbers, so properties set earlier are converted with -1.
    ''' </summary>
    Private m_multiNo As Integer = -1
    Private m_unitNo As Integer = -1
    ''' <summary>
    ''' Copy of the position made by LoadData. Restore writes it back when the dialog is not
    ''' confirmed with OK.
    ''' </summary>
    Private m_X As Double = 0.0
    Private m_Y As Double = 0.0
    ''' <summary>
    ''' Identifiers that tell GetUnitData and SetUnitData which unit data item holds X and which
    ''' holds Y.
    ''' </summary>
    Private m_dataIdentX As String = ""
    Private m_dataIdentY As String = ""

    ''' <summary>
    ''' True while LoadData or Restore runs, so that stsPosition_ValueChanged does not save values
    ''' that are only being loaded.
    ''' </summary>
    Private m_isSuspend As Boolean = False
    Public Property DisplaySubNo As String
        Get
            Return imgSetupImage.subNo.ToString
        End Get
        Set(value As String)
            Dim subno As Integer = Common.GetConvertedValueInt(m_unitNo, value, m_multiNo)
            imgSetupImage.subNo = subno
            ' The handler is detached so that setting valSubNo.Value does not run
            ' valSubNo_ValueChanged. subNo is already assigned above, and a single Refresh
            ' follows.
            RemoveHandler valSubNo.ValueChanged, AddressOf valSubNo_ValueChanged
            valSubNo.Value = subno
            AddHandler valSubNo.ValueChanged, AddressOf valSubNo_ValueChanged
            imgSetupImage.Refresh()
        End Set
    End Property

    Public Property ThroughEnable As Boolean
        Get
            Return pnlImageTool.Visible
        End Get
        Set(value As Boolean)
            pnlImageTool.Visible = value
        End Set
    End Property

#Region "unit-dependant"
    Public Property UnitNo As Integer
        Get
            Return m_unitNo
        End Get
        Set(value As Integer)
            ' The same unit number is passed to the image and the position control so that both
            ' work on the same unit.
            m_unitNo = value
            imgSetupImage.unitNo = value
            stsPosition.UnitNo = value
        End Set
    End Property

    Public Property DecimalPlaces As String
        Get
            Return stsPosition.DecimalDigits.ToString()
        End Get
        Set(value As String)
            stsPosition.DecimalDigits = Common.GetConvertedValueInt(UnitNo, value, m_multiNo)
        End Set
    End Property

    Public Property MaxX As String
        Get
            Return stsPosition.MaxX.ToString()
        End Get
        Set(value As String)
            stsPosition.MaxX = Common.GetConvertedValueDbl(UnitNo, value, m_multiNo)
        End Set
    End Property

    Public Property MinX As String
        Get
            Return stsPosition.MinX.ToString()
        End Get
        Set(value As String)
            stsPosition.MinX = Common.GetConvertedValueDbl(UnitNo, value, m_multiNo)
        End Set
    End Property

    Public Property MaxY As String
        Get
            Return stsPosition.MaxY.ToString()
        End Get
        Set(value As String)
            stsPosition.MaxY = Common.GetConvertedValueDbl(UnitNo, value, m_multiNo)
        End Set
    End Property

    Public Property MinY As String
        Get
            Return stsPosition.MinY.ToString()
        End Get
        Set(value As String)
            stsPosition.MinY = Common.GetConvertedValueDbl(UnitNo, value, m_multiNo)
        End Set
    End Property

    Public Property DataIdentX As String
        Get
            Return m_dataIdentX
        End Get
        Set(value As String)
            m_dataIdentX = Common.GetConvertedValueString(UnitNo, value, m_multiNo)
        End Set
    End Property

    Public Property DataIdentY As String
        Get
            Return m_dataIdentY
        End Get
        Set(value As String)
            m_dataIdentY = Common.GetConvertedValueString(UnitNo, value, m_multiNo)
        End Set
    End Property
#End Region

    Public Property Title As String Implements IProcItemDialog.Title
        Get
            Return Me.Text
        End Get
        Set(value As String)
            Me.Text = value
        End Set
    End Property

    Private Sub valSubNo_ValueChanged(sender As Object, e As EventArgs) Handles valSubNo.ValueChanged
        imgSetupImage.subNo = CType(valSubNo.Value, Integer)
        imgSetupImage.Refresh()
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnChangeThrough_Click(sender As Object, e As EventArgs) Handles btnChangeThrough.Click
        ' Switches between a live (through) display and a frozen one. The button text is then set
        ' to name the new mode.
        imgSetupImage.throughDisp = Not imgSetupImage.throughDisp
        If imgSetupImage.throughDisp = True Then
            btnChangeThrough.Text = MessageManager.GetText(Common.MSGIDENT, "DispThrough")
        Else
            btnChangeThrough.Text = MessageManager.GetText(Common.MSGIDENT, "DispFreeze")
        End If
    End Sub

    ''' <summary>
    ''' Each edit is saved to the unit data at once and the image is redrawn, so the preview follows
    ''' the edit before OK is pressed. Cancel undoes these saves through Restore.
    ''' </summary>
    Private Sub stsPosition_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stsPosition.ValueChanged
        If m_isSuspend Then
            Return
        End If

        SaveData()
        Me.imgSetupImage.Refresh()
    End Sub

    Public Sub New()
        MyBase.New()

        'この呼び出しはデザイナーで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.btnOk.Text = MessageManager.GetText(Common.MSGIDENT, "MenuOK")
        Me.btnCancel.Text = MessageManager.GetText(Common.MSGIDENT, "MenuCancel")
        Me.lblSubNo.Text = MessageManager.GetText(Common.MSGIDENT, "DisplaySubNo")
        btnChangeThrough.Text = MessageManager.GetText(Common.MSGIDENT, "DispFreeze")

    End Sub

    ''' <summary>
    ''' Loads X and then Y into the position control and copies each one into m_X and m_Y for
    ''' Restore. The suspend flag stops the position control's change handler from saving during the
    ''' load.
    ''' </summary>
    Public Sub LoadData()
        m_isSuspend = True
        GetUnitData(m_unitNo, m_dataIdentX, stsPosition.PositionX)
        Me.m_X = stsPosition.PositionX
        GetUnitData(m_unitNo, m_dataIdentY, stsPosition.PositionY)
        Me.m_Y = stsPosition.PositionY
        m_isSuspend = False
    End Sub

    Public Sub SaveData()
        SetUnitData(m_unitNo, m_dataIdentX, stsPosition.PositionX)
        SetUnitData(m_unitNo, m_dataIdentY, stsPosition.PositionY)
    End Sub

    Public Sub Restore()
        m_isSuspend = True
        SetUnitData(UnitNo, m_dataIdentX, m_X)
        SetUnitData(UnitNo, m_dataIdentY, m_Y)
        m_isSuspend = False
    End Sub

    Public Sub LoadSettings(ByVal serializer As AppFrameLib.Serializer, ByVal nodePath As String, ByVal unitNumber As Integer, ByVal dataIdent As String, ByVal multiNo As Integer) Implements IProcItemDialog.LoadSettings
        ' UnitNo and m_multiNo are assigned before the stored settings are applied, because the
        ' property setters convert their values with them.
        Me.UnitNo = unitNumber
        Me.m_multiNo = multiNo
        DialogFactory.LoadPropertySetting(Me, serializer, nodePath)
    End Sub

    Public Function ShowSettingDialog(ByVal owner As System.Windows.Forms.IWin32Window) As System.Windows.Forms.DialogResult Implements IProcItemDialog.ShowSettingDialog
        LoadData()
        Dim result As DialogResult = Me.ShowDialog(owner)
        ' Only OK keeps the edited values. Any other result, including closing the window, writes
        ' back the copy taken by LoadData.
        If result = Windows.Forms.DialogResult.OK Then
            SaveData()
        Else
            Restore()
        End If
        ' The display goes back to frozen with the matching label, which is the same state the
        ' constructor sets, so the next showing starts consistently.
        Me.imgSetupImage.throughDisp = False
        btnChangeThrough.Text = MessageManager.GetText(Common.MSGIDENT, "DispFreeze")

        Return result
    End Function
End Class
