' Shows the nine layout slots (rows 0 to 8) in a list and lets the user edit, load, save, copy,
' paste, clear, pick a gallery for, or set properties on the selected slot. Each row is rebuilt
' from per-slot settings read through LayoutSetting, and changes go back through LayoutSetting
' calls or SetSystemData. After each change, if the slot is the active one (LayoutNo), the owner
' window's macro and layout are refreshed. Otherwise an option event is raised when the slot
' matches the stored I/O command key. Macros stay disabled on the owner while the form is open and
' are re-enabled and rebuilt on close. copyNum carries the copy source between Copy and Paste.
Imports System.IO

Public Class LayoutManagerForm

#Region " [Layout data] "
    ''' <summary>
    ''' Main window that opened this form; it must be set before Load, because Load and every
    ''' handler call into it.
    ''' </summary>
    Public _owner As MainWindow
    '-------------------------------------------------
    '[Initial data]
    '-------------------------------------------------
    Public LayoutNo As Integer = -1
    ''' <summary>
    ''' Localized texts cached in Load before any row is built. GetOutputStr/GetOutputIndex compare
    ''' against them, and strLayout is the prefix of default slot titles.
    ''' </summary>
    Private strLayout As String
    Private strOutputON As String
    Private strOutputOFF As String
    Private strOutputNoControl As String
    Private strNoSetting As String
    ''' <summary>
    ''' Raw title of each slot, indexed 0 to 8 to match the nine rows built in Load.
    ''' </summary>
    Private strLayoutName(8) As String
    ''' <summary>
    ''' Row index marked by Copy as the paste source; -1 means nothing is marked. Every load, save,
    ''' clear, gallery, paste or property change resets it, so a paste never uses a stale mark.
    ''' </summary>
    Private copyNum As Integer = -1

    ''' <summary>
    ''' Set only when the form closes to enter layout edit mode; FormClosing then skips
    ''' MeasureStart.
    ''' </summary>
    Private isEdit As Boolean = False

#End Region

#Region " [Method] "

    Private Sub OnUpdate()
    End Sub

    ''' <summary>
    ''' Maps a stored output code to its display text: 0 to OFF, 1 to ON, 2 to no control. Any other
    ''' value keeps the OFF text it started with.
    ''' </summary>
    Private Function GetOutputStr(ByVal Index As Integer) As String
        Dim strRet As String = strOutputOFF
        Select Case Index
            Case 0
                strRet = strOutputOFF
            Case 1
                strRet = strOutputON
            Case 2
                strRet = strOutputNoControl
            Case Else
                'ERROR
        End Select
        Return strRet
    End Function
    ''' <summary>
    ''' Reverse of GetOutputStr, used to turn the row text back into a code for the property dialog.
    ''' Text matching none of the three cached strings yields 0, so an unexpected label reads as
    ''' OFF.
    ''' </summary>
    Private Function GetOutputIndex(ByVal str As String) As Integer
        Dim nRet As Integer = 0
        Select Case str
            Case strOutputOFF
                nRet = 0
            Case strOutputON
                nRet = 1
            Case strOutputNoControl
                nRet = 2
        End Select
        Return nRet
    End Function

    ''' <summary>
    ''' Maps a power code 0 to 3 to its localized name; other values fall back to the OFF text set
    ''' first.
    ''' </summary>
    Private Function GetPowerStr(ByVal Index As Integer) As String
        Dim strRet As String = strOutputOFF
        Select Case Index
            Case 0
                strRet = GetText("NonPower")
            Case 1
                strRet = GetText("OperatorPower")
            Case 2
                strRet = GetText("SupervisorPower")
            Case 3
                strRet = GetText("AdministratorPower")
            Case Else
                'ERROR
        End Select
        Return strRet
    End Function
    ''' <summary>
    ''' Reverse of GetPowerStr by comparing against freshly fetched texts. The first match wins, and
    ''' unknown text gives 0.
    ''' </summary>
    Private Function GetPowerIndex(ByVal str As String) As Integer
        Dim nRet As Integer = 0
        Select Case str
            Case GetText("NonPower")
                nRet = 0
            Case GetText("OperatorPower")
                nRet = 1
            Case GetText("SupervisorPower")
                nRet = 2
            Case GetText("AdministratorPower")
                nRet = 3
        End Select
        Return nRet
    End Function

    'SendedCGという名称でレイアウトオプションの名称を変更する(UIでは「レイアウト名称」に統一する）
    'ただし、名称が未設定の場合は「レイアウト＋レイアウト番号」にする
    Private Property Layout_Title(ByVal Index As Integer) As String
        Get
            ' The stored title is read per call, so it always reflects the current settings. For
            ' example, slot 3 with no stored title returns strLayout & "3", the default name.
            Dim Data As New LayoutSetting(Index)
            Dim ret As String = ""
            Data.GetLayoutData("Layout_Title", ret)
            If ret = "" Then
                '未設定の場合はデフォルト名称を返す
                Return strLayout & Index
            End If
            '設定がある場合はその値を返す
            Return ret
        End Get
        Set(ByVal value As String)
            'デフォルト名称から時は設定値を削除する
            Try
                ' A value equal to the default name (strLayout & Index) is stored as an empty
                ' string under "Layout<n>_Title", so the slot keeps following the default name.
                ' Any exception from the write is caught and dropped with no message.
                If value = strLayout & Index Then
                    SetSystemData("PanDA", "Layout" & Index.ToString & "_Title", "")
                Else
                    SetSystemData("PanDA", "Layout" & Index.ToString & "_Title", value)
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property

    ''' <summary>
    ''' File name of the slot's gallery setting; UpdateButtonEnable treats a non-empty value as
    ''' "gallery assigned".
    ''' </summary>
    Private ReadOnly Property Layout_Gallery(ByVal Index As Integer) As String
        Get
            Dim layoutset As New LayoutSetting(Index)
            Return layoutset.LayoutSettingFileName
        End Get
    End Property

    ''' <summary>
    ''' Run output flag: 0 when unset, shown as OFF; any non-zero value is shown as ON.
    ''' </summary>
    Private Property Layout_RunOut(ByVal Index As Integer) As Integer
        Get
            Dim Data As New LayoutSetting(Index)
            Return Data.GetLayoutDataInt("Layout_runout", 0)
        End Get
        Set(ByVal value As Integer)
            Try
                SetSystemData("PanDA", "Layout" & Index.ToString & "_runout", CStr(value))
            Catch ex As Exception

            End Try
        End Set
    End Property

    ''' <summary>
    ''' Default output code, 2 (no control) when nothing is stored; the setter writes the number as
    ''' text under "Layout&lt;n&gt;_output".
    ''' </summary>
    Private Property Layout_Output(ByVal Index As Integer) As Integer
        Get
            Dim Data As New LayoutSetting(Index)
            Return Data.GetLayoutDataInt("Layout_output", 2)
        End Get
        Set(ByVal value As Integer)
            Try
                SetSystemData("PanDA", "Layout" & Index.ToString & "_output", CStr(value))
            Catch ex As Exception

            End Try
        End Set
    End Property

    ''' <summary>
    ''' Required power level code, 0 when unset; it is shown only in the extra column added under
    ''' the legacy security setting.
    ''' </summary>
    Private Property Layout_Power(ByVal Index As Integer) As Integer
        Get
            Dim Data As New LayoutSetting(Index)
            Return Data.GetLayoutDataInt("Layout_power", 0)
        End Get
        Set(ByVal value As Integer)
            Try
                SetSystemData("PanDA", "Layout" & Index.ToString & "_power", CStr(value))
            Catch ex As Exception

            End Try
        End Set
    End Property

    Private ReadOnly Property Layout_UseProgram(ByVal Index As Integer) As Integer
        Get
            Dim Data As New LayoutSetting(Index)
            Dim strVal As String
            strVal = Data.GetLayoutDataStr("Layout_Program", "")
            ' CInt of a Boolean in VB gives -1 for True, so this returns -1 when a macro program
            ' name is stored and 0 when it is empty.
            Return CInt(Not String.IsNullOrEmpty(strVal))
        End Get
    End Property

    ''' <summary>
    ''' Name of the slot's macro program; an empty string means none.
    ''' </summary>
    Private Property Layout_Program(ByVal Index As Integer) As String
        Get
            Dim Data As New LayoutSetting(Index)
            Return Data.GetLayoutDataStr("Layout_Program", "")
        End Get
        Set(ByVal value As String)
            Try
                'レイアウトファイルに書き込み
                SetSystemData("PanDA", "Layout" & Index.ToString & "_Program", value)

                ' Only the active slot touches the running macro. Clearing the name sends "New" to
                ' an existing MacroProgram, and a non-empty name rebuilds the macro at once from
                ' that program.
                If Index = LayoutNo Then
                    If value Is Nothing OrElse value = "" Then
                        If _owner.MacroProgram IsNot Nothing Then
                            _owner.MacroProgram.DirectExecute("New")
                        End If
                    Else
                        'レイアウトのマクロレイアウトに変更があった場合は即上書き
                        _owner.Macro_CreateMacro(value)
                    End If

                End If


            Catch ex As Exception

            End Try

        End Set
    End Property

    ''' <summary>
    ''' Enables toolbar buttons and their matching context menu items in pairs, based on the first
    ''' selected row, the row's gallery and macro columns, and copyNum.
    ''' </summary>
    Public Sub UpdateButtonEnable()

        ' With no selection every action is disabled and the method returns before any SubItems
        ' lookup on SelectedItems(0).
        If lstMain.SelectedItems.Count <= 0 Then
            btnEdit.Enabled = False
            cmenuEdit.Enabled = False
            btnLoad.Enabled = False
            cmenuLoad.Enabled = False
            btnSave.Enabled = False
            cmenuSave.Enabled = False
            btnGallery.Enabled = False
            cmenuGallery.Enabled = False
            btnCopy.Enabled = False
            cmenuCopy.Enabled = False
            btnPaste.Enabled = False
            cmenuPaste.Enabled = False
            btnProperty.Enabled = False
            cmenuProperty.Enabled = False
            btnClear.Enabled = False
            cmenuClear.Enabled = False
            btnMacroEditor.Enabled = False
            cmenuMacroEditor.Enabled = False
            Return
        End If

        btnLoad.Enabled = True
        cmenuLoad.Enabled = True
        btnSave.Enabled = True
        cmenuSave.Enabled = True
        btnGallery.Enabled = True
        cmenuGallery.Enabled = True
        'コピーできる
        btnCopy.Enabled = True
        cmenuCopy.Enabled = True

        'クリアできる
        btnClear.Enabled = True
        cmenuClear.Enabled = True

        ' Edit and Property are offered only for rows without a gallery; once a gallery is set,
        ' both stay off until the slot is cleared.
        If lstMain.SelectedItems(0).SubItems(colGallery.Index).Text = "" Then
            btnEdit.Enabled = True
            cmenuEdit.Enabled = True
            btnProperty.Enabled = True
            cmenuProperty.Enabled = True
        Else
            btnEdit.Enabled = False
            cmenuEdit.Enabled = False
            btnProperty.Enabled = False
            cmenuProperty.Enabled = False
        End If

        ' Paste needs a source marked by Copy. The same-row case is rejected later, in
        ' btnPaste_Click, rather than here.
        If copyNum < 0 Then
            'ペーストできない
            btnPaste.Enabled = False
            cmenuPaste.Enabled = False
        Else
            'ペーストできる
            btnPaste.Enabled = True
            cmenuPaste.Enabled = True
        End If

        ' The macro editor opens only for rows whose macro program column is non-empty.
        If lstMain.SelectedItems(0).SubItems(colMacroProgram.Index).Text = "" Then
            btnMacroEditor.Enabled = False
            cmenuMacroEditor.Enabled = False
        Else
            btnMacroEditor.Enabled = True
            cmenuMacroEditor.Enabled = True
        End If


    End Sub


