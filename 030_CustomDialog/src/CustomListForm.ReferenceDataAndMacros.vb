' Connects the custom-dialog editor controls to an in-memory Serializer store, in which each
' dialog lives under a category named "Dialog_" plus its ID. Most handlers return when slctFlg is
' False; otherwise they write one value, save the whole store to the temp file in tempFolder, and
' set flagDataChanged. RefreshList rebuilds the dialog list and selector combo from the
' DialogSetting.DialogList entries, and can pull file-based dialogs into the store. Single dialogs
' can be loaded from or saved to .dld files, a preview lets the user place and size a dialog, and
' macro files can be chosen for the load and closing events.
Imports System.IO
Imports System.ComponentModel
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_CustomControl
Imports UnitDataControl
Imports ProcItemFormXP
Imports VariableManager
Imports AppFrameLib
Partial Public Class CustomListForm
    Inherits FZ_PanDAForm.FZ_PanDAForm


#Region " 変数 "

    'カスタムダイアログを表示する対象となるシーン
    Public ReadOnly Property SelectedSceneNo() As Integer
        Get
            ' This needs a selected item in the scene combo, because ToString is called on it
            ' directly. Callers treat a negative result as no scene and fall back to GetSceneNo.
            Return Common.GetSceneNoFromTitle(cmbDisplayTargetSceneNo.SelectedItem.ToString)
        End Get
    End Property
#End Region

