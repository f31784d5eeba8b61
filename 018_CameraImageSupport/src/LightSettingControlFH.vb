' Edits the lighting settings of one camera, or of the shared set when DataLoad gets hdrFlg,
' inside a host ProcItemForm whose UnitDataS and UnitDataN hold every value this control reads and
' writes. InitControl must run first because it stores the host form and fills the captions and
' the gain-mode list. DataLoad then reads the descriptor keys that start with an underscore,
' builds one list row per channel part and enables only the features the descriptors mark as
' available. After loading, the list, slider, pattern button, enable checkbox, always-light
' checkbox and gain-mode combo each write back at once: gains as a 128-character hex string, gain
' modes packed four bits per part, and enabled channels as a bit mask. The flag bInit keeps the
' list, slider, pattern and gain-mode handlers idle until the first DataLoad has finished.
Imports FZControl = FZ_CustomControl

Public Class LightSettingControlFH
    ' シーケンサに接続されている照明装置名
    Private Const MGWAVE_TYPE_NAME = "MGWave"       ' 拡散照明
    Private Const FZSZC15_TYPE_NAME = "FZ-SZC15"    ' スポット照明
    Private Const FZSZC100_TYPE_NAME = "FZ-SZC100"  ' スポット照明
    ''' <summary>
    ''' Only this name changes behaviour in the shown code: when lightTypeName equals it, a stored
    ''' enabled-channel mask of 0 means every channel is on (see SaveEnabledChannel and
    ''' LoadEnabledChannel).
    ''' </summary>
    Private Const FZLTA200_TYPE_NAME = "FZ-LTA200"  ' ラインタイプ照明
    ' 照明選択設定子画面オブジェクト
    Private bInit As Boolean = False
    ' 選択されたもの
    Private strCameraNo As String = ""
    ' 照明割り当て情報
    Private iSelectPattern As Integer = -1  ' 選択パターンの番号
    ''' <summary>
    ''' Row index last handled by the list selection handler. It starts at 0 because UpdateList
    ''' selects row 0, so a later click on row 0 is ignored until another row has been chosen.
    ''' </summary>
    Private iSelectPart As Integer = 0      ' 選択部位
    ' 照明調整支援ウィンドウ
    Private parentForm As ProcItemForm.ProcItemForm = Nothing
    ' インテル照明画像選択用ハッシュテーブル
    Private selectImageIndexTable As New Hashtable  ' 選択画像インデックス
    Private loading As Boolean = False              ' ロード中フラグ

    ''' <summary>
    ''' Filled by DataLoad from the four comma-separated fields of the _light descriptor, in this
    ''' order: type name, part count, channel count and parts per channel. The numeric fields are
    ''' converted implicitly from text.
    ''' </summary>
    Private lightTypeName As String = ""
    ''' <summary>
    ''' Part count. SaveGainMode packs a mode only for indexes below it, and a descriptor value of
    ''' "0" makes DataLoad show the not-connected label.
    ''' </summary>
    Private part As Integer
    Private chNum As Integer
    ''' <summary>
    ''' Parts per channel. Only 1, 2, 4 and 8 have pattern tables, and a list row index is part +
    ''' channel * partOfCh.
    ''' </summary>
    Private partOfCh As Integer
    ''' <summary>
    ''' Read from field 2 of the _lightEnabledChannel descriptor. For the FZ-LTA200 type it replaces
    ''' a mask of 0 both before and after a bit is changed.
    ''' </summary>
    Private lightEnabledChannelMax As Integer = 0

    ' FZ-LTA200専用
    Private lightPaternNum As Integer
    ' 調光モード
    Private gainMode As Byte() = New Byte(7) {0, 0, 0, 0, 0, 0, 0, 0}
