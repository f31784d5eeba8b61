' Shows and stores one analog camera's capture settings on a settings panel hosted by a
' ProcItemForm, with each value kept in the parent's UnitDataN store under a key ending in the
' camera number. InitControl must run first, because it stores the parent form that every later
' step reads. DataLoad then picks a layout from the camera kind and fills the shutter,
' partial-line and partial-range controls. Only after that does it set bInit. Until then, every
' change handler returns at once, so the values written while loading are not written back a
' second time. The strobe labels show converted values computed by CalcDelay and CalcPulsWidth.
Imports FZ_FormBase
Imports ProcItemForm

Public Class CameraSettingControlAnalog

    ''' <summary>
    ''' Values are compared against the integer that GetCameraInfo returns for CameraInfoKind.Kind.
    ''' </summary>
    Enum CameraKind
        F150_S1A = 100
        F160_S1 = 101
        F160_S2 = 102
        NORMAL_SYNC = 103
        DOUBLE_SYNC = 104
        OTHER = 105
    End Enum

    ''' <summary>
    ''' Becomes True only at the end of DataLoad, and each change handler exits while it is False.
    ''' </summary>
    Dim bInit As Boolean = False
    Dim iCameraNo As Integer = 0
    Dim parentForm As ProcItemForm.ProcItemForm = Nothing

    ''' <summary>
    ''' Has 16 rows of {shown text, startY, endY}, used when frameMode is not 1. For example,
    ''' choosing "432" stores startY 26 and endY 457. The column 0 values differ from row to row, so
    ''' a text match in SavePartialLine finds a single row.
    ''' </summary>
    Private partialListFrame(,) As Integer = New Integer(15, 2) {{484, 0, 483}, {432, 26, 457}, {402, 41, 442}, _
                                                                {372, 56, 427}, {342, 71, 412}, {312, 86, 397}, _
                                                                {282, 101, 382}, {252, 116, 367}, {222, 131, 352}, _
                                                                {192, 146, 337}, {162, 161, 322}, {132, 176, 307}, _
                                                                {102, 191, 292}, {72, 206, 277}, {42, 221, 262}, _
                                                                {12, 236, 247}}

    ''' <summary>
    ''' Has 9 rows in the same {shown text, startY, endY} layout, used when frameMode is 1.
    ''' </summary>
    Private partialListField(,) As Integer = New Integer(8, 2) {{484, 0, 483}, {384, 50, 433}, {324, 80, 403}, _
                                                                {264, 110, 373}, {204, 140, 343}, {144, 170, 313}, _
                                                                {84, 200, 283}, {60, 212, 271}, {24, 230, 253}}

    Private Sub cmbShutterSpeedNormal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbShutterSpeedNormal.SelectedIndexChanged
        If bInit = False Then
            Exit Sub
        End If

        ' Substring(2) drops the leading "1/" from each item, so choosing "1/500" stores 500.
        parentForm.UnitDataN("shutterSpeed" & iCameraNo) = Val(cmbShutterSpeedNormal.Text.Substring(2))
    End Sub

    Private Sub rdoFrameField_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFrame.CheckedChanged, rdoField.CheckedChanged
        If bInit = False Then
            Exit Sub
        End If

        ' When the choice moves between the two buttons, both raise CheckedChanged. This test
        ' keeps only the button that became checked, so the list is rebuilt once.
        If (sender.Equals(rdoFrame) And rdoFrame.Checked) Or (sender.Equals(rdoField) And rdoField.Checked) Then
            LoadPartialLine()
        End If
    End Sub

    Private Sub cmbPartialLineNum_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPartialLineNum.SelectedIndexChanged
        If bInit = False Then
            Exit Sub
        End If

        SavePartialLine()
    End Sub

    Private Sub numStepDelay_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numStepDelay.ValueChanged
        If bInit = False Then
            Exit Sub
        End If

        lblStepDelayValue.Text = CalcDelay(numStepDelay.Measurement).ToString("F1")
    End Sub

    Private Sub numPulseWidth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numPulseWidth.ValueChanged
        If bInit = False Then
            Exit Sub
        End If

        lblPulseWidthValue.Text = CalcPulsWidth(numPulseWidth.Measurement).ToString("F1")
    End Sub

    ''' <summary>
    ''' Must run before DataLoad, because DataLoad and the handlers read parentForm.
    ''' </summary>
    Public Sub InitControl(ByRef parentForm As ProcItemForm.ProcItemForm)

        Me.parentForm = parentForm

        Me.BackColor = Color.FromArgb(230, 230, 225)

        grpCameraSetting.TitleText = parentForm.GetText("CameraCondSetting")
        lblShutterSpeedTitle.Text = parentForm.GetText("Shutterspeed")

        grpFrameField.TitleText = parentForm.GetText("FrameField")
        rdoFrame.Text = parentForm.GetText("Frame")
        rdoField.Text = parentForm.GetText("Field")

        grpPartialLine.TitleText = parentForm.GetText("PartialSet")
        lblPartialLineNum.Text = parentForm.GetText("NumerOfLines")

        grpPartialRange.TitleText = parentForm.GetText("PartialSet")
        lblPartialStart.Text = parentForm.GetText("Down")
        lblPartialEnd.Text = parentForm.GetText("Up")

        grpStrobeSetting.TitleText = parentForm.GetText("ElectronicflashSet")
        lblStepDelay.Text = parentForm.GetText("STGOUTdelay")
        lblPulseWidth.Text = parentForm.GetText("STGOUTwidth")
        lblPulsePolarity.Text = parentForm.GetText("STGOUTpolarity")
        rdoPulsePlus.Text = parentForm.GetText("Positive")
        rdoPulseMinus.Text = parentForm.GetText("Negative")

        cmbPartialLineNum.DropDownStyle = ComboBoxStyle.DropDownList
        cmbShutterSpeedNormal.DropDownStyle = ComboBoxStyle.DropDownList

    End Sub

    Public Sub DataLoad(ByVal cameraNo As Integer)

        iCameraNo = cameraNo

        ' NORMAL_SYNC, DOUBLE_SYNC, OTHER and any unlisted kind fall to Case Else. That case hides
        ' the shutter group and shows the slider range in its place. The panel height follows each
        ' layout: 420, 340 or 390.
        Select Case FZ_FormBase.FZ_FormBase.GetCameraInfo(iCameraNo, FZ_FormBase.FZ_FormBase.CameraInfoKind.Kind, -1)

            Case CameraKind.F160_S2

                grpCameraSetting.Visible = True
                grpFrameField.Location = New Point(0, 80)
                grpPartialLine.Visible = True
                grpPartialRange.Visible = False
                grpStrobeSetting.Location = New Point(0, 240)
                Me.Height = 420

            Case CameraKind.F160_S1, CameraKind.F150_S1A

                grpCameraSetting.Visible = True
                grpFrameField.Location = New Point(0, 80)
                grpPartialLine.Visible = False
                grpPartialRange.Visible = False
                grpStrobeSetting.Location = New Point(0, 160)
                Me.Height = 340

            Case Else

                grpCameraSetting.Visible = False
                grpFrameField.Location = New Point(0, 0)
                grpPartialLine.Visible = False
                grpPartialRange.Visible = True
                grpPartialRange.Location = New Point(0, 80)
                grpStrobeSetting.Location = New Point(0, 210)
                Me.Height = 390

        End Select

        ' These loaders run while bInit is still False. Setting SelectedIndex here therefore saves
        ' nothing, so the loaders write their fallback values to UnitDataN themselves.
        LoadCondition()

        cmbShutterSpeedNormal.DataIdent = "shutterSpeed" & iCameraNo
        rdoFrame.DataIdent = "frameMode" & iCameraNo
        rdoField.DataIdent = "frameMode" & iCameraNo

        LoadPartialLine()
        LoadPartialRange()

        numStepDelay.DataIdent = "strobeDelay" & iCameraNo
        ' The delay label is computed from the stored value, while the pulse-width label below
        ' uses the control's Measurement.
        Dim iValueDelay As Double = parentForm.UnitDataN("strobeDelay" & iCameraNo)
        lblStepDelayValue.Text = CalcDelay(iValueDelay).ToString("F1")

        numPulseWidth.DataIdent = "pulseWidth" & iCameraNo
        lblPulseWidthValue.Text = CalcPulsWidth(numPulseWidth.Measurement).ToString("F1")

        rdoPulsePlus.DataIdent = "pulsePolarity" & iCameraNo
        rdoPulseMinus.DataIdent = "pulsePolarity" & iCameraNo

        bInit = True
    End Sub

    ''' <summary>
    ''' Runs only for F150_S1A, F160_S1 and F160_S2. For any other kind the shutter combo is left
    ''' unfilled, which matches the hidden group in DataLoad.
    ''' </summary>
    Private Sub LoadCondition()

        If FZ_FormBase.FZ_FormBase.GetCameraInfo(iCameraNo, FZ_FormBase.FZ_FormBase.CameraInfoKind.Kind, -1) <> CameraKind.F150_S1A And _
           FZ_FormBase.FZ_FormBase.GetCameraInfo(iCameraNo, FZ_FormBase.FZ_FormBase.CameraInfoKind.Kind, -1) <> CameraKind.F160_S1 And _
           FZ_FormBase.FZ_FormBase.GetCameraInfo(iCameraNo, FZ_FormBase.FZ_FormBase.CameraInfoKind.Kind, -1) <> CameraKind.F160_S2 Then

            Exit Sub

        End If

        With cmbShutterSpeedNormal

            .Items.Clear()
            .BeginUpdate()

            Select Case FZ_FormBase.FZ_FormBase.GetCameraInfo(iCameraNo, FZ_FormBase.FZ_FormBase.CameraInfoKind.Kind, -1)

                Case CameraKind.F150_S1A

                    .Items.Add("1/100")
                    .Items.Add("1/500")
                    .Items.Add("1/2000")
                    .Items.Add("1/10000")

                Case CameraKind.F160_S1, CameraKind.F160_S2

                    .Items.Add("1/120")
                    .Items.Add("1/200")
                    .Items.Add("1/500")
                    .Items.Add("1/1000")
                    .Items.Add("1/2000")
                    .Items.Add("1/4000")
                    .Items.Add("1/8000")
                    .Items.Add("1/20000")

            End Select

            .EndUpdate()

        End With

        Dim dblSpeed As Double = parentForm.UnitDataN("shutterSpeed" & iCameraNo)

        '自動判定
        Dim iIndex As Integer = -1
        ' Keeps the first item whose number equals the stored speed, so a stored 2000 selects
        ' "1/2000".
        For i As Integer = 0 To cmbShutterSpeedNormal.Items.Count - 1
            If (Val(cmbShutterSpeedNormal.Items(i).ToString.Substring(2)) = dblSpeed) Then
                iIndex = i
                Exit For
            End If
        Next

        ' When the stored speed is not in this camera's list, the first item is selected and its
        ' speed is written back. For example, a stored 120 on an F150_S1A becomes 100.
        If iIndex = -1 Then
            cmbShutterSpeedNormal.SelectedIndex = 0
            parentForm.UnitDataN("shutterSpeed" & iCameraNo) = Val(cmbShutterSpeedNormal.Items(0).ToString.Substring(2))
        Else
            cmbShutterSpeedNormal.SelectedIndex = iIndex
        End If

    End Sub

    ''' <summary>
    ''' Runs only for kinds outside the three fixed-list kinds, which are the kinds whose layout
    ''' shows grpPartialRange.
    ''' </summary>
    Private Sub LoadPartialRange()

        If FZ_FormBase.FZ_FormBase.GetCameraInfo(iCameraNo, FZ_FormBase.FZ_FormBase.CameraInfoKind.Kind, -1) = CameraKind.F150_S1A Or _
           FZ_FormBase.FZ_FormBase.GetCameraInfo(iCameraNo, FZ_FormBase.FZ_FormBase.CameraInfoKind.Kind, -1) = CameraKind.F160_S1 Or _
           FZ_FormBase.FZ_FormBase.GetCameraInfo(iCameraNo, FZ_FormBase.FZ_FormBase.CameraInfoKind.Kind, -1) = CameraKind.F160_S2 Then

            Exit Sub

        End If

        ' Despite the variable name, this holds the ChipHeight value. A height of 480 gives a
        ' slider range of 0 to 479, and a height of 0 or less pins MaxValue to 0.
        Dim iCamWidth As Integer = FZ_FormBase.FZ_FormBase.GetCameraInfo(iCameraNo, FZ_FormBase.FZ_FormBase.CameraInfoKind.ChipHeight, -1)

        With limsldPartial
            .MinValue = 0
            If (iCamWidth > 0) Then
                .MaxValue = iCamWidth - 1
            Else
                .MaxValue = 0
            End If

            .DataIdentLow = "startY" & iCameraNo
            .DataIdentUpp = "endY" & iCameraNo
        End With

    End Sub

    ''' <summary>
    ''' Applies only to F160_S2. It rebuilds the line-count list for the current frame mode and
    ''' selects the row matching the stored startY and endY. When bInit is True, setting
    ''' SelectedIndex raises the combo handler, which calls SavePartialLine.
    ''' </summary>
    Private Sub LoadPartialLine()

        If FZ_FormBase.FZ_FormBase.GetCameraInfo(iCameraNo, FZ_FormBase.FZ_FormBase.CameraInfoKind.Kind, -1) <> CameraKind.F160_S2 Then
            Exit Sub
        End If

        Dim arrList(,) As Integer

        If parentForm.UnitDataN("frameMode" & iCameraNo) = 1 Then
            arrList = partialListField
        Else
            arrList = partialListFrame
        End If

        Dim iDataS As Integer = parentForm.UnitDataN("startY" & iCameraNo)
        Dim iDataE As Integer = parentForm.UnitDataN("endY" & iCameraNo)
        Dim iIndex As Integer = -1

        With cmbPartialLineNum

            .Items.Clear()
            .BeginUpdate()

            For i As Integer = 0 To arrList.GetLength(0) - 1

                .Items.Add(arrList(i, 0).ToString)
                ' There is no Exit For here, so if more than one row matched, the last match would
                ' win.
                If arrList(i, 1) = iDataS And arrList(i, 2) = iDataE Then iIndex = i

            Next

            .EndUpdate()

        End With

        ' When no row matches, for example after switching to field mode with frame values stored,
        ' row 0 is selected and its startY 0 and endY 483 are saved.
        If iIndex = -1 Then
            cmbPartialLineNum.SelectedIndex = 0
            parentForm.UnitDataN("startY" & iCameraNo) = arrList(0, 1)
            parentForm.UnitDataN("endY" & iCameraNo) = arrList(0, 2)
        Else
            cmbPartialLineNum.SelectedIndex = iIndex
        End If

    End Sub

    ''' <summary>
    ''' Maps the combo text back to its table row by comparing it with the column 0 text. When no
    ''' row matches, the stored values are left as they were.
    ''' </summary>
    Public Sub SavePartialLine()

        If FZ_FormBase.FZ_FormBase.GetCameraInfo(iCameraNo, FZ_FormBase.FZ_FormBase.CameraInfoKind.Kind, -1) <> CameraKind.F160_S2 Then
            Exit Sub
        End If

        Dim arrList(,) As Integer

        ' The same frameMode test as in LoadPartialLine chooses the table, so the text is looked
        ' up in the list that was used to fill the combo.
        If parentForm.UnitDataN("frameMode" & iCameraNo) = 1 Then
            arrList = partialListField
        Else
            arrList = partialListFrame
        End If

        Dim iTextRange As String = cmbPartialLineNum.Text

        For i As Integer = 0 To arrList.GetLength(0) - 1
            If arrList(i, 0).ToString = iTextRange Then
                parentForm.UnitDataN("startY" & iCameraNo) = arrList(i, 1)
                parentForm.UnitDataN("endY" & iCameraNo) = arrList(i, 2)
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' The default is 63.6, and F160_S1, F160_S2 and DOUBLE_SYNC use 31.8. Both conversion
    ''' functions below share this factor.
    ''' </summary>
    Private Function GetCoefficient() As Double
        Dim dCoefficient As Double = 63.6

        Select Case FZ_FormBase.FZ_FormBase.GetCameraInfo(iCameraNo, FZ_FormBase.FZ_FormBase.CameraInfoKind.Kind, -1)
            Case CameraKind.F160_S1, CameraKind.F160_S2, CameraKind.DOUBLE_SYNC
                dCoefficient = 31.8
        End Select

        Return dCoefficient
    End Function

    Private Function CalcDelay(ByVal value As Double) As Double
        ' For example, a value of 2 on an F160_S1 gives 2 × 31.8 + 90 = 153.6, which the handler
        ' shows as "153.6".
        Return value * GetCoefficient() + 90
    End Function

    Private Function CalcPulsWidth(ByVal value As Double) As Double
        ' Unlike the delay, no offset is added, so a value of 2 on an OTHER camera gives 127.2.
        Return value * GetCoefficient()
    End Function

End Class