#Region "参照データ"

    ''' <summary>
    ''' The slctFlg guard lets code change this control without writing to the store; the writing
    ''' only happens when slctFlg is True.
    ''' </summary>
    Private Sub numColorBTargetDataNo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numColorBTargetDataNo.ValueChanged
        If slctFlg = False Then Return

        ' The category comes from the ID box, so ID "D1" writes to "Dialog_D1". The value is
        ' stored as a Double.
        Serializer.SetValue("Dialog_" & skbDialogID.TextString, "ColorBTargetDataNo", GetType(Double), numColorBTargetDataNo.Value)
        ' The whole store is saved after every single edit, so the temp file always matches what
        ' the controls show.
        Serializer.Save(tempFolder & Common.GetTempFileName(), True)
        flagDataChanged = True

    End Sub

    ''' <summary>
    ''' Same store-and-save pattern as above, with the key ScatteringRTargetDataNo.
    ''' </summary>
    Private Sub numScatteringRTargetDataNo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numScatteringRTargetDataNo.ValueChanged
        If slctFlg = False Then Return

        Serializer.SetValue("Dialog_" & skbDialogID.TextString, "ScatteringRTargetDataNo", GetType(Double), numScatteringRTargetDataNo.Value)
        Serializer.Save(tempFolder & Common.GetTempFileName(), True)
        flagDataChanged = True

    End Sub

    ''' <summary>
    ''' Same pattern, with the key ScatteringGTargetDataNo.
    ''' </summary>
    Private Sub numScatteringGTargetDataNo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numScatteringGTargetDataNo.ValueChanged
        If slctFlg = False Then Return

        Serializer.SetValue("Dialog_" & skbDialogID.TextString, "ScatteringGTargetDataNo", GetType(Double), numScatteringGTargetDataNo.Value)
        Serializer.Save(tempFolder & Common.GetTempFileName(), True)
        flagDataChanged = True

    End Sub

    ''' <summary>
    ''' Same pattern, with the key ScatteringBTargetDataNo.
    ''' </summary>
    Private Sub numScatteringBTargetDataNo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numScatteringBTargetDataNo.ValueChanged
        If slctFlg = False Then Return

        Serializer.SetValue("Dialog_" & skbDialogID.TextString, "ScatteringBTargetDataNo", GetType(Double), numScatteringBTargetDataNo.Value)
        Serializer.Save(tempFolder & Common.GetTempFileName(), True)
        flagDataChanged = True

    End Sub

    ''' <summary>
    ''' Same pattern, with the key BinUpperDataNo.
    ''' </summary>
    Private Sub numBinUpperDataNo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBinUpperDataNo.ValueChanged
        If slctFlg = False Then Return

        Serializer.SetValue("Dialog_" & skbDialogID.TextString, "BinUpperDataNo", GetType(Double), numBinUpperDataNo.Value)
        Serializer.Save(tempFolder & Common.GetTempFileName(), True)
        flagDataChanged = True

    End Sub

    ''' <summary>
    ''' Same pattern, with the key BinLowerDataNo.
    ''' </summary>
    Private Sub numBinLowerDataNo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBinLowerDataNo.ValueChanged
        If slctFlg = False Then Return

        Serializer.SetValue("Dialog_" & skbDialogID.TextString, "BinLowerDataNo", GetType(Double), numBinLowerDataNo.Value)
        Serializer.Save(tempFolder & Common.GetTempFileName(), True)
        flagDataChanged = True

    End Sub

    ''' <summary>
    ''' Same pattern, with the key BinReverseDataNo.
    ''' </summary>
    Private Sub numBinReverseDataNo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBinReverseDataNo.ValueChanged
        If slctFlg = False Then Return

        Serializer.SetValue("Dialog_" & skbDialogID.TextString, "BinReverseDataNo", GetType(Double), numBinReverseDataNo.Value)
        Serializer.Save(tempFolder & Common.GetTempFileName(), True)
        flagDataChanged = True

    End Sub

    ''' <summary>
    ''' One handler serves both the width box and the height box, and it reads both boxes each time.
    ''' A change to either one writes the full size, for example 400 and 300 become Size(400, 300).
    ''' </summary>
    Private Sub numDialogSize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numDialogWidth.ValueChanged, numDialogHeight.ValueChanged
        If slctFlg = False Then Return

        Dim formSize As Size
        formSize.Width = CInt(numDialogWidth.Value)
        formSize.Height = CInt(numDialogHeight.Value)

        ' The size belongs to the dialog's nested ".Panel1.TabControl" category, not to the dialog
        ' category itself.
        Serializer.SetValue("Dialog_" & skbDialogID.TextString & ".Panel1.TabControl", "Size", GetType(Size), formSize)
        Serializer.Save(tempFolder & Common.GetTempFileName(), True)
        ' The dialog is redrawn only after the save, so the display uses the new size.
        DisplayDialog(skbDialogID.TextString)
        flagDataChanged = True

    End Sub

    ''' <summary>
    ''' One handler serves eleven reference buttons. The sender's Name decides which numeric box
    ''' receives the data number picked in DataReferenceForm.
    ''' </summary>
    Private Sub referenceData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnColorGTargetDataNo.Click, _
        btnColorRTargetDataNo.Click, _
        btnColorBTargetDataNo.Click, _
        btnScatteringRTargetDataNo.Click, _
        btnScatteringGTargetDataNo.Click, _
        btnScatteringBTargetDataNo.Click, _
        btnTargetPositionXDataNo.Click, _
        btnTargetPositionYDataNo.Click, _
        btnBinUpperDataNo.Click, _
        btnBinLowerDataNo.Click, _
        btnBinReverseDataNo.Click

        ' This uses the same fallback as btnLocation_Click: a negative scene number from the combo
        ' is replaced by GetSceneNo.
        Dim sceneNo As Integer = SelectedSceneNo
        If sceneNo < 0 Then sceneNo = GetSceneNo()

        ' If no unit is selected, -1 is passed to DataReferenceForm.
        Dim unitNo As Integer = -1
        If cmbDisplayTargetUnitNo.SelectedItem IsNot Nothing Then
            unitNo = Common.GetUnitNoFromTitle(cmbDisplayTargetUnitNo.SelectedItem.ToString())
        End If

        Dim frm As DataReferenceForm = New DataReferenceForm(sceneNo, unitNo)

        ' Only an OK result copies frm.dataNo; any other result leaves every box as it was.
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Every wired sender must be an ImageButton, or DirectCast throws.
            Dim btn As FZ_CustomControl.ImageButton = DirectCast(sender, FZ_CustomControl.ImageButton)
            ' When an assignment below changes a value, it raises that box's ValueChanged event,
            ' so boxes with handlers in this file store and save the new number through them.
            Select Case btn.Name
                Case "btnTargetPositionXDataNo"
                    numTargetPositionXDataNo.Value = frm.dataNo
                Case "btnTargetPositionYDataNo"
                    numTargetPositionYDataNo.Value = frm.dataNo
                Case "btnColorRTargetDataNo"
                    numColorRTargetDataNo.Value = frm.dataNo
                Case "btnColorGTargetDataNo"
                    numColorGTargetDataNo.Value = frm.dataNo
                Case "btnColorBTargetDataNo"
                    numColorBTargetDataNo.Value = frm.dataNo
                Case "btnScatteringRTargetDataNo"
                    numScatteringRTargetDataNo.Value = frm.dataNo
                Case "btnScatteringGTargetDataNo"
                    numScatteringGTargetDataNo.Value = frm.dataNo
                Case "btnScatteringBTargetDataNo"
                    numScatteringBTargetDataNo.Value = frm.dataNo
                Case "btnBinUpperDataNo"
                    numBinUpperDataNo.Value = frm.dataNo
                Case "btnBinLowerDataNo"
                    numBinLowerDataNo.Value = frm.dataNo
                Case "btnBinReverseDataNo"
                    numBinReverseDataNo.Value = frm.dataNo
            End Select
        End If

    End Sub