#End Region

#Region " [Event] "

    ''' <summary>
    ''' Ends the session started in Load. It re-enables owner macros, rebuilds the active slot's
    ''' macro if one is stored, and restarts measurement unless the form is closing for layout edit.
    ''' </summary>
    Private Sub TemplateManagerForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        _owner.DisableMacro = False

        Dim layoutS As New LayoutSetting(LayoutNo)
        Dim strVal As String
        strVal = layoutS.GetLayoutDataStr("Layout_Program", "")

        If Not String.IsNullOrEmpty(strVal) Then
            _owner.Macro_CreateMacro(strVal)
        End If

        ' btnEdit_Click sets isEdit before closing, so measurement is left for the edit mode to
        ' handle.
        If Not isEdit Then MeasureStart()

    End Sub

    ''' <summary>
    ''' Fills captions and then builds the nine rows. The localized strings must be cached before
    ''' the loop, because GetOutputStr reads them.
    ''' </summary>
    Private Sub LayoutManagerForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        ' The text table is opened here, before the first GetText call in this method.
        OpenTextData("FZ-PanDA")

        strLayout = GetText("Layout")
        strOutputON = GetText("MenuON")
        strOutputOFF = GetText("MenuOFF")
        strOutputNoControl = GetText("MenuNoControl")
        strNoSetting = GetText("LayoutEmpty")


        Me.Text = GetText("LayoutSetting")
        btnClose.Text = GetText("MenuClose")

        lstMain.Columns(0).Text = GetText("LayoutName")
        lstMain.Columns(1).Text = GetText("LayoutGallery")
        lstMain.Columns(2).Text = GetText("LayoutMacroProgram")
        lstMain.Columns(3).Text = GetText("OutputRun")
        lstMain.Columns(4).Text = GetText("OutputDefault")

        btnEdit.Text = GetText("LayoutEdit")
        btnLoad.Text = GetText("LayoutLoad")
        btnSave.Text = GetText("LayoutSave")
        btnCopy.Text = GetText("LayoutCopy")
        btnPaste.Text = GetText("LayoutPaste")
        btnGallery.Text = GetText("LayoutSetGallery")
        btnMacroEditor.Text = GetText("LayoutMacroProgramEditor")
        btnProperty.Text = GetText("LayoutProperty")
        btnClear.Text = GetText("LayoutClear")

        btnEdit.ToolTipText = GetText("LayoutEdit")
        btnLoad.ToolTipText = GetText("LayoutLoad")
        btnSave.ToolTipText = GetText("LayoutSave")
        btnCopy.ToolTipText = GetText("LayoutCopy")
        btnPaste.ToolTipText = GetText("LayoutPaste")
        btnGallery.ToolTipText = GetText("LayoutSetGallery")
        btnMacroEditor.ToolTipText = GetText("LayoutMacroProgramEditor")
        btnProperty.ToolTipText = GetText("LayoutProperty")
        btnClear.ToolTipText = GetText("LayoutClear")

        cmenuEdit.Text = GetText("LayoutEdit")
        cmenuLoad.Text = GetText("LayoutLoad")
        cmenuSave.Text = GetText("LayoutSave")
        cmenuCopy.Text = GetText("LayoutCopy")
        cmenuPaste.Text = GetText("LayoutPaste")
        cmenuGallery.Text = GetText("LayoutSetGallery")
        cmenuMacroEditor.Text = GetText("LayoutMacroProgramEditor")
        cmenuProperty.Text = GetText("LayoutProperty")
        cmenuClear.Text = GetText("LayoutClear")

        lstMain.SuspendLayout()

        ' Under the legacy security setting a sixth column for the required power is appended at
        ' colOutput.Index + 1, and both the list and the form grow by 100 pixels to fit it.
        If Security.UseLegacySetting() Then
            lstMain.Columns.Add(GetText("NeedPower"), 100)
            lstMain.Width += 100
            Me.Width += 100
        End If

        ' Macros on the owner stay disabled while this form is open; FormClosing turns them back
        ' on.
        _owner.DisableMacro = True

        lstMain.Items.Clear()

        Dim strOpen As String = GetText("MenuOpen")

        ' Nine slots, matching the nine entries of strLayoutName.
        For i As Integer = 0 To 8
            If Security.UseLegacySetting() Then
                ' Each row starts with one empty cell per column (six with the power column, five
                ' without), so the SubItems indexes used below exist.
                lstMain.Items.Add(New ListViewItem(New String() {"", "", "", "", "", ""}))
            Else
                lstMain.Items.Add(New ListViewItem(New String() {"", "", "", "", ""}))
            End If

            '新しいレイアウト名称処理が入った場合、上書きは気にせずにマルチ言語化が取れた状態で再保存する
            '以後のレイヤー編集が行われた場合に上書き保存してもらう
            'マルチ言語化が取れていない場合でもそのまま設定を採用する
            strLayoutName(i) = Layout_Title(i)

            ' Row title is "<index>." followed by the localized name, e.g. "3.Layout3" for an
            ' untitled slot 3 when strLayout is "Layout".
            lstMain.Items(i).SubItems(colTitle.Index).Text = i.ToString & "." & GetLanguageString(strLayoutName(i))
            lstMain.Items(i).SubItems(colGallery.Index).Text = Layout_Gallery(i)
            lstMain.Items(i).SubItems(colMacroProgram.Index).Text = Layout_Program(i)
            ' Any non-zero run flag is shown as ON.
            lstMain.Items(i).SubItems(colRUN.Index).Text = IIf(Layout_RunOut(i) = 0, GetText("MenuOFF"), GetText("MenuON"))
            lstMain.Items(i).SubItems(colOutput.Index).Text = GetOutputStr(Layout_Output(i))
            If Security.UseLegacySetting() Then
                lstMain.Items(i).SubItems(colOutput.Index + 1).Text = GetPowerStr(Layout_Power(i))
            End If
            ' Highlights the active slot. With the default LayoutNo of -1 no row matches, so none
            ' is highlighted.
            If LayoutNo = i Then
                lstMain.Items(i).BackColor = Color.LightGreen
            End If
        Next

        lstMain.ResumeLayout()
        UpdateButtonEnable()
    End Sub

    ''' <summary>
    ''' Selection changes re-evaluate which actions apply.
    ''' </summary>
    Private Sub lstMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMain.SelectedIndexChanged
        UpdateButtonEnable()
    End Sub

    ''' <summary>
    ''' The context menu does not open without a selection; otherwise item states are refreshed
    ''' before it appears.
    ''' </summary>
    Private Sub cmenuLayout_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmenuLayout.Opening
        If lstMain.SelectedItems.Count <= 0 Then
            e.Cancel = True
            Return
        End If
        UpdateButtonEnable()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click, cmenuEdit.Click
        If lstMain.SelectedItems.Count <= 0 Then
            Return
        End If

        ' Measurement is started around ChangeLayout and stopped after it, whatever it returns.
        MeasureStart()
        Dim ret As Integer
        ret = _owner.ChangeLayout(lstMain.SelectedItems(0).Index, True)
        MeasureStop()

        ' A non-zero result means the switch was cancelled; the code comment ties this to a
        ' password that was not entered. The form then stays open.
        If ret <> 0 Then
            'パスワードを未入力の時はキャンセル
            Return
        End If
        ' Enters layout mode on the owner with the field LayoutNo and the selected row's displayed
        ' title, then unfixes the window size.
        _owner.SetLayoutMode(True, LayoutNo, False, lstMain.Items(lstMain.SelectedItems(0).Index).SubItems(colTitle.Index).Text)
        _owner.FixedWindowSize(False)

        ' Marks the close as an edit close, so FormClosing does not call MeasureStart.
        isEdit = True
        Me.Close()
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click, cmenuLoad.Click
        ' This local LayoutNo shadows the field. The code uses Me.LayoutNo wherever it means the
        ' active slot.
        Dim LayoutNo As Integer = lstMain.SelectedItems(0).Index
        Dim _path As String = ""
        Using fe As New FZ_CustomControl.FileExplorer
            fe.Filter = "LayoutData|*.lod"
            fe.FilterIndex = 0
            fe.IsImage = False
            fe.IsLocalPC = True
            fe.IsMem = True
            fe.IsUSBMemory = True
            fe.ShowLoggingImage = False
            fe.PreviewEnabled = False
            fe.ExSupportFolder = New String() {"RAMDisk"}
            fe.ModeOpen = True
            fe.RootFolder = GetFzPath(FzPathKind.data)
            fe.ShowInTaskbar = False
            fe.MinimizeBox = False
            fe.MaximizeBox = False
            fe.ControlBox = False
            If fe.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Return
            End If

            ' The file dialog returns the folder and the file separately, and they are joined into
            ' a full path.
            Dim strFile As String = System.IO.Path.Combine(fe.SelectedFolder, fe.SelectedFile)
            ' A negative return means the load failed. The user gets an error message, the copy
            ' mark is dropped, and the row is not refreshed.
            If LayoutSetting.LoadLayoutSettingData(strFile, LayoutNo) < 0 Then
                FZ_SharedClass.ShowMsg(GetText("LayoutLoad"), GetText("LayoutLoadError"), ConfirmForm.BUTTON_TYPE.OK, False)
                Me.copyNum = -1
                UpdateButtonEnable()
                Return
            End If

            ' When the active slot was overwritten, its macro is resynced from the freshly loaded
            ' program name before the row and layout are refreshed.
            If LayoutNo = Me.LayoutNo Then
                Dim strVal As String
                strVal = Layout_Program(LayoutNo)
                If strVal Is Nothing OrElse strVal = "" Then
                    If _owner.MacroProgram IsNot Nothing Then
                        _owner.MacroProgram.DirectExecute("New")
                    End If
                Else
                    'レイアウトのマクロレイアウトに変更があった場合は即上書き
                    _owner.Macro_CreateMacro(strVal)
                End If
            End If


            'マルチ言語化が取れていない場合でもそのまま設定を採用する
            strLayoutName(LayoutNo) = Layout_Title(LayoutNo)

            lstMain.Items(LayoutNo).SubItems(colTitle.Index).Text = LayoutNo.ToString & "." & GetLanguageString(strLayoutName(LayoutNo))
            lstMain.Items(LayoutNo).SubItems(colGallery.Index).Text = Layout_Gallery(LayoutNo)
            lstMain.Items(LayoutNo).SubItems(colMacroProgram.Index).Text = Layout_Program(LayoutNo)
            lstMain.Items(LayoutNo).SubItems(colRUN.Index).Text = IIf(Layout_RunOut(LayoutNo) = 0, GetText("MenuOFF"), GetText("MenuON"))
            lstMain.Items(LayoutNo).SubItems(colOutput.Index).Text = GetOutputStr(Layout_Output(LayoutNo))
            If Security.UseLegacySetting() Then
                lstMain.Items(LayoutNo).SubItems(colOutput.Index + 1).Text = GetPowerStr(Layout_Power(LayoutNo))
            End If

            ' For the active slot the owner redraws the layout. For another slot the stored I/O
            ' command key is compared as text with the slot number: the local key under remote
            ' operation, the remote key otherwise. On a match an option event is raised with the
            ' code shown.
            If LayoutNo = Me.LayoutNo Then
                _owner.RefreshLayout(Me.LayoutNo)
            Else
                If IsRemoteOperation() Then
                    Dim ioKey As String = ""
                    GetGlobalData("LayoutNoLocal_IoCommand", ioKey)
                    If LayoutNo.ToString = ioKey Then
                        RaiseOptionEvent(511, -1)
                    End If
                Else
                    Dim ioKey As String = ""
                    GetGlobalData("LayoutNoRemote_IoCommand", ioKey)
                    If LayoutNo.ToString = ioKey Then
                        RaiseOptionEvent(767, -1)
                    End If
                End If
            End If

            ' Any successful change here invalidates the copy mark.
            Me.copyNum = -1
            UpdateButtonEnable()
        End Using
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click, cmenuSave.Click
        ' Same dialog settings as Load, except ModeOpen is False, so it acts as a save dialog.
        Dim LayoutNo As Integer = lstMain.SelectedItems(0).Index
        Dim _path As String = ""
        Using fe As New FZ_CustomControl.FileExplorer
            fe.Filter = "LayoutData|*.lod"
            fe.FilterIndex = 0
            fe.IsImage = False
            fe.IsLocalPC = True
            fe.IsMem = True
            fe.IsUSBMemory = True
            fe.ShowLoggingImage = False
            fe.PreviewEnabled = False
            fe.ExSupportFolder = New String() {"RAMDisk"}
            fe.ModeOpen = False
            fe.RootFolder = GetFzPath(FzPathKind.data)
            fe.ShowInTaskbar = False
            fe.MinimizeBox = False
            fe.MaximizeBox = False
            fe.ControlBox = False
            If fe.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Return
            End If

            Dim strFile As String = System.IO.Path.Combine(fe.SelectedFolder, fe.SelectedFile)

            ' An existing file is overwritten only after an explicit Yes; any other answer returns
            ' with the mark left as it is.
            If IsExistFile(strFile) Then

                ' Message is the quoted file name, the first confirm text, a CR LF line break, and
                ' the second confirm text.
                Dim ret As Windows.Forms.DialogResult = FZ_SharedClass.ShowMsg(GetText("SaveOverwriteTitle"), """" & fe.SelectedFile & """" & GetText("SaveOverwriteConfirm1") & Chr(13) & Chr(10) & GetText("SaveOverwriteConfirm2"), ConfirmForm.BUTTON_TYPE.YES_NO, False)

                If ret <> Windows.Forms.DialogResult.Yes Then
                    Return
                End If

            End If


            ' Saving only writes the slot out to the file, so no row or owner state needs
            ' refreshing afterwards.
            If LayoutSetting.SaveLayoutSettingData(LayoutNo, strFile) < 0 Then
                FZ_SharedClass.ShowMsg(GetText("LayoutSave"), GetText("LayoutSaveError"), ConfirmForm.BUTTON_TYPE.OK, False)
                Me.copyNum = -1
                UpdateButtonEnable()
                Return
            End If
        End Using

        ' Both the success path and the failure path clear the copy mark.
        Me.copyNum = -1
        UpdateButtonEnable()
    End Sub

    ''' <summary>
    ''' Asks for confirmation using the row's displayed title, then clears the slot's settings and
    ''' refreshes the row and the owner the same way a load does.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click, cmenuClear.Click
        Dim ret As Windows.Forms.DialogResult = FZ_SharedClass.ShowMsg(GetText("LayoutClearTitle"), lstMain.Items(lstMain.SelectedItems(0).Index).SubItems(colTitle.Index).Text & GetText("LayoutClearConfirm"), ConfirmForm.BUTTON_TYPE.YES_NO, False)
        If ret <> Windows.Forms.DialogResult.Yes Then
            Return
        End If

        Dim LayoutNo As Integer = lstMain.SelectedItems(0).Index
        If LayoutSetting.ClearLayoutSettingData(LayoutNo) < 0 Then
            FZ_SharedClass.ShowMsg(GetText("LayoutClear"), GetText("LayoutClearError"), ConfirmForm.BUTTON_TYPE.OK, False)
            Me.copyNum = -1
            UpdateButtonEnable()
            Return
        End If

        ' After clearing the active slot, the stored program name is normally empty, so this
        ' usually sends "New" to the running macro.
        If LayoutNo = Me.LayoutNo Then
            Dim strVal As String
            strVal = Layout_Program(LayoutNo)
            If strVal Is Nothing OrElse strVal = "" Then
                If _owner.MacroProgram IsNot Nothing Then
                    _owner.MacroProgram.DirectExecute("New")
                End If
            Else
                'レイアウトのマクロレイアウトに変更があった場合は即上書き
                _owner.Macro_CreateMacro(strVal)
            End If
        End If


        'マルチ言語化が取れていない場合でもそのまま設定を採用する
        strLayoutName(LayoutNo) = Layout_Title(LayoutNo)

        lstMain.Items(LayoutNo).SubItems(colTitle.Index).Text = LayoutNo.ToString & "." & GetLanguageString(strLayoutName(LayoutNo))
        lstMain.Items(LayoutNo).SubItems(colGallery.Index).Text = Layout_Gallery(LayoutNo)
        lstMain.Items(LayoutNo).SubItems(colMacroProgram.Index).Text = Layout_Program(LayoutNo)
        lstMain.Items(LayoutNo).SubItems(colRUN.Index).Text = IIf(Layout_RunOut(LayoutNo) = 0, GetText("MenuOFF"), GetText("MenuON"))
        lstMain.Items(LayoutNo).SubItems(colOutput.Index).Text = GetOutputStr(Layout_Output(LayoutNo))
        If Security.UseLegacySetting() Then
            lstMain.Items(LayoutNo).SubItems(colOutput.Index + 1).Text = GetPowerStr(Layout_Power(LayoutNo))
        End If

        If LayoutNo = Me.LayoutNo Then
            _owner.RefreshLayout(Me.LayoutNo)
        Else
            If IsRemoteOperation() Then
                Dim ioKey As String = ""
                GetGlobalData("LayoutNoLocal_IoCommand", ioKey)
                If LayoutNo.ToString = ioKey Then
                    RaiseOptionEvent(511, -1)
                End If
            Else
                Dim ioKey As String = ""
                GetGlobalData("LayoutNoRemote_IoCommand", ioKey)
                If LayoutNo.ToString = ioKey Then
                    RaiseOptionEvent(767, -1)
                End If
            End If
        End If
        Me.copyNum = -1
        UpdateButtonEnable()
    End Sub

    ''' <summary>
    ''' Assigns a gallery chosen in LayoutGallerySelectForm to the selected slot; anything but OK
    ''' leaves the slot unchanged.
    ''' </summary>
    Private Sub btnGallery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGallery.Click, cmenuGallery.Click
        Dim LayoutNo As Integer = lstMain.SelectedItems(0).Index
        Dim ret As Windows.Forms.DialogResult
        Using f As New LayoutGallerySelectForm
            f.Owner = Me
            ret = f.ShowDialog()
            If ret <> Windows.Forms.DialogResult.OK Then
                f.Dispose()
                Return
            End If
            ' A negative return shows a two-line error and drops the copy mark, with the row
            ' unchanged.
            If LayoutSetting.SetLayoutGallery(LayoutNo, f.GalleryPath) < 0 Then
                Dim ttl As String = GetText("LayoutSetGallery")
                Dim msg As String = GetText("LayoutSetGalleryError1") & vbCrLf & GetText("LayoutSetGalleryError2")
                FZ_SharedClass.ShowMsg(ttl, msg, ConfirmForm.BUTTON_TYPE.OK, False)
                f.Dispose()
                Me.copyNum = -1
                UpdateButtonEnable()
                Return
            End If
            If LayoutNo = Me.LayoutNo Then
                Dim strVal As String = Layout_Program(LayoutNo)
                If strVal Is Nothing OrElse strVal = "" Then
                    If _owner.MacroProgram IsNot Nothing Then
                        _owner.MacroProgram.DirectExecute("New")
                    End If
                Else
                    'レイアウトのマクロレイアウトに変更があった場合は即上書き
                    _owner.Macro_CreateMacro(strVal)
                End If
            End If


            'マルチ言語化が取れていない場合でもそのまま設定を採用する
            strLayoutName(LayoutNo) = Layout_Title(LayoutNo)

            ' Title prefix comes from the selected row index, which is the same value as LayoutNo
            ' here.
            lstMain.Items(LayoutNo).SubItems(colTitle.Index).Text = lstMain.SelectedItems(0).Index.ToString & "." & GetLanguageString(strLayoutName(LayoutNo))
            lstMain.Items(LayoutNo).SubItems(colGallery.Index).Text = Layout_Gallery(LayoutNo)
            lstMain.Items(LayoutNo).SubItems(colMacroProgram.Index).Text = Layout_Program(LayoutNo)
            lstMain.Items(LayoutNo).SubItems(colRUN.Index).Text = IIf(Layout_RunOut(LayoutNo) = 0, GetText("MenuOFF"), GetText("MenuON"))
            lstMain.Items(LayoutNo).SubItems(colOutput.Index).Text = GetOutputStr(Layout_Output(LayoutNo))
            If Security.UseLegacySetting() Then
                lstMain.Items(LayoutNo).SubItems(colOutput.Index + 1).Text = GetPowerStr(Layout_Power(LayoutNo))
            End If

            If LayoutNo = Me.LayoutNo Then
                _owner.RefreshLayout(Me.LayoutNo)
            Else
                If IsRemoteOperation() Then
                    Dim ioKey As String = ""
                    GetGlobalData("LayoutNoLocal_IoCommand", ioKey)
                    If LayoutNo.ToString = ioKey Then
                        RaiseOptionEvent(511, -1)
                    End If
                Else
                    Dim ioKey As String = ""
                    GetGlobalData("LayoutNoRemote_IoCommand", ioKey)
                    If LayoutNo.ToString = ioKey Then
                        RaiseOptionEvent(767, -1)
                    End If
                End If
            End If
            f.Dispose()
        End Using
        Me.copyNum = -1
        UpdateButtonEnable()
    End Sub

    ''' <summary>
    ''' Only records the source row; nothing is copied until Paste.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click, cmenuCopy.Click
        If lstMain.SelectedItems.Count <= 0 Then
            Return
        End If
        copyNum = lstMain.SelectedItems(0).Index
        UpdateButtonEnable()
    End Sub

    ''' <summary>
    ''' Copies all settings from the copyNum row onto the selected row after confirmation, then
    ''' refreshes the row and the owner like the other actions.
    ''' </summary>
    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click, cmenuPaste.Click
        If lstMain.SelectedItems.Count <= 0 Then
            Return
        End If
        ' Pasting a slot onto itself is refused with a message and leaves copyNum set, so another
        ' target can still be chosen.
        If lstMain.SelectedItems(0).Index = copyNum Then
            '同じレイアウトには上書きできない
            FZ_CustomControl.MessageDialog.Show(Me.GetText("LayoutCopyError"), Me.GetText("LayoutCopy"))
            Return
        End If
        Dim LayoutNo As Integer = lstMain.SelectedItems(0).Index

        Dim ttl As String = GetText("LayoutOverwriteTitle")
        Dim msg1 As String = GetText("LayoutOverwriteConfirm1")
        Dim msg2 As String = GetText("LayoutOverwriteConfirm2")
        Dim msg3 As String = GetText("LayoutOverwriteConfirm3")
        ' Arguments are reordered by the format. Copying row 1 onto row 4 gives "<msg3> '1.<name>'
        ' <msg1> '4.<name>' <msg2>".
        Dim msg As String = String.Format("{4} '{0}' {2} '{1}' {3}", lstMain.Items(copyNum).SubItems(colTitle.Index).Text, lstMain.Items(LayoutNo).SubItems(colTitle.Index).Text, msg1, msg2, msg3)

        Dim ret As Windows.Forms.DialogResult = FZ_SharedClass.ShowMsg(ttl, msg, ConfirmForm.BUTTON_TYPE.YES_NO, False)
        If ret <> Windows.Forms.DialogResult.Yes Then
            '上書きキャンセル
            Return
        End If

        ' Source first, target second. On failure the mark is dropped and the target row stays as
        ' it was.
        If LayoutSetting.CopyLayoutSettingData(copyNum, LayoutNo) < 0 Then
            FZ_SharedClass.ShowMsg(GetText("LayoutPaste"), GetText("LayoutPasteError"), ConfirmForm.BUTTON_TYPE.OK, False)
            Me.copyNum = -1
            UpdateButtonEnable()
            Return
        End If

        If LayoutNo = Me.LayoutNo Then
            Dim strVal As String = Layout_Program(LayoutNo)
            If strVal Is Nothing OrElse strVal = "" Then
                If _owner.MacroProgram IsNot Nothing Then
                    _owner.MacroProgram.DirectExecute("New")
                End If
            Else
                'レイアウトのマクロレイアウトに変更があった場合は即上書き
                _owner.Macro_CreateMacro(strVal)
            End If
        End If


        'マルチ言語化が取れていない場合でもそのまま設定を採用する
        strLayoutName(LayoutNo) = Layout_Title(LayoutNo)

        lstMain.Items(LayoutNo).SubItems(colTitle.Index).Text = lstMain.SelectedItems(0).Index.ToString & "." & GetLanguageString(strLayoutName(LayoutNo))
        lstMain.Items(LayoutNo).SubItems(colGallery.Index).Text = Layout_Gallery(LayoutNo)
        lstMain.Items(LayoutNo).SubItems(colMacroProgram.Index).Text = Layout_Program(LayoutNo)
        lstMain.Items(LayoutNo).SubItems(colRUN.Index).Text = IIf(Layout_RunOut(LayoutNo) = 0, GetText("MenuOFF"), GetText("MenuON"))
        lstMain.Items(LayoutNo).SubItems(colOutput.Index).Text = GetOutputStr(Layout_Output(LayoutNo))
        If Security.UseLegacySetting() Then
            lstMain.Items(LayoutNo).SubItems(colOutput.Index + 1).Text = GetPowerStr(Layout_Power(LayoutNo))
        End If

        If LayoutNo = Me.LayoutNo Then
            _owner.RefreshLayout(Me.LayoutNo)
        Else
            If IsRemoteOperation() Then
                Dim ioKey As String = ""
                GetGlobalData("LayoutNoLocal_IoCommand", ioKey)
                If LayoutNo.ToString = ioKey Then
                    RaiseOptionEvent(511, -1)
                End If
            Else
                Dim ioKey As String = ""
                GetGlobalData("LayoutNoRemote_IoCommand", ioKey)
                If LayoutNo.ToString = ioKey Then
                    RaiseOptionEvent(767, -1)
                End If
            End If
        End If
        Me.copyNum = -1
        UpdateButtonEnable()
    End Sub

    ''' <summary>
    ''' Opens LayoutPropertyForm seeded from the row and the stored settings, and on OK writes each
    ''' value back and refreshes the row.
    ''' </summary>
    Private Sub btnProperty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProperty.Click, cmenuProperty.Click
        If lstMain.SelectedItems.Count <= 0 Then
            Return
        End If
        Dim LayoutNo As Integer = lstMain.SelectedItems(0).Index
        Dim strLayoutIndex As String
        strLayoutIndex = LayoutNo.ToString & "."
        Using fLayout As New LayoutPropertyForm
            fLayout._mainWindow = _owner
            ' Run is derived from the displayed text, so only the exact OFF label counts as off.
            If lstMain.Items(LayoutNo).SubItems(colRUN.Index).Text = GetText("MenuOFF") Then
                fLayout.Run = False
            Else
                fLayout.Run = True
            End If
            ' Output and power codes are parsed back from the labels shown in the row; the power
            ' column exists only under the legacy setting.
            fLayout.OutPut = GetOutputIndex(lstMain.Items(LayoutNo).SubItems(colOutput.Index).Text)
            If Security.UseLegacySetting() Then
                fLayout.Power = GetPowerIndex(lstMain.Items(LayoutNo).SubItems(colOutput.Index + 1).Text)
            End If
            Dim layoutObj As New LayoutSetting(LayoutNo)
            ' The raw stored title is passed, so an untitled slot shows an empty name rather than
            ' the default name.
            fLayout.LayoutName = layoutObj.GetLayoutDataStr("Layout_Title", "")
            fLayout.MacroProgramName = layoutObj.GetLayoutDataStr("Layout_Program", "")
            If fLayout.ShowDialog = Windows.Forms.DialogResult.OK Then
                With fLayout
                    ' Writes go through the property setters. The Layout_Program setter also
                    ' resyncs the running macro when this is the active slot.
                    Layout_Title(LayoutNo) = .LayoutName
                    Layout_RunOut(LayoutNo) = IIf(.Run = False, 0, 1)
                    Layout_Output(LayoutNo) = .OutPut
                    Layout_Power(LayoutNo) = .Power
                    Layout_Program(LayoutNo) = .MacroProgramName
                End With
                ' The title is re-read, because the setter may have stored an empty string for a
                ' default name. The gallery column is not refreshed, since the dialog does not
                ' change it.
                strLayoutName(LayoutNo) = Layout_Title(LayoutNo)
                lstMain.Items(LayoutNo).SubItems(colTitle.Index).Text = LayoutNo.ToString & "." & GetLanguageString(strLayoutName(LayoutNo))
                lstMain.Items(LayoutNo).SubItems(colMacroProgram.Index).Text = Layout_Program(LayoutNo)
                lstMain.Items(LayoutNo).SubItems(colRUN.Index).Text = IIf(Layout_RunOut(LayoutNo) = 0, GetText("MenuOFF"), GetText("MenuON"))
                lstMain.Items(LayoutNo).SubItems(colOutput.Index).Text = GetOutputStr(Layout_Output(LayoutNo))
                If Security.UseLegacySetting() Then
                    lstMain.Items(LayoutNo).SubItems(colOutput.Index + 1).Text = GetPowerStr(Layout_Power(LayoutNo))
                End If
                If LayoutNo = Me.LayoutNo Then
                    _owner.RefreshLayout(Me.LayoutNo)
                Else
                    If IsRemoteOperation() Then
                        Dim ioKey As String = ""
                        GetGlobalData("LayoutNoLocal_IoCommand", ioKey)
                        If LayoutNo.ToString = ioKey Then
                            RaiseOptionEvent(511, -1)
                        End If
                    Else
                        Dim ioKey As String = ""
                        GetGlobalData("LayoutNoRemote_IoCommand", ioKey)
                        If LayoutNo.ToString = ioKey Then
                            RaiseOptionEvent(767, -1)
                        End If
                    End If
                End If
                Me.copyNum = -1
                UpdateButtonEnable()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Launches the external macro editor on the selected slot's program file, then rebuilds the
    ''' running macro if that program is also the active slot's program.
    ''' </summary>
    Private Sub btnMacroEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMacroEditor.Click, cmenuMacroEditor.Click
        If lstMain.SelectedItems.Count <= 0 Then
            Return
        End If
        Dim strMacroEditorPath As String
        Dim strMacroProgramPath As String


        ' Macro editing is refused during remote operation, with an error message.
        If IsRemoteOperation() Then
            '遠隔操作中はマクロエディタ改変ができないため処理を行わない
            FZ_CustomControl.MessageDialog.Show(Me.GetText("ErrorRemote"), Me.GetText("ErrorTitle"))
            Return
        End If

        Dim LayoutNo As Integer = lstMain.SelectedItems(0).Index
        Dim layoutObj As New LayoutSetting(LayoutNo)
        Dim strMacroProgramName As String
        strMacroProgramName = layoutObj.GetLayoutDataStr("Layout_Program", "")

        'マクロエディターの実行ファイルのパス取得
        strMacroEditorPath = System.IO.Path.Combine(GetCoreRAPath(), "MacroEditor.exe")

        'システムのデータフォルダ配下にあるマクロプログラムのフルパス
        strMacroProgramPath = System.IO.Path.Combine(GetFzPath(FzPathKind.cfg), "MacroProgram\" & strMacroProgramName)

        'マクロエディターをレイアウトのマクロプログラムを読み込んだ状態で起動
        Execute(strMacroEditorPath, String.Format("/o open /l ""{0}""", strMacroProgramPath))

        '再度マクロプログラムの選択状態の確認を行う
        layoutObj = New LayoutSetting(Me.LayoutNo)
        ' Re-reads the active slot (Me.LayoutNo), not the selected one. The macro is rebuilt only
        ' when the edited program name equals the active slot's program, which covers editing
        ' another slot that shares the same program.
        If strMacroProgramName = layoutObj.GetLayoutDataStr("Layout_Program", "") Then
            '選択中のレイアウトのマクロプログラムを編集した場合、マクロプログラムを暫定的に上書き
            _owner.Macro_CreateMacro(strMacroProgramName)
        End If

    End Sub

#End Region

End Class
