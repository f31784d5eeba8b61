' Loads one dialog's stored settings from Serializer (element "Dialog_" plus the id) into the
' property controls, and rebuilds the scene, unit and figure lists that the settings point at.
' DisplayDialogProperty reads the entries, then writes back the unit, figure and per-type
' data-number entries as the controls now hold them, and saves everything to a temp file. It calls
' CreateDisplayTargetUnitNoList once per unit, to list only units whose _UnitData.xml has a first
' figure. It calls CreateSettingTargetFigureNoList to list that unit's figures in the XML's figure
' order. slctFlg is False for the whole refresh and becomes True only after the temp save.
Partial Public Class CustomListForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Private Sub DisplayDialogProperty(ByVal dialogId As String)

        ' Locals get values before each GetValue so every one is defined even when the stored
        ' element lacks that key.
        Dim dialogType As Integer = 0
        Dim dialogMode As Integer
        Dim dialogEleName As String
        Dim dialogTitle As String = ""
        Dim displayTargetUnitLabel As String = ""
        Dim locationX As Integer = 0
        Dim locationY As Integer = 0
        Dim displayTargetSceneNo As Integer = -1
        slctFlg = False

        dialogEleName = "Dialog_" & dialogId
        skbDialogID.TextString = dialogId
        Serializer.GetValue(dialogEleName, "DialogTitle", GetType(String), dialogTitle)
        skbDialogTitle.TextString = dialogTitle
        Serializer.GetValue(dialogEleName, "DisplayTargetUnitLabel", GetType(String), displayTargetUnitLabel)
        skbTargetUnitLabel.TextString = displayTargetUnitLabel

        Serializer.GetValue(dialogEleName, "LocationX", GetType(Integer), locationX)
        numDialogX.Value = CDbl(locationX)
        Serializer.GetValue(dialogEleName, "LocationY", GetType(Integer), locationY)
        numDialogY.Value = CDbl(locationY)

        Serializer.GetValue(dialogEleName, "DialogKind", GetType(Integer), dialogType)
        lblDialogKindName.Text = Common.GetDialogKindName(dialogType)

        '最上位Information判定処理追加
        '20170630
        cmbDisplayTargetSceneNo.Items.Clear()
        FZ_PanDAForm.FZ_PanDAForm.GetSceneTitle(cmbDisplayTargetSceneNo)
        '最上位Information判定処理追加
        '20170630
        cmbDisplayTargetSceneNo.Items.Insert(0, Common.GetSceneTitleWithNo(-1))
        Serializer.GetValue(dialogEleName, "DisplayTargetSceneNo", GetType(Integer), displayTargetSceneNo)
        cmbDisplayTargetSceneNo.Text = Common.GetSceneTitleWithNo(displayTargetSceneNo)
        ' A stored scene of -1 still shows the -1 title, but units are then listed from the
        ' current scene number.
        If displayTargetSceneNo < 0 Then displayTargetSceneNo = GetSceneNo()

        cmbDisplayTargetUnitNo.Items.Clear()
        If Not cmbDisplayTargetSceneNo.SelectedItem Is Nothing Then

            Dim i As Integer = 0

            ' Stops at the first unit whose title compares equal to Nothing (which also matches an
            ' empty string in VB), or after index 9999. `And` evaluates both sides each pass.
            While GetUnitTitle(displayTargetSceneNo, i) <> Nothing And i <= 9999

                '条件分岐種別の場合、ユニットコンポーネントの一致確認
                ' 20150413 追加
                '-----------------------------------------------------------------------------------------------------------
                If dialogType = DIALOG_TYPE.DialogType_ClassificationCondition Then

                    ' Condition-type dialogs list only units whose item ident matches the
                    ' component they depend on; region-set dialogs are filtered by
                    ' CreateDisplayTargetUnitNoList.
                    If Common.GetUnitItemIdent(displayTargetSceneNo, i) = "Classification" Then
                        cmbDisplayTargetUnitNo.Items.Add(Common.GetUnitTitleWithNo(displayTargetSceneNo, i))
                    End If

                ElseIf dialogType = DIALOG_TYPE.DialogType_ModelMatchingCondition Then

                    If Common.GetUnitItemIdent(displayTargetSceneNo, i) = "ModelDictionary" Then
                        cmbDisplayTargetUnitNo.Items.Add(Common.GetUnitTitleWithNo(displayTargetSceneNo, i))
                    End If

                ElseIf dialogType = DIALOG_TYPE.DialogType_RegionSet Then
                    CreateDisplayTargetUnitNoList(displayTargetSceneNo, i)

                Else
                    'すべてのユニットを表示
                    cmbDisplayTargetUnitNo.Items.Add(Common.GetUnitTitleWithNo(displayTargetSceneNo, i))
                End If

                i += 1

            End While
            Dim displayTargetUnitNo As String = ""
            ' Read as a String first only to tell an empty entry from a set one; the number itself
            ' is read again as Integer below.
            Serializer.GetValue(dialogEleName, "DisplayTargetUnitNo", GetType(String), displayTargetUnitNo)

            '空になるケースあり
            If cmbDisplayTargetUnitNo.Items.Count <> 0 And String.IsNullOrEmpty(displayTargetUnitNo) Then
                ' Nothing stored yet, so the first listed unit becomes the default.
                cmbDisplayTargetUnitNo.SelectedIndex = 0
            ElseIf Not String.IsNullOrEmpty(displayTargetUnitNo) Then
                '必ず-1から取得
                Dim displayTargetUnitNoInt As Integer = -1
                Dim displayTargetUnitIdent As String = ""
                Serializer.GetValue(dialogEleName, "DisplayTargetUnitNo", GetType(Integer), displayTargetUnitNoInt)
                Serializer.GetValue(dialogEleName, "DisplayTargetUnitIdent", GetType(String), displayTargetUnitIdent)
                ' The stored ident must match the unit now at that number. If the unit at that
                ' slot was replaced, the old number is dropped and the first listed unit is used
                ' instead.
                If Common.GetUnitItemIdent(displayTargetSceneNo, displayTargetUnitNoInt) = displayTargetUnitIdent Then
                    cmbDisplayTargetUnitNo.Text = Common.GetUnitTitleWithNo(displayTargetSceneNo, displayTargetUnitNoInt)
                ElseIf cmbDisplayTargetUnitNo.Items.Count <> 0 Then
                    cmbDisplayTargetUnitNo.SelectedIndex = 0
                End If
            End If
        End If

        ' Writes back the shown selection with the ident at that number, so the ident check above
        ' works on the next load. With no selection both entries become empty strings, which take
        ' the empty-string branch next time.
        If cmbDisplayTargetUnitNo.SelectedItem IsNot Nothing Then
            Dim displayTargetUnitNumber As Integer = Common.GetUnitNoFromTitle(cmbDisplayTargetUnitNo.SelectedItem.ToString)
            Serializer.SetValue(dialogEleName, "DisplayTargetUnitNo", GetType(Integer), displayTargetUnitNumber)
            Serializer.SetValue(dialogEleName, "DisplayTargetUnitIdent", GetType(String), Common.GetUnitItemIdent(displayTargetSceneNo, displayTargetUnitNumber))
        Else
            Serializer.SetValue(dialogEleName, "DisplayTargetUnitNo", GetType(String), "")
            Serializer.SetValue(dialogEleName, "DisplayTargetUnitIdent", GetType(String), "")
        End If

        ' All type panels are hidden first so only the one matching dialogType is left visible
        ' below.
        pnlCustom.Visible = False

        pnlColorExtract.Visible = False

        pnlPositionSet.Visible = False
        pnlRegionSet.Visible = False
        pnlBinarySet.Visible = False

        If dialogType = DIALOG_TYPE.DialogType_RegionSet Then

            pnlRegionSet.Visible = True
            cmbSettingTargetFigureNo.Items.Clear()
            ' Figures are listed only when both a scene and a unit are selected; otherwise the
            ' cleared list stays empty.
            If Not cmbDisplayTargetSceneNo.SelectedItem Is Nothing And Not cmbDisplayTargetUnitNo.SelectedItem Is Nothing Then

                Dim settingTargetUnitNo As Integer = Common.GetUnitNoFromTitle(cmbDisplayTargetUnitNo.SelectedItem.ToString)
                CreateSettingTargetFigureNoList(displayTargetSceneNo, settingTargetUnitNo)

            End If
            Dim settingTargetFigureNoIndex As Integer = 0
            Serializer.GetValue(dialogEleName, "SettingTargetFigureNo", GetType(Integer), settingTargetFigureNoIndex)
            ' An index outside the list throws here; the exception is swallowed and the selection
            ' left as it was, which the check below then records as empty.
            Try
                cmbSettingTargetFigureNo.SelectedIndex = settingTargetFigureNoIndex
            Catch ex As Exception
            End Try
            If Not cmbSettingTargetFigureNo.SelectedItem Is Nothing Then

                ' The stored value is the combo index, which is the figure's position in the
                ' unit's REGIONDATA order.
                Serializer.SetValue(dialogEleName, "SettingTargetFigureNo", GetType(Integer), cmbSettingTargetFigureNo.SelectedIndex)

            Else

                Serializer.SetValue(dialogEleName, "SettingTargetFigureNo", GetType(String), "")

            End If

        End If

        If dialogType = DIALOG_TYPE.DialogType_MoveObject Then

            Dim targetPositionXDataNo As Integer = -1
            Dim targetPositionYDataNo As Integer = -1

            pnlPositionSet.Visible = True
            ' Each data number is read, shown, then written back from the control as Double, so
            ' the stored entry matches what the control holds.
            Serializer.GetValue(dialogEleName, "TargetPositionXDataNo", GetType(Integer), targetPositionXDataNo)
            numTargetPositionXDataNo.Value = CDbl(targetPositionXDataNo)
            Serializer.GetValue(dialogEleName, "TargetPositionYDataNo", GetType(Integer), targetPositionYDataNo)
            numTargetPositionYDataNo.Value = CDbl(targetPositionYDataNo)

            Serializer.SetValue(dialogEleName, "TargetPositionXDataNo", GetType(Double), numTargetPositionXDataNo.Value)
            Serializer.SetValue(dialogEleName, "TargetPositionYDataNo", GetType(Double), numTargetPositionYDataNo.Value)
        Else
            ' Non-matching types reset these controls to 0 so values from a previously shown
            ' dialog do not linger.
            numTargetPositionXDataNo.Value = 0
            numTargetPositionYDataNo.Value = 0
        End If

        If dialogType = DIALOG_TYPE.DialogType_ExtractColor Then

            Dim colorRTargetDataNo As Integer = -1
            Dim colorGTargetDataNo As Integer = -1
            Dim colorBTargetDataNo As Integer = -1
            Dim scatteringRTargetDataNo As Integer = -1
            Dim scatteringGTargetDataNo As Integer = -1
            Dim scatteringBTargetDataNo As Integer = -1

            pnlColorExtract.Visible = True
            Serializer.GetValue(dialogEleName, "ColorRTargetDataNo", GetType(Integer), colorRTargetDataNo)
            Serializer.GetValue(dialogEleName, "ColorGTargetDataNo", GetType(Integer), colorGTargetDataNo)
            Serializer.GetValue(dialogEleName, "ColorBTargetDataNo", GetType(Integer), colorBTargetDataNo)
            Serializer.GetValue(dialogEleName, "ScatteringRTargetDataNo", GetType(Integer), scatteringRTargetDataNo)
            Serializer.GetValue(dialogEleName, "ScatteringGTargetDataNo", GetType(Integer), scatteringGTargetDataNo)
            Serializer.GetValue(dialogEleName, "ScatteringBTargetDataNo", GetType(Integer), scatteringBTargetDataNo)
            numColorRTargetDataNo.Value = CDbl(colorRTargetDataNo)
            numColorGTargetDataNo.Value = CDbl(colorGTargetDataNo)
            numColorBTargetDataNo.Value = CDbl(colorBTargetDataNo)
            numScatteringRTargetDataNo.Value = CDbl(scatteringRTargetDataNo)
            numScatteringGTargetDataNo.Value = CDbl(scatteringGTargetDataNo)
            numScatteringBTargetDataNo.Value = CDbl(scatteringBTargetDataNo)

            Serializer.SetValue(dialogEleName, "ColorRTargetDataNo", GetType(Double), numColorRTargetDataNo.Value)
            Serializer.SetValue(dialogEleName, "ColorGTargetDataNo", GetType(Double), numColorGTargetDataNo.Value)
            Serializer.SetValue(dialogEleName, "ColorBTargetDataNo", GetType(Double), numColorBTargetDataNo.Value)
            Serializer.SetValue(dialogEleName, "ScatteringRTargetDataNo", GetType(Double), numScatteringRTargetDataNo.Value)
            Serializer.SetValue(dialogEleName, "ScatteringGTargetDataNo", GetType(Double), numScatteringGTargetDataNo.Value)
            Serializer.SetValue(dialogEleName, "ScatteringBTargetDataNo", GetType(Double), numScatteringBTargetDataNo.Value)
        Else
            numColorRTargetDataNo.Value = 0
            numColorGTargetDataNo.Value = 0
            numColorBTargetDataNo.Value = 0
            numScatteringRTargetDataNo.Value = 0
            numScatteringGTargetDataNo.Value = 0
            numScatteringBTargetDataNo.Value = 0
        End If

        If dialogType = DIALOG_TYPE.DialogType_BinarySet Then

            Dim binUpperDataNo As Integer = -1
            Dim binLowerDataNo As Integer = -1
            Dim binReverseDataNo As Integer = -1

            pnlBinarySet.Visible = True
            Serializer.GetValue(dialogEleName, "BinUpperDataNo", GetType(Integer), binUpperDataNo)
            Serializer.GetValue(dialogEleName, "BinLowerDataNo", GetType(Integer), binLowerDataNo)
            Serializer.GetValue(dialogEleName, "BinReverseDataNo", GetType(Integer), binReverseDataNo)
            numBinUpperDataNo.Value = CDbl(binUpperDataNo)
            numBinLowerDataNo.Value = CDbl(binLowerDataNo)
            numBinReverseDataNo.Value = CDbl(binReverseDataNo)

            Serializer.SetValue(dialogEleName, "BinUpperDataNo", GetType(Double), numBinUpperDataNo.Value)
            Serializer.SetValue(dialogEleName, "BinLowerDataNo", GetType(Double), numBinLowerDataNo.Value)
            Serializer.SetValue(dialogEleName, "BinReverseDataNo", GetType(Double), numBinReverseDataNo.Value)
        Else
            numBinUpperDataNo.Value = 0
            numBinLowerDataNo.Value = 0
            numBinReverseDataNo.Value = 0
        End If
        ' Type 0 is the custom dialog: it has its own size and macro settings and no
        ' display-target unit, so the unit controls are hidden.
        If dialogType = 0 Then

            pnlCustom.Visible = True

            lblDisplayTargetUnitNo.Visible = False
            lblTargetUnitLabel.Visible = False
            cmbDisplayTargetUnitNo.Visible = False
            skbTargetUnitLabel.Visible = False

            ' 1024x768 is used when no size is stored; the size lives on the ".Panel1.TabControl"
            ' sub-element and is written back so that entry exists afterwards.
            Dim dialogSize As Size = New Size(1024, 768)
            Serializer.GetValue(dialogEleName & ".Panel1.TabControl", "Size", GetType(Size), dialogSize)
            numDialogWidth.Value = dialogSize.Width
            numDialogHeight.Value = dialogSize.Height
            Serializer.SetValue(dialogEleName & ".Panel1.TabControl", "Size", GetType(Size), dialogSize)

            'フォームマクロ操作追加
            '20160617
            Dim macroMode As Integer = 0
            Dim macroFileName As String = ""
            Dim formLoadEvent As String = ""
            Dim formClosingEvent As String = ""
            Serializer.GetValue(dialogEleName, "MacroMode", GetType(Integer), macroMode)
            Serializer.GetValue(dialogEleName, "MacroFileName", GetType(String), macroFileName)
            Serializer.GetValue(dialogEleName, "FormLoadEvent", GetType(String), formLoadEvent)
            Serializer.GetValue(dialogEleName, "FormClosingEvent", GetType(String), formClosingEvent)

            ' The macro list is filled before cmbMacroList.Text is set below, so the stored file
            ' name can match a listed item.
            CreateMacroList(macroFileName)

            ' Only MacroMode 1 turns macros on; any other stored value clears and disables the
            ' macro controls.
            If macroMode <> 1 Then

                chkUseMacro.Checked = False
                cmbMacroList.Enabled = False
                cmbMacroList.SelectedItem = Nothing
                skbFormLoadEvent.TextString = ""
                skbFormClosingEvent.TextString = ""
                skbFormLoadEvent.Enabled = False
                skbFormClosingEvent.Enabled = False

            Else

                chkUseMacro.Checked = True
                cmbMacroList.Enabled = True
                skbFormLoadEvent.Enabled = True
                skbFormClosingEvent.Enabled = True

                cmbMacroList.Text = macroFileName
                skbFormLoadEvent.TextString = formLoadEvent
                skbFormClosingEvent.TextString = formClosingEvent

                If Not String.IsNullOrEmpty(macroFileName) Then

                    '作画・OK・NGマクロディレクトリをフルパスで取得
                    Dim macroPath As String = System.IO.Path.Combine(GetFzPath(FzPathKind.MacroProgramPath), "MacroProgram" & "\" & macroFileName)

                    skbFormLoadEvent.MacroFilePath = macroPath
                    skbFormClosingEvent.MacroFilePath = macroPath

                Else

                    skbFormLoadEvent.MacroFilePath = ""
                    skbFormClosingEvent.MacroFilePath = ""

                End If

            End If

        Else

            lblDisplayTargetUnitNo.Visible = True
            lblTargetUnitLabel.Visible = True
            cmbDisplayTargetUnitNo.Visible = True
            skbTargetUnitLabel.Visible = True

            numDialogWidth.Value = 0
            numDialogHeight.Value = 0

        End If


        ' Reset to 0 so MaskControl gets 0 when no DialogMode is stored.
        dialogMode = 0


        Serializer.GetValue(dialogEleName, "DialogMode", GetType(Integer), dialogMode)
        MaskControl(dialogMode)

        ' Persists the entries written back above to a temp file before slctFlg is raised.
        Serializer.Save(tempFolder & Common.GetTempFileName(), True)

        slctFlg = True

    End Sub

    ''' <summary>
    ''' Adds the unit to the display-target list only if its "&lt;ident&gt;_UnitData.xml" exists
    ''' under the CoreRA path and REGIONDATA.Figure0 has a non-empty KeyNo, meaning the unit holds
    ''' at least one figure. Called once per unit index from the region-set branch of the listing
    ''' loop.
    ''' </summary>
    Private Sub CreateDisplayTargetUnitNoList(ByVal sceneNo As Integer, ByVal unitNo As Integer)

        Dim unitFileIdentName As String = Common.GetUnitItemIdent(sceneNo, unitNo)
        Dim xmlName As String = GetCoreRAPath() & unitFileIdentName & "_UnitData.xml"

        If System.IO.File.Exists(xmlName) Then

            Dim unitSerializer As New Serializer(xmlName, "Reference", False)
            Dim keyNoTop As String = ""

            unitSerializer.GetValue("REGIONDATA.Figure0", "KeyNo", GetType(String), keyNoTop)

            If keyNoTop <> "" Then

                'フォントへの紐づけ
                cmbDisplayTargetUnitNo.Items.Add(Common.GetUnitTitleWithNo(sceneNo, unitNo))

            End If

        End If

    End Sub


    ''' <summary>
    ''' Fills cmbSettingTargetFigureNo with "keyNo:name" items, one per figure in the unit's
    ''' REGIONDATA. Names come from the unit's FigureInfo text: entries are split on ";", each entry
    ''' on spaces, the last token is the key number and the tokens before it form the name. For
    ''' example, with "Circle A 3;Rect 5" and Figure0 KeyNo "3", the item is "3:Circle A". A key
    ''' with no matching entry gives "3:".
    ''' </summary>
    Private Sub CreateSettingTargetFigureNoList(ByVal sceneNo As Integer, ByVal unitNo As Integer)

        '親ユニットの図形No取得

        Dim unitFileIdentName As String = Common.GetUnitItemIdent(sceneNo, unitNo)

        ' The text-data handle is closed right after FigureInfo is read; parsing uses only the
        ' copied string.
        Dim ph As IntPtr = OpenTextData(unitFileIdentName, 0)
        Dim figureInfo As String = GetText(ph, "FigureInfo")
        CloseTextData(ph)

        Dim figureNoNameArray() As String = figureInfo.Split(";")
        Dim settingFigureNoIndex As Integer = 0

        '図形No取得

        If System.IO.File.Exists(GetCoreRAPath() & unitFileIdentName & "_UnitData.xml") Then

            Dim unitSerializer As New Serializer(GetCoreRAPath() & unitFileIdentName & "_UnitData.xml", "Reference", False)
            Dim keyNo As String

            Dim figureCount As Integer = 0
            ' Walks Figure0, Figure1, ... and ends at the first figure whose KeyNo is empty, so
            ' list order follows the XML figure order.
            While (1)

                keyNo = ""

                unitSerializer.GetValue("REGIONDATA.Figure" & figureCount.ToString, "KeyNo", GetType(String), keyNo)

                If keyNo = "" Then

                    Exit While

                End If

                Dim figureName As String = ""
                Dim figureNoName() As String = Nothing

                For count As Integer = 0 To figureNoNameArray.Length - 1

                    figureNoName = figureNoNameArray(count).Split(" ")

                    ' Matches on the last space-separated token only; the first matching entry
                    ' wins.
                    If keyNo = figureNoName(figureNoName.Length - 1) Then

                        settingFigureNoIndex = count
                        figureName = figureNoName(0)
                        ' Rejoins the middle tokens with single spaces; an entry with only a key
                        ' leaves figureName as that key, since index 0 is also the last token.
                        For name_c As Integer = 1 To figureNoName.Length - 2

                            figureName &= " " & figureNoName(name_c)

                        Next
                        Exit For

                    End If

                Next

                'フォントへの紐づけ
                cmbSettingTargetFigureNo.Items.Add(keyNo & ":" & figureName)

                figureCount += 1

            End While

        End If

    End Sub

End Class
