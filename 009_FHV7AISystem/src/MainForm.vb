' Builds the settings window: a left-hand menu of localized group headings and buttons, and a page
' container holding eleven settings pages, one of which is shown at a time. The constructor
' creates the pages in a fixed order and loads every menu and header text from the assembly's text
' data. It then builds the menu, so each button's position in btnList matches the container index
' of its page. Clicking a button maps its caption back to a page index, shows that page with its
' guide text and highlights that button. Five controller pages save system data and scene groups
' whenever they become hidden, and closing the form saves both again, optionally after asking for
' and then triggering a controller restart.
Imports FHV7AI_Common

Public Class MainForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ' ═════════════════════════════════════════════════════════════════════════════
    ' System Configuration Node Definitions
    ' ═════════════════════════════════════════════════════════════════════════════

    Private PARENT_NODE_INFO As String = ""
    ''' <summary>
    ''' Parent node texts become the keys of the menu dictionary in CreateSettingMenu, so two equal
    ''' localized parent texts would make that initializer throw, since a Dictionary rejects
    ''' duplicate keys.
    ''' </summary>
    Private PARENT_NODE_DATATRANS As String = ""
    Private PARENT_NODE_CONTROLLRE As String = ""

    ''' <summary>
    ''' Child node texts serve both as button captions and as the Select Case keys in Button_Click.
    ''' Two children with the same localized text would both open the first matching page, and a
    ''' child text of "-" would be drawn as a separator instead of a button.
    ''' </summary>
    Private CHILD_NODE_INFO As String = ""
    Private CHILD_NODE_LOGSET As String = ""
    Private CHILD_NODE_IMG_TRANS As String = ""
    Private CHILD_NODE_SET_TRANS As String = ""
    Private CHILD_NODE_GENERALSETTING As String = ""
    Private CHILD_NODE_SECURITY As String = ""
    Private CHILD_NODE_COMM As String = ""
    Private CHILD_NODE_DATE As String = ""
    Private CHILD_NODE_UPDATE As String = ""
    Private CHILD_NODE_RESET As String = ""
    Private CHILD_NODE_SHUTDOWN As String = ""

    ' Page
    Private PageInfomation As Information
    ''' <summary>
    ''' Pages are held in fields so that Button_Click, FormClosing and the VisibleChanged handlers
    ''' can reach them after construction.
    ''' </summary>
    Private PageLoggingSetting As LoggingSetting
    Private PageLogImageTransfer As LogImageTransfer
    Private PageSettingDataTransfer As SettingDataTransfer
    Private PageGeneralSetting As GeneralSetting
    Private PageSecuritySetting As SecuritySetting
    Private PageCommSetting As CommSetting
    Private PageDateTimeSetting As DateTimeSetting
    Private PageSoftwareUpdate As SoftwareUpdate
    Private PageSettingReset As SettingReset
    Private PageShutDown As ShutDown

    ' Button list
    Private btnList As New List(Of NButton)

    ''' <summary>
    ''' Order matters here. The pages must exist before AddVisibleChangedHandler attaches to them,
    ''' and the node texts must be loaded before CreateSettingMenu uses them as captions and
    ''' dictionary keys.
    ''' </summary>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' The order of AddPage calls fixes each page's container index: GeneralSetting 0,
        ' SecuritySetting 1, LoggingSetting 2, CommSetting 3, DateTimeSetting 4, Information 5,
        ' LogImageTransfer 6, SettingDataTransfer 7, SoftwareUpdate 8, SettingReset 9, ShutDown
        ' 10. The ShowPage numbers in Button_Click and MainForm_Load depend on this order.
        PageGeneralSetting = New GeneralSetting()
        stgContainer.AddPage(PageGeneralSetting)

        PageSecuritySetting = New SecuritySetting()
        stgContainer.AddPage(PageSecuritySetting)

        PageLoggingSetting = New LoggingSetting()
        stgContainer.AddPage(PageLoggingSetting)

        PageCommSetting = New CommSetting()
        stgContainer.AddPage(PageCommSetting)

        PageDateTimeSetting = New DateTimeSetting()
        stgContainer.AddPage(PageDateTimeSetting)

        PageInfomation = New Information
        stgContainer.AddPage(PageInfomation)

        PageLogImageTransfer = New LogImageTransfer()
        stgContainer.AddPage(PageLogImageTransfer)

        PageSettingDataTransfer = New SettingDataTransfer()
        stgContainer.AddPage(PageSettingDataTransfer)

        PageSoftwareUpdate = New SoftwareUpdate()
        stgContainer.AddPage(PageSoftwareUpdate)

        PageSettingReset = New SettingReset()
        stgContainer.AddPage(PageSettingReset)

        PageShutDown = New ShutDown()
        stgContainer.AddPage(PageShutDown)

        ' Add the VisibleChanged event handler
        AddVisibleChangedHandler()

        Dim hFW7AIdbHandle As New IntPtr
        ' The text data is opened under this assembly's name, and the handle is closed once all
        ' lookups are done. The same open, lookup and close pattern repeats in ApplyThemeSetting,
        ' Button_Click and MainForm_Load.
        hFW7AIdbHandle = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName.Name, 0)
        Me.Text = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_lblSettings")

        '
        ' Init System Configuration Node Define
        '
        PARENT_NODE_INFO = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_ParentNode_Info")
        PARENT_NODE_DATATRANS = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_ParentNode_DataTransfer")
        PARENT_NODE_CONTROLLRE = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_ParentNode_Controller")

        CHILD_NODE_INFO = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_ChildNode_Info")
        CHILD_NODE_LOGSET = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_ChildNode_LogSet")
        CHILD_NODE_IMG_TRANS = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_ChildNode_ImgTrans")
        CHILD_NODE_SET_TRANS = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_ChildNode_SetTrans")
        CHILD_NODE_GENERALSETTING = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_ChildNode_GeneralSetting")
        CHILD_NODE_SECURITY = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_ChildNode_Security")
        CHILD_NODE_COMM = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_ChildNode_CommSet")
        CHILD_NODE_DATE = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_ChildNode_DateTime")
        CHILD_NODE_UPDATE = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_ChildNode_Update")
        CHILD_NODE_RESET = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_ChildNode_Reset")
        CHILD_NODE_SHUTDOWN = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_ChildNode_ShutDown")

        btnClose.Text = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "btnClose")

        FZ_FormBase.FZ_FormBase.CloseTextData(hFW7AIdbHandle)

        ' 初期化処理を追加
        CreateSettingMenu()
        ' ApplyThemeSetting runs after the menu is built, but it only restyles the form, the close
        ' button and the main panel. Menu labels and buttons keep the fonts and colors they read
        ' from the theme when they were created.
        ApplyThemeSetting()
    End Sub

    ''' <summary>
    ''' Each parent text becomes a white heading label, and each child text becomes a button
    ''' indented by 20 pixels. A "-" entry becomes a thin gray rule and is not added to btnList, so
    ''' button indices stay contiguous across groups.
    ''' </summary>
    Public Sub CreateSettingMenu()
        ' ----- Build The Setting Menu ---------------------------------------
        '
        ' Dictionary
        Dim menu_structure As New Dictionary(Of String, List(Of String)) From {
            {PARENT_NODE_CONTROLLRE, New List(Of String) From {CHILD_NODE_GENERALSETTING, CHILD_NODE_SECURITY, CHILD_NODE_LOGSET, CHILD_NODE_COMM, CHILD_NODE_DATE}},
            {PARENT_NODE_INFO, New List(Of String) From {CHILD_NODE_INFO}},
            {PARENT_NODE_DATATRANS, New List(Of String) From {CHILD_NODE_IMG_TRANS, CHILD_NODE_SET_TRANS, "-", CHILD_NODE_UPDATE, CHILD_NODE_RESET, CHILD_NODE_SHUTDOWN}}
        }

        ' Menu panel
        Dim menuPanel As New FlowLayoutPanel With {
            .Dock = System.Windows.Forms.DockStyle.Top,
            .AutoSize = True,
            .FlowDirection = FlowDirection.TopDown,
            .WrapContents = False
        }
        ' The panel is docked to the top of pnlLeftArea before any child is sized, so its
        ' ClientSize.Width follows the left area. Buttons and rules take that width less 20, which
        ' with their 20-pixel left margin ends them flush: for a 200-pixel panel a button is 180
        ' wide, starting at x 20.
        pnlLeftArea.Controls.Add(menuPanel)

        ' The theme is read once here, so later theme changes do not reach the controls created in
        ' this method.
        Dim theme = ThemeComponent1.Theme

        ' Header and Child menu loop
        For Each parentItem In menu_structure
            ' Parent
            Dim parentLabel As New NLabel With {
                .Text = parentItem.Key,
                .Font = theme.HeadingFont,
                .ForeColor = Color.White,
                .AutoSize = True,
                .Padding = New Padding(5)
            }
            menuPanel.Controls.Add(parentLabel)

            ' Child
            For Each childItem As String In parentItem.Value
                ' The "-" marker is the only child entry that is not a page. In the data-transfer
                ' group it separates the two transfer buttons from update, reset and shutdown.
                If childItem = "-" Then
                    ' Horizontal rule for adjustment item
                    Dim splitter As New Panel With {
                        .Height = 2,
                        .Width = menuPanel.ClientSize.Width - 20,
                        .Margin = New System.Windows.Forms.Padding(20, 4, 0, 4),
                        .BackColor = Color.Gray
                    }
                    menuPanel.Controls.Add(splitter)
                Else
                    ' Set up Child buttons
                    Dim btnMenuItem As New NButton With {
                        .Text = childItem,
                        .TextAlign = ContentAlignment.MiddleLeft,
                        .Height = 40,
                        .Width = menuPanel.ClientSize.Width - 20,
                        .Margin = New Padding(20, 0, 0, 0),
                        .BackColor = theme.ButtonColor
                    }

                    ' Every menu button shares Button_Click, which tells them apart only by their
                    ' Text.
                    AddHandler btnMenuItem.Click, AddressOf Button_Click
                    menuPanel.Controls.Add(btnMenuItem)
                    ' Buttons are appended in menu order: General, Security, Logging, Comm,
                    ' DateTime, Information, image transfer, setting transfer, update, reset,
                    ' shutdown. That yields btnList indices 0 through 10, the same as the page
                    ' indices.
                    btnList.Add(btnMenuItem)
                End If
            Next
        Next

        ' Initialize selected child button
        UpdateSelectBtnColor(0)
    End Sub

    ''' <summary>
    ''' Called from the constructor and again on every ThemeChanged event. The header Mode is
    ''' re-read from text data each time, using the same key that sets the form title.
    ''' </summary>
    Public Sub ApplyThemeSetting()
        Dim theme = ThemeComponent1.Theme
        Dim hFW7AIdbHandle As New IntPtr
        hFW7AIdbHandle = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName.Name, 0)
        Me.Font = theme.BodyFont
        btnClose.Font = theme.HeadingFont
        cmmHeader.Mode = FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_lblSettings")
        FZ_FormBase.FZ_FormBase.CloseTextData(hFW7AIdbHandle)

        Me.BackColor = theme.BackColor
        pnlMain.BackColor = theme.PanelColor
        btnClose.BackColor = theme.ButtonColor
    End Sub

    ''' <summary>
    ''' Restyles the form whenever the theme component reports a new theme.
    ''' </summary>
    Private Sub ThemeComponent1_ThemeChanged(sender As Object, e As EventArgs) Handles ThemeComponent1.ThemeChanged
        ApplyThemeSetting()
    End Sub

    ''' <summary>
    ''' Maps the clicked button's caption to a guide-text key and a page index. The guide text uses
    ''' ";" as a line break, so a stored "A;B" shows as two lines in the header. Layout of pnlMain
    ''' is suspended while the page switches.
    ''' </summary>
    Private Sub Button_Click(sender As Object, e As EventArgs)
        ' Show the selected page and update the button colors
        pnlMain.SuspendLayout()
        Dim btn As NButton = DirectCast(sender, NButton)

        Dim hFW7AIdbHandle As New IntPtr
        hFW7AIdbHandle = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName.Name, 0)

        ' Matching is by localized caption, not by button index, so captions must be unique for
        ' every case to be reachable.
        Select Case btn.Text
            Case CHILD_NODE_GENERALSETTING
                cmmHeader.GuideText = (FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_GuideText_GeneralSetting")).Replace(";", System.Environment.NewLine)
                stgContainer.ShowPage(0)
                ' Select Child button color setting
                UpdateSelectBtnColor(0)
            Case CHILD_NODE_SECURITY
                cmmHeader.GuideText = (FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_GuideText_SecuritySetting")).Replace(";", System.Environment.NewLine)
                stgContainer.ShowPage(1)
                ' Select Child button color setting
                UpdateSelectBtnColor(1)
            Case CHILD_NODE_LOGSET
                cmmHeader.GuideText = (FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_GuideText_LoggingSetting")).Replace(";", System.Environment.NewLine)
                stgContainer.ShowPage(2)
                ' Select Child button color setting
                UpdateSelectBtnColor(2)
            Case CHILD_NODE_COMM
                cmmHeader.GuideText = (FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_GuideText_CommSetting")).Replace(";", System.Environment.NewLine)
                stgContainer.ShowPage(3)
                ' Select Child button color setting
                UpdateSelectBtnColor(3)
            Case CHILD_NODE_DATE
                cmmHeader.GuideText = (FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_GuideText_DateTimeSetting")).Replace(";", System.Environment.NewLine)
                stgContainer.ShowPage(4)
                ' Select Child button color setting
                UpdateSelectBtnColor(4)
            Case CHILD_NODE_INFO
                cmmHeader.GuideText = (FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_GuideText_Information")).Replace(";", System.Environment.NewLine)
                stgContainer.ShowPage(5)
                ' Select Child button color setting
                UpdateSelectBtnColor(5)
            Case CHILD_NODE_IMG_TRANS
                cmmHeader.GuideText = (FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_GuideText_LogImageTransfer")).Replace(";", System.Environment.NewLine)
                stgContainer.ShowPage(6)
                ' Select Child button color setting
                UpdateSelectBtnColor(6)
            Case CHILD_NODE_SET_TRANS
                cmmHeader.GuideText = (FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_GuideText_SettingDataTransfer")).Replace(";", System.Environment.NewLine)
                stgContainer.ShowPage(7)
                ' Select Child button color setting
                UpdateSelectBtnColor(7)
            Case CHILD_NODE_UPDATE
                cmmHeader.GuideText = (FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_GuideText_SoftwareUpdate")).Replace(";", System.Environment.NewLine)
                stgContainer.ShowPage(8)
                ' Select Child button color setting
                UpdateSelectBtnColor(8)
            Case CHILD_NODE_RESET
                cmmHeader.GuideText = (FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_GuideText_SettingReset")).Replace(";", System.Environment.NewLine)
                stgContainer.ShowPage(9)
                ' Select Child button color setting
                UpdateSelectBtnColor(9)
            Case CHILD_NODE_SHUTDOWN
                cmmHeader.GuideText = (FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_GuideText_ShutDown")).Replace(";", System.Environment.NewLine)
                stgContainer.ShowPage(10)
                ' Select Child button color setting
                UpdateSelectBtnColor(10)
            ' A caption that matches no node closes the text handle and leaves without changing
            ' the page, the guide text or the selection.
            Case Else
                FZ_FormBase.FZ_FormBase.CloseTextData(hFW7AIdbHandle)
                Exit Sub
        End Select
        FZ_FormBase.FZ_FormBase.CloseTextData(hFW7AIdbHandle)

        pnlMain.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Sets State True only on btnList(btnNo) and False on every other button, so exactly one
    ''' button is highlighted. An index outside 0 to Count-1 leaves all buttons unselected. Callers
    ''' pass page indices, which line up with button indices because of the menu order.
    ''' </summary>
    Private Sub UpdateSelectBtnColor(btnNo As Integer)
        ' Set colors of selected/unselected buttons
        For i = 0 To btnList.Count - 1
            If i = btnNo Then
                btnList(i).State = True
            Else
                btnList(i).State = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, which is where saving, the restart prompt and any reset take
    ''' place.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' The form opens on page 0 with the GeneralSetting guide text. This matches the first button,
    ''' which CreateSettingMenu has already marked as selected.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim hFW7AIdbHandle As New IntPtr
        hFW7AIdbHandle = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName.Name, 0)
        pnlMain.SuspendLayout()
        cmmHeader.GuideText = (FZ_FormBase.FZ_FormBase.GetText(hFW7AIdbHandle, "MainForm_GuideText_GeneralSetting")).Replace(";", System.Environment.NewLine)
        FZ_FormBase.FZ_FormBase.CloseTextData(hFW7AIdbHandle)
        stgContainer.ShowPage(0)
        pnlMain.ResumeLayout()
    End Sub

    ''' <summary>
    ''' If either the setting-transfer page or the reset page reports NotSave, the form closes
    ''' without saving, without the prompt and without a restart. Both flags are always read,
    ''' because Or does not short-circuit.
    ''' </summary>
    Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' If data is not saved, do not save.
        If PageSettingDataTransfer.NotSave Or PageSettingReset.NotSave Then
            Return
        End If

        ' If settings that require ControllerUnit restart are not saved, ask the user whether to restart
        Dim RestartControllerUnit As Boolean = False
        ' When comm or general settings need a restart, the user is asked first. Cancel keeps the
        ' form open and skips saving. Any other result lets the close go ahead, saves, and then
        ' requests the restart.
        If PageCommSetting.NeedRestart Or PageGeneralSetting.NeedRestart Then
            If MessageDialog.Show(True, True, False, False, False, "MainForm_RestartTitle", "MainForm_RestartMessage", ThemeComponent1, Me.TopLevelControl, New Size(700, 240)) =
             System.Windows.Forms.DialogResult.Cancel Then
                '再起動させない場合、フォームのクローズを取りやめ
                e.Cancel = True
                Return
            Else
                '再起動が必要なのフラグを立てる
                RestartControllerUnit = True
            End If
        End If

        '設定ファイルの保存
        FZ_PanDAForm.FZ_PanDAForm.SaveSystemData()

        'SceneGroupファイルの保存
        FZ_PanDAForm.FZ_PanDAForm.SaveSceneGroup()

        '再起動が必要なのとき、再起動
        If RestartControllerUnit = True Then
            ' SystemReset is called only after both the system data and the scene groups have been
            ' saved, and only when the restart dialog was accepted.
            FZ_PanDAForm.FZ_PanDAForm.SystemReset()
        End If
    End Sub

    ''' <summary>
    ''' Attaches to the five controller pages (indices 0 to 4) a handler that saves system data and
    ''' scene groups each time that page's Visible turns False. The other six pages get no such
    ''' handler. The lambdas read the page fields, so this must run after the constructor has
    ''' created the pages.
    ''' </summary>
    Private Sub AddVisibleChangedHandler()
        ' Add the VisibleChanged event handler to each page

        ' GeneralSetting
        AddHandler PageGeneralSetting.VisibleChanged, Sub(sender As Object, e As EventArgs)
                                                          If Not PageGeneralSetting.Visible Then
                                                              ' If the page is not visible, save the settings
                                                              FZ_PanDAForm.FZ_PanDAForm.SaveSystemData()
                                                              FZ_PanDAForm.FZ_PanDAForm.SaveSceneGroup()
                                                          End If
                                                      End Sub

        ' SecuritySetting
        AddHandler PageSecuritySetting.VisibleChanged, Sub(sender As Object, e As EventArgs)
                                                           If Not PageSecuritySetting.Visible Then
                                                               ' If the page is not visible, save the settings
                                                               FZ_PanDAForm.FZ_PanDAForm.SaveSystemData()
                                                               FZ_PanDAForm.FZ_PanDAForm.SaveSceneGroup()
                                                           End If
                                                       End Sub

        ' LoggingSetting
        AddHandler PageLoggingSetting.VisibleChanged, Sub(sender As Object, e As EventArgs)
                                                          If Not PageLoggingSetting.Visible Then
                                                              ' If the page is not visible, save the settings
                                                              FZ_PanDAForm.FZ_PanDAForm.SaveSystemData()
                                                              FZ_PanDAForm.FZ_PanDAForm.SaveSceneGroup()
                                                          End If
                                                      End Sub

        ' CommSetting
        AddHandler PageCommSetting.VisibleChanged, Sub(sender As Object, e As EventArgs)
                                                       If Not PageCommSetting.Visible Then
                                                           ' If the page is not visible, save the settings
                                                           FZ_PanDAForm.FZ_PanDAForm.SaveSystemData()
                                                           FZ_PanDAForm.FZ_PanDAForm.SaveSceneGroup()
                                                       End If
                                                   End Sub

        ' DateTimeSetting
        AddHandler PageDateTimeSetting.VisibleChanged, Sub(sender As Object, e As EventArgs)
                                                           If Not PageDateTimeSetting.Visible Then
                                                               ' If the page is not visible, save the settings
                                                               FZ_PanDAForm.FZ_PanDAForm.SaveSystemData()
                                                               FZ_PanDAForm.FZ_PanDAForm.SaveSceneGroup()
                                                           End If
                                                       End Sub
    End Sub

End Class