#End Region

#Region "ダイアログ一覧"

    ''' <summary>
    ''' Index 0 is the "none" entry that RefreshList and BtnFomat_Click add first. For it the
    ''' literal "None" is stored; any other entry stores its dialog ID text.
    ''' </summary>
    Private Sub cmbSelectedDialog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSelectedDialog.SelectedIndexChanged
        If slctFlg = False Then Return

        If cmbSelectedDialog.SelectedIndex = 0 Then
            Serializer.SetValue("DialogSetting.SelectedDialog", "DialogID", GetType(String), "None")
        Else
            Serializer.SetValue("DialogSetting.SelectedDialog", "DialogID", GetType(String), cmbSelectedDialog.SelectedItem.ToString())
        End If
        Serializer.Save(tempFolder & Common.GetTempFileName(), True)
        flagDataChanged = True

    End Sub

    ''' <summary>
    ''' Clears every dialog, but only after the user confirms with OK.
    ''' </summary>
    Private Sub BtnFomat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFomat.Click
        If FZ_CustomControl.MessageDialog.Show(Me, _
            GetText("DialogIfClear"), _
            GetText("DialogList"), _
            MessageBoxButtons.OKCancel, False) = Windows.Forms.DialogResult.OK Then


            ' slctFlg stays False while the store is emptied, so the deletions run without other
            ' handlers writing back.
            slctFlg = False 'セレクトフラグをFalseにする 

            Dim Sltd_ListCount As Integer = listDialog.Items.Count 'リストの数を取得

            For i As Integer = 0 To Sltd_ListCount - 1 'リストの分繰り返す
                ' Subitem 0 holds the dialog ID, as set by RefreshList.
                Dim Sltd_DialogID As String = listDialog.Items(i).SubItems(0).Text
                Dim Sltd_index As Integer = Common.FindString(cmbSelectedDialog, Sltd_DialogID)
                ' Each listed dialog's category is removed from the store.
                Serializer.DeleteElement("Dialog_" & Sltd_DialogID)
            Next

            Serializer.SetValue("DialogSetting.SelectedDialog", "DialogID", GetType(String), "None")
            ' RefreshList reads only as many DialogN entries as DialogCount says, so a count of 0
            ' gives an empty list.
            Serializer.SetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), 0)

            ' slctFlg is True again before the combo is reset. Setting SelectedIndex to 0 then
            ' runs cmbSelectedDialog_SelectedIndexChanged, which writes "None" and saves.
            slctFlg = True 'セレクトフラグをTrueにする 

            listDialog.Items.Clear() '全てのリストを消去
            cmbSelectedDialog.Items.Clear() '全てのリストを消去
            cmbSelectedDialog.Items.Add(none) 'noneを選択
            cmbSelectedDialog.SelectedIndex = 0 'noneを選択
            SetButtonControl() 'ボタン更新
            DisplayImage() '画面を再描画
            btnPaste.Enabled = False 'ボタン不可
            ' The temp file is deleted after the reset, and the folder is created again so later
            ' saves have a place to write.
            Common.DeleteFiles(tempFolder & Common.GetTempFileName())
            CreateDirectory(tempFolder)
            Me.flagDataChanged = True
        End If
    End Sub

#End Region

#Region "位置"


    '位置決めボタンを押した
    Private Sub btnLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles btnLocation.Click

        '座標確認
        If IsValidDataSize() = False Then Return

        '現在のシーンNo
        Dim currentSceneNo As Integer = GetSceneNo()

        'パネルが参照するシーンNo
        Dim panelSceneNo As Integer = SelectedSceneNo
        ' Same fallback: a negative scene from the combo means the scene reported by GetSceneNo.
        If panelSceneNo < 0 Then panelSceneNo = GetSceneNo()

        'パネルが参照するシーンNoが変わる
        If panelSceneNo >= 0 AndAlso currentSceneNo <> panelSceneNo Then
            ' --- currentSceneNo != panelSceneNo の場合は、シーンを変更する
            ChangeScene(panelSceneNo)
        End If

        'プレビュー作成
        Dim frm As ICustomForm = CreatePreviewForm(True)
        ' CreatePreviewForm can return Nothing; in that case the preview is skipped and only the
        ' scene is restored.
        If frm IsNot Nothing Then
            ' If the preview reports an error it is not shown, but it is still disposed below.
            If frm.Error = False Then
                'プレビューオープン
                AddHandler DirectCast(frm, Form).Activated, _
                    AddressOf CustomForm_Activated
                ' While the modal preview runs, its Activated event hides this editor through
                ' CustomForm_Activated. The editor is made visible again after the preview closes.
                DirectCast(frm, Form).ShowDialog()
                ' The handler is unhooked once the preview closes, so the form being disposed
                ' keeps no link to this editor.
                RemoveHandler DirectCast(frm, Form).Activated, _
                    AddressOf CustomForm_Activated

                'プレビュークローズ

                ' ダイアログが非表示になっているので, 再表示
                Me.Visible = True

                ' Only SELECTION dialogs copy the preview's size back into the width and height
                ' boxes, after leaving resize mode. Every kind copies the position back.
                If dialogKindIndex = DIALOG_TYPE.SELECTION Then
                    DirectCast(frm, CustomForm).SetResizeMode(False)
                    numDialogWidth.Value = DirectCast(frm, Form).Width
                    numDialogHeight.Value = DirectCast(frm, Form).Height
                End If
                ' Assigning these boxes runs their own change handlers, where present, in the same
                ' way as the size boxes.
                numDialogX.Value = DirectCast(frm, Form).Location.X
                numDialogY.Value = DirectCast(frm, Form).Location.Y
            End If

            ' Disposal also covers previews that reported an error and were never shown.
            DirectCast(frm, Form).Dispose()
        End If

        ' --- 開始時のシーンに戻す
        If currentSceneNo <> GetSceneNo() Then ChangeScene(currentSceneNo)

    End Sub

    'プレビュー表示中は自身を非表示にする
    Private Sub CustomForm_Activated(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs)
        ' Runs each time the preview activates, so the editor stays hidden behind it.
        Me.Hide()
    End Sub

#End Region

#Region "マクロを使用する"

    ''' <summary>
    ''' Stores the chosen macro file name and points both event editors at that file.
    ''' </summary>
    Private Sub cmbMacroList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMacroList.SelectedIndexChanged
        If slctFlg = False Then Return

        ' The category comes from the focused list item rather than the ID box, so a focused item
        ' is required.
        Dim strCatego As String = "Dialog_" & listDialog.FocusedItem.SubItems(0).Text

        ' SelectedItem is stored as it is, which includes Nothing when the selection is cleared.
        Serializer.SetValue(strCatego, "MacroFileName", GetType(String), cmbMacroList.SelectedItem)
        Serializer.Save(tempFolder & Common.GetTempFileName(), True)

        If cmbMacroList.SelectedItem IsNot Nothing Then
            ' For example, "a.mcr" becomes <DialogMacro path>\MacroProgram\a.mcr. The load event
            ' and the closing event share this path.
            Dim path As String = System.IO.Path.Combine(GetFzPath(FzPathKind.DialogMacro), "MacroProgram\" & cmbMacroList.SelectedItem.ToString())
            skbFormLoadEvent.MacroFilePath = path
            skbFormClosingEvent.MacroFilePath = path
        Else
            skbFormLoadEvent.MacroFilePath = ""
            skbFormClosingEvent.MacroFilePath = ""
        End If
        flagDataChanged = True
    End Sub

#End Region

#Region "入出力処理"
    ''' <summary>
    ''' Only DIALOG_VERSION100 leaves these controls editable; any other mode disables all of them.
    ''' </summary>
    Private Sub MaskControl(ByVal dialogFileMode As Integer)
        Dim editable As Boolean = False
        If dialogFileMode = DIALOG_VERSION.DIALOG_VERSION100 Then
            editable = True
        End If

        skbDialogTitle.Enabled = editable
        cmbDisplayTargetSceneNo.Enabled = editable
        cmbDisplayTargetUnitNo.Enabled = editable
        skbTargetUnitLabel.Enabled = editable
        numDialogX.Enabled = editable
        numDialogY.Enabled = editable
        btnLocation.Enabled = editable
        btnLocation.Enabled = editable
        numDialogWidth.Enabled = editable
        numDialogHeight.Enabled = editable

        ' Turning off a panel turns off every control inside it.
        pnlBinarySet.Enabled = editable
        pnlColorExtract.Enabled = editable
        pnlCustom.Enabled = editable
        pnlPositionSet.Enabled = editable
        pnlRegionSet.Enabled = editable

        btnEdit.Enabled = editable


        btnColorBTargetDataNo.Enabled = editable
        btnColorGTargetDataNo.Enabled = editable
        btnColorRTargetDataNo.Enabled = editable

        btnBinLowerDataNo.Enabled = editable
        btnBinReverseDataNo.Enabled = editable
        btnBinUpperDataNo.Enabled = editable

    End Sub

    ''' <summary>
    ''' Loads one dialog from a .dld file and adds it to the list.
    ''' </summary>
    Private Sub btnLoadSingle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadSingle.Click

        Using explorer As FZ_CustomControl.FileExplorer = New FZ_CustomControl.FileExplorer()
            explorer.Filter = GetText("DialogFile2")
            explorer.FilterIndex = 0
            explorer.ModeOpen = True
            explorer.RootFolder = GetFzPath(FzPathKind.Root)
            explorer.SelectedFolder = GetFzPath(FzPathKind.Data)
            ' RAMDISK is offered as an extra folder in the browser.
            explorer.ExSupportFolder = New String() {"RAMDISK"}
            Dim ret As DialogResult = explorer.ShowDialog()
            Dim OpenFolder As String = explorer.SelectedFolder
            Dim FileName As String = System.IO.Path.Combine(explorer.SelectedFolder, explorer.SelectedFile)
            ' Cancel returns here, and any other result that is not OK returns on the next line.
            If ret = Windows.Forms.DialogResult.Cancel Then Return
            If ret <> Windows.Forms.DialogResult.OK Then Return

            ' The extension check is case-sensitive, so a name ending in ".DLD" is rejected.
            If Not FileName.EndsWith(".dld") Then
                FZ_CustomControl.MessageDialog.Show(Me, GetText("ErrorXML2"), GetText("ErrorTitle"), False)
                Return
            End If

            Try
                ' The file is parsed once, only to check it. An errFlag or any exception shows the
                ' same XML error and adds nothing.
                Dim newSerializer As Serializer = New Serializer(FileName, "CustomDialog", True)
                If newSerializer.errFlag Then
                    FZ_CustomControl.MessageDialog.Show(Me, GetText("ErrorXML2"), GetText("ErrorTitle"), False)
                    Return
                End If
                ' The dialog is actually added by AddSingleXmlDialogProc, which marks it as
                ' DIALOG_VERSION100.
                AddSingleXmlDialogProc(FileName, DIALOG_VERSION.DIALOG_VERSION100, 0)
            Catch ex As Exception
                FZ_CustomControl.MessageDialog.Show(Me, GetText("ErrorXML2"), GetText("ErrorTitle"), False)
                Return
            End Try

            ' RefreshList(False) skips restoring the old selection, so the next line can select
            ' the last row instead.
            RefreshList(False)
            SelectedIndex = listDialog.Items.Count - 1
            SetButtonControl()
            DisplayImage()
        End Using

    End Sub

    ''' <summary>
    ''' Writes only the focused dialog to a .dld file.
    ''' </summary>
    Private Sub btnSaveSingle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSingle.Click

        ' A focused item must exist, because the default file name and the saved category both
        ' come from it.
        If IsNothing(listDialog.FocusedItem) Then Exit Sub

        Using explorer As FZ_CustomControl.FileExplorer = New FZ_CustomControl.FileExplorer()
            explorer.Filter = GetText("DialogFile2")
            explorer.FilterIndex = 0
            explorer.RootFolder = GetFzPath(FzPathKind.Root)
            explorer.SelectedFolder = GetFzPath(FzPathKind.Data)
            explorer.ExSupportFolder = New String() {"RAMDISK"}
            ' The suggested file name is the title column plus ".dld", so title "Check" gives
            ' "Check.dld".
            explorer.SelectedFile = listDialog.FocusedItem.SubItems(1).Text & ".dld"

            Dim ret As DialogResult = explorer.ShowDialog()
            Dim FileName As String = System.IO.Path.Combine(explorer.SelectedFolder, explorer.SelectedFile)
            ' Only Cancel ends the save here; every other result goes on to CheckFile.
            If ret = Windows.Forms.DialogResult.Cancel Then
                ' 終了
                Return
            End If

            ' --- ファイルの存在チェック
            ret = CheckFile(FileName)
            ' The save continues only when CheckFile returns Yes; any other answer returns without
            ' writing.
            If ret = Windows.Forms.DialogResult.Yes Then
                Dim i As Integer
                For i = 0 To listDialog.Items.Count - 1
                    ' The list index is rewritten from the current row order. Three rows give
                    ' Dialog0 to Dialog2 and a DialogCount of 3.
                    Serializer.SetValue("DialogSetting.DialogList", "Dialog" & i.ToString, GetType(String), "Dialog_" & listDialog.Items(i).SubItems(0).Text)
                Next
                Serializer.SetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), listDialog.Items.Count)
                Try
                    ' SaveSingle writes the focused dialog's category under the root name
                    ' "CustomDialog".
                    Serializer.SaveSingle(FileName, "CustomDialog", "Dialog_" & listDialog.FocusedItem.SubItems(0).Text)
                Catch ex As Exception
                    Dim errorTitle As String = GetText("ErrorTitle")
                    Dim err As String = GetText("SaveErrorAccess1") & vbCrLf & _
                       GetText("SaveErrorAccess2")
                    FZ_CustomControl.MessageDialog.Show(err, errorTitle)
                    Return
                End Try
            Else
                Return
            End If
        End Using

    End Sub

#End Region

#Region "マクロ"
    ''' <summary>
    ''' Turns macro use on or off for the focused dialog and stores the result as MacroMode.
    ''' </summary>
    Private Sub chkUseMacro_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseMacro.CheckStateChanged
        If slctFlg = False Then Return

        Dim CategoryText As String
        Dim MacroMode As Integer = 0
        ' When an item was selected, clearing it raises cmbMacroList_SelectedIndexChanged, which
        ' also stores a file name of Nothing.
        If chkUseMacro.Checked = False Then
            cmbMacroList.SelectedItem = Nothing
            skbFormLoadEvent.TextString = ""
            skbFormClosingEvent.TextString = ""
            MacroMode = DIALOG_MACRO_MODE.UNUSED
        Else
            MacroMode = DIALOG_MACRO_MODE.USED
        End If
        ' The macro paths are cleared on both branches, so a new selection in the combo has to set
        ' them again.
        skbFormLoadEvent.MacroFilePath = ""
        skbFormClosingEvent.MacroFilePath = ""
        ' The combo and both event editors become enabled or disabled together with the checkbox.
        cmbMacroList.Enabled = chkUseMacro.Checked
        skbFormLoadEvent.Enabled = chkUseMacro.Checked
        skbFormClosingEvent.Enabled = chkUseMacro.Checked

        CategoryText = "Dialog_" & listDialog.FocusedItem.SubItems(0).Text
        ' MacroMode is stored as an integer value of DIALOG_MACRO_MODE.
        Serializer.SetValue(CategoryText, "MacroMode", GetType(Integer), MacroMode)
        Serializer.Save(tempFolder & Common.GetTempFileName(), True)

        flagDataChanged = True
    End Sub

    ''' <summary>
    ''' Stores the load-event text under the focused dialog's category, so a focused item is
    ''' required.
    ''' </summary>
    Private Sub skbFormLoadEvent_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbFormLoadEvent.ValueChanged
        If slctFlg = False Then Return

        Dim strCatego As String = "Dialog_" & listDialog.FocusedItem.SubItems(0).Text

        Serializer.SetValue(strCatego, "FormLoadEvent", GetType(String), skbFormLoadEvent.TextString)
        Serializer.Save(tempFolder & Common.GetTempFileName(), True)
        flagDataChanged = True
    End Sub

    ''' <summary>
    ''' Stores the closing-event text in the same way as the load event.
    ''' </summary>
    Private Sub skbFormClosingEvent_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbFormClosingEvent.ValueChanged
        If slctFlg = False Then Return

        Dim strCatego As String = "Dialog_" & listDialog.FocusedItem.SubItems(0).Text

        Serializer.SetValue(strCatego, "FormClosingEvent", GetType(String), skbFormClosingEvent.TextString)
        Serializer.Save(tempFolder & Common.GetTempFileName(), True)
        flagDataChanged = True
    End Sub

    ''' <summary>
    ''' Fills the macro combo with the .mcr files in the MacroProgram folder.
    ''' </summary>
    Private Sub CreateMacroList(ByVal strSettingData As Object)
        Dim strMacro() As String = Nothing
        Dim strMacroPath As String = System.IO.Path.Combine(GetFzPath(FzPathKind.DialogMacro), "MacroProgram\*.mcr")
        Dim strSplit() As String
        GetFileList(strMacroPath, 1, strMacro)
        cmbMacroList.Items.Clear()
        For Each s As String In strMacro
            ' For each entry, only the text before the first backslash is listed.
            strSplit = Split(s, "\")
            cmbMacroList.Items.Add(strSplit(0))
        Next

        ' A saved name that is not among the files is inserted at the top, so it stays selectable.
        ' For example, a missing "old.mcr" becomes item 0.
        If Not String.IsNullOrEmpty(strSettingData) Then
            If Not cmbMacroList.Items.Contains(strSettingData) Then
                cmbMacroList.Items.Insert(0, strSettingData)
            End If
        End If

        ' With no files and no saved name, the combo is left empty.
        If cmbMacroList.Items.Count = 0 Then
            Return
        End If
        cmbMacroList.Text = 0
    End Sub

    ''' <summary>
    ''' Remembers the current text, runs the manager, rebuilds the list from disk, and then puts the
    ''' remembered text back.
    ''' </summary>
    Private Sub btnMacroProgramManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMacroProgramManager.Click
        Dim lastSelectMacro As String = cmbMacroList.Text()
        MacroProgramManager_Open(False)
        CreateMacroList(lastSelectMacro)
        cmbMacroList.Text = lastSelectMacro
    End Sub

    ''' <summary>
    ''' Starts MacroLibraryManager.exe from the core path with arguments in the form /d
    ''' "&lt;MacroProgram folder&gt;" /t "&lt;title&gt;".
    ''' </summary>
    Public Sub MacroProgramManager_Open(ByVal modeless As Boolean)
        Dim execFile As String = System.IO.Path.Combine(GetCoreRAPath(), "MacroLibraryManager.exe")
        Dim param As String
        Dim folder As String = System.IO.Path.Combine(GetFzPath(FzPathKind.DialogMacro), "MacroProgram")
        Dim title As String = GetText("DialogMacroProgramManager")
        param = String.Format("/d ""{0}"" /t ""{1}""", folder, title)

        ' btnMacroProgramManager_Click passes False and rebuilds the macro list as soon as this
        ' returns.
        If modeless Then
            FZ_FormBase.FZ_FormBase.Execute2(execFile, param)
        Else
            FZ_FormBase.FZ_FormBase.Execute(execFile, param)
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Rebuilds the dialog list and the selector combo from the store. If bSelect is True, it then
    ''' restores a selection index that fits the new row count.
    ''' </summary>
    Private Sub RefreshList(Optional ByVal bSelect As Boolean = True)
        Dim lastSelectedIndex As Integer = 0
        ' If reading SelectedIndex throws, the exception is ignored and 0 is kept.
        Try
            lastSelectedIndex = SelectedIndex
        Catch ex As Exception
        End Try

        ' BeginUpdate stops redrawing while both lists are cleared and filled again; EndUpdate is
        ' called at the end.
        listDialog.BeginUpdate()
        listDialog.Items.Clear()
        ' The combo text is kept here so it can be restored after the rebuild.
        Dim lastText As String = cmbSelectedDialog.Text
        cmbSelectedDialog.BeginUpdate()
        cmbSelectedDialog.Items.Clear()
        cmbSelectedDialog.Items.Add(none)

        Dim dialog_index As Integer
        Dim dialogCount As Integer = 0
        ' Only entries Dialog0 up to DialogCount-1 are read.
        Serializer.GetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), dialogCount)

        For dialog_index = 0 To dialogCount - 1
            'リストのインスタンスを作成
            Dim dialogHead As String = ""
            ' dialogHead is a category name such as "Dialog_D1", as written by
            ' btnSaveSingle_Click.
            Serializer.GetValue("DialogSetting.DialogList", "Dialog" & dialog_index.ToString, GetType(String), dialogHead)
            Dim LviItem As System.Windows.Forms.ListViewItem = Nothing
            LviItem = New System.Windows.Forms.ListViewItem
            Dim i As Integer
            'サブアイテムを追加
            For i = 0 To 3
                LviItem.SubItems.Add("-")
            Next


            Dim DialogID As String = ""
            Serializer.GetValue(dialogHead, "DialogID", GetType(String), DialogID)
            ' Subitem 0 is the item's own text, so the row shows the dialog ID.
            LviItem.SubItems.Item(0).Text = DialogID

            ' If the store has no DialogMode, BY_PRESET is kept.
            Dim dialogMode As Integer = DIALOG_MODE.BY_PRESET

            Serializer.GetValue(dialogHead, "DialogMode", GetType(String), dialogMode)
            ' A file-based dialog takes its contents from an external file each time the list is
            ' rebuilt.
            If dialogMode = DIALOG_MODE.BY_FILE Then
                Dim isError As Boolean = False
                Dim dialogFileName As String = ""
                Serializer.GetValue(dialogHead, "DialogFileName", GetType(String), dialogFileName)
                Dim regionFolderPath As String
                ' A bare name is looked up in CustomDialog\DialogGallery, so "a.dld" becomes
                ' <CustomDialog>\DialogGallery\a.dld. Any name with a backslash is resolved under
                ' the DRAM path, so "sub\a.dld" becomes <DRAM>\sub\a.dld.
                If dialogFileName.IndexOf("\") = -1 Then
                    regionFolderPath = System.IO.Path.Combine(GetFzPath(FzPathKind.CustomDialog), "DialogGallery")
                Else
                    regionFolderPath = GetFzPath(FzPathKind.DRAM)
                End If

                If FZ_FormBase.FZ_FormBase.IsExistFile(System.IO.Path.Combine(regionFolderPath, dialogFileName)) = False Then
                    isError = True
                End If

                ' The file is parsed even if it was not found; both a missing file and an errFlag
                ' mark the row as an error.
                Dim s As New Serializer(System.IO.Path.Combine(regionFolderPath, dialogFileName), "CustomDialog", True)
                If s.errFlag Then
                    isError = True
                End If

                ' A failed row is kept in the list with its Tag set to "NG", and its stored
                ' category is left unchanged.
                If isError Then
                    LviItem.Tag = "NG"
                Else
                    ' The file's "Dialog_ExportedDialog" element is copied in as "Dialog_" plus
                    ' the ID. The ID, mode and file name are then written again so they match this
                    ' entry, not the file.
                    Me.Serializer.ImportElements(s, "Dialog_ExportedDialog", Me.Serializer, "Dialog_" & DialogID)
                    Me.Serializer.SetValue("Dialog_" & DialogID, "DialogID", GetType(String), DialogID)
                    Me.Serializer.SetValue("Dialog_" & DialogID, "DialogMode", GetType(Integer), DIALOG_MODE.BY_FILE)
                    Me.Serializer.SetValue("Dialog_" & DialogID, "DialogFileName", GetType(String), dialogFileName)
                End If
            End If
            Dim DialogTitle As String = ""
            Serializer.GetValue(dialogHead, "DialogTitle", GetType(String), DialogTitle)
            ' The stored title is passed through ConvertToLocalizedText before it is shown.
            LviItem.SubItems.Item(1).Text = MessageManager.ConvertToLocalizedText(DialogTitle)

            Dim DialogKind As Integer = 0
            Serializer.GetValue(dialogHead, "DialogKind", GetType(Integer), DialogKind)
            ' The numeric DialogKind is shown through its display name.
            LviItem.SubItems.Item(2).Text = Common.GetDialogKindName(DialogKind)

            Dim Macro As String = ""
            ' The fourth column shows DialogFileName when it is set; otherwise it keeps its "-".
            Serializer.GetValue(dialogHead, "DialogFileName", GetType(String), Macro)
            If Macro <> "" Then
                LviItem.SubItems.Item(3).Text = Macro
            End If

            listDialog.Items.Add(LviItem)
            ' The combo has "none" at index 0, so each dialog's combo index is its list index plus
            ' 1.
            cmbSelectedDialog.Items.Add(DialogID)
        Next
        ' If the restored text matches no entry, the combo does not select anything.
        cmbSelectedDialog.Text = lastText

        cmbSelectedDialog.EndUpdate()
        listDialog.EndUpdate()

        If bSelect Then
            ' An index of -1 becomes 0 when there are rows, so a row gets selected.
            If lastSelectedIndex = -1 AndAlso 0 < listDialog.Items.Count Then lastSelectedIndex = 0

            ' An old index past the end is clamped to the last row. For example, 5 with three rows
            ' gives 2, and with no rows it gives -1.
            If lastSelectedIndex < listDialog.Items.Count Then
                SelectedIndex = lastSelectedIndex
            Else
                SelectedIndex = listDialog.Items.Count - 1
            End If
        End If
    End Sub
End Class