#Region "最大光量トレーサビリティ制御"
    ' 最大光量パターン定義
    Private PaternPart8(,) As Integer = New Integer(,) _
    {
        {255, 255, 255, 255, 255, 255, 255, 255}, _
        {128, 128, 128, 128, 128, 128, 128, 128}, _
        {255, 255, 255, 255, 0, 0, 0, 0}, _
        {0, 255, 255, 255, 255, 0, 0, 0}, _
        {0, 0, 255, 255, 255, 255, 0, 0}, _
        {0, 0, 0, 255, 255, 255, 255, 0}, _
        {0, 0, 0, 0, 255, 255, 255, 255}, _
        {255, 0, 0, 0, 0, 255, 255, 255}, _
        {255, 255, 0, 0, 0, 0, 255, 255}, _
        {255, 255, 255, 0, 0, 0, 0, 255}, _
        {255, 0, 255, 0, 255, 0, 255, 0}, _
        {0, 255, 0, 255, 0, 255, 0, 255}, _
        {128, 128, 128, 128, 0, 0, 0, 0}, _
        {0, 128, 128, 128, 128, 0, 0, 0}, _
        {0, 0, 128, 128, 128, 128, 0, 0}, _
        {0, 0, 0, 128, 128, 128, 128, 0}, _
        {0, 0, 0, 0, 128, 128, 128, 128}, _
        {128, 0, 0, 0, 0, 128, 128, 128}, _
        {128, 128, 0, 0, 0, 0, 128, 128}, _
        {128, 128, 128, 0, 0, 0, 0, 128}, _
        {128, 0, 128, 0, 128, 0, 128, 0}, _
        {0, 128, 0, 128, 0, 128, 0, 128}, _
        {255, 255, 0, 0, 0, 0, 0, 0}, _
        {0, 255, 255, 0, 0, 0, 0, 0}, _
        {0, 0, 255, 255, 0, 0, 0, 0}, _
        {0, 0, 0, 255, 255, 0, 0, 0}, _
        {0, 0, 0, 0, 255, 255, 0, 0}, _
        {0, 0, 0, 0, 0, 255, 255, 0}, _
        {0, 0, 0, 0, 0, 0, 255, 255}, _
        {255, 0, 0, 0, 0, 0, 0, 255}, _
        {255, 0, 0, 0, 255, 0, 0, 0}, _
        {0, 255, 0, 0, 0, 255, 0, 0}, _
        {0, 0, 255, 0, 0, 0, 255, 0}, _
        {0, 0, 0, 255, 0, 0, 0, 255}, _
        {128, 128, 0, 0, 0, 0, 0, 0}, _
        {0, 128, 128, 0, 0, 0, 0, 0}, _
        {0, 0, 128, 128, 0, 0, 0, 0}, _
        {0, 0, 0, 128, 128, 0, 0, 0}, _
        {0, 0, 0, 0, 128, 128, 0, 0}, _
        {0, 0, 0, 0, 0, 128, 128, 0}, _
        {0, 0, 0, 0, 0, 0, 128, 128}, _
        {128, 0, 0, 0, 0, 0, 0, 128}, _
        {128, 0, 0, 0, 128, 0, 0, 0}, _
        {0, 128, 0, 0, 0, 128, 0, 0}, _
        {0, 0, 128, 0, 0, 0, 128, 0}, _
        {0, 0, 0, 128, 0, 0, 0, 128}, _
        {255, 0, 0, 0, 0, 0, 0, 0}, _
        {0, 255, 0, 0, 0, 0, 0, 0}, _
        {0, 0, 255, 0, 0, 0, 0, 0}, _
        {0, 0, 0, 255, 0, 0, 0, 0}, _
        {0, 0, 0, 0, 255, 0, 0, 0}, _
        {0, 0, 0, 0, 0, 255, 0, 0}, _
        {0, 0, 0, 0, 0, 0, 255, 0}, _
        {0, 0, 0, 0, 0, 0, 0, 255}, _
        {128, 0, 0, 0, 0, 0, 0, 0}, _
        {0, 128, 0, 0, 0, 0, 0, 0}, _
        {0, 0, 128, 0, 0, 0, 0, 0}, _
        {0, 0, 0, 128, 0, 0, 0, 0}, _
        {0, 0, 0, 0, 128, 0, 0, 0}, _
        {0, 0, 0, 0, 0, 128, 0, 0}, _
        {0, 0, 0, 0, 0, 0, 128, 0}, _
        {0, 0, 0, 0, 0, 0, 0, 128}, _
        {0, 0, 0, 0, 0, 0, 0, 0}}

    ''' <summary>
    ''' Each row of a pattern table is one preset and each column is one part of a channel.
    ''' selectPatternChange copies the chosen row into every channel, and the final all-zero row
    ''' turns everything off. This table, like PaternPart8, has exactly partOfCh columns, which
    ''' SaveLightGain relies on when it counts parts.
    ''' </summary>
    Private PaternPart4(,) As Integer = New Integer(,) _
    {
        {255, 255, 255, 255}, _
        {128, 128, 128, 128}, _
        {255, 255, 0, 0}, _
        {0, 255, 255, 0}, _
        {0, 0, 255, 255}, _
        {255, 0, 0, 255}, _
        {255, 0, 255, 0}, _
        {0, 255, 0, 255}, _
        {128, 128, 0, 0}, _
        {0, 128, 128, 0}, _
        {0, 0, 128, 128}, _
        {128, 0, 0, 128}, _
        {128, 0, 128, 0}, _
        {0, 128, 0, 128}, _
        {255, 0, 0, 0}, _
        {0, 255, 0, 0}, _
        {0, 0, 255, 0}, _
        {0, 0, 0, 255}, _
        {128, 0, 0, 0}, _
        {0, 128, 0, 0}, _
        {0, 0, 128, 0}, _
        {0, 0, 0, 128}, _
        {0, 0, 0, 0}}

    Private PaternPart2(,) As Integer = New Integer(,) _
    {
        {255, 255}, _
        {128, 128}, _
        {255, 0}, _
        {0, 255}, _
        {128, 0}, _
        {0, 128}, _
        {0, 0}}

    ''' <summary>
    ''' Used for one part per channel when the slider range is not 0..1. PaternPart1ONOFF replaces
    ''' it when the slider maximum is 1, so the pattern button then toggles between 1 and 0.
    ''' </summary>
    Private PaternPart1(,) As Integer = New Integer(,) _
    {
        {255}, _
        {128}, _
        {0}}
    ' チャンネル全体の常時ONOFF用
    Private PaternPart1ONOFF(,) As Integer = New Integer(,) _
    {
        {1}, _
        {0}}

    Private PaternLight As Integer(,)

