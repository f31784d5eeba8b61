' Adds layout editing and macro access to the main MDI form. When the layout menu opens, the
' window state is copied into check marks, the fixed layout items and a list of visible child
' windows are placed at the top of the drop-down, and the focused-window actions are appended
' after them. Each click handler either flips a check mark and applies the matching form setting,
' or acts on every child whose m_bFocus is set. Copying a window reads the child's Tag to find its
' DLL and form ID, scans that DLL by reflection for numbered variants, and opens the first unused
' name. The Macro_ wrappers forward to one shared Macro_UI, which Macro_CreateMacro must create
' first.
Imports System.IO
Imports FZ_CustomControl
Imports FZ_FormBase.FZ_FormBase
Imports System.Reflection
Imports FZ_FormBase

Partial Public Class MainWindow
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Rebuilds the child-window submenu, then puts the fixed layout items at positions 0 to 12 of
    ''' baseItems. baseItems is late bound, so it must offer Insert(index, item), as a
    ''' ToolStripItemCollection does. A ToolStripItem has one owner, so each Insert takes the item
    ''' from wherever it was before. That lets the same items be shared between menus when this is
    ''' called again.
    ''' </summary>
    Friend Sub AddLayoutSettingMenu(baseItems As Object, viewAddMDISecondMenu As Boolean)
        ' The old entries are thrown away with their handlers, and new ones are made on each call,
        ' so the list matches the current children.
        MenuMDIWindowListToolStripMenuItem.DropDownItems.Clear()
        Dim Menu As ToolStripMenuItem
        Dim child As FZ_PanDA_MDIBase
        ' Each MDI child is cast to FZ_PanDA_MDIBase by the loop, so every child must derive from
        ' it or the loop throws. Hidden children get no entry.
        For Each child In MdiChildren
            If Not child.Visible Then Continue For

            ' The entry text is the child's Name, which is also the name CopyMDIWindow checks to
            ' find a free slot.
            Menu = New ToolStripMenuItem(child.Name)
            AddHandler Menu.Click, AddressOf MDIWindowList_Click
            MenuMDIWindowListToolStripMenuItem.DropDownItems.Add(Menu)

        Next


        With baseItems
            .Insert(0, MenuEndLayoutSettingToolStripMenuItem)
            .Insert(1, tssSeparator1)
            .Insert(2, MenuLayoutMaximizedToolStripMenuItem)
            .Insert(3, MenuLayoutNoTitleBarToolStripMenuItem)
            .Insert(4, MenuLayoutControlBoxToolStripMenuItem)
            .Insert(5, MenuLayoutMenuVisibleToolStripMenuItem)
            .Insert(6, MenuLayoutLockToolStripMenuItem)
            .Insert(7, ToolStripSeparator2)
            .Insert(8, MenuLayoutSettingToolStripMenuItem)
            .Insert(9, ToolStripSeparator3)
            ' The flag picks which of two add-window items goes in slot 10. Either way, the later
            ' indexes stay the same.
            If viewAddMDISecondMenu Then
                ' These three follow the ten fixed entries, in rising order, or the items land out
                ' of sequence or Insert throws.
                .Insert(10, MenuAddMDIWindowToolStripMenuItem)
            Else
                .Insert(10, tsmiAddMDIWindow)
            End If
            .Insert(11, MenuMDIWindowListToolStripMenuItem)
            .Insert(12, ToolStripSeparator4)
        End With
    End Sub

    ''' <summary>
    ''' Refreshing the check states first means the items inserted next show the current form state
    ''' when the drop-down appears.
    ''' </summary>
    Private Sub MenuLayoutToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles MenuLayoutToolStripMenuItem.DropDownOpening
        '選單開啟時更新刀叉牌現況
        UpdateMenuLayoutToolStripCheckState()

        ' Passing True puts MenuAddMDIWindowToolStripMenuItem in slot 10 of this menu.
        AddLayoutSettingMenu(MenuLayoutToolStripMenuItem.DropDownItems, True)

        ' These four window actions are appended after the fixed block built above (moved back out
        ' of the right-click menu).
        MenuLayoutDeleteWindowToolStripMenuItem.Owner = MenuLayoutToolStripMenuItem.DropDown
        MenuLayoutSendToBackToolStripMenuItem.Owner = MenuLayoutToolStripMenuItem.DropDown
        MenuLayoutTransparentColorToolStripMenuItem.Owner = MenuLayoutToolStripMenuItem.DropDown
        MenuLayoutCopyMDIWindowToolStripMenuItem.Owner = MenuLayoutToolStripMenuItem.DropDown
    End Sub

    ''' <summary>
    ''' Returns 0 when a copy is opened, and also after the 99-window message or when no free name
    ''' is found. Returns -1 when the DLL has no numbered variant of the form, or on any exception.
    ''' Returns -2 when the DLL cannot be scanned or AddForm gives Nothing.
    ''' </summary>
    Friend Function CopyMDIWindow(ByRef mdiwindow As FZ_PanDA_MDIBase) As Integer
        Try
            'Copy to the other MDI Window from the current MDI Window.
            '複製此視窗至新視窗
            Dim arrStr As String() = mdiwindow.Tag.ToString().Split(New Char() {","c})
            Dim dllFile As String = arrStr(0)
            Dim typeName As String = arrStr(1).Split(New Char() {"."c})(1)
            Dim index As Integer = typeName.LastIndexOf("_")
            Dim formID As String
            ' The ID drops the last "_suffix": "Chart_2" gives "Chart". A name with no underscore,
            ' or one whose only underscore is at position 0, is kept whole.
            If index > 0 Then
                formID = typeName.Substring(0, index)
            Else
                formID = typeName
            End If

            Dim MDIList() As String = GetMDIWindowList(dllFile)
            If MDIList Is Nothing Then
                'return Code = -2 沒有對應的DLL可載入 return PanDAData.RC_LoadError
                Return -2
            End If
            Dim FormFind As Boolean = False
            ' Copying is allowed only if the DLL exports at least one variant named formID_1 to
            ' formID_99. The first match ends the search.
            For i As Integer = 1 To 99
                '檢查所有內建可用的 MDI視窗, 如有發現對應項目, 則進行複製,並離開迴圈
                If MDIList.Contains(formID & "_" & i) Then
                    FormFind = True
                    Exit For
                End If
            Next
            If Not FormFind Then
                'return Code = -1 已到達這支ActiveX所允許開啟xxx個MDI視窗的上限.
                Return -1
            End If


            ' Only visible children count and take names, so a hidden child's name can be reused
            ' below.
            Dim MDIWindowCount As Integer = 0
            Dim childrenList As New List(Of String)()
            Dim mdi As FZ_PanDA_MDIBase
            For Each mdi In MdiChildren
                If Not mdi.Visible Then Continue For

                childrenList.Add(mdi.Name)
                MDIWindowCount += 1
            Next


            ' This limit is reported to the user but still returns 0, the same as success.
            If MDIWindowCount > 99 Then
                ' "MDI視窗己達 99 個 . 無法新增更多的視窗 !",
                MessageDialog.Show(GetText("MdiAddError"), GetText("ErrorTitle"), MessageBoxButtons.OK)
                Return 0
            End If

            Dim nowFormName As String
            ' i = 0 gives "Chart_0", which becomes the plain "Chart" after Replace. i = 1 gives
            ' "Chart_1", and so on. The first name no visible child uses is opened, and then the
            ' loop exits.
            For i As Integer = 0 To 99
                nowFormName = (formID & "_" & i).Replace("_0", "")
                If childrenList.Contains(nowFormName) Then Continue For

                ' The copy gets the same size and SettingData as the source, placed 30 pixels
                ' right and 30 down from it. Its type name is the DLL file name without extension
                ' plus "." plus the chosen name.
                Dim newMDI As FZ_PanDA_MDIBase = AddForm(dllFile, Path.GetFileNameWithoutExtension(dllFile) & "." & nowFormName, mdiwindow.Left + 30, mdiwindow.Top + 30,
                                                         mdiwindow.Width, mdiwindow.Height, mdiwindow.SettingData)
                If newMDI Is Nothing Then
                    'return Code = -2 沒有對應的DLL可載入 return PanDAData.RC_LoadError
                    Return -2
                End If


                newMDI.CanTransparentSetting = mdiwindow.CanTransparentSetting
                newMDI.Transparent = mdiwindow.Transparent
                newMDI.TransparentColor = mdiwindow.TransparentColor

                newMDI.BringToFront()
                ' A new copy can be moved only while layout mode is on, matching the other
                ' windows.
                newMDI.MoveEnabled = Me._layoutmode
                newMDI.SetFocus()

                Exit For
            Next


            Return 0
        Catch ex As Exception
        End Try

        ' Reached only through the Catch, so any exception during the copy comes out as -1.
        Return -1
    End Function

    ''' <summary>
    ''' Lists the simple names of exported types that derive from FZ_PanDA_MDIBase. CopyMDIWindow
    ''' searches these for numbered variants.
    ''' </summary>
    Private Shared Function GetMDIWindowList(dllName As String) As String()
        Dim windowList As New List(Of String)()
        Dim ret As Integer = -1
        Try
            ' An empty name falls back to a default executable in the same folder. IIf evaluates
            ' both branches, but both are plain strings here.
            Dim dllPath As String = Path.Combine(GetCoreRAPath(), IIf(dllName = "", "LORLANIA-PanDA.exe", dllName))
            Dim dllAssembly As Assembly = Assembly.LoadFrom(dllPath)


            For Each exportedType As Type In dllAssembly.GetExportedTypes()
                ' The base type itself is skipped by its full name, so only derived window types
                ' are listed.
                If exportedType.FullName = "FZ_PanDA.FZ_PanDA_MDIBase" Then
                    Continue For
                End If



                If Not exportedType.IsSubclassOf(GetType(FZ_PanDA_MDIBase)) Then
                    Continue For
                End If

                windowList.Add(exportedType.Name)

            Next
        Catch
            ' Any load or reflection failure gives Nothing, which CopyMDIWindow turns into -2.
            Return Nothing
        End Try

        Return windowList.ToArray()
    End Function

    Protected Overrides Sub OnResize(e As EventArgs)
        ' While minimized, the base resize logic is skipped, so layout code never runs against the
        ' minimized size.
        If WindowState = FormWindowState.Minimized Then Exit Sub

        MyBase.OnResize(e)
    End Sub

    ''' <summary>
    ''' Opens the intervention dialog modally over this form, unless a process named "CustomDialog"
    ''' is already running. Any failure, such as a missing DLL, is swallowed and nothing is shown.
    ''' </summary>
    Private Sub ShowFPSDialog(unitno As Integer)
        Try

            If IsExistProcess("CustomDialog") Then
                Exit Sub
            End If
            Dim dialogAssembly As System.Reflection.Assembly
            dialogAssembly = System.Reflection.Assembly.LoadFrom(System.IO.Path.Combine(GetCoreRAPath(), "Intervention_UI.dll"))

            If dialogAssembly IsNot Nothing Then
                ' The type name is matched ignoring case. The Using block disposes the dialog once
                ' ShowDialog returns.
                Using Dialog As Form = DirectCast(dialogAssembly.CreateInstance("Intervention_UI.Intervention_UI", True), Form)

                    If Dialog IsNot Nothing Then
                        Dialog.Owner = Me
                        Dialog.StartPosition = FormStartPosition.CenterParent
                        ' The global flag is set only when the dialog was actually created, and
                        ' before it opens, so the dialog can read it while running.
                        SetGlobalData("Intervention_UI_execute", "1")
                        Dialog.ShowDialog()
                    End If
                End Using
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Function IsExistProcess(ProcessName As String) As Boolean

        ' GetProcessesByName expects the process name without ".exe". Any matching instance
        ' counts.
        Dim Proc As Process() = Process.GetProcessesByName(ProcessName)

        Return Proc.Count() > 0

    End Function

    Public Shared ReadOnly Property LocalCoreRAPath() As String
        Get
            ' The first read with an empty cache fills it from GetFzPath, and later reads return
            ' the cached value.
            If m_LocalCoreRAPath = String.Empty Then
                m_LocalCoreRAPath = FZ_FormBase.FZ_FormBase.GetFzPath(FzPathKind.CustomAppBase)
            End If
            Return m_LocalCoreRAPath
        End Get
    End Property

    ''' <summary>
    ''' Copies Maximize, NoTitleBar, ControlBox, menu visibility and Locked into the check marks. It
    ''' then turns the four window actions on only if some child has focus.
    ''' </summary>
    Friend Sub UpdateMenuLayoutToolStripCheckState()
        If Maximize Then
            MenuLayoutMaximizedToolStripMenuItem.CheckState = CheckState.Checked
        Else
            MenuLayoutMaximizedToolStripMenuItem.CheckState = CheckState.Unchecked
        End If

        If NoTitleBar Then
            MenuLayoutNoTitleBarToolStripMenuItem.CheckState = CheckState.Checked
        Else
            MenuLayoutNoTitleBarToolStripMenuItem.CheckState = CheckState.Unchecked
        End If

        If ControlBox Then
            MenuLayoutControlBoxToolStripMenuItem.CheckState = CheckState.Checked
        Else
            MenuLayoutControlBoxToolStripMenuItem.CheckState = CheckState.Unchecked
        End If

        If MenuStripMain.Visible Then
            MenuLayoutMenuVisibleToolStripMenuItem.CheckState = CheckState.Checked
        Else
            MenuLayoutMenuVisibleToolStripMenuItem.CheckState = CheckState.Unchecked
        End If

        If Locked Then
            MenuLayoutLockToolStripMenuItem.CheckState = CheckState.Checked
        Else
            MenuLayoutLockToolStripMenuItem.CheckState = CheckState.Unchecked
        End If

        Dim mdi As FZ_PanDA_MDIBase
        ' The first focused child decides whether transparent-color setting is offered. If none is
        ' focused, the loop falls through and all four actions are disabled.
        For Each mdi In MdiChildren
            If mdi.m_bFocus Then
                MenuLayoutTransparentColorToolStripMenuItem.Enabled = mdi.CanTransparentSetting
                MenuLayoutDeleteWindowToolStripMenuItem.Enabled = True
                MenuLayoutSendToBackToolStripMenuItem.Enabled = True
                MenuLayoutCopyMDIWindowToolStripMenuItem.Enabled = True
                Return
            End If
        Next
        MenuLayoutTransparentColorToolStripMenuItem.Enabled = False
        MenuLayoutDeleteWindowToolStripMenuItem.Enabled = False
        MenuLayoutSendToBackToolStripMenuItem.Enabled = False
        MenuLayoutCopyMDIWindowToolStripMenuItem.Enabled = False
    End Sub

    Private Sub MenuLayoutMaximizedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuLayoutMaximizedToolStripMenuItem.Click
        '滿螢幕
        If MenuLayoutMaximizedToolStripMenuItem.CheckState = CheckState.Checked Then
            '按下前是打勾
            MenuLayoutMaximizedToolStripMenuItem.CheckState = CheckState.Unchecked
            ' The current no-title-bar check mark is passed along, so toggling full screen keeps
            ' the borderless choice.
            If MenuLayoutNoTitleBarToolStripMenuItem.CheckState = CheckState.Checked Then
                SetFullScreen(False, True)
            Else
                SetFullScreen(False, False)
            End If
        Else
            '按下前是沒打勾,也就是未滿螢幕
            MenuLayoutMaximizedToolStripMenuItem.CheckState = CheckState.Checked
            If MenuLayoutNoTitleBarToolStripMenuItem.CheckState = CheckState.Checked Then
                SetFullScreen(True, True)
            Else
                SetFullScreen(True, False)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Like the handlers below, this flips the mark first and then applies the same new value to
    ''' the form.
    ''' </summary>
    Private Sub MenuLayoutNoTitleBarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuLayoutNoTitleBarToolStripMenuItem.Click
        '無邊框
        If MenuLayoutNoTitleBarToolStripMenuItem.CheckState = CheckState.Checked Then
            MenuLayoutNoTitleBarToolStripMenuItem.CheckState = CheckState.Unchecked
            NoTitleBar = False
        Else
            MenuLayoutNoTitleBarToolStripMenuItem.CheckState = CheckState.Checked
            NoTitleBar = True
        End If
    End Sub

    Private Sub MenuLayoutControlBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuLayoutControlBoxToolStripMenuItem.Click
        '按鈕
        If MenuLayoutControlBoxToolStripMenuItem.CheckState = CheckState.Checked Then
            MenuLayoutControlBoxToolStripMenuItem.CheckState = CheckState.Unchecked
            SetControlBox(False)
        Else
            MenuLayoutControlBoxToolStripMenuItem.CheckState = CheckState.Checked
            SetControlBox(True)
        End If
    End Sub

    Private Sub MenuLayoutMenuVisibleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuLayoutMenuVisibleToolStripMenuItem.Click
        '顯示選單列
        If MenuLayoutMenuVisibleToolStripMenuItem.CheckState = CheckState.Checked Then
            MenuLayoutMenuVisibleToolStripMenuItem.CheckState = CheckState.Unchecked
            MenuStripMain.Visible = False
        Else
            MenuLayoutMenuVisibleToolStripMenuItem.CheckState = CheckState.Checked
            MenuStripMain.Visible = True
        End If
    End Sub

    Private Sub MenuLayoutLockToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuLayoutLockToolStripMenuItem.Click
        '視窗鎖定
        If MenuLayoutLockToolStripMenuItem.CheckState = CheckState.Checked Then
            MenuLayoutLockToolStripMenuItem.CheckState = CheckState.Unchecked
            Locked = False
        Else
            MenuLayoutLockToolStripMenuItem.CheckState = CheckState.Checked
            Locked = True
        End If
    End Sub

    Private Sub MenuLayoutDeleteWindowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuLayoutDeleteWindowToolStripMenuItem.Click
        '刪除此視窗
        Dim mdi As FZ_PanDA_MDIBase
        ' Each child with m_bFocus set is acted on, so if more than one is flagged, all of them
        ' are.
        For Each mdi In MdiChildren
            If mdi.m_bFocus Then
                mdi.DeleteWindow()
            End If
        Next
    End Sub

    Private Sub MenuLayoutSendToBackToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuLayoutSendToBackToolStripMenuItem.Click
        '移至最後
        Dim mdi As FZ_PanDA_MDIBase
        For Each mdi In MdiChildren
            If mdi.m_bFocus Then
                mdi.SendToBack()
            End If
        Next
    End Sub

    Private Sub MenuLayoutTransparentColorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuLayoutTransparentColorToolStripMenuItem.Click
        '透明色設定
        Dim mdi As FZ_PanDA_MDIBase
        For Each mdi In MdiChildren
            If mdi.m_bFocus Then
                mdi.SetTransparentColor()
            End If
        Next
    End Sub

    Private Sub MenuLayoutCopyMDIWindowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuLayoutCopyMDIWindowToolStripMenuItem.Click
        '複製此視窗至新視窗
        Dim mdi As FZ_PanDA_MDIBase
        For Each mdi In MdiChildren
            If mdi.m_bFocus Then
                mdi.CopyMDIWindow()
            End If
        Next
    End Sub

    Private ReadOnly Property HasMacroProgram() As Boolean
        Get
            ' Reads the current layout's "Layout_Program" entry, defaulting to an empty string.
            ' Any non-empty name means a macro program is set.
            Dim setting As LayoutSetting = New LayoutSetting(Me.LayoutNo)
            Dim programName As String = setting.GetLayoutDataStr("Layout_Program", "")
            Return Not String.IsNullOrEmpty(programName)
        End Get
    End Property

    ' [Macro] MacroProgram
    Friend ReadOnly Property MacroProgram() As Macro_UI
        Get
            ' Returns the shared macro object, which stays Nothing until Macro_CreateMacro runs.
            Try
                Return layoutMacro
            Catch
                Return Nothing
            End Try
        End Get
    End Property

    ' [Macro] CreateMacro
    Public Function Macro_CreateMacro(strFileName As String) As Integer
        Const Success As Integer = 0
        Const Failed As Integer = -1

        Try
            ' The Macro_UI is created only once. Later calls reuse it and only load a new file.
            If layoutMacro Is Nothing Then
                layoutMacro = New Macro_UI("", 1)
            End If

            ' A non-empty file name returns whatever Macro_LoadProgram returns. An empty name just
            ' makes sure the object exists and returns 0.
            If Not String.IsNullOrEmpty(strFileName) Then
                Return Me.Macro_LoadProgram(strFileName)
            End If

            Return Success
        Catch
            Return Failed
        End Try
    End Function

    ' [Macro] ExecuteCommandLine
    Public Function Macro_DirectExecute(commandLine As String) As Integer

        Try
            ' If no macro exists yet, MacroProgram is Nothing and the call throws, which this
            ' Catch turns into -1. The same holds for the wrappers below.
            Return MacroProgram.DirectExecute(commandLine)
        Catch
            Const CommandResult_InternalError As Integer = -1
            Return CommandResult_InternalError
        End Try
    End Function

    ' [Macro] GosubLabel
    Public Function Macro_Gosub(labelName As String) As Integer

        Try
            Return MacroProgram.GotoSubroutine(labelName)
        Catch
            Const CommandResult_InternalError As Integer = -1
            Return CommandResult_InternalError
        End Try
    End Function

    ' [Macro] CallSub
    Public Function Macro_Call(labelName As String, ByRef arguments As Object()) As Integer

        Try
            ' arguments is ByRef, so the subroutine can change the caller's array.
            Return MacroProgram.CallSubroutine(labelName, arguments)
        Catch
            Const CommandResult_InternalError As Integer = -1
            Return CommandResult_InternalError
        End Try
    End Function

    '[Macro] SetVariable
    Public Function Macro_SetVariable(variableName As String, data As Object) As Integer

        Try
            Return MacroProgram.SetVariable(variableName, data)
        Catch
            Const Failed As Integer = -1
            Return Failed
        End Try
    End Function

    ' [Macro] GetVariable
    Public Function Macro_GetVariable(variableName As String, ByRef data As Object) As Integer

        Try
            ' data is ByRef and receives the variable's value. The return value is the status
            ' code.
            Return MacroProgram.GetVariable(variableName, data)
        Catch
            Const Failed As Integer = -1
            Return Failed
        End Try
    End Function

    ' [Macro] SaveProgram
    Public Function Macro_SaveProgram(fileName As String) As Integer
        Const MACRO_PROGRAM_FOLDER As String = "MacroProgram\"
        ' The name is resolved under the App_Data MacroProgram folder: "a.mac" becomes
        ' <App_Data>\MacroProgram\a.mac. There is no Try here, so exceptions reach the caller
        ' instead of becoming -1.
        Dim fullFileName As String = Path.Combine(GetFzPath(FzPathKind.App_Data), MACRO_PROGRAM_FOLDER & fileName)
        Return MacroProgram.SaveProgram(fullFileName)
    End Function

End Class
