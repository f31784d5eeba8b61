' Builds, saves and edits how the child measurement windows are arranged inside the main window.
' RefreshLayout reads a numbered layout's window and client settings and places the main window.
' It then shows or creates each child listed in the layout's numbered entries, which the
' getLayoutData overloads and getTransparentData parse. SaveSettingForm writes the same data back,
' with one entry per visible child built by MakeLayoutSettingData. SetLayoutMode turns edit mode
' on and off, and leaving edit mode saves the layout. FixedWindowSize and SetFixedWindow are
' released around these changes and set again afterwards.
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D

Imports FZ_FormBase
Imports FZ_CustomControl
Imports FZ_CommonFunc
Imports FZ_PanDAForm
Imports AppFrameLib_XP


Partial Public Class MainWindow
    Inherits FZ_PanDAForm.FZ_PanDAForm



    ''' <summary>
    ''' Applies a layout. Window geometry, menu visibility, macro and output mode come from the
    ''' LayoutNo property, while the children, coexistence flags and BeforeLayoutNo use the
    ''' _layoutno argument. Children are set up between SuspendLayout and ResumeLayout, so the panel
    ''' recomputes its layout once rather than once per child.
    ''' </summary>
    Public Sub RefreshLayout(ByVal _layoutno As Integer)

        Dim defMacroName As String = ""
        Dim layoutname As String = ""
        Dim TaskName As String = ""
        Dim LocateX As Integer
        Dim LocateY As Integer
        Dim MeasureFormWidth As Integer
        Dim MeasureFormHeight As Integer
        Dim LayoutSet() As String
        Dim DisplaySet() As String = New String() {}
        Dim mblnShowMenu As Boolean
        Dim LayoutData As LayoutSetting

        Dim windowLeft As Integer
        Dim windowTop As Integer
        Dim windowWidth As Integer
        Dim windowHeight As Integer
        Dim FormSettingData As String
        Dim settingText As String
        Dim macroname As String
        Dim exData As String = ""

        Dim bCanTransparentTemp As Boolean
        Dim bTransparentTemp As Boolean
        Dim transparentColorTemp As Color

        ' Used as initial values for the ByRef outputs of getLayoutData. The 9-argument overload
        ' leaves them unchanged when an entry has fewer than seven fields.
        LocateX = 0
        LocateY = 0
        MeasureFormWidth = 320
        MeasureFormHeight = 240

        FormSettingData = ""

        '排他処理
        FixedWindowSize(False)
        ' The size lock and fixed-window state are released first, so the Location, Size and
        ' SetBounds calls below can take effect. Both are set again at the end.
        SetFixedWindow(False)
        'パネルをクリア
        With pnlLayout
            .Size = New Size(0, 0)
        End With
        settingText = ""  '現在のレイアウト設定取得

        mblnShowMenu = True
        DisplaySet = New String(-1) {}

        ' A layout whose status is not NORMAL gets an error form setting here, and its menu strip
        ' is hidden further down.
        LayoutData = New LayoutSetting(LayoutNo)
        layoutname = LayoutData.LayoutSettingFileName
        If LayoutData.Status <> LayoutSetting.STATUS_TYPE.NORMAL Then
            MakeErrorLayoutFormSetting(LayoutNo)
        End If

        ' Refreshes the shared title, output, runout and macro program of all nine layouts (0 to
        ' 8), not only the one being applied. An output of 2 is also the default when the key is
        ' missing.
        For i As Integer = 0 To 8
            Dim data As New LayoutSetting(i)
            data.GetLayoutData("Layout_Title", FZ_SharedClass.LayoutProperty(i).Title)
            FZ_SharedClass.LayoutProperty(i).Output = data.GetLayoutDataInt("Layout_output", 2)
            FZ_SharedClass.LayoutProperty(i).Runout = data.GetLayoutDataInt("Layout_runout", 0)
            FZ_SharedClass.LayoutProperty(i).MacroProgram = data.GetLayoutDataStr("Layout_Program", "")
        Next

        ' With macros disabled, or when the layout names no program, any existing layout macro is
        ' disposed and cleared, so a macro from the previous layout does not stay active.
        If _disableMacro Then
            If Me.layoutMacro IsNot Nothing Then
                Me.layoutMacro.Dispose()
                Me.layoutMacro = Nothing
            End If

        Else
            macroname = LayoutData.GetLayoutDataStr("Layout_Program", "")
            If Not String.IsNullOrEmpty(macroname) Then
                Me.Macro_CreateMacro(macroname)
            Else
                If Me.layoutMacro IsNot Nothing Then
                    Me.layoutMacro.Dispose()
                    Me.layoutMacro = Nothing
                End If
            End If
        End If

        LayoutData.GetLayoutData("Layout_WindowSetting", settingText)
        ' Layout_WindowSetting is backslash-separated as left, top, width, height, and optionally
        ' menu visible, maximized and control box. SaveSettingForm writes all seven fields.
        LayoutSet = settingText.Split("\".ToCharArray)
        settingText = LayoutData.GetLayoutDataStr("Layout_ClientSetting", "")
        If Not String.IsNullOrEmpty(settingText) Then
            DisplaySet = settingText.Split("\".ToCharArray)
        End If
        SetControlBox(False)
        Me.Maximize = False

        ' The strings convert implicitly to Integer.
        windowLeft = LayoutSet(0)
        windowTop = LayoutSet(1)
        windowWidth = LayoutSet(2)
        windowHeight = LayoutSet(3)
        Dim onScreen As Boolean = False
        ' The saved position counts as visible if any screen contains it with some margin. The top
        ' must be above the screen bottom minus 10 and below the screen top minus the caption
        ' height. At least part of the width must overlap horizontally. Example: on a 0..1920 x
        ' 0..1080 screen, top 1075 fails because 1075 is not below 1070, and left -500 with width
        ' 400 fails because -500 < -400. Such a window is moved to 0,0.
        For Each wk_Screen As Screen In System.Windows.Forms.Screen.AllScreens
            With wk_Screen.Bounds
                If (windowTop < .Bottom - 10 And windowTop > .Top - SystemInformation.CaptionHeight) _
                    AndAlso (windowLeft < .Right And windowLeft >= .Left - windowWidth) Then
                    onScreen = True
                End If
            End With
        Next
        If False = onScreen Then
            windowLeft = 0
            windowTop = 0
        End If
        Me.Location = New Point(windowLeft, windowTop)
        ' A five-field or seven-field setting carries the menu flag in field 4. With four fields
        ' the menu stays shown.
        If LayoutSet.Length = 5 Then
            mblnShowMenu = LayoutSet(4)
        ElseIf LayoutSet.Length = 7 Then
            mblnShowMenu = LayoutSet(4)
        End If
        If LayoutData.Status <> LayoutSetting.STATUS_TYPE.NORMAL Then
            MenuStripMain.Visible = False
        Else
            MenuStripMain.Visible = mblnShowMenu
        End If


        ' When the client setting holds at least width and height (fields 2 and 3), the client
        ' area is set from them plus 4 pixels each way, plus the menu height when the menu is
        ' visible. Example: "0\0\800\600" with a 24-pixel menu gives 804 x 628. Fields 4 and 5,
        ' when present, give the lock and no-title-bar flags; otherwise both are False.
        If DisplaySet.Length > 3 Then
            windowWidth = CInt(DisplaySet(2)) + 4
            windowHeight = CInt(DisplaySet(3)) + 4 + (IIf(MenuStripMain.Visible, MenuStripMain.Height, 0))
            Me.ClientSize = New Size(windowWidth, windowHeight)
            If DisplaySet.Length > 4 Then
                lock = DisplaySet(4)
            Else
                lock = False
            End If
            If DisplaySet.Length > 5 Then
                NoTitleBar = DisplaySet(5)
            Else
                NoTitleBar = False
            End If
        Else
            Me.Size = New Size(windowWidth, windowHeight)
            lock = False
            NoTitleBar = False
        End If


        ' Four or five fields keep the geometry set above. Seven fields with field 5 True fill the
        ' current screen and set maxim, and field 6 sets the control box. Any other count falls
        ' back to 1024 x 768 at 0,0.
        If LayoutSet.Length <> 4 AndAlso LayoutSet.Length <> 5 Then
            If LayoutSet.Length = 7 Then
                If CBool(LayoutSet(5)) Then
                    If NoTitleBar Then
                        Me.SetFormBorderStyle(FormBorderStyle.None)
                    Else
                        Me.SetFormBorderStyle(FormBorderStyle.Sizable)
                    End If

                    With Screen.GetBounds(Me)
                        Me.SetBounds(.Left, .Top, .Width, .Height)
                    End With

                    maxim = True
                End If

                SetControlBox(CBool(LayoutSet(6)))
            Else
                Me.SetBounds(0, 0, 1024, 768)
            End If
        End If

        ' Output 2 leaves the current measurement output untouched; any other value is passed to
        ' SetMeasureOut.
        Dim layoutOutput As Integer = FZ_SharedClass.LayoutProperty(LayoutNo).Output
        If layoutOutput <> 2 Then
            FZ_PanDAForm.FZ_PanDAForm.SetMeasureOut(layoutOutput)
        End If


        'すべてのフォームの表示OFF
        For Each frm As FZ_PanDA_MDIBase In Me.MdiChildren
            ' Every child is hidden first; the loop below shows only the children the layout
            ' lists.
            frm.Visible = False
        Next

        For Each l_frm As FZ_PanDA_MDIBase In Me.MdiChildren
            ' Layout 8 marks every child as coexisting, in the local flag when IsRemoteOperation
            ' is 0 and in the remote flag when it is 1. Any other value leaves both flags as they
            ' are.
            If 0 = FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation Then
                If _layoutno = 8 Then
                    l_frm.Coexistence_local = True
                Else
                    l_frm.Coexistence_local = False

                End If
            ElseIf 1 = FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation Then
                If _layoutno = 8 Then
                    l_frm.Coexistence_remote = True
                Else
                    l_frm.Coexistence_remote = False

                End If
            End If

        Next

        ' An empty layout gets default form settings before its entries are read, so the loop
        ' below finds entries to apply.
        If isNullLayout(_layoutno) Then
            MakeDefaultFormSettings(_layoutno)
        End If


        Me.SuspendLayout()
        pnlLayout.SuspendLayout()


        ' Reads up to 100 child entries in order and stops at the first one without a task name;
        ' later entries are never read. exData is reset on each pass because the reading overload
        ' assigns it only when the ExData marker is found.
        For i As Integer = 0 To 99
            exData = ""

            getLayoutData(_layoutno, i, defMacroName, TaskName, LocateX, LocateY, MeasureFormWidth, MeasureFormHeight, FormSettingData, exData)


            If TaskName = "" Then Exit For
            Dim bCreateFrm As Boolean = False
            Dim _ret_bTransparent As Boolean
            ' The transparency temporaries keep values from earlier entries, so they are applied
            ' only when this call returns True.
            _ret_bTransparent = getTransparentData(exData, bCanTransparentTemp, bTransparentTemp, transparentColorTemp)

            ' An existing child is looked up by the second dot-separated part of the task name. If
            ' one is found it is reused: shown, moved, given its settings and sent to the back.
            ' Otherwise AddForm creates a new child with the same data.
            Dim ctl As Control = Me.MdiChildren.Item(TaskName.Split(".")(1))
            If Not ctl Is Nothing Then
                Dim l_frm As FZ_PanDA_MDIBase
                l_frm = ctl
                With l_frm
                    .Visible = True
                    .SetBounds(LocateX, LocateY, MeasureFormWidth, MeasureFormHeight)
                    .SettingData = FormSettingData
                    Call .LayoutChangeProc()
                    .SendToBack()

                    If _ret_bTransparent Then
                        l_frm.CanTransparentSetting = bCanTransparentTemp
                        l_frm.Transparent = bTransparentTemp
                        l_frm.TransparentColor = transparentColorTemp
                    End If

                    bCreateFrm = True

                End With
            End If

            If bCreateFrm = False Then

                If _ret_bTransparent Then
                    AddForm(defMacroName, TaskName, LocateX, LocateY, MeasureFormWidth, MeasureFormHeight, FormSettingData, bCanTransparentTemp, bTransparentTemp, transparentColorTemp)
                Else
                    AddForm(defMacroName, TaskName, LocateX, LocateY, MeasureFormWidth, MeasureFormHeight, FormSettingData)
                End If

            End If

        Next


        ' Visible children are anchored Top|Left during LayoutSizeAdjustment, so resizing the
        ' container does not stretch them. Afterwards RefreshAnchor reapplies each child's own
        ' anchoring, and MoveEnabled follows edit mode.
        For Each l_frm As FZ_PanDA_MDIBase In Me.MdiChildren
            With l_frm
                If .Visible = False Then
                Else
                    'サイズ変更オフ
                    .Anchor = AnchorStyles.Top Or AnchorStyles.Left
                End If
            End With

        Next
        Call LayoutSizeAdjustment()


        For Each l_frm As FZ_PanDA_MDIBase In Me.MdiChildren
            With l_frm
                If .Visible = False Then
                Else
                    .RefreshAnchor()
                    .MoveEnabled = Me._layoutmode
                End If
            End With

        Next

        pnlLayout.ResumeLayout()
        Me.ResumeLayout()

        ' The scrollable display is scrolled back to the top-left, so the new layout starts at its
        ' origin.
        Me.pnlDisplay.AutoScrollPosition = New Point(0, 0)

        '排他処理
        SetFixedWindow(Not _layoutmode)
        '前回保存レイアウト設定更新
        BeforeLayoutNo = _layoutno
        '排他処理
        FixedWindowSize(True)

        Me.Invalidate()

    End Sub
    ''' <summary>
    ''' Same as the 9-argument overload, but also returns the text after the "\ExData\" marker,
    ''' which holds the transparency data. The marker must come after at least one character. If it
    ''' is absent, exdata keeps the caller's value.
    ''' </summary>
    Public Shared Sub getLayoutData(ByVal layout As Integer, ByVal formno As Integer, _
                                    ByRef Asm As String, ByRef name As String, ByRef x As Integer, _
                                    ByRef y As Integer, ByRef width As Integer, ByRef height As Integer, _
                                    ByRef setting As String, ByRef exdata As String)
        Dim strTemp As String = ""
        Dim LayoutData As LayoutSetting = New LayoutSetting(layout)
        LayoutData.GetLayoutData("LayoutSetting_" & formno, strTemp)
        Dim len As Integer = strTemp.IndexOf("\ExData\")
        If len > 0 Then
            exdata = strTemp.Substring(len + "\ExData\".Length)
        End If

        getLayoutData(layout, formno, Asm, name, x, y, width, height, setting)
    End Sub

    ''' <summary>
    ''' Parses one child entry "asm\name\x\y\width\height\setting[\ExData\...]". With fewer than
    ''' seven fields, Asm and name come back empty and the other outputs are left unchanged.
    ''' RefreshLayout stops reading at such an entry.
    ''' </summary>
    Public Shared Sub getLayoutData(ByVal layout As Integer, ByVal formno As Integer, _
                                    ByRef Asm As String, ByRef name As String, ByRef x As Integer, _
                                    ByRef y As Integer, ByRef width As Integer, ByRef height As Integer, _
                                    ByRef setting As String)
        Dim strTemp As String = ""
        Dim strArr As String()
        Asm = ""
        name = ""


        Dim LayoutData As LayoutSetting = New LayoutSetting(layout)
        LayoutData.GetLayoutData("LayoutSetting_" & formno, strTemp)
        Dim len As Integer = strTemp.IndexOf("\ExData\")
        If len > 0 Then
            strTemp = strTemp.Substring(0, len)
        End If

        strArr = strTemp.Split("\".ToCharArray)
        If strArr.Length < 7 Then
            Exit Sub
        End If
        Asm = strArr(0)
        name = strArr(1)
        ' Implicit string-to-Integer conversions.
        x = strArr(2)
        y = strArr(3)
        width = strArr(4)
        height = strArr(5)
        setting = strArr(6)

        ' The six leading fields are dropped one backslash at a time, so a setting that itself
        ' contains backslashes is kept whole. Example: "A\B.C\10\20\300\200\p\q" gives setting
        ' "p\q", while strArr(6) alone would be "p".
        For i As Integer = 0 To 5
            Dim idx As Integer = strTemp.IndexOf("\")
            strTemp = strTemp.Substring(idx + 1)
        Next
        setting = strTemp
    End Sub


    ''' <summary>
    ''' Returns only the assembly and task name of an entry, using the same ExData stripping and
    ''' seven-field check as the full parser.
    ''' </summary>
    Public Shared Sub getLayoutData(ByVal layout As Integer, ByVal formno As Integer, _
                         ByRef Asm As String, ByRef name As String)
        Dim strTemp As String = ""
        Dim strArr As String()

        Asm = ""
        name = ""


        Dim LayoutData As LayoutSetting = New LayoutSetting(layout)
        LayoutData.GetLayoutData("LayoutSetting_" & formno, strTemp)
        Dim len As Integer = strTemp.IndexOf("\ExData\")
        If len > 0 Then
            strTemp = strTemp.Substring(0, len)
        End If

        strArr = strTemp.Split("\".ToCharArray)
        ' At least seven fields are required after the ExData part is removed. Fewer leave both
        ' outputs empty.
        If strArr.Length < 7 Then
            Exit Sub
        End If
        Asm = strArr(0)
        name = strArr(1)
    End Sub

    ''' <summary>
    ''' Parses "canTransparent;transparent;#RRGGBB", the format MakeLayoutSettingData writes, for
    ''' example "True;False;#FF0000". An empty string, a missing field or a value that does not
    ''' parse returns False. On a parse failure, outputs already assigned before the failing field
    ''' keep their new values.
    ''' </summary>
    Public Shared Function getTransparentData(ByVal exdata As String, ByRef pCanTransparentSetting As Boolean, _
      ByRef pTransparent As Boolean, ByRef pTransparentColor As Color)
        If String.IsNullOrEmpty(exdata) Then
            Return False
        End If

        Dim tr As String()
        Try
            tr = exdata.Split(";".ToCharArray)

            pCanTransparentSetting = Boolean.Parse(tr(0))
            pTransparent = Boolean.Parse(tr(1))
            pTransparentColor = ColorTranslator.FromHtml(tr(2))
            Return True
        Catch ex As Exception

            Return False
        End Try


    End Function

    ''' <summary>
    ''' Saves the current layout under the "PanDA" section. Visible children are numbered from 0
    ''' with no gaps, and every later slot up to 99 is written empty, so an entry left from an
    ''' earlier, larger layout is not read back.
    ''' </summary>
    Public Sub SaveSettingForm()
        Dim i As Integer = 0

        '排他処理
        SetFixedWindow(False)

        For Each frm As FZ_PanDA_MDIBase In Me.MdiChildren
            Dim tag As String() = frm.Tag.ToString.Split(",")

            If frm.Visible Then
                '情報設定
                SetSystemData("PanDA", "LayoutSetting" & LayoutNo.ToString & "_" & i.ToString, MakeLayoutSettingData(frm))
                '次の項目へ
                i += 1
            End If
        Next

        For num As Integer = i To 99
            SetSystemData("PanDA", "LayoutSetting" & LayoutNo.ToString & "_" & num.ToString, "")
        Next

        ' While maximized, the current bounds fill the screen. The first four saved window fields
        ' and the saved client width and height are therefore kept, and only the flags are
        ' refreshed. If the stored strings are too short to index, fixed 1024 x 768 values are
        ' written instead.
        If maxim Then
            Dim w_str As String
            Dim w_window_setting() As String = New String() {}
            Dim w_display_setting() As String = New String() {}

            Dim l_setting As New LayoutSetting(LayoutNo)

            w_str = ""
            l_setting.GetLayoutData("Layout_WindowSetting", w_str)
            w_window_setting = w_str.Split("\".ToCharArray)

            w_str = l_setting.GetLayoutDataStr("Layout_ClientSetting", "")
            If Not String.IsNullOrEmpty(w_str) Then
                w_display_setting = w_str.Split("\".ToCharArray)
            End If

            Try
                SetSystemData("PanDA", "Layout" & LayoutNo.ToString & "_WindowSetting", w_window_setting(0) & "\" & w_window_setting(1) & "\" & w_window_setting(2) & "\" & w_window_setting(3) & "\" & Me.MenuStripMain.Visible.ToString & "\" & maxim.ToString & "\" & Me.ControlBox.ToString)
                SetSystemData("PanDA", "Layout" & LayoutNo.ToString & "_ClientSetting", "0\0\" & w_display_setting(2) & "\" & w_display_setting(3) & "\" & lock.ToString & "\" & _noTitleBar.ToString)
            Catch

                SetSystemData("PanDA", "Layout" & LayoutNo.ToString & "_WindowSetting", "0\0\" & "1024\" & "768\" & Me.MenuStripMain.Visible.ToString & "\" & maxim.ToString & "\" & Me.ControlBox.ToString)
                SetSystemData("PanDA", "Layout" & LayoutNo.ToString & "_ClientSetting", "0\0\" & "1024\" & "768\" & lock.ToString & "\" & _noTitleBar.ToString)

            End Try

        Else
            ' When not maximized, the current bounds are saved. The client size adds back any
            ' visible scrollbar, so the stored size is the display panel's full area and not the
            ' area left beside the scrollbars.
            Dim sbHeight As Integer
            Dim sbWidth As Integer

            SetSystemData("PanDA", "Layout" & LayoutNo.ToString & "_WindowSetting", Me.Left.ToString & "\" & Me.Top.ToString & "\" & Me.Width.ToString & "\" & Me.Height.ToString & "\" & Me.MenuStripMain.Visible.ToString & "\" & maxim.ToString & "\" & Me.ControlBox.ToString)

            ' 表示領域を決定します
            sbWidth = IIf(pnlDisplay.VerticalScroll.Visible, SystemInformation.VerticalScrollBarWidth, 0)
            sbHeight = IIf(pnlDisplay.HorizontalScroll.Visible, SystemInformation.HorizontalScrollBarHeight, 0)

            Dim dispSize = New Size(pnlDisplay.ClientSize.Width + sbWidth, pnlDisplay.ClientSize.Height + sbHeight)

            SetSystemData("PanDA", "Layout" & LayoutNo.ToString & "_ClientSetting", "0\0\" & dispSize.Width & "\" & dispSize.Height & "\" & lock.ToString & "\" & _noTitleBar.ToString)

        End If

        '排他処理　
        SetFixedWindow(True)

    End Sub

    ''' <summary>
    ''' Serializes one child as
    ''' "asm\name\left\top\width\height\setting\ExData\can;transparent;#RRGGBB". The first two
    ''' fields come from the comma-separated Tag. The color keeps only red, green and blue, as two
    ''' hex digits each; for example, pure red gives "#FF0000".
    ''' </summary>
    Public Shared Function MakeLayoutSettingData(ByVal frm As FZ_PanDA_MDIBase) As String
        Dim tag As String() = frm.Tag.ToString.Split(",")
        Dim tmp As String = ""
        tmp += tag(0)
        tmp += "\"
        tmp += tag(1)
        tmp += "\"
        tmp += frm.Left.ToString
        tmp += "\"
        tmp += frm.Top.ToString
        tmp += "\"
        tmp += frm.Width.ToString
        tmp += "\"
        tmp += frm.Height.ToString
        tmp += "\"
        tmp += frm.SettingData
        tmp += "\ExData\"
        With frm.TransparentColor
            tmp += String.Format("{0};{1};{2}", frm.CanTransparentSetting, frm.Transparent, String.Format("#{0:X2}{1:X2}{2:X2}", .R, .G, .B))

        End With

        Return tmp

    End Function

    ''' <summary>
    ''' Opens the layout settings dialog modally, owned by this window. A nonzero LockMeasureStop
    ''' result shows the RemoteEdit message and aborts. A zero result is released at once, so the
    ''' lock only acts as a check.
    ''' </summary>
    Private Sub MenuLayoutSettingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuLayoutSettingToolStripMenuItem.Click
        '測定中はレイアウト処理はできない
        If FZ_PanDAForm.FZ_PanDAForm.LockMeasureStop(0) <> 0 Then
            MessageDialog.Show(GetText("RemoteEdit"))
            Exit Sub
        End If
        FZ_PanDAForm.FZ_PanDAForm.UnlockMeasureStop()


        Using fSetting As New LayoutSettingForm

            fSetting._owner = Me
            fSetting.layoutno = LayoutNo
            fSetting.MinimizeBox = False
            fSetting.MaximizeBox = False
            fSetting.ShowInTaskbar = False
            fSetting.Text = MenuLayoutSettingToolStripMenuItem.Text
            AddOwnedForm(fSetting)
            fSetting.ShowDialog()
        End Using

    End Sub

    ''' <summary>
    ''' Locking sets both the minimum and maximum size to the current size, so the user cannot
    ''' resize the window. A 0 x 0 limit means no limit in Windows Forms. Child windows are left
    ''' alone.
    ''' </summary>
    Public Sub FixedWindowSize(ByVal bFixed As Boolean)
        If IsChild() Then
            Exit Sub
        End If

        If bFixed = True Then
            Me.MaximumSize = New Size(Me.Size.Width, Me.Size.Height)
            Me.MinimumSize = New Size(Me.Size.Width, Me.Size.Height)
        Else
            Me.MaximumSize = New Size(0, 0)
            Me.MinimumSize = New Size(0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Ends layout editing. The saved title is restored. Edit mode is left without stopping or
    ''' starting measurement, though leaving still saves the layout. The size is locked unless
    ''' maximized. The layout is reapplied between MeasureStart and MeasureStop, and visible
    ''' children are reinitialized.
    ''' </summary>
    Public Sub LayoutSettingClose()
        Me.Text = _editingLayoutBackupTitle
        Me.MainMenuStrip.Enabled = True
        SetLayoutMode(False, False)

        MenuEnableswitch(Me.layoutReturnNo)

        FixedWindowSize(Not Me.maxim)


        FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
        ChangeLayout(Me.layoutReturnNo, True)
        FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
        Me.LayoutNo = Me.layoutReturnNo

        Me.SuspendLayout()

        pnlLayout.SuspendLayout()
        For Each cform As FZ_PanDA_MDIBase In Me.MdiChildren
            If cform.Visible = False Then
            Else

                cform.MeasureInitProc()
            End If

        Next

        pnlLayout.ResumeLayout()


        Me.ResumeLayout()

        ' layoutReturnNo is set to -1 before the layout manager opens.
        Using fSetting As New LayoutManagerForm
            fSetting.LayoutNo = Me.LayoutNo
            fSetting._owner = Me
            layoutReturnNo = -1
            fSetting.ShowDialog()
        End Using

    End Sub

    ''' <summary>
    ''' Stores the layout to return to and keeps the current title so LayoutSettingClose can restore
    ''' it. The title is replaced before the mode is switched, even if the mode is already set.
    ''' </summary>
    Public Sub SetLayoutMode(ByVal mode As Boolean, ByVal returnNo As Integer, ByVal doMeasureStop As Boolean, ByVal str As String)
        Me.layoutReturnNo = returnNo
        _editingLayoutBackupTitle = Me.Text
        Me.Text = Me.GetText("LayoutEditing1") & str & " " & Me.GetText("LayoutEditing2")

        SetLayoutMode(mode, doMeasureStop)
    End Sub

    Private Sub SetLayoutMode(ByVal mode As Boolean)
        SetLayoutMode(mode, True)
    End Sub

    ''' <summary>
    ''' Does nothing when the mode is already set. Entering edit mode can stop measurement and
    ''' releases the fixed window. Leaving it fixes the window, saves the layout and can restart
    ''' measurement. Menus other than the layout menu are enabled only outside edit mode.
    ''' </summary>
    Private Sub SetLayoutMode(ByVal mode As Boolean, ByVal doMeasureStop As Boolean)
        If _layoutmode = mode Then
            Exit Sub
        End If

        If IsChild() = False Then
            MinimizeBox = Not mode
        End If

        _layoutmode = mode
        If mode = True Then
            If doMeasureStop Then
                FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
            End If
            '排他処理
            SetFixedWindow(False)
        End If

        For Each frm As FZ_PanDA_MDIBase In Me.MdiChildren

            If frm.Visible = False Then
            Else
                ' An exception from one child is ignored, so the remaining children still get
                ' MeasureInitProc and MoveEnabled.
                Try
                    With frm
                        .MeasureInitProc()
                        .MoveEnabled = mode
                    End With
                Catch
                End Try
            End If
        Next

        ' The window context menu is attached and enabled only in edit mode.
        ContextMenuStrip = IIf(mode, ContextMenuStripWindow, Nothing)
        ContextMenuStripWindow.Enabled = mode

        If mode = False Then
            '排他処理
            SetFixedWindow(True)
            SaveSettingForm()
            If doMeasureStop Then
                FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
            End If
        End If

        FileToolStripMenuItem.Enabled = Not mode
        ToolToolStripMenuItem.Enabled = Not mode
        ExToolToolStripMenuItem.Enabled = Not mode
        WindowToolStripMenuItem.Enabled = Not mode
        MenuLayoutToolStripMenuItem.Visible = mode

    End Sub

    ''' <summary>
    ''' Brings to the front every child whose caption equals the clicked item's text. The sender
    ''' must be a ToolStripMenuItem.
    ''' </summary>
    Private Sub WindowsVisibleMenu_Click(ByVal sender As Object, ByVal e As EventArgs)
        'メニュー選択から対象フォームをクリック
        Dim Menu As ToolStripMenuItem = sender
        For Each frm As FZ_PanDA_MDIBase In Me.MdiChildren
            If frm.Text = Menu.Text Then
                frm.BringToFront()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closing needs the AplClose access right. The measurement lock check runs only for local
    ''' operation (IsRemoteOperation 0).
    ''' </summary>
    Private Sub AplCloseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AplCloseToolStripMenuItem.Click

        If Not (Security.CheckAccessFunction("\\AplClose")) Then Exit Sub

        '測定中はレイアウト処理はできない
        If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation = 0 AndAlso FZ_PanDAForm.FZ_PanDAForm.LockMeasureStop(0) <> 0 Then
            MessageDialog.Show(GetText("RemoteEdit"))
            Exit Sub
        End If
        If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation = 0 Then
            FZ_PanDAForm.FZ_PanDAForm.UnlockMeasureStop()
        End If

        Dim msg As String = Me.GetText("ExitApplication").Replace(";", ControlChars.NewLine)
        Dim DialReturn As DialogResult = MessageDialog.Show(msg, Me.Text, MessageBoxButtons.YesNoCancel)

        ' Yes needs the save access right, and the window closes only when SaveData returns 0;
        ' otherwise the four-part error message is shown and the window stays open. No closes
        ' without saving. Cancel does nothing.
        Select Case (DialReturn)
            Case DialogResult.Yes
                If Not (Security.CheckAccessFunction("\\SaveSettingToFlash")) Then Exit Sub

                If FZ_PanDAForm.FZ_PanDAForm.SaveData() = 0 Then
                    Me.Close()
                Else
                    Dim msg2 As String = Me.GetText("SaveDataErrorAccess4") & Me.GetText("SaveDataErrorAccess5") & Me.GetText("SaveDataErrorAccess6") & Me.GetText("SaveDataErrorAccess7")
                    msg2 = msg2.Replace(";", ControlChars.NewLine)
                    MessageDialog.Show(msg2, Me.Text, MessageBoxButtons.OK)
                End If
            Case DialogResult.No
                Me.Close()
            Case Else
        End Select


    End Sub

End Class
