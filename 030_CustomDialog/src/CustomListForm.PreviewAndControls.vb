' Drives the dialog-list editor. The buttons load a dialog file, open the designer for the focused
' dialog and preview it, while a list selection fills the property panel, the button states and
' the preview picture. All of these share the form's Serializer, which holds the whole dialog set.
' They also share a work file at tempFolder & Common.GetTempFileName(), written before the
' designer opens and reread afterwards. dialogKindIndex, set when a list item is chosen, picks
' which buttons work, which preview image shows and which form type CreatePreviewForm builds; -1
' marks an item that could not be read. SetMessageText must run before InitControl, since it loads
' the text set and fills the none entry that InitControl puts at the top of cmbSelectedDialog.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.Windows.Forms
Imports System.Drawing
Imports System.IO

Imports AppFrameLib
Imports FZ_CustomControl
Imports FZ_FormBase

Partial Public Class CustomListForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

#Region "Control Event"
    ''' <summary>
    ''' Lets the user pick a dialog file from the custom folder tree and, if it parses, replaces the
    ''' whole dialog set with it. Cancel returns before the selection reset at the end. Any other
    ''' result except OK only closes the explorer and resets the selection to the first item.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        ' ロード
        Using expl As New FZ_CustomControl.FileExplorer()
            'ダイアログの設定
            expl.Filter = GetText("DialogFile")
            expl.FilterIndex = 0
            expl.ModeOpen = True
            ' The browser is rooted at the custom folder, opens at the scene folder, and also
            ' offers the RAMDISK folder.
            expl.RootFolder = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.CUSTOM)
            expl.SelectedFolder = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.ScalesScene)
            expl.ExSupportFolder = New String() {"RAMDISK"}

            Dim result As DialogResult = expl.ShowDialog()
            Dim loadPath As String = expl.SelectedFolder
            Dim loadFile As String = System.IO.Path.Combine(expl.SelectedFolder, expl.SelectedFile)

            Select Case result
                Case System.Windows.Forms.DialogResult.Cancel
                    '「キャンセル」ボタンが押されたとき
                    Return
                Case System.Windows.Forms.DialogResult.OK
                    Try
                        ' The file is first parsed into a throwaway Serializer, so a file that
                        ' sets errFlag or throws leaves the current dialog set untouched.
                        Dim tmpSerializer As Serializer = New Serializer(loadFile, "CustomDialog", True)
                        If tmpSerializer.errFlag = True Then
                            FZ_CustomControl.MessageDialog.Show(Me, GetText("ErrorXML2"), GetText("ErrorTitle"), False)
                            Return
                        End If
                        ' Only after that check does the form's own Serializer switch to the
                        ' loaded file.
                        Serializer = New Serializer(loadFile, "CustomDialog", True)
                    Catch ex As Exception
                        FZ_CustomControl.MessageDialog.Show(Me, GetText("ErrorXML2"), GetText("ErrorTitle"), False)
                        Return
                    End Try

                    ' The loaded set is written to the work file at once, because DisplayImage
                    ' only draws a custom dialog when that file exists and btnEdit rereads from
                    ' it.
                    Serializer.Save(tempFolder & Common.GetTempFileName(), True)

                    ' LoadMode rebuilds the list and the selected-dialog combo from the new
                    ' Serializer instead of from the scene file.
                    Call InitControl(True)
                    btnPaste.Enabled = False

                    flagDataChanged = True
            End Select
        End Using

        ' Selecting index 0 raises listDialog_SelectedIndexChanged, which fills the property panel
        ' for the first loaded dialog. On an empty list the setter's Try swallows the out-of-range
        ' error.
        SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Opens CustomDesignForm for the focused dialog and, on OK, takes the edited set back in.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Stops before the designer opens if the saved set fails the size check in
        ' IsValidDataSize.
        If Not IsValidDataSize() Then
            Return
        End If

        '編集
        Dim settingArray As New List(Of String)()
        ' Gathers the IDs of every item except the focused one; the designer gets them alongside
        ' the focused ID.
        For i As Integer = 0 To listDialog.Items.Count - 1
            If listDialog.Items(i).Focused = False Then
                settingArray.Add(listDialog.Items(i).SubItems(0).Text)
            End If
        Next

        ' The Copy_Dialog element is removed so the work file handed to the designer holds no such
        ' entry.
        If Serializer.ElementExist("Copy_Dialog") Then
            Serializer.DeleteElement("Copy_Dialog")
        End If

        Serializer.Save(tempFolder & Common.GetTempFileName(), True)

        ' The designer also receives the scene number, the unit combo's index and the title.
        ' FocusedItem must be set here or this line throws.
        Dim form As CustomDesignForm = New CustomDesignForm(settingArray.ToArray(), SelectedSceneNo, cmbDisplayTargetUnitNo.SelectedIndex, skbDialogTitle.TextString, listDialog.FocusedItem.SubItems(0).Text)
        If form.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' slctFlg is cleared while the size boxes take the designer's tab size, and set again
            ' right after. It is the same flag that makes listDialog_SelectedIndexChanged ignore
            ' changes.
            slctFlg = False
            numDialogWidth.Value = form.TabControl.Size.Width
            numDialogHeight.Value = form.TabControl.Size.Height
            slctFlg = True

            ' The edited set comes back through the work file: Serializer is rebuilt from the same
            ' path that was saved before the designer opened.
            Serializer = New Serializer(tempFolder & Common.GetTempFileName(), "CustomDialog", True)

            DisplayImage()

            flagDataChanged = True

        End If

        ' The designer is disposed on every result, since a form shown with ShowDialog is not
        ' disposed when it closes.
        form.Dispose()

        btnPaste.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows the selected dialog as it would run, inside its target scene.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' プレビュー
        If Not IsValidDataSize() Then
            Return
        End If

        Dim nowSceneNo As Integer = GetSceneNo()
        ' A negative SelectedSceneNo means no target scene is set, so the current scene is used
        ' and no switch happens.
        Dim sceneNo As Integer = SelectedSceneNo
        If (sceneNo < 0) Then
            sceneNo = GetSceneNo()
        End If

        'シーンを抜ける
        If (sceneNo >= 0) AndAlso (Not nowSceneNo = sceneNo) Then
            ' The scene changes only when the target differs from the current one. For example,
            ' with current 2 and target 5, scene 5 is entered here and scene 2 is restored after
            ' the preview closes.
            ChangeScene(sceneNo)
        End If

        ' A Nothing result comes from a dialogKindIndex outside 0 to 6, such as -1, and then
        ' nothing is shown. A form that reports Error is disposed without being shown.
        Dim previewForm As ICustomForm = CreatePreviewForm(False)
        If Not previewForm Is Nothing Then

            If Not previewForm.Error Then
                DirectCast(previewForm, Form).ShowDialog()
            End If
            DirectCast(previewForm, Form).Dispose()
        End If

        'シーンに戻る
        If Not nowSceneNo = GetSceneNo() Then
            ' The original scene is restored by comparing with the scene now active, so this also
            ' runs if the scene changed for any reason during the preview.
            ChangeScene(nowSceneNo)
        End If
    End Sub

    ''' <summary>
    ''' Builds, but does not show, the preview form for dialogKindIndex from the property panel's
    ''' current values, so unsaved edits appear in the preview. The resize flag puts a kind-0
    ''' CustomForm into resize mode; the other kinds ignore it.
    ''' </summary>
    Private Function CreatePreviewForm(Optional ByVal resize As Boolean = False) As ICustomForm
        Dim sceneNo As Integer = SelectedSceneNo
        If (sceneNo < 0) Then
            sceneNo = GetSceneNo()
        End If
        ' -1 stands for no unit when the unit combo has nothing selected; otherwise the number is
        ' taken from the item's title text.
        Dim unitNumber As Integer = -1
        If Not cmbDisplayTargetUnitNo.SelectedItem Is Nothing Then
            unitNumber = Common.GetUnitNoFromTitle(cmbDisplayTargetUnitNo.SelectedItem.ToString())
        End If
        Dim targetUnitLabel As String = skbTargetUnitLabel.TextString
        Dim dialogX As Integer = CInt(numDialogX.Value)
        Dim dialogY As Integer = CInt(numDialogY.Value)
        Dim dialogID As String = skbDialogID.TextString
        Dim dialogTitle As String = skbDialogTitle.TextString
        ' The title is converted to localized text before it is passed to the kind 1 to 6 forms.
        dialogTitle = MessageManager.ConvertToLocalizedText(dialogTitle)
        Dim previewForm As ICustomForm = Nothing

        Select Case dialogKindIndex
            ' Kind 0 is a user-designed dialog: the whole set is written to a file under the
            ' custom folder's RAMDisk\temp, and CustomForm is built from that file.
            Case 0
                Dim name As String = Common.GetFileFullName(dialogID)
                '一時フォルダにXMLファイルを読み込み
                Dim tmpSerializer As Serializer = New Serializer(Me.Serializer, "CustomDialog", True)
                Dim savePath As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.CUSTOM) & "RAMDisk\temp\$" & Common.GetTempFileName()
                If tmpSerializer.ElementExist("Copy_Dialog") Then
                    tmpSerializer.DeleteElement("Copy_Dialog")
                End If
                tmpSerializer.Save(savePath, True)

                name = savePath

                previewForm = New CustomForm(name, dialogID, True)
                ' The file exists only across the CustomForm constructor call; it is deleted right
                ' after, before the form is shown.
                Common.DeleteFiles(savePath)
                If resize Then

                    DirectCast(previewForm, CustomForm).SetResizeMode(True)
                End If
            ' Kinds 1 to 6 map to fixed setting forms. Each gets the scene, unit and label, and
            ' kinds 1 to 4 also get a parameter object filled from the panel's boxes; for example,
            ' kind 2 passes the X and Y data numbers.
            Case 1
                Dim param As New SetRegionForm.SetRegionParam()
                param.figureNo = cmbSettingTargetFigureNo.SelectedIndex
                previewForm = New SetRegionForm(sceneNo, unitNumber, targetUnitLabel, Nothing, dialogID, dialogTitle, param)
            Case 2
                Dim param As New SetPositionForm.SetPositionParam()
                param.dataNoX = CInt(numTargetPositionXDataNo.Value)
                param.dataNoY = CInt(numTargetPositionYDataNo.Value)
                previewForm = New SetPositionForm(sceneNo, unitNumber, targetUnitLabel, Nothing, dialogID, dialogTitle, param)
            Case 3
                Dim param As New ColorExtractForm.ColorExtractParam()
                param.dataNoR = CInt(numColorRTargetDataNo.Value)
                param.dataNoG = CInt(numColorGTargetDataNo.Value)
                param.dataNoB = CInt(numColorBTargetDataNo.Value)
                param.scatteringR = CInt(numScatteringRTargetDataNo.Value)
                param.scatteringG = CInt(numScatteringGTargetDataNo.Value)
                param.scatteringB = CInt(numScatteringBTargetDataNo.Value)
                previewForm = New ColorExtractForm(sceneNo, unitNumber, targetUnitLabel, Nothing, dialogID, dialogTitle, param)
            Case 4
                Dim param As New SetBinaryForm.SetBinaryParam()
                param.dataNoBinUpper = CInt(numBinUpperDataNo.Value)
                param.dataNoBinLower = CInt(numBinLowerDataNo.Value)
                param.dataNoBinReverse = CInt(numBinReverseDataNo.Value)
                previewForm = New SetBinaryForm(sceneNo, unitNumber, targetUnitLabel, Nothing, dialogID, dialogTitle, param)

            Case 5
                previewForm = New ClassificationModelForm(sceneNo, unitNumber, targetUnitLabel, dialogID, dialogTitle)

            Case 6
                previewForm = New ModelDictionaryForm(sceneNo, unitNumber, targetUnitLabel, Nothing, dialogID, dialogTitle)
        End Select

        ' Position is applied only to a form built without error; the caller checks Error again
        ' before showing it.
        If Not previewForm Is Nothing AndAlso Not previewForm.Error Then
            previewForm.LocationX = dialogX
            previewForm.LocationY = dialogY
        End If
        Return previewForm
    End Function

    ''' <summary>
    ''' Reacts to a new list selection by reading the dialog's kind, filling the property panel, and
    ''' refreshing buttons and preview. Nothing runs while slctFlg is False.
    ''' </summary>
    Private Sub listDialog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listDialog.SelectedIndexChanged
        If Not slctFlg Then
            Return
        End If

        ' With no selection or no focused item, the kind is left as it was and only the buttons
        ' and preview are refreshed.
        If listDialog.SelectedIndices.Count = 0 Or IsNothing(listDialog.FocusedItem) Then

        ElseIf listDialog.FocusedItem.Tag = "NG" Then
            ' An item tagged NG gets kind -1, which IsUnselectedOrError treats as an error, so
            ' editing and preview are blocked and the warning below is shown.
            dialogKindIndex = -1
            '選択したアイテムのIDより、プロパティ項目を設定
            Dim id As String = listDialog.FocusedItem.SubItems(0).Text
            DisplayDialogProperty(id)
        Else
            Dim ID As String = listDialog.FocusedItem.SubItems(0).Text
            ' Each dialog's settings live under an element named Dialog_ plus its ID, the same
            ' form of name that SelectedDialogID builds.
            Dim DialogID As String = "Dialog_" & listDialog.FocusedItem.SubItems(0).Text
            Dim tmpKind As Integer = 0

            ' tmpKind starts at 0, so a dialog with no readable DialogKind counts as kind 0 if
            ' GetValue leaves the variable unchanged.
            Serializer.GetValue(DialogID, "DialogKind", GetType(Integer), tmpKind)
            dialogKindIndex = tmpKind

            '選択したアイテムのIDより、プロパティ項目を設定
            DisplayDialogProperty(ID)
        End If

        Call SetButtonControl()

        Call DisplayImage()

        ' The warning fires only after the refresh, for a selected item whose kind is -1;
        ' semicolons in the message text become line breaks.
        If listDialog.SelectedIndices.Count > 0 AndAlso Not IsNothing(listDialog.FocusedItem) AndAlso dialogKindIndex = -1 Then
            MessageDialog.ShowMessageWindow(GetText("ErrorDialog3").Replace(";", vbNewLine), GetText("ErrorTitle"))
        End If
    End Sub

    ''' <summary>
    ''' Checks the dialog set by saving it to the RAMDisk temp folder and fetching it back with
    ''' FZ_FormBase.GetFile. A nonzero result shows the file-size error and returns False. With
    ''' nothing selected, the check is skipped and True is returned.
    ''' </summary>
    Private Function IsValidDataSize() As Boolean
        If listDialog.SelectedIndices.Count = 0 Or IsNothing(listDialog.FocusedItem) Then
            Return True
        End If

        'データサイズチェック
        '一時フォルダにXMLファイルを保存
        Dim tmpSerializer As Serializer = New Serializer(Me.Serializer, "CustomDialog", True)
        If tmpSerializer.ElementExist("Copy_Dialog") Then
            tmpSerializer.DeleteElement("Copy_Dialog")
        End If
        Dim savePath As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.CUSTOM) & "RAMDisk\temp\$" & Common.GetTempFileName()
        ' loadPath is a new system temp file that GetFile writes into. Both it and the saved file
        ' are removed before the result is judged.
        Dim loadPath As String = IO.Path.GetTempFileName()
        tmpSerializer.Save(savePath, True)

        Dim loadData As Integer = FZ_FormBase.FZ_FormBase.GetFile(savePath, loadPath)
        Common.DeleteFiles(savePath)
        If IO.File.Exists(loadPath) Then
            IO.File.Delete(loadPath)
        End If

        If loadData <> 0 Then
            Dim partsCation As String = GetText("ErrorTitle")
            Dim partsText As String = GetText("ErrorFileSize").Replace(";", vbNewLine)
            FZ_CustomControl.MessageDialog.Show(partsText, partsCation)


            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills every caption from the CustomDialog text set; OpenTextData must come first so that
    ''' GetText looks up keys in that set.
    ''' </summary>
    Private Sub SetMessageText()
        Me.OpenTextData("CustomDialog")

        '画面の中の文字列設定
        Text = MyBase.GetText("DialogList")
        listDialog.Columns(0).Text = MyBase.GetText("DialogID")
        listDialog.Columns(1).Text = MyBase.GetText("DialogTitle")
        listDialog.Columns(2).Text = MyBase.GetText("DialogKind")
        listDialog.Columns(3).Text = MyBase.GetText("DialogDialogFileName")
        lblDialogID.Text = MyBase.GetText("DialogID") + " :"
        lblDialogTitle.Text = MyBase.GetText("DialogTitle") + " :"
        lblDialogKind.Text = MyBase.GetText("DialogKind") + " :"
        lblDisplayTargetSceneNo.Text = MyBase.GetText("DialogDisplayTargetSceneNo") + " :"
        lblDisplayTargetUnitNo.Text = MyBase.GetText("DialogDisplayTargetUnitNo") + " :"
        lblSettingTargetFigureNo.Text = MyBase.GetText("DialogSettingTargetFigureNo") + " :"
        lblTargetPositionXDataNo.Text = MyBase.GetText("DialogTargetPositionXDataNo") + " :"
        lblTargetPositionYDataNo.Text = MyBase.GetText("DialogTargetPositionYDataNo") + " :"
        lblColorRTargetDataNo.Text = MyBase.GetText("DialogColorRTargetDataNo") + " :"
        lblColorGTargetDataNo.Text = MyBase.GetText("DialogColorGTargetDataNo") + " :"
        lblColorBTargetDataNo.Text = MyBase.GetText("DialogColorBTargetDataNo") + " :"
        lblScatteringRTargetDataNo.Text = MyBase.GetText("DialogScatteringRTargetDataNo") + " :"
        lblScatteringGTargetDataNo.Text = MyBase.GetText("DialogScatteringGTargetDataNo") + " :"
        lblScatteringBTargetDataNo.Text = MyBase.GetText("DialogScatteringBTargetDataNo") + " :"
        lblBinUpperDataNo.Text = MyBase.GetText("DialogBinUpperDataNo") + " :"
        lblBinLowerDataNo.Text = MyBase.GetText("DialogBinLowerDataNo") + " :"
        lblBinReverseDataNo.Text = MyBase.GetText("DialogBinReverseDataNo") + " :"
        lblDialogWidth.Text = MyBase.GetText("DialogWidth") + " :"
        lblDialogHeight.Text = MyBase.GetText("DialogHeight") + " :"
        lblSelectedDialog.Text = MyBase.GetText("SelectedDialog") + " :"
        lblTargetUnitLabel.Text = MyBase.GetText("TargetUnitLabel") + " :"
        lblDialogX.Text = MyBase.GetText("DialogX") + " :"
        lblDialogY.Text = MyBase.GetText("DialogY") + " :"
        chkUseMacro.Text = MyBase.GetText("DialogMacroMode") + " :"
        lblDialogMode.Text = MyBase.GetText("DialogDialogMode") + " :"
        lblFormLoadEvent.Text = MyBase.GetText("DialogFormLoadEvent") + " : "
        lblFormClosingEvent.Text = MyBase.GetText("DialogFormClosingEvent") + " : "
        btnTargetPositionXDataNo.Text = GetText("ItemDataReference")
        btnTargetPositionYDataNo.Text = GetText("ItemDataReference")
        btnColorRTargetDataNo.Text = GetText("ItemDataReference")
        btnColorGTargetDataNo.Text = GetText("ItemDataReference")
        btnColorBTargetDataNo.Text = GetText("ItemDataReference")
        btnScatteringRTargetDataNo.Text = GetText("ItemDataReference")
        btnScatteringGTargetDataNo.Text = GetText("ItemDataReference")
        btnScatteringBTargetDataNo.Text = GetText("ItemDataReference")
        btnBinUpperDataNo.Text = GetText("ItemDataReference")
        btnBinLowerDataNo.Text = GetText("ItemDataReference")
        btnBinReverseDataNo.Text = GetText("ItemDataReference")
        btnLocation.Text = GetText("DialogPrevSet")
        btnOK.Text = MyBase.GetText("MenuOK")
        btnCancel.Text = MyBase.GetText("MenuCancel")

        ' none is kept as a field because InitControl adds it as the first entry of
        ' cmbSelectedDialog, the fallback when no selected dialog is found.
        none = GetText("None")
    End Sub