#End Region

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Must be called before DataLoad, because every data access in this control goes through the
    ''' stored parentForm. Captions come from parentForm.GetText, so their language follows the
    ''' host.
    ''' </summary>
    Public Sub InitControl(ByRef parentForm As ProcItemForm.ProcItemForm)
        Me.parentForm = parentForm

        Me.BackColor = Color.FromArgb(230, 230, 225)

        ' 照明調整
        Me.grpLightSetting.TitleText = parentForm.GetText("LightingSet")
        ' 部位No.
        Me.lblPartsTitle.Text = parentForm.GetText("Part") + " : "
        ' パターン選択
        Me.btnSelectPattern.Text = parentForm.GetText("PatSelect")
        ' 部位No, 調整
        With Me.lstLightSetting
            ' Column order matters: SubItems(0) holds the channel, SubItems(1) the row index and
            ' SubItems(2) the gain value that the other methods read.
            .Columns.Add(parentForm.GetText("Channel"), 50, HorizontalAlignment.Center)
            .Columns.Add(parentForm.GetText("Part"), 50, HorizontalAlignment.Center)
            .Columns.Add(parentForm.GetText("Adjustment"), 58, HorizontalAlignment.Center)
        End With
        ' 常時点灯する
        Me.chbAlwaysLight.Text = parentForm.GetText("AlwaysLight")
        ' 調光モード
        Me.lblGainMode.Text = parentForm.GetText("GainModeLabel")
        Me.sldPartsValue.Title = "  " + parentForm.GetText("Adjustment") + " : "
        ' The GainMode text is a semicolon-separated list. The position of each entry in the combo
        ' is the mode number stored per part, and LoadGainMode resets any stored mode that is not
        ' below the item count to 0.
        Dim gainModeList() As String = Split(parentForm.GetText("GainMode"), ";")
        Me.lblNotConnected.Text = parentForm.GetText("NotConectLight")

        For Each gainModeName As String In gainModeList
            Me.cmbGainMode.Items.Add(gainModeName)
        Next
        Me.cmbGainMode.SelectedIndex = 0
        Me.cmbGainMode.DropDownStyle = ComboBoxStyle.DropDownList
    End Sub

    ''' <summary>
    ''' Binds controls to keys suffixed with the camera number, or with no suffix when hdrFlg is
    ''' set, and reads descriptor strings whose keys start with an underscore. In each of the
    ''' _lightEnabledChannel, _lightGain, _alwaysLight and _lightGainMode descriptors, a field 3
    ''' other than "0" enables the feature, and _lightGain fields 1 and 2 give the slider range. A
    ''' missing _light descriptor or a part count of "0" shows only the not-connected label.
    ''' </summary>
    Public Sub DataLoad(ByVal cameraNo As Integer, Optional ByVal hdrFlg As Boolean = False)
        If hdrFlg Then
            strCameraNo = ""
        Else
            strCameraNo = cameraNo.ToString
        End If
        ' プロクラスのバインドをストリング番号に変更
        iSelectPattern = -1
        Dim iSelectType As Integer = 0
        Dim infoString As String
        Dim infoStringArray As String()

        chbLEDLightSet.DataIdent = "lightEnabledChannel" & strCameraNo
        chbAlwaysLight.DataIdent = "alwaysLight" & strCameraNo
        cmbGainMode.DataIdent = "lightGainMode" & strCameraNo
        btnSelectPattern.DataIdent = "lightGainpattern" & strCameraNo
        sldPartsValue.DataIdent = "lightGain" & strCameraNo
        infoString = parentForm.UnitDataS("_light" & strCameraNo)
        If infoString <> "" Then
            infoStringArray = infoString.Split(",".ToCharArray)
            If infoStringArray(1) <> "0" Then
                Me.picImage.Visible = True
                Me.lstLightSetting.Visible = True
                Me.btnSelectPattern.Visible = True
                Me.lblNotConnected.Visible = False
                Me.gpnAdjSet.Visible = True
                ' 照明種類画像は反映の速さに関わらずロード
                Try
                    ' The inner Try swallows the failure when picImage has no image yet, so the
                    ' bitmap load below still runs.
                    Try
                        Me.picImage.Image.Dispose()
                    Catch ex As Exception
                    End Try
                    ' The bitmap file is named after the light type in the core path. If it cannot
                    ' be loaded, the picture is cleared instead of aborting the load.
                    Me.picImage.Image = New Bitmap(FZ_FormBase.FZ_FormBase.GetCoreRAPath() & infoStringArray(0) & ".bmp")
                Catch ex As Exception
                    Me.picImage.Image = Nothing
                End Try
                lightTypeName = infoStringArray(0)
                part = infoStringArray(1)
                chNum = infoStringArray(2)
                partOfCh = infoStringArray(3)

                ' Detached so that setting Checked here does not run SaveEnabledChannel and
                ' rewrite the stored mask while loading.
                RemoveHandler chbLEDLightSet.CheckStateChanged, AddressOf chbLEDLightSet_CheckStateChanged
                infoString = parentForm.UnitDataS("_lightEnabledChannel" & strCameraNo)
                If infoString <> "" Then
                    infoStringArray = infoString.Split(",".ToCharArray)
                    If infoStringArray(3) <> "0" Then
                        ' Enabled must be set before LoadEnabledChannel runs, because that
                        ' function returns True without reading storage while the checkbox is
                        ' disabled.
                        Me.chbLEDLightSet.Enabled = True
                        Me.chbLEDLightSet.Checked = LoadEnabledChannel(0)
                        lightEnabledChannelMax = CInt(infoStringArray(2))
                    Else
                        ' With the feature unavailable, the checkbox stays checked and disabled.
                        ' LoadEnabledChannel then reports every channel as enabled, so every row
                        ' is drawn white.
                        Me.chbLEDLightSet.Checked = True
                        Me.chbLEDLightSet.Enabled = False
                    End If
                Else
                    Me.chbLEDLightSet.Checked = True
                    Me.chbLEDLightSet.Enabled = False
                End If
                AddHandler chbLEDLightSet.CheckStateChanged, AddressOf chbLEDLightSet_CheckStateChanged

                ' 上位アプリのデータロード

                Dim strLightSetting As String = ""
                infoString = parentForm.UnitDataS("_lightGain" & strCameraNo)
                If infoString <> "" Then
                    infoStringArray = infoString.Split(",".ToCharArray)
                    If infoStringArray(3) <> "0" Then
                        Me.btnSelectPattern.Enabled = True
                        Me.lstLightSetting.Enabled = True
                        Me.sldPartsValue.Enabled = True
                        ' MIN、MAX値
                        Me.sldPartsValue.MinValue = CInt(infoStringArray(1))
                        Me.sldPartsValue.MaxValue = CInt(infoStringArray(2))
                        ' strLightSetting stays empty when gain adjustment is unavailable.
                        ' UpdateList then fails on its first Substring, swallows the exception and
                        ' leaves the list empty, which makes the list-driven handlers return
                        ' early.
                        strLightSetting = parentForm.UnitDataS("lightGain" & strCameraNo.ToString)
                        lstLightSetting.Columns(2).Width = -2
                    Else
                        Me.btnSelectPattern.Enabled = False
                        Me.lstLightSetting.Enabled = False
                        Me.sldPartsValue.Enabled = False
                    End If
                Else
                    Me.btnSelectPattern.Enabled = False
                    Me.lstLightSetting.Enabled = False
                    Me.sldPartsValue.Enabled = False
                End If
                ' Runs after the enable checkbox is settled, so row colours follow the stored
                ' mask. It also writes the clamped gains back through SaveLightGain.
                UpdateList(strLightSetting, chNum, partOfCh)

                infoString = parentForm.UnitDataS("_alwaysLight" & strCameraNo)
                If infoString <> "" Then
                    infoStringArray = infoString.Split(",".ToCharArray)
                    If infoStringArray(3) <> "0" Then
                        Me.chbAlwaysLight.Enabled = True
                        RemoveHandler chbAlwaysLight.CheckStateChanged, AddressOf chbAlwaysLight_CheckStateChanged
                        ' The handler is detached so that reading the stored value does not write
                        ' it straight back.
                        Me.chbAlwaysLight.Checked = IsAlwaysLight
                        AddHandler chbAlwaysLight.CheckStateChanged, AddressOf chbAlwaysLight_CheckStateChanged
                    Else
                        Me.chbAlwaysLight.Enabled = False
                    End If
                Else
                    Me.chbAlwaysLight.Enabled = False
                End If

                infoString = parentForm.UnitDataS("_lightGainMode" & strCameraNo)
                If infoString <> "" Then
                    infoStringArray = infoString.Split(",".ToCharArray)
                    If infoStringArray(3) <> "0" Then
                        Me.cmbGainMode.Enabled = True
                        ' gainMode must be filled before the combo shows the mode of row 0, which
                        ' UpdateList has selected.
                        LoadGainMode()
                        RemoveHandler cmbGainMode.SelectedIndexChanged, AddressOf cmbGainMode_SelectedIndexChanged
                        cmbGainMode.SelectedIndex = gainMode(0)
                        AddHandler cmbGainMode.SelectedIndexChanged, AddressOf cmbGainMode_SelectedIndexChanged
                    Else
                        Me.cmbGainMode.Enabled = False
                    End If
                Else
                    Me.cmbGainMode.Enabled = False
                End If
            Else
                Me.picImage.Visible = False
                Me.lstLightSetting.Visible = False
                Me.btnSelectPattern.Visible = False
                Me.lblNotConnected.Visible = True
                Me.gpnAdjSet.Visible = False
            End If
        Else
            Me.picImage.Visible = False
            Me.lstLightSetting.Visible = False
            Me.btnSelectPattern.Visible = False
            Me.lblNotConnected.Visible = True
            Me.gpnAdjSet.Visible = False
        End If
        ' Set only at the end, so the guarded handlers ignore events raised while the controls are
        ' filled. It is not reset here, so a later DataLoad runs with it already True.
        bInit = True
    End Sub

    ''' <summary>
    ''' Formats a gain as uppercase hex padded to two digits: 5 gives "05" and 128 gives "80". Only
    ''' 0 to 255 yield exactly the two characters that UpdateList reads back.
    ''' </summary>
    Protected Function HexStr(ByVal val As Integer) As String
        Dim hexText As String = Hex(val)
        If Len(hexText) = 1 Then
            hexText = "0" & hexText
        End If
        Return hexText
    End Function

