' Keeps a list of custom dialogs in step across a ListView, a combo box and the XML model held by
' Serializer, where each dialog lives in an element named "Dialog_" plus its name. The constructor
' hides features that are not allowed, places the property panels and resets a temp folder, and
' Load sizes the form. Add, Copy, Paste and Delete change the list and the XML, rebuild the
' "DialogSetting.DialogList" entries, then call RefreshList, SetButtonControl and DisplayImage. OK
' writes the model to CustomDialog.xml in the data folder, and Cancel asks first if anything
' changed; both delete the temp file.
Imports FZ_CustomControl
Imports System.IO
Imports System.Xml
Imports FZ_FormBase.FZ_FormBase
Imports VariableManager

Partial Public Class CustomListForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' The second feature check hides btnMacroProgramManager again, so the button stays hidden
    ''' whenever the CustomDialog macro feature is off, even if MacroProgram is allowed.
    ''' </summary>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If Not Common.IsAllowedFeatures("UIMacro", "MacroProgram") Then
            btnMacroProgramManager.Visible = False
        End If
        If Not Common.IsAllowedFeatures("UIMacro", "CustomDialog") Then
            chkUseMacro.Visible = False
            cmbMacroList.Visible = False
            skbFormLoadEvent.Visible = False
            skbFormClosingEvent.Visible = False
            btnMacroProgramManager.Visible = False
            lblFormLoadEvent.Visible = False
            lblFormClosingEvent.Visible = False
        End If
        If Not Common.IsAllowedFeatures("BaseData", "DialogGallery") Then
            ' A width of 0 hides the column but keeps it, so SubItems indexes used elsewhere stay
            ' the same.
            clmDialogFileName.Width = 0
        End If
        If Not Common.IsAllowedFeatures("SaveLoad", "DialogData") Then
            btnSaveSingle.Visible = False
            btnLoadSingle.Visible = False
        End If
        ' 共通プロパティでカスタムダイアログを登録する
        Me.grpProperty.Controls.Add(Me.pnlCustom)
        ' All five panels get the same spot inside grpProperty, so they lie on top of each other.
        Me.grpProperty.Controls.Add(Me.pnlColorExtract)
        Me.grpProperty.Controls.Add(Me.pnlPositionSet)
        Me.grpProperty.Controls.Add(Me.pnlRegionSet)
        Me.grpProperty.Controls.Add(Me.pnlBinarySet)
        Me.pnlCustom.Location = New Point(8, 270)
        Me.pnlColorExtract.Location = New Point(8, 270)
        Me.pnlPositionSet.Location = New Point(8, 270)
        Me.pnlRegionSet.Location = New Point(8, 270)
        Me.pnlBinarySet.Location = New Point(8, 270)

        OpenTextData("CustomDialog")
        Try
            ' Any temp file left from earlier is removed before the folder is created; if either
            ' step throws, err_Flag is set and the constructor ends after showing a memory error.
            DeleteFiles(tempFolder + GetTempFileName)
            CreateDirectory(tempFolder)
        Catch ex As Exception
            'エラーメッセージを出して終了
            Dim title As String = Me.GetText("ErrorTitle")
            Dim msg As String = Me.GetText("ErrorMemory")
            FZ_CustomControl.MessageDialog.Show(msg, title)
            err_Flag = True
            Return
        End Try


    End Sub


    ' データロード
    Private Shadows Sub CustomListForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' On Windows CE the form has no border and covers the whole primary screen; on other
        ' platforms it has a fixed border with a control box.
        If Environment.OSVersion.Platform <> PlatformID.WinCE Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.ControlBox = True
        Else
            'キーパッドやコントロールパネルなどが表示された時もサイズが変わらないようにする
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            Me.ControlBox = False
            With Screen.PrimaryScreen.Bounds
                Me.Height = .Height
                Me.Width = .Width
            End With
        End If
        SetMessageText()
        InitControl(False)
        skbFormLoadEvent.ForMacroCommand = True
        skbFormClosingEvent.ForMacroCommand = True
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Nothing is disposed, written or closed unless IsValidDataSize passes.
        If Not IsValidDataSize() Then
            Return
        End If

        ' プレビュー用一時イメージを破棄
        If Not tempBMP Is Nothing Then
            tempBMP.Dispose()
        End If
        picPreview.PanelImage = Nothing

        ' The list entries are rebuilt from the ListView order: items named A, B and C give
        ' Dialog0="Dialog_A", Dialog1="Dialog_B", Dialog2="Dialog_C" and DialogCount=3.
        For i As Integer = 0 To listDialog.Items.Count - 1 Step 1
            Serializer.SetValue("DialogSetting.DialogList", "Dialog" + i.ToString, GetType(String), "Dialog_" + listDialog.Items.Item(i).SubItems.Item(0).Text)
        Next
        Serializer.SetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), listDialog.Items.Count)
        ' Copy_Dialog only holds the copy buffer, so it is removed before the final save.
        If Serializer.ElementExist("Copy_Dialog") Then
            Serializer.DeleteElement("Copy_Dialog")
        End If
        Serializer.Save(GetFzPath(FzPathKind.Data) + "CustomDialog.xml", False)

        DeleteFiles(tempFolder + GetTempFileName)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The confirmation only appears after an add, paste or delete has set flagDataChanged;
        ' otherwise Cancel closes at once.
        If flagDataChanged Then
            If FZ_CustomControl.MessageDialog.Show(Me.GetText("DialogIfExit"), _
                Me.GetText("DialogList"), MessageBoxButtons.OKCancel) <> Windows.Forms.DialogResult.OK Then
                Return
            End If
        End If

        ' プレビュー用一時イメージを破棄
        If Not tempBMP Is Nothing Then
            tempBMP.Dispose()
        End If

        DeleteFiles(tempFolder + GetTempFileName)

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ' ダイヤログを追加する
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Not IsValidDataSize() Then
            Return
        End If

        Dim dlg As New SelectDialog()
        If dlg.ShowDialog() = DialogResult.OK Then
            dialogKindIndex = dlg.SelectedDialogKind
            ' Kinds below 7 go through DialogAddProc, and 7 or more add a gallery file by name; if
            ' either call returns False, the whole list form closes.
            If dlg.SelectedDialogKind < 7 Then
                If Not DialogAddProc(0, Nothing) Then
                    dlg.Dispose()
                    Me.Close()
                    Return
                End If
            Else
                If Not AddDialogGalleryProc(dlg.SelectedDialogFileName, 0, Nothing) Then
                    dlg.Dispose()
                    Me.Close()
                    Return
                End If
            End If
            RefreshList(False)
            ' The new dialog is added at the end, so the last index is selected.
            SelectedIndex = listDialog.Items.Count - 1
            SetButtonControl()
            DisplayImage()
            flagDataChanged = True
        End If
        dlg.Dispose()
    End Sub

    ' ダイヤログ 基本をコピー
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        ' Copy needs a focused item: it clones the ListView row, copies its XML element into
        ' Copy_Dialog and stores the current dialogKindIndex for Paste to use.
        If Not IsNothing(listDialog.FocusedItem) Then
            ' ListView コピー用リストViewに設定
            copyItem = listDialog.FocusedItem.Clone()

            ' XMLオブジェクト コピー用XMLオブジェクトに設定
            Serializer.CopyElements("Dialog_" & copyItem.SubItems(0).Text, "Copy_Dialog")
            copyDialogKindIndex = dialogKindIndex

            ' Paste is enabled only while the list is below MAX_DIALOG_NUM.
            If listDialog.Items.Count < MAX_DIALOG_NUM Then
                btnPaste.Enabled = True
            End If
            Serializer.Save(tempFolder + GetTempFileName, True)
        End If
    End Sub

    ' ダイヤログ 基本を貼り付け
    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        If Not IsValidDataSize() Then
            Return
        End If

        If IsNothing(copyItem) = False Then
            Dim addItem As ListViewItem = copyItem.Clone()
            ' The first free name is found by counting up: if Dialog0 and Dialog1 exist, j stops
            ' at 2 and the copy is named "Dialog2".
            Dim j As Integer = 0
            Dim dialogName As String = "Dialog" + j.ToString
            Do While IsExistName(dialogName)
                j = j + 1
                dialogName = "Dialog" + j.ToString
            Loop
            ' ListView コピーリストをAdd
            listDialog.Items.Add(addItem)
            ' Focus is moved to the pasted row so that FocusedItem below refers to it when it is
            ' renamed.
            listDialog.Items(listDialog.Items.Count - 1).Focused = True

            ' XMLオブジェクトを貼り付け
            Serializer.CopyElements("Copy_Dialog", "Dialog_" + dialogName)

            ' コンボボックスに追加
            cmbSelectedDialog.Items.Add(dialogName)

            ' slctFlg is cleared while every row is unselected and only the pasted row is
            ' selected, then set again.
            slctFlg = False
            For i As Integer = 0 To listDialog.Items.Count - 1 Step 1
                listDialog.Items.Item(i).Selected = False
            Next
            listDialog.Items(listDialog.Items.Count - 1).Selected = True
            slctFlg = True

            ' The cloned row still shows the source name, so its first column is replaced with the
            ' new unique name.
            listDialog.FocusedItem.SubItems(0).Text = dialogName

            ' The new name is written as DialogID under the element that SelectedDialogID names.
            Serializer.SetValue(SelectedDialogID, "DialogID", GetType(String), dialogName)

            For i As Integer = 0 To listDialog.Items.Count - 1 Step 1
                Serializer.SetValue("DialogSetting.DialogList", "Dialog" + i.ToString, GetType(String), "Dialog_" + listDialog.Items.Item(i).SubItems.Item(0).Text)
            Next
            Serializer.SetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), listDialog.Items.Count)

            ' The pasted dialog takes the kind saved at copy time, not the kind of the dialog
            ' picked last.
            dialogKindIndex = copyDialogKindIndex

            RefreshList(True)
            SetButtonControl()
            DisplayImage()
            flagDataChanged = True
        End If
    End Sub

    ' ダイヤログを削除
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Not IsNothing(listDialog.FocusedItem) Then
            Dim num As Integer
            ' The name is taken from the focused row before any removal, because it is needed to
            ' find the combo entry and the XML element.
            Dim index As Integer = listDialog.FocusedItem.Index
            ' ダイアログ名称
            Dim dialogName As String = listDialog.FocusedItem.SubItems(0).Text
            slctFlg = False
            ' コンボボックスから削除
            num = FindString(cmbSelectedDialog, dialogName)

            ' If the deleted dialog is the one chosen in the combo, the combo moves to entry 0 and
            ' the stored selection becomes "None".
            If num = cmbSelectedDialog.SelectedIndex Then
                cmbSelectedDialog.SelectedIndex = 0
                Serializer.SetValue("DialogSetting.SelectedDialog", "DialogID", GetType(String), "None")
            End If
            cmbSelectedDialog.Items.RemoveAt(num)
            Serializer.DeleteElement("Dialog_" & dialogName)

            ' XMLオブジェクト削除
            Serializer.DeleteElement("DialogSetting.DialogList")
            ' The list is rebuilt from the combo starting at index 1, so entry 0 is skipped: a
            ' combo holding [first, A, C] gives Dialog0="Dialog_A", Dialog1="Dialog_C" and
            ' DialogCount=2.
            For i As Integer = 1 To cmbSelectedDialog.Items.Count - 1 Step 1
                Serializer.SetValue("DialogSetting.DialogList", "Dialog" + (i - 1).ToString, GetType(String), "Dialog_" + cmbSelectedDialog.Items(i))
            Next

            Serializer.SetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), cmbSelectedDialog.Items.Count - 1)
            slctFlg = True
        End If
        ' The temp file is saved even when no row was focused.
        Serializer.Save(tempFolder + GetTempFileName, True)

        ' 表示を更新
        RefreshList(True)
        SetButtonControl()
        DisplayImage()
        flagDataChanged = True
    End Sub

    ' ダイヤログデータをファイルに保存
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim result As DialogResult
        Dim filename As String

        Using Dlg As New FileExplorer()
            Dlg.Filter = Me.GetText("DialogFile")
            Dlg.FilterIndex = 0
            Dlg.RootFolder = GetFzPath(FzPathKind.Root)
            Dlg.SelectedFolder = GetFzPath(FzPathKind.Log)
            Dlg.ExSupportFolder = New String() {"RAMDISK"}
            Dlg.SelectedFile = "CustomDialog.xml"
            result = Dlg.ShowDialog
            ' The path is built before the Cancel check; Cancel returns without writing.
            filename = System.IO.Path.Combine(Dlg.SelectedFolder, Dlg.SelectedFile)
            If result = Windows.Forms.DialogResult.Cancel Then Return
            ' Only a Yes from CheckFile writes the file; any other answer leaves without saving.
            result = CheckFile(filename)
            If result = Windows.Forms.DialogResult.Yes Then ' 上書き

                For i As Integer = 0 To listDialog.Items.Count - 1 Step 1
                    Serializer.SetValue("DialogSetting.DialogList", "Dialog" + i.ToString, GetType(String), "Dialog_" + listDialog.Items.Item(i).SubItems.Item(0).Text)
                Next
                Serializer.SetValue("DialogSetting.DialogList", "DialogCount", GetType(Integer), listDialog.Items.Count)
                Try
                    ' The file is written through savedSerializer, and Copy_Dialog is deleted from
                    ' it first, so the file has no copy buffer.
                    Dim savedSerializer As New Serializer(Serializer, "CustomDialog", True)

                    If savedSerializer.ElementExist("Copy_Dialog") Then
                        savedSerializer.DeleteElement("Copy_Dialog")
                    End If
                    savedSerializer.Save(filename, False)
                Catch ex As Exception
                    ' Any exception while building or saving shows an access error and stops;
                    ' nothing else is changed here.
                    Dim Title As String = Me.GetText("ErrorTitle")
                    Dim Msg As String = Me.GetText("SaveErrorAccess1") + "" + vbCrLf + Me.GetText("SaveErrorAccess2")
                    FZ_CustomControl.MessageDialog.Show(Msg, Title)
                    Return
                End Try
            End If
        End Using
    End Sub

End Class