#End Region

#Region "Private Method"
    ''' <summary>
    ''' Fills the selected-dialog combo and the list from one of three sources, then refreshes
    ''' buttons and preview. With LoadMode the current Serializer is used as it stands. Otherwise
    ''' the scene's CustomDialog.xml is read if IsExistFile reports it; failing that, an empty set
    ''' with no selected dialog is started and written to the work file.
    ''' </summary>
    Private Sub InitControl(Optional ByVal LoadMode As Boolean = False)
        ' From here on the handlers take the user's changes; the list's first selection shows its
        ' dialog's properties.
        slctFlg = True
        ' Only LoadMode clears the combo, so a plain call must happen just once or the none entry
        ' is added again.
        If LoadMode Then
            cmbSelectedDialog.Items.Clear()
        End If
        cmbSelectedDialog.Items.Add(none)

        If LoadMode Then
            Call RefreshList(True)
            Serializer.GetValue("DialogSetting.SelectedDialog", "DialogID", GetType(String), selectedDialog)
            If selectedDialog Is Nothing Then
                cmbSelectedDialog.SelectedIndex = 0
            Else
                ' A stored ID with no matching combo entry gives -1 and falls back to index 0, the
                ' none entry.
                cmbSelectedDialog.SelectedIndex = Common.FindString(cmbSelectedDialog, selectedDialog)
                If cmbSelectedDialog.SelectedIndex = -1 Then
                    cmbSelectedDialog.SelectedIndex = 0
                End If
            End If
        Else
            Dim result As Integer = FZ_FormBase.FZ_FormBase.IsExistFile(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.SevScene) & "CustomDialog.xml")
            If result <> 0 Then
                Serializer = New Serializer(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.SevScene) & "CustomDialog.xml", "CustomDialog", True)
                Call RefreshList(True)
                Serializer.GetValue("DialogSetting.SelectedDialog", "DialogID", GetType(String), selectedDialog)
                If selectedDialog Is Nothing Then
                    cmbSelectedDialog.SelectedIndex = 0
                Else
                    cmbSelectedDialog.SelectedIndex = Common.FindString(cmbSelectedDialog, selectedDialog)
                    If cmbSelectedDialog.SelectedIndex = -1 Then
                        cmbSelectedDialog.SelectedIndex = 0
                    End If
                End If
            Else
                ' A new, empty set records None as the selected dialog and is saved so the work
                ' file exists from the start.
                Serializer = New Serializer("CustomDialog", True)
                cmbSelectedDialog.SelectedIndex = 0
                Serializer.SetValue("DialogSetting.SelectedDialog", "DialogID", GetType(String), "None")
                Serializer.Save(tempFolder & Common.GetTempFileName(), True)

            End If
        End If

        cmbSelectedDialog.DropDownStyle = ComboBoxStyle.DropDownList
        cmbDisplayTargetSceneNo.DropDownStyle = ComboBoxStyle.DropDownList
        cmbDisplayTargetUnitNo.DropDownStyle = ComboBoxStyle.DropDownList
        cmbSettingTargetFigureNo.DropDownStyle = ComboBoxStyle.DropDownList
        cmbMacroList.DropDownStyle = ComboBoxStyle.DropDownList

        Call SetButtonControl()

        Call DisplayImage()

        listDialog.Focus()
    End Sub

    ''' <summary>
    ''' Works in layers. First the kind decides Edit, Location and Preview; then a DialogMode of 1
    ''' turns Location off; finally IsUnselectedOrError overrides everything for no selection or a
    ''' bad one. Only kind 0 can be edited. Kind 1 needs both a unit and a figure number selected,
    ''' and any other kind needs a unit.
    ''' </summary>
    Private Sub SetButtonControl()
        If IsNothing(copyItem) Then
            btnPaste.Enabled = False
        End If

        If dialogKindIndex = 0 Then
            btnEdit.Enabled = True
            btnLocation.Enabled = True
            btnPreview.Enabled = True
        ElseIf dialogKindIndex = 1 And (Not cmbDisplayTargetUnitNo.SelectedItem Is Nothing And Not cmbSettingTargetFigureNo.SelectedItem Is Nothing) Then
            btnEdit.Enabled = False
            btnLocation.Enabled = True
            btnPreview.Enabled = True
        ElseIf (Not dialogKindIndex = 1) And (Not cmbDisplayTargetUnitNo.SelectedItem Is Nothing) Then
            btnEdit.Enabled = False
            btnLocation.Enabled = True
            btnPreview.Enabled = True
        Else
            btnEdit.Enabled = False
            btnLocation.Enabled = False
            btnPreview.Enabled = False
        End If

        Dim DialogID As String = SelectedDialogID
        Dim dialogMode As Integer = 0

        ' dialogMode starts at 0, so Location stays enabled unless the dialog stores a mode of 1.
        Serializer.GetValue(DialogID, "DialogMode", GetType(Integer), dialogMode)
        If (dialogMode = 1) Then
            btnLocation.Enabled = False
        End If

        If IsUnselectedOrError() Then
            ' Delete stays usable for a single selected item with kind -1, so an unreadable dialog
            ' can still be removed.
            If ((listDialog.Items.Count > 0) AndAlso (listDialog.SelectedIndices.Count = 1) AndAlso dialogKindIndex = -1) Then
                btnDelete.Enabled = True
            Else
                btnDelete.Enabled = False
            End If
            btnCopy.Enabled = False
            btnEdit.Enabled = False
            btnPreview.Enabled = False
            btnLocation.Enabled = False
            btnSave.Enabled = False
            btnSaveSingle.Enabled = False
            btnPreview.Visible = False
            btnLocation.Visible = False
            grpProperty.Visible = False
        Else
            If listDialog.Items.Count > 0 Then
                ' MAX_DIALOG_NUM caps the list. At the cap, Add and Paste are off; below it, Add
                ' is on but Paste keeps whatever state was set elsewhere.
                If listDialog.Items.Count >= MAX_DIALOG_NUM Then
                    btnAdd.Enabled = False
                    btnPaste.Enabled = False
                Else
                    btnAdd.Enabled = True
                End If
                btnCopy.Enabled = True
                btnDelete.Enabled = True
                btnSave.Enabled = True
                btnSaveSingle.Enabled = True
                btnPreview.Visible = True
                btnLocation.Visible = True
                grpProperty.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' True when the list is empty, the selection is not exactly one item, or the kind is -1. Both
    ''' the button states and the preview go by this.
    ''' </summary>
    Private Function IsUnselectedOrError() As Boolean
        Return (listDialog.Items.Count = 0 Or Not listDialog.SelectedIndices.Count = 1 Or dialogKindIndex = -1)
    End Function

    ''' <summary>
    ''' Replaces the preview picture for the selected dialog: a drawn layout for kind 0, a fixed
    ''' resource image for kinds 1 to 6, and an empty panel otherwise.
    ''' </summary>
    Private Sub DisplayImage()
        If Not tempBMP Is Nothing Then
            tempBMP.Dispose()
        End If

        Try
            If Not picPreview.PanelImage Is Nothing Then
                picPreview.PanelImage.Dispose()
            End If

            picPreview.PanelImage = Nothing
        Catch ex As Exception

        End Try
        ' The old bitmap and panel image are released and a full collection is forced so image
        ' memory is freed before a new image is loaded.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.Collect()

        If IsUnselectedOrError() Then

            ' The panel is reset to 581 by 427 at form position 425, 255. Adding
            ' AutoScrollPosition, which is negative when scrolled, keeps that position in content
            ' coordinates: scrolled down 100 pixels, Y becomes 255 - 100 = 155.
            picPreview.Width = 581
            picPreview.Height = 427

            Dim pos As Point = Me.AutoScrollPosition
            picPreview.Location = New Point(425 + pos.X, 255 + pos.Y)


            picPreview.PanelImage = Nothing
            picPreview.Refresh()
            Return
        End If

        If dialogKindIndex = 0 Then
            ' A custom dialog is drawn only when the work file exists; otherwise the panel is left
            ' empty at its standard size.
            If 0 <> FZ_FormBase.FZ_FormBase.IsExistFile(tempFolder & Common.GetTempFileName()) Then
                DisplayDialog(listDialog.FocusedItem.SubItems(0).Text)
            Else
                picPreview.Width = 581
                picPreview.Height = 427
                Dim pos As Point = Me.AutoScrollPosition
                picPreview.Location = New Point(425 + pos.X, 255 + pos.Y)
                picPreview.PanelImage = Nothing
                picPreview.Refresh()
            End If
        Else
            If Not tempBMP Is Nothing Then
                tempBMP.Dispose()
            End If
            GC.Collect()

            ' Each kind from 1 to 6 has its own fixed picture. It is held in tempBMP so the next
            ' call can dispose it.
            Select Case dialogKindIndex
                Case 1
                    tempBMP = My.Resources.DialogKind_1
                Case 2
                    tempBMP = My.Resources.DialogKind_2
                Case 3
                    tempBMP = My.Resources.DialogKind_3
                Case 4
                    tempBMP = My.Resources.DialogKind_4
                Case 5
                    tempBMP = My.Resources.DialogKind_5
                Case 6
                    tempBMP = My.Resources.DialogKind_6
            End Select

            picPreview.Width = 581
            picPreview.Height = 427

            Dim pos As Point = Me.AutoScrollPosition
            picPreview.Location = New Point(425 + pos.X, 255 + pos.Y)

            picPreview.PanelImage = tempBMP
            picPreview.Refresh()
        End If
    End Sub
#End Region

#Region "public Method"
    ''' <summary>
    ''' Reads the first selected index, or -1 when nothing is selected, since the index access then
    ''' throws and is swallowed. Setting focuses, selects and scrolls to the item; an index outside
    ''' the list is silently ignored.
    ''' </summary>
    Public Property SelectedIndex As Integer
        Get
            Dim retIndex As Integer = -1

            Try
                retIndex = listDialog.SelectedIndices(0)
            Catch ex As Exception
            End Try

            Return retIndex
        End Get
        Set(value As Integer)
            Try
                listDialog.Items(value).Focused = True
                listDialog.Items(value).Selected = True
                listDialog.EnsureVisible(value)
            Catch ex As Exception
            End Try

        End Set
    End Property

    ''' <summary>
    ''' Gives the element name of the selected dialog, Dialog_ plus the item text, or an empty
    ''' string with no selection. SetButtonControl reads DialogMode under this name.
    ''' </summary>
    Public ReadOnly Property SelectedDialogID As String
        Get
            Dim retString As String = ""

            If (SelectedIndex > -1) Then
                retString = "Dialog_" & listDialog.Items(SelectedIndex).Text
            End If

            Return retString
        End Get

    End Property
#End Region

End Class