#Region "調整対象部位の選択"
    ''' <summary>
    ''' Syncs the adjustment panel to the clicked row: the title with its channel, the part label,
    ''' the slider value, the enable checkbox and the gain mode. A missing FocusedItem throws and is
    ''' swallowed, leaving the panel as it was.
    ''' </summary>
    Private Sub lstLightSetting_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstLightSetting.SelectedIndexChanged
        If (Me.lstLightSetting.Items.Count = 0) Or (bInit = False) Then Exit Sub
        Try
            Dim selectItem As Integer = Me.lstLightSetting.FocusedItem.Index
            Dim selectCh As Integer = Me.lstLightSetting.Items(selectItem).SubItems(0).Text
            If iSelectPart = selectItem Then Exit Sub '同じ項目をクリックした場合は以降の処理は無し
            iSelectPart = selectItem
            Me.gpnAdjSet.TitleText = "CH " & Me.lstLightSetting.Items(selectItem).SubItems(0).Text & "  ,"
            If chbLEDLightSet.Enabled = True Then
                ' The checkbox handler stays attached here. If the loaded state differs from the
                ' current one, chbLEDLightSet_CheckStateChanged runs and saves that same loaded
                ' state for this channel.
                Me.chbLEDLightSet.Checked = LoadEnabledChannel(selectCh)
            End If
            Me.lblPartsNo.Text = Me.lstLightSetting.Items(selectItem).SubItems(1).Text
            Me.sldPartsValue.Measurement = Val(Me.lstLightSetting.Items(selectItem).SubItems(2).Text)
            If (cmbGainMode.Enabled = True) Then
                ' Only rows 0 to 7 have a slot in gainMode. For other rows the combo keeps
                ' whatever it showed.
                If selectItem < 8 Then
                    RemoveHandler cmbGainMode.SelectedIndexChanged, AddressOf cmbGainMode_SelectedIndexChanged
                    cmbGainMode.SelectedIndex = gainMode(selectItem)
                    AddHandler cmbGainMode.SelectedIndexChanged, AddressOf cmbGainMode_SelectedIndexChanged
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region


#Region "パターン選択"
    ''' <summary>
    ''' Steps iSelectPattern to the next row of the table that matches partOfCh, wrapping to 0 after
    ''' the last row. DataLoad resets it to -1, so the first click applies row 0, the all-full
    ''' pattern. For example, with partOfCh 4 the table has 23 rows, so pattern 22 is followed by 0.
    ''' A partOfCh without a table makes the button do nothing.
    ''' </summary>
    Private Sub btnSelectPattern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectPattern.Click
        If bInit = False Then Exit Sub
        Dim iPaternNum As Integer = 0

        Select Case partOfCh
            Case 1
                If Me.sldPartsValue.MaxValue = 1 Then
                    iPaternNum = PaternPart1ONOFF.GetLength(0)
                Else
                    iPaternNum = PaternPart1.GetLength(0)
                End If
            Case 2
                iPaternNum = PaternPart2.GetLength(0)
            Case 4
                iPaternNum = PaternPart4.GetLength(0)
            Case 8
                iPaternNum = PaternPart8.GetLength(0)
            Case Else
                Exit Sub
        End Select
        If iSelectPattern >= (iPaternNum - 1) Then
            iSelectPattern = 0
        Else
            iSelectPattern += 1
        End If
        selectPatternChange()
    End Sub

    ''' <summary>
    ''' Writes the chosen pattern row into the adjustment column of each channel, then saves it.
    ''' With chNum 2, partOfCh 4 and pattern {255,255,0,0}, rows 0 to 7 become 255, 255, 0, 0, 255,
    ''' 255, 0, 0. With one part per channel, row ch gets the single value.
    ''' </summary>
    Private Sub selectPatternChange()

        Dim ch As Integer
        Dim v2 As Integer
        Dim v4 As Integer
        Dim v8 As Integer

        With Me.lstLightSetting
            Select Case partOfCh
                Case 1
                    For ch = 0 To chNum - 1
                        If Me.sldPartsValue.MaxValue = 1 Then
                            .Items(ch).SubItems(2).Text = PaternPart1ONOFF(iSelectPattern, 0).ToString
                        Else
                            .Items(ch).SubItems(2).Text = PaternPart1(iSelectPattern, 0).ToString
                        End If
                    Next
                Case 2
                    For ch = 0 To chNum - 1
                        For v2 = 0 To partOfCh - 1
                            .Items(v2 + ch * partOfCh).SubItems(2).Text = PaternPart2(iSelectPattern, v2).ToString
                        Next
                    Next
                Case 4
                    For ch = 0 To chNum - 1
                        For v4 = 0 To partOfCh - 1
                            .Items(v4 + ch * partOfCh).SubItems(2).Text = PaternPart4(iSelectPattern, v4).ToString
                        Next
                    Next
                Case 8
                    For ch = 0 To chNum - 1
                        For v8 = 0 To partOfCh - 1
                            .Items(v8 + ch * partOfCh).SubItems(2).Text = PaternPart8(iSelectPattern, v8).ToString
                        Next
                    Next
            End Select
        End With
        ' Saved before the focus step, so the new gains are stored even if the focus refresh below
        ' throws.
        SaveLightGain()
        Try
            Me.lstLightSetting.Focus()
            ' After refocusing, the part label shows the focused row index and the slider takes
            ' that row's new value.
            Me.lblPartsNo.Text = Me.lstLightSetting.FocusedItem.Index
            Me.sldPartsValue.Measurement = Val(Me.lstLightSetting.Items(Me.lstLightSetting.FocusedItem.Index).SubItems(2).Text)
        Catch ex As Exception
            ' タブ移動時の最初の処理
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Copies the slider value into the focused row and saves all gains. Focus is called first so
    ''' that FocusedItem refers to the row the user chose; with no focused row the code throws into
    ''' the empty Catch.
    ''' </summary>
    Private Sub sldPartsValue_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sldPartsValue.ValueChanged
        Dim index As Integer
        If Me.lstLightSetting.Items.Count = 0 Or bInit = False Then Exit Sub
        Try
            Me.lstLightSetting.Focus()
            index = Me.lstLightSetting.FocusedItem.Index
            Me.lstLightSetting.Items(index).SubItems(2).Text = sldPartsValue.Measurement.ToString
            SaveLightGain()
        Catch ex As Exception
            ' タブ移動時の最初の処理
        End Try

    End Sub

    ''' <summary>
    ''' Saves the checkbox state for the channel of the focused row, or of row 0 when the list
    ''' cannot take focus. It then reads that state back and recolours every row.
    ''' </summary>
    Private Sub chbLEDLightSet_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbLEDLightSet.CheckStateChanged
        Dim selectItem As Integer = 0
        Me.lstLightSetting.Focus()
        If Me.lstLightSetting.Focused AndAlso Me.lstLightSetting.Items.Count > 0 Then
            selectItem = Me.lstLightSetting.FocusedItem.Index
        End If
        Dim selectCh As Integer = 0
        If Me.lstLightSetting.Items.Count > 0 Then
            selectCh = Me.lstLightSetting.Items(selectItem).SubItems(0).Text
        End If
        Dim partsNo As Integer = selectCh * partOfCh
        Dim itemColor As Color

        SaveEnabledChannel(selectCh, chbLEDLightSet.Checked)

        ' 再設定（値の重複選択処理などを見直す）
        RemoveHandler chbLEDLightSet.CheckStateChanged, AddressOf chbLEDLightSet_CheckStateChanged
        ' Reading back matters because the stored mask may not be what was asked for. For
        ' FZ-LTA200, clearing the last enabled channel stores lightEnabledChannelMax instead of 0,
        ' and LoadEnabledChannel then reports this channel's bit from that value.
        chbLEDLightSet.Checked = LoadEnabledChannel(selectCh)
        AddHandler chbLEDLightSet.CheckStateChanged, AddressOf chbLEDLightSet_CheckStateChanged

        If Me.lstLightSetting.Items.Count = 0 Then Exit Sub
        ' リスト表示を更新する(LVに表示順があるため)
        For ch As Integer = 0 To chNum - 1
            ' Every channel is recoloured, not only the changed one, because one save can change
            ' how LoadEnabledChannel reads all channels; for FZ-LTA200 a mask of 0 means all on.
            ' Enabled rows are white and disabled rows light gray.
            If LoadEnabledChannel(ch) Then
                itemColor = Color.White
            Else
                itemColor = Color.LightGray
            End If
            ' 部位指定
            For part As Integer = 0 To partOfCh - 1
                Me.lstLightSetting.Items(part + ch * partOfCh).BackColor = itemColor
            Next
        Next
    End Sub

#Region "選択部位を更新"

    ''' <summary>
    ''' Rebuilds the list from a hex string with two characters per row, where the row index is part
    ''' + ch * maxPartsNum. For example, "FF80..." with one channel of two parts gives row 0 = 255
    ''' and row 1 = 128, each clamped to the slider range. Any exception, such as a string that is
    ''' too short, invalid hex or zero rows, stops the build where it is and is swallowed.
    ''' </summary>
    Private Sub UpdateList(ByVal listString As String, ByVal maxChNum As Integer, ByVal maxPartsNum As Integer)
        Dim ch, part As Integer
        Dim listItem1 As System.Windows.Forms.ListViewItem
        Dim value As Integer
        Dim itemColor As Color
        Try
            With Me.lstLightSetting
                .Items.Clear()
                For ch = 0 To maxChNum - 1
                    For part = 0 To maxPartsNum - 1
                        ' 部位指定
                        value = Convert.ToInt32(listString.Substring((part + ch * maxPartsNum) * 2, 2), 16)
                        ' MIN、MAX値でカット                
                        If value < Me.sldPartsValue.MinValue Then value = Me.sldPartsValue.MinValue
                        If value > Me.sldPartsValue.MaxValue Then value = Me.sldPartsValue.MaxValue

                        ' A new ListViewItem starts with one empty subitem, so the two Adds make
                        ' the row index SubItems(1) and the value SubItems(2). SubItems(0) is
                        ' filled with the channel number just after.
                        listItem1 = New ListViewItem
                        listItem1.SubItems.Add((part + ch * maxPartsNum).ToString)
                        listItem1.SubItems.Add(value.ToString)
                        .Items.Add(listItem1)

                        .Items(part + ch * maxPartsNum).SubItems(0).Text = ch
                        'チャンネル有効無効による背景色の変更
                        If LoadEnabledChannel(ch) Then
                            itemColor = Color.White
                        Else
                            itemColor = Color.LightGray
                        End If
                        .Items(part + ch * maxPartsNum).BackColor = itemColor
                    Next
                Next
                ' Row 0 is selected and focused so that the handlers using FocusedItem have a row,
                ' and the panel is synced with it.
                .Items(0).Focused = True
                .Items(0).Selected = True
                .Focus()
                Me.lblPartsNo.Text = "0"
                Me.gpnAdjSet.TitleText = "CH " & Me.lstLightSetting.Items(0).SubItems(0).Text & "  ,"
                Me.sldPartsValue.Measurement = Val(.Items(0).SubItems(2).Text)
                ' Writing back stores the clamped values, so loading alone can change the saved
                ' gain string and lightMgWave.
                SaveLightGain()
                lstLightSetting.Items(0).Selected = True

            End With
        Catch ex As Exception
            ' タブ移動時の最初の処理
        End Try

    End Sub

    ''' <summary>
    ''' Serialises the adjustment column as 64 two-character hex pairs (128 characters) and pads
    ''' rows past the part count with "00". For example, chNum 2 and partOfCh 4 give 8 real pairs
    ''' followed by 56 "00". Because every table is exactly partOfCh wide, each Case equals partOfCh
    ''' * chNum. Row 0's value is also stored as a number under lightMgWave.
    ''' </summary>
    Private Sub SaveLightGain()
        Dim v As Integer
        Dim partsNum As Integer = 0
        Dim strValue As String
        Select Case partOfCh
            Case 1
                partsNum = PaternPart1.GetLength(1) * chNum
            Case 2
                partsNum = PaternPart2.GetLength(1) * chNum
            Case 4
                partsNum = PaternPart4.GetLength(1) * chNum
            Case 8
                partsNum = PaternPart8.GetLength(1) * chNum
            Case Else
                partsNum = partOfCh * chNum
        End Select

        strValue = ""
        ' Only the first 64 rows fit; any rows beyond that are not saved.
        For v = 0 To 63
            If v < partsNum Then
                strValue = strValue & HexStr(Me.lstLightSetting.Items(v).SubItems(2).Text)
            Else
                strValue = strValue & "00"
            End If
        Next

        parentForm.UnitDataN("lightMgWave" & strCameraNo) = Val(Me.lstLightSetting.Items(0).SubItems(2).Text)
        parentForm.UnitDataS("lightGain" & strCameraNo) = strValue
    End Sub

#End Region

#Region "調光モード制御"
    ''' <summary>
    ''' Stores the chosen mode for the focused row when it is one of the first eight, then saves
    ''' both the packed modes and the gains.
    ''' </summary>
    Private Sub cmbGainMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGainMode.SelectedIndexChanged
        Dim selectItem As Integer
        If Me.lstLightSetting.Items.Count = 0 Or bInit = False Then Exit Sub
        Try
            Me.lstLightSetting.Focus()
            selectItem = Me.lstLightSetting.FocusedItem.Index
            If (selectItem < 8) Then
                gainMode(selectItem) = cmbGainMode.SelectedIndex
            End If
            SaveGainMode()
            SaveLightGain()
        Catch ex As Exception
            ' タブ移動時の最初の処理
        End Try
    End Sub

    ''' <summary>
    ''' Packs one mode per part into four bits each, with part i at bits 4i to 4i+3, and only for i
    ''' below part. For example, modes {1, 2, ...} with part 2 give 1 Or (2 &lt;&lt; 4) = &amp;H21 =
    ''' 33.
    ''' </summary>
    Private Sub SaveGainMode()
        Dim modes As UInteger = 0
        For i As Integer = 0 To 7
            If i < part Then
                modes = modes Or (CUInt(gainMode(i)) << (i * 4))
            End If
        Next
        parentForm.UnitDataN("lightGainMode" & strCameraNo) = modes
    End Sub

    ''' <summary>
    ''' Unpacks the four-bit field of each of the eight slots from the stored value; &amp;H21 gives
    ''' mode 1 for slot 0 and mode 2 for slot 1. A mode that is not below the combo item count
    ''' becomes 0, so SelectedIndex can always take it.
    ''' </summary>
    Private Sub LoadGainMode()
        Dim oneMode As UInteger
        Dim ind As Integer
        Dim mask As UInteger
        Dim modes As UInteger = parentForm.UnitDataN("lightGainMode" & strCameraNo)
        mask = &HF
        For ind = 0 To 7
            oneMode = (modes And (mask << (ind * 4))) >> (ind * 4)
            If oneMode = 0 Then
                gainMode(ind) = 0
            Else
                gainMode(ind) = oneMode
                If gainMode(ind) >= cmbGainMode.Items.Count Then
                    gainMode(ind) = 0
                End If
            End If
        Next
    End Sub
#End Region

#Region "常時点灯制御"
    ''' <summary>
    ''' Stored as 1 or 0. Any stored value other than 1 reads as False.
    ''' </summary>
    Private Property IsAlwaysLight() As Boolean
        Get
            Dim r As Integer = parentForm.UnitDataN("alwaysLight" & strCameraNo)
            If r = 1 Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim d As Integer
            If value Then
                d = 1
            Else
                d = 0
            End If
            parentForm.UnitDataN("alwaysLight" & strCameraNo) = d
        End Set
    End Property

    Private Sub chbAlwaysLight_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbAlwaysLight.CheckStateChanged
        Me.IsAlwaysLight = Me.chbAlwaysLight.Checked
    End Sub
