' Provides a modal dialog for editing a unit's colour threshold values: R, G and B, plus a second
' GR, GG and GB set when colour range support is on. These values are stored as unit data under
' converted data identifiers. LoadSettings must run first to bind the unit and series number,
' because the identifier setters use both when converting. ShowSettingDialog then loads the
' current values into the colour control and the backup fields and shows the form. Each edit is
' written to unit data at once and the preview image is refreshed. On OK the values are saved;
' otherwise the backups are written back. m_isSuspend blocks the live save while code pushes
' values into the control.
Imports FZ_CustomControl
Imports VariableManager

Public Class ColorDialog
    Inherits ProcItemForm.ProcItemForm

    Implements IProcItemDialog

    ''' <summary>座標系列番号</summary>
    Private m_multiNo As Integer = -1

    ''' <summary>DataIdentR</summary>
    Private m_dataIdentR As String = ""
    ''' <summary>DataIdentG</summary>
    Private m_dataIdentG As String = ""
    ''' <summary>DataIdentB</summary>
    Private m_dataIdentB As String = ""
    ''' <summary>DataIdentGR</summary>
    Private m_dataIdentGR As String = ""
    ''' <summary>DataIdentGG</summary>
    Private m_dataIdentGG As String = ""
    ''' <summary>DataIdentGB</summary>
    Private m_dataIdentGB As String = ""

    ''' <summary>色取り出しを行う画像部品の図形番号</summary>
    Private m_colorAreaFigNo As Integer = -1

    ''' <summary>
    ''' When not empty, after a colour extraction its unit value is read as a packed integer and
    ''' split into R, G and B for the control.
    ''' </summary>
    Private m_dataIdentColor As String = ""
    ''' <summary>
    ''' Same as m_dataIdentColor, but the value is split into the GR, GG and GB fields.
    ''' </summary>
    Private m_dataIdentColorG As String = ""

    ''' <summary>退避データ R</summary>
    Dim m_R As Integer = 0

    ''' <summary>退避データ G</summary>
    Dim m_G As Integer = 0

    ''' <summary>退避データ B</summary>
    Dim m_B As Integer = 0

    ''' <summary>退避データ GR</summary>
    Dim m_GR As Integer = 0

    ''' <summary>退避データ GG</summary>
    Dim m_GG As Integer = 0

    ''' <summary>退避データ GB</summary>
    Dim m_GB As Integer = 0

    ''' <summary>
    ''' True while code assigns values to colSetting, so colSetting_ValueChanged does not save once
    ''' per field with some fields not yet updated.
    ''' </summary>
    Dim m_isSuspend As Boolean = False

    ''' <summary>
    ''' 表示する連続番号.
    ''' </summary>
    Public Property DisplaySubNo() As String
        Get
            Return imgSetupImage.subNo.ToString()
        End Get
        Set(ByVal value As String)
            ' The text is converted through Common with the unit number and series number before
            ' being stored as an integer.
            Dim subno As Integer = Common.GetConvertedValueInt(Me.unitNo, value, Me.m_multiNo)

            imgSetupImage.subNo = subno
            ' The handler is detached around the assignment so valSubNo_ValueChanged does not also
            ' fire, and the image is refreshed only once, at the end.
            RemoveHandler valSubNo.ValueChanged, AddressOf valSubNo_ValueChanged
            valSubNo.Value = subno
            AddHandler valSubNo.ValueChanged, AddressOf valSubNo_ValueChanged

            imgSetupImage.Refresh()
        End Set
    End Property

    Public Property ThroughEnable() As Boolean
        Get
            Return Me.pnlImageTool.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.pnlImageTool.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' タイトル.
    ''' </summary>
    Public Property Title() As String Implements IProcItemDialog.Title
        Get
            Return Me.Text
        End Get
        Set(ByVal value As String)
            Me.Text = value
        End Set
    End Property
    ''' <summary>
    ''' DataIdent R.
    ''' </summary>
    Public Property DataIdentR() As String
        Get
            Return Me.m_dataIdentR
        End Get
        Set(ByVal value As String)
            ' The stored identifier is the converted form, so unitNo and m_multiNo must be set
            ' before this setter runs; LoadSettings assigns both before loading properties.
            Me.m_dataIdentR = Common.GetConvertedValueString(Me.unitNo, value, Me.m_multiNo)
        End Set
    End Property
    ''' <summary>
    ''' DataIdent G.
    ''' </summary>
    Public Property DataIdentG() As String
        Get
            Return Me.m_dataIdentG
        End Get
        Set(ByVal value As String)
            Me.m_dataIdentG = Common.GetConvertedValueString(Me.unitNo, value, Me.m_multiNo)
        End Set
    End Property
    ''' <summary>
    ''' DataIdent B.
    ''' </summary>
    Public Property DataIdentB() As String
        Get
            Return Me.m_dataIdentB
        End Get
        Set(ByVal value As String)
            Me.m_dataIdentB = Common.GetConvertedValueString(Me.unitNo, value, Me.m_multiNo)
        End Set
    End Property


    ''' <summary>
    ''' Besides delegating to colSetting, this flag decides whether GR, GG and GB are loaded, saved
    ''' and restored.
    ''' </summary>
    Public Property ColorRangeSupport() As Boolean
        Get
            Return colSetting.ColorRangeSupport
        End Get
        Set(value As Boolean)
            colSetting.ColorRangeSupport = value
        End Set
    End Property


    ''' <summary>
    ''' DataIdent GR.
    ''' </summary>
    Public Property DataIdentGR() As String
        Get
            Return Me.m_dataIdentGR
        End Get
        Set(ByVal value As String)
            Me.m_dataIdentGR = Common.GetConvertedValueString(Me.unitNo, value, Me.m_multiNo)
        End Set
    End Property
    ''' <summary>
    ''' DataIdent GG.
    ''' </summary>
    Public Property DataIdentGG() As String
        Get
            Return Me.m_dataIdentGG
        End Get
        Set(ByVal value As String)
            Me.m_dataIdentGG = Common.GetConvertedValueString(Me.unitNo, value, Me.m_multiNo)
        End Set
    End Property
    ''' <summary>
    ''' DataIdent GB.
    ''' </summary>
    Public Property DataIdentGB() As String
        Get
            Return Me.m_dataIdentGB
        End Get
        Set(ByVal value As String)
            Me.m_dataIdentGB = Common.GetConvertedValueString(Me.unitNo, value, Me.m_multiNo)
        End Set
    End Property
    ''' <summary>
    ''' DataIdent Color.
    ''' </summary>
    Public Property DataIdentColor() As String
        Get
            Return Me.m_dataIdentColor
        End Get
        Set(ByVal value As String)
            Me.m_dataIdentColor = Common.GetConvertedValueString(Me.unitNo, value, Me.m_multiNo)
        End Set
    End Property
    ''' <summary>
    ''' DataIdent ColorG.
    ''' </summary>
    Public Property DataIdentColorG() As String
        Get
            Return Me.m_dataIdentColorG
        End Get
        Set(ByVal value As String)
            Me.m_dataIdentColorG = Common.GetConvertedValueString(Me.unitNo, value, Me.m_multiNo)
        End Set
    End Property
    ''' <summary>
    ''' 特定色を取り出す画像部品の図形番号.
    ''' </summary>
    ''' <value>図形番号</value>
    Public Property ColorAreaFigNo() As String
        Get
            Return Me.m_colorAreaFigNo.ToString()
        End Get
        Set(ByVal value As String)
            ' Any non-numeric text gives -1, which makes colSetting_ColorExtracted return without
            ' doing anything.
            If IsNumeric(value) Then
                Me.m_colorAreaFigNo = CInt(value)
            Else
                Me.m_colorAreaFigNo = -1
            End If
        End Set
    End Property

    Private Sub valSubNo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles valSubNo.ValueChanged
        ''連番
        imgSetupImage.subNo = CInt(valSubNo.Value)

        imgSetupImage.Refresh()
    End Sub

    ''' <summary>
    ''' Writes the extracted colour to the image part's figure, then reads the packed colour results
    ''' back into the control and saves them.
    ''' </summary>
    Private Sub colSetting_ColorExtracted(sender As System.Object, e As System.EventArgs) Handles colSetting.ColorExtracted

        If Me.m_colorAreaFigNo < 0 Then
            Return
        End If

        ' 画像の形式をチェック
        If FZ_FormBase.FZ_FormBase.GetImageFormat(Me.unitNo, 0) <> IMAGE_INFO.BGR_IMAGE Then
            Return
        End If

        ' This one-element array is filled by GetFigureColor and passed to SetUnitFigure; any
        ' non-zero return code ends the handler before the control is touched.
        Dim colors(0) As Integer
        Call colSetting.GetFigureColor(colors)
        Dim ret As Integer = SetUnitFigure(Me.m_colorAreaFigNo, colors)
        If ret <> 0 Then
            Return
        End If

        ' Suspending means the six assignments below do not each trigger SaveParameter; a single
        ' save follows them.
        Me.m_isSuspend = True
        If Me.m_dataIdentColor <> "" Then
            Dim val As Integer = CInt(Me.UnitDataN(Me.m_dataIdentColor))
            ' Bytes are taken from the packed value, for example &H123456 gives R = &H12 (18), G =
            ' &H34 (52) and B = &H56 (86).
            Me.colSetting.R = (val And &HFF0000) \ &H10000
            Me.colSetting.G = (val And &HFF00) \ &H100
            Me.colSetting.B = val And &HFF
        End If
        ' This runs regardless of ColorRangeSupport, but SaveParameter writes GR, GG and GB only
        ' when that support is on.
        If Me.m_dataIdentColorG <> "" Then
            Dim val As Integer = CInt(Me.UnitDataN(Me.m_dataIdentColorG))
            Me.colSetting.GR = (val And &HFF0000) \ &H10000
            Me.colSetting.GG = (val And &HFF00) \ &H100
            Me.colSetting.GB = val And &HFF
        End If
        Me.SaveParameter()
        Me.m_isSuspend = False
        imgSetupImage.Refresh()
    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        btnOk.Text = AppFrameLib.MessageManager.GetText(Common.MSGIDENT, "MenuOK")
        btnCancel.Text = AppFrameLib.MessageManager.GetText(Common.MSGIDENT, "MenuCancel")
        lblSubNo.Text = AppFrameLib.MessageManager.GetText(Common.MSGIDENT, "DisplaySubNo")
        btnChangeThrough.Text = AppFrameLib.MessageManager.GetText(Common.MSGIDENT, "DispFreeze")

    End Sub

    ''' <summary>
    ''' Only the result is set here; ShowSettingDialog does the saving after ShowDialog returns.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        'OK
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'キャンセル
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnChangeThrough_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeThrough.Click
        ' Each click flips the preview between live and frozen, and the button text shows the
        ' current state.
        imgSetupImage.throughDisp = Not imgSetupImage.throughDisp
        If imgSetupImage.throughDisp = True Then
            btnChangeThrough.Text = AppFrameLib.MessageManager.GetText(Common.MSGIDENT, "DispThrough")
        Else
            btnChangeThrough.Text = AppFrameLib.MessageManager.GetText(Common.MSGIDENT, "DispFreeze")
        End If
    End Sub

    ''' <summary>
    ''' Reads each threshold from unit data, then rounds it to an integer with CInt into both the
    ''' control and its backup field; the whole step runs under suspend so no live save happens.
    ''' </summary>
    Private Sub LoadParameter()
        Me.m_isSuspend = True

        Dim val As Double = 0
        'カラー閾値
        FZ_FormBase.FZ_FormBase.GetUnitData(Me.unitNo, Me.m_dataIdentR, val)
        colSetting.R = CInt(val)
        Me.m_R = CInt(val)

        FZ_FormBase.FZ_FormBase.GetUnitData(Me.unitNo, Me.m_dataIdentG, val)
        colSetting.G = CInt(val)
        Me.m_G = CInt(val)

        FZ_FormBase.FZ_FormBase.GetUnitData(Me.unitNo, Me.m_dataIdentB, val)
        colSetting.B = CInt(val)
        Me.m_B = CInt(val)

        ' Without range support, the G-set backups keep earlier values, which stay unused because
        ' Restore and SaveParameter skip them under the same condition.
        If Me.ColorRangeSupport Then
            FZ_FormBase.FZ_FormBase.GetUnitData(Me.unitNo, Me.m_dataIdentGR, val)
            colSetting.GR = CInt(val)
            Me.m_GR = CInt(val)

            FZ_FormBase.FZ_FormBase.GetUnitData(Me.unitNo, Me.m_dataIdentGG, val)
            colSetting.GG = CInt(val)
            Me.m_GG = CInt(val)

            FZ_FormBase.FZ_FormBase.GetUnitData(Me.unitNo, Me.m_dataIdentGB, val)
            colSetting.GB = CInt(val)
            Me.m_GB = CInt(val)
        End If

        Me.m_isSuspend = False
    End Sub
    ''' <summary>
    ''' Writes the control's current integer values to unit data as Double; colSetting_ValueChanged,
    ''' the extraction handler and the OK path all call it.
    ''' </summary>
    Private Sub SaveParameter()
        FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, Me.m_dataIdentR, CDbl(Me.colSetting.R))
        FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, Me.m_dataIdentG, CDbl(Me.colSetting.G))
        FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, Me.m_dataIdentB, CDbl(Me.colSetting.B))

        If Me.ColorRangeSupport Then
            FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, Me.m_dataIdentGR, CDbl(Me.colSetting.GR))
            FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, Me.m_dataIdentGG, CDbl(Me.colSetting.GG))
            FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, Me.m_dataIdentGB, CDbl(Me.colSetting.GB))
        End If
    End Sub


    ''' <summary>
    ''' Saves each user edit immediately so the preview reflects it; edits made by code are skipped
    ''' through m_isSuspend.
    ''' </summary>
    Private Sub colSetting_ValueChanged(sender As System.Object, e As System.EventArgs) Handles colSetting.ValueChanged

        If Me.m_isSuspend = True Then
            Return
        End If

        Me.SaveParameter()
        imgSetupImage.Refresh()
    End Sub

    ''' <summary>
    ''' Writes the values captured by the last LoadParameter back to unit data, undoing any live
    ''' saves made while the dialog was open.
    ''' </summary>
    Public Sub Restore()
        FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, Me.m_dataIdentR, CDbl(Me.m_R))
        FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, Me.m_dataIdentG, CDbl(Me.m_G))
        FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, Me.m_dataIdentB, CDbl(Me.m_B))

        If Me.ColorRangeSupport Then
            FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, Me.m_dataIdentGR, CDbl(Me.m_GR))
            FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, Me.m_dataIdentGG, CDbl(Me.m_GG))
            FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, Me.m_dataIdentGB, CDbl(Me.m_GB))
        End If
    End Sub

    Public Sub LoadSettings(ByVal serializer As AppFrameLib.Serializer, ByVal nodePath As String, ByVal unitNo As Integer, ByVal dataIdent As String, ByVal multiNo As Integer) Implements IProcItemDialog.LoadSettings
        MyBase.unitNo = unitNo
        ' The colour control and the preview image are given the same unit number as the form.
        colSetting.UnitNo = unitNo
        Me.m_multiNo = multiNo

        colSetting.UnitNo = unitNo

        imgSetupImage.unitNo = unitNo

        ' Stored properties such as the identifiers and DisplaySubNo are applied here, after the
        ' unit and series numbers are in place for their conversions.
        DialogFactory.LoadPropertySetting(Me, serializer, nodePath)
    End Sub

    ''' <summary>
    ''' ダイアログ表示.
    ''' </summary>
    Public Function ShowSettingDialog(owner As System.Windows.Forms.IWin32Window) As System.Windows.Forms.DialogResult Implements IProcItemDialog.ShowSettingDialog

        ' Loading must precede ShowDialog so that the backups hold the values from before any live
        ' edit.
        Call LoadParameter()

        Dim dlgRet As DialogResult = ShowDialog(owner)

        ' Edits were already saved live, so OK writes the final control values again, while any
        ' other result calls Restore to put back the values from when the dialog opened.
        If dlgRet = DialogResult.OK Then
            Call SaveParameter()
        Else
            Call Restore()
        End If

        ' Resets the preview to frozen with the matching button text, so the next call to
        ' ShowSettingDialog starts in the same state as a new dialog.
        imgSetupImage.throughDisp = False
        btnChangeThrough.Text = AppFrameLib.MessageManager.GetText(Common.MSGIDENT, "DispFreeze")

        Return dlgRet
    End Function


End Class