#End Region

#Region "有効照明制御"

    ''' <summary>
    ''' Updates channel ch in the stored enabled mask through Common.SetBit. For FZ-LTA200 a stored
    ''' 0 means all channels on, so it is replaced by lightEnabledChannelMax before the change, and
    ''' a result of 0 is also stored as lightEnabledChannelMax. Unchecking the last enabled channel
    ''' therefore stores lightEnabledChannelMax, not an empty mask.
    ''' </summary>
    Private Sub SaveEnabledChannel(ByVal ch As Integer, ByVal setData As Boolean)
        Dim old As Integer
        Dim value As String = ""
        old = parentForm.UnitDataN("lightEnabledChannel" & strCameraNo)
        If lightTypeName = FZLTA200_TYPE_NAME Then
            ' FZLTA200の仕様
            ' 選択データはビットセットすること
            ' 不選択（有効部位8）の場合は全点灯する為、0をセットすること
            ' ビットON個数が８になった場合、0を選択個数とすること
            If old = 0 Then
                old = lightEnabledChannelMax
            End If
            old = Common.SetBit(old, ch, setData)
            If old = 0 Then
                old = lightEnabledChannelMax
            End If
        Else
            old = Common.SetBit(old, ch, setData)
        End If
        parentForm.UnitDataN("lightEnabledChannel" & strCameraNo) = old
    End Sub

    ''' <summary>
    ''' Returns True for every channel while the checkbox is disabled, so the list shows all
    ''' channels enabled when the feature is unavailable. Otherwise it reads channel ch of the
    ''' stored mask through Common.GetBit, except that an FZ-LTA200 mask of 0 counts as all enabled.
    ''' </summary>
    Private Function LoadEnabledChannel(ByVal ch As Integer) As Boolean
        Dim value As Integer = 0
        Dim result As Boolean = False
        If chbLEDLightSet.Enabled Then
            value = CInt(parentForm.UnitDataN("lightEnabledChannel" & strCameraNo))
        Else
            Return True
        End If

        loading = True

        If lightTypeName = FZLTA200_TYPE_NAME Then
            ' FZLTA200の仕様
            ' ビットON個数が０の場合は、選択数が８なので、すべて選択状態（ONの）とする。
            If value = 0 Then
                result = True
            Else
                result = Common.GetBit(value, ch)
            End If
        Else
            result = Common.GetBit(value, ch)
        End If

        loading = False

        Return result
    End Function
#End Region

End Class
